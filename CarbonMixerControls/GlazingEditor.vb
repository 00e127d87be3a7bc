' Edits one glazing row of the project database: Initialise finds the row, either by name or
' directly, copies its fields into the controls, and tracks edits in a dirty flag. Save writes the
' controls back into the row that the editor currently holds. The banner's buttons drive the rest.
' Save As copies the row under a new name and switches the editor to the copy. Template rows are
' never saved in place; saving one always routes to Save As.
Imports C1.Win.C1Chart
Imports CarbonMixerDataEngine
Imports SAP2005
Imports System.ComponentModel

Public Class GlazingEditor

    Public Event ResizeMe()
    Public Event RefreshExplorer()

    Private _hideBanner As Boolean

    Private WithEvents imageSet As DBItemImageSet

    Public Sub Initialise(ByVal glazingName As String, ByVal cmData As clsCmData)
        ' Single quotes are doubled so that a name such as O'Brien's is a valid literal in the
        ' Select filter; when several rows match, only the first is edited.
        Dim rows() As DataRow = cmData.dsCarbonMixer.tblGlazing.Select("Name = '" & Replace(glazingName, "'", "''") & "'")
        If rows.Length = 0 Then
            MessageBox.Show("Could not find " & glazingName & " in the database")
            Exit Sub
        End If
        Dim newRow As dsCarbonMixerdb.tblGlazingRow = CType(rows(0), dsCarbonMixerdb.tblGlazingRow)
        Initialise(newRow, cmData)
    End Sub
    Public Sub Initialise(ByVal glazingRow As dsCarbonMixerdb.tblGlazingRow, ByVal cmData As clsCmData)
        Me.cmData = cmData
        Banner.EditorName = "Glazing Editor"
        Banner.EnergyObjectName = glazingRow.Name
        _row = glazingRow
        PopulateReferenceFields(cmData.dsCarbonMixer.tblSuppliers)


        ItemCostUpDown.Value = CDec(_row.Cost)
        InstallationCostUpDown.Value = CDec(_row.InstallationCost)
        UValueUpDown.Value = CDec(_row.UValue)
        ' SapEquivalent holds an enum member name, and the combo index is taken to equal that
        ' member's integer value; Save reverses the same mapping.
        Dim glazingType As SapGlazingType = DirectCast([Enum].Parse(GetType(SapGlazingType), _row.SapEquivalent), SapGlazingType)
        TypeCombo.SelectedIndex = CInt(glazingType)

        Banner.HideAddToScenarioButton()

        imageSet = DBItemImageManager.Instance.GetGlazingImages(_row.Name)

        ChangeImageButton.Image = imageSet.MediumImage

        ' Setting the controls above fires the Changed handler, so the dirty flag is cleared only
        ' after they are all filled in.
        _dirty = False

        ' Save is disabled for template rows; a null IsTemplate counts as not a template.
        Banner.SaveToolStripButton.Enabled = _row.IsIsTemplateNull OrElse Not _row.IsTemplate
    End Sub


    Private cmData As clsCmData
    Private _row As dsCarbonMixerdb.tblGlazingRow

    Public Property HideBanner() As Boolean
        Get
            Return _hideBanner
        End Get
        Set(ByVal value As Boolean)
            _hideBanner = value
            ' Setting the property to False only stores the flag and does not show the banner
            ' again.
            If value Then
                Banner.Visible = False
            End If
        End Set
    End Property


    Private Sub PopulateReferenceFields(ByVal suppliers As dsCarbonMixerdb.tblSuppliersDataTable)
        ' Null Description and URL are replaced with empty strings on the row itself, not just in
        ' the controls.
        If _row.IsDescriptionNull Then
            _row.Description = ""
        End If
        DescriptionTextBox.Text = _row.Description
        ' An empty description shows the row name instead, and Save then writes that name into
        ' Description.
        If DescriptionTextBox.Text = "" Then
            DescriptionTextBox.Text = _row.Name
        End If
        If _row.IsURLNull Then
            _row.URL = ""
        End If
        URLTextBox.Text = _row.URL

        dbEdReferenceGroup.PopulateSupplierCombo(SupplierCombo, suppliers, _row.SupplierID)

        ChangeImageButton.Image = DBItemImageManager.Instance.GetGlazingImages(_row.Name).MediumImage
    End Sub

    Public Sub Save()
        _row.Description = DescriptionTextBox.Text
        _row.URL = URLTextBox.Text
        _row.SupplierID = CInt(SupplierCombo.SelectedValue)

        _row.Cost = CDbl(ItemCostUpDown.Value)
        _row.InstallationCost = CDbl(InstallationCostUpDown.Value)
        _row.UValue = CDbl(UValueUpDown.Value)

        ' For example, selected index 2 is cast to the enum member with value 2, and that member's
        ' name is stored.
        Dim sap As SapGlazingType = CType(TypeCombo.SelectedIndex, SapGlazingType)
        _row.SapEquivalent = [Enum].GetName(GetType(SapGlazingType), sap)
    End Sub

    Private Sub Banner_ClickClose() Handles Banner.ClickClose
        If _dirty Then
            ' Answering Yes goes through Banner_ClickSave, so a template row opens the Save As
            ' dialog here; the editor is hidden whatever the answer.
            If MessageBox.Show("Would you like to save the changes you have made to " & _row.Name, "Project Database", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                Banner_ClickSave()
            End If
        End If
        Me.Visible = False
    End Sub
    Private Sub Banner_ClickNew() Handles Banner.ClickNew
        ' Loads the row named "New Glazing System", or shows the not-found message if there is no
        ' such row.
        Initialise("New Glazing System", cmData)
        RaiseEvent RefreshExplorer()
    End Sub

    Private Sub Banner_ClickOpen() Handles Banner.ClickOpen
        ' Only non-template rows are offered, sorted by Name.
        Dim possibleObjects As DataRow() = cmData.dsCarbonMixer.tblGlazing.Select("not isTemplate", "Name")
        Using selectionDialog As New frmSelectEnergyObject(possibleObjects, "Name")
            If selectionDialog.ShowDialog() <> DialogResult.OK Then
                Exit Sub
            End If
            Initialise(selectionDialog.SelectedEnergyObjectName, cmData)
        End Using
    End Sub

    Private Sub Banner_ClickResize() Handles Banner.ClickResize
        RaiseEvent ResizeMe()
    End Sub

    Private Sub Banner_ClickSave() Handles Banner.ClickSave
        If Not _row.IsIsTemplateNull() AndAlso _row.IsTemplate Then
            Banner_ClickSaveAs()
            Exit Sub
        End If
        Save()
        _dirty = False
        RaiseEvent RefreshExplorer()
    End Sub

    Private Sub Banner_ClickSaveAs() Handles Banner.ClickSaveAs
        Dim suggestedName As String = _row.Name
        ' A template gets no suggested name, so the user must type a new one.
        If Not _row.IsIsTemplateNull() AndAlso _row.IsTemplate Then
            suggestedName = ""
        End If
        Using nameDialog As New EnergyObjectNameDialog(suggestedName, _row.Table, "Name")
            If nameDialog.ShowDialog() <> DialogResult.OK Then
                Exit Sub
            End If
            ' Keeping the suggested name means a plain save; for a template this cannot happen
            ' unless an empty name is accepted.
            If nameDialog.ChosenName = suggestedName Then
                Banner_ClickSave()
                Exit Sub
            End If

            Dim newRow As dsCarbonMixerdb.tblGlazingRow = cmData.dsCarbonMixer.tblGlazing.NewtblGlazingRow()
            ' All columns are copied first, then ID, Name and IsTemplate are overwritten for the new
            ' row, and the edits are saved into it.
            newRow.ItemArray = _row.ItemArray
            newRow.ID = clsCmData.IncrementID(cmData.dsCarbonMixer.tblGlazing, "ID")
            newRow.Name = nameDialog.ChosenName
            newRow.IsTemplate = False
            cmData.dsCarbonMixer.tblGlazing.Rows.Add(newRow)
            ' The editor switches to the copy before Save, so the edits go into the new row and
            ' the original row keeps its old values.
            _row = newRow
            Save()
            ' Reloading from the new row updates the banner name and clears the dirty flag.
            Initialise(newRow, cmData)
            RaiseEvent RefreshExplorer()
        End Using
    End Sub


    Private Sub btnChangeImage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChangeImageButton.Click
        Using imgPicker As New ImagePicker
            imgPicker.Initialise(imageSet)
            imgPicker.ShowDialog()
        End Using
    End Sub

    Private Sub TextBoxURL_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles URLTextBox.MouseDown
        If String.IsNullOrEmpty(URLTextBox.Text) Then
            Exit Sub
        End If
        ' Control-click opens the URL through the shell, and a failure is reported in a message
        ' box.
        Dim ctlPressed As Boolean = (Control.ModifierKeys And Keys.Control) = Keys.Control
        If ctlPressed Then
            Try
                Process.Start(URLTextBox.Text)
            Catch ex As Exception
                MessageBox.Show("Cannot open web address (" & URLTextBox.Text & ")")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The hand cursor appears only while Ctrl is held, which matches when a click would open the
    ''' link.
    ''' </summary>
    Private Sub URLTextBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles URLTextBox.MouseMove
        Dim ctlPressed As Boolean = ((Control.ModifierKeys And Keys.Control) = Keys.Control)
        If ctlPressed Then
            URLTextBox.Cursor = Cursors.Hand
        Else
            URLTextBox.Cursor = Cursors.IBeam
        End If
    End Sub
    ''' <summary>
    ''' Because imageSet is declared WithEvents, assigning it in Initialise moves this handler to
    ''' the new image set.
    ''' </summary>
    Private Sub imageSet_ImageChanged() Handles imageSet.ImageChanged
        ChangeImageButton.Image = imageSet.MediumImage
    End Sub


    Private _dirty As Boolean = False
    ''' <summary>
    ''' Every editable control shares this handler, so any edit, including one made by Initialise,
    ''' marks the row dirty.
    ''' </summary>
    Private Sub Changed() Handles UValueUpDown.ValueChanged, ItemCostUpDown.ValueChanged, InstallationCostUpDown.ValueChanged, TypeCombo.SelectedValueChanged, SupplierCombo.SelectedValueChanged, DescriptionTextBox.TextChanged, URLTextBox.TextChanged
        _dirty = True
    End Sub

    ''' <summary>
    ''' The banner title is navy while focus is inside the editor and gray after focus leaves.
    ''' </summary>
    Private Sub Me_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
        Banner.Title.BackColor = Color.Navy
    End Sub

    Private Sub Me_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        Banner.Title.BackColor = Color.Gray
    End Sub
End Class
