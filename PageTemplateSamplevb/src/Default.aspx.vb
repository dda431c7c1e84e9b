Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Dradero.Web.UI.PageFramework
Imports Dradero.Web.UI.PageFramework.Config

Public Class _Default
    Inherits PageBase

#Region " Web Form Designer Generated Code "

    Protected WithEvents lblContentTitle As System.Web.UI.WebControls.Label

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
        ' PageConfig.Load is called on every page load. The framework's relative config path is
        ' first mapped to a physical file path on the server.
        Dim thePageConfig As PageConfig = PageConfig.Load(Me.Server.MapPath(PageConfig.PageConfigFilePath))

        ' FindPage returns Nothing for a request that is not listed in the config. The navigation
        ' then keeps the separators its markup already has.
        Dim currentPage As Config.Page = thePageConfig.FindPage(Request)
        ' The page was found in the sitemap, so update it's properties
        If Not currentPage Is Nothing Then
            ' Only a page whose configured template name equals DivisionTemplate gets the
            ' separators.
            If currentPage.TemplateName = "DivisionTemplate" Then
                ' If this page uses the 'DivisionTemplate', then
                ' place the navigation separators in the main navagation bar.
                Dim theNavigation As Controls.General.Navigation = CType(Me.FindControl("GeneralNavigation"), Controls.General.Navigation)
                theNavigation.cLineBreak1.Text = "|"
                theNavigation.cLineBreak2.Text = "|"
                theNavigation.cLineBreak3.Text = "|"
            End If
        End If
    End Sub

End Class
