' Exposes a data service over seven entity sets and fourteen lookup-by-ID queries, two per set,
' all reached through a nested details object rather than stored on the class itself. Each
' entity-set property and each query wrapper asks that details object for a typed member. The
' details object finds its per-instance storage through shared Entry objects declared in two
' nested holder classes. Each Entry pairs a name with a shared stub that hands a given
' DetailsClass instance's matching private field to a framework callback, which keeps shared
' metadata apart from instance state. The DetailsClass shared constructor touches both holder
' classes, so their entries exist before any lookup runs.
Imports Microsoft.LightSwitch.Details.Framework
Imports Microsoft.LightSwitch.Details.Framework.Base

''' <summary>
''' Under Just My Code the debugger treats this class as non-user code and steps through it. The
''' base class takes this class and its DetailsClass as type arguments, so the framework's typed
''' helpers hand back exactly these types.
''' </summary>
<System.Diagnostics.DebuggerNonUserCodeAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")> _
Public Class EventsData
    Inherits Global.Microsoft.LightSwitch.Framework.Base.DataService(Of EventsData, EventsData.DetailsClass)

    ''' <summary>
    ''' The empty public constructor only runs the base DataService constructor. EditorBrowsable
    ''' Never hides it from editor completion lists without changing its accessibility.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)> _
    Public Sub New()
    End Sub

    ''' <summary>
    ''' The property is read-only, so callers can read the Catagories set but cannot replace it; any
    ''' replacement can only happen behind the details object.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0"), _
     System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property Catagories() As Global.Microsoft.LightSwitch.Framework.EntitySet(Of Catagory)
        Get
            ' The value is not cached on this class: each read calls GetValue with the shared
            ' Catagories entry, whose stub yields this instance's _Catagories field in
            ' DetailsClass, and the EntitySet comes back from there.
            Return DataServiceDetails(Of EventsData, EventsData.DetailsClass).GetValue(Of Catagory)(Me, EventsData.DetailsClass.PropertySetProperties.Catagories)
        End Get
    End Property

    ''' <summary>
    ''' Follows the same lookup path as Catagories; only the entry and the entity type change.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")> _
    Public ReadOnly Property Depts() As Global.Microsoft.LightSwitch.Framework.EntitySet(Of Dept)
        Get
            ' The Of Dept argument and the Depts entry name the same entity type, matching how
            ' that entry is declared in PropertySetProperties, and both must change together if
            ' the set's type changes.
            Return DataServiceDetails(Of EventsData, EventsData.DetailsClass).GetValue(Of Dept)(Me, EventsData.DetailsClass.PropertySetProperties.Depts)
        End Get
    End Property

    <System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0"), _
     System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property EventItems() As Global.Microsoft.LightSwitch.Framework.EntitySet(Of EventItem)
        Get
            ' Keyed by the EventItems entry; reading the property twice goes through GetValue
            ' twice, so nothing on EventsData itself holds the set between reads.
            Return DataServiceDetails(Of EventsData, EventsData.DetailsClass).GetValue(Of EventItem)(Me, EventsData.DetailsClass.PropertySetProperties.EventItems)
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")> _
    Public ReadOnly Property ScheduleEvents() As Global.Microsoft.LightSwitch.Framework.EntitySet(Of ScheduleEvent)
        Get
            ' The ScheduleEvents entry is a distinct object from the ScheduleEventTests entry
            ' below, so the two sets stay separate even though their names share a prefix.
            Return DataServiceDetails(Of EventsData, EventsData.DetailsClass).GetValue(Of ScheduleEvent)(Me, EventsData.DetailsClass.PropertySetProperties.ScheduleEvents)
        End Get
    End Property

    <System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0"), _
     System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property ScheduleEventTests() As Global.Microsoft.LightSwitch.Framework.EntitySet(Of ScheduleEventTest)
        Get
            ' Uses the ScheduleEventTests entry, whose stub points at the _ScheduleEventTests
            ' field rather than _ScheduleEvents.
            Return DataServiceDetails(Of EventsData, EventsData.DetailsClass).GetValue(Of ScheduleEventTest)(Me, EventsData.DetailsClass.PropertySetProperties.ScheduleEventTests)
        End Get
    End Property

    <System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0"), _
     System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property Sites() As Global.Microsoft.LightSwitch.Framework.EntitySet(Of Site)
        Get
            ' Same GetValue path, keyed by the Sites entry and typed as Site.
            Return DataServiceDetails(Of EventsData, EventsData.DetailsClass).GetValue(Of Site)(Me, EventsData.DetailsClass.PropertySetProperties.Sites)
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")> _
    Public ReadOnly Property Users() As Global.Microsoft.LightSwitch.Framework.EntitySet(Of User)
        Get
            ' Last of the seven set properties; each one has a matching entry, stub and backing
            ' field in DetailsClass, and all four must be kept in step when renaming.
            Return DataServiceDetails(Of EventsData, EventsData.DetailsClass).GetValue(Of User)(Me, EventsData.DetailsClass.PropertySetProperties.Users)
        End Get
    End Property

    ''' <summary>
    ''' Runs the Catagories_Single query for one key. It fetches the query method object from the
    ''' typed MethodSet, packs ID into an argument array, creates an invocation and executes it at
    ''' once, returning its Catagory result.
    ''' </summary>
    Public Function Catagories_Single(ID As Integer?) As Catagory
        ' Details.Methods is the typed DetailsClass.MethodSet. Its getter uses TryCast, so if the
        ' item stored under this entry were another kind of method object, c would be Nothing and
        ' the CreateInvocation call would throw NullReferenceException.
        Dim c As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, Catagory) = Me.Details.Methods.Catagories_Single
        ' Dim a(0) sets an upper bound of 0, so the array has exactly one slot, for example
        ' a.Length = 1, matching the query's single ID argument.
        Dim a(0) As Object
        ' ID is Integer?, so an ID of 5 is boxed as the Integer 5, while an ID with no value is
        ' stored as Nothing; whatever the query does with Nothing is decided by the query, not by
        ' this wrapper.
        a(0) = ID
        ' CreateInvocation's result is narrowed with CType to MethodInvocation of Catagory, so
        ' Execute yields a Catagory directly; CType throws InvalidCastException if the object is
        ' of another type, rather than returning Nothing.
        Return CType(c.CreateInvocation(a), MethodInvocation(Of EventsData, EventsData.DetailsClass, Catagory)).Execute()
    End Function

    ''' <summary>
    ''' Same steps as Catagories_Single except that it fetches the Catagories_SingleOrDefault method
    ''' object; any difference in how a missing key is reported comes from that query's definition,
    ''' which this wrapper never inspects.
    ''' </summary>
    Public Function Catagories_SingleOrDefault(ID As Integer?) As Catagory
        Dim c As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, Catagory) = Me.Details.Methods.Catagories_SingleOrDefault
        Dim a(0) As Object
        a(0) = ID
        Return CType(c.CreateInvocation(a), MethodInvocation(Of EventsData, EventsData.DetailsClass, Catagory)).Execute()
    End Function

    ''' <summary>
    ''' Wrapper for the Depts_Single query. The Dept type appears in both the method object and the
    ''' invocation cast, and the two must agree for the CType on the last line to succeed.
    ''' </summary>
    Public Function Depts_Single(ID As Integer?) As Dept
        Dim c As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, Dept) = Me.Details.Methods.Depts_Single
        Dim a(0) As Object
        ' The key is the only argument, so it always goes in slot 0.
        a(0) = ID
        Return CType(c.CreateInvocation(a), MethodInvocation(Of EventsData, EventsData.DetailsClass, Dept)).Execute()
    End Function

    ''' <summary>
    ''' Differs from Depts_Single only in the method entry it asks for.
    ''' </summary>
    Public Function Depts_SingleOrDefault(ID As Integer?) As Dept
        Dim c As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, Dept) = Me.Details.Methods.Depts_SingleOrDefault
        Dim a(0) As Object
        a(0) = ID
        Return CType(c.CreateInvocation(a), MethodInvocation(Of EventsData, EventsData.DetailsClass, Dept)).Execute()
    End Function

    ''' <summary>
    ''' Looks up one EventItem by key through the EventItems_Single method object, with the same
    ''' one-slot argument array.
    ''' </summary>
    Public Function EventItems_Single(ID As Integer?) As EventItem
        Dim c As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, EventItem) = Me.Details.Methods.EventItems_Single
        Dim a(0) As Object
        a(0) = ID
        ' Execute's result is returned unchanged; this wrapper adds no null checks or conversions
        ' of its own.
        Return CType(c.CreateInvocation(a), MethodInvocation(Of EventsData, EventsData.DetailsClass, EventItem)).Execute()
    End Function

    ''' <summary>
    ''' Mirrors EventItems_Single but fetches the EventItems_SingleOrDefault method object.
    ''' </summary>
    Public Function EventItems_SingleOrDefault(ID As Integer?) As EventItem
        Dim c As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, EventItem) = Me.Details.Methods.EventItems_SingleOrDefault
        Dim a(0) As Object
        a(0) = ID
        Return CType(c.CreateInvocation(a), MethodInvocation(Of EventsData, EventsData.DetailsClass, EventItem)).Execute()
    End Function

    ''' <summary>
    ''' Single-key lookup of a ScheduleEvent via the ScheduleEvents_Single method object.
    ''' </summary>
    Public Function ScheduleEvents_Single(ID As Integer?) As ScheduleEvent
        Dim c As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, ScheduleEvent) = Me.Details.Methods.ScheduleEvents_Single
        Dim a(0) As Object
        a(0) = ID
        Return CType(c.CreateInvocation(a), MethodInvocation(Of EventsData, EventsData.DetailsClass, ScheduleEvent)).Execute()
    End Function

    ''' <summary>
    ''' Mirrors ScheduleEvents_Single but fetches the ScheduleEvents_SingleOrDefault method object.
    ''' </summary>
    Public Function ScheduleEvents_SingleOrDefault(ID As Integer?) As ScheduleEvent
        Dim c As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, ScheduleEvent) = Me.Details.Methods.ScheduleEvents_SingleOrDefault
        Dim a(0) As Object
        a(0) = ID
        Return CType(c.CreateInvocation(a), MethodInvocation(Of EventsData, EventsData.DetailsClass, ScheduleEvent)).Execute()
    End Function

    ''' <summary>
    ''' The parameter is spelled Id here and ID in the other wrappers. Visual Basic names are
    ''' case-insensitive, so a named-argument call such as ScheduleEventTests_Single(ID:=3) still
    ''' binds to it.
    ''' </summary>
    Public Function ScheduleEventTests_Single(Id As Integer?) As ScheduleEventTest
        Dim c As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, ScheduleEventTest) = Me.Details.Methods.ScheduleEventTests_Single
        Dim a(0) As Object
        ' Id fills the single slot exactly as ID does in the other wrappers.
        a(0) = Id
        Return CType(c.CreateInvocation(a), MethodInvocation(Of EventsData, EventsData.DetailsClass, ScheduleEventTest)).Execute()
    End Function

    ''' <summary>
    ''' Mirrors ScheduleEventTests_Single but fetches the ScheduleEventTests_SingleOrDefault method
    ''' object.
    ''' </summary>
    Public Function ScheduleEventTests_SingleOrDefault(Id As Integer?) As ScheduleEventTest
        Dim c As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, ScheduleEventTest) = Me.Details.Methods.ScheduleEventTests_SingleOrDefault
        Dim a(0) As Object
        a(0) = Id
        Return CType(c.CreateInvocation(a), MethodInvocation(Of EventsData, EventsData.DetailsClass, ScheduleEventTest)).Execute()
    End Function

    ''' <summary>
    ''' Single-key lookup of a Site via the Sites_Single method object.
    ''' </summary>
    Public Function Sites_Single(ID As Integer?) As Site
        Dim c As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, Site) = Me.Details.Methods.Sites_Single
        Dim a(0) As Object
        a(0) = ID
        Return CType(c.CreateInvocation(a), MethodInvocation(Of EventsData, EventsData.DetailsClass, Site)).Execute()
    End Function

    ''' <summary>
    ''' Mirrors Sites_Single but fetches the Sites_SingleOrDefault method object.
    ''' </summary>
    Public Function Sites_SingleOrDefault(ID As Integer?) As Site
        Dim c As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, Site) = Me.Details.Methods.Sites_SingleOrDefault
        Dim a(0) As Object
        a(0) = ID
        Return CType(c.CreateInvocation(a), MethodInvocation(Of EventsData, EventsData.DetailsClass, Site)).Execute()
    End Function

    ''' <summary>
    ''' Single-key lookup of a User via the Users_Single method object.
    ''' </summary>
    Public Function Users_Single(ID As Integer?) As User
        Dim c As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, User) = Me.Details.Methods.Users_Single
        Dim a(0) As Object
        a(0) = ID
        Return CType(c.CreateInvocation(a), MethodInvocation(Of EventsData, EventsData.DetailsClass, User)).Execute()
    End Function

    ''' <summary>
    ''' Last of the fourteen wrappers. Adding another query needs a matching wrapper here, plus a
    ''' Data field, an Entry, a stub and a MethodSet property in DetailsClass.
    ''' </summary>
    Public Function Users_SingleOrDefault(ID As Integer?) As User
        Dim c As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, User) = Me.Details.Methods.Users_SingleOrDefault
        Dim a(0) As Object
        a(0) = ID
        Return CType(c.CreateInvocation(a), MethodInvocation(Of EventsData, EventsData.DetailsClass, User)).Execute()
    End Function

    ''' <summary>
    ''' Holds each EventsData instance's state: one private Data field per entity set and per query
    ''' method. In this code those fields are read only by the shared stubs in the two nested holder
    ''' classes. The base class takes the PropertySet and MethodSet defined below as type arguments,
    ''' which is how Methods and Properties come back typed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0"), _
     System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)> _
    Public NotInheritable Class DetailsClass
        Inherits DataServiceDetails(Of EventsData, EventsData.DetailsClass, EventsData.DetailsClass.PropertySet, EventsData.DetailsClass.MethodSet)

        ''' <summary>
        ''' Backing storage for the Catagories entity set, handed out by _Catagories_Stub.
        ''' DebuggerBrowsable Never hides the field from debugger variable windows.
        ''' </summary>
        <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
        Private _Catagories As DataServiceEntitySetProperty(Of EventsData, EventsData.DetailsClass, Catagory).Data
        ''' <summary>
        ''' Backing storage for Depts, handed out by _Depts_Stub.
        ''' </summary>
        <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
        Private _Depts As DataServiceEntitySetProperty(Of EventsData, EventsData.DetailsClass, Dept).Data
        <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
        Private _EventItems As DataServiceEntitySetProperty(Of EventsData, EventsData.DetailsClass, EventItem).Data
        ''' <summary>
        ''' Backing storage for ScheduleEvents, a separate field from _ScheduleEventTests below.
        ''' </summary>
        <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
        Private _ScheduleEvents As DataServiceEntitySetProperty(Of EventsData, EventsData.DetailsClass, ScheduleEvent).Data
        <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
        Private _ScheduleEventTests As DataServiceEntitySetProperty(Of EventsData, EventsData.DetailsClass, ScheduleEventTest).Data
        <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
        Private _Sites As DataServiceEntitySetProperty(Of EventsData, EventsData.DetailsClass, Site).Data
        ''' <summary>
        ''' Backing storage for Users; it is the last of the seven set fields, one per
        ''' PropertySetProperties entry.
        ''' </summary>
        <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
        Private _Users As DataServiceEntitySetProperty(Of EventsData, EventsData.DetailsClass, User).Data
        ''' <summary>
        ''' Backing storage for the Catagories_Single query method. Like each field from here on, it
        ''' pairs with exactly one entry and one stub in MethodSetProperties.
        ''' </summary>
        <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
        Private _Catagories_Single As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, Catagory).Data
        ''' <summary>
        ''' The SingleOrDefault variant gets its own field, so its state is kept apart from
        ''' _Catagories_Single.
        ''' </summary>
        <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
        Private _Catagories_SingleOrDefault As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, Catagory).Data
        <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
        Private _Depts_Single As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, Dept).Data
        <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
        Private _Depts_SingleOrDefault As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, Dept).Data
        <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
        Private _EventItems_Single As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, EventItem).Data
        <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
        Private _EventItems_SingleOrDefault As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, EventItem).Data
        <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
        Private _ScheduleEvents_Single As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, ScheduleEvent).Data
        <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
        Private _ScheduleEvents_SingleOrDefault As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, ScheduleEvent).Data
        ''' <summary>
        ''' Backing storage for ScheduleEventTests_Single, reached through
        ''' _ScheduleEventTests_Single_Stub.
        ''' </summary>
        <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
        Private _ScheduleEventTests_Single As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, ScheduleEventTest).Data
        <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
        Private _ScheduleEventTests_SingleOrDefault As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, ScheduleEventTest).Data
        <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
        Private _Sites_Single As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, Site).Data
        <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
        Private _Sites_SingleOrDefault As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, Site).Data
        <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
        Private _Users_Single As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, User).Data
        ''' <summary>
        ''' Last of the fourteen query-method fields.
        ''' </summary>
        <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
        Private _Users_SingleOrDefault As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, User).Data

        ''' <summary>
        ''' Runs once, before DetailsClass is first used. It reads one shared field from each holder
        ''' class so that their shared entries are built up front.
        ''' </summary>
        Shared Sub New()
            ' Reading a shared field of MethodSetProperties forces that class's shared
            ' initialization, which builds every Entry declared there, not just Catagories_Single.
            Dim a As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, Catagory).Entry = EventsData.DetailsClass.MethodSetProperties.Catagories_Single
            ' The same effect for PropertySetProperties: all seven set entries are created here.
            Dim c As DataServiceEntitySetProperty(Of EventsData, EventsData.DetailsClass, Catagory).Entry = EventsData.DetailsClass.PropertySetProperties.Catagories
        End Sub

        ''' <summary>
        ''' The empty constructor leaves every Data field at its default value; any further setup is
        ''' left to the base class and to the callbacks reached through the stubs.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Overloads hides the base Methods with a version typed as MethodSet, so wrappers like
        ''' Catagories_Single can name Catagories_Single on it directly.
        ''' </summary>
        Public Overloads ReadOnly Property Methods() As EventsData.DetailsClass.MethodSet
            Get
                ' The base object is returned as is; this property only changes the type callers
                ' see.
                Return MyBase.Methods
            End Get
        End Property

        ''' <summary>
        ''' Typed counterpart for Properties, giving access to the PropertySet members.
        ''' </summary>
        Public Overloads ReadOnly Property Properties() As EventsData.DetailsClass.PropertySet
            Get
                Return MyBase.Properties
            End Get
        End Property

        ''' <summary>
        ''' Typed view over the base method set: each property fetches one shared entry from
        ''' MethodSetProperties through GetItem and narrows the result to the query method type for
        ''' that entity.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0"), _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never), _
         System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public NotInheritable Class MethodSet
            Inherits DataServiceMethodSet(Of EventsData, EventsData.DetailsClass)

            Public ReadOnly Property Catagories_Single() As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, Catagory)
                Get
                    ' TryCast yields Nothing instead of throwing when the stored item is not a
                    ' CreateScalarQueryMethod of Catagory, so callers receive Nothing in that
                    ' case.
                    Return TryCast(MyBase.GetItem(EventsData.DetailsClass.MethodSetProperties.Catagories_Single), CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, Catagory))
                End Get
            End Property

            Public ReadOnly Property Catagories_SingleOrDefault() As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, Catagory)
                Get
                    ' The entry passed to GetItem decides which method object comes back; the
                    ' SingleOrDefault entry is distinct from the Single one.
                    Return TryCast(MyBase.GetItem(EventsData.DetailsClass.MethodSetProperties.Catagories_SingleOrDefault), CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, Catagory))
                End Get
            End Property

            Public ReadOnly Property Depts_Single() As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, Dept)
                Get
                    Return TryCast(MyBase.GetItem(EventsData.DetailsClass.MethodSetProperties.Depts_Single), CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, Dept))
                End Get
            End Property

            Public ReadOnly Property Depts_SingleOrDefault() As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, Dept)
                Get
                    Return TryCast(MyBase.GetItem(EventsData.DetailsClass.MethodSetProperties.Depts_SingleOrDefault), CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, Dept))
                End Get
            End Property

            Public ReadOnly Property EventItems_Single() As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, EventItem)
                Get
                    Return TryCast(MyBase.GetItem(EventsData.DetailsClass.MethodSetProperties.EventItems_Single), CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, EventItem))
                End Get
            End Property

            Public ReadOnly Property EventItems_SingleOrDefault() As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, EventItem)
                Get
                    Return TryCast(MyBase.GetItem(EventsData.DetailsClass.MethodSetProperties.EventItems_SingleOrDefault), CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, EventItem))
                End Get
            End Property

            Public ReadOnly Property ScheduleEvents_Single() As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, ScheduleEvent)
                Get
                    ' Same pattern, keyed by ScheduleEvents_Single and narrowed to the
                    ' ScheduleEvent method type.
                    Return TryCast(MyBase.GetItem(EventsData.DetailsClass.MethodSetProperties.ScheduleEvents_Single), CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, ScheduleEvent))
                End Get
            End Property

            Public ReadOnly Property ScheduleEvents_SingleOrDefault() As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, ScheduleEvent)
                Get
                    Return TryCast(MyBase.GetItem(EventsData.DetailsClass.MethodSetProperties.ScheduleEvents_SingleOrDefault), CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, ScheduleEvent))
                End Get
            End Property

            Public ReadOnly Property ScheduleEventTests_Single() As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, ScheduleEventTest)
                Get
                    Return TryCast(MyBase.GetItem(EventsData.DetailsClass.MethodSetProperties.ScheduleEventTests_Single), CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, ScheduleEventTest))
                End Get
            End Property

            Public ReadOnly Property ScheduleEventTests_SingleOrDefault() As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, ScheduleEventTest)
                Get
                    Return TryCast(MyBase.GetItem(EventsData.DetailsClass.MethodSetProperties.ScheduleEventTests_SingleOrDefault), CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, ScheduleEventTest))
                End Get
            End Property

            Public ReadOnly Property Sites_Single() As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, Site)
                Get
                    Return TryCast(MyBase.GetItem(EventsData.DetailsClass.MethodSetProperties.Sites_Single), CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, Site))
                End Get
            End Property

            Public ReadOnly Property Sites_SingleOrDefault() As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, Site)
                Get
                    Return TryCast(MyBase.GetItem(EventsData.DetailsClass.MethodSetProperties.Sites_SingleOrDefault), CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, Site))
                End Get
            End Property

            Public ReadOnly Property Users_Single() As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, User)
                Get
                    Return TryCast(MyBase.GetItem(EventsData.DetailsClass.MethodSetProperties.Users_Single), CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, User))
                End Get
            End Property

            Public ReadOnly Property Users_SingleOrDefault() As CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, User)
                Get
                    ' Last of the fourteen typed accessors, one per MethodSetProperties entry.
                    Return TryCast(MyBase.GetItem(EventsData.DetailsClass.MethodSetProperties.Users_SingleOrDefault), CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, User))
                End Get
            End Property

        End Class

        ''' <summary>
        ''' Typed view over the base property set: each property fetches one shared set entry from
        ''' PropertySetProperties through GetItem and narrows it with TryCast.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0"), _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)> _
        Public NotInheritable Class PropertySet
            Inherits DataServicePropertySet(Of EventsData, EventsData.DetailsClass)

            Public ReadOnly Property Catagories() As DataServiceEntitySetProperty(Of EventsData, EventsData.DetailsClass, Catagory)
                Get
                    ' Returns Nothing rather than throwing if the stored item is not a
                    ' DataServiceEntitySetProperty of Catagory.
                    Return TryCast(MyBase.GetItem(EventsData.DetailsClass.PropertySetProperties.Catagories), DataServiceEntitySetProperty(Of EventsData, EventsData.DetailsClass, Catagory))
                End Get
            End Property

            Public ReadOnly Property Depts() As DataServiceEntitySetProperty(Of EventsData, EventsData.DetailsClass, Dept)
                Get
                    Return TryCast(MyBase.GetItem(EventsData.DetailsClass.PropertySetProperties.Depts), DataServiceEntitySetProperty(Of EventsData, EventsData.DetailsClass, Dept))
                End Get
            End Property

            Public ReadOnly Property EventItems() As DataServiceEntitySetProperty(Of EventsData, EventsData.DetailsClass, EventItem)
                Get
                    Return TryCast(MyBase.GetItem(EventsData.DetailsClass.PropertySetProperties.EventItems), DataServiceEntitySetProperty(Of EventsData, EventsData.DetailsClass, EventItem))
                End Get
            End Property

            Public ReadOnly Property ScheduleEvents() As DataServiceEntitySetProperty(Of EventsData, EventsData.DetailsClass, ScheduleEvent)
                Get
                    Return TryCast(MyBase.GetItem(EventsData.DetailsClass.PropertySetProperties.ScheduleEvents), DataServiceEntitySetProperty(Of EventsData, EventsData.DetailsClass, ScheduleEvent))
                End Get
            End Property

            Public ReadOnly Property ScheduleEventTests() As DataServiceEntitySetProperty(Of EventsData, EventsData.DetailsClass, ScheduleEventTest)
                Get
                    ' Keyed by the ScheduleEventTests entry, so it returns that set's property
                    ' object and not the ScheduleEvents one.
                    Return TryCast(MyBase.GetItem(EventsData.DetailsClass.PropertySetProperties.ScheduleEventTests), DataServiceEntitySetProperty(Of EventsData, EventsData.DetailsClass, ScheduleEventTest))
                End Get
            End Property

            Public ReadOnly Property Sites() As DataServiceEntitySetProperty(Of EventsData, EventsData.DetailsClass, Site)
                Get
                    Return TryCast(MyBase.GetItem(EventsData.DetailsClass.PropertySetProperties.Sites), DataServiceEntitySetProperty(Of EventsData, EventsData.DetailsClass, Site))
                End Get
            End Property

            Public ReadOnly Property Users() As DataServiceEntitySetProperty(Of EventsData, EventsData.DetailsClass, User)
                Get
                    ' Last of the seven set accessors.
                    Return TryCast(MyBase.GetItem(EventsData.DetailsClass.PropertySetProperties.Users), DataServiceEntitySetProperty(Of EventsData, EventsData.DetailsClass, User))
                End Get
            End Property

        End Class

        ''' <summary>
        ''' Shared registry of the fourteen query method entries. It is nested in DetailsClass so
        ''' that its stubs may read DetailsClass's private fields. Being Friend, it is visible
        ''' within this assembly only.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never), _
         System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")> _
        Friend Class MethodSetProperties

            ''' <summary>
            ''' Each Entry pairs a name string, spelled the same as the field here, with the address
            ''' of its stub. Shared ReadOnly gives one entry per field, used by every EventsData
            ''' instance.
            ''' </summary>
            <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
            Public Shared ReadOnly Catagories_Single As New CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, Catagory).Entry("Catagories_Single", AddressOf _Catagories_Single_Stub)
            ''' <summary>
            ''' A separate entry and stub for the SingleOrDefault variant; reusing the Single stub
            ''' here would point both entries at one field.
            ''' </summary>
            <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
            Public Shared ReadOnly Catagories_SingleOrDefault As New CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, Catagory).Entry("Catagories_SingleOrDefault", AddressOf _Catagories_SingleOrDefault_Stub)
            <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
            Public Shared ReadOnly Depts_Single As New CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, Dept).Entry("Depts_Single", AddressOf _Depts_Single_Stub)
            <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
            Public Shared ReadOnly Depts_SingleOrDefault As New CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, Dept).Entry("Depts_SingleOrDefault", AddressOf _Depts_SingleOrDefault_Stub)
            <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
            Public Shared ReadOnly EventItems_Single As New CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, EventItem).Entry("EventItems_Single", AddressOf _EventItems_Single_Stub)
            <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
            Public Shared ReadOnly EventItems_SingleOrDefault As New CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, EventItem).Entry("EventItems_SingleOrDefault", AddressOf _EventItems_SingleOrDefault_Stub)
            <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
            Public Shared ReadOnly ScheduleEvents_Single As New CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, ScheduleEvent).Entry("ScheduleEvents_Single", AddressOf _ScheduleEvents_Single_Stub)
            <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
            Public Shared ReadOnly ScheduleEvents_SingleOrDefault As New CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, ScheduleEvent).Entry("ScheduleEvents_SingleOrDefault", AddressOf _ScheduleEvents_SingleOrDefault_Stub)
            <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
            Public Shared ReadOnly ScheduleEventTests_Single As New CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, ScheduleEventTest).Entry("ScheduleEventTests_Single", AddressOf _ScheduleEventTests_Single_Stub)
            <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
            Public Shared ReadOnly ScheduleEventTests_SingleOrDefault As New CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, ScheduleEventTest).Entry("ScheduleEventTests_SingleOrDefault", AddressOf _ScheduleEventTests_SingleOrDefault_Stub)
            <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
            Public Shared ReadOnly Sites_Single As New CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, Site).Entry("Sites_Single", AddressOf _Sites_Single_Stub)
            <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
            Public Shared ReadOnly Sites_SingleOrDefault As New CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, Site).Entry("Sites_SingleOrDefault", AddressOf _Sites_SingleOrDefault_Stub)
            <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
            Public Shared ReadOnly Users_Single As New CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, User).Entry("Users_Single", AddressOf _Users_Single_Stub)
            ''' <summary>
            ''' Last entry; its stub reaches _Users_SingleOrDefault.
            ''' </summary>
            <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
            Public Shared ReadOnly Users_SingleOrDefault As New CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, User).Entry("Users_SingleOrDefault", AddressOf _Users_SingleOrDefault_Stub)

            ''' <summary>
            ''' Every member used is shared, so an instance made by this constructor carries no
            ''' state.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
            Public Sub New()
            End Sub

            ''' <summary>
            ''' Receives a callback c, a DetailsClass instance d and an object sf, and calls c with
            ''' d, d's own field for this entry, and sf passed through unchanged.
            ''' </summary>
            Private Shared Sub _Catagories_Single_Stub(c As DetailsCallback(Of EventsData.DetailsClass, CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, Catagory).Data), d As EventsData.DetailsClass, sf As Object)
                ' Naming d._Catagories_Single here is what ties the Catagories_Single entry to
                ' that exact field; pointing the stub at another field of the same type would
                ' still compile but would mix up two queries' state.
                c(d, d._Catagories_Single, sf)
            End Sub
            Private Shared Sub _Catagories_SingleOrDefault_Stub(c As DetailsCallback(Of EventsData.DetailsClass, CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, Catagory).Data), d As EventsData.DetailsClass, sf As Object)
                ' Reaches the SingleOrDefault field, keeping it apart from the one used by
                ' _Catagories_Single_Stub.
                c(d, d._Catagories_SingleOrDefault, sf)
            End Sub
            Private Shared Sub _Depts_Single_Stub(c As DetailsCallback(Of EventsData.DetailsClass, CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, Dept).Data), d As EventsData.DetailsClass, sf As Object)
                c(d, d._Depts_Single, sf)
            End Sub
            Private Shared Sub _Depts_SingleOrDefault_Stub(c As DetailsCallback(Of EventsData.DetailsClass, CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, Dept).Data), d As EventsData.DetailsClass, sf As Object)
                c(d, d._Depts_SingleOrDefault, sf)
            End Sub
            Private Shared Sub _EventItems_Single_Stub(c As DetailsCallback(Of EventsData.DetailsClass, CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, EventItem).Data), d As EventsData.DetailsClass, sf As Object)
                c(d, d._EventItems_Single, sf)
            End Sub
            Private Shared Sub _EventItems_SingleOrDefault_Stub(c As DetailsCallback(Of EventsData.DetailsClass, CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, EventItem).Data), d As EventsData.DetailsClass, sf As Object)
                c(d, d._EventItems_SingleOrDefault, sf)
            End Sub
            Private Shared Sub _ScheduleEvents_Single_Stub(c As DetailsCallback(Of EventsData.DetailsClass, CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, ScheduleEvent).Data), d As EventsData.DetailsClass, sf As Object)
                ' Maps the ScheduleEvents_Single entry to d._ScheduleEvents_Single.
                c(d, d._ScheduleEvents_Single, sf)
            End Sub
            Private Shared Sub _ScheduleEvents_SingleOrDefault_Stub(c As DetailsCallback(Of EventsData.DetailsClass, CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, ScheduleEvent).Data), d As EventsData.DetailsClass, sf As Object)
                c(d, d._ScheduleEvents_SingleOrDefault, sf)
            End Sub
            Private Shared Sub _ScheduleEventTests_Single_Stub(c As DetailsCallback(Of EventsData.DetailsClass, CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, ScheduleEventTest).Data), d As EventsData.DetailsClass, sf As Object)
                ' Maps the ScheduleEventTests_Single entry to d._ScheduleEventTests_Single, not to
                ' the similarly named ScheduleEvents field.
                c(d, d._ScheduleEventTests_Single, sf)
            End Sub
            Private Shared Sub _ScheduleEventTests_SingleOrDefault_Stub(c As DetailsCallback(Of EventsData.DetailsClass, CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, ScheduleEventTest).Data), d As EventsData.DetailsClass, sf As Object)
                c(d, d._ScheduleEventTests_SingleOrDefault, sf)
            End Sub
            Private Shared Sub _Sites_Single_Stub(c As DetailsCallback(Of EventsData.DetailsClass, CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, Site).Data), d As EventsData.DetailsClass, sf As Object)
                c(d, d._Sites_Single, sf)
            End Sub
            Private Shared Sub _Sites_SingleOrDefault_Stub(c As DetailsCallback(Of EventsData.DetailsClass, CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, Site).Data), d As EventsData.DetailsClass, sf As Object)
                c(d, d._Sites_SingleOrDefault, sf)
            End Sub
            Private Shared Sub _Users_Single_Stub(c As DetailsCallback(Of EventsData.DetailsClass, CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, User).Data), d As EventsData.DetailsClass, sf As Object)
                c(d, d._Users_Single, sf)
            End Sub
            Private Shared Sub _Users_SingleOrDefault_Stub(c As DetailsCallback(Of EventsData.DetailsClass, CreateScalarQueryMethod(Of EventsData, EventsData.DetailsClass, User).Data), d As EventsData.DetailsClass, sf As Object)
                ' Last query stub; sf is never read here, only forwarded.
                c(d, d._Users_SingleOrDefault, sf)
            End Sub

        End Class

        ''' <summary>
        ''' Shared registry of the seven entity-set entries, nested in DetailsClass so that its
        ''' stubs can reach the private set fields.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")> _
        Friend Class PropertySetProperties

            ''' <summary>
            ''' The name string matches the public Catagories property on EventsData, whose getter
            ''' passes this same entry to GetValue.
            ''' </summary>
            <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
            Public Shared ReadOnly Catagories As New DataServiceEntitySetProperty(Of EventsData, EventsData.DetailsClass, Catagory).Entry("Catagories", AddressOf _Catagories_Stub)
            <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
            Public Shared ReadOnly Depts As New DataServiceEntitySetProperty(Of EventsData, EventsData.DetailsClass, Dept).Entry("Depts", AddressOf _Depts_Stub)
            <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
            Public Shared ReadOnly EventItems As New DataServiceEntitySetProperty(Of EventsData, EventsData.DetailsClass, EventItem).Entry("EventItems", AddressOf _EventItems_Stub)
            <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
            Public Shared ReadOnly ScheduleEvents As New DataServiceEntitySetProperty(Of EventsData, EventsData.DetailsClass, ScheduleEvent).Entry("ScheduleEvents", AddressOf _ScheduleEvents_Stub)
            <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
            Public Shared ReadOnly ScheduleEventTests As New DataServiceEntitySetProperty(Of EventsData, EventsData.DetailsClass, ScheduleEventTest).Entry("ScheduleEventTests", AddressOf _ScheduleEventTests_Stub)
            <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
            Public Shared ReadOnly Sites As New DataServiceEntitySetProperty(Of EventsData, EventsData.DetailsClass, Site).Entry("Sites", AddressOf _Sites_Stub)
            <System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> _
            Public Shared ReadOnly Users As New DataServiceEntitySetProperty(Of EventsData, EventsData.DetailsClass, User).Entry("Users", AddressOf _Users_Stub)

            ''' <summary>
            ''' As with MethodSetProperties, an instance holds no state, because every entry and
            ''' stub is shared.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
            Public Sub New()
            End Sub

            ''' <summary>
            ''' Calls the callback with d's _Catagories field and the unchanged sf; this is the hop
            ''' GetValue depends on to reach per-instance set data.
            ''' </summary>
            Private Shared Sub _Catagories_Stub(c As DetailsCallback(Of EventsData.DetailsClass, DataServiceEntitySetProperty(Of EventsData, EventsData.DetailsClass, Catagory).Data), d As EventsData.DetailsClass, sf As Object)
                c(d, d._Catagories, sf)
            End Sub
            Private Shared Sub _Depts_Stub(c As DetailsCallback(Of EventsData.DetailsClass, DataServiceEntitySetProperty(Of EventsData, EventsData.DetailsClass, Dept).Data), d As EventsData.DetailsClass, sf As Object)
                c(d, d._Depts, sf)
            End Sub
            Private Shared Sub _EventItems_Stub(c As DetailsCallback(Of EventsData.DetailsClass, DataServiceEntitySetProperty(Of EventsData, EventsData.DetailsClass, EventItem).Data), d As EventsData.DetailsClass, sf As Object)
                c(d, d._EventItems, sf)
            End Sub
            Private Shared Sub _ScheduleEvents_Stub(c As DetailsCallback(Of EventsData.DetailsClass, DataServiceEntitySetProperty(Of EventsData, EventsData.DetailsClass, ScheduleEvent).Data), d As EventsData.DetailsClass, sf As Object)
                ' Maps the ScheduleEvents entry to d._ScheduleEvents.
                c(d, d._ScheduleEvents, sf)
            End Sub
            Private Shared Sub _ScheduleEventTests_Stub(c As DetailsCallback(Of EventsData.DetailsClass, DataServiceEntitySetProperty(Of EventsData, EventsData.DetailsClass, ScheduleEventTest).Data), d As EventsData.DetailsClass, sf As Object)
                ' Maps the ScheduleEventTests entry to d._ScheduleEventTests.
                c(d, d._ScheduleEventTests, sf)
            End Sub
            Private Shared Sub _Sites_Stub(c As DetailsCallback(Of EventsData.DetailsClass, DataServiceEntitySetProperty(Of EventsData, EventsData.DetailsClass, Site).Data), d As EventsData.DetailsClass, sf As Object)
                c(d, d._Sites, sf)
            End Sub
            Private Shared Sub _Users_Stub(c As DetailsCallback(Of EventsData.DetailsClass, DataServiceEntitySetProperty(Of EventsData, EventsData.DetailsClass, User).Data), d As EventsData.DetailsClass, sf As Object)
                ' Last set stub; as with the others, it adds no logic beyond choosing which field
                ' of d is handed over.
                c(d, d._Users, sf)
            End Sub

        End Class

    End Class

End Class
