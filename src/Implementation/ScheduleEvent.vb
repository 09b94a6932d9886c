' Holds one scheduled event as an Entity Framework entity: its key, name, start and end times,
' time zones, all-day and recurrence flags, and an optional link to a related EventItem. Each
' public setter calls ReportPropertyChanging and ReportPropertyChanged so the object context
' tracks the edit. OnPropertyChanged then passes the property name on to the LightSwitch host,
' once Initialize has stored that host in __host. The private DetailsClass.IImplementation members
' let the host read and write the same values, so both routes reach the same fields and
' notifications. The link is kept by the relationship manager under FK_ScheduleEvent_Events, and a
' change to EventFK is also reported as a change to EventItem.
Namespace Implementation

    ''' <summary>
    ''' DataContract with IsReference:=True makes the data contract serializer write each object
    ''' once and refer back to it, so a graph that reaches the same entity twice, or loops, is not
    ''' repeated. EdmEntityType binds the class to the ScheduleEvent type in the
    ''' LightSwitchApplication model namespace.
    ''' </summary>
    <Global.System.Serializable(),
     Global.System.Data.Objects.DataClasses.EdmEntityTypeAttribute(NamespaceName:="LightSwitchApplication", Name:="ScheduleEvent"),
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0"),
     Global.System.Runtime.Serialization.DataContractAttribute(IsReference:=True),
     Global.System.Diagnostics.DebuggerNonUserCode()>
    Public Class ScheduleEvent
        Inherits Global.System.Data.Objects.DataClasses.EntityObject

        Implements Global.LightSwitchApplication.ScheduleEvent.DetailsClass.IImplementation

        ''' <summary>
        ''' Host handed in by Initialize. It stays Nothing until then, so every forwarding call
        ''' below checks it first, and before initialization only the Entity Framework's own
        ''' PropertyChanging and PropertyChanged events fire.
        ''' </summary>
        Private __host As Global.Microsoft.LightSwitch.Internal.IEntityImplementationHost

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' The host gets no setter for the key; the key is assigned through the public ID property,
        ''' as CreateScheduleEvent does.
        ''' </summary>
        Private ReadOnly Property __ID As Integer Implements Global.LightSwitchApplication.ScheduleEvent.DetailsClass.IImplementation.ID
            Get
                Return Me.ID
            End Get
        End Property

        ''' <summary>
        ''' This member and the pass-through members after it call the public properties rather than
        ''' the fields, so a write from the host is tracked by the object context and passed back to
        ''' the host like any other edit.
        ''' </summary>
        Private Property __EventName As String Implements Global.LightSwitchApplication.ScheduleEvent.DetailsClass.IImplementation.EventName
            Get
                Return Me.EventName
            End Get
            Set(value As String)
                Me.EventName = value
            End Set
        End Property

        Private Property __StartTime As Global.System.Nullable(Of Date) Implements Global.LightSwitchApplication.ScheduleEvent.DetailsClass.IImplementation.StartTime
            Get
                Return Me.StartTime
            End Get
            Set(value As Global.System.Nullable(Of Date))
                Me.StartTime = value
            End Set
        End Property

        Private Property __EndTime As Global.System.Nullable(Of Date) Implements Global.LightSwitchApplication.ScheduleEvent.DetailsClass.IImplementation.EndTime
            Get
                Return Me.EndTime
            End Get
            Set(value As Global.System.Nullable(Of Date))
                Me.EndTime = value
            End Set
        End Property

        Private Property __AllDay As Global.System.Nullable(Of Boolean) Implements Global.LightSwitchApplication.ScheduleEvent.DetailsClass.IImplementation.AllDay
            Get
                Return Me.AllDay
            End Get
            Set(value As Global.System.Nullable(Of Boolean))
                Me.AllDay = value
            End Set
        End Property

        Private Property __Recurrence As Global.System.Nullable(Of Boolean) Implements Global.LightSwitchApplication.ScheduleEvent.DetailsClass.IImplementation.Recurrence
            Get
                Return Me.Recurrence
            End Get
            Set(value As Global.System.Nullable(Of Boolean))
                Me.Recurrence = value
            End Set
        End Property

        Private Property __RecurrenceRule As String Implements Global.LightSwitchApplication.ScheduleEvent.DetailsClass.IImplementation.RecurrenceRule
            Get
                Return Me.RecurrenceRule
            End Get
            Set(value As String)
                Me.RecurrenceRule = value
            End Set
        End Property

        Private Property __StartTimeZone As String Implements Global.LightSwitchApplication.ScheduleEvent.DetailsClass.IImplementation.StartTimeZone
            Get
                Return Me.StartTimeZone
            End Get
            Set(value As String)
                Me.StartTimeZone = value
            End Set
        End Property

        Private Property __EndTimeZone As String Implements Global.LightSwitchApplication.ScheduleEvent.DetailsClass.IImplementation.EndTimeZone
            Get
                Return Me.EndTimeZone
            End Get
            Set(value As String)
                Me.EndTimeZone = value
            End Set
        End Property

        Private Property __EventItem As Global.Microsoft.LightSwitch.Internal.IEntityImplementation Implements Global.LightSwitchApplication.ScheduleEvent.DetailsClass.IImplementation.EventItem
            Get
                Return Me.EventItem
            End Get
            Set(value As Global.Microsoft.LightSwitch.Internal.IEntityImplementation)
                ' DirectCast throws InvalidCastException if the host passes an
                ' IEntityImplementation that is not Implementation.EventItem; Nothing passes
                ' through and clears the link.
                Me.EventItem = DirectCast(value, Global.LightSwitchApplication.Implementation.EventItem)
                ' The public EventItem setter only assigns the relationship reference and calls no
                ' notification of its own, so the host is told here directly.
                If __host IsNot Nothing Then
                    __host.RaisePropertyChanged("EventItem")
                End If
            End Set
        End Property

#Region "Internal Implementation"

        ''' <summary>
        ''' Called from the EventFK setter after that setter's own notifications, since a new key
        ''' value can mean a different related EventItem. Example: setting EventFK from 3 to 5 sends
        ''' the host EventFK through OnPropertyChanged, then EventItem from here.
        ''' </summary>
        Private Sub OnEventFKChanged()
            If __host IsNot Nothing Then
                __host.RaisePropertyChanged("EventItem")
            End If
        End Sub

        ''' <summary>
        ''' Returns whatever __initialize stored, or Nothing before that call.
        ''' </summary>
        Private ReadOnly Property IEntityImplementation_Host As Global.Microsoft.LightSwitch.Internal.IEntityImplementationHost Implements Global.Microsoft.LightSwitch.Internal.IEntityImplementation.Host
            Get
                Return __host
            End Get
        End Property

        ''' <summary>
        ''' Notifications reach the host only after this runs. Calling it again replaces the host,
        ''' and passing Nothing stops forwarding.
        ''' </summary>
        Private Sub __initialize(host As Global.Microsoft.LightSwitch.Internal.IEntityImplementationHost) Implements Global.Microsoft.LightSwitch.Internal.IEntityImplementation.Initialize
            __host = host
        End Sub

        ''' <summary>
        ''' ReportPropertyChanged in each setter raises this method. The base call first raises
        ''' PropertyChanged for ordinary subscribers, and the same property name then goes to the
        ''' host.
        ''' </summary>
        Protected Overrides Sub OnPropertyChanged(propertyName As String)
            MyBase.OnPropertyChanged(propertyName)
            If __host IsNot Nothing Then
                __host.RaisePropertyChanged(propertyName)
            End If
        End Sub

#End Region

#Region "Factory Method"

        '''<summary>
        '''Create a new ScheduleEvent object.
        '''</summary>
        Public Shared Function CreateScheduleEvent(id As Integer) As ScheduleEvent
            ' Only the key is set; every other property is nullable in the model, so a new event
            ' starts with all of them Nothing. Because _ID starts at 0, CreateScheduleEvent(0)
            ' reports no change for ID, while CreateScheduleEvent(7) reports one change, from 0 to
            ' 7.
            Dim newScheduleEvent As New ScheduleEvent()
            newScheduleEvent.ID = id
            Return newScheduleEvent
        End Function

#End Region

#Region "Primitive Properties"

        <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False),
         Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ID() As Integer
            Get
                Return _ID
            End Get
            Set(value As Integer)
                ' Only a real change is reported, so assigning the current key does nothing; the
                ' other setters in this class have no such check.
                If (_ID <> value) Then
                    ReportPropertyChanging("ID")
                    _ID = value
                    ReportPropertyChanged("ID")
                End If
            End Set
        End Property
        Private _ID As Integer

        <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
         Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property EventName() As String
            Get
                Return _EventName
            End Get
            Set(value As String)
                ' Reported on every assignment, even when the new name equals the old one, so both
                ' the object context and the host hear of it; the setters below behave the same
                ' way.
                ReportPropertyChanging("EventName")
                _EventName = value
                ReportPropertyChanged("EventName")
            End Set
        End Property
        Private _EventName As String

        '''<summary>The time and date the event should start.</summary>
        <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
         Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property StartTime() As Global.System.Nullable(Of Date)
            Get
                ' Nothing means no start is stored. No check here ties StartTime to EndTime or to
                ' AllDay, so each value is kept as given.
                Return _StartTime
            End Get
            Set(value As Global.System.Nullable(Of Date))
                ReportPropertyChanging("StartTime")
                _StartTime = value
                ReportPropertyChanged("StartTime")
            End Set
        End Property
        Private _StartTime As Global.System.Nullable(Of Date)

        '''<summary>The time and date the event should end.</summary>
        <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
         Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property EndTime() As Global.System.Nullable(Of Date)
            Get
                Return _EndTime
            End Get
            Set(value As Global.System.Nullable(Of Date))
                ReportPropertyChanging("EndTime")
                _EndTime = value
                ReportPropertyChanged("EndTime")
            End Set
        End Property
        Private _EndTime As Global.System.Nullable(Of Date)

        '''<summary>Will this event take place all day?</summary>
        <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
         Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property AllDay() As Global.System.Nullable(Of Boolean)
            Get
                ' Three states: True, False, or Nothing when never set, so readers must handle
                ' Nothing as well as False.
                Return _AllDay
            End Get
            Set(value As Global.System.Nullable(Of Boolean))
                ReportPropertyChanging("AllDay")
                _AllDay = value
                ReportPropertyChanged("AllDay")
            End Set
        End Property
        Private _AllDay As Global.System.Nullable(Of Boolean)

        '''<summary>True indicates this is a recurring event. </summary>
        <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
         Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property Recurrence() As Global.System.Nullable(Of Boolean)
            Get
                Return _Recurrence
            End Get
            Set(value As Global.System.Nullable(Of Boolean))
                ReportPropertyChanging("Recurrence")
                _Recurrence = value
                ReportPropertyChanged("Recurrence")
            End Set
        End Property
        Private _Recurrence As Global.System.Nullable(Of Boolean)

        ''' <summary>
        ''' Free text stored as given; nothing here parses it or checks it against Recurrence, so
        ''' the flag and the rule can be set independently.
        ''' </summary>
        <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
         Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property RecurrenceRule() As String
            Get
                Return _RecurrenceRule
            End Get
            Set(value As String)
                ReportPropertyChanging("RecurrenceRule")
                _RecurrenceRule = value
                ReportPropertyChanged("RecurrenceRule")
            End Set
        End Property
        Private _RecurrenceRule As String

        ''' <summary>The time zone the event should start in.</summary>
        <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
         Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property StartTimeZone() As String
            Get
                ' Time zone names are plain strings with no validation here, and StartTimeZone and
                ' EndTimeZone are stored separately.
                Return _StartTimeZone
            End Get
            Set(value As String)
                ReportPropertyChanging("StartTimeZone")
                _StartTimeZone = value
                ReportPropertyChanged("StartTimeZone")
            End Set
        End Property
        Private _StartTimeZone As String

        '''<summary>The time zone the event should end in.</summary>
        <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
         Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property EndTimeZone() As String
            Get
                Return _EndTimeZone
            End Get
            Set(value As String)
                ReportPropertyChanging("EndTimeZone")
                _EndTimeZone = value
                ReportPropertyChanged("EndTimeZone")
            End Set
        End Property
        Private _EndTimeZone As String

#End Region

#Region "Foreign Key Properties"

        ''' <summary>
        ''' Nullable key value whose changes are also reported as EventItem changes through
        ''' OnEventFKChanged; Nothing stores no key.
        ''' </summary>
        <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
         Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property EventFK() As Global.System.Nullable(Of Integer)
            Get
                Return _EventFK
            End Get
            Set(value As Global.System.Nullable(Of Integer))
                ReportPropertyChanging("EventFK")
                _EventFK = value
                ReportPropertyChanged("EventFK")
                ' Runs after ReportPropertyChanged, so the host hears EventFK before EventItem.
                OnEventFKChanged()
            End Set
        End Property
        Private _EventFK As Global.System.Nullable(Of Integer)

#End Region

#Region "Navigation Properties"

        ''' <summary>
        ''' XmlIgnore and SoapIgnore keep the XML and SOAP serializers from following the link.
        ''' DataMember keeps it in data contract serialization, where IsReference on the class deals
        ''' with entities reached more than once.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute(),
         Global.System.Xml.Serialization.SoapIgnoreAttribute(),
         Global.System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("LightSwitchApplication", "FK_ScheduleEvent_Events", "EventItem"),
         Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property EventItem() As Global.LightSwitchApplication.Implementation.EventItem
            Get
                ' The relationship name and role pair must match the attribute above and the
                ' model, and the same pair is repeated in the setter and in EventItemReference.
                ' Value is Nothing when no related entity is present or loaded.
                Return DirectCast(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Global.LightSwitchApplication.Implementation.EventItem)("LightSwitchApplication.FK_ScheduleEvent_Events", "EventItem").Value
            End Get
            Set(value As Global.LightSwitchApplication.Implementation.EventItem)
                ' Assigning Value on the reference sets the link in the relationship manager;
                ' assigning Nothing removes it.
                DirectCast(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Global.LightSwitchApplication.Implementation.EventItem)("LightSwitchApplication.FK_ScheduleEvent_Events", "EventItem").Value = value
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute(),
         Global.System.ComponentModel.Browsable(False)>
        Public Property EventItemReference() As Global.System.Data.Objects.DataClasses.EntityReference(Of Global.LightSwitchApplication.Implementation.EventItem)
            Get
                ' Returns the EntityReference itself, so callers can load the related EventItem or
                ' test IsLoaded instead of only reading its value.
                Return DirectCast(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Global.LightSwitchApplication.Implementation.EventItem)("LightSwitchApplication.FK_ScheduleEvent_Events", "EventItem")
            End Get
            Set(value As Global.System.Data.Objects.DataClasses.EntityReference(Of Global.LightSwitchApplication.Implementation.EventItem))
                ' Nothing is ignored and the existing reference stays. A non-null reference is
                ' installed with InitializeRelatedReference under the same name and role, which
                ' lets deserialization supply the reference object.
                If (value IsNot Nothing) Then
                    DirectCast(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Global.LightSwitchApplication.Implementation.EventItem)("LightSwitchApplication.FK_ScheduleEvent_Events", "EventItem", value)
                End If
            End Set
        End Property

#End Region

    End Class

End Namespace
