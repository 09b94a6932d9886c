' Stand-in for the LightSwitch server runtime: entity sets, collections and queries. A set holds
' one context's copy of the stored rows; what it changes reaches the store at SaveChanges.

Imports Microsoft.LightSwitch
Imports Microsoft.LightSwitch.Details.Framework.Base
Imports Microsoft.LightSwitch.Internal

Namespace Microsoft.LightSwitch.Framework

    Public NotInheritable Class EntitySetDetails
        Private ReadOnly _service As DataServiceDetails

        Friend Sub New(service As DataServiceDetails)
            _service = service
        End Sub

        Public ReadOnly Property DataService As IDataService
            Get
                Return _service.Owner
            End Get
        End Property
    End Class

    ''' <summary>What the data service needs of each of its sets, whatever their entity type.</summary>
    Friend Interface IEntitySetCore
        ReadOnly Property Name As String
        ReadOnly Property EntityType As Type
        ReadOnly Property ImplementationType As Type
        ReadOnly Property Properties As IList(Of IPropertyEntry)
        Function ReadAll() As IEnumerable(Of Object)
        Function AddNewObject() As Object
        Sub Load(rows As IEnumerable(Of Dictionary(Of String, Object)))
        Sub LinkReferences(find As Func(Of Type, Object, Object))
        Function FindImplementation(key As Object) As Object
        Function FindEntity(key As Object) As Object
        Sub BeginSave()
        Sub RunHooks(before As Boolean)
        Sub AssignKeys(table As Dictionary(Of Object, Dictionary(Of String, Object)), highest As Integer)
        Sub Write(table As Dictionary(Of Object, Dictionary(Of String, Object)))
        Sub AcceptChanges()
    End Interface

    Public NotInheritable Class EntitySet(Of TEntity As Class)
        Implements IDataServiceQueryable(Of TEntity), IEntitySetCore

        Friend ReadOnly Service As DataServiceDetails
        Private ReadOnly _name As String
        Private ReadOnly _type As IEntityTypeEntry(Of TEntity)
        Private ReadOnly _implementationType As Type
        Private ReadOnly _shape As ImplementationShape
        Private ReadOnly _entities As New List(Of TEntity)
        Private ReadOnly _details As EntitySetDetails
        Private _pending As IEntityImplementation
        Private _loaded As New List(Of KeyValuePair(Of IEntityImplementation, Dictionary(Of String, Object)))
        Private _saving As New List(Of KeyValuePair(Of TEntity, EntityState))

        Friend Sub New(service As DataServiceDetails, name As String)
            Me.Service = service
            _name = name
            _type = EntityTypes.Find(Of TEntity)()
            _implementationType = service.TypeMapping.GetImplementationType(GetType(TEntity))
            _shape = ImplementationShape.Of(_implementationType)
            _details = New EntitySetDetails(service)
        End Sub

        Public ReadOnly Property Details As EntitySetDetails
            Get
                Return _details
            End Get
        End Property

        ''' <summary>A new entity, saved by the next SaveChanges.</summary>
        Public Function AddNew() As TEntity
            Service.EnsureLoaded()
            Dim e As TEntity = _type.CreateNew(Me)
            _entities.Add(e)
            _type.Created(e)
            Return e
        End Function

        Public Function Where(predicate As Linq.Expressions.Expression(Of Func(Of TEntity, Boolean))) As IDataServiceQueryable(Of TEntity) Implements IDataServiceQueryable(Of TEntity).Where
            ' In this stub the predicate is compiled and run over the entities this context
            ' already holds in memory, after the checks in Query, whereas LightSwitch hands a
            ' query's predicate to the data source to run there.
            Return New EntityQuery(Of TEntity)(Function() Query(Function(items) items.Where(predicate.Compile()).ToList()))
        End Function

        Public Function Count() As Integer Implements IDataServiceQueryable(Of TEntity).Count
            Return Query(Function(items) items.Count())
        End Function

        Public Function GetEnumerator() As IEnumerator(Of TEntity) Implements IEnumerable(Of TEntity).GetEnumerator
            Return Query(Function(items) items.ToList()).GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function

        Friend Function TakeImplementation() As IEntityImplementation
            If _pending IsNot Nothing Then Return _pending
            Return Service.Factory.NewEntityImplementation(Of TEntity)()
        End Function

        Private Function KeyOf(e As TEntity) As Object
            Return _shape.Key.GetValue(CoreOf(e).Implementation)
        End Function

        ''' <summary>
        ''' Runs a read of the stored entities under the read permission, the set's filter and the
        ''' query hooks of the data service.
        ''' </summary>
        Friend Function Query(Of TResult)(shape As Func(Of IEnumerable(Of TEntity), TResult)) As TResult
            Service.EnsureLoaded()
            Return Service.RunQuery(
                Function()
                    Dim hooks = Service.SetHooks(Of TEntity)()
                    If hooks IsNot Nothing AndAlso Not hooks.CanRead(Service.Owner) Then
                        Throw New UnauthorizedAccessException("Reading " & _name & " is not permitted.")
                    End If
                    Dim items As IEnumerable(Of TEntity) = _entities.Where(Function(e) CoreOf(e).State = EntityState.Unchanged OrElse CoreOf(e).State = EntityState.Modified)
                    Dim filter = If(hooks Is Nothing, Nothing, hooks.Filter(Service.Owner))
                    If filter IsNot Nothing Then items = items.Where(filter.Compile())
                    Return shape(items)
                End Function)
        End Function

        ''' <summary>The entity with the given key: Single throws where there is none, SingleOrDefault gives Nothing.</summary>
        Friend Function ByKey(key As Object, exact As Boolean) As TEntity
            Return Query(Function(items) If(exact, items.Single(Function(e) Equals(KeyOf(e), key)), items.SingleOrDefault(Function(e) Equals(KeyOf(e), key))))
        End Function

        Friend Sub Delete(e As TEntity)
            Dim core = CoreOf(e)
            If core.State = EntityState.Added Then
                _entities.Remove(e)
            End If
            core.State = EntityState.Deleted
        End Sub

        Private ReadOnly Property Name As String Implements IEntitySetCore.Name
            Get
                Return _name
            End Get
        End Property

        Private ReadOnly Property EntityType As Type Implements IEntitySetCore.EntityType
            Get
                Return GetType(TEntity)
            End Get
        End Property

        Private ReadOnly Property ImplementationType As Type Implements IEntitySetCore.ImplementationType
            Get
                Return _implementationType
            End Get
        End Property

        Private ReadOnly Property Properties As IList(Of IPropertyEntry) Implements IEntitySetCore.Properties
            Get
                Return _type.Properties
            End Get
        End Property

        Private Function ReadAll() As IEnumerable(Of Object) Implements IEntitySetCore.ReadAll
            Return Me.ToList()
        End Function

        Private Function AddNewObject() As Object Implements IEntitySetCore.AddNewObject
            Return AddNew()
        End Function

        ''' <summary>Wraps each stored row in an implementation entity made by the data service implementation.</summary>
        Private Sub Load(rows As IEnumerable(Of Dictionary(Of String, Object))) Implements IEntitySetCore.Load
            For Each row In rows
                Dim impl = DirectCast(Service.Factory.NewObject(_implementationType), IEntityImplementation)
                For Each p In _shape.Scalars
                    p.SetValue(impl, row(p.Name))
                Next
                _pending = impl
                Dim e As TEntity = _type.CreateNew(Me)
                _pending = Nothing
                CoreOf(e).State = EntityState.Unchanged
                CoreOf(e).OriginalKey = KeyOf(e)
                _entities.Add(e)
                _loaded.Add(New KeyValuePair(Of IEntityImplementation, Dictionary(Of String, Object))(impl, row))
            Next
        End Sub

        Private Sub LinkReferences(find As Func(Of Type, Object, Object)) Implements IEntitySetCore.LinkReferences
            For Each pair In _loaded
                For Each r In _shape.References
                    Dim key = pair.Value(r.Name)
                    If key IsNot Nothing Then r.SetValue(pair.Key, find(r.PropertyType, key))
                Next
            Next
            _loaded.Clear()
        End Sub

        Private Function FindImplementation(key As Object) As Object Implements IEntitySetCore.FindImplementation
            Dim e = _entities.FirstOrDefault(Function(x) Equals(KeyOf(x), key))
            Return If(e Is Nothing, Nothing, CoreOf(e).Implementation)
        End Function

        Private Function FindEntity(key As Object) As Object Implements IEntitySetCore.FindEntity
            Return _entities.FirstOrDefault(Function(x) CoreOf(x).State <> EntityState.Deleted AndAlso CoreOf(x).State <> EntityState.Added AndAlso Equals(KeyOf(x), key))
        End Function

        ''' <summary>Records the pending changes, checks each against its permission and runs its Validate hooks.</summary>
        Private Sub BeginSave() Implements IEntitySetCore.BeginSave
            _saving = (From e In _entities Let s = CoreOf(e).State Where s <> EntityState.Unchanged
                       Select New KeyValuePair(Of TEntity, EntityState)(e, s)).ToList()
            Dim hooks = Service.SetHooks(Of TEntity)()
            Dim owner = Service.Owner
            For Each change In _saving
                Dim e = change.Key
                If hooks IsNot Nothing Then
                    Dim allowed = Permitted(change.Value, hooks.CanInsert(owner), hooks.CanUpdate(owner), hooks.CanDelete(owner))
                    If Not allowed Then Throw New UnauthorizedAccessException(change.Value.ToString() & " in " & _name & " is not permitted.")
                End If
                If change.Value = EntityState.Deleted Then Continue For
                Dim propertyResults As New EntityValidationResultsBuilder()
                For Each p In _type.Properties
                    p.ValidateEntity(e, propertyResults)
                Next
                Dim setResults As New EntitySetValidationResultsBuilder()
                If hooks IsNot Nothing Then hooks.Validate(owner, e, setResults)
            Next
        End Sub

        Private Shared Function Permitted(state As EntityState, canInsert As Boolean, canUpdate As Boolean, canDelete As Boolean) As Boolean
            Select Case state
                Case EntityState.Added
                    Return canInsert
                Case EntityState.Modified
                    Return canUpdate
                Case Else
                    Return canDelete
            End Select
        End Function

        ''' <summary>Inserting, Updating and Deleting before the store is written; Inserted, Updated and Deleted after.</summary>
        Private Sub RunHooks(before As Boolean) Implements IEntitySetCore.RunHooks
            Dim hooks = Service.SetHooks(Of TEntity)()
            If hooks Is Nothing Then Return
            For Each change In _saving
                hooks.Run(Service.Owner, change.Key, change.Value, before)
            Next
        End Sub

        ''' <summary>
        ''' A read-only key gets one more than the highest the set has held, so none is given twice;
        ''' a key the caller gives must not be taken.
        ''' </summary>
        Private Sub AssignKeys(table As Dictionary(Of Object, Dictionary(Of String, Object)), highest As Integer) Implements IEntitySetCore.AssignKeys
            Dim taken As New HashSet(Of Object)(table.Keys)
            For Each change In _saving.Where(Function(c) c.Value <> EntityState.Added)
                taken.Remove(CoreOf(change.Key).OriginalKey)
            Next
            Dim keyEntry = _type.Properties.FirstOrDefault(Function(p) p.Name = _shape.Key.Name)
            Dim generated = keyEntry Is Nothing OrElse Not keyEntry.CanSet
            For Each change In _saving.Where(Function(c) c.Value <> EntityState.Deleted)
                Dim core = CoreOf(change.Key)
                If change.Value = EntityState.Added AndAlso generated Then
                    Dim next_ = Math.Max(highest, If(taken.Count = 0, 0, taken.Max(Function(k) Convert.ToInt32(k)))) + 1
                    _shape.Key.SetValue(core.Implementation, Convert.ChangeType(next_, _shape.Key.PropertyType))
                End If
                Dim key = KeyOf(change.Key)
                If taken.Contains(key) Then Throw New InvalidOperationException(_name & " already holds an entity with key " & key.ToString() & ".")
                taken.Add(key)
            Next
        End Sub

        ''' <summary>Removes the original rows of every change before writing any, so a key can pass from one row to another.</summary>
        Private Sub Write(table As Dictionary(Of Object, Dictionary(Of String, Object))) Implements IEntitySetCore.Write
            For Each change In _saving.Where(Function(c) c.Value <> EntityState.Added)
                table.Remove(CoreOf(change.Key).OriginalKey)
            Next
            For Each change In _saving.Where(Function(c) c.Value <> EntityState.Deleted)
                table(KeyOf(change.Key)) = _shape.ToRow(CoreOf(change.Key).Implementation)
            Next
        End Sub

        Private Sub AcceptChanges() Implements IEntitySetCore.AcceptChanges
            For Each change In _saving
                Dim core = CoreOf(change.Key)
                If change.Value = EntityState.Deleted Then
                    _entities.Remove(change.Key)
                Else
                    core.State = EntityState.Unchanged
                    core.OriginalKey = KeyOf(change.Key)
                End If
            Next
        End Sub

    End Class

    ''' <summary>The entities on the many side of a relationship, read afresh each time.</summary>
    Public NotInheritable Class EntityCollection(Of T)
        Implements IEnumerable(Of T)

        Private ReadOnly _items As Func(Of IEnumerable(Of T))

        Friend Sub New(items As Func(Of IEnumerable(Of T)))
            _items = items
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of T) Implements IEnumerable(Of T).GetEnumerator
            Return _items().GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    ''' <summary>A query that runs when it is read.</summary>
    Friend NotInheritable Class EntityQuery(Of T)
        Implements IDataServiceQueryable(Of T)

        Private ReadOnly _source As Func(Of IEnumerable(Of T))

        Friend Sub New(source As Func(Of IEnumerable(Of T)))
            _source = source
        End Sub

        Public Function Where(predicate As Linq.Expressions.Expression(Of Func(Of T, Boolean))) As IDataServiceQueryable(Of T) Implements IDataServiceQueryable(Of T).Where
            Return New EntityQuery(Of T)(Function() _source().Where(predicate.Compile()).ToList())
        End Function

        Public Function Count() As Integer Implements IDataServiceQueryable(Of T).Count
            Return _source().Count()
        End Function

        Public Function GetEnumerator() As IEnumerator(Of T) Implements IEnumerable(Of T).GetEnumerator
            Return _source().GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

End Namespace
