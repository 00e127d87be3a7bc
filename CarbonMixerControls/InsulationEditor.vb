' Edits one insulation row of the CarbonMixer dataset. Initialise finds a row by name or takes it
' directly, copies its costs, thicknesses, U-values and reference fields into the controls, and
' clears the dirty flag; Save copies the controls back into the held row. Banner events drive new,
' open, save, save-as and close. A banner save of a template row is redirected to save-as, which
' clones the row under a new name and ID and then re-initialises the editor on the copy.
Imports CarbonMixerDataEngine
Imports CarbonMixerDataEngine.dsCarbonMixerdb
Imports CarbonMixerDataEngine.clsCmData

Public Class InsulationEditor

    ''' <summary>
    ''' Raised whenever the banner's resize button is clicked, leaving the resizing to the host.
    ''' </summary>
    Public Event ResizeMe()
    ''' <summary>
    ''' Raised after each completed save or save-as so the host can reload its list of items.
    ''' </summary>
    Public Event RefreshExplorer()

    Dim cmData As clsCmData

    ''' <summary>
    ''' The row being edited; Save writes into whichever row this holds at the time.
    ''' </summary>
    Dim _row As tblInsulationRow

    Dim _hideBanner As Boolean

    Private WithEvents imageSet As DBItemImageSet

    Public Sub Initialise(ByVal insulationName As String, ByVal cmData As clsCmData)

        Dim row As tblInsulationRow

        ' Single quotes are doubled for the DataTable filter syntax, so a name like O'Brien
        ' becomes 'O''Brien' inside the expression.
        Dim rows() As System.Data.DataRow = cmData.dsCarbonMixer.tblInsulation.Select("Name = '" & Replace(insulationName, "'", "''") & "'")

        ' An unknown name only shows a message and leaves the editor on its previous row.
        If rows.Length = 0 Then
            MessageBox.Show("Could not find " & insulationName & " in the database")
            Exit Sub
        Else
            ' Only the first match is used if several rows share the name.
            row = rows(0)
        End If

        Initialise(row, cmData)

    End Sub

    Public Sub Initialise(ByVal InsulationRow As tblInsulationRow, ByVal cmData As clsCmData)

        Me.cmData = cmData

        Banner.EditorName = "Insulation Editor"

        Banner.EnergyObjectName = InsulationRow.Name

        _row = InsulationRow

        ' Filling the text boxes and combo fires Changed, which sets the dirty flag.
        PopulateReferenceFields(cmData.dsCarbonMixer.tblSuppliers)

        InstallationCostUpDown.Value = _row.InstallationCost
        ThinCostUpDown.Value = _row.U1Cost
        ThinThicknessUpDown.Value = _row.T1
        ThinUValueUpDown.Value = _row.U1
        ThickCostUpDown.Value = _row.U2Cost
        ThickThicknessUpDown.Value = _row.T2
        ThickUValueUpDown.Value = _row.U2


        Banner.HideAddToScenarioButton()


        ' The image set is looked up by the row's name, so a renamed copy gets its own set.
        imageSet = _
            DBItemImageManager.Instance.GetInsulationImages(_row.Name)

        ChangeImageButton.Image = imageSet.MediumImage

        ' Must come after every control assignment above, since each of them fires Changed and
        ' marks the editor dirty.
        _dirty = False

        ' Prevent saving of templates
        Banner.SaveToolStripButton.Enabled = _row.IsIsTemplateNull OrElse Not _row.IsTemplate

    End Sub

    Public Property HideBanner() As Boolean
        Get
            Return _hideBanner
        End Get
        Set(ByVal value As Boolean)
            _hideBanner = value
            ' Setting False does not make the banner visible again.
            If value Then Banner.Visible = False
        End Set
    End Property

    Private Sub PopulateReferenceFields(ByVal suppliers As dsCarbonMixerdb.tblSuppliersDataTable)

        ' do the references
        If _row.IsDescriptionNull Then _row.Description = ""
        ' An empty description falls back to the row's name.
        DescriptionTextBox.Text = _row.Description
        If DescriptionTextBox.Text = "" Then
            DescriptionTextBox.Text = _row.Name
        End If
        ' A null URL is replaced in the row itself, not only in the text box.
        If _row.IsURLNull Then _row.URL = ""
        URLTextBox.Text = _row.URL

        dbEdReferenceGroup.PopulateSupplierCombo(SupplierCombo, suppliers, _row.SupplierID)

    End Sub

    Public Sub Save()

        _row.Description = DescriptionTextBox.Text
        _row.URL = URLTextBox.Text
        _row.SupplierID = SupplierCombo.SelectedValue
        _row.InstallationCost = InstallationCostUpDown.Value
        _row.U1Cost = ThinCostUpDown.Value
        _row.T1 = ThinThicknessUpDown.Value
        _row.U1 = ThinUValueUpDown.Value
        _row.U2Cost = ThickCostUpDown.Value
        _row.T2 = ThickThicknessUpDown.Value
        _row.U2 = ThickUValueUpDown.Value

    End Sub

    Private Sub Banner_ClickResize() Handles Banner.ClickResize
        RaiseEvent ResizeMe()
    End Sub

    Private Sub Banner_ClickClose() Handles Banner.ClickClose
        ' Declining the prompt simply hides the editor; the row keeps its old values because
        ' controls are only copied into it by Save.
        If _dirty Then
            If MessageBox.Show("Would you like to save the changes you have made to " & _row.Name, "Project Database", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                ' Goes through the banner save, so a template still ends up in save-as.
                Banner_ClickSave()
            End If
        End If

        Me.Visible = False
    End Sub

    Private Sub Banner_ClickNew() Handles Banner.ClickNew
        ' Opens the row with this fixed name by lookup; if no such row exists, only the not-found
        ' message appears.
        Initialise("New Insulation System", cmData)

    End Sub

    Private Sub Banner_ClickOpen() Handles Banner.ClickOpen
        ' Only rows whose IsTemplate is false are offered, sorted by name.
        Dim rows() As System.Data.DataRow = cmData.dsCarbonMixer.tblInsulation.Select("not isTemplate", "Name")

        Using frm As New frmSelectEnergyObject(rows, "Name")
            If frm.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub

            Initialise(frm.SelectedEnergyObjectName, cmData)
        End Using

    End Sub

    Private Sub Banner_ClickSave() Handles Banner.ClickSave
        If _row.IsIsTemplateNull OrElse _
            Not _row.IsTemplate Then
            Save()
            _dirty = False
            RaiseEvent RefreshExplorer()
        Else
            ' do a SaveAs as this is a template
            Banner_ClickSaveAs()
        End If
    End Sub

    Private Sub Banner_ClickSaveAs() Handles Banner.ClickSaveAs
        Dim current As String = _row.Name

        ' A template starts the dialog with a blank name so the user must choose a new one.
        If Not _row.IsIsTemplateNull AndAlso _row.IsTemplate Then
            current = ""
        End If
        ' do a SaveAs
        Using frm As New EnergyObjectNameDialog(current, _row.Table, "Name")

            If frm.ShowDialog <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            Else
                ' if the name hasn't changed, just do a save
                If frm.ChosenName = current Then
                    Banner_ClickSave()
                    Exit Sub
                End If

                Dim row As tblInsulationRow = cmData.dsCarbonMixer.tblInsulation.NewtblInsulationRow

                ' The copy is taken from the row and later given the control values. ID and Name are then overwritten
                ' so the new row does not repeat the original's key or name.
                row.ItemArray = _row.ItemArray

                ' The new key comes from clsCmData.IncrementID over the table's ID column.
                row.ID = clsCmData.IncrementID(cmData.dsCarbonMixer.tblInsulation, "ID")
                row.Name = frm.ChosenName
                ' Clearing the flag lets the copy be saved normally and appear in the Open list.
                row.IsTemplate = False

                cmData.dsCarbonMixer.tblInsulation.Rows.Add(row)

                ' Pointing _row at the copy before Save puts the edited control values into the
                ' new row and leaves the original unchanged.
                _row = row
                Save()

                ' Re-initialising refreshes the banner name, the image set and the save button
                ' state for the copy, and clears the dirty flag.
                Initialise(row, cmData)
                RaiseEvent RefreshExplorer()
            End If
        End Using
    End Sub

    Private Sub btnChangeImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeImageButton.Click

        Using p As New ImagePicker()
            ' The picker works on the same image set, so its changes come back through
            ' ImageChanged.
            p.Initialise(imageSet)
            p.ShowDialog()
        End Using

    End Sub

    Private Sub TextBoxURL_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles URLTextBox.MouseDown
        ' just follow link if control key is down
        If String.IsNullOrEmpty(URLTextBox.Text) Then Return
        ' Masking with And tests the Control key even when Shift or Alt is also held.
        If (Control.ModifierKeys And Keys.Control) = Keys.Control Then
            Try
                ' The text is handed to the system shell, which opens it with its default handler.
                System.Diagnostics.Process.Start(URLTextBox.Text)

            Catch ex As Exception
                MessageBox.Show("Cannot open web address (" & URLTextBox.Text & ")")
            End Try

        End If

    End Sub

    Private Sub URLTextBox_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles URLTextBox.MouseMove
        ' The hand cursor only shows while Control is held, matching when a click will open the
        ' link.
        If (Control.ModifierKeys And Keys.Control) = Keys.Control Then
            URLTextBox.Cursor = Cursors.Hand
        Else
            URLTextBox.Cursor = Cursors.IBeam
        End If
    End Sub

    Private Sub imageSet_ImageChanged() Handles imageSet.ImageChanged
        ChangeImageButton.Image = imageSet.MediumImage
    End Sub

    ''' <summary>
    ''' Set by Changed; checked on close to decide whether to offer a save.
    ''' </summary>
    Private _dirty As Boolean = False

    ''' <summary>
    ''' Every edit marks the editor dirty. Initialise and a save from the banner clear the flag.
    ''' </summary>
    Private Sub Changed() Handles _
        ThickCostUpDown.ValueChanged, _
        ThickUValueUpDown.ValueChanged, _
        ThickThicknessUpDown.ValueChanged, _
        InstallationCostUpDown.ValueChanged, _
        ThinCostUpDown.ValueChanged, _
        ThinUValueUpDown.ValueChanged, _
        ThinThicknessUpDown.ValueChanged, _
        DescriptionTextBox.TextChanged, _
        SupplierCombo.SelectedValueChanged, _
        URLTextBox.TextChanged

        _dirty = True

    End Sub

    Private Sub Me_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        ' The title is navy while focus is inside the editor and turns gray again when focus
        ' leaves.
        Banner.Title.BackColor = Color.Navy
    End Sub

    Private Sub Me_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave
        Banner.Title.BackColor = Color.Gray
    End Sub
End Class
