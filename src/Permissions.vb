''' <summary>
''' Exposes the security administration permission name as a constant and passes through the full
''' permission list from the LightSwitch security runtime, for code that checks or enumerates
''' permissions.
''' </summary>
<Global.System.Diagnostics.DebuggerNonUserCode(),
 Global.System.CodeDom.Compiler.GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
Public Module Permissions
    Public Const SecurityAdministration As String = "Microsoft.LightSwitch.Security:SecurityAdministration"

    Public ReadOnly Property AllPermissions As System.Collections.ObjectModel.ReadOnlyCollection(Of String)
        Get
            Return Global.Microsoft.LightSwitch.Security.ApplicationPermissions.AllPermissions
        End Get
    End Property
End Module
