Namespace Implementation

    ''' <summary>
    ''' Tracked entity with the same scheduling fields as ScheduleEvent plus a Subject. It has no
    ''' foreign key or navigation property.
    ''' </summary>
    <Global.System.Serializable(),
     Global.System.Data.Objects.DataClasses.EdmEntityTypeAttribute(NamespaceName:="LightSwitchApplication", Name:="ScheduleEventTest"),
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0"),
     Global.System.Runtime.Serialization.DataContractAttribute(IsReference:=True),
     Global.System.Diagnostics.DebuggerNonUserCode()>
    Public Class ScheduleEventTest
        Inherits Global.System.Data.Objects.DataClasses.EntityObject

        Implements Global.LightSwitchApplication.ScheduleEventTest.DetailsClass.IImplementation

        ''' <summary>
        ''' Nothing until Initialize runs. Property changes are forwarded only after that.
        ''' </summary>
        Private __host As Global.Microsoft.LightSwitch.Internal.IEntityImplementationHost

        ''' <summary>
        ''' Leaves every field at its default: each Nullable and String property is Nothing, Id is 0
        ''' and no host is attached, so changes made now reach only the base class.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Each interface member below is a private pass-through to the public property of the same
        ''' name, so a write through the interface still runs the public setter and raises the same
        ''' notifications.
        ''' </summary>
        Private Property __StartTime As Global.System.Nullable(Of Date) Implements Global.LightSwitchApplication.ScheduleEventTest.DetailsClass.IImplementation.StartTime
            Get
                ' Reads the public property rather than the field, so this getter and the public
                ' one always agree.
                Return Me.StartTime
            End Get
            Set(value As Global.System.Nullable(Of Date))
                ' Goes through the public setter, so an interface write is reported to the change
                ' tracker and, once a host is attached, to the host.
                Me.StartTime = value
            End Set
        End Property

        Private Property __EndTime As Global.System.Nullable(Of Date) Implements Global.LightSwitchApplication.ScheduleEventTest.DetailsClass.IImplementation.EndTime
            Get
                Return Me.EndTime
            End Get
            Set(value As Global.System.Nullable(Of Date))
                ' EndTime and StartTime are separate writes, so nothing here keeps the end after
                ' the start.
                Me.EndTime = value
            End Set
        End Property

        Private Property __AllDay As Global.System.Nullable(Of Boolean) Implements Global.LightSwitchApplication.ScheduleEventTest.DetailsClass.IImplementation.AllDay
            Get
                Return Me.AllDay
            End Get
            Set(value As Global.System.Nullable(Of Boolean))
                ' Nothing passes through unchanged, so a caller can clear the flag back to its
                ' unset state.
                Me.AllDay = value
            End Set
        End Property

        Private Property __Recurrence As Global.System.Nullable(Of Boolean) Implements Global.LightSwitchApplication.ScheduleEventTest.DetailsClass.IImplementation.Recurrence
            Get
                Return Me.Recurrence
            End Get
            Set(value As Global.System.Nullable(Of Boolean))
                ' Writes only the flag and leaves RecurrenceRule as it was.
                Me.Recurrence = value
            End Set
        End Property

        Private Property __RecurrenceRule As String Implements Global.LightSwitchApplication.ScheduleEventTest.DetailsClass.IImplementation.RecurrenceRule
            Get
                Return Me.RecurrenceRule
            End Get
            Set(value As String)
                ' The rule string is not parsed or checked on this path either.
                Me.RecurrenceRule = value
            End Set
        End Property

        Private Property __StartTimeZone As String Implements Global.LightSwitchApplication.ScheduleEventTest.DetailsClass.IImplementation.StartTimeZone
            Get
                Return Me.StartTimeZone
            End Get
            Set(value As String)
                ' A null or empty zone is stored as given.
                Me.StartTimeZone = value
            End Set
        End Property

        Private Property __EndTimeZone As String Implements Global.LightSwitchApplication.ScheduleEventTest.DetailsClass.IImplementation.EndTimeZone
            Get
                Return Me.EndTimeZone
            End Get
            Set(value As String)
                ' EndTimeZone can differ from StartTimeZone, because each is written on its own.
                Me.EndTimeZone = value
            End Set
        End Property

        ''' <summary>
        ''' Read-only through the interface, so the key changes only through Id or
        ''' CreateScheduleEventTest. The member is spelled Id rather than ID, and the Implements
        ''' clause must use that spelling.
        ''' </summary>
        Private ReadOnly Property __Id As Integer Implements Global.LightSwitchApplication.ScheduleEventTest.DetailsClass.IImplementation.Id
            Get
                ' Returns the current key: 0 on a new instance until Id is set to another value.
                Return Me.Id
            End Get
        End Property

        Private Property __Subject As String Implements Global.LightSwitchApplication.ScheduleEventTest.DetailsClass.IImplementation.Subject
            Get
                Return Me.Subject
            End Get
            Set(value As String)
                ' Subject exists only on this type and is forwarded like the scheduling fields.
                Me.Subject = value
            End Set
        End Property

#Region "Internal Implementation"

        ''' <summary>
        ''' Returns Nothing until Initialize has attached a host.
        ''' </summary>
        Private ReadOnly Property IEntityImplementation_Host As Global.Microsoft.LightSwitch.Internal.IEntityImplementationHost Implements Global.Microsoft.LightSwitch.Internal.IEntityImplementation.Host
            Get
                Return __host
            End Get
        End Property

        ''' <summary>
        ''' Attaches the host that receives forwarded property changes.
        ''' </summary>
        Private Sub __initialize(host As Global.Microsoft.LightSwitch.Internal.IEntityImplementationHost) Implements Global.Microsoft.LightSwitch.Internal.IEntityImplementation.Initialize
            ' A later call replaces the host, and passing Nothing stops forwarding because
            ' OnPropertyChanged checks for Nothing.
            __host = host
        End Sub

        ''' <summary>
        ''' Receives the notifications raised by ReportPropertyChanged in the setters below, so the
        ''' name passed on to the host is the string literal used in that setter.
        ''' </summary>
        Protected Overrides Sub OnPropertyChanged(propertyName As String)
            ' The base runs first, so Entity Framework subscribers hear of a change before the
            ' host. With no foreign key here, the host receives only each property's own name.
            MyBase.OnPropertyChanged(propertyName)
            ' Changes made before Initialize, such as the key set by CreateScheduleEventTest,
            ' reach the base class but are never replayed to a host attached later.
            If __host IsNot Nothing Then
                __host.RaisePropertyChanged(propertyName)
            End If
        End Sub

#End Region

#Region "Factory Method"

        '''<summary>
        '''Create a new ScheduleEventTest object.
        '''</summary>
        Public Shared Function CreateScheduleEventTest(id As Integer) As ScheduleEventTest
            ' Sets only the key. Every other column is nullable, so this alone makes a complete
            ' entity.
            Dim newScheduleEventTest As New ScheduleEventTest()
            ' For id 0 the Id setter finds the field already 0 and raises no notifications, while
            ' for id 7 it reports Id as changing and then changed.
            newScheduleEventTest.Id = id
            ' No host is attached yet, so the caller still has to pass the entity to whatever
            ' calls Initialize.
            Return newScheduleEventTest
        End Function

#End Region

#Region "Primitive Properties"

        ''' <summary>
        ''' Marks a nullable, non-key column, and DataMember puts it into the serialized form of the
        ''' DataContract type.
        ''' </summary>
        <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
         Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property StartTime() As Global.System.Nullable(Of Date)
            Get
                ' Returns the raw field, with no conversion between time zones.
                Return _StartTime
            End Get
            Set(value As Global.System.Nullable(Of Date))
                ' Reported even when the value is unchanged. Start and end are stored
                ' independently, and either may be Nothing.
                ReportPropertyChanging("StartTime")
                ' The field is written between the two reports, so the change tracker is told
                ' before the old value is overwritten and again after the new one is in place.
                _StartTime = value
                ' The literal must match the property name, since it is the name the host
                ' receives.
                ReportPropertyChanged("StartTime")
            End Set
        End Property
        ''' <summary>
        ''' Backing field, which only the StartTime setter writes.
        ''' </summary>
        Private _StartTime As Global.System.Nullable(Of Date)

        <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
         Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property EndTime() As Global.System.Nullable(Of Date)
            Get
                Return _EndTime
            End Get
            Set(value As Global.System.Nullable(Of Date))
                ' Unlike Id, this setter has no equality check, so setting the same date twice
                ' reports two changes.
                ReportPropertyChanging("EndTime")
                _EndTime = value
                ReportPropertyChanged("EndTime")
            End Set
        End Property
        ''' <summary>
        ''' Backing field for EndTime.
        ''' </summary>
        Private _EndTime As Global.System.Nullable(Of Date)

        <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
         Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property AllDay() As Global.System.Nullable(Of Boolean)
            Get
                Return _AllDay
            End Get
            Set(value As Global.System.Nullable(Of Boolean))
                ' Nullable, so Nothing is a state distinct from False.
                ReportPropertyChanging("AllDay")
                ' Stored as given, without regard to StartTime or EndTime.
                _AllDay = value
                ReportPropertyChanged("AllDay")
            End Set
        End Property
        ''' <summary>
        ''' Backing field for AllDay, Nothing on a new instance.
        ''' </summary>
        Private _AllDay As Global.System.Nullable(Of Boolean)

        <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
         Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property Recurrence() As Global.System.Nullable(Of Boolean)
            Get
                Return _Recurrence
            End Get
            Set(value As Global.System.Nullable(Of Boolean))
                ' Always reported, even when the flag is unchanged.
                ReportPropertyChanging("Recurrence")
                _Recurrence = value
                ReportPropertyChanged("Recurrence")
            End Set
        End Property
        ''' <summary>
        ''' Backing field for Recurrence.
        ''' </summary>
        Private _Recurrence As Global.System.Nullable(Of Boolean)

        <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
         Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property RecurrenceRule() As String
            Get
                Return _RecurrenceRule
            End Get
            Set(value As String)
                ' Kept as an unparsed string, independent of the Recurrence flag.
                ReportPropertyChanging("RecurrenceRule")
                ' A rule can be stored while Recurrence is False or Nothing, and the other way
                ' round.
                _RecurrenceRule = value
                ReportPropertyChanged("RecurrenceRule")
            End Set
        End Property
        ''' <summary>
        ''' Backing field for RecurrenceRule.
        ''' </summary>
        Private _RecurrenceRule As String

        <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
         Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property StartTimeZone() As String
            Get
                Return _StartTimeZone
            End Get
            Set(value As String)
                ' Free-form time zone string, not validated here.
                ReportPropertyChanging("StartTimeZone")
                ' Stored without trimming or any check that the zone exists.
                _StartTimeZone = value
                ReportPropertyChanged("StartTimeZone")
            End Set
        End Property
        ''' <summary>
        ''' Backing field for StartTimeZone.
        ''' </summary>
        Private _StartTimeZone As String

        <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
         Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property EndTimeZone() As String
            Get
                Return _EndTimeZone
            End Get
            Set(value As String)
                ' Same changing, write, changed order as the other scalar setters.
                ReportPropertyChanging("EndTimeZone")
                _EndTimeZone = value
                ReportPropertyChanged("EndTimeZone")
            End Set
        End Property
        ''' <summary>
        ''' Backing field for EndTimeZone.
        ''' </summary>
        Private _EndTimeZone As String

        ''' <summary>
        ''' The only key member and the only one marked non-nullable, which is why it is an Integer
        ''' and not a Nullable.
        ''' </summary>
        <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False),
         Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property Id() As Integer
            Get
                ' Returns 0 until a value is assigned, because Integer fields start at 0.
                Return _Id
            End Get
            Set(value As Integer)
                ' Only a differing value is reported, so reassigning the current key raises no
                ' notifications.
                If (_Id <> value) Then
                    ReportPropertyChanging("Id")
                    ' The field is written only inside the check, so an unequal value is always
                    ' bracketed by both reports.
                    _Id = value
                    ReportPropertyChanged("Id")
                End If
            End Set
        End Property
        ''' <summary>
        ''' Backing field for the key, written only through the Id setter.
        ''' </summary>
        Private _Id As Integer

        <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
         Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property Subject() As String
            Get
                ' Returns Nothing on a new instance until Subject is assigned.
                Return _Subject
            End Get
            Set(value As String)
                ' Nullable, and reported on every assignment, including one that repeats the
                ' current value.
                ReportPropertyChanging("Subject")
                ' Stored as given, with no length or content check in this class.
                _Subject = value
                ReportPropertyChanged("Subject")
            End Set
        End Property
        ''' <summary>
        ''' Backing field for Subject.
        ''' </summary>
        Private _Subject As String

#End Region

    End Class

End Namespace
