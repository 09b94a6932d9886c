Imports System.IO
Imports System.Web
Imports System.Web.Hosting
Imports LightSwitchApplication.Implementation
Imports Newtonsoft.Json.Linq

''' <summary>EventsData.svc, through the project's EventsDataDataService as ASP.NET calls it.</summary>
Public Class EventsDataServiceTests

    ''' <summary>An ASP.NET request with a verb, a path and a JSON body.</summary>
    Private NotInheritable Class JsonRequest
        Inherits SimpleWorkerRequest

        Private ReadOnly _verb As String
        Private ReadOnly _path As String
        Private ReadOnly _body As Byte()

        Public Sub New(verb As String, path As String, body As String, output As TextWriter)
            ' The application is rooted at / with EventsData.svc as its page and an empty query
            ' string; whatever the handler writes to the response ends up in output, which Send
            ' reads back.
            MyBase.New("/", AppDomain.CurrentDomain.BaseDirectory, "EventsData.svc", "", output)
            _verb = verb
            _path = path
            ' A missing body becomes zero bytes, so a GET or DELETE reports a Content-Length of 0.
            _body = Text.Encoding.UTF8.GetBytes(If(body, ""))
        End Sub

        Public Overrides Function GetHttpVerbName() As String
            Return _verb
        End Function

        Public Overrides Function GetUriPath() As String
            Return _path
        End Function

        Public Overrides Function GetPreloadedEntityBody() As Byte()
            Return _body
        End Function

        ''' <summary>
        ''' The whole body is preloaded and its length is given below, so ASP.NET reads the request
        ''' body from _body alone.
        ''' </summary>
        Public Overrides Function IsEntireEntityBodyIsPreloaded() As Boolean
            Return True
        End Function

        Public Overrides Function GetKnownRequestHeader(index As Integer) As String
            If index = HeaderContentLength Then Return _body.Length.ToString()
            If index = HeaderContentType Then Return "application/json"
            Return Nothing
        End Function
    End Class

    ''' <summary>
    ''' Each call builds a new handler and runs it in this process with no web server, so a request
    ''' leaves no state in the handler for the next one. The result pairs the status code with the
    ''' raw response text.
    ''' </summary>
    Private Shared Function Send(verb As String, path As String, Optional body As String = Nothing) As (Status As Integer, Body As String)
        Dim output As New StringWriter()
        Dim context As New HttpContext(New JsonRequest(verb, path, body, output))
        Dim handler As New EventsDataDataService()
        handler.ProcessRequest(context)
        ' The response is buffered, so it must be flushed before output holds the body.
        context.Response.Flush()
        Return (context.Response.StatusCode, output.ToString())
    End Function

    ''' <summary>
    ''' The POST must create the entity. The answer is the entity as saved, so its ID is the key the
    ''' store gave it.
    ''' </summary>
    Private Shared Function Post(path As String, body As String) As JObject
        Dim r = Send("POST", path, body)
        Assert.Equal(201, r.Status)
        Return JObject.Parse(r.Body)
    End Function

    <Fact>
    Public Sub PostSavesEntitiesWithReferencesGivenByKey()
        Dim catagory = Post("/EventsData.svc/Catagories", "{""CatagoryName"":""Outreach""}")
        Dim dept = Post("/EventsData.svc/Depts", "{""DepartmentName"":""Housing""}")
        Dim site = Post("/EventsData.svc/Sites", "{""SiteName"":""North""}")
        ' Each reference goes into the body as the number of its target's ID, which is why the
        ' three targets are posted first.
        Dim item = Post("/EventsData.svc/EventItems", "{""EventName"":""Fair"",""Catagory"":" & catagory("ID").ToString() & ",""Dept"":" & dept("ID").ToString() & ",""Site"":" & site("ID").ToString() & "}")

        Assert.True(item("ID").Value(Of Integer)() > 0)
        ' A reference comes back as its target's key, so the item's Catagory equals the category's
        ' ID.
        Assert.Equal(catagory("ID"), item("Catagory"))
        ' A new context reads the store, so these checks pass only if the POST was saved and the
        ' Site reference was kept.
        Using context = ServerApplicationContext.CreateContext()
            Dim stored = context.DataWorkspace.EventsData.EventItems_Single(item("ID").Value(Of Integer)())
            Assert.Equal("Fair", stored.EventName)
            Assert.Equal("North", stored.Site.SiteName)
        End Using
    End Sub

    <Fact>
    Public Sub GetAnswersTheSetAndOneEntityWithReferencesAsKeys()
        Dim item = Post("/EventsData.svc/EventItems", "{""EventName"":""Picnic""}")
        Dim schedule = Post("/EventsData.svc/ScheduleEvents", "{""EventName"":""Picnic"",""EventItem"":" & item("ID").ToString() & "}")

        Dim all = Send("GET", "/EventsData.svc/ScheduleEvents")
        Assert.Equal(200, all.Status)
        Assert.Contains(JArray.Parse(all.Body), Function(e) e("ID").Value(Of Integer)() = schedule("ID").Value(Of Integer)() AndAlso e("EventItem").Value(Of Integer)() = item("ID").Value(Of Integer)())
        Dim one = Send("GET", "/EventsData.svc/EventItems(" & item("ID").ToString() & ")")
        Assert.Equal(200, one.Status)
        Assert.Equal("Picnic", JObject.Parse(one.Body)("EventName").Value(Of String)())
        ' Catagory was not posted, so the reference is empty and comes back as a JSON null.
        Assert.Equal(JTokenType.Null, JObject.Parse(one.Body)("Catagory").Type)
    End Sub

    <Fact>
    Public Sub PutChangesTheGivenProperties()
        ' Notes holds text shaped like a date. The checks below show that it was kept character
        ' for character, and that the PUT, which names only EventName, left it alone.
        Dim item = Post("/EventsData.svc/EventItems", "{""EventName"":""Fair"",""Notes"":""2026-12-20T10:00:00""}")
        Dim r = Send("PUT", "/EventsData.svc/EventItems(" & item("ID").ToString() & ")", "{""EventName"":""Winter fair""}")

        Assert.Equal(200, r.Status)
        Using context = ServerApplicationContext.CreateContext()
            Dim stored = context.DataWorkspace.EventsData.EventItems_Single(item("ID").Value(Of Integer)())
            Assert.Equal("Winter fair", stored.EventName)
            Assert.Equal("2026-12-20T10:00:00", stored.Notes)
        End Using
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheEntity()
        Dim site = Post("/EventsData.svc/Sites", "{""SiteName"":""Gone""}")
        Dim r = Send("DELETE", "/EventsData.svc/Sites(" & site("ID").ToString() & ")")

        Assert.Equal(204, r.Status)
        ' Once deleted, the entity can no longer be found, so reading it answers 404.
        Assert.Equal(404, Send("GET", "/EventsData.svc/Sites(" & site("ID").ToString() & ")").Status)
    End Sub

    <Fact>
    Public Sub UnknownSetsBadKeysAndFailedSavesAreRefused()
        Assert.Equal(404, Send("GET", "/EventsData.svc/Nothings").Status)
        Assert.Equal(400, Send("GET", "/EventsData.svc/Sites(abc)").Status)
        ' This POST must answer 201, so the store must not already hold a user with ID 4242. The
        ' next POST gives the same ID and must then be refused with 400 and an error message that
        ' names the key.
        Post("/EventsData.svc/Users", "{""ID"":4242,""UserName"":""a"",""PermLevel"":""x""}")
        Dim taken = Send("POST", "/EventsData.svc/Users", "{""ID"":4242,""UserName"":""b"",""PermLevel"":""x""}")
        Assert.Equal(400, taken.Status)
        Assert.Contains("4242", JObject.Parse(taken.Body)("error").Value(Of String)())
    End Sub

End Class
