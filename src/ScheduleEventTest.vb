' Defines a scheduling record with nine values: start and end dates, all-day and recurrence flags,
' a recurrence rule, start and end time-zone strings, a read-only integer Id and a subject. Each
' public property on ScheduleEventTest reads through EntityDetails.GetValue and writes through
' EntityDetails.SetValue, keyed by a shared Entry held in PropertySetProperties. Each Entry
' bundles the property name with several delegates: a stub that reaches the per-instance storage
' field in DetailsClass, plus read-only, validation, get, set and change hooks. The get and set
' hooks move values to and from ImplementationEntity, whose members the IImplementation interface
' declares. DetailsClass's shared constructor reads one PropertySetProperties field, so every
' Entry exists once DetailsClass is initialized.
Option Strict On
Option Explicit On

Imports System
Imports System.CodeDom.Compiler
Imports System.Diagnostics
Imports Microsoft.LightSwitch
Imports Microsoft.LightSwitch.Framework


''' <summary>
''' The entity keeps no fields of its own. Its base type is closed over this class and DetailsClass,
''' and all values live in the DetailsClass instance that EntityDetails attaches. Because the class
''' is NotInheritable, behavior is changed through the hooks in PropertySetProperties rather than
''' through subclasses.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>  _
Public NotInheritable Class ScheduleEventTest
    Inherits Microsoft.LightSwitch.Framework.Base.EntityObject(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass)
    
    ''' <summary>
    ''' Passes a Nothing that CType has typed as an entity set. An entity built this way therefore
    ''' starts without a set passed in, but it still goes through the same Initialize step as the
    ''' other constructor.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>  _
    Public Sub New()
        ' The CType only gives the argument a static type. The value handed on is still Nothing.
        Me.New(CType(Nothing, Microsoft.LightSwitch.Framework.EntitySet(Of LightSwitchApplication.ScheduleEventTest)))
    End Sub
    
    ''' <summary>
    ''' The entity set given here goes to the base constructor. In VB, MyBase.New must be the first
    ''' statement, so the base part is always built before the details are initialized.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>  _
    Public Sub New(ByVal entitySet As Microsoft.LightSwitch.Framework.EntitySet(Of LightSwitchApplication.ScheduleEventTest))
        MyBase.New(entitySet)
        ' Initialize is shared and generic over the entity and DetailsClass pair. It takes the
        ' finished object, and it uses the same type pair as every GetValue and SetValue call in
        ' this class.
        Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass).Initialize(Me)
    End Sub
    
    ''' <summary>
    ''' Returns the process-wide Application.Current rather than anything tied to this instance, so
    ''' all entities get the same object from it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>  _
    Private ReadOnly Property Application() As Microsoft.LightSwitch.IApplication(Of LightSwitchApplication.DataWorkspace)
        Get
            Return Global.LightSwitchApplication.Application.Current
        End Get
    End Property
    
    ''' <summary>
    ''' Walks from this entity's details to its entity set, then to that set's data service, then to
    ''' the service's workspace.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>  _
    Private ReadOnly Property DataWorkspace() As LightSwitchApplication.DataWorkspace
        Get
            ' CType on a reference type raises InvalidCastException if the workspace found at the
            ' end of the chain is not a LightSwitchApplication.DataWorkspace.
            Return CType(Me.Details.EntitySet.Details.DataService.Details.DataWorkspace,LightSwitchApplication.DataWorkspace)
        End Get
    End Property

    ''' <summary>
    ''' Nothing stands for no start date. Writes pass the StartTime Entry, whose set hook sends the
    ''' value through ClearDateTimeKind before storing it on ImplementationEntity. Reads pass the
    ''' same Entry, whose get hook returns the stored value with no further conversion.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>  _
    Public Property StartTime() As System.Nullable(Of Date)
        Get
            ' The type argument Nullable(Of Date) matches the value type of the StartTime Entry.
            ' Changing the property's type means changing this call, the setter, the Entry, the
            ' Data field, the stub, the hooks and the interface member together.
            Return Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass).GetValue(Of System.Nullable(Of Date))(Me, LightSwitchApplication.ScheduleEventTest.DetailsClass.PropertySetProperties.StartTime)
        End Get
        Set
            Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass).SetValue(Of System.Nullable(Of Date))(Me, LightSwitchApplication.ScheduleEventTest.DetailsClass.PropertySetProperties.StartTime, value)
        End Set
    End Property

    ''' <summary>
    ''' Same path as StartTime, including ClearDateTimeKind on write. No code here relates EndTime
    ''' to StartTime: _EndTime_Validate adds no results, so an end earlier than the start passes
    ''' through this class unchecked.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>  _
    Public Property EndTime() As System.Nullable(Of Date)
        Get
            Return Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass).GetValue(Of System.Nullable(Of Date))(Me, LightSwitchApplication.ScheduleEventTest.DetailsClass.PropertySetProperties.EndTime)
        End Get
        Set
            Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass).SetValue(Of System.Nullable(Of Date))(Me, LightSwitchApplication.ScheduleEventTest.DetailsClass.PropertySetProperties.EndTime, value)
        End Set
    End Property

    ''' <summary>
    ''' A Nullable Boolean has three states: True, False and Nothing. The set hook stores the value
    ''' unchanged, and Nothing is not turned into False anywhere in this class.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>  _
    Public Property AllDay() As System.Nullable(Of Boolean)
        Get
            Return Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass).GetValue(Of System.Nullable(Of Boolean))(Me, LightSwitchApplication.ScheduleEventTest.DetailsClass.PropertySetProperties.AllDay)
        End Get
        Set
            Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass).SetValue(Of System.Nullable(Of Boolean))(Me, LightSwitchApplication.ScheduleEventTest.DetailsClass.PropertySetProperties.AllDay, value)
        End Set
    End Property

    ''' <summary>
    ''' Kept apart from RecurrenceRule. Nothing in this class requires a rule when the flag is True,
    ''' or clears the rule when the flag is False or Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>  _
    Public Property Recurrence() As System.Nullable(Of Boolean)
        Get
            Return Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass).GetValue(Of System.Nullable(Of Boolean))(Me, LightSwitchApplication.ScheduleEventTest.DetailsClass.PropertySetProperties.Recurrence)
        End Get
        Set
            Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass).SetValue(Of System.Nullable(Of Boolean))(Me, LightSwitchApplication.ScheduleEventTest.DetailsClass.PropertySetProperties.Recurrence, value)
        End Set
    End Property

    ''' <summary>
    ''' Stored exactly as given, including Nothing or an empty string. The text is neither parsed
    ''' nor checked here, so any format rules must live in the code that reads it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>  _
    Public Property RecurrenceRule() As String
        Get
            Return Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass).GetValue(Of String)(Me, LightSwitchApplication.ScheduleEventTest.DetailsClass.PropertySetProperties.RecurrenceRule)
        End Get
        Set
            Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass).SetValue(Of String)(Me, LightSwitchApplication.ScheduleEventTest.DetailsClass.PropertySetProperties.RecurrenceRule, value)
        End Set
    End Property

    ''' <summary>
    ''' A plain string stored unchanged. Nothing here checks it against a list of zones or applies
    ''' it to StartTime; the date keeps whatever value ClearDateTimeKind leaves it with.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>  _
    Public Property StartTimeZone() As String
        Get
            Return Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass).GetValue(Of String)(Me, LightSwitchApplication.ScheduleEventTest.DetailsClass.PropertySetProperties.StartTimeZone)
        End Get
        Set
            Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass).SetValue(Of String)(Me, LightSwitchApplication.ScheduleEventTest.DetailsClass.PropertySetProperties.StartTimeZone, value)
        End Set
    End Property

    ''' <summary>
    ''' Treated the same way as StartTimeZone. No rule here requires the two zone strings to agree
    ''' or to be set together.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>  _
    Public Property EndTimeZone() As String
        Get
            Return Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass).GetValue(Of String)(Me, LightSwitchApplication.ScheduleEventTest.DetailsClass.PropertySetProperties.EndTimeZone)
        End Get
        Set
            Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass).SetValue(Of String)(Me, LightSwitchApplication.ScheduleEventTest.DetailsClass.PropertySetProperties.EndTimeZone, value)
        End Set
    End Property

    ''' <summary>
    ''' There is no setter, to match the Nothing in the Id Entry's set-hook slot and the ReadOnly Id
    ''' in IImplementation. The value always comes from ImplementationEntity.Id through
    ''' _Id_GetImplementationValue.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>  _
    Public ReadOnly Property Id() As Integer
        Get
            ' GetValue(Of Integer) returns a plain Integer, not a nullable one, so this property
            ' has no Nothing state, unlike the date and flag properties.
            Return Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass).GetValue(Of Integer)(Me, LightSwitchApplication.ScheduleEventTest.DetailsClass.PropertySetProperties.Id)
        End Get
    End Property

    ''' <summary>
    ''' Stored unchanged through _Subject_SetImplementationValue. _Subject_Validate is empty, so an
    ''' empty or Nothing subject is not rejected by this class.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>  _
    Public Property Subject() As String
        Get
            Return Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass).GetValue(Of String)(Me, LightSwitchApplication.ScheduleEventTest.DetailsClass.PropertySetProperties.Subject)
        End Get
        Set
            Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass).SetValue(Of String)(Me, LightSwitchApplication.ScheduleEventTest.DetailsClass.PropertySetProperties.Subject, value)
        End Set
    End Property

    ''' <summary>
    ''' Holds the per-instance storage for each property and, through its generic base, the typed
    ''' property, command and method sets. The EditorBrowsable Never attribute hides it from
    ''' IntelliSense; the class is still public.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never),  _
     System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>  _
    Public NotInheritable Class DetailsClass
        Inherits Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, LightSwitchApplication.ScheduleEventTest.DetailsClass.IImplementation, LightSwitchApplication.ScheduleEventTest.DetailsClass.PropertySet, Microsoft.LightSwitch.Details.Framework.EntityCommandSet(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass), Microsoft.LightSwitch.Details.Framework.EntityMethodSet(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass))
        
        ''' <summary>
        ''' One per type. It is ReadOnly, so only the shared constructor can assign it, and it
        ''' carries the three entity-level hooks for creation and saving with errors.
        ''' </summary>
        <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
        Private Shared ReadOnly __ScheduleEventTestEntry As Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass).Entry
        
        ''' <summary>
        ''' The per-instance slot behind StartTime. It is Private to DetailsClass, yet
        ''' _StartTime_Stub can reach it because a nested class may use the private members of the
        ''' class that contains it.
        ''' </summary>
        <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
        Private _StartTime As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, System.Nullable(Of Date)).Data
        
        ''' <summary>
        ''' The slot behind EndTime, reached only through _EndTime_Stub. Its Data type must stay
        ''' Nullable(Of Date) to match the EndTime Entry.
        ''' </summary>
        <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
        Private _EndTime As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, System.Nullable(Of Date)).Data
        
        ''' <summary>
        ''' The slot behind AllDay, reached through _AllDay_Stub, with the same Nullable(Of Boolean)
        ''' value type as the AllDay Entry.
        ''' </summary>
        <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
        Private _AllDay As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, System.Nullable(Of Boolean)).Data
        
        ''' <summary>
        ''' The slot behind Recurrence. It shares a value type with _AllDay, so the two stubs must
        ''' each pass their own field; passing the other one would still type-check.
        ''' </summary>
        <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
        Private _Recurrence As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, System.Nullable(Of Boolean)).Data
        
        ''' <summary>
        ''' The slot behind RecurrenceRule, holding a String. Three String slots follow the same
        ''' pattern, so each stub must name the field that matches its Entry.
        ''' </summary>
        <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
        Private _RecurrenceRule As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, String).Data
        
        ''' <summary>
        ''' The slot behind StartTimeZone, passed by _StartTimeZone_Stub.
        ''' </summary>
        <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
        Private _StartTimeZone As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, String).Data
        
        ''' <summary>
        ''' The slot behind EndTimeZone, passed by _EndTimeZone_Stub.
        ''' </summary>
        <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
        Private _EndTimeZone As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, String).Data
        
        ''' <summary>
        ''' The slot behind Id. It still has Data storage even though the Id Entry has no set hook.
        ''' </summary>
        <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
        Private _Id As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, Integer).Data
        
        ''' <summary>
        ''' The slot behind Subject, passed by _Subject_Stub.
        ''' </summary>
        <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
        Private _Subject As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, String).Data
        
        ''' <summary>
        ''' The entity-level Entry is built first. Then one PropertySetProperties field is read.
        ''' </summary>
        Shared Sub New()
            ' Binds the three private shared methods below as the entity-level hooks: the factory,
            ' the after-creation callback and the save-with-errors check.
            __ScheduleEventTestEntry = New Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass).Entry(AddressOf __ScheduleEventTest_CreateNew, AddressOf __ScheduleEventTest_Created, AddressOf __ScheduleEventTest_AllowSaveWithErrors)
            ' Reading a shared field of PropertySetProperties makes its shared initializers run
            ' here. All nine property Entry objects therefore exist by the time DetailsClass
            ' finishes its own shared setup. The local variable is only the means of doing that
            ' read.
            Dim StartTimeEntry As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, System.Nullable(Of Date)).Entry = LightSwitchApplication.ScheduleEventTest.DetailsClass.PropertySetProperties.StartTime
        End Sub
        
        ''' <summary>
        ''' The factory bound into the entity Entry. It goes through the public constructor that
        ''' takes a set, so the new object is always passed to EntityDetails.Initialize.
        ''' </summary>
        Private Shared Function __ScheduleEventTest_CreateNew(ByVal es As Microsoft.LightSwitch.Framework.EntitySet(Of LightSwitchApplication.ScheduleEventTest)) As LightSwitchApplication.ScheduleEventTest
            Return New LightSwitchApplication.ScheduleEventTest(es)
        End Function
        
        ''' <summary>
        ''' The after-creation hook has an empty body, so a new entity gets no default values from
        ''' this class. StartTime, Subject and the others keep whatever their storage starts with.
        ''' </summary>
        Private Shared Sub __ScheduleEventTest_Created(ByVal e As LightSwitchApplication.ScheduleEventTest)
        End Sub
        
        ''' <summary>
        ''' The entity-level hook that the Entry consults about saving with errors. Its answer comes
        ''' only from the assignment inside the region.
        ''' </summary>
        Private Shared Function __ScheduleEventTest_AllowSaveWithErrors(ByVal e As LightSwitchApplication.ScheduleEventTest) As Boolean
            Dim result As Boolean
            
            #Region "ScheduleEventTest_AllowSaveWithErrors"
            
            ' This is the sole assignment, so the hook returns False for every entity passed in.
            ' The argument e is not read.
            result = False
            #End Region
            
            Return result
            
        End Function
        
        ''' <summary>
        ''' Has an empty body; the per-instance Data fields begin at the default value for their
        ''' types.
        ''' </summary>
        Public Sub New()
        End Sub
        
        ''' <summary>
        ''' Shadows hides every base member named Commands and returns the same object typed as the
        ''' concrete EntityCommandSet, so callers need no cast.
        ''' </summary>
        Public Shadows ReadOnly Property Commands() As Microsoft.LightSwitch.Details.Framework.EntityCommandSet(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass)
            Get
                Return MyBase.Commands
            End Get
        End Property
        
        ''' <summary>
        ''' Same retyping as Commands: MyBase.Methods is returned as the concrete EntityMethodSet.
        ''' </summary>
        Public Shadows ReadOnly Property Methods() As Microsoft.LightSwitch.Details.Framework.EntityMethodSet(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass)
            Get
                Return MyBase.Methods
            End Get
        End Property
        
        ''' <summary>
        ''' Overloads Properties so the result is typed as PropertySet, which gives callers named
        ''' accessors for each of the nine properties instead of a lookup by Entry.
        ''' </summary>
        Public Overloads ReadOnly Property Properties() As LightSwitchApplication.ScheduleEventTest.DetailsClass.PropertySet
            Get
                Return MyBase.Properties
            End Get
        End Property
        
        ''' <summary>
        ''' A typed view over the base property set. Every accessor passes the matching shared Entry
        ''' to GetItem and casts the result to the storage-property type for that value.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>  _
        Public NotInheritable Class PropertySet
            Inherits Microsoft.LightSwitch.Details.Framework.Base.EntityPropertySet(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass)
            
            ''' <summary>
            ''' Has an empty body, so all lookups go through the base set's GetItem.
            ''' </summary>
            Public Sub New()
            End Sub
            
            ''' <summary>
            ''' TryCast returns Nothing instead of throwing if GetItem yields an object of a
            ''' different generic type, so a caller may receive Nothing here.
            ''' </summary>
            Public ReadOnly Property StartTime() As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, System.Nullable(Of Date))
                Get
                    Return TryCast(MyBase.GetItem(LightSwitchApplication.ScheduleEventTest.DetailsClass.PropertySetProperties.StartTime),Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, System.Nullable(Of Date)))
                End Get
            End Property
            
            ''' <summary>
            ''' Has the same Nullable(Of Date) type as StartTime. The two differ only in the Entry
            ''' passed to GetItem.
            ''' </summary>
            Public ReadOnly Property EndTime() As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, System.Nullable(Of Date))
                Get
                    Return TryCast(MyBase.GetItem(LightSwitchApplication.ScheduleEventTest.DetailsClass.PropertySetProperties.EndTime),Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, System.Nullable(Of Date)))
                End Get
            End Property
            
            ''' <summary>
            ''' Looks up AllDay by its own Entry. The cast type must match the Nullable(Of Boolean)
            ''' value type declared on that Entry.
            ''' </summary>
            Public ReadOnly Property AllDay() As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, System.Nullable(Of Boolean))
                Get
                    Return TryCast(MyBase.GetItem(LightSwitchApplication.ScheduleEventTest.DetailsClass.PropertySetProperties.AllDay),Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, System.Nullable(Of Boolean)))
                End Get
            End Property
            
            ''' <summary>
            ''' Has the same cast type as AllDay. Only the Recurrence Entry distinguishes it, so a
            ''' copied line must have its Entry changed.
            ''' </summary>
            Public ReadOnly Property Recurrence() As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, System.Nullable(Of Boolean))
                Get
                    Return TryCast(MyBase.GetItem(LightSwitchApplication.ScheduleEventTest.DetailsClass.PropertySetProperties.Recurrence),Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, System.Nullable(Of Boolean)))
                End Get
            End Property
            
            ''' <summary>
            ''' Returns the String storage property for RecurrenceRule, found through its Entry.
            ''' </summary>
            Public ReadOnly Property RecurrenceRule() As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, String)
                Get
                    Return TryCast(MyBase.GetItem(LightSwitchApplication.ScheduleEventTest.DetailsClass.PropertySetProperties.RecurrenceRule),Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, String))
                End Get
            End Property
            
            ''' <summary>
            ''' Returns the String storage property for StartTimeZone.
            ''' </summary>
            Public ReadOnly Property StartTimeZone() As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, String)
                Get
                    Return TryCast(MyBase.GetItem(LightSwitchApplication.ScheduleEventTest.DetailsClass.PropertySetProperties.StartTimeZone),Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, String))
                End Get
            End Property
            
            ''' <summary>
            ''' Returns the String storage property for EndTimeZone.
            ''' </summary>
            Public ReadOnly Property EndTimeZone() As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, String)
                Get
                    Return TryCast(MyBase.GetItem(LightSwitchApplication.ScheduleEventTest.DetailsClass.PropertySetProperties.EndTimeZone),Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, String))
                End Get
            End Property
            
            ''' <summary>
            ''' Uses the same storage-property type as a writable property. The lack of a setter
            ''' lives in the Id Entry, not in this accessor.
            ''' </summary>
            Public ReadOnly Property Id() As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, Integer)
                Get
                    Return TryCast(MyBase.GetItem(LightSwitchApplication.ScheduleEventTest.DetailsClass.PropertySetProperties.Id),Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, Integer))
                End Get
            End Property
            
            ''' <summary>
            ''' Returns the String storage property for Subject, the last of the nine accessors.
            ''' </summary>
            Public ReadOnly Property Subject() As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, String)
                Get
                    Return TryCast(MyBase.GetItem(LightSwitchApplication.ScheduleEventTest.DetailsClass.PropertySetProperties.Subject),Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, String))
                End Get
            End Property
        End Class
        
        ''' <summary>
        ''' Holds one shared Entry per property. These Entries are the keys that the entity's
        ''' properties pass to GetValue and SetValue, and that PropertySet passes to GetItem. The
        ''' class is Friend, so it is visible only inside this assembly.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never),  _
         System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>  _
        Friend Class PropertySetProperties
            
            ''' <summary>
            ''' The Entry arguments are, in order: the name string, a stub wrapping _StartTime_Stub,
            ''' then the read-only, validate, get, set and changed hooks. The name must stay equal
            ''' to the property name for any code that looks the property up by name.
            ''' </summary>
            <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
            Public Shared ReadOnly StartTime As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, System.Nullable(Of Date)).Entry = New Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, System.Nullable(Of Date)).Entry("StartTime", New Microsoft.LightSwitch.Details.Framework.Base.DetailsStub(Of LightSwitchApplication.ScheduleEventTest.DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, System.Nullable(Of Date)).Data)(AddressOf _StartTime_Stub), AddressOf _StartTime_ComputeIsReadOnly, AddressOf _StartTime_Validate, AddressOf _StartTime_GetImplementationValue, AddressOf _StartTime_SetImplementationValue, AddressOf _StartTime_OnValueChanged)
            
            ''' <summary>
            ''' Built with the same argument order as StartTime, with every delegate pointing at an
            ''' _EndTime method.
            ''' </summary>
            <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
            Public Shared ReadOnly EndTime As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, System.Nullable(Of Date)).Entry = New Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, System.Nullable(Of Date)).Entry("EndTime", New Microsoft.LightSwitch.Details.Framework.Base.DetailsStub(Of LightSwitchApplication.ScheduleEventTest.DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, System.Nullable(Of Date)).Data)(AddressOf _EndTime_Stub), AddressOf _EndTime_ComputeIsReadOnly, AddressOf _EndTime_Validate, AddressOf _EndTime_GetImplementationValue, AddressOf _EndTime_SetImplementationValue, AddressOf _EndTime_OnValueChanged)
            
            ''' <summary>
            ''' Each of the six delegates here names an _AllDay method. A copy-and-paste slip into
            ''' another property's hook would still compile if the value types match.
            ''' </summary>
            <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
            Public Shared ReadOnly AllDay As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, System.Nullable(Of Boolean)).Entry = New Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, System.Nullable(Of Boolean)).Entry("AllDay", New Microsoft.LightSwitch.Details.Framework.Base.DetailsStub(Of LightSwitchApplication.ScheduleEventTest.DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, System.Nullable(Of Boolean)).Data)(AddressOf _AllDay_Stub), AddressOf _AllDay_ComputeIsReadOnly, AddressOf _AllDay_Validate, AddressOf _AllDay_GetImplementationValue, AddressOf _AllDay_SetImplementationValue, AddressOf _AllDay_OnValueChanged)
            
            ''' <summary>
            ''' Wires the six _Recurrence methods, in the same order as the others.
            ''' </summary>
            <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
            Public Shared ReadOnly Recurrence As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, System.Nullable(Of Boolean)).Entry = New Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, System.Nullable(Of Boolean)).Entry("Recurrence", New Microsoft.LightSwitch.Details.Framework.Base.DetailsStub(Of LightSwitchApplication.ScheduleEventTest.DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, System.Nullable(Of Boolean)).Data)(AddressOf _Recurrence_Stub), AddressOf _Recurrence_ComputeIsReadOnly, AddressOf _Recurrence_Validate, AddressOf _Recurrence_GetImplementationValue, AddressOf _Recurrence_SetImplementationValue, AddressOf _Recurrence_OnValueChanged)
            
            ''' <summary>
            ''' RecurrenceRule uses String as its value type, so the stub's Data type and both
            ''' implementation hooks are String-typed too.
            ''' </summary>
            <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
            Public Shared ReadOnly RecurrenceRule As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, String).Entry = New Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, String).Entry("RecurrenceRule", New Microsoft.LightSwitch.Details.Framework.Base.DetailsStub(Of LightSwitchApplication.ScheduleEventTest.DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, String).Data)(AddressOf _RecurrenceRule_Stub), AddressOf _RecurrenceRule_ComputeIsReadOnly, AddressOf _RecurrenceRule_Validate, AddressOf _RecurrenceRule_GetImplementationValue, AddressOf _RecurrenceRule_SetImplementationValue, AddressOf _RecurrenceRule_OnValueChanged)
            
            ''' <summary>
            ''' Wires the StartTimeZone hooks.
            ''' </summary>
            <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
            Public Shared ReadOnly StartTimeZone As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, String).Entry = New Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, String).Entry("StartTimeZone", New Microsoft.LightSwitch.Details.Framework.Base.DetailsStub(Of LightSwitchApplication.ScheduleEventTest.DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, String).Data)(AddressOf _StartTimeZone_Stub), AddressOf _StartTimeZone_ComputeIsReadOnly, AddressOf _StartTimeZone_Validate, AddressOf _StartTimeZone_GetImplementationValue, AddressOf _StartTimeZone_SetImplementationValue, AddressOf _StartTimeZone_OnValueChanged)
            
            ''' <summary>
            ''' Wires the EndTimeZone hooks.
            ''' </summary>
            <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
            Public Shared ReadOnly EndTimeZone As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, String).Entry = New Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, String).Entry("EndTimeZone", New Microsoft.LightSwitch.Details.Framework.Base.DetailsStub(Of LightSwitchApplication.ScheduleEventTest.DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, String).Data)(AddressOf _EndTimeZone_Stub), AddressOf _EndTimeZone_ComputeIsReadOnly, AddressOf _EndTimeZone_Validate, AddressOf _EndTimeZone_GetImplementationValue, AddressOf _EndTimeZone_SetImplementationValue, AddressOf _EndTimeZone_OnValueChanged)
            
            ''' <summary>
            ''' Passes Nothing in the set-hook slot, so no delegate exists for writing Id to
            ''' ImplementationEntity. This matches the ReadOnly Id on the entity and on
            ''' IImplementation.
            ''' </summary>
            <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
            Public Shared ReadOnly Id As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, Integer).Entry = New Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, Integer).Entry("Id", New Microsoft.LightSwitch.Details.Framework.Base.DetailsStub(Of LightSwitchApplication.ScheduleEventTest.DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, Integer).Data)(AddressOf _Id_Stub), AddressOf _Id_ComputeIsReadOnly, AddressOf _Id_Validate, AddressOf _Id_GetImplementationValue, Nothing, AddressOf _Id_OnValueChanged)
            
            ''' <summary>
            ''' Wires the Subject hooks. Subject is the last of the nine shared Entry fields, all of
            ''' which are created in declaration order when this class is initialized.
            ''' </summary>
            <System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)>  _
            Public Shared ReadOnly Subject As Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, String).Entry = New Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, String).Entry("Subject", New Microsoft.LightSwitch.Details.Framework.Base.DetailsStub(Of LightSwitchApplication.ScheduleEventTest.DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, String).Data)(AddressOf _Subject_Stub), AddressOf _Subject_ComputeIsReadOnly, AddressOf _Subject_Validate, AddressOf _Subject_GetImplementationValue, AddressOf _Subject_SetImplementationValue, AddressOf _Subject_OnValueChanged)
            
            ''' <summary>
            ''' Has an empty body; every member used from this class is shared.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub New()
            End Sub
            
            ''' <summary>
            ''' The only route from the shared Entry to a given instance's private _StartTime. It
            ''' hands the callback the owning DetailsClass, that instance's field and sf, which is
            ''' passed on untouched.
            ''' </summary>
            Private Shared Sub _StartTime_Stub(ByVal c As Microsoft.LightSwitch.Details.Framework.Base.DetailsCallback(Of LightSwitchApplication.ScheduleEventTest.DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, System.Nullable(Of Date)).Data), ByVal d As LightSwitchApplication.ScheduleEventTest.DetailsClass, ByVal sf As Object)
                c.Invoke(d, d._StartTime, sf)
            End Sub
            
            ''' <summary>
            ''' The parameter e is not read, so the answer is the same for every entity.
            ''' </summary>
            Private Shared Function _StartTime_ComputeIsReadOnly(ByVal e As LightSwitchApplication.ScheduleEventTest) As Boolean
                Dim result As Boolean
                
                #Region "ScheduleEventTest_StartTime_IsReadOnly"
                
                ' Each ComputeIsReadOnly hook in this class, all nine of them, sets False. Id
                ' included.
                result = False
                #End Region
                Return result
                
            End Function
            
            ''' <summary>
            ''' Adds nothing to r, so StartTime has no property-level rules here. Any rule such as a
            ''' required value would be added through r.
            ''' </summary>
            Private Shared Sub _StartTime_Validate(ByVal e As LightSwitchApplication.ScheduleEventTest, ByVal r As Microsoft.LightSwitch.EntityValidationResultsBuilder)
                ' Nothing to do.
                
            End Sub
            
            ''' <summary>
            ''' Returns the stored value as is. ClearDateTimeKind is applied only on the way in.
            ''' </summary>
            Private Shared Function _StartTime_GetImplementationValue(ByVal d As LightSwitchApplication.ScheduleEventTest.DetailsClass) As System.Nullable(Of Date)
                Return d.ImplementationEntity.StartTime
            End Function
            
            ''' <summary>
            ''' Each StartTime write that reaches this hook passes through ClearDateTimeKind before
            ''' it is stored. A Nothing value goes through the same call.
            ''' </summary>
            Private Shared Sub _StartTime_SetImplementationValue(ByVal d As LightSwitchApplication.ScheduleEventTest.DetailsClass, ByVal v As System.Nullable(Of Date))
                d.ImplementationEntity.StartTime = Microsoft.LightSwitch.Details.Framework.Base.BusinessDetails(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass).ClearDateTimeKind(v)
            End Sub
            
            ''' <summary>
            ''' The region is empty, so a change to StartTime triggers no further work. In
            ''' particular, EndTime is not adjusted.
            ''' </summary>
            Private Shared Sub _StartTime_OnValueChanged(ByVal e As LightSwitchApplication.ScheduleEventTest)
                
                #Region "ScheduleEventTest_StartTime_PropertyChanged"
                
                #End Region
                ' Nothing to do.
                
            End Sub
            
            ''' <summary>
            ''' Passes this instance's _EndTime slot to the callback, together with the owning
            ''' details and sf.
            ''' </summary>
            Private Shared Sub _EndTime_Stub(ByVal c As Microsoft.LightSwitch.Details.Framework.Base.DetailsCallback(Of LightSwitchApplication.ScheduleEventTest.DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, System.Nullable(Of Date)).Data), ByVal d As LightSwitchApplication.ScheduleEventTest.DetailsClass, ByVal sf As Object)
                c.Invoke(d, d._EndTime, sf)
            End Sub
            
            ''' <summary>
            ''' Returns False regardless of e, exactly like the StartTime hook.
            ''' </summary>
            Private Shared Function _EndTime_ComputeIsReadOnly(ByVal e As LightSwitchApplication.ScheduleEventTest) As Boolean
                Dim result As Boolean
                
                #Region "ScheduleEventTest_EndTime_IsReadOnly"
                
                result = False
                #End Region
                Return result
                
            End Function
            
            ''' <summary>
            ''' Has no rules, so EndTime may be Nothing or earlier than StartTime without producing
            ''' a validation result here.
            ''' </summary>
            Private Shared Sub _EndTime_Validate(ByVal e As LightSwitchApplication.ScheduleEventTest, ByVal r As Microsoft.LightSwitch.EntityValidationResultsBuilder)
                ' Nothing to do.
                
            End Sub
            
            ''' <summary>
            ''' Reads EndTime straight from ImplementationEntity, with no conversion on the way out.
            ''' </summary>
            Private Shared Function _EndTime_GetImplementationValue(ByVal d As LightSwitchApplication.ScheduleEventTest.DetailsClass) As System.Nullable(Of Date)
                Return d.ImplementationEntity.EndTime
            End Function
            
            ''' <summary>
            ''' EndTime shares StartTime's write path, so both stored dates have been through
            ''' ClearDateTimeKind.
            ''' </summary>
            Private Shared Sub _EndTime_SetImplementationValue(ByVal d As LightSwitchApplication.ScheduleEventTest.DetailsClass, ByVal v As System.Nullable(Of Date))
                d.ImplementationEntity.EndTime = Microsoft.LightSwitch.Details.Framework.Base.BusinessDetails(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass).ClearDateTimeKind(v)
            End Sub
            
            ''' <summary>
            ''' Has an empty body, so changing EndTime causes no recomputation.
            ''' </summary>
            Private Shared Sub _EndTime_OnValueChanged(ByVal e As LightSwitchApplication.ScheduleEventTest)
                
                #Region "ScheduleEventTest_EndTime_PropertyChanged"
                
                #End Region
                ' Nothing to do.
                
            End Sub
            
            ''' <summary>
            ''' Passes this instance's _AllDay slot to the callback.
            ''' </summary>
            Private Shared Sub _AllDay_Stub(ByVal c As Microsoft.LightSwitch.Details.Framework.Base.DetailsCallback(Of LightSwitchApplication.ScheduleEventTest.DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, System.Nullable(Of Boolean)).Data), ByVal d As LightSwitchApplication.ScheduleEventTest.DetailsClass, ByVal sf As Object)
                c.Invoke(d, d._AllDay, sf)
            End Sub
            
            ''' <summary>
            ''' Returns False regardless of e.
            ''' </summary>
            Private Shared Function _AllDay_ComputeIsReadOnly(ByVal e As LightSwitchApplication.ScheduleEventTest) As Boolean
                Dim result As Boolean
                
                #Region "ScheduleEventTest_AllDay_IsReadOnly"
                
                result = False
                #End Region
                Return result
                
            End Function
            
            ''' <summary>
            ''' Has no rules, so AllDay may stay Nothing, and True places no demand on the times.
            ''' </summary>
            Private Shared Sub _AllDay_Validate(ByVal e As LightSwitchApplication.ScheduleEventTest, ByVal r As Microsoft.LightSwitch.EntityValidationResultsBuilder)
                ' Nothing to do.
                
            End Sub
            
            ''' <summary>
            ''' Returns the stored three-state value unchanged.
            ''' </summary>
            Private Shared Function _AllDay_GetImplementationValue(ByVal d As LightSwitchApplication.ScheduleEventTest.DetailsClass) As System.Nullable(Of Boolean)
                Return d.ImplementationEntity.AllDay
            End Function
            
            ''' <summary>
            ''' Stores v directly. Boolean values need no date handling, so unlike the date hooks
            ''' there is no ClearDateTimeKind step.
            ''' </summary>
            Private Shared Sub _AllDay_SetImplementationValue(ByVal d As LightSwitchApplication.ScheduleEventTest.DetailsClass, ByVal v As System.Nullable(Of Boolean))
                d.ImplementationEntity.AllDay = v
            End Sub
            
            ''' <summary>
            ''' Has an empty body, so setting AllDay leaves StartTime and EndTime as they were.
            ''' </summary>
            Private Shared Sub _AllDay_OnValueChanged(ByVal e As LightSwitchApplication.ScheduleEventTest)
                
                #Region "ScheduleEventTest_AllDay_PropertyChanged"
                
                #End Region
                ' Nothing to do.
                
            End Sub
            
            ''' <summary>
            ''' Passes this instance's _Recurrence slot to the callback.
            ''' </summary>
            Private Shared Sub _Recurrence_Stub(ByVal c As Microsoft.LightSwitch.Details.Framework.Base.DetailsCallback(Of LightSwitchApplication.ScheduleEventTest.DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, System.Nullable(Of Boolean)).Data), ByVal d As LightSwitchApplication.ScheduleEventTest.DetailsClass, ByVal sf As Object)
                c.Invoke(d, d._Recurrence, sf)
            End Sub
            
            ''' <summary>
            ''' Returns False regardless of e.
            ''' </summary>
            Private Shared Function _Recurrence_ComputeIsReadOnly(ByVal e As LightSwitchApplication.ScheduleEventTest) As Boolean
                Dim result As Boolean
                
                #Region "ScheduleEventTest_Recurrence_IsReadOnly"
                
                result = False
                #End Region
                Return result
                
            End Function
            
            ''' <summary>
            ''' Has no rules linking Recurrence to RecurrenceRule.
            ''' </summary>
            Private Shared Sub _Recurrence_Validate(ByVal e As LightSwitchApplication.ScheduleEventTest, ByVal r As Microsoft.LightSwitch.EntityValidationResultsBuilder)
                ' Nothing to do.
                
            End Sub
            
            ''' <summary>
            ''' Returns the stored flag unchanged.
            ''' </summary>
            Private Shared Function _Recurrence_GetImplementationValue(ByVal d As LightSwitchApplication.ScheduleEventTest.DetailsClass) As System.Nullable(Of Boolean)
                Return d.ImplementationEntity.Recurrence
            End Function
            
            ''' <summary>
            ''' Stores v directly, Nothing included.
            ''' </summary>
            Private Shared Sub _Recurrence_SetImplementationValue(ByVal d As LightSwitchApplication.ScheduleEventTest.DetailsClass, ByVal v As System.Nullable(Of Boolean))
                d.ImplementationEntity.Recurrence = v
            End Sub
            
            ''' <summary>
            ''' Has an empty body, so clearing Recurrence does not clear RecurrenceRule.
            ''' </summary>
            Private Shared Sub _Recurrence_OnValueChanged(ByVal e As LightSwitchApplication.ScheduleEventTest)
                
                #Region "ScheduleEventTest_Recurrence_PropertyChanged"
                
                #End Region
                ' Nothing to do.
                
            End Sub
            
            ''' <summary>
            ''' Passes this instance's _RecurrenceRule slot to the callback.
            ''' </summary>
            Private Shared Sub _RecurrenceRule_Stub(ByVal c As Microsoft.LightSwitch.Details.Framework.Base.DetailsCallback(Of LightSwitchApplication.ScheduleEventTest.DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, String).Data), ByVal d As LightSwitchApplication.ScheduleEventTest.DetailsClass, ByVal sf As Object)
                c.Invoke(d, d._RecurrenceRule, sf)
            End Sub
            
            ''' <summary>
            ''' Returns False regardless of e.
            ''' </summary>
            Private Shared Function _RecurrenceRule_ComputeIsReadOnly(ByVal e As LightSwitchApplication.ScheduleEventTest) As Boolean
                Dim result As Boolean
                
                #Region "ScheduleEventTest_RecurrenceRule_IsReadOnly"
                
                result = False
                #End Region
                Return result
                
            End Function
            
            ''' <summary>
            ''' Adds no results, so any string, including one that is empty or Nothing, is accepted
            ''' here.
            ''' </summary>
            Private Shared Sub _RecurrenceRule_Validate(ByVal e As LightSwitchApplication.ScheduleEventTest, ByVal r As Microsoft.LightSwitch.EntityValidationResultsBuilder)
                ' Nothing to do.
                
            End Sub
            
            ''' <summary>
            ''' Returns the stored string as is, with no trimming or parsing.
            ''' </summary>
            Private Shared Function _RecurrenceRule_GetImplementationValue(ByVal d As LightSwitchApplication.ScheduleEventTest.DetailsClass) As String
                Return d.ImplementationEntity.RecurrenceRule
            End Function
            
            ''' <summary>
            ''' Stores v with no trimming or length check, so any limit must come from the storage
            ''' behind ImplementationEntity.
            ''' </summary>
            Private Shared Sub _RecurrenceRule_SetImplementationValue(ByVal d As LightSwitchApplication.ScheduleEventTest.DetailsClass, ByVal v As String)
                d.ImplementationEntity.RecurrenceRule = v
            End Sub
            
            ''' <summary>
            ''' Has an empty body, so a changed rule does not touch Recurrence.
            ''' </summary>
            Private Shared Sub _RecurrenceRule_OnValueChanged(ByVal e As LightSwitchApplication.ScheduleEventTest)
                
                #Region "ScheduleEventTest_RecurrenceRule_PropertyChanged"
                
                #End Region
                ' Nothing to do.
                
            End Sub
            
            ''' <summary>
            ''' Passes this instance's _StartTimeZone slot to the callback.
            ''' </summary>
            Private Shared Sub _StartTimeZone_Stub(ByVal c As Microsoft.LightSwitch.Details.Framework.Base.DetailsCallback(Of LightSwitchApplication.ScheduleEventTest.DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, String).Data), ByVal d As LightSwitchApplication.ScheduleEventTest.DetailsClass, ByVal sf As Object)
                c.Invoke(d, d._StartTimeZone, sf)
            End Sub
            
            ''' <summary>
            ''' Returns False regardless of e.
            ''' </summary>
            Private Shared Function _StartTimeZone_ComputeIsReadOnly(ByVal e As LightSwitchApplication.ScheduleEventTest) As Boolean
                Dim result As Boolean
                
                #Region "ScheduleEventTest_StartTimeZone_IsReadOnly"
                
                result = False
                #End Region
                Return result
                
            End Function
            
            ''' <summary>
            ''' Adds nothing to r, so the zone string is accepted in any form.
            ''' </summary>
            Private Shared Sub _StartTimeZone_Validate(ByVal e As LightSwitchApplication.ScheduleEventTest, ByVal r As Microsoft.LightSwitch.EntityValidationResultsBuilder)
                ' Nothing to do.
                
            End Sub
            
            ''' <summary>
            ''' Returns the stored zone string unchanged.
            ''' </summary>
            Private Shared Function _StartTimeZone_GetImplementationValue(ByVal d As LightSwitchApplication.ScheduleEventTest.DetailsClass) As String
                Return d.ImplementationEntity.StartTimeZone
            End Function
            
            ''' <summary>
            ''' Stores v unchanged; the string is not checked against any time-zone lookup here.
            ''' </summary>
            Private Shared Sub _StartTimeZone_SetImplementationValue(ByVal d As LightSwitchApplication.ScheduleEventTest.DetailsClass, ByVal v As String)
                d.ImplementationEntity.StartTimeZone = v
            End Sub
            
            ''' <summary>
            ''' Has an empty body, so a new zone does not shift StartTime.
            ''' </summary>
            Private Shared Sub _StartTimeZone_OnValueChanged(ByVal e As LightSwitchApplication.ScheduleEventTest)
                
                #Region "ScheduleEventTest_StartTimeZone_PropertyChanged"
                
                #End Region
                ' Nothing to do.
                
            End Sub
            
            ''' <summary>
            ''' Passes this instance's _EndTimeZone slot to the callback.
            ''' </summary>
            Private Shared Sub _EndTimeZone_Stub(ByVal c As Microsoft.LightSwitch.Details.Framework.Base.DetailsCallback(Of LightSwitchApplication.ScheduleEventTest.DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, String).Data), ByVal d As LightSwitchApplication.ScheduleEventTest.DetailsClass, ByVal sf As Object)
                c.Invoke(d, d._EndTimeZone, sf)
            End Sub
            
            ''' <summary>
            ''' Returns False regardless of e.
            ''' </summary>
            Private Shared Function _EndTimeZone_ComputeIsReadOnly(ByVal e As LightSwitchApplication.ScheduleEventTest) As Boolean
                Dim result As Boolean
                
                #Region "ScheduleEventTest_EndTimeZone_IsReadOnly"
                
                result = False
                #End Region
                Return result
                
            End Function
            
            ''' <summary>
            ''' Has no rules, so EndTimeZone may differ from StartTimeZone or be Nothing.
            ''' </summary>
            Private Shared Sub _EndTimeZone_Validate(ByVal e As LightSwitchApplication.ScheduleEventTest, ByVal r As Microsoft.LightSwitch.EntityValidationResultsBuilder)
                ' Nothing to do.
                
            End Sub
            
            ''' <summary>
            ''' Returns the stored zone string unchanged.
            ''' </summary>
            Private Shared Function _EndTimeZone_GetImplementationValue(ByVal d As LightSwitchApplication.ScheduleEventTest.DetailsClass) As String
                Return d.ImplementationEntity.EndTimeZone
            End Function
            
            ''' <summary>
            ''' Stores v unchanged.
            ''' </summary>
            Private Shared Sub _EndTimeZone_SetImplementationValue(ByVal d As LightSwitchApplication.ScheduleEventTest.DetailsClass, ByVal v As String)
                d.ImplementationEntity.EndTimeZone = v
            End Sub
            
            ''' <summary>
            ''' Has an empty body, so EndTime is not adjusted when the zone changes.
            ''' </summary>
            Private Shared Sub _EndTimeZone_OnValueChanged(ByVal e As LightSwitchApplication.ScheduleEventTest)
                
                #Region "ScheduleEventTest_EndTimeZone_PropertyChanged"
                
                #End Region
                ' Nothing to do.
                
            End Sub
            
            ''' <summary>
            ''' Passes this instance's _Id slot to the callback. This stub is needed even though Id
            ''' is never written through a set hook.
            ''' </summary>
            Private Shared Sub _Id_Stub(ByVal c As Microsoft.LightSwitch.Details.Framework.Base.DetailsCallback(Of LightSwitchApplication.ScheduleEventTest.DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, Integer).Data), ByVal d As LightSwitchApplication.ScheduleEventTest.DetailsClass, ByVal sf As Object)
                c.Invoke(d, d._Id, sf)
            End Sub
            
            ''' <summary>
            ''' Reports False even though the Id Entry has no set hook. The lack of a setter, not
            ''' this hook, is what keeps Id from being assigned through the property.
            ''' </summary>
            Private Shared Function _Id_ComputeIsReadOnly(ByVal e As LightSwitchApplication.ScheduleEventTest) As Boolean
                Dim result As Boolean
                
                #Region "ScheduleEventTest_Id_IsReadOnly"
                
                result = False
                #End Region
                Return result
                
            End Function
            
            ''' <summary>
            ''' Adds nothing to r, so no range or uniqueness rule for Id is enforced here.
            ''' </summary>
            Private Shared Sub _Id_Validate(ByVal e As LightSwitchApplication.ScheduleEventTest, ByVal r As Microsoft.LightSwitch.EntityValidationResultsBuilder)
                ' Nothing to do.
                
            End Sub
            
            ''' <summary>
            ''' Id is the one property whose only implementation hook is this getter. It returns
            ''' ImplementationEntity.Id unchanged.
            ''' </summary>
            Private Shared Function _Id_GetImplementationValue(ByVal d As LightSwitchApplication.ScheduleEventTest.DetailsClass) As Integer
                Return d.ImplementationEntity.Id
            End Function
            
            ''' <summary>
            ''' Has an empty body, so any change to Id seen by the framework triggers no work here.
            ''' </summary>
            Private Shared Sub _Id_OnValueChanged(ByVal e As LightSwitchApplication.ScheduleEventTest)
                
                #Region "ScheduleEventTest_Id_PropertyChanged"
                
                #End Region
                ' Nothing to do.
                
            End Sub
            
            ''' <summary>
            ''' Passes this instance's _Subject slot to the callback.
            ''' </summary>
            Private Shared Sub _Subject_Stub(ByVal c As Microsoft.LightSwitch.Details.Framework.Base.DetailsCallback(Of LightSwitchApplication.ScheduleEventTest.DetailsClass, Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of LightSwitchApplication.ScheduleEventTest, LightSwitchApplication.ScheduleEventTest.DetailsClass, String).Data), ByVal d As LightSwitchApplication.ScheduleEventTest.DetailsClass, ByVal sf As Object)
                c.Invoke(d, d._Subject, sf)
            End Sub
            
            ''' <summary>
            ''' Returns False regardless of e.
            ''' </summary>
            Private Shared Function _Subject_ComputeIsReadOnly(ByVal e As LightSwitchApplication.ScheduleEventTest) As Boolean
                Dim result As Boolean
                
                #Region "ScheduleEventTest_Subject_IsReadOnly"
                
                result = False
                #End Region
                Return result
                
            End Function
            
            ''' <summary>
            ''' Adds no results, so Subject may be empty or Nothing.
            ''' </summary>
            Private Shared Sub _Subject_Validate(ByVal e As LightSwitchApplication.ScheduleEventTest, ByVal r As Microsoft.LightSwitch.EntityValidationResultsBuilder)
                ' Nothing to do.
                
            End Sub
            
            ''' <summary>
            ''' Returns the stored subject unchanged.
            ''' </summary>
            Private Shared Function _Subject_GetImplementationValue(ByVal d As LightSwitchApplication.ScheduleEventTest.DetailsClass) As String
                Return d.ImplementationEntity.Subject
            End Function
            
            ''' <summary>
            ''' Stores v as given, with no trimming or length limit in this class.
            ''' </summary>
            Private Shared Sub _Subject_SetImplementationValue(ByVal d As LightSwitchApplication.ScheduleEventTest.DetailsClass, ByVal v As String)
                d.ImplementationEntity.Subject = v
            End Sub
            
            ''' <summary>
            ''' Has an empty body, the last of the nine change hooks. None of them reacts to a
            ''' change.
            ''' </summary>
            Private Shared Sub _Subject_OnValueChanged(ByVal e As LightSwitchApplication.ScheduleEventTest)
                
                #Region "ScheduleEventTest_Subject_PropertyChanged"
                
                #End Region
                ' Nothing to do.
                
            End Sub
            
        End Class
        
        ''' <summary>
        ''' Declares the members that the get and set hooks call on ImplementationEntity. Its
        ''' property types must match the Entry value types: Nullable for the dates and flags,
        ''' String for the text, Integer for Id.
        ''' </summary>
        Public Interface IImplementation
            Inherits Microsoft.LightSwitch.Internal.IEntityImplementation
            
            ''' <summary>
            ''' Read and written by the StartTime hooks. A value written here has already been
            ''' through ClearDateTimeKind.
            ''' </summary>
            Property StartTime() As System.Nullable(Of Date)
            
            ''' <summary>
            ''' Read and written by the EndTime hooks, with the same ClearDateTimeKind step on
            ''' write.
            ''' </summary>
            Property EndTime() As System.Nullable(Of Date)
            
            ''' <summary>
            ''' Nullable(Of Boolean), so the backing store must be able to keep Nothing as well as
            ''' True and False.
            ''' </summary>
            Property AllDay() As System.Nullable(Of Boolean)
            
            ''' <summary>
            ''' Holds the recurrence flag as a nullable Boolean, like AllDay.
            ''' </summary>
            Property Recurrence() As System.Nullable(Of Boolean)
            
            ''' <summary>
            ''' Stores the rule text. No format is implied by this declaration.
            ''' </summary>
            Property RecurrenceRule() As String
            
            ''' <summary>
            ''' Stores the start zone string.
            ''' </summary>
            Property StartTimeZone() As String
            
            ''' <summary>
            ''' Stores the end zone string.
            ''' </summary>
            Property EndTimeZone() As String
            
            ''' <summary>
            ''' ReadOnly to match the Id Entry with no set hook; _Id_GetImplementationValue is its
            ''' only reader here.
            ''' </summary>
            ReadOnly Property Id() As Integer
            
            ''' <summary>
            ''' Stores the subject text through _Subject_SetImplementationValue. Subject is the last
            ''' of the nine members the hooks rely on.
            ''' </summary>
            Property Subject() As String
            
        End Interface
        
    End Class
    
End Class
