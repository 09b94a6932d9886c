' Stand-in for the LightSwitch server runtime: the bases of the application's generated service,
' implementation and factory classes, and the plain JSON endpoint that serves a data service.

Imports System.Text.RegularExpressions
Imports System.Web
Imports Microsoft.LightSwitch
Imports Microsoft.LightSwitch.Details.Framework.Base
Imports Microsoft.LightSwitch.Framework
Imports Microsoft.LightSwitch.Internal
Imports Newtonsoft.Json.Linq

Namespace Microsoft.LightSwitch.ServerGenerated.Implementation

    ''' <summary>Builds each data service with the implementation that the application gives it.</summary>
    Public MustInherit Class DataServiceFactory
        Implements IDataServiceFactory

        Public Function CreateDataService(Of TDataService As {IDataService, Class})(dataWorkspace As IDataWorkspace, typeMapping As ITypeMappingProvider) As TDataService Implements IDataServiceFactory.CreateDataService
            Dim service = DirectCast(CreateDataService(GetType(TDataService)), TDataService)
            service.Details.Attach(dataWorkspace, CreateDataServiceImplementation(service), typeMapping)
            Return service
        End Function

        Protected Overridable Function CreateDataService(dataServiceType As Type) As IDataService
            Return DirectCast(Activator.CreateInstance(dataServiceType), IDataService)
        End Function

        Protected Overridable Function CreateDataServiceImplementation(Of TDataService As {IDataService, Class})(dataService As TDataService) As IDataServiceImplementation
            Throw New NotSupportedException("No implementation is known for " & GetType(TDataService).FullName & ".")
        End Function

    End Class

    ''' <summary>Creates the implementation entities of a data service.</summary>
    Public MustInherit Class DataServiceImplementation(Of TObjectContext As Class)
        Implements IDataServiceImplementation, IImplementationFactory

        Protected Sub New(dataService As IDataService)
        End Sub

        Protected Overridable Function CreateObject(type As Type) As Object
            Return Activator.CreateInstance(type)
        End Function

        Protected MustOverride Function CreateObjectContext() As TObjectContext

        Protected MustOverride Function CreateEntityImplementation(Of T As Class)() As IEntityImplementation

        ''' <summary>An entity connection string over the named connection string of the configuration.</summary>
        Protected Function GetEntityConnectionString(name As String, metadata As String, provider As String, multipleActiveResultSets As Boolean) As String
            Dim setting = System.Configuration.ConfigurationManager.ConnectionStrings(name)
            Dim connection As New System.Data.Common.DbConnectionStringBuilder() With {.ConnectionString = If(setting Is Nothing, "", setting.ConnectionString)}
            If multipleActiveResultSets Then connection("MultipleActiveResultSets") = "True"
            Return New System.Data.EntityClient.EntityConnectionStringBuilder() With {.Metadata = metadata, .Provider = provider, .ProviderConnectionString = connection.ConnectionString}.ConnectionString
        End Function

        Private Function NewEntityImplementation(Of T As Class)() As IEntityImplementation Implements IImplementationFactory.NewEntityImplementation
            Return CreateEntityImplementation(Of T)()
        End Function

        Private Function NewObject(type As Type) As Object Implements IImplementationFactory.NewObject
            Return CreateObject(type)
        End Function

    End Class

    ''' <summary>
    ''' Serves a data service as plain JSON: GET, POST on /Set; GET, PUT, DELETE on /Set(key).
    ''' Each entity goes out with its stored values by name and each reference as the key of its
    ''' target. The data service is reached only through GetDataService.
    ''' </summary>
    Public MustInherit Class DataService(Of T As Class)
        Implements IHttpHandler

        Private Shared ReadOnly Route As New Regex("\.svc/(?<set>[^/(]+)(\((?<key>[^)]*)\))?/?$", RegexOptions.IgnoreCase)

        Protected MustOverride Function GetDataService(dataWorkspace As IDataWorkspace) As IDataService

        Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' In this stub the data service is answered as plain JSON from an IHttpHandler, whereas
        ''' the LightSwitch DataService(Of T) is a WCF Data Services endpoint that speaks OData.
        ''' </summary>
        Public Sub ProcessRequest(context As HttpContext) Implements IHttpHandler.ProcessRequest
            Dim response = context.Response
            Dim status As Integer = 200
            Dim body As JToken
            Try
                body = Answer(context.Request, status)
            Catch ex As HttpException
                status = ex.GetHttpCode()
                body = New JObject(New JProperty("error", ex.Message))
            End Try
            response.StatusCode = status
            response.ContentType = "application/json"
            If body IsNot Nothing Then response.Write(body.ToString())
        End Sub

        Private Function Answer(request As HttpRequest, ByRef status As Integer) As JToken
            Dim match = Route.Match(request.Path)
            If Not match.Success Then Throw New HttpException(404, "No entity set is named in " & request.Path & ".")
            Dim workspaceType = GetType(T).Assembly.GetTypes().First(Function(x) GetType(IDataWorkspace).IsAssignableFrom(x) AndAlso Not x.IsAbstract)
            Dim service = GetDataService(DirectCast(Activator.CreateInstance(workspaceType), IDataWorkspace))
            Dim entitySet = service.Details.Sets.FirstOrDefault(Function(s) s.Name = match.Groups("set").Value)
            If entitySet Is Nothing Then Throw New HttpException(404, "There is no entity set " & match.Groups("set").Value & ".")

            If Not match.Groups("key").Success Then
                Select Case request.HttpMethod
                    Case "GET"
                        Return New JArray(entitySet.ReadAll().Select(Function(e) Render(service, e)))
                    Case "POST"
                        Dim entity = entitySet.AddNewObject()
                        Save(service, Sub() Apply(service, entitySet, entity, ReadBody(request)))
                        status = 201
                        Return Render(service, entity)
                    Case Else
                        Throw New HttpException(405, request.HttpMethod & " is not served on a set.")
                End Select
            End If

            Dim key As Integer
            If Not Integer.TryParse(match.Groups("key").Value, key) Then Throw New HttpException(400, "The key " & match.Groups("key").Value & " is not a number.")
            Dim found = CallByName(service, entitySet.Name & "_SingleOrDefault", CallType.Method, key)
            If found Is Nothing Then Throw New HttpException(404, "There is no entity " & key.ToString() & " in " & entitySet.Name & ".")
            Select Case request.HttpMethod
                Case "GET"
                    Return Render(service, found)
                Case "PUT"
                    Save(service, Sub() Apply(service, entitySet, found, ReadBody(request)))
                    Return Render(service, found)
                Case "DELETE"
                    Save(service, Sub() CallByName(found, "Delete", CallType.Method))
                    status = 204
                    Return Nothing
                Case Else
                    Throw New HttpException(405, request.HttpMethod & " is not served on an entity.")
            End Select
        End Function

        ''' <summary>The body as sent: strings that look like dates stay strings until a property's type reads them.</summary>
        Private Shared Function ReadBody(request As HttpRequest) As JObject
            Using reader As New Newtonsoft.Json.JsonTextReader(New IO.StreamReader(request.InputStream)) With {.DateParseHandling = Newtonsoft.Json.DateParseHandling.None}
                Try
                    Return JObject.Load(reader)
                Catch ex As Newtonsoft.Json.JsonException
                    Throw New HttpException(400, ex.Message)
                End Try
            End Using
        End Function

        ''' <summary>Makes the change and saves it; what fails answers 400 with its message.</summary>
        Private Shared Sub Save(service As IDataService, change As Action)
            Try
                change()
                service.SaveChanges()
            Catch ex As HttpException
                Throw
            Catch ex As Exception
                Throw New HttpException(400, ex.Message)
            End Try
        End Sub

        Private Shared Function KeyOf(entity As Object) As Object
            Dim implementation = CoreOf(entity).Implementation
            Return ImplementationShape.Of(implementation.GetType()).Key.GetValue(implementation)
        End Function

        Private Shared Function SetOf(service As IDataService, entityType As Type) As IEntitySetCore
            Return service.Details.Sets.First(Function(s) s.EntityType Is entityType)
        End Function

        Private Shared Function Render(service As IDataService, entity As Object) As JObject
            Dim result As New JObject()
            For Each p In SetOf(service, entity.GetType()).Properties
                Select Case p.Kind
                    Case PropertyKind.Storage
                        result.Add(p.Name, If(p.GetBoxed(entity) Is Nothing, JValue.CreateNull(), JToken.FromObject(p.GetBoxed(entity))))
                    Case PropertyKind.Reference
                        Dim target = p.GetBoxed(entity)
                        result.Add(p.Name, If(target Is Nothing, JValue.CreateNull(), JToken.FromObject(KeyOf(target))))
                End Select
            Next
            Return result
        End Function

        ''' <summary>Sets each given property that can be set; a reference is given as its target's key.</summary>
        Private Shared Sub Apply(service As IDataService, entitySet As IEntitySetCore, entity As Object, values As JObject)
            For Each value In values.Properties()
                Dim p = entitySet.Properties.FirstOrDefault(Function(x) String.Equals(x.Name, value.Name, StringComparison.OrdinalIgnoreCase))
                If p Is Nothing OrElse Not p.CanSet Then Continue For
                If p.Kind = PropertyKind.Reference Then
                    Dim target As Object = Nothing
                    If value.Value.Type <> JTokenType.Null Then
                        target = SetOf(service, p.ValueType).FindEntity(value.Value.ToObject(Of Integer)())
                        If target Is Nothing Then Throw New HttpException(400, "There is no " & p.Name & " with key " & value.Value.ToString() & ".")
                    End If
                    p.SetBoxed(entity, target)
                Else
                    p.SetBoxed(entity, value.Value.ToObject(p.ValueType, New Newtonsoft.Json.JsonSerializer()))
                End If
            Next
        End Sub

    End Class

End Namespace
