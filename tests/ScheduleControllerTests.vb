Imports System.Xml.Linq
Imports LightSwitchApplication.WebApi
Imports FormModel = LightSwitchApplication.WebApi.ScheduleController.FormModel

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The scheduler widget's calls, through ScheduleController as Web API calls it.</summary>
Public Class ScheduleControllerTests

    ''' <summary>
    ''' xUnit creates a new test-class instance for each test, so each test gets its own controller,
    ''' but the stored events are shared; tests therefore find their events by id, never by count or
    ''' position.
    ''' </summary>
    Private ReadOnly _controller As New ScheduleController()

    ''' <summary>
    ''' Id defaults to 0 for inserts. Every model spans one hour, uses a daily recurrence rule in
    ''' UTC and leaves Recurrence unset.
    ''' </summary>
    Private Shared Function Model(subject As String, startUtc As Date, Optional id As Integer = 0) As FormModel
        Return New FormModel With {.Id = id, .Subject = subject, .StartTime = startUtc, .EndTime = startUtc.AddHours(1), .AllDay = False, .RecurrenceRule = "FREQ=DAILY", .StartTimeZone = "UTC"}
    End Function

    Private Function Insert(subject As String, startUtc As Date) As FormModel
        ' Insert finds the new event by comparing ids before and after, which needs no other test
        ' inserting at the same moment.
        Dim before = _controller.GetData().Select(Function(e) e.Id).ToList()
        ' Crud answers with the full list, and Single throws unless exactly one id is new.
        Return _controller.Crud(New ScheduleController.EditParams With {.action = "insert", .value = Model(subject, startUtc)}).Single(Function(e) Not before.Contains(e.Id))
    End Function

    <Fact>
    Public Sub InsertStoresTheEventUnderANewIdAndGetDataAnswersItInUtc()
        Dim start = New Date(2026, 12, 20, 8, 0, 0, DateTimeKind.Utc)
        Dim added = Insert("Board meeting", start)

        Dim stored = _controller.GetData().Single(Function(e) e.Id = added.Id)
        Assert.Equal("Board meeting", stored.Subject)
        Assert.Equal(start, stored.StartTime)
        ' The value is compared for Kind as well, because the widget expects UTC times.
        Assert.Equal(DateTimeKind.Utc, stored.StartTime.Kind)
        Assert.Equal(start.AddHours(1), stored.EndTime)
        Assert.Equal(False, stored.AllDay)
        ' The form never sets Recurrence, so it comes back as Nothing while RecurrenceRule is
        ' kept.
        Assert.Null(stored.Recurrence)
        Assert.Equal("FREQ=DAILY", stored.RecurrenceRule)
    End Sub

    <Fact>
    Public Sub UpdateChangesTheEventWithTheGivenId()
        Dim added = Insert("Draft", New Date(2026, 12, 20, 8, 0, 0, DateTimeKind.Utc))
        Dim moved = New Date(2026, 12, 21, 10, 0, 0, DateTimeKind.Utc)

        Dim result = _controller.Crud(New ScheduleController.EditParams With {.action = "update", .value = Model("Final", moved, added.Id)})

        Dim changed = result.Single(Function(e) e.Id = added.Id)
        Assert.Equal("Final", changed.Subject)
        Assert.Equal(moved, changed.StartTime)
        Assert.Equal("Final", _controller.GetData().Single(Function(e) e.Id = added.Id).Subject)
    End Sub

    <Fact>
    Public Sub UpdateOfAnIdNotStoredChangesNothing()
        Dim before = _controller.GetData()

        ' Integer.MaxValue is used as an id no stored event has, so the answer must equal the
        ' earlier list, compared in order by id and subject.
        Dim result = _controller.Crud(New ScheduleController.EditParams With {.action = "update", .value = Model("Nobody", Date.UtcNow, Integer.MaxValue)})

        Assert.Equal(before.Select(Function(e) e.Id & e.Subject), result.Select(Function(e) e.Id & e.Subject))
    End Sub

    <Fact>
    Public Sub RemoveDeletesTheEventWithTheKey()
        Dim added = Insert("Cancelled", New Date(2026, 12, 22, 8, 0, 0, DateTimeKind.Utc))

        ' Remove takes the id as a string in key, not a model in value.
        Dim result = _controller.Crud(New ScheduleController.EditParams With {.action = "remove", .key = added.Id.ToString()})

        Assert.DoesNotContain(result, Function(e) e.Id = added.Id)
        Assert.DoesNotContain(_controller.GetData(), Function(e) e.Id = added.Id)
    End Sub

    <Fact>
    Public Sub BatchAddsChangesAndDeletes()
        Dim changing = Insert("Old name", New Date(2026, 12, 23, 8, 0, 0, DateTimeKind.Utc))
        Dim alsoChanging = Insert("Other old name", New Date(2026, 12, 23, 10, 0, 0, DateTimeKind.Utc))
        Dim deleting = Insert("Dropped", New Date(2026, 12, 23, 9, 0, 0, DateTimeKind.Utc))
        ' The ids are taken after the three inserts, so only the two batch additions count as new.
        Dim before = _controller.GetData().Select(Function(e) e.Id).ToList()

        Dim result = _controller.Crud(New ScheduleController.EditParams With {
            .action = "batch",
            .added = New List(Of FormModel) From {Model("New one", New Date(2026, 12, 24, 8, 0, 0, DateTimeKind.Utc)), Model("Another new one", New Date(2026, 12, 24, 9, 0, 0, DateTimeKind.Utc))},
            .changed = New List(Of FormModel) From {Model("New name", New Date(2026, 12, 23, 8, 0, 0, DateTimeKind.Utc), changing.Id), Model("Other new name", New Date(2026, 12, 23, 10, 0, 0, DateTimeKind.Utc), alsoChanging.Id)},
            .deleted = New List(Of FormModel) From {deleting}})

        Assert.Single(result, Function(e) Not before.Contains(e.Id) AndAlso e.Subject = "New one")
        Assert.Single(result, Function(e) Not before.Contains(e.Id) AndAlso e.Subject = "Another new one")
        Assert.Equal("New name", result.Single(Function(e) e.Id = changing.Id).Subject)
        Assert.Equal("Other new name", result.Single(Function(e) e.Id = alsoChanging.Id).Subject)
        Assert.DoesNotContain(result, Function(e) e.Id = deleting.Id)
        ' The list Crud answers with must hold the same ids, in the same order, as a fresh
        ' GetData.
        Assert.Equal(result.Select(Function(e) e.Id), _controller.GetData().Select(Function(e) e.Id))
    End Sub

    <Fact>
    Public Sub TemplateActionsAnswerAsWritten()
        Assert.Equal({"value1", "value2"}, _controller.Get())
        Assert.Equal("value", _controller.Get(5))
        ' Post, Put and Delete return nothing, so the test only checks that they do not throw.
        _controller.Post("x")
        _controller.Put(5, "x")
        _controller.Delete(5)
    End Sub

    <Fact>
    Public Sub AllPermissionsListsTheDeclaredPermission()
        ' AllPermissions is expected to hold exactly one entry, SecurityAdministration.
        Assert.Equal({Permissions.SecurityAdministration}, Permissions.AllPermissions)
    End Sub

End Class
