' Defines a scheduling record as a LightSwitch entity: an ID, a name, start and end times, all-day
' and recurrence flags, a recurrence rule, start and end time-zone strings, and a link to one
' EventItem. Each public property on ScheduleEvent reads or writes through EntityDetails.GetValue
' or SetValue, keyed by a shared Entry object declared in PropertySetProperties. Each Entry
' bundles the property's name with delegates that reach the per-instance Data field in
' DetailsClass, report read-only state, validate, copy values to and from the IImplementation
' backing object, and react to changes. DetailsClass's shared constructor forces those Entry
' objects to exist before any property is used.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports Microsoft.LightSwitch
Imports Microsoft.LightSwitch.Framework
Imports Microsoft.LightSwitch.Framework.Base
Imports Microsoft.LightSwitch.Details.Framework
Imports Microsoft.LightSwitch.Details.Framework.Base
Imports Microsoft.LightSwitch.Internal

''' <summary>
''' Entity type whose field properties hold no values themselves: every read and write is forwarded
''' to its DetailsClass through EntityDetails, which owns the Data fields and the backing
''' implementation object.
''' </summary>
<GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
Public NotInheritable Class ScheduleEvent
    Inherits EntityObject(Of ScheduleEvent, ScheduleEvent.DetailsClass)

#Region "Constructor"

    ''' <summary>
    ''' Parameterless form delegates to the set-taking constructor with Nothing, so an entity built
    ''' this way starts with no EntitySet.
    ''' </summary>
    <DebuggerNonUserCode>
    <GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
    Public Sub New()
        Me.New(Nothing)
    End Sub

    ''' <summary>
    ''' Builds the entity for the given EntitySet, then initializes its details.
    ''' </summary>
    <GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
    <DebuggerNonUserCode>
    Public Sub New(ByVal entitySet As EntitySet(Of ScheduleEvent))
        MyBase.New(entitySet)
        ' Runs after the base constructor has stored the set, so details initialization sees a
        ' fully constructed base object; the field properties below depend on this call having
        ' run.
        EntityDetails(Of ScheduleEvent, ScheduleEvent.DetailsClass).Initialize(Me)
    End Sub

#End Region

    ''' <summary>
    ''' Shortcut to the process-wide current application, typed for this program's DataWorkspace.
    ''' </summary>
    <GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
    <DebuggerNonUserCode>
    Private ReadOnly Property Application As IApplication(Of DataWorkspace)
        Get
            Return LightSwitchApplication.Application.Current
        End Get
    End Property

    ''' <summary>
    ''' Reaches the owning workspace by walking entity set, then data service, then its
    ''' DataWorkspace.
    ''' </summary>
    <GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
    <DebuggerNonUserCode>
    Private ReadOnly Property DataWorkspace As DataWorkspace
        Get
            ' DirectCast throws InvalidCastException rather than returning Nothing if the
            ' workspace object is of another type.
            Return DirectCast(Me.Details.EntitySet.Details.DataService.Details.DataWorkspace, DataWorkspace)
        End Get
    End Property

#Region "Field Properties"

    ''' <summary>
    ''' Exposes only a getter; the matching Entry also passes Nothing where the other properties
    ''' pass a set-implementation delegate, so ID has no write path into the backing object here.
    ''' </summary>
    <GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
    <DebuggerNonUserCode>
    Public ReadOnly Property ID As Integer
        Get
            Return EntityDetails(Of ScheduleEvent, ScheduleEvent.DetailsClass).GetValue(Of Integer)(Me, ScheduleEvent.DetailsClass.PropertySetProperties.ID)
        End Get
    End Property

    ''' <summary>
    ''' Typical read-write field property: the getter and setter name the shared EventName Entry,
    ''' and EntityDetails uses it to find the Data field and the implementation accessors declared
    ''' further down.
    ''' </summary>
    <GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
    <DebuggerNonUserCode>
    Public Property EventName As String
        Get
            Return EntityDetails(Of ScheduleEvent, ScheduleEvent.DetailsClass).GetValue(Of String)(Me, ScheduleEvent.DetailsClass.PropertySetProperties.EventName)
        End Get
        Set(ByVal value As String)
            EntityDetails(Of ScheduleEvent, ScheduleEvent.DetailsClass).SetValue(Of String)(Me, ScheduleEvent.DetailsClass.PropertySetProperties.EventName, value)
        End Set
    End Property

    ''' <summary>
    ''' Nullable, so an event may have no start time; the value reaches storage through
    ''' _StartTime_SetImplementationValue, which passes it through ClearDateTimeKind.
    ''' </summary>
    <GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
    <DebuggerNonUserCode>
    Public Property StartTime As Nullable(Of Date)
        Get
            Return EntityDetails(Of ScheduleEvent, ScheduleEvent.DetailsClass).GetValue(Of Nullable(Of Date))(Me, ScheduleEvent.DetailsClass.PropertySetProperties.StartTime)
        End Get
        Set(ByVal value As Nullable(Of Date))
            EntityDetails(Of ScheduleEvent, ScheduleEvent.DetailsClass).SetValue(Of Nullable(Of Date))(Me, ScheduleEvent.DetailsClass.PropertySetProperties.StartTime, value)
        End Set
    End Property

    ''' <summary>
    ''' Handled like StartTime, including the ClearDateTimeKind step on write; nothing in this class
    ''' checks that EndTime follows StartTime.
    ''' </summary>
    <DebuggerNonUserCode>
    <GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
    Public Property EndTime As Nullable(Of Date)
        Get
            Return EntityDetails(Of ScheduleEvent, ScheduleEvent.DetailsClass).GetValue(Of Nullable(Of Date))(Me, ScheduleEvent.DetailsClass.PropertySetProperties.EndTime)
        End Get
        Set(ByVal value As Nullable(Of Date))
            EntityDetails(Of ScheduleEvent, ScheduleEvent.DetailsClass).SetValue(Of Nullable(Of Date))(Me, ScheduleEvent.DetailsClass.PropertySetProperties.EndTime, value)
        End Set
    End Property

    ''' <summary>
    ''' Three-state flag: True, False or no value, stored through _AllDay_SetImplementationValue
    ''' without conversion.
    ''' </summary>
    <DebuggerNonUserCode>
    <GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
    Public Property AllDay As Nullable(Of Boolean)
        Get
            Return EntityDetails(Of ScheduleEvent, ScheduleEvent.DetailsClass).GetValue(Of Nullable(Of Boolean))(Me, ScheduleEvent.DetailsClass.PropertySetProperties.AllDay)
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            EntityDetails(Of ScheduleEvent, ScheduleEvent.DetailsClass).SetValue(Of Nullable(Of Boolean))(Me, ScheduleEvent.DetailsClass.PropertySetProperties.AllDay, value)
        End Set
    End Property

    ''' <summary>
    ''' Nullable flag stored as given; no code here ties it to RecurrenceRule, so either may be set
    ''' without the other.
    ''' </summary>
    <DebuggerNonUserCode>
    <GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
    Public Property Recurrence As Nullable(Of Boolean)
        Get
            Return EntityDetails(Of ScheduleEvent, ScheduleEvent.DetailsClass).GetValue(Of Nullable(Of Boolean))(Me, ScheduleEvent.DetailsClass.PropertySetProperties.Recurrence)
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            EntityDetails(Of ScheduleEvent, ScheduleEvent.DetailsClass).SetValue(Of Nullable(Of Boolean))(Me, ScheduleEvent.DetailsClass.PropertySetProperties.Recurrence, value)
        End Set
    End Property

    ''' <summary>
    ''' Free-form text copied unchanged to and from the backing object; no format is checked here.
    ''' </summary>
    <DebuggerNonUserCode>
    <GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
    Public Property RecurrenceRule As String
        Get
            Return EntityDetails(Of ScheduleEvent, ScheduleEvent.DetailsClass).GetValue(Of String)(Me, ScheduleEvent.DetailsClass.PropertySetProperties.RecurrenceRule)
        End Get
        Set(ByVal value As String)
            EntityDetails(Of ScheduleEvent, ScheduleEvent.DetailsClass).SetValue(Of String)(Me, ScheduleEvent.DetailsClass.PropertySetProperties.RecurrenceRule, value)
        End Set
    End Property

    ''' <summary>
    ''' Plain string; StartTimeZone and EndTimeZone are stored independently and no code here
    ''' relates them to StartTime or EndTime.
    ''' </summary>
    <DebuggerNonUserCode>
    <GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
    Public Property StartTimeZone As String
        Get
            Return EntityDetails(Of ScheduleEvent, ScheduleEvent.DetailsClass).GetValue(Of String)(Me, ScheduleEvent.DetailsClass.PropertySetProperties.StartTimeZone)
        End Get
        Set(ByVal value As String)
            EntityDetails(Of ScheduleEvent, ScheduleEvent.DetailsClass).SetValue(Of String)(Me, ScheduleEvent.DetailsClass.PropertySetProperties.StartTimeZone, value)
        End Set
    End Property

    <DebuggerNonUserCode>
    <GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
    Public Property EndTimeZone As String
        Get
            Return EntityDetails(Of ScheduleEvent, ScheduleEvent.DetailsClass).GetValue(Of String)(Me, ScheduleEvent.DetailsClass.PropertySetProperties.EndTimeZone)
        End Get
        Set(ByVal value As String)
            EntityDetails(Of ScheduleEvent, ScheduleEvent.DetailsClass).SetValue(Of String)(Me, ScheduleEvent.DetailsClass.PropertySetProperties.EndTimeZone, value)
        End Set
    End Property

    ''' <summary>
    ''' Navigation to a related EventItem; unlike the storage properties, its Entry is an
    ''' EntityReferenceProperty entry with extra delegates that map between the backing object's raw
    ''' implementation and EventItem entities.
    ''' </summary>
    <DebuggerNonUserCode>
    <GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
    Public Property EventItem As EventItem
        Get
            Return EntityDetails(Of ScheduleEvent, ScheduleEvent.DetailsClass).GetValue(Of EventItem)(Me, ScheduleEvent.DetailsClass.PropertySetProperties.EventItem)
        End Get
        Set(ByVal value As EventItem)
            EntityDetails(Of ScheduleEvent, ScheduleEvent.DetailsClass).SetValue(Of EventItem)(Me, ScheduleEvent.DetailsClass.PropertySetProperties.EventItem, value)
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Per-entity companion that owns the stored Data for every property and supplies, through its
    ''' generic base, the commands, methods and typed property set for ScheduleEvent.
    ''' </summary>
    <EditorBrowsable(EditorBrowsableState.Never)>
    <DebuggerNonUserCode>
    <GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
    Public NotInheritable Class DetailsClass
        Inherits EntityDetails(Of ScheduleEvent, ScheduleEvent.DetailsClass, ScheduleEvent.DetailsClass.IImplementation, ScheduleEvent.DetailsClass.PropertySet, EntityCommandSet(Of ScheduleEvent, ScheduleEvent.DetailsClass), EntityMethodSet(Of ScheduleEvent, ScheduleEvent.DetailsClass))

        ''' <summary>
        ''' Registers the three type-level callbacks: building a new instance for a set, a hook
        ''' after creation, and the allow-save-with-errors answer.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private Shared ReadOnly __ScheduleEventEntry As EntityDetails(Of ScheduleEvent, ScheduleEvent.DetailsClass).Entry =
            New EntityDetails(Of ScheduleEvent, ScheduleEvent.DetailsClass).Entry(AddressOf __ScheduleEvent_CreateNew, AddressOf __ScheduleEvent_Created, AddressOf __ScheduleEvent_AllowSaveWithErrors)

        ''' <summary>
        ''' Per-instance Data for ID; this and the fields below are private and reached from shared
        ''' code only through the matching _Stub methods, and are hidden from debugger views.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _ID As EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, Integer).Data
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _EventName As EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, String).Data
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _StartTime As EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, Nullable(Of Date)).Data
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _EndTime As EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, Nullable(Of Date)).Data
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _AllDay As EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, Nullable(Of Boolean)).Data
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _Recurrence As EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, Nullable(Of Boolean)).Data
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _RecurrenceRule As EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, String).Data
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _StartTimeZone As EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, String).Data
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _EndTimeZone As EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, String).Data
        ''' <summary>
        ''' Reference Data for the EventItem link, handed to the base helpers that read, write and
        ''' refresh the navigation.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _EventItem As EntityReferenceProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, EventItem).Data

        ''' <summary>
        ''' Reading the ID entry makes PropertySetProperties run its shared field initializers, so
        ''' every Entry exists before DetailsClass is first used; removing this line would leave
        ''' that to whichever member touches PropertySetProperties first.
        ''' </summary>
        Shared Sub New()
            Dim initializeEntry As EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, Integer).Entry = ScheduleEvent.DetailsClass.PropertySetProperties.ID
        End Sub

        ''' <summary>
        ''' Factory used through __ScheduleEventEntry: constructs a ScheduleEvent bound to the given
        ''' set, which in turn initializes its details.
        ''' </summary>
        Private Shared Function __ScheduleEvent_CreateNew(ByVal es As EntitySet(Of ScheduleEvent)) As ScheduleEvent
            Return New ScheduleEvent(es)
        End Function

        ''' <summary>
        ''' Creation hook with an empty body, so a newly created ScheduleEvent gets no default
        ''' values from here.
        ''' </summary>
        Private Shared Sub __ScheduleEvent_Created(ByVal e As ScheduleEvent)
        End Sub

        ''' <summary>
        ''' Returns False for every entity, whatever its state.
        ''' </summary>
        Private Shared Function __ScheduleEvent_AllowSaveWithErrors(ByVal e As ScheduleEvent) As Boolean
            Dim __allowSaveWithErrors As Boolean = False
            Return __allowSaveWithErrors
        End Function

        ''' <summary>
        ''' Empty constructor; setup comes from EntityDetails.Initialize called by the ScheduleEvent
        ''' constructor.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Shadows the base member to expose it under this entity's own command set type; the
        ''' object returned is the base one.
        ''' </summary>
        Public Shadows ReadOnly Property Commands As EntityCommandSet(Of ScheduleEvent, ScheduleEvent.DetailsClass)
            Get
                Return MyBase.Commands
            End Get
        End Property

        ''' <summary>
        ''' Same pattern as Commands, for the method set.
        ''' </summary>
        Public Shadows ReadOnly Property Methods As EntityMethodSet(Of ScheduleEvent, ScheduleEvent.DetailsClass)
            Get
                Return MyBase.Methods
            End Get
        End Property

        ''' <summary>
        ''' Returns the base property collection typed as this class's PropertySet, whose members
        ''' give per-property access by name.
        ''' </summary>
        Public Shadows ReadOnly Property Properties As ScheduleEvent.DetailsClass.PropertySet
            Get
                Return MyBase.Properties
            End Get
        End Property

        ''' <summary>
        ''' Property set for ScheduleEvent.
        ''' </summary>
        <GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
        <EditorBrowsable(EditorBrowsableState.Never)>
        <DebuggerNonUserCode>
        Public NotInheritable Class PropertySet
            Inherits EntityPropertySet(Of ScheduleEvent, ScheduleEvent.DetailsClass)

            Public Sub New()
            End Sub

            ''' <summary>
            ''' Looks up the live property object by its shared Entry; TryCast yields Nothing
            ''' instead of throwing if the stored item is not a storage property of Integer.
            ''' </summary>
            Public ReadOnly Property ID As EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, Integer)
                Get
                    ' GetItem is keyed by the same Entry instance that the ScheduleEvent.ID getter
                    ' passes to GetValue, so both reach one property object.
                    Return TryCast(MyBase.GetItem(ScheduleEvent.DetailsClass.PropertySetProperties.ID), EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, Integer))
                End Get
            End Property

            ''' <summary>
            ''' Same lookup as ID, for a String storage property; the remaining members follow this
            ''' pattern with their own types.
            ''' </summary>
            Public ReadOnly Property EventName As EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, String)
                Get
                    Return TryCast(MyBase.GetItem(ScheduleEvent.DetailsClass.PropertySetProperties.EventName), EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, String))
                End Get
            End Property

            Public ReadOnly Property StartTime As EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, Nullable(Of Date))
                Get
                    Return TryCast(MyBase.GetItem(ScheduleEvent.DetailsClass.PropertySetProperties.StartTime), EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, Nullable(Of Date)))
                End Get
            End Property

            Public ReadOnly Property EndTime As EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, Nullable(Of Date))
                Get
                    Return TryCast(MyBase.GetItem(ScheduleEvent.DetailsClass.PropertySetProperties.EndTime), EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, Nullable(Of Date)))
                End Get
            End Property

            Public ReadOnly Property AllDay As EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, Nullable(Of Boolean))
                Get
                    Return TryCast(MyBase.GetItem(ScheduleEvent.DetailsClass.PropertySetProperties.AllDay), EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, Nullable(Of Boolean)))
                End Get
            End Property

            Public ReadOnly Property Recurrence As EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, Nullable(Of Boolean))
                Get
                    Return TryCast(MyBase.GetItem(ScheduleEvent.DetailsClass.PropertySetProperties.Recurrence), EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, Nullable(Of Boolean)))
                End Get
            End Property

            Public ReadOnly Property RecurrenceRule As EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, String)
                Get
                    Return TryCast(MyBase.GetItem(ScheduleEvent.DetailsClass.PropertySetProperties.RecurrenceRule), EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, String))
                End Get
            End Property

            Public ReadOnly Property StartTimeZone As EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, String)
                Get
                    Return TryCast(MyBase.GetItem(ScheduleEvent.DetailsClass.PropertySetProperties.StartTimeZone), EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, String))
                End Get
            End Property

            Public ReadOnly Property EndTimeZone As EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, String)
                Get
                    Return TryCast(MyBase.GetItem(ScheduleEvent.DetailsClass.PropertySetProperties.EndTimeZone), EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, String))
                End Get
            End Property

            ''' <summary>
            ''' Only member here typed as a reference property, matching the EventItem Entry's kind.
            ''' </summary>
            Public ReadOnly Property EventItem As EntityReferenceProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, EventItem)
                Get
                    Return TryCast(MyBase.GetItem(ScheduleEvent.DetailsClass.PropertySetProperties.EventItem), EntityReferenceProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, EventItem))
                End Get
            End Property

        End Class

        ''' <summary>
        ''' Holds one shared Entry per property; these act as the keys everywhere a property is
        ''' read, written or looked up, so each must be created exactly once per type.
        ''' </summary>
        <EditorBrowsable(EditorBrowsableState.Never)>
        <GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
        <DebuggerNonUserCode>
        Friend Class PropertySetProperties

            ''' <summary>
            ''' Argument order is name, stub, read-only check, validator, getter, setter, change
            ''' hook; ID's setter slot is Nothing.
            ''' </summary>
            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly ID As EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, Integer).Entry =
                New EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, Integer).Entry(
                    "ID",
                    New DetailsStub(Of ScheduleEvent.DetailsClass, EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, Integer).Data)(AddressOf _ID_Stub),
                    AddressOf _ID_ComputeIsReadOnly,
                    AddressOf _ID_Validate,
                    AddressOf _ID_GetImplementationValue,
                    Nothing,
                    AddressOf _ID_OnValueChanged)

            ''' <summary>
            ''' Full read-write entry: all seven slots are filled, with the setter copying to the
            ''' backing EventName unchanged.
            ''' </summary>
            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly EventName As EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, String).Entry =
                New EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, String).Entry(
                    "EventName",
                    New DetailsStub(Of ScheduleEvent.DetailsClass, EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, String).Data)(AddressOf _EventName_Stub),
                    AddressOf _EventName_ComputeIsReadOnly,
                    AddressOf _EventName_Validate,
                    AddressOf _EventName_GetImplementationValue,
                    AddressOf _EventName_SetImplementationValue,
                    AddressOf _EventName_OnValueChanged)

            ''' <summary>
            ''' Its setter slot points to _StartTime_SetImplementationValue, the one that applies
            ''' ClearDateTimeKind.
            ''' </summary>
            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly StartTime As EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, Nullable(Of Date)).Entry =
                New EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, Nullable(Of Date)).Entry(
                    "StartTime",
                    New DetailsStub(Of ScheduleEvent.DetailsClass, EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, Nullable(Of Date)).Data)(AddressOf _StartTime_Stub),
                    AddressOf _StartTime_ComputeIsReadOnly,
                    AddressOf _StartTime_Validate,
                    AddressOf _StartTime_GetImplementationValue,
                    AddressOf _StartTime_SetImplementationValue,
                    AddressOf _StartTime_OnValueChanged)

            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly EndTime As EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, Nullable(Of Date)).Entry =
                New EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, Nullable(Of Date)).Entry(
                    "EndTime",
                    New DetailsStub(Of ScheduleEvent.DetailsClass, EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, Nullable(Of Date)).Data)(AddressOf _EndTime_Stub),
                    AddressOf _EndTime_ComputeIsReadOnly,
                    AddressOf _EndTime_Validate,
                    AddressOf _EndTime_GetImplementationValue,
                    AddressOf _EndTime_SetImplementationValue,
                    AddressOf _EndTime_OnValueChanged)

            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly AllDay As EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, Nullable(Of Boolean)).Entry =
                New EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, Nullable(Of Boolean)).Entry(
                    "AllDay",
                    New DetailsStub(Of ScheduleEvent.DetailsClass, EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, Nullable(Of Boolean)).Data)(AddressOf _AllDay_Stub),
                    AddressOf _AllDay_ComputeIsReadOnly,
                    AddressOf _AllDay_Validate,
                    AddressOf _AllDay_GetImplementationValue,
                    AddressOf _AllDay_SetImplementationValue,
                    AddressOf _AllDay_OnValueChanged)

            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly Recurrence As EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, Nullable(Of Boolean)).Entry =
                New EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, Nullable(Of Boolean)).Entry(
                    "Recurrence",
                    New DetailsStub(Of ScheduleEvent.DetailsClass, EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, Nullable(Of Boolean)).Data)(AddressOf _Recurrence_Stub),
                    AddressOf _Recurrence_ComputeIsReadOnly,
                    AddressOf _Recurrence_Validate,
                    AddressOf _Recurrence_GetImplementationValue,
                    AddressOf _Recurrence_SetImplementationValue,
                    AddressOf _Recurrence_OnValueChanged)

            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly RecurrenceRule As EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, String).Entry =
                New EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, String).Entry(
                    "RecurrenceRule",
                    New DetailsStub(Of ScheduleEvent.DetailsClass, EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, String).Data)(AddressOf _RecurrenceRule_Stub),
                    AddressOf _RecurrenceRule_ComputeIsReadOnly,
                    AddressOf _RecurrenceRule_Validate,
                    AddressOf _RecurrenceRule_GetImplementationValue,
                    AddressOf _RecurrenceRule_SetImplementationValue,
                    AddressOf _RecurrenceRule_OnValueChanged)

            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly StartTimeZone As EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, String).Entry =
                New EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, String).Entry(
                    "StartTimeZone",
                    New DetailsStub(Of ScheduleEvent.DetailsClass, EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, String).Data)(AddressOf _StartTimeZone_Stub),
                    AddressOf _StartTimeZone_ComputeIsReadOnly,
                    AddressOf _StartTimeZone_Validate,
                    AddressOf _StartTimeZone_GetImplementationValue,
                    AddressOf _StartTimeZone_SetImplementationValue,
                    AddressOf _StartTimeZone_OnValueChanged)

            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly EndTimeZone As EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, String).Entry =
                New EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, String).Entry(
                    "EndTimeZone",
                    New DetailsStub(Of ScheduleEvent.DetailsClass, EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, String).Data)(AddressOf _EndTimeZone_Stub),
                    AddressOf _EndTimeZone_ComputeIsReadOnly,
                    AddressOf _EndTimeZone_Validate,
                    AddressOf _EndTimeZone_GetImplementationValue,
                    AddressOf _EndTimeZone_SetImplementationValue,
                    AddressOf _EndTimeZone_OnValueChanged)

            ''' <summary>
            ''' Reference entry takes eight arguments: after the validator come a core getter
            ''' returning the raw IEntityImplementation, a typed getter, a setter, and a refresh
            ''' delegate, then the change hook.
            ''' </summary>
            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly EventItem As EntityReferenceProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, EventItem).Entry =
                New EntityReferenceProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, EventItem).Entry(
                    "EventItem",
                    New DetailsStub(Of ScheduleEvent.DetailsClass, EntityReferenceProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, EventItem).Data)(AddressOf _EventItem_Stub),
                    AddressOf _EventItem_ComputeIsReadOnly,
                    AddressOf _EventItem_Validate,
                    AddressOf _EventItem_GetCoreImplementationValue,
                    AddressOf _EventItem_GetImplementationValue,
                    AddressOf _EventItem_SetImplementationValue,
                    AddressOf _EventItem_Refresh,
                    AddressOf _EventItem_OnValueChanged)

            ''' <summary>
            ''' Empty constructor; every member of this class that is used is shared.
            ''' </summary>
            <DebuggerNonUserCode>
            Public Sub New()
            End Sub

            ''' <summary>
            ''' Hands the callback this DetailsClass instance, its private _ID Data field and the
            ''' caller's state object sf; this is how the shared Entry reaches a per-instance field
            ''' it cannot name.
            ''' </summary>
            Private Shared Sub _ID_Stub(ByVal c As DetailsCallback(Of ScheduleEvent.DetailsClass, EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, Integer).Data), ByVal d As ScheduleEvent.DetailsClass, ByVal sf As Object)
                c(d, d._ID, sf)
            End Sub

            ''' <summary>
            ''' Always False; ID is still not writable through this class because its Entry has no
            ''' setter and the public property has no Set.
            ''' </summary>
            Private Shared Function _ID_ComputeIsReadOnly(ByVal e As ScheduleEvent) As Boolean
                Dim isReadOnly As Boolean = False
                Return isReadOnly
            End Function

            ''' <summary>
            ''' Adds nothing to r, so ID contributes no validation results from this hook.
            ''' </summary>
            Private Shared Sub _ID_Validate(ByVal e As ScheduleEvent, ByVal r As EntityValidationResultsBuilder)
            End Sub

            ''' <summary>
            ''' Reads the key straight from the backing implementation object, which must already be
            ''' attached to d.
            ''' </summary>
            Private Shared Function _ID_GetImplementationValue(ByVal d As ScheduleEvent.DetailsClass) As Integer
                Return d.ImplementationEntity.ID
            End Function

            ''' <summary>
            ''' Change hook with an empty body; each property's OnValueChanged below is likewise
            ''' empty.
            ''' </summary>
            Private Shared Sub _ID_OnValueChanged(ByVal e As ScheduleEvent)
            End Sub

            ''' <summary>
            ''' Same stub pattern as _ID_Stub, pointing at _EventName.
            ''' </summary>
            Private Shared Sub _EventName_Stub(ByVal c As DetailsCallback(Of ScheduleEvent.DetailsClass, EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, String).Data), ByVal d As ScheduleEvent.DetailsClass, ByVal sf As Object)
                c(d, d._EventName, sf)
            End Sub

            ''' <summary>
            ''' Returns False, so EventName is not reported read-only; each ComputeIsReadOnly below
            ''' likewise returns False.
            ''' </summary>
            Private Shared Function _EventName_ComputeIsReadOnly(ByVal e As ScheduleEvent) As Boolean
                Dim isReadOnly As Boolean = False
                Return isReadOnly
            End Function

            ''' <summary>
            ''' Empty, so no length or required rule is applied to EventName in this class.
            ''' </summary>
            Private Shared Sub _EventName_Validate(ByVal e As ScheduleEvent, ByVal r As EntityValidationResultsBuilder)
            End Sub

            ''' <summary>
            ''' Reads from the backing object, not from _EventName, so the result reflects the
            ''' implementation's current value.
            ''' </summary>
            Private Shared Function _EventName_GetImplementationValue(ByVal d As ScheduleEvent.DetailsClass) As String
                Return d.ImplementationEntity.EventName
            End Function

            ''' <summary>
            ''' Writes v to the backing object as given, Nothing included.
            ''' </summary>
            Private Shared Sub _EventName_SetImplementationValue(ByVal d As ScheduleEvent.DetailsClass, ByVal v As String)
                d.ImplementationEntity.EventName = v
            End Sub

            Private Shared Sub _EventName_OnValueChanged(ByVal e As ScheduleEvent)
            End Sub

            ''' <summary>
            ''' Stub for StartTime, same shape as the others with a Nullable Date field.
            ''' </summary>
            Private Shared Sub _StartTime_Stub(ByVal c As DetailsCallback(Of ScheduleEvent.DetailsClass, EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, Nullable(Of Date)).Data), ByVal d As ScheduleEvent.DetailsClass, ByVal sf As Object)
                c(d, d._StartTime, sf)
            End Sub

            Private Shared Function _StartTime_ComputeIsReadOnly(ByVal e As ScheduleEvent) As Boolean
                Dim isReadOnly As Boolean = False
                Return isReadOnly
            End Function

            Private Shared Sub _StartTime_Validate(ByVal e As ScheduleEvent, ByVal r As EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _StartTime_GetImplementationValue(ByVal d As ScheduleEvent.DetailsClass) As Nullable(Of Date)
                Return d.ImplementationEntity.StartTime
            End Function

            ''' <summary>
            ''' Unlike the string and Boolean setters, the date is not stored as given but passed
            ''' through ClearDateTimeKind first.
            ''' </summary>
            Private Shared Sub _StartTime_SetImplementationValue(ByVal d As ScheduleEvent.DetailsClass, ByVal v As Nullable(Of Date))
                ' A Nothing value is handed to ClearDateTimeKind as well; whatever it returns is
                ' what the backing StartTime receives.
                d.ImplementationEntity.StartTime = BusinessDetails(Of ScheduleEvent, ScheduleEvent.DetailsClass).ClearDateTimeKind(v)
            End Sub

            Private Shared Sub _StartTime_OnValueChanged(ByVal e As ScheduleEvent)
            End Sub

            Private Shared Sub _EndTime_Stub(ByVal c As DetailsCallback(Of ScheduleEvent.DetailsClass, EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, Nullable(Of Date)).Data), ByVal d As ScheduleEvent.DetailsClass, ByVal sf As Object)
                c(d, d._EndTime, sf)
            End Sub

            Private Shared Function _EndTime_ComputeIsReadOnly(ByVal e As ScheduleEvent) As Boolean
                Dim isReadOnly As Boolean = False
                Return isReadOnly
            End Function

            Private Shared Sub _EndTime_Validate(ByVal e As ScheduleEvent, ByVal r As EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _EndTime_GetImplementationValue(ByVal d As ScheduleEvent.DetailsClass) As Nullable(Of Date)
                Return d.ImplementationEntity.EndTime
            End Function

            ''' <summary>
            ''' Mirror of _StartTime_SetImplementationValue, so both times are stored the same way.
            ''' </summary>
            Private Shared Sub _EndTime_SetImplementationValue(ByVal d As ScheduleEvent.DetailsClass, ByVal v As Nullable(Of Date))
                d.ImplementationEntity.EndTime = BusinessDetails(Of ScheduleEvent, ScheduleEvent.DetailsClass).ClearDateTimeKind(v)
            End Sub

            Private Shared Sub _EndTime_OnValueChanged(ByVal e As ScheduleEvent)
            End Sub

            ''' <summary>
            ''' Stub for AllDay; the Boolean and string properties below repeat this stub, getter
            ''' and setter pattern with their own fields.
            ''' </summary>
            Private Shared Sub _AllDay_Stub(ByVal c As DetailsCallback(Of ScheduleEvent.DetailsClass, EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, Nullable(Of Boolean)).Data), ByVal d As ScheduleEvent.DetailsClass, ByVal sf As Object)
                c(d, d._AllDay, sf)
            End Sub

            Private Shared Function _AllDay_ComputeIsReadOnly(ByVal e As ScheduleEvent) As Boolean
                Dim isReadOnly As Boolean = False
                Return isReadOnly
            End Function

            Private Shared Sub _AllDay_Validate(ByVal e As ScheduleEvent, ByVal r As EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _AllDay_GetImplementationValue(ByVal d As ScheduleEvent.DetailsClass) As Nullable(Of Boolean)
                Return d.ImplementationEntity.AllDay
            End Function

            ''' <summary>
            ''' Copies the three-state value, Nothing included, without conversion.
            ''' </summary>
            Private Shared Sub _AllDay_SetImplementationValue(ByVal d As ScheduleEvent.DetailsClass, ByVal v As Nullable(Of Boolean))
                d.ImplementationEntity.AllDay = v
            End Sub

            Private Shared Sub _AllDay_OnValueChanged(ByVal e As ScheduleEvent)
            End Sub

            Private Shared Sub _Recurrence_Stub(ByVal c As DetailsCallback(Of ScheduleEvent.DetailsClass, EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, Nullable(Of Boolean)).Data), ByVal d As ScheduleEvent.DetailsClass, ByVal sf As Object)
                c(d, d._Recurrence, sf)
            End Sub

            Private Shared Function _Recurrence_ComputeIsReadOnly(ByVal e As ScheduleEvent) As Boolean
                Dim isReadOnly As Boolean = False
                Return isReadOnly
            End Function

            Private Shared Sub _Recurrence_Validate(ByVal e As ScheduleEvent, ByVal r As EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _Recurrence_GetImplementationValue(ByVal d As ScheduleEvent.DetailsClass) As Nullable(Of Boolean)
                Return d.ImplementationEntity.Recurrence
            End Function

            ''' <summary>
            ''' Copies the Recurrence flag as given; nothing here sets or clears RecurrenceRule to
            ''' match.
            ''' </summary>
            Private Shared Sub _Recurrence_SetImplementationValue(ByVal d As ScheduleEvent.DetailsClass, ByVal v As Nullable(Of Boolean))
                d.ImplementationEntity.Recurrence = v
            End Sub

            Private Shared Sub _Recurrence_OnValueChanged(ByVal e As ScheduleEvent)
            End Sub

            ''' <summary>
            ''' Stub for RecurrenceRule; like EventName it is a String storage property.
            ''' </summary>
            Private Shared Sub _RecurrenceRule_Stub(ByVal c As DetailsCallback(Of ScheduleEvent.DetailsClass, EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, String).Data), ByVal d As ScheduleEvent.DetailsClass, ByVal sf As Object)
                c(d, d._RecurrenceRule, sf)
            End Sub

            Private Shared Function _RecurrenceRule_ComputeIsReadOnly(ByVal e As ScheduleEvent) As Boolean
                Dim isReadOnly As Boolean = False
                Return isReadOnly
            End Function

            Private Shared Sub _RecurrenceRule_Validate(ByVal e As ScheduleEvent, ByVal r As EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _RecurrenceRule_GetImplementationValue(ByVal d As ScheduleEvent.DetailsClass) As String
                Return d.ImplementationEntity.RecurrenceRule
            End Function

            ''' <summary>
            ''' Stores the rule text unchanged, so an empty string and Nothing stay distinct.
            ''' </summary>
            Private Shared Sub _RecurrenceRule_SetImplementationValue(ByVal d As ScheduleEvent.DetailsClass, ByVal v As String)
                d.ImplementationEntity.RecurrenceRule = v
            End Sub

            Private Shared Sub _RecurrenceRule_OnValueChanged(ByVal e As ScheduleEvent)
            End Sub

            ''' <summary>
            ''' Stub for StartTimeZone, reaching _StartTimeZone.
            ''' </summary>
            Private Shared Sub _StartTimeZone_Stub(ByVal c As DetailsCallback(Of ScheduleEvent.DetailsClass, EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, String).Data), ByVal d As ScheduleEvent.DetailsClass, ByVal sf As Object)
                c(d, d._StartTimeZone, sf)
            End Sub

            Private Shared Function _StartTimeZone_ComputeIsReadOnly(ByVal e As ScheduleEvent) As Boolean
                Dim isReadOnly As Boolean = False
                Return isReadOnly
            End Function

            Private Shared Sub _StartTimeZone_Validate(ByVal e As ScheduleEvent, ByVal r As EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _StartTimeZone_GetImplementationValue(ByVal d As ScheduleEvent.DetailsClass) As String
                Return d.ImplementationEntity.StartTimeZone
            End Function

            ''' <summary>
            ''' Stores the zone text as given; no lookup or check of the zone happens here.
            ''' </summary>
            Private Shared Sub _StartTimeZone_SetImplementationValue(ByVal d As ScheduleEvent.DetailsClass, ByVal v As String)
                d.ImplementationEntity.StartTimeZone = v
            End Sub

            Private Shared Sub _StartTimeZone_OnValueChanged(ByVal e As ScheduleEvent)
            End Sub

            ''' <summary>
            ''' Stub for EndTimeZone, reaching _EndTimeZone.
            ''' </summary>
            Private Shared Sub _EndTimeZone_Stub(ByVal c As DetailsCallback(Of ScheduleEvent.DetailsClass, EntityStorageProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, String).Data), ByVal d As ScheduleEvent.DetailsClass, ByVal sf As Object)
                c(d, d._EndTimeZone, sf)
            End Sub

            Private Shared Function _EndTimeZone_ComputeIsReadOnly(ByVal e As ScheduleEvent) As Boolean
                Dim isReadOnly As Boolean = False
                Return isReadOnly
            End Function

            Private Shared Sub _EndTimeZone_Validate(ByVal e As ScheduleEvent, ByVal r As EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _EndTimeZone_GetImplementationValue(ByVal d As ScheduleEvent.DetailsClass) As String
                Return d.ImplementationEntity.EndTimeZone
            End Function

            ''' <summary>
            ''' Stores the zone text as given, independently of StartTimeZone.
            ''' </summary>
            Private Shared Sub _EndTimeZone_SetImplementationValue(ByVal d As ScheduleEvent.DetailsClass, ByVal v As String)
                d.ImplementationEntity.EndTimeZone = v
            End Sub

            Private Shared Sub _EndTimeZone_OnValueChanged(ByVal e As ScheduleEvent)
            End Sub

            ''' <summary>
            ''' Same callback pattern, but the field is reference Data rather than storage Data.
            ''' </summary>
            Private Shared Sub _EventItem_Stub(ByVal c As DetailsCallback(Of ScheduleEvent.DetailsClass, EntityReferenceProperty(Of ScheduleEvent, ScheduleEvent.DetailsClass, EventItem).Data), ByVal d As ScheduleEvent.DetailsClass, ByVal sf As Object)
                c(d, d._EventItem, sf)
            End Sub

            ''' <summary>
            ''' Returns False, so the link can be reassigned through the entity.
            ''' </summary>
            Private Shared Function _EventItem_ComputeIsReadOnly(ByVal e As ScheduleEvent) As Boolean
                Dim isReadOnly As Boolean = False
                Return isReadOnly
            End Function

            ''' <summary>
            ''' Empty, so the link is not required by this class.
            ''' </summary>
            Private Shared Sub _EventItem_Validate(ByVal e As ScheduleEvent, ByVal r As EntityValidationResultsBuilder)
            End Sub

            ''' <summary>
            ''' Returns the backing object's link as the raw IEntityImplementation, matching the
            ''' interface's EventItem member type.
            ''' </summary>
            Private Shared Function _EventItem_GetCoreImplementationValue(ByVal d As ScheduleEvent.DetailsClass) As IEntityImplementation
                Return d.ImplementationEntity.EventItem
            End Function

            ''' <summary>
            ''' Turns the raw link into an EventItem entity with the base helper, using the cached
            ''' _EventItem Data.
            ''' </summary>
            Private Shared Function _EventItem_GetImplementationValue(ByVal d As ScheduleEvent.DetailsClass) As EventItem
                ' Inside this class the argument EventItem names the shared Entry field, while
                ' EventItem in the type arguments names the entity type; renaming the field would
                ' change what this call receives.
                Return d.GetImplementationValue(Of EventItem, EventItem.DetailsClass)(EventItem, d._EventItem)
            End Function

            ''' <summary>
            ''' Assigns the link through the base helper, which is given the Entry, the cached Data
            ''' and a lambda that does the final write.
            ''' </summary>
            Private Shared Sub _EventItem_SetImplementationValue(ByVal d As ScheduleEvent.DetailsClass, ByVal v As EventItem)
                ' The lambda receives the implementation i and value ev and sets i.EventItem, so
                ' the helper decides what ev is before the backing object is touched.
                d.SetImplementationValue(Of EventItem, EventItem.DetailsClass)(EventItem, d._EventItem, Sub(i, ev) i.EventItem = ev, v)
            End Sub

            ''' <summary>
            ''' Asks the base helper to reload the navigation, using the Entry and cached Data so
            ''' later reads see the refreshed link.
            ''' </summary>
            Private Shared Sub _EventItem_Refresh(ByVal d As ScheduleEvent.DetailsClass)
                d.RefreshNavigationProperty(Of EventItem)(EventItem, d._EventItem)
            End Sub

            ''' <summary>
            ''' Empty hook, so a changed link triggers no extra work here.
            ''' </summary>
            Private Shared Sub _EventItem_OnValueChanged(ByVal e As ScheduleEvent)
            End Sub

        End Class

        ''' <summary>
        ''' Contract the backing object must meet; every GetImplementationValue and
        ''' SetImplementationValue above reads or writes these members on d.ImplementationEntity.
        ''' </summary>
        Public Interface IImplementation
            Inherits IEntityImplementation

            ''' <summary>
            ''' Get-only, matching the Entry's Nothing setter and the read-only public ID.
            ''' </summary>
            ReadOnly Property ID As Integer
            Property EventName As String
            Property StartTime As Nullable(Of Date)
            Property EndTime As Nullable(Of Date)
            Property AllDay As Nullable(Of Boolean)
            Property Recurrence As Nullable(Of Boolean)
            Property RecurrenceRule As String
            Property StartTimeZone As String
            Property EndTimeZone As String
            ''' <summary>
            ''' Typed as IEntityImplementation rather than EventItem; the reference delegates
            ''' convert between this raw link and the EventItem entity.
            ''' </summary>
            Property EventItem As IEntityImplementation

        End Interface

    End Class

End Class
