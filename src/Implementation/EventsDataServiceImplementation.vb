' Connects the EventsData data source to the LightSwitch server runtime. A MEF-exported factory
' creates the EventsDataService and its implementation, and the implementation builds the Entity
' Framework object context from a SqlClient connection and the model metadata embedded in the
' executing assembly. The same seven entity types are matched in three separate type switches:
' CreateObject matches on the Implementation classes, while CreateEntityImplementation and the
' type-mapping provider match on the definition types. Adding, removing or renaming an entity
' therefore means changing all three in step, or some lookups will silently return Nothing or fall
' back to the base class.
Imports System.ComponentModel.Composition
Imports Microsoft.LightSwitch

Namespace Implementation

#Region "EventsData Data Service base class"
<System.CodeDom.Compiler.GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
<System.Diagnostics.DebuggerNonUserCode>
Public Class EventsDataDataService
    Inherits Microsoft.LightSwitch.ServerGenerated.Implementation.DataService(Of LightSwitchApplication.EventsData)

    Public Sub New()
    End Sub

    ''' <summary>
    ''' The CType requires the workspace to be the application's DataWorkspace; any other workspace
    ''' type makes the cast throw InvalidCastException instead of returning Nothing.
    ''' </summary>
    Protected Overrides Function GetDataService(dataWorkspace As Microsoft.LightSwitch.IDataWorkspace) As IDataService
        Return CType(dataWorkspace, LightSwitchApplication.DataWorkspace).EventsData
    End Function

End Class
#End Region

#Region "EventsData ObjectContext class"
<System.CodeDom.Compiler.GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
<System.Diagnostics.DebuggerNonUserCode>
Public Class EventsDataServiceImplementation
    Inherits Microsoft.LightSwitch.ServerGenerated.Implementation.DataServiceImplementation(Of LightSwitchApplication.Implementation.EventsData)

    Public Sub New(dataService As Microsoft.LightSwitch.IDataService)
        MyBase.New(dataService)
    End Sub

    ''' <summary>
    ''' Matching is on the exact Implementation class, so passing a definition type such as
    ''' LightSwitchApplication.Dept is not caught here and falls through to the base class.
    ''' </summary>
    Protected Overrides Function CreateObject(type As System.Type) As Object
        If GetType(LightSwitchApplication.Implementation.Catagory).Equals(type) Then
            Return New LightSwitchApplication.Implementation.Catagory()
        ElseIf GetType(LightSwitchApplication.Implementation.Dept).Equals(type) Then
            Return New LightSwitchApplication.Implementation.Dept()
        ElseIf GetType(LightSwitchApplication.Implementation.EventItem).Equals(type) Then
            Return New LightSwitchApplication.Implementation.EventItem()
        ElseIf GetType(LightSwitchApplication.Implementation.ScheduleEvent).Equals(type) Then
            Return New LightSwitchApplication.Implementation.ScheduleEvent()
        ElseIf GetType(LightSwitchApplication.Implementation.ScheduleEventTest).Equals(type) Then
            Return New LightSwitchApplication.Implementation.ScheduleEventTest()
        ElseIf GetType(LightSwitchApplication.Implementation.Site).Equals(type) Then
            Return New LightSwitchApplication.Implementation.Site()
        ElseIf GetType(LightSwitchApplication.Implementation.User).Equals(type) Then
            Return New LightSwitchApplication.Implementation.User()
        Else
            Return MyBase.CreateObject(type)
        End If
    End Function

    Protected Overrides Function CreateObjectContext() As LightSwitchApplication.Implementation.EventsData
        Dim assembly As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()
        Return New LightSwitchApplication.Implementation.EventsData(Me.GetEntityConnectionString("EventsData", "res://" & assembly.GetName.Name & "/EventsData.csdl|res://" & assembly.GetName.Name & "/EventsData.ssdl|res://" & assembly.GetName.Name & "/EventsData.msl", "System.Data.SqlClient", True))
    End Function

    ''' <summary>
    ''' GetType(T) is the type argument the caller supplies, not the runtime type of any object.
    ''' Each definition type produces a new instance of its Implementation class. An unknown T
    ''' returns Nothing here instead of deferring to the base class as CreateObject does.
    ''' </summary>
    Protected Overrides Function CreateEntityImplementation(Of T As Class)() As Microsoft.LightSwitch.Internal.IEntityImplementation
        If GetType(T).Equals(GetType(LightSwitchApplication.Catagory)) Then
             Return New LightSwitchApplication.Implementation.Catagory()
        ElseIf GetType(T).Equals(GetType(LightSwitchApplication.Dept)) Then
             Return New LightSwitchApplication.Implementation.Dept()
        ElseIf GetType(T).Equals(GetType(LightSwitchApplication.EventItem)) Then
             Return New LightSwitchApplication.Implementation.EventItem()
        ElseIf GetType(T).Equals(GetType(LightSwitchApplication.ScheduleEvent)) Then
             Return New LightSwitchApplication.Implementation.ScheduleEvent()
        ElseIf GetType(T).Equals(GetType(LightSwitchApplication.ScheduleEventTest)) Then
             Return New LightSwitchApplication.Implementation.ScheduleEventTest()
        ElseIf GetType(T).Equals(GetType(LightSwitchApplication.Site)) Then
             Return New LightSwitchApplication.Implementation.Site()
        ElseIf GetType(T).Equals(GetType(LightSwitchApplication.User)) Then
             Return New LightSwitchApplication.Implementation.User()
        Else
             Return Nothing
        End If
    End Function

End Class
#End Region

#Region "Data Service Factory class"
''' <summary>
''' The export with a Shared creation policy lets the composition container hand out one factory
''' instance to every importer of IDataServiceFactory.
''' </summary>
<System.Diagnostics.DebuggerNonUserCode>
<Export(GetType(Microsoft.LightSwitch.Internal.IDataServiceFactory))>
<PartCreationPolicy(CreationPolicy.Shared)>
<System.CodeDom.Compiler.GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
Public Class __DataServiceFactory
    Inherits Microsoft.LightSwitch.ServerGenerated.Implementation.DataServiceFactory

    ''' <summary>
    ''' Only an exact EventsDataService type is built here. Derived or unrelated service types go to
    ''' the base factory.
    ''' </summary>
    Protected Overrides Function CreateDataService(dataServiceType As System.Type) As Microsoft.LightSwitch.IDataService
        If dataServiceType.Equals(GetType(LightSwitchApplication.EventsDataService)) Then
           Return New LightSwitchApplication.EventsDataService()
        Else
           Return MyBase.CreateDataService(dataServiceType)
        End If
    End Function

    ''' <summary>
    ''' The check uses the generic argument TDataService, not dataService.GetType(). A caller that
    ''' passes an EventsDataService typed as an interface or base class therefore reaches the base
    ''' implementation instead of EventsDataServiceImplementation.
    ''' </summary>
    Protected Overrides Function CreateDataServiceImplementation(Of TDataService As {Microsoft.LightSwitch.IDataService, Class})(dataService As TDataService) As Microsoft.LightSwitch.Internal.IDataServiceImplementation
        If GetType(TDataService).Equals(GetType(LightSwitchApplication.EventsDataService)) Then
            Return New LightSwitchApplication.Implementation.EventsDataServiceImplementation(dataService)
        Else
            Return MyBase.CreateDataServiceImplementation(Of TDataService)(dataService)
        End If
    End Function

End Class
#End Region

#Region "Type-Mapping Provider class"
''' <summary>
''' Exported as a shared ITypeMappingProvider, so the runtime discovers this mapping through
''' composition and never constructs the class directly.
''' </summary>
<Export(GetType(Microsoft.LightSwitch.Internal.ITypeMappingProvider))>
<PartCreationPolicy(CreationPolicy.Shared)>
<System.CodeDom.Compiler.GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
<System.Diagnostics.DebuggerNonUserCode>
Public Class __TypeMapping
    Implements Microsoft.LightSwitch.Internal.ITypeMappingProvider

    ''' <summary>
    ''' Declared Private, so this method can only be called through the ITypeMappingProvider
    ''' interface. Its pairs must match the ones in CreateEntityImplementation, which links the same
    ''' definition types to the same Implementation classes.
    ''' </summary>
    Private Function GetImplementationType(definitionType As Type) As Type Implements Microsoft.LightSwitch.Internal.ITypeMappingProvider.GetImplementationType
        ' Each entity type maps to its Entity Framework class. Nothing tells the caller that this
        ' provider has no mapping for the type.
        If GetType(LightSwitchApplication.Catagory).Equals(definitionType) Then
            Return GetType(LightSwitchApplication.Implementation.Catagory)
        ElseIf GetType(LightSwitchApplication.Dept).Equals(definitionType) Then
            Return GetType(LightSwitchApplication.Implementation.Dept)
        ElseIf GetType(LightSwitchApplication.EventItem).Equals(definitionType) Then
            Return GetType(LightSwitchApplication.Implementation.EventItem)
        ElseIf GetType(LightSwitchApplication.ScheduleEvent).Equals(definitionType) Then
            Return GetType(LightSwitchApplication.Implementation.ScheduleEvent)
        ElseIf GetType(LightSwitchApplication.ScheduleEventTest).Equals(definitionType) Then
            Return GetType(LightSwitchApplication.Implementation.ScheduleEventTest)
        ElseIf GetType(LightSwitchApplication.Site).Equals(definitionType) Then
            Return GetType(LightSwitchApplication.Implementation.Site)
        ElseIf GetType(LightSwitchApplication.User).Equals(definitionType) Then
            Return GetType(LightSwitchApplication.Implementation.User)
        Else
            Return Nothing
        End If
    End Function

End Class
#End Region

End Namespace
