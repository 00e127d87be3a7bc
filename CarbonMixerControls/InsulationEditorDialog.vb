' Hosts the Editor control in a dialog: Initialise titles the window with the insulation name and
' passes the name and data to the editor, OK saves through the editor and closes, and Cancel
' closes without saving.
Imports CarbonMixerDataEngine
Imports Common
Public Class InsulationEditorDialog



    Public Sub Initialise( _
        ByVal insulationName As String, _
        ByVal cmData As CarbonMixerDataEngine.clsCmData)
        Me.Text = insulationName
        Editor.Initialise(insulationName, cmData)
    End Sub
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Save runs before the result is set and the form closed, so an exception from it leaves
        ' the dialog open.
        Editor.Save()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
