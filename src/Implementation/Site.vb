' Holds one site as an Entity Framework entity with an integer key, a required name and a
' collection of related EventItem entities. The relationship manager keeps that collection under
' FK_Events_Sites. Setters report each change to the object context, and OnPropertyChanged passes
' it on to the LightSwitch host once Initialize has stored one. Through
' DetailsClass.IImplementation the host reads and writes the name and reads the key and the
' collection, all forwarded to the public members.
Namespace Implementation

    <Global.System.Serializable(),
     Global.System.Data.Objects.DataClasses.EdmEntityTypeAttribute(NamespaceName:="LightSwitchApplication", Name:="Site"),
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0"),
     Global.System.Runtime.Serialization.DataContractAttribute(IsReference:=True),
     Global.System.Diagnostics.DebuggerNonUserCode()>
    Public Class Site
        Inherits Global.System.Data.Objects.DataClasses.EntityObject

        Implements Global.LightSwitchApplication.Site.DetailsClass.IImplementation

        ''' <summary>
        ''' Nothing until Initialize runs; each forwarding call checks it first.
        ''' </summary>
        Private __host As Global.Microsoft.LightSwitch.Internal.IEntityImplementationHost

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' The host gets no setter for the key.
        ''' </summary>
        Private ReadOnly Property __ID As Integer Implements Global.LightSwitchApplication.Site.DetailsClass.IImplementation.ID
            Get
                Return Me.ID
            End Get
        End Property

        Private Property __SiteName As String Implements Global.LightSwitchApplication.Site.DetailsClass.IImplementation.SiteName
            Get
                Return Me.SiteName
            End Get
            Set(value As String)
                Me.SiteName = value
            End Set
        End Property

        ''' <summary>
        ''' The typed EntityCollection is handed out as plain IEnumerable, so through this member
        ''' the host can enumerate the related events but has no add or remove.
        ''' </summary>
        Private ReadOnly Property __EventItems As Global.System.Collections.IEnumerable Implements Global.LightSwitchApplication.Site.DetailsClass.IImplementation.EventItems
            Get
                Return Me.EventItems
            End Get
        End Property

#Region "Internal Implementation"

        Private ReadOnly Property IEntityImplementation_Host As Global.Microsoft.LightSwitch.Internal.IEntityImplementationHost Implements Global.Microsoft.LightSwitch.Internal.IEntityImplementation.Host
            Get
                Return __host
            End Get
        End Property

        Private Sub __initialize(host As Global.Microsoft.LightSwitch.Internal.IEntityImplementationHost) Implements Global.Microsoft.LightSwitch.Internal.IEntityImplementation.Initialize
            __host = host
        End Sub

        ''' <summary>
        ''' The base call raises PropertyChanged for ordinary subscribers first, then the same name
        ''' goes to the host if one is set.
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
        '''Create a new Site object.
        '''</summary>
        Public Shared Function CreateSite(id As Integer, siteName As String) As Site
            ' Both values are stored as given. SiteName is marked IsNullable:=False in the model,
            ' which is why the factory asks for it along with the key.
            Dim newSite As New Site()
            newSite.ID = id
            newSite.SiteName = siteName
            Return newSite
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
                ' Reports only real changes: CreateSite(0, name) raises nothing for ID, since _ID
                ' already starts at 0.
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
        Public Property SiteName() As String
            Get
                Return _SiteName
            End Get
            Set(value As String)
                ' Reported on every assignment, whether or not the value differs.
                ReportPropertyChanging("SiteName")
                _SiteName = value
                ReportPropertyChanged("SiteName")
            End Set
        End Property
        Private _SiteName As String

#End Region

#Region "Navigation Properties"

        ''' <summary>
        ''' XmlIgnore and SoapIgnore keep XML and SOAP serialization from walking into the related
        ''' events, while DataMember keeps the collection in data contract serialization.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute(),
         Global.System.Xml.Serialization.SoapIgnoreAttribute(),
         Global.System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("LightSwitchApplication", "FK_Events_Sites", "EventItem"),
         Global.System.Runtime.Serialization.DataMemberAttribute()>
        Public Property EventItems() As Global.System.Data.Objects.DataClasses.EntityCollection(Of Global.LightSwitchApplication.Implementation.EventItem)
            Get
                ' The relationship name and role must match the attribute above and the model; the
                ' collection comes from the relationship manager rather than a field of this
                ' class.
                Return DirectCast(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Global.LightSwitchApplication.Implementation.EventItem)("LightSwitchApplication.FK_Events_Sites", "EventItem")
            End Get
            Set(value As Global.System.Data.Objects.DataClasses.EntityCollection(Of Global.LightSwitchApplication.Implementation.EventItem))
                ' Nothing is ignored. Otherwise the given collection is installed through
                ' InitializeRelatedCollection under the same name and role, which lets
                ' deserialization supply it.
                If (value IsNot Nothing) Then
                    DirectCast(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Global.LightSwitchApplication.Implementation.EventItem)("LightSwitchApplication.FK_Events_Sites", "EventItem", value)
                End If
            End Set
        End Property

#End Region

    End Class

End Namespace
