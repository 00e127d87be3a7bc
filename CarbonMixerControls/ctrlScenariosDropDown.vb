Imports CarbonMixerDataEngine


Public Class ctrlScenariosDropDown
    'interface to the rest of the form
    Private cmData As clsCmData
    Public Event SetCurrentScenarioEvent(ByVal siteName As String)

    'this one populates the list and sets it up
    Public Sub Initialise(ByRef cmDataPassedIn As CarbonMixerDataEngine.clsCmData)
        Me.Cursor = Cursors.WaitCursor
        'local and global references
        cmData = cmDataPassedIn

        Dim dropDown As C1DropDownList = C1DropDownScenario.DropDownForm
        'add the data items
        dropDown.ListBox1.DataSource = cmData.dsCarbonMixer.Tables("tblSite")
        ' Display and value are both SiteName, so the box text is the key matched against the
        ' list.
        dropDown.ListBox1.DisplayMember = "SiteName"
        dropDown.ListBox1.ValueMember = "SiteName"

        SynchroniseScenario()

        Me.Cursor = Cursors.Default
    End Sub


    'this one just resynchronises the displayed scenario
    'use it if you think it might have got messed up
    Public Sub SynchroniseScenario()
        If cmData Is Nothing Then
            Return
        End If

        With C1DropDownScenario
            ' With no current scenario the displayed text is left as it is.
            If cmData.CurrentScenario IsNot Nothing Then
                If cmData.CurrentScenario.SiteName IsNot Nothing Then
                    ' This compare is case-sensitive, unlike the list lookup.
                    If Not .Text.Equals(cmData.CurrentScenario.SiteName) Then
                        'update the display
                        .Enabled = True
                        .Text = cmData.CurrentScenario.SiteName
                    End If
                Else
                    .Text = ""
                End If
            End If
        End With

    End Sub

   
    'dropdown form has changed 
    'this triggers the code in DataEngine again - so we have to do care a bit
    Private Sub C1DropDownScenario_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1DropDownScenario.ValueChanged

        Dim dropDown As C1DropDownList = C1DropDownScenario.DropDownForm

        ' FindStringExact ignores case and gives -1 when no list item matches the typed text.
        Dim lbIndex As Integer = dropDown.ListBox1.FindStringExact((C1DropDownScenario.Text))

        'update
        If cmData Is Nothing Then
            Return
        End If

        If lbIndex < 0 Then
            'set this default value back 
            If cmData.CurrentScenario.SiteName IsNot Nothing Then
                C1DropDownScenario.Text = cmData.CurrentScenario.SiteName
            Else
                C1DropDownScenario.Text = ""
            End If

        Else
            dropDown.ListBox1.SelectedIndex = lbIndex

        End If

        ' Raised after every change, including a revert, so the host is told the current
        ' scenario's site again rather than an unknown name.
        RaiseEvent SetCurrentScenarioEvent(C1DropDownScenario.Text)

    End Sub

End Class
