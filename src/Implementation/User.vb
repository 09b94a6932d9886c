' Holds one user as an Entity Framework entity with an integer key and required UserName and
' PermLevel strings. Setters report each change to the object context, and OnPropertyChanged
' passes it on to the LightSwitch host once Initialize has stored one. The
' DetailsClass.IImplementation members forward host reads and writes to the public properties, so
' both routes share the same fields and notifications.
Namespace Implementation

    <Global.System.Serializable(),
     Global.System.Data.Objects.DataClasses.EdmEntityTypeAttribute(NamespaceName:="LightSwitchApplication", Name:="User"),
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0"),
     Global.System.Runtime.Serialization.DataContractAttribute(IsReference:=True),
     Global.System.Diagnostics.DebuggerNonUserCode()>
    Public Class User
        Inherits Global.System.Data.Objects.DataClasses.EntityObject

        Implements Global.LightSwitchApplication.User.DetailsClass.IImplementation

        ''' <summary>
        ''' Nothing until Initialize runs; each forwarding call checks it first.
        ''' </summary>
        Private __host As Global.Microsoft.LightSwitch.Internal.IEntityImplementationHost

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Unlike Site and ScheduleEvent, this member lets the host write the key too. The write
        ''' goes through the ID setter, which reports only when the value differs.
        ''' </summary>
        Private Property __ID As Integer Implements Global.LightSwitchApplication.User.DetailsClass.IImplementation.ID
            Get
                Return Me.ID
            End Get
            Set(value As Integer)
                Me.ID = value
            End Set
        End Property

        Private Property __UserName As String Implements Global.LightSwitchApplication.User.DetailsClass.IImplementation.UserName
            Get
                Return Me.UserName
            End Get
            Set(value As String)
                Me.UserName = value
            End Set
        End Property

        ''' <summary>
        ''' Free text passed through unchanged; nothing in this class limits its values.
        ''' </summary>
        Private Property __PermLevel As String Implements Global.LightSwitchApplication.User.DetailsClass.IImplementation.PermLevel
            Get
                Return Me.PermLevel
            End Get
            Set(value As String)
                Me.PermLevel = value
            End Set
        End Property

#Region "Internal Implementation"

        Private ReadOnly Property IEntityImplementation_Host As Global.Microsoft.LightSwitch.Internal.IEntityImplementationHost Implements Global.Microsoft.LightSwitch.Internal.IEntityImplementation.Host
            Get
                Return __host
            End Get
        End Property

        ''' <summary>
        ''' Host notifications flow only after this runs; calling it again replaces the host, and
        ''' Nothing stops forwarding.
        ''' </summary>
        Private Sub __initialize(host As Global.Microsoft.LightSwitch.Internal.IEntityImplementationHost) Implements Global.Microsoft.LightSwitch.Internal.IEntityImplementation.Initialize
            __host = host
        End Sub

        ''' <summary>
        ''' ReportPropertyChanged in each setter raises this. The base raises PropertyChanged first,
        ''' then the same name is passed to the host.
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
        '''Create a new User object.
        '''</summary>
        Public Shared Function CreateUser(id As Integer, userName As String, permLevel As String) As User
            ' All three values are stored as given. With _ID starting at 0, CreateUser(0, name,
            ' level) raises no ID notification, while both strings are always reported, because
            ' their setters have no equality check.
            Dim newUser As New User()
            newUser.ID = id
            newUser.UserName = userName
            newUser.PermLevel = permLevel
            Return newUser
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
                ' Assigning the current key is a no-op; only a real change is reported.
                If (_ID <> value) Then
                    ReportPropertyChanging("ID")
                    _ID = value
                    ReportPropertyChanged("ID")
                End If
            End Set
        End Property
        Private _ID As Integer

        <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False),
         Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property UserName() As String
            Get
                Return _UserName
            End Get
            Set(value As String)
                ' Reported on every assignment, even when the value is unchanged; PermLevel below
                ' behaves the same way.
                ReportPropertyChanging("UserName")
                _UserName = value
                ReportPropertyChanged("UserName")
            End Set
        End Property
        Private _UserName As String

        <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False),
         Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property PermLevel() As String
            Get
                Return _PermLevel
            End Get
            Set(value As String)
                ReportPropertyChanging("PermLevel")
                _PermLevel = value
                ReportPropertyChanged("PermLevel")
            End Set
        End Property
        Private _PermLevel As String

#End Region

    End Class

End Namespace
