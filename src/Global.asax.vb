Imports System.Web.Http

Public Class Global_asax
    Inherits System.Web.HttpApplication

    ''' <summary>
    ''' The route puts the action in the URL, so methods are picked by name. The id segment can be
    ''' left out.
    ''' </summary>
    Protected Sub Application_Start(sender As Object, e As EventArgs)
        ' Fires when the application is started
        GlobalConfiguration.Configuration.Routes.MapHttpRoute("DefaultApi", "api/{controller}/{action}/{id}", New With {.id = RouteParameter.Optional})

        ' SQL Server Compact refuses to run under ASP.NET unless this flag is set. It must be set
        ' before the first connection opens.
        System.AppDomain.CurrentDomain.SetData("SQLServerCompactEditionUnderWebHosting", True)
    End Sub

    Protected Sub Session_Start(sender As Object, e As EventArgs)
        ' Fires when the session is started

    End Sub

    Protected Sub Application_BeginRequest(sender As Object, e As EventArgs)
        ' Fires at the beginning of each request

    End Sub

    Protected Sub Application_AuthenticateRequest(sender As Object, e As EventArgs)
        ' Fires upon attempting to authenticate the user

    End Sub

    Protected Sub Application_Error(sender As Object, e As EventArgs)
        ' Fires when an error occurs

    End Sub

    Protected Sub Session_End(sender As Object, e As EventArgs)
        ' Fires when the session ends

    End Sub

    Protected Sub Application_End(sender As Object, e As EventArgs)
        ' Fires when the application ends

    End Sub

End Class
