' Sets up an Entity Framework object context over one entity container. It gives typed query sets
' for seven entity types and methods that queue new entities for insertion. Each set property
' builds its ObjectSet on first access and returns that same instance for the rest of the
' context's life. The AddTo methods hand entities to the context by entity set name, and they
' reach the database only when SaveChanges is called on this context. Callers choose a constructor
' by how they supply the connection.
Imports System.Data.Objects

Namespace Implementation
    Public Class EventsData
        Inherits ObjectContext

        Public Sub New()
            ' The "name=" form makes Entity Framework read the connection string named EventsData
            ' from the application's configuration. The second argument sets the default container
            ' name, so the entity set names used below need no container prefix.
            MyBase.New("name=EventsData", "EventsData")
        End Sub

        Public Sub New(connectionString As String)
            ' Accepts a full entity connection string (metadata, provider and provider connection
            ' string) or a "name=" reference, and keeps the same default container.
            MyBase.New(connectionString, "EventsData")
        End Sub

        Public Sub New(connection As System.Data.EntityClient.EntityConnection)
            ' Builds the context on an EntityConnection the caller has already created, with the
            ' same default container name.
            MyBase.New(connection, "EventsData")
        End Sub

        #Region "ObjectSet Properties"

        Private _Catagories As ObjectSet(Of Catagory)
        Public ReadOnly Property Catagories() As ObjectSet(Of Catagory)
            Get
                ' The first read builds the set for the "Catagories" entity set and caches it in
                ' the field, so every later query through this property shares one ObjectSet bound
                ' to this context. The other set properties repeat this pattern with their own set
                ' names.
                If _Catagories Is Nothing Then
                    _Catagories = MyBase.CreateObjectSet(Of Catagory)("Catagories")
                End If
                Return _Catagories
            End Get
        End Property

        Private _Depts As ObjectSet(Of Dept)
        Public ReadOnly Property Depts() As ObjectSet(Of Dept)
            Get
                If _Depts Is Nothing Then
                    _Depts = MyBase.CreateObjectSet(Of Dept)("Depts")
                End If
                Return _Depts
            End Get
        End Property

        Private _EventItems As ObjectSet(Of EventItem)
        Public ReadOnly Property EventItems() As ObjectSet(Of EventItem)
            Get
                If _EventItems Is Nothing Then
                    _EventItems = MyBase.CreateObjectSet(Of EventItem)("EventItems")
                End If
                Return _EventItems
            End Get
        End Property

        Private _ScheduleEvents As ObjectSet(Of ScheduleEvent)
        Public ReadOnly Property ScheduleEvents() As ObjectSet(Of ScheduleEvent)
            Get
                If _ScheduleEvents Is Nothing Then
                    _ScheduleEvents = MyBase.CreateObjectSet(Of ScheduleEvent)("ScheduleEvents")
                End If
                Return _ScheduleEvents
            End Get
        End Property

        Private _ScheduleEventTests As ObjectSet(Of ScheduleEventTest)
        Public ReadOnly Property ScheduleEventTests() As ObjectSet(Of ScheduleEventTest)
            Get
                If _ScheduleEventTests Is Nothing Then
                    _ScheduleEventTests = MyBase.CreateObjectSet(Of ScheduleEventTest)("ScheduleEventTests")
                End If
                Return _ScheduleEventTests
            End Get
        End Property

        Private _Sites As ObjectSet(Of Site)
        Public ReadOnly Property Sites() As ObjectSet(Of Site)
            Get
                If _Sites Is Nothing Then
                    _Sites = MyBase.CreateObjectSet(Of Site)("Sites")
                End If
                Return _Sites
            End Get
        End Property

        Private _Users As ObjectSet(Of User)
        Public ReadOnly Property Users() As ObjectSet(Of User)
            Get
                If _Users Is Nothing Then
                    _Users = MyBase.CreateObjectSet(Of User)("Users")
                End If
                Return _Users
            End Get
        End Property

        #End Region

        #Region "AddTo Methods"

        Public Sub AddToCatagories(catagory As Catagory)
            ' AddObject puts the entity in the Added state under the named entity set, and that
            ' name must match a set in the model. No row is inserted until SaveChanges runs. The
            ' other AddTo methods work the same way with their own set names.
            MyBase.AddObject("Catagories", catagory)
        End Sub

        Public Sub AddToDepts(dept As Dept)
            MyBase.AddObject("Depts", dept)
        End Sub

        Public Sub AddToEventItems(eventItem As EventItem)
            MyBase.AddObject("EventItems", eventItem)
        End Sub

        Public Sub AddToScheduleEvents(scheduleEvent As ScheduleEvent)
            MyBase.AddObject("ScheduleEvents", scheduleEvent)
        End Sub

        Public Sub AddToScheduleEventTests(scheduleEventTest As ScheduleEventTest)
            MyBase.AddObject("ScheduleEventTests", scheduleEventTest)
        End Sub

        Public Sub AddToSites(site As Site)
            MyBase.AddObject("Sites", site)
        End Sub

        Public Sub AddToUsers(user As User)
            MyBase.AddObject("Users", user)
        End Sub

        #End Region

    End Class
End Namespace
