''' <summary>
''' Server code's way into the data: each context has its own workspace, and what it changes
''' reaches the store only when its data service saves.
''' </summary>
<Global.System.CodeDom.Compiler.GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
Public NotInheritable Class ServerApplicationContext
    Implements IDisposable

    Private _DataWorkspace As DataWorkspace

    Private Sub New()
        _DataWorkspace = New DataWorkspace()
    End Sub

    Public Shared Function CreateContext() As ServerApplicationContext
        Return New ServerApplicationContext()
    End Function

    Public ReadOnly Property DataWorkspace As DataWorkspace
        Get
            Return _DataWorkspace
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        _DataWorkspace = Nothing
    End Sub

End Class
