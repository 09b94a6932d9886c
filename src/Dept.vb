''' <summary>
''' Represents the Dept entity. </summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")> _
Public NotInheritable Class Dept
    Inherits Global.Microsoft.LightSwitch.Framework.Base.EntityObject(Of Dept, Dept.DetailsClass)


    ''' <summary>
    ''' Initializes a new instance of the Dept class. </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")> _
    Public Sub New()
        ' This passes Nothing, so the instance starts with no entity set. DataWorkspace reaches
        ' the workspace through Details.EntitySet, which this constructor does not supply.
        Me.New(Nothing)
    End Sub

    ''' <summary>
    ''' Initializes a new instance of the Dept class. </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")> _
    Public Sub New(ByVal entitySet As Global.Microsoft.LightSwitch.Framework.EntitySet(Of Dept))
        MyBase.New(entitySet)
        ' The base constructor runs first, and only then are the details initialized. Every
        ' property getter and setter below goes through EntityDetails with Me, so this step must
        ' finish before any field is read.
        Global.Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of Dept, DetailsClass).Initialize(Me)

    End Sub

    ''' <summary>
    ''' Gets the logical Application object for this model. </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")> _
    Private ReadOnly Property Application() As Global.Microsoft.LightSwitch.IApplication(Of DataWorkspace)
        Get
            ' This returns the single current application rather than anything stored on this
            ' entity.
            Return Global.LightSwitchApplication.Application.Current
        End Get
    End Property

    ''' <summary>
    ''' Gets the named data source data workspace. </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")> _
    Private ReadOnly Property DataWorkspace() As DataWorkspace
        Get
            ' The workspace is found by walking from this entity to its set, then to the data
            ' service and then to that service's workspace. It is therefore only reachable once
            ' the entity belongs to a set.
            Return Me.Details.EntitySet.Details.DataService.Details.DataWorkspace
        End Get
    End Property

    ''' <summary>
    ''' Gets the ID property value. </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")> _
    Public ReadOnly Property ID() As Integer
        Get
            ' ID has no setter here, and the ID entry passes Nothing for its set-implementation
            ' callback. Because of this, code can only read ID through this path.
            Return Global.Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of Dept, DetailsClass).GetValue(Of Integer)(Me, DetailsClass.PropertySetProperties.ID)
        End Get
    End Property

    ''' <summary>
    ''' Gets or sets the DepartmentName property value. </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")> _
    Public Property DepartmentName() As String
        Get
            Return Global.Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of Dept, DetailsClass).GetValue(Of String)(Me, DetailsClass.PropertySetProperties.DepartmentName)
        End Get
        Set(ByVal value As String)
            ' The write goes through the DepartmentName entry, which reaches the backing object
            ' only through _DepartmentName_SetImplementationValue.
            Global.Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of Dept, DetailsClass).SetValue(Of String)(Me, DetailsClass.PropertySetProperties.DepartmentName, value)
        End Set
    End Property

    ''' <summary>
    ''' Gets the EventItems property value. </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")> _
    Public ReadOnly Property EventItems() As Global.Microsoft.LightSwitch.Framework.EntityCollection(Of EventItem)
        Get
            ' The type argument is the element type EventItem, and the value comes back as an
            ' EntityCollection of EventItem.
            Return Global.Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of Dept, DetailsClass).GetValue(Of EventItem)(Me, DetailsClass.PropertySetProperties.EventItems)
        End Get
    End Property

    ''' <summary>
    ''' Gets the IQueryable object that can be used as a basis to query over the EventItems property value. </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")> _
    Public ReadOnly Property EventItemsQuery() As Global.Microsoft.LightSwitch.IDataServiceQueryable(Of EventItem)
        Get
            ' This returns a query rather than the loaded collection. It is keyed by the same
            ' EventItems entry as the EventItems property, so both follow the same navigation.
            Return Global.Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of Dept, DetailsClass).GetQuery(Of EventItem)(Me, DetailsClass.PropertySetProperties.EventItems)
        End Get
    End Property

    ''' <summary>
    ''' Provides public ways to modify an instance of the Dept entity. </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")> _
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)> _
    Public NotInheritable Class DetailsClass
        Inherits Global.Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of Dept, DetailsClass, DetailsClass.IImplementation, DetailsClass.PropertySet, Global.Microsoft.LightSwitch.Details.Framework.EntityCommandSet(Of Dept, DetailsClass), Global.Microsoft.LightSwitch.Details.Framework.EntityMethodSet(Of Dept, DetailsClass))

        <Global.System.Diagnostics.DebuggerBrowsableAttribute(Global.System.Diagnostics.DebuggerBrowsableState.Never)> _
        Private Shared ReadOnly __DeptEntry As Global.Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of Dept, DetailsClass).Entry

        ''' <summary>
        ''' This holds per-instance storage for ID. It is reached only through _ID_Stub.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerBrowsableAttribute(Global.System.Diagnostics.DebuggerBrowsableState.Never)> _
        Private _ID As Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Dept, DetailsClass, Integer).Data

        <Global.System.Diagnostics.DebuggerBrowsableAttribute(Global.System.Diagnostics.DebuggerBrowsableState.Never)> _
        Private _DepartmentName As Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Dept, DetailsClass, String).Data

        <Global.System.Diagnostics.DebuggerBrowsableAttribute(Global.System.Diagnostics.DebuggerBrowsableState.Never)> _
        Private _EventItems As Global.Microsoft.LightSwitch.Details.Framework.EntityCollectionProperty(Of Dept, DetailsClass, EventItem).Data

        ''' <summary>
        ''' The shared constructor runs once, before DetailsClass is first used. It registers the
        ''' factory, created and save-with-errors callbacks for Dept. It also reads
        ''' PropertySetProperties.ID, which makes the runtime run that class's shared field
        ''' initializers here, so the ID, DepartmentName and EventItems entries exist as soon as the
        ''' Dept entry does.
        ''' </summary>
        Shared Sub New()
            __DeptEntry = New Global.Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of Dept, DetailsClass).Entry(AddressOf __Dept_CreateNew, AddressOf __Dept_Created, AddressOf __Dept_AllowSaveWithErrors)

            ' Dept
            Dim p0 = PropertySetProperties.ID
        End Sub

        ''' <summary>Creates a new instance of this entity type</summary>
        Private Shared Function __Dept_CreateNew(es As Global.Microsoft.LightSwitch.Framework.EntitySet(Of Dept)) As Dept
            ' The factory hands the given entity set to the new Dept. Instances made through this
            ' path belong to that set, unlike ones made with the parameterless constructor.
            Return New Dept(es)
        End Function

        ''' <summary>Invoked after an instance of this entity type has been created</summary>
        Private Shared Sub __Dept_Created(e As Dept)

        End Sub

        ''' <summary>Returns whether this entity can be saved when it has errors</summary>
        Private Shared Function __Dept_AllowSaveWithErrors(e As Dept) As Boolean
            ' This hook always returns False, so it never lets a Dept that has validation errors
            ' be saved.
            Return False
        End Function

        ''' <summary>
        ''' Initializes a new instance of the Dept.DetailsClass class.</summary>
        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Gets the command set which contains Commands that are associated with this entity.</summary>
        Public Shadows ReadOnly Property Commands() As Global.Microsoft.LightSwitch.Details.Framework.EntityCommandSet(Of Dept, DetailsClass)
            Get
                Return MyBase.Commands
            End Get
        End Property

        ''' <summary>
        ''' Gets the method set which contains methods that are associated with this entity.</summary>
        Public Shadows ReadOnly Property Methods() As Global.Microsoft.LightSwitch.Details.Framework.EntityMethodSet(Of Dept, DetailsClass)
            Get
                Return MyBase.Methods
            End Get
        End Property

        ''' <summary>
        ''' Gets the group of properties that contains details about each individual property that is a member of the set.</summary>
        Public Shadows ReadOnly Property Properties() As PropertySet
            Get
                ' Shadows hides the base member instead of overriding it. A caller holding a
                ' base-class reference gets the base member.
                Return MyBase.Properties
            End Get
        End Property

        ''' <summary>
        ''' Provides details about the set of properties which are associated with this entity type.</summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)> _
        Public NotInheritable Class PropertySet
            Inherits Global.Microsoft.LightSwitch.Details.Framework.Base.EntityPropertySet(Of Dept, DetailsClass)

    
            ''' <summary>
            ''' Initializes a new instance of the Dept.DetailsClass.PropertySet class.</summary>
            Public Sub New()
                MyBase.New()
            End Sub
    
            ''' <summary>
            ''' Gets the property details for the ID property. </summary>
            Public ReadOnly Property ID() As Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Dept, DetailsClass, Integer)
                Get
                    ' TryCast gives Nothing instead of throwing when the item stored under the ID
                    ' key is not an Integer storage property.
                    Return TryCast(MyBase.GetItem(PropertySetProperties.ID), Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Dept, DetailsClass, Integer))
                End Get
            End Property

            ''' <summary>
            ''' Gets the property details for the DepartmentName property. </summary>
            Public ReadOnly Property DepartmentName() As Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Dept, DetailsClass, String)
                Get
                    ' TryCast gives Nothing if the item under the DepartmentName key is not a
                    ' String storage property.
                    Return TryCast(MyBase.GetItem(PropertySetProperties.DepartmentName), Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Dept, DetailsClass, String))
                End Get
            End Property

            ''' <summary>
            ''' Gets the property details for the EventItems property. </summary>
            Public ReadOnly Property EventItems() As Global.Microsoft.LightSwitch.Details.Framework.EntityCollectionProperty(Of Dept, DetailsClass, EventItem)
                Get
                    ' TryCast gives Nothing if the item under the EventItems key is not a
                    ' collection property of EventItem.
                    Return TryCast(MyBase.GetItem(PropertySetProperties.EventItems), Global.Microsoft.LightSwitch.Details.Framework.EntityCollectionProperty(Of Dept, DetailsClass, EventItem))
                End Get
            End Property

        End Class

        ''' <summary>
        ''' Provides details about each property that is associated with this entity type.</summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")> _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)> _
        Friend Class PropertySetProperties

    
            ''' <summary> Defaultable Scalar Property: ID</summary>
            <Global.System.Diagnostics.DebuggerBrowsableAttribute(Global.System.Diagnostics.DebuggerBrowsableState.Never)> _
            Public Shared ReadOnly ID As Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Dept, DetailsClass, Integer).Entry = New Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Dept, DetailsClass, Integer).Entry("ID", New Global.Microsoft.LightSwitch.Details.Framework.Base.DetailsStub(Of DetailsClass, Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Dept, DetailsClass, Integer).Data)(AddressOf _ID_Stub), AddressOf _ID_ComputeIsReadOnly, AddressOf _ID_Validate, AddressOf _ID_GetImplementationValue, Nothing, AddressOf _ID_OnValueChanged)

            ''' <summary> Scalar Property: DepartmentName</summary>
            <Global.System.Diagnostics.DebuggerBrowsableAttribute(Global.System.Diagnostics.DebuggerBrowsableState.Never)> _
            Public Shared ReadOnly DepartmentName As Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Dept, DetailsClass, String).Entry = New Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Dept, DetailsClass, String).Entry("DepartmentName", New Global.Microsoft.LightSwitch.Details.Framework.Base.DetailsStub(Of DetailsClass, Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Dept, DetailsClass, String).Data)(AddressOf _DepartmentName_Stub), AddressOf _DepartmentName_ComputeIsReadOnly, AddressOf _DepartmentName_Validate, AddressOf _DepartmentName_GetImplementationValue, AddressOf _DepartmentName_SetImplementationValue, AddressOf _DepartmentName_OnValueChanged)

            ''' <summary> Group Property: EventItems</summary>
            <Global.System.Diagnostics.DebuggerBrowsableAttribute(Global.System.Diagnostics.DebuggerBrowsableState.Never)> _
            Public Shared ReadOnly EventItems As Global.Microsoft.LightSwitch.Details.Framework.EntityCollectionProperty(Of Dept, DetailsClass, EventItem).Entry = New Global.Microsoft.LightSwitch.Details.Framework.EntityCollectionProperty(Of Dept, DetailsClass, EventItem).Entry("EventItems", New Global.Microsoft.LightSwitch.Details.Framework.Base.DetailsStub(Of DetailsClass, Global.Microsoft.LightSwitch.Details.Framework.EntityCollectionProperty(Of Dept, DetailsClass, EventItem).Data)(AddressOf _EventItems_Stub), AddressOf _EventItems_GetReferencedEntities, AddressOf _EventItems_GetEntityCollection)

    
            ''' <summary>
            ''' Initializes a new instance of the Dept.DetailsClass.PropertySetProperties class.</summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
            Public Sub New()
                MyBase.New()
            End Sub
    
            ''' <summary>Stub method for ID.</summary>
            Private Shared Sub _ID_Stub(c As Global.Microsoft.LightSwitch.Details.Framework.Base.DetailsCallback(Of DetailsClass, Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Dept, DetailsClass, Integer).Data), d As DetailsClass, sf As Object)
                ' This lets the shared ID entry reach this instance's private _ID field. The
                ' callback receives d, the field and sf unchanged.
                c.Invoke(d, d._ID, sf)
            End Sub
    
            ''' <summary>Returns whether or not ID is read only</summary>
            Private Shared Function _ID_ComputeIsReadOnly(e As Dept) As Boolean
                ' This hook always returns False for ID. ID is read-only on Dept because it has no
                ' setter, not because of this result.
                Return False
            End Function
    
            ''' <summary>Validates an instance of Dept</summary>
            Private Shared Sub _ID_Validate(e As Dept, r As Global.Microsoft.LightSwitch.EntityValidationResultsBuilder)

            End Sub
    
            ''' <summary>Returns the value of the ID property</summary>
            Private Shared Function _ID_GetImplementationValue(d As DetailsClass) As Integer
                ' The value is read from the IImplementation backing object, not from the storage
                ' field.
                Return d.ImplementationEntity.ID
            End Function
    
            ''' <summary>Handles any additional logic when the value of ID changes.</summary>
            Private Shared Sub _ID_OnValueChanged(e As Dept)

            End Sub
    
            ''' <summary>Stub method for DepartmentName.</summary>
            Private Shared Sub _DepartmentName_Stub(c As Global.Microsoft.LightSwitch.Details.Framework.Base.DetailsCallback(Of DetailsClass, Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Dept, DetailsClass, String).Data), d As DetailsClass, sf As Object)
                ' This gives the shared DepartmentName entry access to the private _DepartmentName
                ' storage of instance d.
                c.Invoke(d, d._DepartmentName, sf)
            End Sub
    
            ''' <summary>Returns whether or not DepartmentName is read only</summary>
            Private Shared Function _DepartmentName_ComputeIsReadOnly(e As Dept) As Boolean
                ' This hook always returns False, so DepartmentName is never computed as read-only
                ' here.
                Return False
            End Function
    
            ''' <summary>Validates an instance of Dept</summary>
            Private Shared Sub _DepartmentName_Validate(e As Dept, r As Global.Microsoft.LightSwitch.EntityValidationResultsBuilder)

            End Sub
    
            ''' <summary>Returns the value of the DepartmentName property</summary>
            Private Shared Function _DepartmentName_GetImplementationValue(d As DetailsClass) As String
                ' This reads the current value from the implementation entity that backs this
                ' Dept.
                Return d.ImplementationEntity.DepartmentName
            End Function
    
            ''' <summary>Sets the value of the DepartmentName property</summary>
            Private Shared Sub _DepartmentName_SetImplementationValue(d As DetailsClass, v As String)
                ' This is the only write path registered for DepartmentName, and it stores the
                ' value straight on the implementation entity.
                d.ImplementationEntity.DepartmentName = v
            End Sub
    
            ''' <summary>Handles any additional logic when the value of DepartmentName changes.</summary>
            Private Shared Sub _DepartmentName_OnValueChanged(e As Dept)

            End Sub
    
            ''' <summary>Gets the stub method for the EventItems property</summary>
            Private Shared Sub _EventItems_Stub(c As Global.Microsoft.LightSwitch.Details.Framework.Base.DetailsCallback(Of DetailsClass, Global.Microsoft.LightSwitch.Details.Framework.EntityCollectionProperty(Of Dept, DetailsClass, EventItem).Data), d As DetailsClass, sf As Object)
                ' This gives the shared EventItems entry access to the private _EventItems data of
                ' instance d.
                c.Invoke(d, d._EventItems, sf)
            End Sub
    
            ''' <summary>Returns a collection of entities that are associated with the EventItems property.</summary>
            Private Shared Function _EventItems_GetReferencedEntities(d As DetailsClass) As System.Collections.Generic.IEnumerable(Of EventItem)
                ' The framework's referenced-entity lookup receives both the shared EventItems
                ' entry and this instance's _EventItems data.
                Return d.GetReferencedEntities(Of EventItem, EventItem.DetailsClass)(PropertySetProperties.EventItems, d._EventItems)
            End Function
    
            ''' <summary>Returns the collection that is referred to by the EventItems property.</summary>
            Private Shared Function _EventItems_GetEntityCollection(d As DetailsClass) As System.Collections.IEnumerable
                ' This returns the implementation's collection as the non-generic IEnumerable that
                ' IImplementation declares.
                Return d.ImplementationEntity.EventItems
            End Function
    
        End Class

        ''' <summary>
        ''' Represents the implementation of Dept</summary>
        Public Interface IImplementation
            Inherits Global.Microsoft.LightSwitch.Internal.IEntityImplementation
            ''' <summary>
            ''' This is the contract the backing implementation must meet. ID has no setter,
            ''' matching the read-only Dept.ID.
            ''' </summary>
            ReadOnly Property ID() As Integer
            Property DepartmentName() As String
            ''' <summary>
            ''' The member is the non-generic IEnumerable, so the implementation does not have to
            ''' expose a typed collection.
            ''' </summary>
            ReadOnly Property EventItems() As Global.System.Collections.IEnumerable
        End Interface
    
    End Class

End Class
