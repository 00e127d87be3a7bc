''' <summary>
''' Shows an editor control in a dialog whose caption is the glazing name. Initialise must run first
''' so Editor has its data; OK saves through Editor, while Cancel closes without saving.
''' </summary>
Public Class GlazingEditorDialog
    Public Sub Initialise(ByVal glazingName As String, ByVal cmData As CarbonMixerDataEngine.clsCmData)
        Me.Text = glazingName
        Editor.Initialise(glazingName, cmData)
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Save runs before the dialog closes, so a failing save stops the dialog returning OK.
        Editor.Save()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


End Class
