Option Strict Off
Option Explicit On

#Region "CatagoryImplementation (partial class)"

Namespace Implementation

    <Global.System.Runtime.Serialization.DataContractAttribute(IsReference:=true), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Serializable, _
     Global.System.Data.Objects.DataClasses.EdmEntityTypeAttribute(NamespaceName:="LightSwitchApplication", Name:="Catagory")> _
    Public Class Catagory
        Inherits Global.System.Data.Objects.DataClasses.EntityObject
        Implements LightSwitchApplication.Catagory.DetailsClass.IImplementation

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
        End Sub

#Region "Factory Method"

        '''<summary>
        ''' Create a new Catagory object.
        '''</summary>
        '''<param name="id">Initial value of the ID property.</param>
        '''<param name="catagoryName">Initial value of the CatagoryName property.</param>
        Public Shared Function CreateCatagory(id As Integer, catagoryName As String) As Catagory
            Dim newCatagory = New Catagory()
            newCatagory.ID = id
            newCatagory.CatagoryName = catagoryName
            Return newCatagory
        End Function

#End Region

#Region "Simple Properties"

        <Global.System.Runtime.Serialization.DataMemberAttribute(), _
         Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False)> _
        Public Property ID As Integer
            Get
                Return _ID
            End Get
            Set(value As Integer)
                If Not _ID = value Then
                    ReportPropertyChanging("ID")
                    _ID = value
                    ReportPropertyChanged("ID")
                End If
            End Set
        End Property
        Private _ID As Integer

        <Global.System.Runtime.Serialization.DataMemberAttribute(), _
         Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)> _
        Public Property CatagoryName As String
            Get
                Return _CatagoryName
            End Get
            Set(value As String)
                ReportPropertyChanging("CatagoryName")
                _CatagoryName = value
                ReportPropertyChanged("CatagoryName")
            End Set
        End Property
        Private _CatagoryName As String

#End Region

#Region "Navigation Properties"

        <Global.System.Runtime.Serialization.DataMemberAttribute(), _
         Global.System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("LightSwitchApplication", "FK_Events_Catagory", "EventItem"), _
         Global.System.Xml.Serialization.XmlIgnoreAttribute(), _
         Global.System.Xml.Serialization.SoapIgnoreAttribute()> _
        Public Property EventItems As Global.System.Data.Objects.DataClasses.EntityCollection(Of EventItem)
            Get
                Return DirectCast(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of EventItem)("LightSwitchApplication.FK_Events_Catagory", "EventItem")
            End Get
            Set(value As Global.System.Data.Objects.DataClasses.EntityCollection(Of EventItem))
                If value IsNot Nothing Then
                    DirectCast(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of EventItem)("LightSwitchApplication.FK_Events_Catagory", "EventItem", value)
                End If
            End Set
        End Property

#End Region

#Region "Detail Interface"

        Private ReadOnly Property LightSwitchApplication_Catagory_DetailsClass_IImplementation_ID As Integer Implements LightSwitchApplication.Catagory.DetailsClass.IImplementation.ID
            Get
                Return ID
            End Get
        End Property
        Private Property LightSwitchApplication_Catagory_DetailsClass_IImplementation_CatagoryName As String Implements LightSwitchApplication.Catagory.DetailsClass.IImplementation.CatagoryName
            Get
                Return CatagoryName
            End Get
            Set(value As String)
                CatagoryName = value
            End Set
        End Property
        Private ReadOnly Property LightSwitchApplication_Catagory_DetailsClass_IImplementation_EventItems As System.Collections.IEnumerable Implements LightSwitchApplication.Catagory.DetailsClass.IImplementation.EventItems
            Get
                Return EventItems
            End Get
        End Property

#End Region

#Region "Initialization"

        Private __host As Microsoft.LightSwitch.Internal.IEntityImplementationHost
        Private ReadOnly Property Microsoft_LightSwitch_Internal_IEntityImplementation_Host As Microsoft.LightSwitch.Internal.IEntityImplementationHost Implements Microsoft.LightSwitch.Internal.IEntityImplementation.Host
            Get
                Return __host
            End Get
        End Property
        Private Sub Microsoft_LightSwitch_Internal_IEntityImplementation_Initialize(host As Microsoft.LightSwitch.Internal.IEntityImplementationHost) Implements Microsoft.LightSwitch.Internal.IEntityImplementation.Initialize
            __host = host
        End Sub

#End Region

        Protected Overrides Sub OnPropertyChanged(propertyName As String)
            MyBase.OnPropertyChanged(propertyName)
            If __host IsNot Nothing Then
                __host.RaisePropertyChanged(propertyName)
            End If
        End Sub

    End Class

End Namespace

#End Region

#Region "DeptImplementation (partial class)"

Namespace Implementation

    <Global.System.Runtime.Serialization.DataContractAttribute(IsReference:=true), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Serializable, _
     Global.System.Data.Objects.DataClasses.EdmEntityTypeAttribute(NamespaceName:="LightSwitchApplication", Name:="Dept")> _
    Public Class Dept
        Inherits Global.System.Data.Objects.DataClasses.EntityObject
        Implements LightSwitchApplication.Dept.DetailsClass.IImplementation

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
        End Sub

#Region "Factory Method"

        '''<summary>
        ''' Create a new Dept object.
        '''</summary>
        '''<param name="id">Initial value of the ID property.</param>
        '''<param name="departmentName">Initial value of the DepartmentName property.</param>
        Public Shared Function CreateDept(id As Integer, departmentName As String) As Dept
            Dim newDept = New Dept()
            newDept.ID = id
            newDept.DepartmentName = departmentName
            Return newDept
        End Function

#End Region

#Region "Simple Properties"

        <Global.System.Runtime.Serialization.DataMemberAttribute(), _
         Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False)> _
        Public Property ID As Integer
            Get
                Return _ID
            End Get
            Set(value As Integer)
                If Not _ID = value Then
                    ReportPropertyChanging("ID")
                    _ID = value
                    ReportPropertyChanged("ID")
                End If
            End Set
        End Property
        Private _ID As Integer

        <Global.System.Runtime.Serialization.DataMemberAttribute(), _
         Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)> _
        Public Property DepartmentName As String
            Get
                Return _DepartmentName
            End Get
            Set(value As String)
                ReportPropertyChanging("DepartmentName")
                _DepartmentName = value
                ReportPropertyChanged("DepartmentName")
            End Set
        End Property
        Private _DepartmentName As String

#End Region

#Region "Navigation Properties"

        <Global.System.Runtime.Serialization.DataMemberAttribute(), _
         Global.System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("LightSwitchApplication", "FK_Events_Depts", "EventItem"), _
         Global.System.Xml.Serialization.XmlIgnoreAttribute(), _
         Global.System.Xml.Serialization.SoapIgnoreAttribute()> _
        Public Property EventItems As Global.System.Data.Objects.DataClasses.EntityCollection(Of EventItem)
            Get
                Return DirectCast(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of EventItem)("LightSwitchApplication.FK_Events_Depts", "EventItem")
            End Get
            Set(value As Global.System.Data.Objects.DataClasses.EntityCollection(Of EventItem))
                If value IsNot Nothing Then
                    DirectCast(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of EventItem)("LightSwitchApplication.FK_Events_Depts", "EventItem", value)
                End If
            End Set
        End Property

#End Region

#Region "Detail Interface"

        Private ReadOnly Property LightSwitchApplication_Dept_DetailsClass_IImplementation_ID As Integer Implements LightSwitchApplication.Dept.DetailsClass.IImplementation.ID
            Get
                Return ID
            End Get
        End Property
        Private Property LightSwitchApplication_Dept_DetailsClass_IImplementation_DepartmentName As String Implements LightSwitchApplication.Dept.DetailsClass.IImplementation.DepartmentName
            Get
                Return DepartmentName
            End Get
            Set(value As String)
                DepartmentName = value
            End Set
        End Property
        Private ReadOnly Property LightSwitchApplication_Dept_DetailsClass_IImplementation_EventItems As System.Collections.IEnumerable Implements LightSwitchApplication.Dept.DetailsClass.IImplementation.EventItems
            Get
                Return EventItems
            End Get
        End Property

#End Region

#Region "Initialization"

        Private __host As Microsoft.LightSwitch.Internal.IEntityImplementationHost
        Private ReadOnly Property Microsoft_LightSwitch_Internal_IEntityImplementation_Host As Microsoft.LightSwitch.Internal.IEntityImplementationHost Implements Microsoft.LightSwitch.Internal.IEntityImplementation.Host
            Get
                Return __host
            End Get
        End Property
        Private Sub Microsoft_LightSwitch_Internal_IEntityImplementation_Initialize(host As Microsoft.LightSwitch.Internal.IEntityImplementationHost) Implements Microsoft.LightSwitch.Internal.IEntityImplementation.Initialize
            __host = host
        End Sub

#End Region

        Protected Overrides Sub OnPropertyChanged(propertyName As String)
            MyBase.OnPropertyChanged(propertyName)
            If __host IsNot Nothing Then
                __host.RaisePropertyChanged(propertyName)
            End If
        End Sub

    End Class

End Namespace

#End Region

#Region "EventItemImplementation (partial class)"

Namespace Implementation

    <Global.System.Runtime.Serialization.DataContractAttribute(IsReference:=true), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Serializable, _
     Global.System.Data.Objects.DataClasses.EdmEntityTypeAttribute(NamespaceName:="LightSwitchApplication", Name:="EventItem")> _
    Public Class EventItem
        Inherits Global.System.Data.Objects.DataClasses.EntityObject
        Implements LightSwitchApplication.EventItem.DetailsClass.IImplementation

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
        End Sub

#Region "Factory Method"

        '''<summary>
        ''' Create a new EventItem object.
        '''</summary>
        '''<param name="id">Initial value of the ID property.</param>
        '''<param name="eventDate">Initial value of the EventDate property.</param>
        '''<param name="catagoryFK">Initial value of the CatagoryFK property.</param>
        '''<param name="departmentFK">Initial value of the DepartmentFK property.</param>
        '''<param name="siteFK">Initial value of the SiteFK property.</param>
        Public Shared Function CreateEventItem(id As Integer, eventDate As Date, catagoryFK As Integer, departmentFK As Integer, siteFK As Integer) As EventItem
            Dim newEventItem = New EventItem()
            newEventItem.ID = id
            newEventItem.EventDate = eventDate
            newEventItem.CatagoryFK = catagoryFK
            newEventItem.DepartmentFK = departmentFK
            newEventItem.SiteFK = siteFK
            Return newEventItem
        End Function

#End Region

#Region "Simple Properties"

        <Global.System.Runtime.Serialization.DataMemberAttribute(), _
         Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False)> _
        Public Property ID As Integer
            Get
                Return _ID
            End Get
            Set(value As Integer)
                If Not _ID = value Then
                    ReportPropertyChanging("ID")
                    _ID = value
                    ReportPropertyChanged("ID")
                End If
            End Set
        End Property
        Private _ID As Integer

        <Global.System.Runtime.Serialization.DataMemberAttribute(), _
         Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
        Public Property EventName As String
            Get
                Return _EventName
            End Get
            Set(value As String)
                ReportPropertyChanging("EventName")
                _EventName = value
                ReportPropertyChanged("EventName")
            End Set
        End Property
        Private _EventName As String

        <Global.System.Runtime.Serialization.DataMemberAttribute(), _
         Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)> _
        Public Property EventDate As Date
            Get
                Return _EventDate
            End Get
            Set(value As Date)
                ReportPropertyChanging("EventDate")
                _EventDate = value
                ReportPropertyChanged("EventDate")
            End Set
        End Property
        Private _EventDate As Date

        <Global.System.Runtime.Serialization.DataMemberAttribute(), _
         Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
        Public Property QtyResidentLeaders As Global.System.Nullable(Of Integer)
            Get
                Return _QtyResidentLeaders
            End Get
            Set(value As Global.System.Nullable(Of Integer))
                ReportPropertyChanging("QtyResidentLeaders")
                _QtyResidentLeaders = value
                ReportPropertyChanged("QtyResidentLeaders")
            End Set
        End Property
        Private _QtyResidentLeaders As Global.System.Nullable(Of Integer)

        <Global.System.Runtime.Serialization.DataMemberAttribute(), _
         Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
        Public Property QtyTenants As Global.System.Nullable(Of Integer)
            Get
                Return _QtyTenants
            End Get
            Set(value As Global.System.Nullable(Of Integer))
                ReportPropertyChanging("QtyTenants")
                _QtyTenants = value
                ReportPropertyChanged("QtyTenants")
            End Set
        End Property
        Private _QtyTenants As Global.System.Nullable(Of Integer)

        <Global.System.Runtime.Serialization.DataMemberAttribute(), _
         Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
        Public Property QtyVolunteers As Global.System.Nullable(Of Integer)
            Get
                Return _QtyVolunteers
            End Get
            Set(value As Global.System.Nullable(Of Integer))
                ReportPropertyChanging("QtyVolunteers")
                _QtyVolunteers = value
                ReportPropertyChanged("QtyVolunteers")
            End Set
        End Property
        Private _QtyVolunteers As Global.System.Nullable(Of Integer)

        <Global.System.Runtime.Serialization.DataMemberAttribute(), _
         Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
        Public Property QtyVolunteerHrs As String
            Get
                Return _QtyVolunteerHrs
            End Get
            Set(value As String)
                ReportPropertyChanging("QtyVolunteerHrs")
                _QtyVolunteerHrs = value
                ReportPropertyChanged("QtyVolunteerHrs")
            End Set
        End Property
        Private _QtyVolunteerHrs As String

        <Global.System.Runtime.Serialization.DataMemberAttribute(), _
         Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
        Public Property Notes As String
            Get
                Return _Notes
            End Get
            Set(value As String)
                ReportPropertyChanging("Notes")
                _Notes = value
                ReportPropertyChanged("Notes")
            End Set
        End Property
        Private _Notes As String

        <Global.System.Runtime.Serialization.DataMemberAttribute(), _
         Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
        Public Property fUser As String
            Get
                Return _fUser
            End Get
            Set(value As String)
                ReportPropertyChanging("fUser")
                _fUser = value
                ReportPropertyChanged("fUser")
            End Set
        End Property
        Private _fUser As String

        <Global.System.Runtime.Serialization.DataMemberAttribute(), _
         Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
        Public Property QtyBoardMembers As Global.System.Nullable(Of Integer)
            Get
                Return _QtyBoardMembers
            End Get
            Set(value As Global.System.Nullable(Of Integer))
                ReportPropertyChanging("QtyBoardMembers")
                _QtyBoardMembers = value
                ReportPropertyChanged("QtyBoardMembers")
            End Set
        End Property
        Private _QtyBoardMembers As Global.System.Nullable(Of Integer)

        <Global.System.Runtime.Serialization.DataMemberAttribute(), _
         Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
        Public Property QTYBoardMemberHrs As String
            Get
                Return _QTYBoardMemberHrs
            End Get
            Set(value As String)
                ReportPropertyChanging("QTYBoardMemberHrs")
                _QTYBoardMemberHrs = value
                ReportPropertyChanged("QTYBoardMemberHrs")
            End Set
        End Property
        Private _QTYBoardMemberHrs As String

        <Global.System.Runtime.Serialization.DataMemberAttribute(), _
         Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
        Public Property QtyStaff As Global.System.Nullable(Of Integer)
            Get
                Return _QtyStaff
            End Get
            Set(value As Global.System.Nullable(Of Integer))
                ReportPropertyChanging("QtyStaff")
                _QtyStaff = value
                ReportPropertyChanged("QtyStaff")
            End Set
        End Property
        Private _QtyStaff As Global.System.Nullable(Of Integer)

        <Global.System.Runtime.Serialization.DataMemberAttribute(), _
         Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
        Public Property QTYStaffHrs As String
            Get
                Return _QTYStaffHrs
            End Get
            Set(value As String)
                ReportPropertyChanging("QTYStaffHrs")
                _QTYStaffHrs = value
                ReportPropertyChanged("QTYStaffHrs")
            End Set
        End Property
        Private _QTYStaffHrs As String

        <Global.System.Runtime.Serialization.DataMemberAttribute(), _
         Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
        Public Property QtyCommPresenter As Global.System.Nullable(Of Integer)
            Get
                Return _QtyCommPresenter
            End Get
            Set(value As Global.System.Nullable(Of Integer))
                ReportPropertyChanging("QtyCommPresenter")
                _QtyCommPresenter = value
                ReportPropertyChanged("QtyCommPresenter")
            End Set
        End Property
        Private _QtyCommPresenter As Global.System.Nullable(Of Integer)

        <Global.System.Runtime.Serialization.DataMemberAttribute(), _
         Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
        Public Property QtyCommPresenterHrs As String
            Get
                Return _QtyCommPresenterHrs
            End Get
            Set(value As String)
                ReportPropertyChanging("QtyCommPresenterHrs")
                _QtyCommPresenterHrs = value
                ReportPropertyChanged("QtyCommPresenterHrs")
            End Set
        End Property
        Private _QtyCommPresenterHrs As String

        <Global.System.Runtime.Serialization.DataMemberAttribute(), _
         Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
        Public Property DateTimeCreated As Global.System.Nullable(Of Date)
            Get
                Return _DateTimeCreated
            End Get
            Set(value As Global.System.Nullable(Of Date))
                ReportPropertyChanging("DateTimeCreated")
                _DateTimeCreated = value
                ReportPropertyChanged("DateTimeCreated")
            End Set
        End Property
        Private _DateTimeCreated As Global.System.Nullable(Of Date)

        <Global.System.Runtime.Serialization.DataMemberAttribute(), _
         Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
        Public Property QtyResidentLeadersHrs As String
            Get
                Return _QtyResidentLeadersHrs
            End Get
            Set(value As String)
                ReportPropertyChanging("QtyResidentLeadersHrs")
                _QtyResidentLeadersHrs = value
                ReportPropertyChanged("QtyResidentLeadersHrs")
            End Set
        End Property
        Private _QtyResidentLeadersHrs As String

        <Global.System.Runtime.Serialization.DataMemberAttribute(), _
         Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
        Public Property QtyNonTenants As Global.System.Nullable(Of Integer)
            Get
                Return _QtyNonTenants
            End Get
            Set(value As Global.System.Nullable(Of Integer))
                ReportPropertyChanging("QtyNonTenants")
                _QtyNonTenants = value
                ReportPropertyChanged("QtyNonTenants")
            End Set
        End Property
        Private _QtyNonTenants As Global.System.Nullable(Of Integer)

        <Global.System.Runtime.Serialization.DataMemberAttribute(), _
         Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)> _
        Public Property CatagoryFK As Integer
            Get
                Return _CatagoryFK
            End Get
            Set(value As Integer)
                ReportPropertyChanging("CatagoryFK")
                _CatagoryFK = value
                ReportPropertyChanged("CatagoryFK")
                OnCatagoryFKChanged()
            End Set
        End Property
        Private _CatagoryFK As Integer
        Private Sub OnCatagoryFKChanged()
            If __host IsNot Nothing Then
                __host.RaisePropertyChanged("Catagory")
            End If
        End Sub

        <Global.System.Runtime.Serialization.DataMemberAttribute(), _
         Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)> _
        Public Property DepartmentFK As Integer
            Get
                Return _DepartmentFK
            End Get
            Set(value As Integer)
                ReportPropertyChanging("DepartmentFK")
                _DepartmentFK = value
                ReportPropertyChanged("DepartmentFK")
                OnDepartmentFKChanged()
            End Set
        End Property
        Private _DepartmentFK As Integer
        Private Sub OnDepartmentFKChanged()
            If __host IsNot Nothing Then
                __host.RaisePropertyChanged("Dept")
            End If
        End Sub

        <Global.System.Runtime.Serialization.DataMemberAttribute(), _
         Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)> _
        Public Property SiteFK As Integer
            Get
                Return _SiteFK
            End Get
            Set(value As Integer)
                ReportPropertyChanging("SiteFK")
                _SiteFK = value
                ReportPropertyChanged("SiteFK")
                OnSiteFKChanged()
            End Set
        End Property
        Private _SiteFK As Integer
        Private Sub OnSiteFKChanged()
            If __host IsNot Nothing Then
                __host.RaisePropertyChanged("Site")
            End If
        End Sub

#End Region

#Region "Navigation Properties"

        <Global.System.Runtime.Serialization.DataMemberAttribute(), _
         Global.System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("LightSwitchApplication", "FK_Events_Catagory", "Catagory"), _
         Global.System.Xml.Serialization.XmlIgnoreAttribute(), _
         Global.System.Xml.Serialization.SoapIgnoreAttribute()> _
        Public Property Catagory As Catagory
            Get
                Return DirectCast(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Catagory)("LightSwitchApplication.FK_Events_Catagory", "Catagory").Value
            End Get
            Set(value As Catagory)
                DirectCast(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Catagory)("LightSwitchApplication.FK_Events_Catagory", "Catagory").Value = value
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute(), _
         Global.System.ComponentModel.BrowsableAttribute(False)> _
        Public Property CatagoryReference As Global.System.Data.Objects.DataClasses.EntityReference(Of Catagory)
            Get
                Return DirectCast(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Catagory)("LightSwitchApplication.FK_Events_Catagory", "Catagory")
            End Get
            Set(value As Global.System.Data.Objects.DataClasses.EntityReference(Of Catagory))
                If value IsNot Nothing Then
                    DirectCast(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Catagory)("LightSwitchApplication.FK_Events_Catagory", "Catagory", value)
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute(), _
         Global.System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("LightSwitchApplication", "FK_Events_Depts", "Dept"), _
         Global.System.Xml.Serialization.XmlIgnoreAttribute(), _
         Global.System.Xml.Serialization.SoapIgnoreAttribute()> _
        Public Property Dept As Dept
            Get
                Return DirectCast(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Dept)("LightSwitchApplication.FK_Events_Depts", "Dept").Value
            End Get
            Set(value As Dept)
                DirectCast(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Dept)("LightSwitchApplication.FK_Events_Depts", "Dept").Value = value
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute(), _
         Global.System.ComponentModel.BrowsableAttribute(False)> _
        Public Property DeptReference As Global.System.Data.Objects.DataClasses.EntityReference(Of Dept)
            Get
                Return DirectCast(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Dept)("LightSwitchApplication.FK_Events_Depts", "Dept")
            End Get
            Set(value As Global.System.Data.Objects.DataClasses.EntityReference(Of Dept))
                If value IsNot Nothing Then
                    DirectCast(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Dept)("LightSwitchApplication.FK_Events_Depts", "Dept", value)
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute(), _
         Global.System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("LightSwitchApplication", "FK_Events_Sites", "Site"), _
         Global.System.Xml.Serialization.XmlIgnoreAttribute(), _
         Global.System.Xml.Serialization.SoapIgnoreAttribute()> _
        Public Property Site As Site
            Get
                Return DirectCast(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Site)("LightSwitchApplication.FK_Events_Sites", "Site").Value
            End Get
            Set(value As Site)
                DirectCast(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Site)("LightSwitchApplication.FK_Events_Sites", "Site").Value = value
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute(), _
         Global.System.ComponentModel.BrowsableAttribute(False)> _
        Public Property SiteReference As Global.System.Data.Objects.DataClasses.EntityReference(Of Site)
            Get
                Return DirectCast(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Site)("LightSwitchApplication.FK_Events_Sites", "Site")
            End Get
            Set(value As Global.System.Data.Objects.DataClasses.EntityReference(Of Site))
                If value IsNot Nothing Then
                    DirectCast(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Site)("LightSwitchApplication.FK_Events_Sites", "Site", value)
                End If
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute(), _
         Global.System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("LightSwitchApplication", "FK_ScheduleEvent_Events", "ScheduleEvent"), _
         Global.System.Xml.Serialization.XmlIgnoreAttribute(), _
         Global.System.Xml.Serialization.SoapIgnoreAttribute()> _
        Public Property ScheduleEvents As Global.System.Data.Objects.DataClasses.EntityCollection(Of ScheduleEvent)
            Get
                Return DirectCast(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of ScheduleEvent)("LightSwitchApplication.FK_ScheduleEvent_Events", "ScheduleEvent")
            End Get
            Set(value As Global.System.Data.Objects.DataClasses.EntityCollection(Of ScheduleEvent))
                If value IsNot Nothing Then
                    DirectCast(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of ScheduleEvent)("LightSwitchApplication.FK_ScheduleEvent_Events", "ScheduleEvent", value)
                End If
            End Set
        End Property

#End Region

#Region "Detail Interface"

        Private ReadOnly Property LightSwitchApplication_EventItem_DetailsClass_IImplementation_ID As Integer Implements LightSwitchApplication.EventItem.DetailsClass.IImplementation.ID
            Get
                Return ID
            End Get
        End Property
        Private Property LightSwitchApplication_EventItem_DetailsClass_IImplementation_EventName As String Implements LightSwitchApplication.EventItem.DetailsClass.IImplementation.EventName
            Get
                Return EventName
            End Get
            Set(value As String)
                EventName = value
            End Set
        End Property
        Private Property LightSwitchApplication_EventItem_DetailsClass_IImplementation_EventDate As Date Implements LightSwitchApplication.EventItem.DetailsClass.IImplementation.EventDate
            Get
                Return EventDate
            End Get
            Set(value As Date)
                EventDate = value
            End Set
        End Property
        Private Property LightSwitchApplication_EventItem_DetailsClass_IImplementation_QtyResidentLeaders As System.Nullable(Of Integer) Implements LightSwitchApplication.EventItem.DetailsClass.IImplementation.QtyResidentLeaders
            Get
                Return QtyResidentLeaders
            End Get
            Set(value As System.Nullable(Of Integer))
                QtyResidentLeaders = value
            End Set
        End Property
        Private Property LightSwitchApplication_EventItem_DetailsClass_IImplementation_QtyTenants As System.Nullable(Of Integer) Implements LightSwitchApplication.EventItem.DetailsClass.IImplementation.QtyTenants
            Get
                Return QtyTenants
            End Get
            Set(value As System.Nullable(Of Integer))
                QtyTenants = value
            End Set
        End Property
        Private Property LightSwitchApplication_EventItem_DetailsClass_IImplementation_QtyVolunteers As System.Nullable(Of Integer) Implements LightSwitchApplication.EventItem.DetailsClass.IImplementation.QtyVolunteers
            Get
                Return QtyVolunteers
            End Get
            Set(value As System.Nullable(Of Integer))
                QtyVolunteers = value
            End Set
        End Property
        Private Property LightSwitchApplication_EventItem_DetailsClass_IImplementation_QtyVolunteerHrs As String Implements LightSwitchApplication.EventItem.DetailsClass.IImplementation.QtyVolunteerHrs
            Get
                Return QtyVolunteerHrs
            End Get
            Set(value As String)
                QtyVolunteerHrs = value
            End Set
        End Property
        Private Property LightSwitchApplication_EventItem_DetailsClass_IImplementation_Notes As String Implements LightSwitchApplication.EventItem.DetailsClass.IImplementation.Notes
            Get
                Return Notes
            End Get
            Set(value As String)
                Notes = value
            End Set
        End Property
        Private Property LightSwitchApplication_EventItem_DetailsClass_IImplementation_fUser As String Implements LightSwitchApplication.EventItem.DetailsClass.IImplementation.fUser
            Get
                Return fUser
            End Get
            Set(value As String)
                fUser = value
            End Set
        End Property
        Private Property LightSwitchApplication_EventItem_DetailsClass_IImplementation_QtyBoardMembers As System.Nullable(Of Integer) Implements LightSwitchApplication.EventItem.DetailsClass.IImplementation.QtyBoardMembers
            Get
                Return QtyBoardMembers
            End Get
            Set(value As System.Nullable(Of Integer))
                QtyBoardMembers = value
            End Set
        End Property
        Private Property LightSwitchApplication_EventItem_DetailsClass_IImplementation_QTYBoardMemberHrs As String Implements LightSwitchApplication.EventItem.DetailsClass.IImplementation.QTYBoardMemberHrs
            Get
                Return QTYBoardMemberHrs
            End Get
            Set(value As String)
                QTYBoardMemberHrs = value
            End Set
        End Property
        Private Property LightSwitchApplication_EventItem_DetailsClass_IImplementation_QtyStaff As System.Nullable(Of Integer) Implements LightSwitchApplication.EventItem.DetailsClass.IImplementation.QtyStaff
            Get
                Return QtyStaff
            End Get
            Set(value As System.Nullable(Of Integer))
                QtyStaff = value
            End Set
        End Property
        Private Property LightSwitchApplication_EventItem_DetailsClass_IImplementation_QTYStaffHrs As String Implements LightSwitchApplication.EventItem.DetailsClass.IImplementation.QTYStaffHrs
            Get
                Return QTYStaffHrs
            End Get
            Set(value As String)
                QTYStaffHrs = value
            End Set
        End Property
        Private Property LightSwitchApplication_EventItem_DetailsClass_IImplementation_QtyCommPresenter As System.Nullable(Of Integer) Implements LightSwitchApplication.EventItem.DetailsClass.IImplementation.QtyCommPresenter
            Get
                Return QtyCommPresenter
            End Get
            Set(value As System.Nullable(Of Integer))
                QtyCommPresenter = value
            End Set
        End Property
        Private Property LightSwitchApplication_EventItem_DetailsClass_IImplementation_QtyCommPresenterHrs As String Implements LightSwitchApplication.EventItem.DetailsClass.IImplementation.QtyCommPresenterHrs
            Get
                Return QtyCommPresenterHrs
            End Get
            Set(value As String)
                QtyCommPresenterHrs = value
            End Set
        End Property
        Private Property LightSwitchApplication_EventItem_DetailsClass_IImplementation_DateTimeCreated As System.Nullable(Of Date) Implements LightSwitchApplication.EventItem.DetailsClass.IImplementation.DateTimeCreated
            Get
                Return DateTimeCreated
            End Get
            Set(value As System.Nullable(Of Date))
                DateTimeCreated = value
            End Set
        End Property
        Private Property LightSwitchApplication_EventItem_DetailsClass_IImplementation_QtyResidentLeadersHrs As String Implements LightSwitchApplication.EventItem.DetailsClass.IImplementation.QtyResidentLeadersHrs
            Get
                Return QtyResidentLeadersHrs
            End Get
            Set(value As String)
                QtyResidentLeadersHrs = value
            End Set
        End Property
        Private Property LightSwitchApplication_EventItem_DetailsClass_IImplementation_QtyNonTenants As System.Nullable(Of Integer) Implements LightSwitchApplication.EventItem.DetailsClass.IImplementation.QtyNonTenants
            Get
                Return QtyNonTenants
            End Get
            Set(value As System.Nullable(Of Integer))
                QtyNonTenants = value
            End Set
        End Property
        Private Property LightSwitchApplication_EventItem_DetailsClass_IImplementation_Catagory As Microsoft.LightSwitch.Internal.IEntityImplementation Implements LightSwitchApplication.EventItem.DetailsClass.IImplementation.Catagory
            Get
                Return Catagory
            End Get
            Set(value As Microsoft.LightSwitch.Internal.IEntityImplementation)
                Catagory = CType(value, Catagory)
                If __host IsNot Nothing Then
                    __host.RaisePropertyChanged("Catagory")
                End If
            End Set
        End Property
        Private Property LightSwitchApplication_EventItem_DetailsClass_IImplementation_Dept As Microsoft.LightSwitch.Internal.IEntityImplementation Implements LightSwitchApplication.EventItem.DetailsClass.IImplementation.Dept
            Get
                Return Dept
            End Get
            Set(value As Microsoft.LightSwitch.Internal.IEntityImplementation)
                Dept = CType(value, Dept)
                If __host IsNot Nothing Then
                    __host.RaisePropertyChanged("Dept")
                End If
            End Set
        End Property
        Private Property LightSwitchApplication_EventItem_DetailsClass_IImplementation_Site As Microsoft.LightSwitch.Internal.IEntityImplementation Implements LightSwitchApplication.EventItem.DetailsClass.IImplementation.Site
            Get
                Return Site
            End Get
            Set(value As Microsoft.LightSwitch.Internal.IEntityImplementation)
                Site = CType(value, Site)
                If __host IsNot Nothing Then
                    __host.RaisePropertyChanged("Site")
                End If
            End Set
        End Property
        Private ReadOnly Property LightSwitchApplication_EventItem_DetailsClass_IImplementation_ScheduleEvents As System.Collections.IEnumerable Implements LightSwitchApplication.EventItem.DetailsClass.IImplementation.ScheduleEvents
            Get
                Return ScheduleEvents
            End Get
        End Property

#End Region

#Region "Initialization"

        Private __host As Microsoft.LightSwitch.Internal.IEntityImplementationHost
        Private ReadOnly Property Microsoft_LightSwitch_Internal_IEntityImplementation_Host As Microsoft.LightSwitch.Internal.IEntityImplementationHost Implements Microsoft.LightSwitch.Internal.IEntityImplementation.Host
            Get
                Return __host
            End Get
        End Property
        Private Sub Microsoft_LightSwitch_Internal_IEntityImplementation_Initialize(host As Microsoft.LightSwitch.Internal.IEntityImplementationHost) Implements Microsoft.LightSwitch.Internal.IEntityImplementation.Initialize
            __host = host
        End Sub

#End Region

        Protected Overrides Sub OnPropertyChanged(propertyName As String)
            MyBase.OnPropertyChanged(propertyName)
            If __host IsNot Nothing Then
                __host.RaisePropertyChanged(propertyName)
            End If
        End Sub

    End Class

End Namespace

#End Region
