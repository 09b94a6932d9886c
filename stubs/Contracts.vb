' Stand-in for the LightSwitch server runtime: the interfaces, builders and descriptors that the
' application's code names, written from its callers.

Namespace Microsoft.LightSwitch

    Public Interface IApplication(Of TDataWorkspace As IDataWorkspace)
    End Interface

    Public Interface IDataWorkspace
    End Interface

    ''' <summary>A data service: its details carry the workspace and the state of its sets.</summary>
    Public Interface IDataService
        ReadOnly Property Details As Global.Microsoft.LightSwitch.Details.Framework.Base.DataServiceDetails
        Sub SaveChanges()
    End Interface

    ''' <summary>A query over a set or a collection that can be narrowed before it is read.</summary>
    Public Interface IDataServiceQueryable(Of T)
        Inherits IEnumerable(Of T)
        Function Where(predicate As Linq.Expressions.Expression(Of Func(Of T, Boolean))) As IDataServiceQueryable(Of T)
        Function Count() As Integer
    End Interface

    ''' <summary>Handed to a property's Validate entry.</summary>
    Public NotInheritable Class EntityValidationResultsBuilder
        Friend Sub New()
        End Sub
    End Class

    ''' <summary>Handed to an entity set's Validate hook.</summary>
    Public NotInheritable Class EntitySetValidationResultsBuilder
        Friend Sub New()
        End Sub
    End Class

End Namespace

Namespace Microsoft.LightSwitch.Internal

    ''' <summary>The storage-side object of an entity, which reports its changes to its host.</summary>
    Public Interface IEntityImplementation
        ReadOnly Property Host As IEntityImplementationHost
        Sub Initialize(host As IEntityImplementationHost)
    End Interface

    Public Interface IEntityImplementationHost
        Sub RaisePropertyChanged(propertyName As String)
    End Interface

    Public Interface IDataServiceImplementation
    End Interface

    ''' <summary>Builds a data service of the given type for a workspace, with its implementation.</summary>
    Public Interface IDataServiceFactory
        Function CreateDataService(Of TDataService As {IDataService, Class})(dataWorkspace As IDataWorkspace, typeMapping As ITypeMappingProvider) As TDataService
    End Interface

    Public Interface ITypeMappingProvider
        Function GetImplementationType(definitionType As Type) As Type
    End Interface

End Namespace

Namespace Microsoft.LightSwitch.Server

    Public NotInheritable Class QueryExecutingDescriptor
        Friend Sub New()
        End Sub
    End Class

    Public NotInheritable Class QueryExecutedDescriptor
        Friend Sub New()
        End Sub
    End Class

    Public NotInheritable Class QueryExecuteFailedDescriptor
        Friend Sub New()
        End Sub
    End Class

    ''' <summary>Handed to InitializingConnection when a context first reads the store.</summary>
    Public NotInheritable Class DatabaseConnectionState
        Friend Sub New()
        End Sub
    End Class

End Namespace

Namespace Microsoft.LightSwitch.Security

    Public NotInheritable Class ApplicationPermissions

        Private Sub New()
        End Sub

        ''' <summary>
        ''' The permission identifiers the application declares: the string constants of its
        ''' Permissions module, found in the loaded assemblies that build on this runtime.
        ''' </summary>
        Public Shared ReadOnly Property AllPermissions As System.Collections.ObjectModel.ReadOnlyCollection(Of String)
            Get
                Dim runtime As String = GetType(ApplicationPermissions).Assembly.GetName().Name
                Dim found As New List(Of String)
                For Each a In AppDomain.CurrentDomain.GetAssemblies()
                    If Not a.GetReferencedAssemblies().Any(Function(n) n.Name = runtime) Then Continue For
                    For Each t In a.GetExportedTypes().Where(Function(x) x.Name = "Permissions" AndAlso x.IsDefined(GetType(Global.Microsoft.VisualBasic.CompilerServices.StandardModuleAttribute), False))
                        found.AddRange(From f In t.GetFields() Where f.IsLiteral AndAlso f.FieldType Is GetType(String) Select CStr(f.GetRawConstantValue()))
                    Next
                Next
                Return found.AsReadOnly()
            End Get
        End Property

    End Class

End Namespace

Namespace Microsoft.LightSwitch.Framework.Server

    ''' <summary>The application's default page: a plain ASP.NET page.</summary>
    Public Class DefaultPageBase
        Inherits System.Web.UI.Page
    End Class

End Namespace
