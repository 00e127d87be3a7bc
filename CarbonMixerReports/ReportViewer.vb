Public Class ReportViewer

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub display(ByVal report As C1.C1Preview.C1PrintDocument)

        Me.PreviewControl.Document = report

        If Me.Visible Then Me.BringToFront()
        Me.Show()

    End Sub

    Private Sub ReportViewer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Cancelling keeps the form undisposed, so display can show it again after the user closes
        ' it.
        If e.CloseReason = System.Windows.Forms.CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

End Class
