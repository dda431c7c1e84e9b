Partial Public Class [Global]

#Region " Component Designer Generated Code "

    'This call is required by the Component Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

#End Region

End Class
