''' <summary>
''' The new and edit scenario dialog. A new scenario's name, description and baseline flag are left in
''' scenarioTemp for the caller to add; an edited scenario (scenarioTemp is the project's own) is changed on OK.
''' Closing hides the form (a modal one ends its ShowDialog), so the program keeps one instance.
''' </summary>
Public Class frmScenarioInput
    Inherits System.Windows.Forms.Form

    Public isNewScenario As Boolean
    Public cmData As clsCmData
    Public scenarioTemp As Scenario
    Public Cancel As Boolean = True

    Private ReadOnly txtName As New TextBox
    Private ReadOnly txtDescription As New TextBox With {.Multiline = True}
    Private ReadOnly chkBaseline As New CheckBox With {.Text = "Baseline scenario"}
    Private ReadOnly btnOK As New Button With {.Text = "OK"}
    Private ReadOnly btnCancel As New Button With {.Text = "Cancel"}

    Public Sub New()
        ClientSize = New Size(380, 210)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterParent
        Dim lblName As New Label With {.Text = "Name:", .AutoSize = True, .Location = New Point(10, 14)}
        Dim lblDescription As New Label With {.Text = "Description:", .AutoSize = True, .Location = New Point(10, 44)}
        txtName.SetBounds(95, 10, 275, 22)
        txtDescription.SetBounds(95, 40, 275, 90)
        chkBaseline.SetBounds(95, 138, 275, 22)
        btnOK.SetBounds(214, 172, 75, 28)
        btnCancel.SetBounds(295, 172, 75, 28)
        Controls.AddRange(New Control() {lblName, txtName, lblDescription, txtDescription, chkBaseline, btnOK, btnCancel})
        AcceptButton = btnOK
        CancelButton = btnCancel
        AddHandler btnOK.Click, AddressOf btnOK_Click
        AddHandler btnCancel.Click, Sub() closeDialog(True)
    End Sub

    ''' <summary>
    ''' Shows scenarioTemp's values.
    ''' </summary>
    Public Sub Synchronise()
        Cancel = True
        txtName.Text = scenarioTemp.SiteName
        txtDescription.Text = scenarioTemp.ScenarioDescription
        chkBaseline.Checked = scenarioTemp.Baseline
    End Sub

    ''' <summary>
    ''' An open edit follows a change to the project (undo, another scenario made current).
    ''' </summary>
    Public Sub RefreshData()
        If Visible AndAlso Not isNewScenario AndAlso Not scenarioTemp Is Nothing Then Synchronise()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim name As String = txtName.Text.Trim()
        If name = "" Then
            MessageBox.Show(Me, "Please enter a name for the scenario.", Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
        If name <> scenarioTemp.SiteName AndAlso cmData.dsCarbonMixer.tblSite.ScenarioExists(name) Then
            MessageBox.Show(Me, "A scenario called " & name & " already exists.", Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
        scenarioTemp.SiteName = name
        scenarioTemp.ScenarioDescription = txtDescription.Text
        scenarioTemp.Baseline = chkBaseline.Checked
        If Not isNewScenario Then cmData.Refresh_All()
        closeDialog(False)
    End Sub

    Private Sub closeDialog(ByVal cancelled As Boolean)
        Cancel = cancelled
        If Modal Then DialogResult = If(cancelled, DialogResult.Cancel, DialogResult.OK) Else Hide()
    End Sub

    ''' <summary>
    ''' Mono's modal loop disables every open form, this one too once it has been shown modelessly (an edit),
    ''' so it is enabled again when it shows as a dialog.
    ''' </summary>
    Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
        If Visible AndAlso Modal Then Enabled = True
        MyBase.OnVisibleChanged(e)
    End Sub

    Protected Overrides Sub OnFormClosing(ByVal e As FormClosingEventArgs)
        If e.CloseReason = CloseReason.UserClosing AndAlso Not Modal Then
            e.Cancel = True
            closeDialog(True)
        End If
        MyBase.OnFormClosing(e)
    End Sub
End Class
