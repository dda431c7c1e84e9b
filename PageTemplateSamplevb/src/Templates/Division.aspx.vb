Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Dradero.Web.UI.PageFramework

Namespace Templates

''' <summary>
''' Code-behind of the division template. It inherits PageBase from the page framework, and its
''' Page_Load is empty, so it sets nothing itself.
''' </summary>
Public Class WebForm2
    Inherits PageBase

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class
End Namespace
