' Defines the Site entity for a LightSwitch data workspace: a Site has an integer ID that callers
' can only read, a writable SiteName and a collection of related EventItem entities. Each public
' property on Site forwards to EntityDetails together with one shared entry from
' PropertySetProperties. Each entry carries delegates that reach either the per-instance storage
' fields in DetailsClass or the IImplementation object behind it. The shared constructor of
' DetailsClass builds the entity-level entry and makes sure the property entries exist. EventItems
' returns the related items as a collection, while EventItemsQuery returns them as a query built
' from the same entry.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports Microsoft.LightSwitch
Imports Microsoft.LightSwitch.Framework
Imports Microsoft.LightSwitch.Framework.Base
Imports Microsoft.LightSwitch.Details.Framework
Imports Microsoft.LightSwitch.Details.Framework.Base

<GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
Public NotInheritable Class Site
    Inherits EntityObject(Of Site, Site.DetailsClass)

    <GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
    <DebuggerNonUserCode>
    Public Sub New()
        ' Chains to the set-taking constructor with Nothing, so a Site made this way starts
        ' without an entity set, while all setup still runs through that one constructor.
        Me.New(Nothing)
    End Sub

    <DebuggerNonUserCode>
    <GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
    Public Sub New(entitySet As Global.Microsoft.LightSwitch.Framework.EntitySet(Of Site))
        ' Visual Basic requires the base constructor to run first, so Initialize sees a fully
        ' built object and sets up the details state before any property getter below can use it.
        MyBase.New(entitySet)
        EntityDetails(Of Site, Site.DetailsClass).Initialize(Me)
    End Sub

    <DebuggerNonUserCode>
    <GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
    Private ReadOnly Property Application As IApplication(Of Global.LightSwitchApplication.DataWorkspace)
        Get
            ' Returns the shared current application rather than anything tied to this Site, so
            ' every Site sees the same instance.
            Return Global.LightSwitchApplication.Application.Current
        End Get
    End Property

    <GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
    <DebuggerNonUserCode>
    Private ReadOnly Property DataWorkspace As Global.LightSwitchApplication.DataWorkspace
        Get
            ' Walks from this entity's details to its entity set, then to its data service and
            ' then to the workspace; DirectCast throws InvalidCastException if that workspace is
            ' not a LightSwitchApplication.DataWorkspace.
            Return DirectCast(Me.Details.EntitySet.Details.DataService.Details.DataWorkspace, Global.LightSwitchApplication.DataWorkspace)
        End Get
    End Property

    <GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
    <DebuggerNonUserCode>
    Public ReadOnly Property ID As Integer
        Get
            ' ID has a getter only, and its entry passes Nothing where SiteName passes a set
            ' delegate; IImplementation also declares it ReadOnly, so nothing in this class writes
            ' an ID.
            Return EntityDetails(Of Site, Site.DetailsClass).GetValue(Me, Site.DetailsClass.PropertySetProperties.ID)
        End Get
    End Property

    <DebuggerNonUserCode>
    <GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
    Public Property SiteName As String
        Get
            Return EntityDetails(Of Site, Site.DetailsClass).GetValue(Me, Site.DetailsClass.PropertySetProperties.SiteName)
        End Get
        Set(value As String)
            ' The write goes through EntityDetails.SetValue with the SiteName entry rather than
            ' straight into _SiteName, so the entry and the delegates it holds decide how the
            ' value is stored.
            EntityDetails(Of Site, Site.DetailsClass).SetValue(Me, Site.DetailsClass.PropertySetProperties.SiteName, value)
        End Set
    End Property

    <DebuggerNonUserCode>
    <GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
    Public ReadOnly Property EventItems As EntityCollection(Of EventItem)
        Get
            ' Returns the related items as an EntityCollection, resolved through the EventItems
            ' entry.
            Return EntityDetails(Of Site, Site.DetailsClass).GetValue(Me, Site.DetailsClass.PropertySetProperties.EventItems)
        End Get
    End Property

    <GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
    <DebuggerNonUserCode>
    Public ReadOnly Property EventItemsQuery As IDataServiceQueryable(Of EventItem)
        Get
            ' Uses the same EventItems entry as the property above but asks GetQuery for an
            ' IDataServiceQueryable, so callers can compose a query instead of taking the
            ' collection.
            Return EntityDetails(Of Site, Site.DetailsClass).GetQuery(Me, Site.DetailsClass.PropertySetProperties.EventItems)
        End Get
    End Property

    ''' <summary>
    ''' Holds the per-instance storage for each Site property and the shared entries that tie them
    ''' together; its type arguments fix the implementation interface, property set, command set and
    ''' method set the base class works with.
    ''' </summary>
    <EditorBrowsable(EditorBrowsableState.Never)>
    <DebuggerNonUserCode>
    <GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
    Public NotInheritable Class DetailsClass
        Inherits EntityDetails(Of Site, Site.DetailsClass, Site.DetailsClass.IImplementation, Site.DetailsClass.PropertySet, EntityCommandSet(Of Site, Site.DetailsClass), EntityMethodSet(Of Site, Site.DetailsClass))

        ''' <summary>
        ''' Built once in the shared constructor and shared by every Site; it keeps the create,
        ''' created and save-with-errors delegates defined below.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private Shared ReadOnly __SiteEntry As EntityDetails(Of Site, Site.DetailsClass).Entry

        ''' <summary>
        ''' Per-instance storage for ID, reached from the shared ID entry only through _ID_Stub.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _ID As EntityStorageProperty(Of Site, Site.DetailsClass, Integer).Data

        ''' <summary>
        ''' Per-instance storage for SiteName, reached only through _SiteName_Stub.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _SiteName As EntityStorageProperty(Of Site, Site.DetailsClass, String).Data

        ''' <summary>
        ''' Per-instance data for the EventItems collection, reached through _EventItems_Stub and
        ''' read by _EventItems_GetReferencedEntities.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _EventItems As EntityCollectionProperty(Of Site, Site.DetailsClass, EventItem).Data

        Shared Sub New()
            ' The three delegates let the shared entry create a Site in a given set, react once
            ' one is created and decide whether saving with errors is allowed.
            __SiteEntry = New EntityDetails(Of Site, Site.DetailsClass).Entry(New Func(Of Global.Microsoft.LightSwitch.Framework.EntitySet(Of Site), Site)(AddressOf __Site_CreateNew), New Action(Of Site)(AddressOf __Site_Created), New Func(Of Site, Boolean)(AddressOf __Site_AllowSaveWithErrors))
            ' The local is never used; reading a shared field of PropertySetProperties makes sure
            ' the initializers of that class, which build the ID, SiteName and EventItems entries,
            ' have run before this constructor ends.
            Dim initializeEntry As EntityStorageProperty(Of Site, Site.DetailsClass, Integer).Entry = Site.DetailsClass.PropertySetProperties.ID
        End Sub

        Private Shared Function __Site_CreateNew(es As Global.Microsoft.LightSwitch.Framework.EntitySet(Of Site)) As Site
            ' Passes the set straight to the public constructor, so entities made through the
            ' entry go through the same Initialize call as those made directly.
            Return New Site(es)
        End Function

        ''' <summary>
        ''' Empty, so creating a Site does nothing beyond construction.
        ''' </summary>
        Private Shared Sub __Site_Created(e As Site)
        End Sub

        Private Shared Function __Site_AllowSaveWithErrors(e As Site) As Boolean
            ' Answers False for every Site, whatever its validation state.
            Return False
        End Function

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Shadows hides the base members of the same names; these three return the base values
        ''' unchanged, and Properties is typed as PropertySet so callers get the named accessors
        ''' below without a cast.
        ''' </summary>
        Public Shadows ReadOnly Property Commands As EntityCommandSet(Of Site, Site.DetailsClass)
            Get
                Return MyBase.Commands
            End Get
        End Property

        Public Shadows ReadOnly Property Methods As EntityMethodSet(Of Site, Site.DetailsClass)
            Get
                Return MyBase.Methods
            End Get
        End Property

        Public Shadows ReadOnly Property Properties As Site.DetailsClass.PropertySet
            Get
                Return MyBase.Properties
            End Get
        End Property

        ''' <summary>
        ''' Gives named, typed access to the property objects the base set stores, each looked up by
        ''' its entry in PropertySetProperties.
        ''' </summary>
        <GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
        <EditorBrowsable(EditorBrowsableState.Never)>
        <DebuggerNonUserCode>
        Public NotInheritable Class PropertySet
            Inherits EntityPropertySet(Of Site, Site.DetailsClass)

            Public Sub New()
            End Sub

            Public ReadOnly Property ID As EntityStorageProperty(Of Site, Site.DetailsClass, Integer)
                Get
                    ' TryCast returns Nothing instead of throwing if the stored item is not an
                    ' Integer storage property, so a mismatched item shows up here as Nothing.
                    Return TryCast(MyBase.GetItem(Site.DetailsClass.PropertySetProperties.ID), EntityStorageProperty(Of Site, Site.DetailsClass, Integer))
                End Get
            End Property

            Public ReadOnly Property SiteName As EntityStorageProperty(Of Site, Site.DetailsClass, String)
                Get
                    Return TryCast(MyBase.GetItem(Site.DetailsClass.PropertySetProperties.SiteName), EntityStorageProperty(Of Site, Site.DetailsClass, String))
                End Get
            End Property

            Public ReadOnly Property EventItems As EntityCollectionProperty(Of Site, Site.DetailsClass, EventItem)
                Get
                    Return TryCast(MyBase.GetItem(Site.DetailsClass.PropertySetProperties.EventItems), EntityCollectionProperty(Of Site, Site.DetailsClass, EventItem))
                End Get
            End Property
        End Class

        ''' <summary>
        ''' One shared entry per property, each built once when this class initializes; every entry
        ''' carries the property's name as a string and the private shared delegates defined below.
        ''' </summary>
        <GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
        <EditorBrowsable(EditorBrowsableState.Never)>
        <DebuggerNonUserCode>
        Friend Class PropertySetProperties

            ''' <summary>
            ''' The set-implementation slot is Nothing here, matching the read-only ID in
            ''' IImplementation, whereas the SiteName entry fills that slot with
            ''' _SiteName_SetImplementationValue.
            ''' </summary>
            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly ID As New EntityStorageProperty(Of Site, Site.DetailsClass, Integer).Entry("ID", New DetailsStub(Of Site.DetailsClass, EntityStorageProperty(Of Site, Site.DetailsClass, Integer).Data)(AddressOf _ID_Stub), New Func(Of Site, Boolean)(AddressOf _ID_ComputeIsReadOnly), New Action(Of Site, EntityValidationResultsBuilder)(AddressOf _ID_Validate), New Func(Of Site.DetailsClass, Integer)(AddressOf _ID_GetImplementationValue), Nothing, New Action(Of Site)(AddressOf _ID_OnValueChanged))

            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly SiteName As New EntityStorageProperty(Of Site, Site.DetailsClass, String).Entry("SiteName", New DetailsStub(Of Site.DetailsClass, EntityStorageProperty(Of Site, Site.DetailsClass, String).Data)(AddressOf _SiteName_Stub), New Func(Of Site, Boolean)(AddressOf _SiteName_ComputeIsReadOnly), New Action(Of Site, EntityValidationResultsBuilder)(AddressOf _SiteName_Validate), New Func(Of Site.DetailsClass, String)(AddressOf _SiteName_GetImplementationValue), New Action(Of Site.DetailsClass, String)(AddressOf _SiteName_SetImplementationValue), New Action(Of Site)(AddressOf _SiteName_OnValueChanged))

            ''' <summary>
            ''' A collection entry takes a different set of delegates: the stub, a typed list of
            ''' referenced entities and the untyped collection from the implementation.
            ''' </summary>
            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly EventItems As New EntityCollectionProperty(Of Site, Site.DetailsClass, EventItem).Entry("EventItems", New DetailsStub(Of Site.DetailsClass, EntityCollectionProperty(Of Site, Site.DetailsClass, EventItem).Data)(AddressOf _EventItems_Stub), New Func(Of Site.DetailsClass, IEnumerable(Of EventItem))(AddressOf _EventItems_GetReferencedEntities), New Func(Of Site.DetailsClass, IEnumerable)(AddressOf _EventItems_GetEntityCollection))

            <DebuggerNonUserCode>
            Public Sub New()
            End Sub

            Private Shared Sub _ID_Stub(c As DetailsCallback(Of Site.DetailsClass, EntityStorageProperty(Of Site, Site.DetailsClass, Integer).Data), d As Site.DetailsClass, sf As Object)
                ' Hands the callback this instance's _ID field together with sf, so the one shared
                ' stub serves every Site instance.
                c.Invoke(d, d._ID, sf)
            End Sub

            Private Shared Function _ID_ComputeIsReadOnly(e As Site) As Boolean
                ' Always False, so this hook never marks ID read-only, even though Site exposes no
                ' setter for it.
                Return False
            End Function

            ''' <summary>
            ''' Empty, so ID adds no validation results.
            ''' </summary>
            Private Shared Sub _ID_Validate(e As Site, r As EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _ID_GetImplementationValue(d As Site.DetailsClass) As Integer
                ' Reads from the implementation object, not from _ID.
                Return d.ImplementationEntity.ID
            End Function

            Private Shared Sub _ID_OnValueChanged(e As Site)
            End Sub

            Private Shared Sub _SiteName_Stub(c As DetailsCallback(Of Site.DetailsClass, EntityStorageProperty(Of Site, Site.DetailsClass, String).Data), d As Site.DetailsClass, sf As Object)
                ' Same pattern as _ID_Stub, handing over this instance's _SiteName field.
                c.Invoke(d, d._SiteName, sf)
            End Sub

            Private Shared Function _SiteName_ComputeIsReadOnly(e As Site) As Boolean
                ' Always False, so SiteName stays editable as far as this hook goes.
                Return False
            End Function

            ''' <summary>
            ''' Empty, so any string, including Nothing, passes this hook without results.
            ''' </summary>
            Private Shared Sub _SiteName_Validate(e As Site, r As EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _SiteName_GetImplementationValue(d As Site.DetailsClass) As String
                Return d.ImplementationEntity.SiteName
            End Function

            Private Shared Sub _SiteName_SetImplementationValue(d As Site.DetailsClass, v As String)
                ' Writes to the implementation object; the value is passed on unchanged.
                d.ImplementationEntity.SiteName = v
            End Sub

            Private Shared Sub _SiteName_OnValueChanged(e As Site)
            End Sub

            Private Shared Sub _EventItems_Stub(c As DetailsCallback(Of Site.DetailsClass, EntityCollectionProperty(Of Site, Site.DetailsClass, EventItem).Data), d As Site.DetailsClass, sf As Object)
                ' Hands over this instance's _EventItems data so the shared collection entry can
                ' work on it.
                c.Invoke(d, d._EventItems, sf)
            End Sub

            Private Shared Function _EventItems_GetReferencedEntities(d As Site.DetailsClass) As IEnumerable(Of EventItem)
                ' Passes both the shared entry and this instance's data, letting the base class
                ' work out which EventItem entities this Site refers to.
                Return d.GetReferencedEntities(Of EventItem, EventItem.DetailsClass)(EventItems, d._EventItems)
            End Function

            Private Shared Function _EventItems_GetEntityCollection(d As Site.DetailsClass) As IEnumerable
                ' Returned as plain IEnumerable because IImplementation types EventItems that way.
                Return d.ImplementationEntity.EventItems
            End Function
        End Class

        ''' <summary>
        ''' Contract for the object behind ImplementationEntity; because ID is ReadOnly here, no set
        ''' delegate exists for it.
        ''' </summary>
        Public Interface IImplementation
            Inherits Global.Microsoft.LightSwitch.Internal.IEntityImplementation

            ReadOnly Property ID As Integer
            Property SiteName As String
            ReadOnly Property EventItems As IEnumerable
        End Interface
    End Class

End Class
