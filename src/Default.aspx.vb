' Declares the default page, which takes all of its behavior from DefaultPageBase.
Imports Microsoft.LightSwitch.Framework.Server
Imports System.Web
Imports System.Web.Http


Public Class _Default
    Inherits DefaultPageBase

End Class
