Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Controls.General

''' <summary>
''' Main navigation shared by both templates, with four links. Three literals are declared between
''' the links, and a page can fill them with separators.
''' </summary>
Public Class Navigation
    Inherits System.Web.UI.UserControl

#Region " Web Form Designer Generated Code "

    ''' <summary>
    ''' These fields are Public rather than Protected because the default page sets the text of
    ''' cLineBreak1 to cLineBreak3 directly. Each field name must still match its control ID in the
    ''' markup.
    ''' </summary>
    Public WithEvents lnkAboutUs As System.Web.UI.WebControls.HyperLink
    Public WithEvents cLineBreak1 As System.Web.UI.WebControls.Literal
    Public WithEvents lnkProductsServices As System.Web.UI.WebControls.HyperLink
    Public WithEvents cLineBreak2 As System.Web.UI.WebControls.Literal
    Public WithEvents lnkOurPortfolio As System.Web.UI.WebControls.HyperLink
    Public WithEvents cLineBreak3 As System.Web.UI.WebControls.Literal
    Public WithEvents lnkContactUs As System.Web.UI.WebControls.HyperLink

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
