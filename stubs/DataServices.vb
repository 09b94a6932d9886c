' Stand-in for the LightSwitch server runtime: data services, their sets and lookups, the hooks the
' application registers, and the store. SQL Server does not run here and no Entity Framework
' provider for another database is to be had, so the rows live in memory for the life of the
' process, shared by every context.

Imports System.Data.Objects.DataClasses
Imports System.Linq.Expressions
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports Microsoft.LightSwitch
Imports Microsoft.LightSwitch.Details.Framework
Imports Microsoft.LightSwitch.Details.Framework.Base
Imports Microsoft.LightSwitch.Details.Framework.Server
Imports Microsoft.LightSwitch.Framework
Imports Microsoft.LightSwitch.Framework.Base
Imports Microsoft.LightSwitch.Internal
Imports Microsoft.LightSwitch.Server

Namespace Microsoft.LightSwitch.Details.Framework.Base

    ''' <summary>One context's data service: its workspace, its sets, and the way it reads and saves.</summary>
    Public MustInherit Class DataServiceDetails
        Friend Owner As IDataService
        Friend Workspace As IDataWorkspace
        Friend Factory As IImplementationFactory
        Friend TypeMapping As ITypeMappingProvider
        Friend Loading As Boolean
        Private _loaded As Boolean
        Private _sets As List(Of IEntitySetCore)

        Public ReadOnly Property DataWorkspace As IDataWorkspace
            Get
                Return Workspace
            End Get
        End Property

        Friend MustOverride ReadOnly Property SetEntries As IEnumerable(Of ISetEntry)

        Friend Sub Attach(workspace As IDataWorkspace, implementation As IDataServiceImplementation, typeMapping As ITypeMappingProvider)
            Me.Workspace = workspace
            Factory = DirectCast(implementation, IImplementationFactory)
            Me.TypeMapping = typeMapping
            HookRegistry.Prepare(Owner.GetType())
        End Sub

        Friend ReadOnly Property Sets As List(Of IEntitySetCore)
            Get
                If _sets Is Nothing Then _sets = SetEntries.Select(Function(e) e.GetSet(Me)).ToList()
                Return _sets
            End Get
        End Property

        Friend Function SetHooks(Of TEntity As Class)() As IEntitySetHooks(Of TEntity)
            Return HookRegistry.Find(Of IEntitySetHooks(Of TEntity))(Owner)
        End Function

        ''' <summary>The first read of a context copies the store, running InitializingConnection first.</summary>
        Friend Sub EnsureLoaded()
            If _loaded Then Return
            _loaded = True
            Dim connection = HookRegistry.Find(Of IConnectionHooks)(Owner)
            If connection IsNot Nothing Then connection.InitializingConnection(Owner, New DatabaseConnectionState())
            Loading = True
            Try
                ' Each context reads every row once, at its first read, and works from that copy.
                ' Rows that other contexts save after that point never appear in it. LightSwitch,
                ' by contrast, queries the database every time a query runs.
                Dim rows = MemoryStore.Snapshot(StoreName, Sets.Select(Function(s) s.Name))
                For Each s In Sets
                    s.Load(rows(s.Name))
                Next
                For Each s In Sets
                    s.LinkReferences(Function(type, key) Sets.First(Function(x) x.ImplementationType Is type).FindImplementation(key))
                Next
            Finally
                Loading = False
            End Try
        End Sub

        Private ReadOnly Property StoreName As String
            Get
                Return Owner.GetType().FullName
            End Get
        End Property

        Friend Function RunQuery(Of TResult)(body As Func(Of TResult)) As TResult
            Dim hooks = HookRegistry.Find(Of IQueryHooks)(Owner)
            If hooks Is Nothing Then Return body()
            ' These descriptors are empty here, while LightSwitch fills them with details of the
            ' query being run.
            hooks.Executing(Owner, New QueryExecutingDescriptor())
            Try
                Dim result = body()
                hooks.Executed(Owner, New QueryExecutedDescriptor())
                Return result
            Catch ex As Exception
                hooks.Failed(Owner, New QueryExecuteFailedDescriptor())
                Throw
            End Try
        End Function

        ''' <summary>
        ''' Checks every change and runs its Validate hooks, runs the before hooks, writes the store in one step,
        ''' then runs the after hooks. SaveChanges_Failed sees whatever goes wrong.
        ''' </summary>
        Friend Sub SaveChanges()
            EnsureLoaded()
            Dim operation = HookRegistry.Find(Of IOperationHooks)(Owner)
            Dim args As Object() = {}
            If operation IsNot Nothing AndAlso Not operation.CanExecute(Owner, True) Then
                Throw New UnauthorizedAccessException("SaveChanges is not permitted.")
            End If
            If operation IsNot Nothing Then operation.Executing(Owner, args)
            Try
                For Each s In Sets
                    s.BeginSave()
                Next
                For Each s In Sets
                    s.RunHooks(True)
                Next
                MemoryStore.Save(StoreName, Sets)
                For Each s In Sets
                    s.AcceptChanges()
                Next
                For Each s In Sets
                    s.RunHooks(False)
                Next
                If operation IsNot Nothing Then operation.Executed(Owner, args)
            Catch ex As Exception
                If operation IsNot Nothing Then operation.Failed(Owner, args, ex)
                Throw
            End Try
        End Sub

    End Class

    Public MustInherit Class DataServiceDetails(Of TService As DataService(Of TService, TDetails), TDetails As {DataServiceDetails(Of TService, TDetails), New})
        Inherits DataServiceDetails

        Friend Shared ReadOnly SetEntryList As New List(Of ISetEntry)

        Friend Overrides ReadOnly Property SetEntries As IEnumerable(Of ISetEntry)
            Get
                Return SetEntryList
            End Get
        End Property

        Public Shared Function GetValue(Of TEntity As Class)(service As TService, entry As DataServiceEntitySetProperty(Of TService, TDetails, TEntity).Entry) As EntitySet(Of TEntity)
            Return entry.GetSet(service.Details)
        End Function

    End Class

    Public MustInherit Class DataServiceDetails(Of TService As DataService(Of TService, TDetails), TDetails As {DataServiceDetails(Of TService, TDetails), New}, TPropertySet As {DataServicePropertySet(Of TService, TDetails), New}, TMethodSet As {DataServiceMethodSet(Of TService, TDetails), New})
        Inherits DataServiceDetails(Of TService, TDetails)

        Private _properties As TPropertySet
        Private _methods As TMethodSet

        Public ReadOnly Property Methods As TMethodSet
            Get
                If _methods Is Nothing Then _methods = New TMethodSet() With {.Owner = DirectCast(CObj(Me), TDetails)}
                Return _methods
            End Get
        End Property

        Public ReadOnly Property Properties As TPropertySet
            Get
                If _properties Is Nothing Then _properties = New TPropertySet() With {.Owner = DirectCast(CObj(Me), TDetails)}
                Return _properties
            End Get
        End Property

    End Class

    Public MustInherit Class DataServiceMethodSet(Of TService As DataService(Of TService, TDetails), TDetails As {DataServiceDetails(Of TService, TDetails), New})
        Friend Owner As TDetails

        Protected Function GetItem(entry As Object) As Object
            Return DirectCast(entry, IDetailsEntry).GetItem(Owner)
        End Function
    End Class

    Public MustInherit Class DataServicePropertySet(Of TService As DataService(Of TService, TDetails), TDetails As {DataServiceDetails(Of TService, TDetails), New})
        Friend Owner As TDetails

        Protected Function GetItem(entry As Object) As Object
            Return DirectCast(entry, IDetailsEntry).GetItem(Owner)
        End Function
    End Class

    Friend Interface IDetailsEntry
        Function GetItem(details As Object) As Object
    End Interface

    Friend Interface ISetEntry
        Function GetSet(details As DataServiceDetails) As IEntitySetCore
    End Interface

    Friend Interface IImplementationFactory
        Function NewEntityImplementation(Of T As Class)() As IEntityImplementation
        Function NewObject(type As Type) As Object
    End Interface

    ''' <summary>The shape of an implementation entity: its key, stored values and references.</summary>
    Friend NotInheritable Class ImplementationShape
        Private Shared ReadOnly Known As New Dictionary(Of Type, ImplementationShape)

        Friend Key As PropertyInfo
        Friend Scalars As PropertyInfo()
        Friend References As PropertyInfo()

        Friend Shared Function [Of](type As Type) As ImplementationShape
            SyncLock Known
                Dim shape As ImplementationShape = Nothing
                If Not Known.TryGetValue(type, shape) Then
                    Dim props = type.GetProperties(BindingFlags.Public Or BindingFlags.Instance)
                    Dim scalars = props.Where(Function(p) p.IsDefined(GetType(EdmScalarPropertyAttribute), True)).ToArray()
                    shape = New ImplementationShape With {
                        .Scalars = scalars,
                        .Key = scalars.First(Function(p) p.GetCustomAttribute(Of EdmScalarPropertyAttribute)().EntityKeyProperty),
                        .References = props.Where(Function(p) p.IsDefined(GetType(EdmRelationshipNavigationPropertyAttribute), True) AndAlso GetType(EntityObject).IsAssignableFrom(p.PropertyType)).ToArray()}
                    Known(type) = shape
                End If
                Return shape
            End SyncLock
        End Function

        ''' <summary>A stored row: each stored value by name, each reference as its target's key.</summary>
        Friend Function ToRow(implementation As Object) As Dictionary(Of String, Object)
            Dim row As New Dictionary(Of String, Object)
            For Each p In Scalars
                row(p.Name) = p.GetValue(implementation)
            Next
            For Each r In References
                Dim target = r.GetValue(implementation)
                row(r.Name) = If(target Is Nothing, Nothing, [Of](target.GetType()).Key.GetValue(target))
            Next
            Return row
        End Function
    End Class

    ''' <summary>The rows of every set, and the highest key each has held, kept for the life of the process.</summary>
    Friend NotInheritable Class MemoryStore
        Private Shared ReadOnly Gate As New Object()
        Private Shared ReadOnly Tables As New Dictionary(Of String, Dictionary(Of Object, Dictionary(Of String, Object)))
        Private Shared ReadOnly Highest As New Dictionary(Of String, Integer)

        Private Shared Function HighestKey(name As String) As Integer
            Dim h As Integer
            Highest.TryGetValue(name, h)
            Return h
        End Function

        Private Shared Function Table(name As String) As Dictionary(Of Object, Dictionary(Of String, Object))
            Dim t As Dictionary(Of Object, Dictionary(Of String, Object)) = Nothing
            If Not Tables.TryGetValue(name, t) Then
                t = New Dictionary(Of Object, Dictionary(Of String, Object))
                Tables(name) = t
            End If
            Return t
        End Function

        Friend Shared Function Snapshot(store As String, sets As IEnumerable(Of String)) As Dictionary(Of String, List(Of Dictionary(Of String, Object)))
            SyncLock Gate
                Return sets.ToDictionary(Function(s) s, Function(s) Table(store & "/" & s).Values.Select(Function(r) New Dictionary(Of String, Object)(r)).ToList())
            End SyncLock
        End Function

        ''' <summary>
        ''' Keys are settled and rows written on copies of the tables, which take their place only when
        ''' no row that goes is still referenced (the model's foreign keys): a refused save writes nothing.
        ''' </summary>
        Friend Shared Sub Save(store As String, sets As IEnumerable(Of IEntitySetCore))
            SyncLock Gate
                Dim tableName = Function(s As IEntitySetCore) store & "/" & s.Name
                Dim before = sets.ToDictionary(Function(s) s, Function(s) Table(tableName(s)))
                Dim after = sets.ToDictionary(Function(s) s, Function(s) New Dictionary(Of Object, Dictionary(Of String, Object))(before(s)))
                For Each s In sets
                    s.AssignKeys(after(s), HighestKey(tableName(s)))
                Next
                For Each s In sets
                    s.Write(after(s))
                Next
                For Each s In sets
                    For Each r In ImplementationShape.Of(s.ImplementationType).References
                        Dim target = sets.First(Function(x) x.ImplementationType Is r.PropertyType)
                        For Each row In after(s)
                            Dim key = row.Value(r.Name)
                            If key IsNot Nothing AndAlso before(target).ContainsKey(key) AndAlso Not after(target).ContainsKey(key) Then
                                Throw New InvalidOperationException(target.Name & " " & key.ToString() & " is still referenced by " & s.Name & " " & row.Key.ToString() & ".")
                            End If
                        Next
                    Next
                Next
                For Each s In sets
                    Highest(tableName(s)) = Math.Max(HighestKey(tableName(s)), after(s).Keys.Select(Function(k) Convert.ToInt32(k)).DefaultIfEmpty(0).Max())
                    Tables(tableName(s)) = after(s)
                Next
            End SyncLock
        End Sub
    End Class

End Namespace

Namespace Microsoft.LightSwitch.Details.Framework

    Public NotInheritable Class DataServiceEntitySetProperty(Of TService As DataService(Of TService, TDetails), TDetails As {DataServiceDetails(Of TService, TDetails), New}, TEntity As Class)
        Friend ReadOnly EntitySet As EntitySet(Of TEntity)

        Friend Sub New(entitySet As EntitySet(Of TEntity))
            Me.EntitySet = entitySet
        End Sub

        Public Structure Data
            Implements ISlot
            Private Property Value As Object Implements ISlot.Value
        End Structure

        Public NotInheritable Class Entry
            Implements IDetailsEntry, ISetEntry

            Private ReadOnly _name As String
            Private ReadOnly _stub As DetailsStub(Of TDetails, Data)

            Public Sub New(name As String, stub As DetailsStub(Of TDetails, Data))
                _name = name
                _stub = stub
                DataServiceDetails(Of TService, TDetails).SetEntryList.Add(Me)
            End Sub

            Private Function GetItem(details As Object) As Object Implements IDetailsEntry.GetItem
                Dim d = DirectCast(details, TDetails)
                Return Slot(Of TDetails, Data).Read(_stub, d, Function() New DataServiceEntitySetProperty(Of TService, TDetails, TEntity)(New EntitySet(Of TEntity)(d, _name)))
            End Function

            Friend Function GetSet(details As TDetails) As EntitySet(Of TEntity)
                Return DirectCast(GetItem(details), DataServiceEntitySetProperty(Of TService, TDetails, TEntity)).EntitySet
            End Function

            Private Function GetSetCore(details As DataServiceDetails) As IEntitySetCore Implements ISetEntry.GetSet
                Return GetSet(DirectCast(details, TDetails))
            End Function
        End Class

    End Class

    ''' <summary>
    ''' A lookup named Set_Single or Set_SingleOrDefault, which the runtime answers by the key of
    ''' the set's entities.
    ''' </summary>
    Public NotInheritable Class CreateScalarQueryMethod(Of TService As DataService(Of TService, TDetails), TDetails As {DataServiceDetails(Of TService, TDetails), New}, TEntity As Class)
        Private ReadOnly _details As TDetails
        Private ReadOnly _name As String

        Friend Sub New(details As TDetails, name As String)
            _details = details
            _name = name
        End Sub

        Public Function CreateInvocation(args As Object()) As MethodInvocation(Of TService, TDetails, TEntity)
            Return New MethodInvocation(Of TService, TDetails, TEntity)(Function() Run(args))
        End Function

        Private Function Run(args As Object()) As TEntity
            Dim cut = _name.LastIndexOf("_"c)
            Dim kind = _name.Substring(cut + 1)
            If kind <> "Single" AndAlso kind <> "SingleOrDefault" Then Throw New NotSupportedException(_name)
            Dim target = DirectCast(_details.Sets.First(Function(s) s.Name = _name.Substring(0, cut)), EntitySet(Of TEntity))
            Return target.ByKey(args(0), kind = "Single")
        End Function

        Public Structure Data
            Implements ISlot
            Private Property Value As Object Implements ISlot.Value
        End Structure

        Public NotInheritable Class Entry
            Implements IDetailsEntry

            Private ReadOnly _name As String
            Private ReadOnly _stub As DetailsStub(Of TDetails, Data)

            Public Sub New(name As String, stub As DetailsStub(Of TDetails, Data))
                _name = name
                _stub = stub
            End Sub

            Private Function GetItem(details As Object) As Object Implements IDetailsEntry.GetItem
                Dim d = DirectCast(details, TDetails)
                Return Slot(Of TDetails, Data).Read(_stub, d, Function() New CreateScalarQueryMethod(Of TService, TDetails, TEntity)(d, _name))
            End Function
        End Class

    End Class

    Public NotInheritable Class MethodInvocation(Of TService, TDetails, TResult)
        Private ReadOnly _run As Func(Of TResult)

        Friend Sub New(run As Func(Of TResult))
            _run = run
        End Sub

        Public Function Execute() As TResult
            Return _run()
        End Function
    End Class

End Namespace

Namespace Microsoft.LightSwitch.Framework.Base

    Public MustInherit Class DataService(Of TService As DataService(Of TService, TDetails), TDetails As {DataServiceDetails(Of TService, TDetails), New})
        Implements IDataService

        Private ReadOnly _details As TDetails

        Protected Sub New()
            _details = New TDetails()
            _details.Owner = Me
        End Sub

        Public ReadOnly Property Details As TDetails
            Get
                Return _details
            End Get
        End Property

        Private ReadOnly Property ServiceDetails As DataServiceDetails Implements IDataService.Details
            Get
                Return _details
            End Get
        End Property

        ''' <summary>Writes this context's changes to the store.</summary>
        Public Sub SaveChanges() Implements IDataService.SaveChanges
            _details.SaveChanges()
        End Sub

    End Class

End Namespace

Namespace Microsoft.LightSwitch.Details.Framework.Server

    Friend Interface IServiceHook
        ReadOnly Property ServiceType As Type
    End Interface

    Friend Interface IEntitySetHooks(Of TEntity As Class)
        Inherits IServiceHook
        Function CanInsert(service As Object) As Boolean
        Function CanUpdate(service As Object) As Boolean
        Function CanDelete(service As Object) As Boolean
        Function CanRead(service As Object) As Boolean
        Sub Run(service As Object, entity As TEntity, state As EntityState, before As Boolean)
        Sub Validate(service As Object, entity As TEntity, results As EntitySetValidationResultsBuilder)
        Function Filter(service As Object) As Expression(Of Func(Of TEntity, Boolean))
    End Interface

    Friend Interface IOperationHooks
        Inherits IServiceHook
        Function CanExecute(service As Object, decision As Boolean) As Boolean
        Sub Executing(service As Object, args As Object())
        Sub Executed(service As Object, args As Object())
        Sub Failed(service As Object, args As Object(), ex As Exception)
    End Interface

    Friend Interface IQueryHooks
        Inherits IServiceHook
        Sub Executing(service As Object, descriptor As QueryExecutingDescriptor)
        Sub Executed(service As Object, descriptor As QueryExecutedDescriptor)
        Sub Failed(service As Object, descriptor As QueryExecuteFailedDescriptor)
    End Interface

    Friend Interface IConnectionHooks
        Inherits IServiceHook
        Sub InitializingConnection(service As Object, state As DatabaseConnectionState)
    End Interface

    ''' <summary>The hooks a data service's generated DetailsClass registers in its shared fields.</summary>
    Friend Module HookRegistry
        Private ReadOnly Hooks As New List(Of IServiceHook)
        Private ReadOnly Prepared As New HashSet(Of Type)

        Friend Sub Add(hook As IServiceHook)
            SyncLock Hooks
                Hooks.Add(hook)
            End SyncLock
        End Sub

        ''' <summary>Runs the shared initializers of each DetailsClass along the service's type.</summary>
        Friend Sub Prepare(serviceType As Type)
            SyncLock Prepared
                If Not Prepared.Add(serviceType) Then Return
            End SyncLock
            Dim t = serviceType
            While t IsNot Nothing
                Dim nested = t.GetNestedType("DetailsClass", BindingFlags.Public Or BindingFlags.NonPublic)
                If nested IsNot Nothing AndAlso Not nested.ContainsGenericParameters Then RuntimeHelpers.RunClassConstructor(nested.TypeHandle)
                t = t.BaseType
            End While
        End Sub

        Friend Function Find(Of THook As IServiceHook)(service As Object) As THook
            SyncLock Hooks
                Return Hooks.OfType(Of THook)().FirstOrDefault(Function(h) h.ServiceType.IsInstanceOfType(service))
            End SyncLock
        End Function
    End Module

    Public NotInheritable Class EntitySetEntry(Of TService, TEntity As Class)
        Implements IEntitySetHooks(Of TEntity)

        Private ReadOnly _canInsert, _canUpdate, _canDelete, _canRead As Func(Of TService, Boolean)
        Private ReadOnly _inserting, _inserted, _updating, _updated, _deleting, _deleted As Action(Of TService, TEntity)
        Private ReadOnly _validate As Action(Of TService, TEntity, EntitySetValidationResultsBuilder)
        Private ReadOnly _filter As Func(Of TService, Expression(Of Func(Of TEntity, Boolean)))

        Public Sub New(name As String, canInsert As Func(Of TService, Boolean), canUpdate As Func(Of TService, Boolean), canDelete As Func(Of TService, Boolean), canRead As Func(Of TService, Boolean),
                       inserting As Action(Of TService, TEntity), inserted As Action(Of TService, TEntity), updating As Action(Of TService, TEntity), updated As Action(Of TService, TEntity),
                       deleting As Action(Of TService, TEntity), deleted As Action(Of TService, TEntity), validate As Action(Of TService, TEntity, EntitySetValidationResultsBuilder),
                       filter As Func(Of TService, Expression(Of Func(Of TEntity, Boolean))))
            _canInsert = canInsert
            _canUpdate = canUpdate
            _canDelete = canDelete
            _canRead = canRead
            _inserting = inserting
            _inserted = inserted
            _updating = updating
            _updated = updated
            _deleting = deleting
            _deleted = deleted
            _validate = validate
            _filter = filter
            HookRegistry.Add(Me)
        End Sub

        Private ReadOnly Property ServiceType As Type Implements IServiceHook.ServiceType
            Get
                Return GetType(TService)
            End Get
        End Property

        Private Function CanInsert(service As Object) As Boolean Implements IEntitySetHooks(Of TEntity).CanInsert
            Return _canInsert(DirectCast(service, TService))
        End Function

        Private Function CanUpdate(service As Object) As Boolean Implements IEntitySetHooks(Of TEntity).CanUpdate
            Return _canUpdate(DirectCast(service, TService))
        End Function

        Private Function CanDelete(service As Object) As Boolean Implements IEntitySetHooks(Of TEntity).CanDelete
            Return _canDelete(DirectCast(service, TService))
        End Function

        Private Function CanRead(service As Object) As Boolean Implements IEntitySetHooks(Of TEntity).CanRead
            Return _canRead(DirectCast(service, TService))
        End Function

        Private Sub Run(service As Object, entity As TEntity, state As EntityState, before As Boolean) Implements IEntitySetHooks(Of TEntity).Run
            Dim hook As Action(Of TService, TEntity)
            Select Case state
                Case EntityState.Added
                    hook = If(before, _inserting, _inserted)
                Case EntityState.Modified
                    hook = If(before, _updating, _updated)
                Case Else
                    hook = If(before, _deleting, _deleted)
            End Select
            hook(DirectCast(service, TService), entity)
        End Sub

        Private Sub Validate(service As Object, entity As TEntity, results As EntitySetValidationResultsBuilder) Implements IEntitySetHooks(Of TEntity).Validate
            _validate(DirectCast(service, TService), entity, results)
        End Sub

        Private Function Filter(service As Object) As Expression(Of Func(Of TEntity, Boolean)) Implements IEntitySetHooks(Of TEntity).Filter
            Return _filter(DirectCast(service, TService))
        End Function
    End Class

    Public NotInheritable Class OperationEntry(Of TService)
        Implements IOperationHooks

        Private ReadOnly _canExecute As Func(Of TService, Boolean, Boolean)
        Private ReadOnly _executing, _executed As Action(Of TService, Object())
        Private ReadOnly _failed As Action(Of TService, Object(), Exception)

        Public Sub New(name As String, canExecute As Func(Of TService, Boolean, Boolean), executing As Action(Of TService, Object()), executed As Action(Of TService, Object()), failed As Action(Of TService, Object(), Exception))
            _canExecute = canExecute
            _executing = executing
            _executed = executed
            _failed = failed
            HookRegistry.Add(Me)
        End Sub

        Private ReadOnly Property ServiceType As Type Implements IServiceHook.ServiceType
            Get
                Return GetType(TService)
            End Get
        End Property

        Private Function CanExecute(service As Object, decision As Boolean) As Boolean Implements IOperationHooks.CanExecute
            Return _canExecute(DirectCast(service, TService), decision)
        End Function

        Private Sub Executing(service As Object, args As Object()) Implements IOperationHooks.Executing
            _executing(DirectCast(service, TService), args)
        End Sub

        Private Sub Executed(service As Object, args As Object()) Implements IOperationHooks.Executed
            _executed(DirectCast(service, TService), args)
        End Sub

        Private Sub Failed(service As Object, args As Object(), ex As Exception) Implements IOperationHooks.Failed
            _failed(DirectCast(service, TService), args, ex)
        End Sub
    End Class

    Public NotInheritable Class QueryEntry(Of TService)
        Implements IQueryHooks

        Private ReadOnly _executing As Action(Of TService, QueryExecutingDescriptor)
        Private ReadOnly _executed As Action(Of TService, QueryExecutedDescriptor)
        Private ReadOnly _failed As Action(Of TService, QueryExecuteFailedDescriptor)

        Public Sub New(executing As Action(Of TService, QueryExecutingDescriptor), executed As Action(Of TService, QueryExecutedDescriptor), failed As Action(Of TService, QueryExecuteFailedDescriptor))
            _executing = executing
            _executed = executed
            _failed = failed
            HookRegistry.Add(Me)
        End Sub

        Private ReadOnly Property ServiceType As Type Implements IServiceHook.ServiceType
            Get
                Return GetType(TService)
            End Get
        End Property

        Private Sub Executing(service As Object, descriptor As QueryExecutingDescriptor) Implements IQueryHooks.Executing
            _executing(DirectCast(service, TService), descriptor)
        End Sub

        Private Sub Executed(service As Object, descriptor As QueryExecutedDescriptor) Implements IQueryHooks.Executed
            _executed(DirectCast(service, TService), descriptor)
        End Sub

        Private Sub Failed(service As Object, descriptor As QueryExecuteFailedDescriptor) Implements IQueryHooks.Failed
            _failed(DirectCast(service, TService), descriptor)
        End Sub
    End Class

    Public NotInheritable Class DatabaseAuthEntry(Of TService)
        Implements IConnectionHooks

        Private ReadOnly _initializingConnection As Action(Of TService, DatabaseConnectionState)

        Public Sub New(initializingConnection As Action(Of TService, DatabaseConnectionState))
            _initializingConnection = initializingConnection
            HookRegistry.Add(Me)
        End Sub

        Private ReadOnly Property ServiceType As Type Implements IServiceHook.ServiceType
            Get
                Return GetType(TService)
            End Get
        End Property

        Private Sub InitializingConnection(service As Object, state As DatabaseConnectionState) Implements IConnectionHooks.InitializingConnection
            _initializingConnection(DirectCast(service, TService), state)
        End Sub
    End Class

End Namespace
