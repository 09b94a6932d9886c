' Exposes schedule events over Web API. GetData reads every stored event into FormModel objects,
' and Crud applies a scheduler edit request and then answers with that same full list. Crud
' branches on the request's action string and runs its insert, remove and update phases in that
' order, each ending in its own SaveChanges, so one batch request can do all three. Times are
' converted to server-local time when written and to UTC when read back. The Get, Post, Put and
' Delete actions return fixed values or do nothing.
Imports System.Net.Http
Imports System.Web.Http

Namespace WebApi
    Public Class ScheduleController
        Inherits System.Web.Http.ApiController

        ' GET api/<controller>
        Public Function [Get]() As IEnumerable(Of String)
            ' Returns a fixed two-item array without reading any stored events.
            Return New String() {"value1", "value2"}
        End Function

        ' GET api/<controller>/5
        Public Function [Get](id As Integer) As String
            ' Returns the same fixed string for any id.
            Return "value"
        End Function

        ' POST api/<controller>
        Public Sub Post(<FromBody()> value As String)
        End Sub

        ' PUT api/<controller>/5
        Public Sub Put(id As Integer, <FromBody()> value As String)
        End Sub

        ' DELETE api/<controller>/5
        Public Sub Delete(id As Integer)
        End Sub


        ''' <summary>
        ''' Reachable only by POST under the action name GetData, not by GET.
        ''' </summary>
        <AcceptVerbs("POST")>
        <ActionName("GetData")>
        Public Function GetData() As List(Of FormModel)
            Using context As ServerApplicationContext = LightSwitchApplication.ServerApplicationContext.CreateContext()
                ' The first ToList materializes the anonymous-type projection, so building each
                ' FormModel and converting its times to UTC run in memory over the loaded rows.
                Return (From app In context.DataWorkspace.EventsData.ScheduleEventTests
                        Select app.Id, app.Subject, app.StartTime, app.EndTime, app.AllDay, app.Recurrence, app.RecurrenceRule, app.StartTimeZone, app.EndTimeZone).ToList.Select(Function(app) New FormModel With {
                                                .Id = app.Id,
                                                .Subject = app.Subject,
                                                .StartTime = Convert.ToDateTime(app.StartTime).ToUniversalTime(),
                                                .EndTime = Convert.ToDateTime(app.EndTime).ToUniversalTime(),
                                                .AllDay = app.AllDay,
                                                .Recurrence = app.Recurrence,
                                                .RecurrenceRule = app.RecurrenceRule,
                                                .StartTimeZone = app.StartTimeZone,
                                                .EndTimeZone = app.EndTimeZone}).ToList()
            End Using
        End Function

        <AcceptVerbs("POST"), ActionName("Crud")>
        Public Function Crud(param As EditParams) As List(Of FormModel)
            Using context As ServerApplicationContext = LightSwitchApplication.ServerApplicationContext.CreateContext()
                ' Insert adds the single value, while batch adds every item of added. A batch
                ' request must carry non-null added, deleted and changed collections, because each
                ' phase reads their Count. An action that matches no phase changes nothing and
                ' only returns the list.
                If (param.action = "insert") OrElse (param.action = "batch" AndAlso param.added.Count > 0) Then
                    ' Each value is typed as Object, so member access on it is late-bound and resolved
                    ' only at run time.
                    Dim values As IEnumerable(Of FormModel)
                    If param.action <> "insert" Then
                        values = param.added
                    Else
                        ' Wrapping the single value in an array lets insert and batch share one
                        ' loop.
                        values = {param.value}
                    End If
                    For Each value As Object In values
                        ' ToLocalTime converts a UTC value to server time: on a server at UTC+2,
                        ' 09:00 UTC is stored as 11:00. GetData's ToUniversalTime turns that back
                        ' into 09:00 when the stored value's kind is local or unspecified.
                        Dim startTime As DateTime = Convert.ToDateTime(value.StartTime).ToLocalTime()
                        Dim endTime As DateTime = Convert.ToDateTime(value.EndTime).ToLocalTime()

                        ' AddNew only creates the entity in the workspace; every added event is
                        ' written by the single SaveChanges after the loop.
                        Dim storedEvent As ScheduleEventTest = context.DataWorkspace.EventsData.ScheduleEventTests.AddNew()
                        storedEvent.StartTime = startTime
                        storedEvent.EndTime = endTime
                        storedEvent.Subject = value.Subject
                        ' Keeps a missing flag null instead of turning it into False.
                        storedEvent.Recurrence = If(value.Recurrence Is Nothing, Nothing, CType(value.Recurrence, Boolean?))
                        storedEvent.AllDay = If(value.AllDay Is Nothing, Nothing, CType(value.AllDay, Boolean?))
                        storedEvent.RecurrenceRule = value.RecurrenceRule
                        storedEvent.StartTimeZone = value.StartTimeZone
                        storedEvent.EndTimeZone = value.EndTimeZone
                    Next
                    context.DataWorkspace.EventsData.SaveChanges()
                End If
                If (param.action = "batch" AndAlso param.deleted.Count > 0) OrElse (param.action = "remove") Then
                    If (param.action = "remove") Then
                        ' Loads every event and then matches on key. Convert.ToInt32 gives 0 for a
                        ' null key and throws for non-numeric text, and the null-conditional call
                        ' makes an unmatched id do nothing.
                        context.DataWorkspace.EventsData.ScheduleEventTests.ToList().Where(Function(p) p.Id = Convert.ToInt32(param.key)).FirstOrDefault()?.Delete()
                    Else
                        For Each targetData As FormModel In param.deleted
                            ' Each deleted item is matched by its Id against a freshly loaded full
                            ' list, and ids that match nothing are skipped.
                            context.DataWorkspace.EventsData.ScheduleEventTests.ToList().Where(Function(p) p.Id = Convert.ToInt32(targetData.Id)).FirstOrDefault()?.Delete()
                        Next
                    End If
                    ' Deletions are saved before the update phase starts.
                    context.DataWorkspace.EventsData.SaveChanges()
                End If
                If (param.action = "batch" AndAlso param.changed.Count > 0) OrElse (param.action = "update") Then
                    Dim values As IEnumerable(Of FormModel)
                    If param.action <> "update" Then
                        values = param.changed
                    Else
                        values = {param.value}
                    End If
                    For Each value As Object In values
                        Dim id As Integer = Convert.ToInt32(value.Id)
                        Dim query As Object = (From p As ScheduleEventTest In context.DataWorkspace.EventsData.ScheduleEventTests Where p.Id = id)
                        ' Ids with no stored event are skipped silently. A matching event is then
                        ' fetched again with Single, which relies on Id being unique.
                        If query.Count > 0 Then
                            Dim startTime As DateTime = Convert.ToDateTime(value.StartTime).ToLocalTime()
                            Dim endTime As DateTime = Convert.ToDateTime(value.EndTime).ToLocalTime()

                            Dim storedEvent As ScheduleEventTest = (From p As ScheduleEventTest In context.DataWorkspace.EventsData.ScheduleEventTests Where p.Id = id).Single
                            storedEvent.StartTime = startTime
                            storedEvent.EndTime = endTime
                            storedEvent.Subject = value.Subject
                            storedEvent.Recurrence = If(value.Recurrence Is Nothing, Nothing, CType(value.Recurrence, Boolean?))
                            storedEvent.AllDay = If(value.AllDay Is Nothing, Nothing, CType(value.AllDay, Boolean?))
                            storedEvent.RecurrenceRule = value.RecurrenceRule
                            storedEvent.StartTimeZone = value.StartTimeZone
                            storedEvent.EndTimeZone = value.EndTimeZone
                        End If
                    Next
                    context.DataWorkspace.EventsData.SaveChanges()
                End If
            End Using
            ' GetData opens its own context, so the reply lists every stored event after all saved
            ' changes, not only the edited ones.
            Return GetData()
        End Function

        ''' <summary>
        ''' Carries one scheduler edit request: key is read only by remove, value only by insert and
        ''' update, and the three collections only by batch.
        ''' </summary>
        Public Class EditParams
            Public Property key As String
            Public Property action As String

            Public Overridable Property added As ICollection(Of FormModel)


            Public Overridable Property changed As ICollection(Of FormModel)

            Public Overridable Property deleted As ICollection(Of FormModel)
            Public Property value As FormModel
        End Class

        ''' <summary>
        ''' Serves as the shape of both incoming edits and the events GetData returns. Id is not
        ''' copied when inserting.
        ''' </summary>
        Public Class FormModel
            Public Property Id As Integer
            Public Property Subject As String
            Public Property StartTime As DateTime
            Public Property EndTime As DateTime
            Public Property AllDay As Boolean?
            Public Property Recurrence As Boolean?
            Public Property RecurrenceRule As String
            Public Property StartTimeZone As String
            Public Property EndTimeZone As String
        End Class

    End Class
End Namespace
