Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Controls.DivisionTemplate

''' <summary>
''' Opening part of the division template's content container. Its Page_Load is empty, so this class
''' sets nothing at run time.
''' </summary>
Public Class ContentContainerPre
    Inherits System.Web.UI.UserControl

#Region " Web Form Designer Generated Code "

    ''' <summary>
    ''' Each field is bound to the markup control with the same ID. There are three product links
    ''' and two line-break literals. Unlike the literals in the general navigation, no code sets
    ''' their text.
    ''' </summary>
    Protected WithEvents lblDivNavTitle As System.Web.UI.WebControls.Label
    Protected WithEvents lnkProduct1 As System.Web.UI.WebControls.HyperLink
    Protected WithEvents cLineBreak1 As System.Web.UI.WebControls.Literal
    Protected WithEvents lnkProduct2 As System.Web.UI.WebControls.HyperLink
    Protected WithEvents cLineBreak2 As System.Web.UI.WebControls.Literal
    Protected WithEvents lnkProduct3 As System.Web.UI.WebControls.HyperLink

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
