' Stand-in for the LightSwitch server runtime: entities, their details and their property entries.
' An entity keeps no values of its own; each generated entry reads and writes the implementation
' entity that the application's data service implementation creates.

Imports System.ComponentModel
Imports System.Runtime.CompilerServices
Imports Microsoft.LightSwitch
Imports Microsoft.LightSwitch.Details.Framework
Imports Microsoft.LightSwitch.Details.Framework.Base
Imports Microsoft.LightSwitch.Framework
Imports Microsoft.LightSwitch.Framework.Base
Imports Microsoft.LightSwitch.Internal

Namespace Microsoft.LightSwitch.Details.Framework.Base

    ''' <summary>
    ''' Generated entity classes route each property read and write through the shared GetValue and
    ''' SetValue methods, passing a per-property Entry whose delegates reach the implementation
    ''' entity that the details object holds. Initialize pairs a new entity with a fresh details
    ''' object and, when the entity was built for a set, with an implementation taken from that set.
    ''' Each Entry adds itself to PropertyEntries when constructed, and RaisePropertyChanged looks
    ''' entries up there by name. Find runs the details class's static constructor first so that the
    ''' type entry is registered before the dictionary lookup. Slot.Read gets per-property objects
    ''' through the stub delegate, creating them on first read.
    ''' </summary>
    Public Delegate Sub DetailsCallback(Of TDetails, TData)(d As TDetails, ByRef data As TData, state As Object)

    ''' <summary>Hands the callback the per-instance field that one shared entry stands for.</summary>
    Public Delegate Sub DetailsStub(Of TDetails, TData)(callback As DetailsCallback(Of TDetails, TData), d As TDetails, state As Object)

    ''' <summary>The per-instance Data fields of the generated classes each hold one object.</summary>
    Friend Interface ISlot
        Property Value As Object
    End Interface

    ''' <summary>Reads the object held in a generated Data field, creating it on first use.</summary>
    Friend NotInheritable Class Slot(Of TDetails, TData As {Structure, ISlot})
        Private _create As Func(Of Object)
        Private _value As Object

        Private Sub Visit(d As TDetails, ByRef data As TData, state As Object)
            If data.Value Is Nothing Then data.Value = _create()
            _value = data.Value
        End Sub

        Friend Shared Function Read(stub As DetailsStub(Of TDetails, TData), d As TDetails, create As Func(Of Object)) As Object
            Dim s As New Slot(Of TDetails, TData) With {._create = create}
            stub(AddressOf s.Visit, d, Nothing)
            Return s._value
        End Function
    End Class

    Friend Enum EntityState
        Unchanged
        Added
        Modified
        Deleted
    End Enum

    Friend Enum PropertyKind
        Storage
        Reference
        Collection
    End Enum

    ''' <summary>What the runtime needs of every generated property entry.</summary>
    Friend Interface IPropertyEntry
        ReadOnly Property Name As String
        ReadOnly Property Kind As PropertyKind
        ReadOnly Property ValueType As Type
        ReadOnly Property CanSet As Boolean
        Function GetItem(details As Object) As Object
        Function GetBoxed(entity As Object) As Object
        Sub SetBoxed(entity As Object, value As Object)
        Sub ValidateEntity(entity As Object, results As EntityValidationResultsBuilder)
        Sub ValueChanged(entity As Object)
    End Interface

    ''' <summary>What the runtime needs of a generated entity type entry.</summary>
    Friend Interface IEntityTypeEntry(Of TEntity As Class)
        Function CreateNew(entitySet As EntitySet(Of TEntity)) As TEntity
        Sub Created(entity As TEntity)
        ReadOnly Property Properties As IList(Of IPropertyEntry)
    End Interface

    Friend Interface IEntityDetailsCore
        ReadOnly Property Implementation As IEntityImplementation
        Property State As EntityState
        Property OriginalKey As Object
    End Interface

    Friend Interface IEntityObjectCore
        ReadOnly Property Core As IEntityDetailsCore
    End Interface

    Friend Module EntityTypes
        Private ReadOnly Registered As New Dictionary(Of Type, Object)

        Friend Sub Register(entityType As Type, entry As Object)
            SyncLock Registered
                Registered(entityType) = entry
            End SyncLock
        End Sub

        ''' <summary>The entry that the entity's generated DetailsClass registers when it is first used.</summary>
        Friend Function Find(Of TEntity As Class)() As IEntityTypeEntry(Of TEntity)
            RuntimeHelpers.RunClassConstructor(GetType(TEntity).BaseType.GetGenericArguments()(1).TypeHandle)
            SyncLock Registered
                Return DirectCast(Registered(GetType(TEntity)), IEntityTypeEntry(Of TEntity))
            End SyncLock
        End Function

        Friend Function CoreOf(entity As Object) As IEntityDetailsCore
            Return DirectCast(entity, IEntityObjectCore).Core
        End Function
    End Module

    ''' <summary>
    ''' Per-entity state, the host of the implementation entity, and the shared accessors that the
    ''' generated properties call.
    ''' </summary>
    Public MustInherit Class EntityDetails(Of TEntity As EntityObject(Of TEntity, TDetails), TDetails As {EntityDetails(Of TEntity, TDetails), New})
        Implements IEntityImplementationHost, IEntityDetailsCore

        Friend Shared ReadOnly PropertyEntries As New List(Of IPropertyEntry)

        Friend Entity As TEntity
        Friend Implementation As IEntityImplementation
        Friend State As EntityState = EntityState.Added
        Friend OriginalKey As Object
        Private _entitySet As EntitySet(Of TEntity)

        Public ReadOnly Property EntitySet As EntitySet(Of TEntity)
            Get
                Return _entitySet
            End Get
        End Property

        Public Shared Sub Initialize(entity As TEntity)
            Dim d As New TDetails()
            d.Entity = entity
            d._entitySet = entity.PendingSet
            entity.SetDetails(d)
            If d._entitySet IsNot Nothing Then
                d.Implementation = d._entitySet.TakeImplementation()
                d.Implementation.Initialize(d)
            End If
        End Sub

        Public Shared Function GetValue(Of TValue)(entity As TEntity, entry As EntityStorageProperty(Of TEntity, TDetails, TValue).Entry) As TValue
            Return entry.GetImplementationValue(entity.Details)
        End Function

        Public Shared Sub SetValue(Of TValue)(entity As TEntity, entry As EntityStorageProperty(Of TEntity, TDetails, TValue).Entry, value As TValue)
            If entry.SetImplementationValue Is Nothing OrElse entry.ComputeIsReadOnly(entity) Then
                Throw New InvalidOperationException(entry.Name & " is read-only.")
            End If
            entry.SetImplementationValue(entity.Details, value)
        End Sub

        Public Shared Function GetValue(Of TRef As Class)(entity As TEntity, entry As EntityReferenceProperty(Of TEntity, TDetails, TRef).Entry) As TRef
            Return entry.GetImplementationValue(entity.Details)
        End Function

        Public Shared Sub SetValue(Of TRef As Class)(entity As TEntity, entry As EntityReferenceProperty(Of TEntity, TDetails, TRef).Entry, value As TRef)
            If entry.ComputeIsReadOnly(entity) Then Throw New InvalidOperationException(entry.Name & " is read-only.")
            entry.SetImplementationValue(entity.Details, value)
        End Sub

        Public Shared Function GetValue(Of TItem As Class)(entity As TEntity, entry As EntityCollectionProperty(Of TEntity, TDetails, TItem).Entry) As EntityCollection(Of TItem)
            Return New EntityCollection(Of TItem)(Function() entry.GetReferencedEntities(entity.Details))
        End Function

        Public Shared Function GetQuery(Of TItem As Class)(entity As TEntity, entry As EntityCollectionProperty(Of TEntity, TDetails, TItem).Entry) As IDataServiceQueryable(Of TItem)
            Return New EntityQuery(Of TItem)(Function() entry.GetReferencedEntities(entity.Details))
        End Function

        ''' <summary>A change reported by the implementation entity: run the entry's hook and tell listeners.</summary>
        Private Sub RaisePropertyChanged(propertyName As String) Implements IEntityImplementationHost.RaisePropertyChanged
            If State = EntityState.Unchanged AndAlso Not _entitySet.Service.Loading Then State = EntityState.Modified
            For Each p In PropertyEntries.Where(Function(x) x.Name = propertyName).ToList()
                p.ValueChanged(Entity)
            Next
            Entity.OnPropertyChanged(propertyName)
        End Sub

        Private ReadOnly Property Core_Implementation As IEntityImplementation Implements IEntityDetailsCore.Implementation
            Get
                Return Implementation
            End Get
        End Property

        Private Property Core_State As EntityState Implements IEntityDetailsCore.State
            Get
                Return State
            End Get
            Set(value As EntityState)
                State = value
            End Set
        End Property

        Private Property Core_OriginalKey As Object Implements IEntityDetailsCore.OriginalKey
            Get
                Return OriginalKey
            End Get
            Set(value As Object)
                OriginalKey = value
            End Set
        End Property

        ''' <summary>How to create an entity for a set and what to run after.</summary>
        Public NotInheritable Class Entry
            Implements IEntityTypeEntry(Of TEntity)

            Private ReadOnly _createNew As Func(Of EntitySet(Of TEntity), TEntity)
            Private ReadOnly _created As Action(Of TEntity)

            ''' <summary>
            ''' The allowSaveWithErrors argument is ignored in this stub, whereas LightSwitch
            ''' consults it when deciding whether an entity with validation errors may still be
            ''' saved.
            ''' </summary>
            Public Sub New(createNew As Func(Of EntitySet(Of TEntity), TEntity), created As Action(Of TEntity), allowSaveWithErrors As Func(Of TEntity, Boolean))
                _createNew = createNew
                _created = created
                EntityTypes.Register(GetType(TEntity), Me)
            End Sub

            Private Function CreateNew(entitySet As EntitySet(Of TEntity)) As TEntity Implements IEntityTypeEntry(Of TEntity).CreateNew
                Return _createNew(entitySet)
            End Function

            Private Sub Created(entity As TEntity) Implements IEntityTypeEntry(Of TEntity).Created
                _created(entity)
            End Sub

            Private ReadOnly Property Properties As IList(Of IPropertyEntry) Implements IEntityTypeEntry(Of TEntity).Properties
                Get
                    Return PropertyEntries
                End Get
            End Property
        End Class

    End Class

    ''' <summary>The base of each generated DetailsClass: typed access to the implementation entity and the sets.</summary>
    Public MustInherit Class EntityDetails(Of TEntity As EntityObject(Of TEntity, TDetails), TDetails As {EntityDetails(Of TEntity, TDetails), New}, TImplementation As IEntityImplementation, TPropertySet As {EntityPropertySet(Of TEntity, TDetails), New}, TCommandSet As New, TMethodSet As New)
        Inherits EntityDetails(Of TEntity, TDetails)

        Private _properties As TPropertySet
        Private _commands As TCommandSet
        Private _methods As TMethodSet

        Private ReadOnly Property Self As TDetails
            Get
                Return DirectCast(CObj(Me), TDetails)
            End Get
        End Property

        Public ReadOnly Property ImplementationEntity As TImplementation
            Get
                Return DirectCast(Implementation, TImplementation)
            End Get
        End Property

        Public ReadOnly Property Properties As TPropertySet
            Get
                If _properties Is Nothing Then _properties = New TPropertySet() With {.Owner = Self}
                Return _properties
            End Get
        End Property

        Public ReadOnly Property Commands As TCommandSet
            Get
                If _commands Is Nothing Then _commands = New TCommandSet()
                Return _commands
            End Get
        End Property

        Public ReadOnly Property Methods As TMethodSet
            Get
                If _methods Is Nothing Then _methods = New TMethodSet()
                Return _methods
            End Get
        End Property

        ''' <summary>The entity that wraps the implementation entity the reference points at.</summary>
        Public Function GetImplementationValue(Of TRef As EntityObject(Of TRef, TRefDetails), TRefDetails As {EntityDetails(Of TRef, TRefDetails), New})(entry As EntityReferenceProperty(Of TEntity, TDetails, TRef).Entry, ByRef data As EntityReferenceProperty(Of TEntity, TDetails, TRef).Data) As TRef
            Dim core As IEntityImplementation = entry.GetCoreImplementationValue(Self)
            If core Is Nothing Then Return Nothing
            Return DirectCast(core.Host, TRefDetails).Entity
        End Function

        Public Sub SetImplementationValue(Of TRef As EntityObject(Of TRef, TRefDetails), TRefDetails As {EntityDetails(Of TRef, TRefDetails), New})(entry As EntityReferenceProperty(Of TEntity, TDetails, TRef).Entry, ByRef data As EntityReferenceProperty(Of TEntity, TDetails, TRef).Data, setImplementation As Action(Of TImplementation, IEntityImplementation), value As TRef)
            setImplementation(ImplementationEntity, If(value Is Nothing, Nothing, value.Details.Implementation))
        End Sub

        ''' <summary>Tells listeners to read the reference again.</summary>
        Public Sub RefreshNavigationProperty(Of TRef As Class)(entry As EntityReferenceProperty(Of TEntity, TDetails, TRef).Entry, ByRef data As EntityReferenceProperty(Of TEntity, TDetails, TRef).Data)
            Entity.OnPropertyChanged(entry.Name)
        End Sub

        ''' <summary>The entities wrapping the implementation collection's members, deleted ones left out.</summary>
        Public Function GetReferencedEntities(Of TItem As EntityObject(Of TItem, TItemDetails), TItemDetails As {EntityDetails(Of TItem, TItemDetails), New})(entry As EntityCollectionProperty(Of TEntity, TDetails, TItem).Entry, ByRef data As EntityCollectionProperty(Of TEntity, TDetails, TItem).Data) As IEnumerable(Of TItem)
            Return (From i In entry.GetEntityCollection(Self).Cast(Of IEntityImplementation)()
                    Let d = DirectCast(i.Host, TItemDetails)
                    Where d IsNot Nothing AndAlso d.State <> EntityState.Deleted
                    Select d.Entity).ToList()
        End Function

    End Class

    Public MustInherit Class EntityPropertySet(Of TEntity As EntityObject(Of TEntity, TDetails), TDetails As {EntityDetails(Of TEntity, TDetails), New})
        Friend Owner As TDetails

        Protected Function GetItem(entry As Object) As Object
            Return DirectCast(entry, IPropertyEntry).GetItem(Owner)
        End Function
    End Class

    Public NotInheritable Class BusinessDetails(Of TEntity, TDetails)

        Private Sub New()
        End Sub

        ''' <summary>The calendar day alone.</summary>
        Public Shared Function TruncateDate(value As Date) As Date
            Return New Date(value.Year, value.Month, value.Day)
        End Function

        Public Shared Function ClearDateTimeKind(value As Date?) As Date?
            If Not value.HasValue Then Return Nothing
            Return Date.SpecifyKind(value.Value, DateTimeKind.Unspecified)
        End Function

    End Class

End Namespace

Namespace Microsoft.LightSwitch.Details.Framework

    ''' <summary>A stored value, read and written through the implementation entity.</summary>
    Public NotInheritable Class EntityStorageProperty(Of TEntity As EntityObject(Of TEntity, TDetails), TDetails As {EntityDetails(Of TEntity, TDetails), New}, TValue)
        Friend Sub New()
        End Sub

        Public Structure Data
            Implements ISlot
            Private Property Value As Object Implements ISlot.Value
        End Structure

        Public NotInheritable Class Entry
            Implements IPropertyEntry

            Friend ReadOnly Name As String
            Private ReadOnly _stub As DetailsStub(Of TDetails, Data)
            Friend ReadOnly ComputeIsReadOnly As Func(Of TEntity, Boolean)
            Private ReadOnly _validate As Action(Of TEntity, EntityValidationResultsBuilder)
            Friend ReadOnly GetImplementationValue As Func(Of TDetails, TValue)
            Friend ReadOnly SetImplementationValue As Action(Of TDetails, TValue)
            Private ReadOnly _onValueChanged As Action(Of TEntity)

            Public Sub New(name As String, stub As DetailsStub(Of TDetails, Data), computeIsReadOnly As Func(Of TEntity, Boolean), validate As Action(Of TEntity, EntityValidationResultsBuilder), getImplementationValue As Func(Of TDetails, TValue), setImplementationValue As Action(Of TDetails, TValue), onValueChanged As Action(Of TEntity))
                Me.Name = name
                _stub = stub
                Me.ComputeIsReadOnly = computeIsReadOnly
                _validate = validate
                Me.GetImplementationValue = getImplementationValue
                Me.SetImplementationValue = setImplementationValue
                _onValueChanged = onValueChanged
                EntityDetails(Of TEntity, TDetails).PropertyEntries.Add(Me)
            End Sub

            Private ReadOnly Property EntryName As String Implements IPropertyEntry.Name
                Get
                    Return Name
                End Get
            End Property

            Private ReadOnly Property Kind As PropertyKind Implements IPropertyEntry.Kind
                Get
                    Return PropertyKind.Storage
                End Get
            End Property

            Private ReadOnly Property ValueType As Type Implements IPropertyEntry.ValueType
                Get
                    Return GetType(TValue)
                End Get
            End Property

            Private ReadOnly Property CanSet As Boolean Implements IPropertyEntry.CanSet
                Get
                    Return SetImplementationValue IsNot Nothing
                End Get
            End Property

            Private Function GetItem(details As Object) As Object Implements IPropertyEntry.GetItem
                Return Slot(Of TDetails, Data).Read(_stub, DirectCast(details, TDetails), Function() New EntityStorageProperty(Of TEntity, TDetails, TValue)())
            End Function

            Private Function GetBoxed(entity As Object) As Object Implements IPropertyEntry.GetBoxed
                Return EntityDetails(Of TEntity, TDetails).GetValue(DirectCast(entity, TEntity), Me)
            End Function

            Private Sub SetBoxed(entity As Object, value As Object) Implements IPropertyEntry.SetBoxed
                EntityDetails(Of TEntity, TDetails).SetValue(DirectCast(entity, TEntity), Me, DirectCast(value, TValue))
            End Sub

            Private Sub ValidateEntity(entity As Object, results As EntityValidationResultsBuilder) Implements IPropertyEntry.ValidateEntity
                _validate(DirectCast(entity, TEntity), results)
            End Sub

            Private Sub ValueChanged(entity As Object) Implements IPropertyEntry.ValueChanged
                _onValueChanged(DirectCast(entity, TEntity))
            End Sub
        End Class

    End Class

    ''' <summary>A link to one other entity, kept by the implementation entities' relationship.</summary>
    Public NotInheritable Class EntityReferenceProperty(Of TEntity As EntityObject(Of TEntity, TDetails), TDetails As {EntityDetails(Of TEntity, TDetails), New}, TRef As Class)
        Friend Sub New()
        End Sub

        Public Structure Data
            Implements ISlot
            Private Property Value As Object Implements ISlot.Value
        End Structure

        Public NotInheritable Class Entry
            Implements IPropertyEntry

            Friend ReadOnly Name As String
            Private ReadOnly _stub As DetailsStub(Of TDetails, Data)
            Friend ReadOnly ComputeIsReadOnly As Func(Of TEntity, Boolean)
            Private ReadOnly _validate As Action(Of TEntity, EntityValidationResultsBuilder)
            Friend ReadOnly GetCoreImplementationValue As Func(Of TDetails, IEntityImplementation)
            Friend ReadOnly GetImplementationValue As Func(Of TDetails, TRef)
            Friend ReadOnly SetImplementationValue As Action(Of TDetails, TRef)
            Friend ReadOnly Refresh As Action(Of TDetails)
            Private ReadOnly _onValueChanged As Action(Of TEntity)

            Public Sub New(name As String, stub As DetailsStub(Of TDetails, Data), computeIsReadOnly As Func(Of TEntity, Boolean), validate As Action(Of TEntity, EntityValidationResultsBuilder), getCoreImplementationValue As Func(Of TDetails, IEntityImplementation), getImplementationValue As Func(Of TDetails, TRef), setImplementationValue As Action(Of TDetails, TRef), refresh As Action(Of TDetails), onValueChanged As Action(Of TEntity))
                Me.Name = name
                _stub = stub
                Me.ComputeIsReadOnly = computeIsReadOnly
                _validate = validate
                Me.GetCoreImplementationValue = getCoreImplementationValue
                Me.GetImplementationValue = getImplementationValue
                Me.SetImplementationValue = setImplementationValue
                Me.Refresh = refresh
                _onValueChanged = onValueChanged
                EntityDetails(Of TEntity, TDetails).PropertyEntries.Add(Me)
            End Sub

            Private ReadOnly Property EntryName As String Implements IPropertyEntry.Name
                Get
                    Return Name
                End Get
            End Property

            Private ReadOnly Property Kind As PropertyKind Implements IPropertyEntry.Kind
                Get
                    Return PropertyKind.Reference
                End Get
            End Property

            Private ReadOnly Property ValueType As Type Implements IPropertyEntry.ValueType
                Get
                    Return GetType(TRef)
                End Get
            End Property

            Private ReadOnly Property CanSet As Boolean Implements IPropertyEntry.CanSet
                Get
                    Return SetImplementationValue IsNot Nothing
                End Get
            End Property

            Private Function GetItem(details As Object) As Object Implements IPropertyEntry.GetItem
                Return Slot(Of TDetails, Data).Read(_stub, DirectCast(details, TDetails), Function() New EntityReferenceProperty(Of TEntity, TDetails, TRef)())
            End Function

            Private Function GetBoxed(entity As Object) As Object Implements IPropertyEntry.GetBoxed
                Return EntityDetails(Of TEntity, TDetails).GetValue(DirectCast(entity, TEntity), Me)
            End Function

            Private Sub SetBoxed(entity As Object, value As Object) Implements IPropertyEntry.SetBoxed
                EntityDetails(Of TEntity, TDetails).SetValue(DirectCast(entity, TEntity), Me, DirectCast(value, TRef))
            End Sub

            Private Sub ValidateEntity(entity As Object, results As EntityValidationResultsBuilder) Implements IPropertyEntry.ValidateEntity
                _validate(DirectCast(entity, TEntity), results)
            End Sub

            Private Sub ValueChanged(entity As Object) Implements IPropertyEntry.ValueChanged
                _onValueChanged(DirectCast(entity, TEntity))
            End Sub
        End Class

    End Class

    ''' <summary>The entities on the many side of a relationship.</summary>
    Public NotInheritable Class EntityCollectionProperty(Of TEntity As EntityObject(Of TEntity, TDetails), TDetails As {EntityDetails(Of TEntity, TDetails), New}, TItem As Class)
        Friend Sub New()
        End Sub

        Public Structure Data
            Implements ISlot
            Private Property Value As Object Implements ISlot.Value
        End Structure

        Public NotInheritable Class Entry
            Implements IPropertyEntry

            Friend ReadOnly Name As String
            Private ReadOnly _stub As DetailsStub(Of TDetails, Data)
            Friend ReadOnly GetReferencedEntities As Func(Of TDetails, IEnumerable(Of TItem))
            Friend ReadOnly GetEntityCollection As Func(Of TDetails, IEnumerable)

            Public Sub New(name As String, stub As DetailsStub(Of TDetails, Data), getReferencedEntities As Func(Of TDetails, IEnumerable(Of TItem)), getEntityCollection As Func(Of TDetails, IEnumerable))
                Me.Name = name
                _stub = stub
                Me.GetReferencedEntities = getReferencedEntities
                Me.GetEntityCollection = getEntityCollection
                EntityDetails(Of TEntity, TDetails).PropertyEntries.Add(Me)
            End Sub

            Private ReadOnly Property EntryName As String Implements IPropertyEntry.Name
                Get
                    Return Name
                End Get
            End Property

            Private ReadOnly Property Kind As PropertyKind Implements IPropertyEntry.Kind
                Get
                    Return PropertyKind.Collection
                End Get
            End Property

            Private ReadOnly Property ValueType As Type Implements IPropertyEntry.ValueType
                Get
                    Return GetType(TItem)
                End Get
            End Property

            Private ReadOnly Property CanSet As Boolean Implements IPropertyEntry.CanSet
                Get
                    Return False
                End Get
            End Property

            Private Function GetItem(details As Object) As Object Implements IPropertyEntry.GetItem
                Return Slot(Of TDetails, Data).Read(_stub, DirectCast(details, TDetails), Function() New EntityCollectionProperty(Of TEntity, TDetails, TItem)())
            End Function

            Private Function GetBoxed(entity As Object) As Object Implements IPropertyEntry.GetBoxed
                Return EntityDetails(Of TEntity, TDetails).GetValue(DirectCast(entity, TEntity), Me)
            End Function

            Private Sub SetBoxed(entity As Object, value As Object) Implements IPropertyEntry.SetBoxed
                Throw New InvalidOperationException(Name & " is read-only.")
            End Sub

            Private Sub ValidateEntity(entity As Object, results As EntityValidationResultsBuilder) Implements IPropertyEntry.ValidateEntity
            End Sub

            Private Sub ValueChanged(entity As Object) Implements IPropertyEntry.ValueChanged
            End Sub
        End Class

    End Class

    Public NotInheritable Class EntityCommandSet(Of TEntity, TDetails)
    End Class

    Public NotInheritable Class EntityMethodSet(Of TEntity, TDetails)
    End Class

End Namespace

Namespace Microsoft.LightSwitch.Framework.Base

    Public MustInherit Class EntityObject(Of TEntity As EntityObject(Of TEntity, TDetails), TDetails As {EntityDetails(Of TEntity, TDetails), New})
        Implements INotifyPropertyChanged, IEntityObjectCore

        Friend ReadOnly PendingSet As EntitySet(Of TEntity)
        Private _details As TDetails

        Protected Sub New(entitySet As EntitySet(Of TEntity))
            PendingSet = entitySet
        End Sub

        Public ReadOnly Property Details As TDetails
            Get
                Return _details
            End Get
        End Property

        Friend Sub SetDetails(details As TDetails)
            _details = details
        End Sub

        ''' <summary>Marks the entity for deletion at the next SaveChanges.</summary>
        Public Sub Delete()
            _details.EntitySet.Delete(DirectCast(Me, TEntity))
        End Sub

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        Friend Sub OnPropertyChanged(propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub

        Private ReadOnly Property Core As IEntityDetailsCore Implements IEntityObjectCore.Core
            Get
                Return _details
            End Get
        End Property

    End Class

End Namespace
