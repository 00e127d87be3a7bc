''' <summary>
''' Hosts the lighting editor in a modal dialog. Initialise puts the lighting name in the title bar
''' and passes the name and data on to Editor. OK saves through Editor and then closes with OK,
''' while Cancel closes without saving.
''' </summary>
Public Class LightingEditorDialog

    Public Sub Initialise(lightingName As String, cmData As CarbonMixerDataEngine.clsCmData)
        Me.Text = lightingName
        Editor.Initialise(lightingName, cmData)
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Editor.Save()

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
