Imports System.ComponentModel.Composition.Hosting

''' <summary>
''' The data services of one context. Each is built on first use by the data service factory that
''' this assembly exports, with the type mapping it exports.
''' </summary>
<Global.System.CodeDom.Compiler.GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
Public NotInheritable Class DataWorkspace
    Implements Global.Microsoft.LightSwitch.IDataWorkspace

    Private Shared ReadOnly __container As New CompositionContainer(New AssemblyCatalog(GetType(DataWorkspace).Assembly), True)

    Private _EventsData As EventsDataService

    Public ReadOnly Property EventsData As EventsDataService
        Get
            If _EventsData Is Nothing Then
                _EventsData = __container.GetExportedValue(Of Global.Microsoft.LightSwitch.Internal.IDataServiceFactory)().CreateDataService(Of EventsDataService)(Me, __container.GetExportedValue(Of Global.Microsoft.LightSwitch.Internal.ITypeMappingProvider)())
            End If
            Return _EventsData
        End Get
    End Property

End Class
