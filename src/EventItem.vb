' Represents one event record as a LightSwitch entity: a name and date, head counts for several
' groups with their hours held as text, notes, a creation time, links to a Catagory, a Dept and a
' Site, and a collection of ScheduleEvent rows. Every public property on EventItem forwards to
' EntityDetails.GetValue or SetValue, keyed by a shared Entry object declared in
' PropertySetProperties. Each Entry bundles shared callbacks: a stub that hands the framework the
' matching per-instance Data field in DetailsClass, read-only and validation hooks, and getters
' and setters that read or write the implementation entity described by IImplementation. Those
' Entry objects must exist before any instance is used, which the DetailsClass shared constructor
' arranges by reading PropertySetProperties.ID. Reference and collection properties use their own
' Entry kinds, which convert between raw IEntityImplementation values and typed entities.
Imports Microsoft.LightSwitch
Imports Microsoft.LightSwitch.Details.Framework
Imports Microsoft.LightSwitch.Details.Framework.Base
Imports Microsoft.LightSwitch.Framework
Imports Microsoft.LightSwitch.Framework.Base
Imports Microsoft.LightSwitch.Internal

''' <summary>
''' EventItem declares no fields of its own: every value lives in the Data fields of its
''' DetailsClass and is reached through EntityDetails, so this class is only a typed front over that
''' storage.
''' </summary>
Public NotInheritable Class EventItem
    Inherits EntityObject(Of EventItem, EventItem.DetailsClass)

    ''' <summary>
    ''' Chains to the entity-set constructor with Nothing, so an instance made this way starts with
    ''' no entity set passed in; Initialize still runs through that chained call.
    ''' </summary>
    Public Sub New()
        Me.New(Nothing)
    End Sub

    ''' <summary>
    ''' The base constructor must run first so the entity set is recorded, and
    ''' EntityDetails.Initialize must follow before any property is touched, because every accessor
    ''' below reads or writes through the details object for Me.
    ''' </summary>
    Public Sub New(entitySet As EntitySet(Of EventItem))
        MyBase.New(entitySet)
        EntityDetails(Of EventItem, EventItem.DetailsClass).Initialize(Me)
    End Sub

    ''' <summary>
    ''' Returns the process-wide current application from the LightSwitchApplication namespace,
    ''' typed for this program's DataWorkspace; the result does not depend on this entity's own
    ''' state.
    ''' </summary>
    Private ReadOnly Property Application As IApplication(Of DataWorkspace)
        Get
            Return Global.LightSwitchApplication.Application.Current
        End Get
    End Property

    ''' <summary>
    ''' Walks from this entity's entity set to that set's data service and then to the service's
    ''' workspace, and DirectCasts the result, so a workspace of any other type throws
    ''' InvalidCastException rather than returning Nothing.
    ''' </summary>
    Private ReadOnly Property DataWorkspace As DataWorkspace
        Get
            Return DirectCast(Me.Details.EntitySet.Details.DataService.Details.DataWorkspace, DataWorkspace)
        End Get
    End Property

    ''' <summary>
    ''' Has no setter here, and the ID Entry passes Nothing in its set-implementation slot, so the
    ''' value is only ever read from the implementation entity.
    ''' </summary>
    Public ReadOnly Property ID As Integer
        Get
            Return EntityDetails(Of EventItem, DetailsClass).GetValue(Of Integer)(Me, DetailsClass.PropertySetProperties.ID)
        End Get
    End Property

    ''' <summary>
    ''' Passes the string straight through; _EventName_Validate adds no results, so Nothing or an
    ''' empty string is accepted by this class.
    ''' </summary>
    Public Property EventName As String
        Get
            Return EntityDetails(Of EventItem, DetailsClass).GetValue(Of String)(Me, DetailsClass.PropertySetProperties.EventName)
        End Get
        Set(value As String)
            EntityDetails(Of EventItem, DetailsClass).SetValue(Of String)(Me, DetailsClass.PropertySetProperties.EventName, value)
        End Set
    End Property

    ''' <summary>
    ''' Unlike the counts, this is a non-nullable DateTime, so it always carries some value; on
    ''' write the implementation entity receives the result of TruncateDate rather than the assigned
    ''' value itself.
    ''' </summary>
    Public Property EventDate As DateTime
        Get
            Return EntityDetails(Of EventItem, DetailsClass).GetValue(Of DateTime)(Me, DetailsClass.PropertySetProperties.EventDate)
        End Get
        Set(value As DateTime)
            EntityDetails(Of EventItem, DetailsClass).SetValue(Of DateTime)(Me, DetailsClass.PropertySetProperties.EventDate, value)
        End Set
    End Property

    ''' <summary>
    ''' Counts are Integer? so Nothing means no figure was entered, which is distinct from 0;
    ''' nothing in this class rejects negative numbers.
    ''' </summary>
    Public Property QtyResidentLeaders As Integer?
        Get
            Return EntityDetails(Of EventItem, DetailsClass).GetValue(Of Integer?)(Me, DetailsClass.PropertySetProperties.QtyResidentLeaders)
        End Get
        Set(value As Integer?)
            EntityDetails(Of EventItem, DetailsClass).SetValue(Of Integer?)(Me, DetailsClass.PropertySetProperties.QtyResidentLeaders, value)
        End Set
    End Property

    ''' <summary>
    ''' Same nullable-count pattern as QtyResidentLeaders; a Nothing value is forwarded unchanged to
    ''' the implementation entity by _QtyTenants_SetImplementationValue.
    ''' </summary>
    Public Property QtyTenants As Integer?
        Get
            Return EntityDetails(Of EventItem, DetailsClass).GetValue(Of Integer?)(Me, DetailsClass.PropertySetProperties.QtyTenants)
        End Get
        Set(value As Integer?)
            EntityDetails(Of EventItem, DetailsClass).SetValue(Of Integer?)(Me, DetailsClass.PropertySetProperties.QtyTenants, value)
        End Set
    End Property

    ''' <summary>
    ''' Pairs with QtyVolunteerHrs below, but the two are stored independently and nothing here
    ''' checks that one is set when the other is.
    ''' </summary>
    Public Property QtyVolunteers As Integer?
        Get
            Return EntityDetails(Of EventItem, DetailsClass).GetValue(Of Integer?)(Me, DetailsClass.PropertySetProperties.QtyVolunteers)
        End Get
        Set(value As Integer?)
            EntityDetails(Of EventItem, DetailsClass).SetValue(Of Integer?)(Me, DetailsClass.PropertySetProperties.QtyVolunteers, value)
        End Set
    End Property

    ''' <summary>
    ''' Hours are held as String, not as a number, so any text is accepted, for example "2.5", "two"
    ''' or ""; totalling hours across events needs parsing and a rule for values that fail to parse.
    ''' </summary>
    Public Property QtyVolunteerHrs As String
        Get
            Return EntityDetails(Of EventItem, DetailsClass).GetValue(Of String)(Me, DetailsClass.PropertySetProperties.QtyVolunteerHrs)
        End Get
        Set(value As String)
            EntityDetails(Of EventItem, DetailsClass).SetValue(Of String)(Me, DetailsClass.PropertySetProperties.QtyVolunteerHrs, value)
        End Set
    End Property

    ''' <summary>
    ''' Free-form text with no length or content check in this class.
    ''' </summary>
    Public Property Notes As String
        Get
            Return EntityDetails(Of EventItem, DetailsClass).GetValue(Of String)(Me, DetailsClass.PropertySetProperties.Notes)
        End Get
        Set(value As String)
            EntityDetails(Of EventItem, DetailsClass).SetValue(Of String)(Me, DetailsClass.PropertySetProperties.Notes, value)
        End Set
    End Property

    ''' <summary>
    ''' A plain string with no read-only rule and no validation; whatever is assigned is stored as
    ''' given.
    ''' </summary>
    Public Property fUser As String
        Get
            Return EntityDetails(Of EventItem, DetailsClass).GetValue(Of String)(Me, DetailsClass.PropertySetProperties.fUser)
        End Get
        Set(value As String)
            EntityDetails(Of EventItem, DetailsClass).SetValue(Of String)(Me, DetailsClass.PropertySetProperties.fUser, value)
        End Set
    End Property

    ''' <summary>
    ''' Another nullable count; its matching hours field is QTYBoardMemberHrs, whose name uses
    ''' different capitalization.
    ''' </summary>
    Public Property QtyBoardMembers As Integer?
        Get
            Return EntityDetails(Of EventItem, DetailsClass).GetValue(Of Integer?)(Me, DetailsClass.PropertySetProperties.QtyBoardMembers)
        End Get
        Set(value As Integer?)
            EntityDetails(Of EventItem, DetailsClass).SetValue(Of Integer?)(Me, DetailsClass.PropertySetProperties.QtyBoardMembers, value)
        End Set
    End Property

    ''' <summary>
    ''' The upper-case prefix is carried through the Entry name string, the Data field, the
    ''' callbacks and the IImplementation member, so renaming it means renaming all of those
    ''' together.
    ''' </summary>
    Public Property QTYBoardMemberHrs As String
        Get
            Return EntityDetails(Of EventItem, DetailsClass).GetValue(Of String)(Me, DetailsClass.PropertySetProperties.QTYBoardMemberHrs)
        End Get
        Set(value As String)
            EntityDetails(Of EventItem, DetailsClass).SetValue(Of String)(Me, DetailsClass.PropertySetProperties.QTYBoardMemberHrs, value)
        End Set
    End Property

    ''' <summary>
    ''' Nullable count paired with QTYStaffHrs; the pair follows the same independent-storage rule
    ''' as the volunteer fields.
    ''' </summary>
    Public Property QtyStaff As Integer?
        Get
            Return EntityDetails(Of EventItem, DetailsClass).GetValue(Of Integer?)(Me, DetailsClass.PropertySetProperties.QtyStaff)
        End Get
        Set(value As Integer?)
            EntityDetails(Of EventItem, DetailsClass).SetValue(Of Integer?)(Me, DetailsClass.PropertySetProperties.QtyStaff, value)
        End Set
    End Property

    ''' <summary>
    ''' Text hours for staff, stored without parsing, so the same conversion concern as
    ''' QtyVolunteerHrs applies to any sum over it.
    ''' </summary>
    Public Property QTYStaffHrs As String
        Get
            Return EntityDetails(Of EventItem, DetailsClass).GetValue(Of String)(Me, DetailsClass.PropertySetProperties.QTYStaffHrs)
        End Get
        Set(value As String)
            EntityDetails(Of EventItem, DetailsClass).SetValue(Of String)(Me, DetailsClass.PropertySetProperties.QTYStaffHrs, value)
        End Set
    End Property

    ''' <summary>
    ''' Nullable count paired with QtyCommPresenterHrs.
    ''' </summary>
    Public Property QtyCommPresenter As Integer?
        Get
            Return EntityDetails(Of EventItem, DetailsClass).GetValue(Of Integer?)(Me, DetailsClass.PropertySetProperties.QtyCommPresenter)
        End Get
        Set(value As Integer?)
            EntityDetails(Of EventItem, DetailsClass).SetValue(Of Integer?)(Me, DetailsClass.PropertySetProperties.QtyCommPresenter, value)
        End Set
    End Property

    ''' <summary>
    ''' Text hours for QtyCommPresenter; no format rule is enforced here.
    ''' </summary>
    Public Property QtyCommPresenterHrs As String
        Get
            Return EntityDetails(Of EventItem, DetailsClass).GetValue(Of String)(Me, DetailsClass.PropertySetProperties.QtyCommPresenterHrs)
        End Get
        Set(value As String)
            EntityDetails(Of EventItem, DetailsClass).SetValue(Of String)(Me, DetailsClass.PropertySetProperties.QtyCommPresenterHrs, value)
        End Set
    End Property

    ''' <summary>
    ''' Nullable, writable like any other field since _DateTimeCreated_ComputeIsReadOnly returns
    ''' False; on write it passes through ClearDateTimeKind before reaching the implementation, and
    ''' the empty Created hook assigns no starting value.
    ''' </summary>
    Public Property DateTimeCreated As DateTime?
        Get
            Return EntityDetails(Of EventItem, DetailsClass).GetValue(Of DateTime?)(Me, DetailsClass.PropertySetProperties.DateTimeCreated)
        End Get
        Set(value As DateTime?)
            EntityDetails(Of EventItem, DetailsClass).SetValue(Of DateTime?)(Me, DetailsClass.PropertySetProperties.DateTimeCreated, value)
        End Set
    End Property

    ''' <summary>
    ''' Text hours paired with the QtyResidentLeaders count near the top of the class.
    ''' </summary>
    Public Property QtyResidentLeadersHrs As String
        Get
            Return EntityDetails(Of EventItem, DetailsClass).GetValue(Of String)(Me, DetailsClass.PropertySetProperties.QtyResidentLeadersHrs)
        End Get
        Set(value As String)
            EntityDetails(Of EventItem, DetailsClass).SetValue(Of String)(Me, DetailsClass.PropertySetProperties.QtyResidentLeadersHrs, value)
        End Set
    End Property

    ''' <summary>
    ''' Nullable count with no matching hours field.
    ''' </summary>
    Public Property QtyNonTenants As Integer?
        Get
            Return EntityDetails(Of EventItem, DetailsClass).GetValue(Of Integer?)(Me, DetailsClass.PropertySetProperties.QtyNonTenants)
        End Get
        Set(value As Integer?)
            EntityDetails(Of EventItem, DetailsClass).SetValue(Of Integer?)(Me, DetailsClass.PropertySetProperties.QtyNonTenants, value)
        End Set
    End Property

    ''' <summary>
    ''' A link to one Catagory entity; the typed entity is converted to and from an
    ''' IEntityImplementation on the storage side by the _Catagory callbacks in
    ''' PropertySetProperties.
    ''' </summary>
    Public Property Catagory As Catagory
        Get
            Return EntityDetails(Of EventItem, DetailsClass).GetValue(Of Catagory)(Me, DetailsClass.PropertySetProperties.Catagory)
        End Get
        Set(value As Catagory)
            EntityDetails(Of EventItem, DetailsClass).SetValue(Of Catagory)(Me, DetailsClass.PropertySetProperties.Catagory, value)
        End Set
    End Property

    ''' <summary>
    ''' Link to one Dept, following the same reference pattern as Catagory, with its own Data field
    ''' and callbacks.
    ''' </summary>
    Public Property Dept As Dept
        Get
            Return EntityDetails(Of EventItem, DetailsClass).GetValue(Of Dept)(Me, DetailsClass.PropertySetProperties.Dept)
        End Get
        Set(value As Dept)
            EntityDetails(Of EventItem, DetailsClass).SetValue(Of Dept)(Me, DetailsClass.PropertySetProperties.Dept, value)
        End Set
    End Property

    ''' <summary>
    ''' Link to one Site, handled exactly like Catagory and Dept.
    ''' </summary>
    Public Property Site As Site
        Get
            Return EntityDetails(Of EventItem, DetailsClass).GetValue(Of Site)(Me, DetailsClass.PropertySetProperties.Site)
        End Get
        Set(value As Site)
            EntityDetails(Of EventItem, DetailsClass).SetValue(Of Site)(Me, DetailsClass.PropertySetProperties.Site, value)
        End Set
    End Property

    ''' <summary>
    ''' The type argument to GetValue is the element type, ScheduleEvent, while the result is the
    ''' whole EntityCollection; there is no setter, so callers change membership through the
    ''' collection itself rather than replacing it.
    ''' </summary>
    Public ReadOnly Property ScheduleEvents As EntityCollection(Of ScheduleEvent)
        Get
            Return EntityDetails(Of EventItem, DetailsClass).GetValue(Of ScheduleEvent)(Me, DetailsClass.PropertySetProperties.ScheduleEvents)
        End Get
    End Property

    ''' <summary>
    ''' Uses the same ScheduleEvents Entry as the property above but calls GetQuery, giving a
    ''' queryable that callers can filter or sort instead of the loaded collection.
    ''' </summary>
    Public ReadOnly Property ScheduleEventsQuery As IDataServiceQueryable(Of ScheduleEvent)
        Get
            Return EntityDetails(Of EventItem, DetailsClass).GetQuery(Of ScheduleEvent)(Me, DetailsClass.PropertySetProperties.ScheduleEvents)
        End Get
    End Property

    ''' <summary>
    ''' Holds the per-instance storage for one EventItem plus the shared registrations; the base
    ''' type's generic arguments bind together the entity, this details class, the implementation
    ''' interface, the typed property set and the command and method sets.
    ''' </summary>
    Public NotInheritable Class DetailsClass
        Inherits EntityDetails(Of EventItem, EventItem.DetailsClass, EventItem.DetailsClass.IImplementation, EventItem.DetailsClass.PropertySet, EntityCommandSet(Of EventItem, EventItem.DetailsClass), EntityMethodSet(Of EventItem, EventItem.DetailsClass))

        ''' <summary>
        ''' Set once in the shared constructor and never reassigned; it carries the three
        ''' entity-level callbacks for creation, post-creation and save-with-errors.
        ''' </summary>
        Private Shared ReadOnly __EventItemEntry As EntityDetails(Of EventItem, DetailsClass).Entry
        ''' <summary>
        ''' One Data field per property; the kind of each field (storage, reference or collection)
        ''' must match the kind of its Entry, and each is reached only by passing it through the
        ''' matching Stub method.
        ''' </summary>
        Private _ID As EntityStorageProperty(Of EventItem, DetailsClass, Integer).Data
        Private _EventName As EntityStorageProperty(Of EventItem, DetailsClass, String).Data
        Private _EventDate As EntityStorageProperty(Of EventItem, DetailsClass, DateTime).Data
        Private _QtyResidentLeaders As EntityStorageProperty(Of EventItem, DetailsClass, Integer?).Data
        Private _QtyTenants As EntityStorageProperty(Of EventItem, DetailsClass, Integer?).Data
        Private _QtyVolunteers As EntityStorageProperty(Of EventItem, DetailsClass, Integer?).Data
        Private _QtyVolunteerHrs As EntityStorageProperty(Of EventItem, DetailsClass, String).Data
        Private _Notes As EntityStorageProperty(Of EventItem, DetailsClass, String).Data
        Private _fUser As EntityStorageProperty(Of EventItem, DetailsClass, String).Data
        Private _QtyBoardMembers As EntityStorageProperty(Of EventItem, DetailsClass, Integer?).Data
        Private _QTYBoardMemberHrs As EntityStorageProperty(Of EventItem, DetailsClass, String).Data
        Private _QtyStaff As EntityStorageProperty(Of EventItem, DetailsClass, Integer?).Data
        Private _QTYStaffHrs As EntityStorageProperty(Of EventItem, DetailsClass, String).Data
        Private _QtyCommPresenter As EntityStorageProperty(Of EventItem, DetailsClass, Integer?).Data
        Private _QtyCommPresenterHrs As EntityStorageProperty(Of EventItem, DetailsClass, String).Data
        Private _DateTimeCreated As EntityStorageProperty(Of EventItem, DetailsClass, DateTime?).Data
        Private _QtyResidentLeadersHrs As EntityStorageProperty(Of EventItem, DetailsClass, String).Data
        Private _QtyNonTenants As EntityStorageProperty(Of EventItem, DetailsClass, Integer?).Data
        ''' <summary>
        ''' Reference-kind storage for the three single-entity links; the set and refresh callbacks
        ''' pass these fields to the base helpers together with their Entry.
        ''' </summary>
        Private _Catagory As EntityReferenceProperty(Of EventItem, DetailsClass, Catagory).Data
        Private _Dept As EntityReferenceProperty(Of EventItem, DetailsClass, Dept).Data
        Private _Site As EntityReferenceProperty(Of EventItem, DetailsClass, Site).Data
        ''' <summary>
        ''' The only collection-kind field; it is paired with the ScheduleEvents Entry and its
        ''' GetReferencedEntities callback.
        ''' </summary>
        Private _ScheduleEvents As EntityCollectionProperty(Of EventItem, DetailsClass, ScheduleEvent).Data

        ''' <summary>
        ''' Runs once, before DetailsClass is first used, so the entity-level entry exists before
        ''' any instance is created through it.
        ''' </summary>
        Shared Sub New()
            __EventItemEntry = New EntityDetails(Of EventItem, DetailsClass).Entry(AddressOf __EventItem_CreateNew, AddressOf __EventItem_Created, AddressOf __EventItem_AllowSaveWithErrors)
            ' Reading PropertySetProperties.ID forces that class's shared fields, initialized in
            ' textual order, to be built here, so every property Entry exists before the first
            ' EventItem is initialized.
            Dim idEntry As EntityStorageProperty(Of EventItem, DetailsClass, Integer).Entry = PropertySetProperties.ID
        End Sub

        ''' <summary>
        ''' The factory used through the entity-level entry; it calls the entity-set constructor so
        ''' the new item is bound to es and initialized in one step.
        ''' </summary>
        Private Shared Function __EventItem_CreateNew(es As EntitySet(Of EventItem)) As EventItem
            Return New EventItem(es)
        End Function

        ''' <summary>
        ''' Empty, so no default values are assigned to a new item when it is created.
        ''' </summary>
        Private Shared Sub __EventItem_Created(e As EventItem)
        End Sub

        ''' <summary>
        ''' Returns False for every EventItem regardless of its field values or state.
        ''' </summary>
        Private Shared Function __EventItem_AllowSaveWithErrors(e As EventItem) As Boolean
            Return False
        End Function

        ''' <summary>
        ''' Shadows the base member only to expose it under the concrete command-set type; the value
        ''' is the base's own.
        ''' </summary>
        Public Shadows ReadOnly Property Commands As EntityCommandSet(Of EventItem, DetailsClass)
            Get
                Return MyBase.Commands
            End Get
        End Property

        ''' <summary>
        ''' Same retyping for the method set; nothing is added or filtered.
        ''' </summary>
        Public Shadows ReadOnly Property Methods As EntityMethodSet(Of EventItem, DetailsClass)
            Get
                Return MyBase.Methods
            End Get
        End Property

        ''' <summary>
        ''' Returns the base property set typed as the nested PropertySet, so callers reach
        ''' per-property objects by name instead of by Entry lookup.
        ''' </summary>
        Public Shadows ReadOnly Property Properties As PropertySet
            Get
                Return MyBase.Properties
            End Get
        End Property

        ''' <summary>
        ''' Each getter looks up one property object by its Entry and TryCasts it, so a getter
        ''' returns Nothing rather than throwing if the stored item is not of the expected property
        ''' kind.
        ''' </summary>
        Public NotInheritable Class PropertySet
            Inherits EntityPropertySet(Of EventItem, DetailsClass)

            Public ReadOnly Property ID As EntityStorageProperty(Of EventItem, DetailsClass, Integer)
                Get
                    ' ID is typed as a storage property of Integer, matching the non-nullable ID
                    ' on the entity.
                    Return TryCast(MyBase.GetItem(PropertySetProperties.ID), EntityStorageProperty(Of EventItem, DetailsClass, Integer))
                End Get
            End Property

            Public ReadOnly Property EventName As EntityStorageProperty(Of EventItem, DetailsClass, String)
                Get
                    Return TryCast(MyBase.GetItem(PropertySetProperties.EventName), EntityStorageProperty(Of EventItem, DetailsClass, String))
                End Get
            End Property

            Public ReadOnly Property EventDate As EntityStorageProperty(Of EventItem, DetailsClass, DateTime)
                Get
                    ' EventDate is the only non-nullable DateTime property in the set;
                    ' DateTimeCreated below is the nullable one.
                    Return TryCast(MyBase.GetItem(PropertySetProperties.EventDate), EntityStorageProperty(Of EventItem, DetailsClass, DateTime))
                End Get
            End Property

            Public ReadOnly Property QtyResidentLeaders As EntityStorageProperty(Of EventItem, DetailsClass, Integer?)
                Get
                    Return TryCast(MyBase.GetItem(PropertySetProperties.QtyResidentLeaders), EntityStorageProperty(Of EventItem, DetailsClass, Integer?))
                End Get
            End Property

            Public ReadOnly Property QtyTenants As EntityStorageProperty(Of EventItem, DetailsClass, Integer?)
                Get
                    Return TryCast(MyBase.GetItem(PropertySetProperties.QtyTenants), EntityStorageProperty(Of EventItem, DetailsClass, Integer?))
                End Get
            End Property

            Public ReadOnly Property QtyVolunteers As EntityStorageProperty(Of EventItem, DetailsClass, Integer?)
                Get
                    Return TryCast(MyBase.GetItem(PropertySetProperties.QtyVolunteers), EntityStorageProperty(Of EventItem, DetailsClass, Integer?))
                End Get
            End Property

            Public ReadOnly Property QtyVolunteerHrs As EntityStorageProperty(Of EventItem, DetailsClass, String)
                Get
                    Return TryCast(MyBase.GetItem(PropertySetProperties.QtyVolunteerHrs), EntityStorageProperty(Of EventItem, DetailsClass, String))
                End Get
            End Property

            Public ReadOnly Property Notes As EntityStorageProperty(Of EventItem, DetailsClass, String)
                Get
                    Return TryCast(MyBase.GetItem(PropertySetProperties.Notes), EntityStorageProperty(Of EventItem, DetailsClass, String))
                End Get
            End Property

            ''' <summary>
            ''' Uses the Entry of the same name in PropertySetProperties, like every getter here.
            ''' </summary>
            Public ReadOnly Property fUser As EntityStorageProperty(Of EventItem, DetailsClass, String)
                Get
                    Return TryCast(MyBase.GetItem(PropertySetProperties.fUser), EntityStorageProperty(Of EventItem, DetailsClass, String))
                End Get
            End Property

            Public ReadOnly Property QtyBoardMembers As EntityStorageProperty(Of EventItem, DetailsClass, Integer?)
                Get
                    Return TryCast(MyBase.GetItem(PropertySetProperties.QtyBoardMembers), EntityStorageProperty(Of EventItem, DetailsClass, Integer?))
                End Get
            End Property

            Public ReadOnly Property QTYBoardMemberHrs As EntityStorageProperty(Of EventItem, DetailsClass, String)
                Get
                    Return TryCast(MyBase.GetItem(PropertySetProperties.QTYBoardMemberHrs), EntityStorageProperty(Of EventItem, DetailsClass, String))
                End Get
            End Property

            Public ReadOnly Property QtyStaff As EntityStorageProperty(Of EventItem, DetailsClass, Integer?)
                Get
                    Return TryCast(MyBase.GetItem(PropertySetProperties.QtyStaff), EntityStorageProperty(Of EventItem, DetailsClass, Integer?))
                End Get
            End Property

            Public ReadOnly Property QTYStaffHrs As EntityStorageProperty(Of EventItem, DetailsClass, String)
                Get
                    Return TryCast(MyBase.GetItem(PropertySetProperties.QTYStaffHrs), EntityStorageProperty(Of EventItem, DetailsClass, String))
                End Get
            End Property

            Public ReadOnly Property QtyCommPresenter As EntityStorageProperty(Of EventItem, DetailsClass, Integer?)
                Get
                    Return TryCast(MyBase.GetItem(PropertySetProperties.QtyCommPresenter), EntityStorageProperty(Of EventItem, DetailsClass, Integer?))
                End Get
            End Property

            Public ReadOnly Property QtyCommPresenterHrs As EntityStorageProperty(Of EventItem, DetailsClass, String)
                Get
                    Return TryCast(MyBase.GetItem(PropertySetProperties.QtyCommPresenterHrs), EntityStorageProperty(Of EventItem, DetailsClass, String))
                End Get
            End Property

            Public ReadOnly Property DateTimeCreated As EntityStorageProperty(Of EventItem, DetailsClass, DateTime?)
                Get
                    ' DateTime? property object, matching the nullable type of DateTimeCreated on
                    ' the entity.
                    Return TryCast(MyBase.GetItem(PropertySetProperties.DateTimeCreated), EntityStorageProperty(Of EventItem, DetailsClass, DateTime?))
                End Get
            End Property

            Public ReadOnly Property QtyResidentLeadersHrs As EntityStorageProperty(Of EventItem, DetailsClass, String)
                Get
                    Return TryCast(MyBase.GetItem(PropertySetProperties.QtyResidentLeadersHrs), EntityStorageProperty(Of EventItem, DetailsClass, String))
                End Get
            End Property

            Public ReadOnly Property QtyNonTenants As EntityStorageProperty(Of EventItem, DetailsClass, Integer?)
                Get
                    Return TryCast(MyBase.GetItem(PropertySetProperties.QtyNonTenants), EntityStorageProperty(Of EventItem, DetailsClass, Integer?))
                End Get
            End Property

            ''' <summary>
            ''' Reference properties are typed EntityReferenceProperty rather than storage
            ''' properties, so code holding this object works with the Catagory link, not with a raw
            ''' value.
            ''' </summary>
            Public ReadOnly Property Catagory As EntityReferenceProperty(Of EventItem, DetailsClass, Catagory)
                Get
                    Return TryCast(MyBase.GetItem(PropertySetProperties.Catagory), EntityReferenceProperty(Of EventItem, DetailsClass, Catagory))
                End Get
            End Property

            ''' <summary>
            ''' Reference-kind object for the Dept link, looked up by the Dept Entry.
            ''' </summary>
            Public ReadOnly Property Dept As EntityReferenceProperty(Of EventItem, DetailsClass, Dept)
                Get
                    Return TryCast(MyBase.GetItem(PropertySetProperties.Dept), EntityReferenceProperty(Of EventItem, DetailsClass, Dept))
                End Get
            End Property

            ''' <summary>
            ''' Reference-kind object for the Site link, looked up by the Site Entry.
            ''' </summary>
            Public ReadOnly Property Site As EntityReferenceProperty(Of EventItem, DetailsClass, Site)
                Get
                    Return TryCast(MyBase.GetItem(PropertySetProperties.Site), EntityReferenceProperty(Of EventItem, DetailsClass, Site))
                End Get
            End Property

            ''' <summary>
            ''' The single collection-kind property object, backing both ScheduleEvents and
            ''' ScheduleEventsQuery on the entity.
            ''' </summary>
            Public ReadOnly Property ScheduleEvents As EntityCollectionProperty(Of EventItem, DetailsClass, ScheduleEvent)
                Get
                    Return TryCast(MyBase.GetItem(PropertySetProperties.ScheduleEvents), EntityCollectionProperty(Of EventItem, DetailsClass, ScheduleEvent))
                End Get
            End Property

        End Class

        ''' <summary>
        ''' Friend, so only this assembly reaches the Entry fields; each Entry is built from private
        ''' shared callbacks declared in this same class, and an Entry is the key every accessor and
        ''' property-set getter uses.
        ''' </summary>
        Friend Class PropertySetProperties

            ''' <summary>
            ''' Storage Entry arguments are, in order: name, stub, read-only check, validation, get
            ''' from implementation, set on implementation, change notification; ID passes Nothing
            ''' for the setter since the implementation side exposes it as ReadOnly.
            ''' </summary>
            Public Shared ReadOnly ID As EntityStorageProperty(Of EventItem, DetailsClass, Integer).Entry = New EntityStorageProperty(Of EventItem, DetailsClass, Integer).Entry("ID", AddressOf _ID_Stub, AddressOf _ID_ComputeIsReadOnly, AddressOf _ID_Validate, AddressOf _ID_GetImplementationValue, Nothing, AddressOf _ID_OnValueChanged)
            ''' <summary>
            ''' The name string must match the property for the framework's by-name lookups, so it
            ''' is kept identical to the public member, including spelling.
            ''' </summary>
            Public Shared ReadOnly EventName As EntityStorageProperty(Of EventItem, DetailsClass, String).Entry = New EntityStorageProperty(Of EventItem, DetailsClass, String).Entry("EventName", AddressOf _EventName_Stub, AddressOf _EventName_ComputeIsReadOnly, AddressOf _EventName_Validate, AddressOf _EventName_GetImplementationValue, AddressOf _EventName_SetImplementationValue, AddressOf _EventName_OnValueChanged)
            ''' <summary>
            ''' Wires in the EventDate setter callback that applies TruncateDate.
            ''' </summary>
            Public Shared ReadOnly EventDate As EntityStorageProperty(Of EventItem, DetailsClass, DateTime).Entry = New EntityStorageProperty(Of EventItem, DetailsClass, DateTime).Entry("EventDate", AddressOf _EventDate_Stub, AddressOf _EventDate_ComputeIsReadOnly, AddressOf _EventDate_Validate, AddressOf _EventDate_GetImplementationValue, AddressOf _EventDate_SetImplementationValue, AddressOf _EventDate_OnValueChanged)
            Public Shared ReadOnly QtyResidentLeaders As EntityStorageProperty(Of EventItem, DetailsClass, Integer?).Entry = New EntityStorageProperty(Of EventItem, DetailsClass, Integer?).Entry("QtyResidentLeaders", AddressOf _QtyResidentLeaders_Stub, AddressOf _QtyResidentLeaders_ComputeIsReadOnly, AddressOf _QtyResidentLeaders_Validate, AddressOf _QtyResidentLeaders_GetImplementationValue, AddressOf _QtyResidentLeaders_SetImplementationValue, AddressOf _QtyResidentLeaders_OnValueChanged)
            Public Shared ReadOnly QtyTenants As EntityStorageProperty(Of EventItem, DetailsClass, Integer?).Entry = New EntityStorageProperty(Of EventItem, DetailsClass, Integer?).Entry("QtyTenants", AddressOf _QtyTenants_Stub, AddressOf _QtyTenants_ComputeIsReadOnly, AddressOf _QtyTenants_Validate, AddressOf _QtyTenants_GetImplementationValue, AddressOf _QtyTenants_SetImplementationValue, AddressOf _QtyTenants_OnValueChanged)
            Public Shared ReadOnly QtyVolunteers As EntityStorageProperty(Of EventItem, DetailsClass, Integer?).Entry = New EntityStorageProperty(Of EventItem, DetailsClass, Integer?).Entry("QtyVolunteers", AddressOf _QtyVolunteers_Stub, AddressOf _QtyVolunteers_ComputeIsReadOnly, AddressOf _QtyVolunteers_Validate, AddressOf _QtyVolunteers_GetImplementationValue, AddressOf _QtyVolunteers_SetImplementationValue, AddressOf _QtyVolunteers_OnValueChanged)
            Public Shared ReadOnly QtyVolunteerHrs As EntityStorageProperty(Of EventItem, DetailsClass, String).Entry = New EntityStorageProperty(Of EventItem, DetailsClass, String).Entry("QtyVolunteerHrs", AddressOf _QtyVolunteerHrs_Stub, AddressOf _QtyVolunteerHrs_ComputeIsReadOnly, AddressOf _QtyVolunteerHrs_Validate, AddressOf _QtyVolunteerHrs_GetImplementationValue, AddressOf _QtyVolunteerHrs_SetImplementationValue, AddressOf _QtyVolunteerHrs_OnValueChanged)
            Public Shared ReadOnly Notes As EntityStorageProperty(Of EventItem, DetailsClass, String).Entry = New EntityStorageProperty(Of EventItem, DetailsClass, String).Entry("Notes", AddressOf _Notes_Stub, AddressOf _Notes_ComputeIsReadOnly, AddressOf _Notes_Validate, AddressOf _Notes_GetImplementationValue, AddressOf _Notes_SetImplementationValue, AddressOf _Notes_OnValueChanged)
            Public Shared ReadOnly fUser As EntityStorageProperty(Of EventItem, DetailsClass, String).Entry = New EntityStorageProperty(Of EventItem, DetailsClass, String).Entry("fUser", AddressOf _fUser_Stub, AddressOf _fUser_ComputeIsReadOnly, AddressOf _fUser_Validate, AddressOf _fUser_GetImplementationValue, AddressOf _fUser_SetImplementationValue, AddressOf _fUser_OnValueChanged)
            Public Shared ReadOnly QtyBoardMembers As EntityStorageProperty(Of EventItem, DetailsClass, Integer?).Entry = New EntityStorageProperty(Of EventItem, DetailsClass, Integer?).Entry("QtyBoardMembers", AddressOf _QtyBoardMembers_Stub, AddressOf _QtyBoardMembers_ComputeIsReadOnly, AddressOf _QtyBoardMembers_Validate, AddressOf _QtyBoardMembers_GetImplementationValue, AddressOf _QtyBoardMembers_SetImplementationValue, AddressOf _QtyBoardMembers_OnValueChanged)
            Public Shared ReadOnly QTYBoardMemberHrs As EntityStorageProperty(Of EventItem, DetailsClass, String).Entry = New EntityStorageProperty(Of EventItem, DetailsClass, String).Entry("QTYBoardMemberHrs", AddressOf _QTYBoardMemberHrs_Stub, AddressOf _QTYBoardMemberHrs_ComputeIsReadOnly, AddressOf _QTYBoardMemberHrs_Validate, AddressOf _QTYBoardMemberHrs_GetImplementationValue, AddressOf _QTYBoardMemberHrs_SetImplementationValue, AddressOf _QTYBoardMemberHrs_OnValueChanged)
            Public Shared ReadOnly QtyStaff As EntityStorageProperty(Of EventItem, DetailsClass, Integer?).Entry = New EntityStorageProperty(Of EventItem, DetailsClass, Integer?).Entry("QtyStaff", AddressOf _QtyStaff_Stub, AddressOf _QtyStaff_ComputeIsReadOnly, AddressOf _QtyStaff_Validate, AddressOf _QtyStaff_GetImplementationValue, AddressOf _QtyStaff_SetImplementationValue, AddressOf _QtyStaff_OnValueChanged)
            Public Shared ReadOnly QTYStaffHrs As EntityStorageProperty(Of EventItem, DetailsClass, String).Entry = New EntityStorageProperty(Of EventItem, DetailsClass, String).Entry("QTYStaffHrs", AddressOf _QTYStaffHrs_Stub, AddressOf _QTYStaffHrs_ComputeIsReadOnly, AddressOf _QTYStaffHrs_Validate, AddressOf _QTYStaffHrs_GetImplementationValue, AddressOf _QTYStaffHrs_SetImplementationValue, AddressOf _QTYStaffHrs_OnValueChanged)
            Public Shared ReadOnly QtyCommPresenter As EntityStorageProperty(Of EventItem, DetailsClass, Integer?).Entry = New EntityStorageProperty(Of EventItem, DetailsClass, Integer?).Entry("QtyCommPresenter", AddressOf _QtyCommPresenter_Stub, AddressOf _QtyCommPresenter_ComputeIsReadOnly, AddressOf _QtyCommPresenter_Validate, AddressOf _QtyCommPresenter_GetImplementationValue, AddressOf _QtyCommPresenter_SetImplementationValue, AddressOf _QtyCommPresenter_OnValueChanged)
            Public Shared ReadOnly QtyCommPresenterHrs As EntityStorageProperty(Of EventItem, DetailsClass, String).Entry = New EntityStorageProperty(Of EventItem, DetailsClass, String).Entry("QtyCommPresenterHrs", AddressOf _QtyCommPresenterHrs_Stub, AddressOf _QtyCommPresenterHrs_ComputeIsReadOnly, AddressOf _QtyCommPresenterHrs_Validate, AddressOf _QtyCommPresenterHrs_GetImplementationValue, AddressOf _QtyCommPresenterHrs_SetImplementationValue, AddressOf _QtyCommPresenterHrs_OnValueChanged)
            ''' <summary>
            ''' Wires in the DateTimeCreated setter callback that applies ClearDateTimeKind.
            ''' </summary>
            Public Shared ReadOnly DateTimeCreated As EntityStorageProperty(Of EventItem, DetailsClass, DateTime?).Entry = New EntityStorageProperty(Of EventItem, DetailsClass, DateTime?).Entry("DateTimeCreated", AddressOf _DateTimeCreated_Stub, AddressOf _DateTimeCreated_ComputeIsReadOnly, AddressOf _DateTimeCreated_Validate, AddressOf _DateTimeCreated_GetImplementationValue, AddressOf _DateTimeCreated_SetImplementationValue, AddressOf _DateTimeCreated_OnValueChanged)
            Public Shared ReadOnly QtyResidentLeadersHrs As EntityStorageProperty(Of EventItem, DetailsClass, String).Entry = New EntityStorageProperty(Of EventItem, DetailsClass, String).Entry("QtyResidentLeadersHrs", AddressOf _QtyResidentLeadersHrs_Stub, AddressOf _QtyResidentLeadersHrs_ComputeIsReadOnly, AddressOf _QtyResidentLeadersHrs_Validate, AddressOf _QtyResidentLeadersHrs_GetImplementationValue, AddressOf _QtyResidentLeadersHrs_SetImplementationValue, AddressOf _QtyResidentLeadersHrs_OnValueChanged)
            Public Shared ReadOnly QtyNonTenants As EntityStorageProperty(Of EventItem, DetailsClass, Integer?).Entry = New EntityStorageProperty(Of EventItem, DetailsClass, Integer?).Entry("QtyNonTenants", AddressOf _QtyNonTenants_Stub, AddressOf _QtyNonTenants_ComputeIsReadOnly, AddressOf _QtyNonTenants_Validate, AddressOf _QtyNonTenants_GetImplementationValue, AddressOf _QtyNonTenants_SetImplementationValue, AddressOf _QtyNonTenants_OnValueChanged)
            ''' <summary>
            ''' Reference Entry arguments differ from storage ones: after validation come a core
            ''' getter returning the raw IEntityImplementation, a typed getter, the setter, a
            ''' refresh callback and the change notification.
            ''' </summary>
            Public Shared ReadOnly Catagory As EntityReferenceProperty(Of EventItem, DetailsClass, Catagory).Entry = New EntityReferenceProperty(Of EventItem, DetailsClass, Catagory).Entry("Catagory", AddressOf _Catagory_Stub, AddressOf _Catagory_ComputeIsReadOnly, AddressOf _Catagory_Validate, AddressOf _Catagory_GetCoreImplementationValue, AddressOf _Catagory_GetImplementationValue, AddressOf _Catagory_SetImplementationValue, AddressOf _Catagory_Refresh, AddressOf _Catagory_OnValueChanged)
            ''' <summary>
            ''' Same reference Entry shape as Catagory, built from the _Dept callbacks.
            ''' </summary>
            Public Shared ReadOnly Dept As EntityReferenceProperty(Of EventItem, DetailsClass, Dept).Entry = New EntityReferenceProperty(Of EventItem, DetailsClass, Dept).Entry("Dept", AddressOf _Dept_Stub, AddressOf _Dept_ComputeIsReadOnly, AddressOf _Dept_Validate, AddressOf _Dept_GetCoreImplementationValue, AddressOf _Dept_GetImplementationValue, AddressOf _Dept_SetImplementationValue, AddressOf _Dept_Refresh, AddressOf _Dept_OnValueChanged)
            ''' <summary>
            ''' Same reference Entry shape, built from the _Site callbacks.
            ''' </summary>
            Public Shared ReadOnly Site As EntityReferenceProperty(Of EventItem, DetailsClass, Site).Entry = New EntityReferenceProperty(Of EventItem, DetailsClass, Site).Entry("Site", AddressOf _Site_Stub, AddressOf _Site_ComputeIsReadOnly, AddressOf _Site_Validate, AddressOf _Site_GetCoreImplementationValue, AddressOf _Site_GetImplementationValue, AddressOf _Site_SetImplementationValue, AddressOf _Site_Refresh, AddressOf _Site_OnValueChanged)
            ''' <summary>
            ''' A collection Entry takes only a name, a stub and two readers, so it has no setter,
            ''' read-only check, validation or change notification.
            ''' </summary>
            Public Shared ReadOnly ScheduleEvents As EntityCollectionProperty(Of EventItem, DetailsClass, ScheduleEvent).Entry = New EntityCollectionProperty(Of EventItem, DetailsClass, ScheduleEvent).Entry("ScheduleEvents", AddressOf _ScheduleEvents_Stub, AddressOf _ScheduleEvents_GetReferencedEntities, AddressOf _ScheduleEvents_GetEntityCollection)

            ''' <summary>
            ''' Shared Entry code cannot reach an instance field directly, so each Stub invokes the
            ''' callback c with the details object d, that instance's Data field for this property,
            ''' and the caller's state object sf.
            ''' </summary>
            Private Shared Sub _ID_Stub(c As DetailsCallback(Of DetailsClass, EntityStorageProperty(Of EventItem, DetailsClass, Integer).Data), d As DetailsClass, sf As Object)
                c.Invoke(d, d._ID, sf)
            End Sub

            ''' <summary>
            ''' Returns False even though ID has no setter on the entity, so a read-only state for
            ''' ID comes from the missing setter rather than from this check.
            ''' </summary>
            Private Shared Function _ID_ComputeIsReadOnly(e As EventItem) As Boolean
                Return False
            End Function

            ''' <summary>
            ''' Adds nothing to r, so ID carries no validation rule of its own.
            ''' </summary>
            Private Shared Sub _ID_Validate(e As EventItem, r As EntityValidationResultsBuilder)
            End Sub

            ''' <summary>
            ''' Reads the key straight from the implementation entity; there is no caching in this
            ''' callback.
            ''' </summary>
            Private Shared Function _ID_GetImplementationValue(d As DetailsClass) As Integer
                Return d.ImplementationEntity.ID
            End Function

            ''' <summary>
            ''' An empty change hook; every OnValueChanged callback in this class is empty, so a
            ''' value change triggers no extra work here.
            ''' </summary>
            Private Shared Sub _ID_OnValueChanged(e As EventItem)
            End Sub

            Private Shared Sub _EventName_Stub(c As DetailsCallback(Of DetailsClass, EntityStorageProperty(Of EventItem, DetailsClass, String).Data), d As DetailsClass, sf As Object)
                c.Invoke(d, d._EventName, sf)
            End Sub

            ''' <summary>
            ''' Returns False for every instance, so EventName stays editable in every state.
            ''' </summary>
            Private Shared Function _EventName_ComputeIsReadOnly(e As EventItem) As Boolean
                Return False
            End Function

            ''' <summary>
            ''' No rule is added for EventName, so an empty name passes this check.
            ''' </summary>
            Private Shared Sub _EventName_Validate(e As EventItem, r As EntityValidationResultsBuilder)
            End Sub

            ''' <summary>
            ''' Reads the name as the implementation entity holds it.
            ''' </summary>
            Private Shared Function _EventName_GetImplementationValue(d As DetailsClass) As String
                Return d.ImplementationEntity.EventName
            End Function

            ''' <summary>
            ''' Assigns v unchanged, so leading or trailing spaces are kept.
            ''' </summary>
            Private Shared Sub _EventName_SetImplementationValue(d As DetailsClass, v As String)
                d.ImplementationEntity.EventName = v
            End Sub

            Private Shared Sub _EventName_OnValueChanged(e As EventItem)
            End Sub

            Private Shared Sub _EventDate_Stub(c As DetailsCallback(Of DetailsClass, EntityStorageProperty(Of EventItem, DetailsClass, DateTime).Data), d As DetailsClass, sf As Object)
                c.Invoke(d, d._EventDate, sf)
            End Sub

            Private Shared Function _EventDate_ComputeIsReadOnly(e As EventItem) As Boolean
                Return False
            End Function

            Private Shared Sub _EventDate_Validate(e As EventItem, r As EntityValidationResultsBuilder)
            End Sub

            ''' <summary>
            ''' Returns the date already held by the implementation entity, which is the truncated
            ''' form if it was set through this Entry.
            ''' </summary>
            Private Shared Function _EventDate_GetImplementationValue(d As DetailsClass) As DateTime
                Return d.ImplementationEntity.EventDate
            End Function

            Private Shared Sub _EventDate_SetImplementationValue(d As DetailsClass, v As DateTime)
                ' The value stored is what TruncateDate returns for v, not v itself, so code
                ' comparing a just-assigned EventDate with the stored one should expect that
                ' difference.
                d.ImplementationEntity.EventDate = BusinessDetails(Of EventItem, DetailsClass).TruncateDate(v)
            End Sub

            Private Shared Sub _EventDate_OnValueChanged(e As EventItem)
            End Sub

            Private Shared Sub _QtyResidentLeaders_Stub(c As DetailsCallback(Of DetailsClass, EntityStorageProperty(Of EventItem, DetailsClass, Integer?).Data), d As DetailsClass, sf As Object)
                c.Invoke(d, d._QtyResidentLeaders, sf)
            End Sub

            ''' <summary>
            ''' Returns False, so QtyResidentLeaders is never made read-only here.
            ''' </summary>
            Private Shared Function _QtyResidentLeaders_ComputeIsReadOnly(e As EventItem) As Boolean
                Return False
            End Function

            Private Shared Sub _QtyResidentLeaders_Validate(e As EventItem, r As EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _QtyResidentLeaders_GetImplementationValue(d As DetailsClass) As Integer?
                ' Returns Integer?, so a missing count comes back as Nothing rather than 0.
                Return d.ImplementationEntity.QtyResidentLeaders
            End Function

            Private Shared Sub _QtyResidentLeaders_SetImplementationValue(d As DetailsClass, v As Integer?)
                ' Forwards v as is, including Nothing and negative values.
                d.ImplementationEntity.QtyResidentLeaders = v
            End Sub

            Private Shared Sub _QtyResidentLeaders_OnValueChanged(e As EventItem)
            End Sub

            Private Shared Sub _QtyTenants_Stub(c As DetailsCallback(Of DetailsClass, EntityStorageProperty(Of EventItem, DetailsClass, Integer?).Data), d As DetailsClass, sf As Object)
                c.Invoke(d, d._QtyTenants, sf)
            End Sub

            Private Shared Function _QtyTenants_ComputeIsReadOnly(e As EventItem) As Boolean
                Return False
            End Function

            Private Shared Sub _QtyTenants_Validate(e As EventItem, r As EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _QtyTenants_GetImplementationValue(d As DetailsClass) As Integer?
                ' Nothing in the implementation entity is returned as Nothing, not coerced to 0.
                Return d.ImplementationEntity.QtyTenants
            End Function

            Private Shared Sub _QtyTenants_SetImplementationValue(d As DetailsClass, v As Integer?)
                ' Stores v unchanged; for example, assigning 12 stores 12 and assigning Nothing
                ' clears the count.
                d.ImplementationEntity.QtyTenants = v
            End Sub

            Private Shared Sub _QtyTenants_OnValueChanged(e As EventItem)
            End Sub

            Private Shared Sub _QtyVolunteers_Stub(c As DetailsCallback(Of DetailsClass, EntityStorageProperty(Of EventItem, DetailsClass, Integer?).Data), d As DetailsClass, sf As Object)
                c.Invoke(d, d._QtyVolunteers, sf)
            End Sub

            Private Shared Function _QtyVolunteers_ComputeIsReadOnly(e As EventItem) As Boolean
                Return False
            End Function

            Private Shared Sub _QtyVolunteers_Validate(e As EventItem, r As EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _QtyVolunteers_GetImplementationValue(d As DetailsClass) As Integer?
                ' Reads the nullable volunteer count directly from the implementation entity.
                Return d.ImplementationEntity.QtyVolunteers
            End Function

            Private Shared Sub _QtyVolunteers_SetImplementationValue(d As DetailsClass, v As Integer?)
                ' Stores the volunteer count unchanged, with no range check.
                d.ImplementationEntity.QtyVolunteers = v
            End Sub

            Private Shared Sub _QtyVolunteers_OnValueChanged(e As EventItem)
            End Sub

            Private Shared Sub _QtyVolunteerHrs_Stub(c As DetailsCallback(Of DetailsClass, EntityStorageProperty(Of EventItem, DetailsClass, String).Data), d As DetailsClass, sf As Object)
                c.Invoke(d, d._QtyVolunteerHrs, sf)
            End Sub

            Private Shared Function _QtyVolunteerHrs_ComputeIsReadOnly(e As EventItem) As Boolean
                Return False
            End Function

            Private Shared Sub _QtyVolunteerHrs_Validate(e As EventItem, r As EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _QtyVolunteerHrs_GetImplementationValue(d As DetailsClass) As String
                ' Returns the stored text exactly, so callers needing a number must convert it
                ' themselves.
                Return d.ImplementationEntity.QtyVolunteerHrs
            End Function

            Private Shared Sub _QtyVolunteerHrs_SetImplementationValue(d As DetailsClass, v As String)
                ' Stores the text without trimming or parsing, so "3" and " 3 " are kept as
                ' different values.
                d.ImplementationEntity.QtyVolunteerHrs = v
            End Sub

            Private Shared Sub _QtyVolunteerHrs_OnValueChanged(e As EventItem)
            End Sub

            Private Shared Sub _Notes_Stub(c As DetailsCallback(Of DetailsClass, EntityStorageProperty(Of EventItem, DetailsClass, String).Data), d As DetailsClass, sf As Object)
                c.Invoke(d, d._Notes, sf)
            End Sub

            Private Shared Function _Notes_ComputeIsReadOnly(e As EventItem) As Boolean
                Return False
            End Function

            Private Shared Sub _Notes_Validate(e As EventItem, r As EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _Notes_GetImplementationValue(d As DetailsClass) As String
                ' Notes are read back exactly as stored.
                Return d.ImplementationEntity.Notes
            End Function

            Private Shared Sub _Notes_SetImplementationValue(d As DetailsClass, v As String)
                ' Stores the notes as given, Nothing included.
                d.ImplementationEntity.Notes = v
            End Sub

            Private Shared Sub _Notes_OnValueChanged(e As EventItem)
            End Sub

            Private Shared Sub _fUser_Stub(c As DetailsCallback(Of DetailsClass, EntityStorageProperty(Of EventItem, DetailsClass, String).Data), d As DetailsClass, sf As Object)
                c.Invoke(d, d._fUser, sf)
            End Sub

            Private Shared Function _fUser_ComputeIsReadOnly(e As EventItem) As Boolean
                Return False
            End Function

            Private Shared Sub _fUser_Validate(e As EventItem, r As EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _fUser_GetImplementationValue(d As DetailsClass) As String
                ' Reads fUser from the implementation entity as stored.
                Return d.ImplementationEntity.fUser
            End Function

            Private Shared Sub _fUser_SetImplementationValue(d As DetailsClass, v As String)
                ' Writes fUser with no transformation.
                d.ImplementationEntity.fUser = v
            End Sub

            Private Shared Sub _fUser_OnValueChanged(e As EventItem)
            End Sub

            Private Shared Sub _QtyBoardMembers_Stub(c As DetailsCallback(Of DetailsClass, EntityStorageProperty(Of EventItem, DetailsClass, Integer?).Data), d As DetailsClass, sf As Object)
                c.Invoke(d, d._QtyBoardMembers, sf)
            End Sub

            Private Shared Function _QtyBoardMembers_ComputeIsReadOnly(e As EventItem) As Boolean
                Return False
            End Function

            Private Shared Sub _QtyBoardMembers_Validate(e As EventItem, r As EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _QtyBoardMembers_GetImplementationValue(d As DetailsClass) As Integer?
                ' Returns the nullable board-member count as held by the implementation entity.
                Return d.ImplementationEntity.QtyBoardMembers
            End Function

            Private Shared Sub _QtyBoardMembers_SetImplementationValue(d As DetailsClass, v As Integer?)
                ' Stores the board-member count unchanged.
                d.ImplementationEntity.QtyBoardMembers = v
            End Sub

            Private Shared Sub _QtyBoardMembers_OnValueChanged(e As EventItem)
            End Sub

            Private Shared Sub _QTYBoardMemberHrs_Stub(c As DetailsCallback(Of DetailsClass, EntityStorageProperty(Of EventItem, DetailsClass, String).Data), d As DetailsClass, sf As Object)
                c.Invoke(d, d._QTYBoardMemberHrs, sf)
            End Sub

            Private Shared Function _QTYBoardMemberHrs_ComputeIsReadOnly(e As EventItem) As Boolean
                Return False
            End Function

            Private Shared Sub _QTYBoardMemberHrs_Validate(e As EventItem, r As EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _QTYBoardMemberHrs_GetImplementationValue(d As DetailsClass) As String
                ' Returns the board-member hours text as stored.
                Return d.ImplementationEntity.QTYBoardMemberHrs
            End Function

            Private Shared Sub _QTYBoardMemberHrs_SetImplementationValue(d As DetailsClass, v As String)
                ' Stores board-member hours text without parsing.
                d.ImplementationEntity.QTYBoardMemberHrs = v
            End Sub

            Private Shared Sub _QTYBoardMemberHrs_OnValueChanged(e As EventItem)
            End Sub

            Private Shared Sub _QtyStaff_Stub(c As DetailsCallback(Of DetailsClass, EntityStorageProperty(Of EventItem, DetailsClass, Integer?).Data), d As DetailsClass, sf As Object)
                c.Invoke(d, d._QtyStaff, sf)
            End Sub

            Private Shared Function _QtyStaff_ComputeIsReadOnly(e As EventItem) As Boolean
                Return False
            End Function

            Private Shared Sub _QtyStaff_Validate(e As EventItem, r As EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _QtyStaff_GetImplementationValue(d As DetailsClass) As Integer?
                ' Returns the nullable staff count.
                Return d.ImplementationEntity.QtyStaff
            End Function

            Private Shared Sub _QtyStaff_SetImplementationValue(d As DetailsClass, v As Integer?)
                ' Stores the staff count unchanged.
                d.ImplementationEntity.QtyStaff = v
            End Sub

            Private Shared Sub _QtyStaff_OnValueChanged(e As EventItem)
            End Sub

            Private Shared Sub _QTYStaffHrs_Stub(c As DetailsCallback(Of DetailsClass, EntityStorageProperty(Of EventItem, DetailsClass, String).Data), d As DetailsClass, sf As Object)
                c.Invoke(d, d._QTYStaffHrs, sf)
            End Sub

            Private Shared Function _QTYStaffHrs_ComputeIsReadOnly(e As EventItem) As Boolean
                Return False
            End Function

            Private Shared Sub _QTYStaffHrs_Validate(e As EventItem, r As EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _QTYStaffHrs_GetImplementationValue(d As DetailsClass) As String
                ' Returns the staff hours text exactly as stored.
                Return d.ImplementationEntity.QTYStaffHrs
            End Function

            Private Shared Sub _QTYStaffHrs_SetImplementationValue(d As DetailsClass, v As String)
                ' Stores staff hours text without checking its format.
                d.ImplementationEntity.QTYStaffHrs = v
            End Sub

            Private Shared Sub _QTYStaffHrs_OnValueChanged(e As EventItem)
            End Sub

            Private Shared Sub _QtyCommPresenter_Stub(c As DetailsCallback(Of DetailsClass, EntityStorageProperty(Of EventItem, DetailsClass, Integer?).Data), d As DetailsClass, sf As Object)
                c.Invoke(d, d._QtyCommPresenter, sf)
            End Sub

            Private Shared Function _QtyCommPresenter_ComputeIsReadOnly(e As EventItem) As Boolean
                Return False
            End Function

            Private Shared Sub _QtyCommPresenter_Validate(e As EventItem, r As EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _QtyCommPresenter_GetImplementationValue(d As DetailsClass) As Integer?
                ' Returns the nullable presenter count.
                Return d.ImplementationEntity.QtyCommPresenter
            End Function

            Private Shared Sub _QtyCommPresenter_SetImplementationValue(d As DetailsClass, v As Integer?)
                ' Stores the presenter count unchanged.
                d.ImplementationEntity.QtyCommPresenter = v
            End Sub

            Private Shared Sub _QtyCommPresenter_OnValueChanged(e As EventItem)
            End Sub

            Private Shared Sub _QtyCommPresenterHrs_Stub(c As DetailsCallback(Of DetailsClass, EntityStorageProperty(Of EventItem, DetailsClass, String).Data), d As DetailsClass, sf As Object)
                c.Invoke(d, d._QtyCommPresenterHrs, sf)
            End Sub

            Private Shared Function _QtyCommPresenterHrs_ComputeIsReadOnly(e As EventItem) As Boolean
                Return False
            End Function

            Private Shared Sub _QtyCommPresenterHrs_Validate(e As EventItem, r As EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _QtyCommPresenterHrs_GetImplementationValue(d As DetailsClass) As String
                ' Returns the presenter hours text exactly as stored.
                Return d.ImplementationEntity.QtyCommPresenterHrs
            End Function

            Private Shared Sub _QtyCommPresenterHrs_SetImplementationValue(d As DetailsClass, v As String)
                ' Stores presenter hours text without parsing.
                d.ImplementationEntity.QtyCommPresenterHrs = v
            End Sub

            Private Shared Sub _QtyCommPresenterHrs_OnValueChanged(e As EventItem)
            End Sub

            Private Shared Sub _DateTimeCreated_Stub(c As DetailsCallback(Of DetailsClass, EntityStorageProperty(Of EventItem, DetailsClass, DateTime?).Data), d As DetailsClass, sf As Object)
                c.Invoke(d, d._DateTimeCreated, sf)
            End Sub

            ''' <summary>
            ''' Returns False, so DateTimeCreated can be changed after creation like any ordinary
            ''' field.
            ''' </summary>
            Private Shared Function _DateTimeCreated_ComputeIsReadOnly(e As EventItem) As Boolean
                Return False
            End Function

            Private Shared Sub _DateTimeCreated_Validate(e As EventItem, r As EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _DateTimeCreated_GetImplementationValue(d As DetailsClass) As DateTime?
                ' Returns the nullable creation time; Nothing means no time has been stored.
                Return d.ImplementationEntity.DateTimeCreated
            End Function

            Private Shared Sub _DateTimeCreated_SetImplementationValue(d As DetailsClass, v As DateTime?)
                ' The implementation receives ClearDateTimeKind's result for v rather than v
                ' itself; the call is made even when v is Nothing.
                d.ImplementationEntity.DateTimeCreated = BusinessDetails(Of EventItem, DetailsClass).ClearDateTimeKind(v)
            End Sub

            Private Shared Sub _DateTimeCreated_OnValueChanged(e As EventItem)
            End Sub

            Private Shared Sub _QtyResidentLeadersHrs_Stub(c As DetailsCallback(Of DetailsClass, EntityStorageProperty(Of EventItem, DetailsClass, String).Data), d As DetailsClass, sf As Object)
                c.Invoke(d, d._QtyResidentLeadersHrs, sf)
            End Sub

            Private Shared Function _QtyResidentLeadersHrs_ComputeIsReadOnly(e As EventItem) As Boolean
                Return False
            End Function

            Private Shared Sub _QtyResidentLeadersHrs_Validate(e As EventItem, r As EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _QtyResidentLeadersHrs_GetImplementationValue(d As DetailsClass) As String
                ' Returns the resident-leader hours text exactly as stored.
                Return d.ImplementationEntity.QtyResidentLeadersHrs
            End Function

            Private Shared Sub _QtyResidentLeadersHrs_SetImplementationValue(d As DetailsClass, v As String)
                ' Stores resident-leader hours text without parsing.
                d.ImplementationEntity.QtyResidentLeadersHrs = v
            End Sub

            Private Shared Sub _QtyResidentLeadersHrs_OnValueChanged(e As EventItem)
            End Sub

            Private Shared Sub _QtyNonTenants_Stub(c As DetailsCallback(Of DetailsClass, EntityStorageProperty(Of EventItem, DetailsClass, Integer?).Data), d As DetailsClass, sf As Object)
                c.Invoke(d, d._QtyNonTenants, sf)
            End Sub

            Private Shared Function _QtyNonTenants_ComputeIsReadOnly(e As EventItem) As Boolean
                Return False
            End Function

            Private Shared Sub _QtyNonTenants_Validate(e As EventItem, r As EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _QtyNonTenants_GetImplementationValue(d As DetailsClass) As Integer?
                ' Returns the nullable non-tenant count.
                Return d.ImplementationEntity.QtyNonTenants
            End Function

            Private Shared Sub _QtyNonTenants_SetImplementationValue(d As DetailsClass, v As Integer?)
                ' Stores the non-tenant count unchanged, Nothing included.
                d.ImplementationEntity.QtyNonTenants = v
            End Sub

            Private Shared Sub _QtyNonTenants_OnValueChanged(e As EventItem)
            End Sub

            Private Shared Sub _Catagory_Stub(c As DetailsCallback(Of DetailsClass, EntityReferenceProperty(Of EventItem, DetailsClass, Catagory).Data), d As DetailsClass, sf As Object)
                ' Passes the reference-kind Data field, so the callback works with link state
                ' rather than a plain value.
                c.Invoke(d, d._Catagory, sf)
            End Sub

            ''' <summary>
            ''' Returns False, so the Catagory link can always be changed.
            ''' </summary>
            Private Shared Function _Catagory_ComputeIsReadOnly(e As EventItem) As Boolean
                Return False
            End Function

            Private Shared Sub _Catagory_Validate(e As EventItem, r As EntityValidationResultsBuilder)
            End Sub

            ''' <summary>
            ''' Returns the untyped IEntityImplementation for the link, which the framework can use
            ''' before a typed Catagory is needed.
            ''' </summary>
            Private Shared Function _Catagory_GetCoreImplementationValue(d As DetailsClass) As IEntityImplementation
                Return d.ImplementationEntity.Catagory
            End Function

            Private Shared Function _Catagory_GetImplementationValue(d As DetailsClass) As Catagory
                ' Here Catagory as an argument resolves to this class's shared Entry field, while
                ' Catagory.DetailsClass in the type list is the entity's details type; the helper
                ' turns the implementation link into a typed Catagory using d._Catagory.
                Return d.GetImplementationValue(Of Catagory, Catagory.DetailsClass)(Catagory, d._Catagory)
            End Function

            Private Shared Sub _Catagory_SetImplementationValue(d As DetailsClass, v As Catagory)
                ' The lambda is how the helper writes the chosen implementation object onto
                ' i.Catagory; the helper receives the typed value v and the link's Data field, so
                ' the typed and raw sides are updated in one call.
                d.SetImplementationValue(Of Catagory, Catagory.DetailsClass)(Catagory, d._Catagory, Sub(i As IImplementation, ev As IEntityImplementation) i.Catagory = ev, v)
            End Sub

            Private Shared Sub _Catagory_Refresh(d As DetailsClass)
                ' Asks the base to reload the Catagory link using its Entry and Data field, so the
                ' typed value follows the implementation side after it changes.
                d.RefreshNavigationProperty(Of Catagory)(Catagory, d._Catagory)
            End Sub

            Private Shared Sub _Catagory_OnValueChanged(e As EventItem)
            End Sub

            Private Shared Sub _Dept_Stub(c As DetailsCallback(Of DetailsClass, EntityReferenceProperty(Of EventItem, DetailsClass, Dept).Data), d As DetailsClass, sf As Object)
                c.Invoke(d, d._Dept, sf)
            End Sub

            Private Shared Function _Dept_ComputeIsReadOnly(e As EventItem) As Boolean
                Return False
            End Function

            Private Shared Sub _Dept_Validate(e As EventItem, r As EntityValidationResultsBuilder)
            End Sub

            ''' <summary>
            ''' Returns the raw IEntityImplementation behind the Dept link.
            ''' </summary>
            Private Shared Function _Dept_GetCoreImplementationValue(d As DetailsClass) As IEntityImplementation
                Return d.ImplementationEntity.Dept
            End Function

            Private Shared Function _Dept_GetImplementationValue(d As DetailsClass) As Dept
                ' As for Catagory, the first Dept argument is the shared Entry field, and the
                ' result is the typed Dept built through d._Dept.
                Return d.GetImplementationValue(Of Dept, Dept.DetailsClass)(Dept, d._Dept)
            End Function

            Private Shared Sub _Dept_SetImplementationValue(d As DetailsClass, v As Dept)
                ' Writes the Dept link through the lambda onto i.Dept, in the same way as the
                ' Catagory setter.
                d.SetImplementationValue(Of Dept, Dept.DetailsClass)(Dept, d._Dept, Sub(i As IImplementation, ev As IEntityImplementation) i.Dept = ev, v)
            End Sub

            Private Shared Sub _Dept_Refresh(d As DetailsClass)
                ' Reloads the Dept link from the implementation side.
                d.RefreshNavigationProperty(Of Dept)(Dept, d._Dept)
            End Sub

            Private Shared Sub _Dept_OnValueChanged(e As EventItem)
            End Sub

            Private Shared Sub _Site_Stub(c As DetailsCallback(Of DetailsClass, EntityReferenceProperty(Of EventItem, DetailsClass, Site).Data), d As DetailsClass, sf As Object)
                c.Invoke(d, d._Site, sf)
            End Sub

            Private Shared Function _Site_ComputeIsReadOnly(e As EventItem) As Boolean
                Return False
            End Function

            Private Shared Sub _Site_Validate(e As EventItem, r As EntityValidationResultsBuilder)
            End Sub

            ''' <summary>
            ''' Returns the raw IEntityImplementation behind the Site link.
            ''' </summary>
            Private Shared Function _Site_GetCoreImplementationValue(d As DetailsClass) As IEntityImplementation
                Return d.ImplementationEntity.Site
            End Function

            Private Shared Function _Site_GetImplementationValue(d As DetailsClass) As Site
                ' The first Site argument is the shared Entry field; the typed Site is produced
                ' through d._Site.
                Return d.GetImplementationValue(Of Site, Site.DetailsClass)(Site, d._Site)
            End Function

            Private Shared Sub _Site_SetImplementationValue(d As DetailsClass, v As Site)
                ' Writes the Site link through the lambda onto i.Site, in the same way as the
                ' other two reference setters.
                d.SetImplementationValue(Of Site, Site.DetailsClass)(Site, d._Site, Sub(i As IImplementation, ev As IEntityImplementation) i.Site = ev, v)
            End Sub

            Private Shared Sub _Site_Refresh(d As DetailsClass)
                ' Reloads the Site link from the implementation side.
                d.RefreshNavigationProperty(Of Site)(Site, d._Site)
            End Sub

            Private Shared Sub _Site_OnValueChanged(e As EventItem)
            End Sub

            Private Shared Sub _ScheduleEvents_Stub(c As DetailsCallback(Of DetailsClass, EntityCollectionProperty(Of EventItem, DetailsClass, ScheduleEvent).Data), d As DetailsClass, sf As Object)
                ' Hands the collection-kind Data field to the callback, the same stub pattern used
                ' for storage and reference properties.
                c.Invoke(d, d._ScheduleEvents, sf)
            End Sub

            Private Shared Function _ScheduleEvents_GetReferencedEntities(d As DetailsClass) As IEnumerable(Of ScheduleEvent)
                ' ScheduleEvents here is the shared collection Entry, not the entity property; the
                ' helper yields typed ScheduleEvent entities using that Entry and
                ' d._ScheduleEvents.
                Return d.GetReferencedEntities(Of ScheduleEvent, ScheduleEvent.DetailsClass)(ScheduleEvents, d._ScheduleEvents)
            End Function

            Private Shared Function _ScheduleEvents_GetEntityCollection(d As DetailsClass) As IEnumerable
                ' Returns the implementation's raw, untyped IEnumerable of related rows, which the
                ' typed reader above builds on.
                Return d.ImplementationEntity.ScheduleEvents
            End Function

        End Class

        ''' <summary>
        ''' The contract the storage-side object must satisfy; member names and types must stay in
        ''' step with the Get and Set callbacks above, since each callback reads or writes the
        ''' member of the same name.
        ''' </summary>
        Public Interface IImplementation
            Inherits IEntityImplementation

            ''' <summary>
            ''' ReadOnly here, which is why the ID Entry has no set-implementation callback.
            ''' </summary>
            ReadOnly Property ID As Integer
            Property EventName As String
            ''' <summary>
            ''' Non-nullable, matching EventDate on the entity, so the storage side must always hold
            ''' a date.
            ''' </summary>
            Property EventDate As DateTime
            Property QtyResidentLeaders As Integer?
            Property QtyTenants As Integer?
            Property QtyVolunteers As Integer?
            Property QtyVolunteerHrs As String
            Property Notes As String
            Property fUser As String
            Property QtyBoardMembers As Integer?
            Property QTYBoardMemberHrs As String
            Property QtyStaff As Integer?
            Property QTYStaffHrs As String
            Property QtyCommPresenter As Integer?
            Property QtyCommPresenterHrs As String
            Property DateTimeCreated As DateTime?
            Property QtyResidentLeadersHrs As String
            Property QtyNonTenants As Integer?
            ''' <summary>
            ''' Links are typed as IEntityImplementation on this side; conversion to Catagory, Dept
            ''' or Site happens only through the reference callbacks.
            ''' </summary>
            Property Catagory As IEntityImplementation
            Property Dept As IEntityImplementation
            Property Site As IEntityImplementation
            ''' <summary>
            ''' Read-only and untyped, matching _ScheduleEvents_GetEntityCollection, which returns
            ''' it unchanged.
            ''' </summary>
            ReadOnly Property ScheduleEvents As IEnumerable

        End Interface

    End Class

End Class
