''' <summary>
''' Lists the checks that the project must pass before the Building Regs scenarios are generated, marking
''' each one that failed. OK goes on (when nothing failed); Cancel stops.
''' </summary>
Public Class frmVerify
    Inherits System.Windows.Forms.Form

    Private ReadOnly checks As New ListBox
    Private ReadOnly btnOK As New Button
    Private ReadOnly btnCancel As New Button

    Public Sub New()
        Text = "Building Regs - Checks"
        ClientSize = New Size(460, 200)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        checks.SetBounds(10, 10, 440, 140)
        btnOK.SetBounds(290, 160, 75, 28)
        btnOK.Text = "OK"
        btnOK.DialogResult = DialogResult.OK
        btnCancel.SetBounds(375, 160, 75, 28)
        btnCancel.Text = "Cancel"
        btnCancel.DialogResult = DialogResult.Cancel
        Controls.AddRange(New Control() {checks, btnOK, btnCancel})
        AcceptButton = btnOK
        CancelButton = btnCancel
    End Sub

    Private errors As Integer

    Public ReadOnly Property HasErrors() As Boolean
        Get
            Return errors > 0
        End Get
    End Property

    Private Sub addError(ByVal text As String)
        errors += 1
        checks.Items.Add(text)
    End Sub

    Public Sub setErrorApplianceLoads()
        addError("The building includes appliance loads: exclude them first.")
    End Sub

    Public Sub setErrorNumberOfBuildings()
        addError("The final scenario must hold exactly one building.")
    End Sub

    Public Sub setErrorTypeOfBuilding()
        addError("The building has no domestic or SAP details.")
    End Sub

    Public Sub setErrorTerOrHlpNotSet()
        addError("The SAP building's TER or heat loss parameter is not set.")
    End Sub

    Protected Overrides Sub OnShown(ByVal e As EventArgs)
        MyBase.OnShown(e)
        If Not HasErrors Then checks.Items.Add("All checks passed.")
    End Sub
End Class
