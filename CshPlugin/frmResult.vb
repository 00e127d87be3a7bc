''' <summary>
''' Result dialog that, on load, hides Panel2 and sets ProgressBar1 to a 0–100 range; Cancel sets
''' DialogResult to Cancel before closing, while Close just closes.
''' </summary>
Public Class frmResult

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub frmResult_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Panel2.Visible = False
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = 100
        ' Each PerformStep adds 12, so eight steps reach 96 and a ninth is capped at 100.
        ProgressBar1.Step = 12
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
