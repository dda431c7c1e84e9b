' Handles the ASP.NET application, session and request lifecycle events, but every handler here is
' empty, so startup, each request, authentication, errors and session ends get no added work.
Imports System.Web
Imports System.Web.SessionState

Partial Public Class [Global]
    Inherits System.Web.HttpApplication

#Region " Component Designer Generated Code "

    Public Sub New()
        ' The base HttpApplication constructor runs first, so InitializeComponent acts on a fully
        ' built instance.
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Public Sub Application_Start(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Public Sub Session_Start(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Public Sub Application_BeginRequest(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Public Sub Application_AuthenticateRequest(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Empty, so unhandled errors are neither logged nor cleared here.
    ''' </summary>
    Public Sub Application_Error(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Public Sub Session_End(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Public Sub Application_End(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

End Class
