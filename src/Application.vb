''' <summary>
''' The running application. Every entity and data service reads the one shared instance.
''' </summary>
<Global.System.CodeDom.Compiler.GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
Public NotInheritable Class Application
    Implements Global.Microsoft.LightSwitch.IApplication(Of DataWorkspace)

    Private Shared ReadOnly __current As New Application()

    Private Sub New()
    End Sub

    Public Shared ReadOnly Property Current As Application
        Get
            Return __current
        End Get
    End Property

End Class
