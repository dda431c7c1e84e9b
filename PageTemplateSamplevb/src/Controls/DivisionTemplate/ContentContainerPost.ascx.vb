Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Controls.DivisionTemplate

Public Class ContentContainerPost
    Inherits System.Web.UI.UserControl

#Region " Web Form Designer Generated Code "

    ''' <summary>
    ''' This field is bound to the markup control with the same ID, so renaming one means renaming
    ''' the other. No code in this class sets the label.
    ''' </summary>
    Protected WithEvents lblProductReviews As System.Web.UI.WebControls.Label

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
