' A WinForms user control that edits one lighting row of the dataset. Initialise fills numeric,
' text and combo controls from the row, Save writes them back into the same row, and banner events
' drive close, new, open, save and save-as. The stored utilisation factor is shown as a downward
' light output ratio, converted each way by piecewise interpolation over paired breakpoints, and
' the lighting type combo picks preset ratios. A dirty flag set by control change events decides
' whether closing asks to save. Template rows are never overwritten in place: saving one goes
' through save-as, which copies it into a new row.
Imports CarbonMixerDataEngine

Public Class LightingEditor

    Public Event ResizeMe()
    Public Event RefreshExplorer()

    Dim cmData As CarbonMixerDataEngine.clsCmData
    ''' <summary>
    ''' The row being edited. It is Nothing until Initialise runs, so Save and every banner handler
    ''' depend on Initialise having been called first.
    ''' </summary>
    Dim _row As CarbonMixerDataEngine.dsCarbonMixerdb.tblLightingRow
    Dim _hideBanner As Boolean
    Private WithEvents imageSet As DBItemImageSet
    ''' <summary>
    ''' Set by Changed and cleared at the end of Initialise and after a save. Clearing it after
    ''' loading matters because filling the controls raises the same change events.
    ''' </summary>
    Dim _dirty As Boolean = False

    Public Sub Initialise(ByVal lightingName As String, ByVal cmData As CarbonMixerDataEngine.clsCmData)
        ' Single quotes are doubled so a name containing an apostrophe still parses as a DataTable
        ' filter expression. If several rows share the name, the first match is edited. If there
        ' is no match, the editor is left as it was.
        Dim rows() As DataRow = cmData.dsCarbonMixer.tblLighting.Select("Name = '" & lightingName.Replace("'", "''") & "'")
        If rows.Length = 0 Then
            MessageBox.Show("Could not find " & lightingName & " in the database")
            Exit Sub
        End If
        Dim lightingRow As dsCarbonMixerdb.tblLightingRow = rows(0)

        Initialise(lightingRow, cmData)
    End Sub
    Public Sub Initialise(ByVal lightingRow As CarbonMixerDataEngine.dsCarbonMixerdb.tblLightingRow, ByVal cmData As CarbonMixerDataEngine.clsCmData)

        Me.cmData = cmData

        Banner.EditorName = "Lighting Editor"
        Banner.EnergyObjectName = lightingRow.Name

        ' _row must be assigned before PopulateReferenceFields, which reads it and may write empty
        ' strings into its null Description and URL columns.
        _row = lightingRow

        ' Link to reference tables
        PopulateReferenceFields(cmData.dsCarbonMixer.tblSuppliers)

        'Copy data to controls
        InstallationCostUpDown.Value = _row.InstallationCost
        PurchaseCostUpDown.Value = _row.PurchaseCost
        WattageUpDown.Value = _row.Wattage
        LampLumensUpDown.Value = _row.LampLumens
        CircuitEfficiencyUpDown.Value = _row.CircuitEfficiency

        ' The utilisation factor breakpoints 0.29, 0.41, 0.51, 0.59, 0.71 and 1 pair with the
        ' ratios 0, 0.15, 0.4, 0.6, 0.85 and 1. For example, a stored 0.51 falls in the 0.51–0.59
        ' segment, whose range starts at 0.4, the General diffusing preset.
        Dim downwardLOR As Double = Me.DownwardLOR(_row.UtilisationFactor)
        ' Matching is exact on Double, so any ratio that is not precisely one of the five presets
        ' shows as Custom.
        Select Case downwardLOR
            Case 0.85
                LightingTypeCombo.Text = "Direct"
            Case 0.6
                LightingTypeCombo.Text = "Semi-direct"
            Case 0.4
                LightingTypeCombo.Text = "General diffusing"
            Case 0.15
                LightingTypeCombo.Text = "Semi-indirect"
            Case 0.0
                LightingTypeCombo.Text = "Indirect"
            Case Else
                LightingTypeCombo.Text = "Custom"
        End Select
        ' Setting the combo text above can run LightingTypeCombo_SelectedIndexChanged. The value
        ' and enabled state are therefore set again here from the stored data.
        DownwardLORUpDown.Value = downwardLOR
        DownwardLORUpDown.Enabled = (LightingTypeCombo.Text = "Custom")

        MaintenanceFactorUpDown.Value = _row.LightLossFactor
        LifeUpDown.Value = _row.Life

        Banner.HideAddToScenarioButton()

        imageSet = DBItemImageManager.Instance.GetLightingImages(_row.Name)
        ChangeImageButton.Image = imageSet.MediumImage

        _dirty = False
        ' A null IsTemplate is treated as not a template. Template rows get no direct save button.
        Banner.SaveToolStripButton.Enabled = _row.IsIsTemplateNull OrElse Not _row.IsTemplate
    End Sub
    Public Property HideBanner() As Boolean
        Get
            Return _hideBanner
        End Get
        Set(ByVal value As Boolean)
            _hideBanner = value
            ' Setting False does not show the banner again.
            If value Then
                Banner.Visible = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' Only assigns columns of the current row from the controls. Clearing _dirty and raising
    ''' RefreshExplorer are left to the callers.
    ''' </summary>
    Public Sub Save()
        _row.Description = DescriptionTextBox.Text
        _row.URL = URLTextBox.Text
        _row.SupplierID = SupplierCombo.SelectedValue

        _row.InstallationCost = InstallationCostUpDown.Value
        _row.PurchaseCost = PurchaseCostUpDown.Value
        _row.Wattage = WattageUpDown.Value
        _row.LampLumens = LampLumensUpDown.Value
        _row.CircuitEfficiency = CircuitEfficiencyUpDown.Value
        ' Converts the displayed ratio back to the stored factor, the inverse of DownwardLOR.
        _row.UtilisationFactor = UtilisationFactor(DownwardLORUpDown.Value)

        _row.LightLossFactor = MaintenanceFactorUpDown.Value
        _row.Life = LifeUpDown.Value

    End Sub

    Private Sub Banner_ClickResize() Handles Banner.ClickResize
        RaiseEvent ResizeMe()
    End Sub
    Private Sub Banner_ClickClose() Handles Banner.ClickClose
        ' Answering No hides the editor without writing the edits into the row.
        If _dirty AndAlso MessageBox.Show("Would you like to save the changes you have made to " & _row.Name, "Project Database", MessageBoxButtons.YesNo) = DialogResult.Yes Then
            Banner_ClickSave()
        End If
        Me.Visible = False
    End Sub
    Private Sub Banner_ClickNew() Handles Banner.ClickNew
        ' Loads the existing row named "New Lighting System" by name lookup rather than creating a
        ' row.
        Initialise("New Lighting System", cmData)
        RaiseEvent RefreshExplorer()
    End Sub
    Private Sub Banner_ClickOpen() Handles Banner.ClickOpen
        ' Lists only rows whose isTemplate filter evaluates true for "not isTemplate", sorted by
        ' name.
        Dim rows() As DataRow = cmData.dsCarbonMixer.tblLighting.Select("not isTemplate", "Name")
        Using dlg As New frmSelectEnergyObject(rows, "Name")
            If dlg.ShowDialog <> DialogResult.OK Then Exit Sub
            Initialise(dlg.SelectedEnergyObjectName, cmData)
        End Using
    End Sub
    Private Sub Banner_ClickSave() Handles Banner.ClickSave
        'If this is a template then save as a new item
        If Not _row.IsIsTemplateNull AndAlso _row.IsTemplate Then
            Banner_ClickSaveAs()
            Exit Sub
        End If

        Save()
        _dirty = False
        RaiseEvent RefreshExplorer()
    End Sub
    Private Sub Banner_ClickSaveAs() Handles Banner.ClickSaveAs
        Dim oldName As String = _row.Name
        ' For a template the dialog starts with a blank name, so any name chosen differs from
        ' oldName and a copy is made.
        If Not _row.IsIsTemplateNull AndAlso _row.IsTemplate Then
            oldName = ""
        End If
        Using dlg As New EnergyObjectNameDialog(oldName, _row.Table, "Name")
            If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub

            ' Keeping the same name is treated as a plain save of the current row.
            If dlg.ChosenName = oldName Then
                Banner_ClickSave()
                Exit Sub
            End If
            Dim newRow As dsCarbonMixerdb.tblLightingRow
            newRow = cmData.dsCarbonMixer.tblLighting.NewtblLightingRow
            ' Copies every column first, then ID, Name and IsTemplate are overwritten, so this order
            ' must stay. The edits are then saved into the copy.
            newRow.ItemArray = _row.ItemArray
            ' ItemArray copied the source ID, so a fresh one is taken from IncrementID over the ID
            ' column.
            newRow.ID = clsCmData.IncrementID(cmData.dsCarbonMixer.tblLighting, "ID")
            newRow.Name = dlg.ChosenName
            newRow.IsTemplate = False
            cmData.dsCarbonMixer.tblLighting.Rows.Add(newRow)
            ' _row is switched before Save so the edits land in the copy and the template or
            ' source row stays unchanged. Initialise then reloads the banner name and images for
            ' the new row and clears _dirty.
            _row = newRow
            Save()
            Initialise(newRow, cmData)
            RaiseEvent RefreshExplorer()
        End Using
    End Sub

    Private Sub PopulateReferenceFields(ByVal suppliers As CarbonMixerDataEngine.dsCarbonMixerdb.tblSuppliersDataTable)
        If _row.IsDescriptionNull Then _row.Description = ""
        DescriptionTextBox.Text = _row.Description
        ' Showing the name when there is no description means a later Save stores the name as the
        ' description.
        If DescriptionTextBox.Text = "" Then DescriptionTextBox.Text = _row.Name
        If _row.IsURLNull Then _row.URL = ""
        URLTextBox.Text = _row.URL
        dbEdReferenceGroup.PopulateSupplierCombo(SupplierCombo, suppliers, _row.SupplierID)
    End Sub

    ''' <summary>
    ''' The comparisons are strict, so a value exactly on a breakpoint uses the segment that starts
    ''' there.
    ''' </summary>
    Private Function DownwardLOR(ByVal utilisationFactor As Double) As Double
        If utilisationFactor < 0.41 Then
            Return Interpolate(utilisationFactor, 0.29, 0.41, 0, 0.15)
        ElseIf utilisationFactor < 0.51 Then
            Return Interpolate(utilisationFactor, 0.41, 0.51, 0.15, 0.4)
        ElseIf utilisationFactor < 0.59 Then
            Return Interpolate(utilisationFactor, 0.51, 0.59, 0.4, 0.6)
        ElseIf utilisationFactor < 0.71 Then
            Return Interpolate(utilisationFactor, 0.59, 0.71, 0.6, 0.85)
        Else
            Return Interpolate(utilisationFactor, 0.71, 1, 0.85, 1)
        End If
    End Function
    ''' <summary>
    ''' Uses &lt;=, so a breakpoint ratio takes the segment that ends there. Adjacent segments share
    ''' endpoints, so both directions agree at the breakpoints.
    ''' </summary>
    Private Function UtilisationFactor(ByVal downwardLOR As Double) As Double
        If downwardLOR <= 0.15 Then
            Return Interpolate(downwardLOR, 0, 0.15, 0.29, 0.41)
        ElseIf downwardLOR <= 0.4 Then
            Return Interpolate(downwardLOR, 0.15, 0.4, 0.41, 0.51)
        ElseIf downwardLOR <= 0.6 Then
            Return Interpolate(downwardLOR, 0.4, 0.6, 0.51, 0.59)
        ElseIf downwardLOR <= 0.85 Then
            Return Interpolate(downwardLOR, 0.6, 0.85, 0.59, 0.71)
        Else
            Return Interpolate(downwardLOR, 0.85, 1, 0.71, 1)
        End If
    End Function
    ''' <summary>
    ''' Reorders the arguments into the (domainMin, value, domainMax, rangeMin, rangeMax) order that
    ''' Common.Utils.interpol takes.
    ''' </summary>
    Private Function Interpolate(ByVal value As Double, ByVal domainMin As Double, ByVal domainMax As Double, ByVal rangeMin As Double, ByVal rangeMax As Double) As Double
        Return Common.Utils.interpol(domainMin, value, domainMax, rangeMin, rangeMax)
    End Function

    Private Sub LightingTypeCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LightingTypeCombo.SelectedIndexChanged
        ' Disabled first so that only Custom leaves the ratio editable. Each preset assignment
        ' raises ValueChanged, which marks the editor dirty.
        DownwardLORUpDown.Enabled = False
        Select Case LightingTypeCombo.Text
            Case "Direct"
                DownwardLORUpDown.Value = 0.85D
            Case "Semi-direct"
                DownwardLORUpDown.Value = 0.6D
            Case "General diffusing"
                DownwardLORUpDown.Value = 0.4D
            Case "Semi-indirect"
                DownwardLORUpDown.Value = 0.15D
            Case "Indirect"
                DownwardLORUpDown.Value = 0D
            Case "Custom"
                DownwardLORUpDown.Enabled = True
        End Select

    End Sub

    Private Sub btnChangeImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeImageButton.Click
        Using dlg As New ImagePicker()
            dlg.Initialise(imageSet)
            ' The chosen image comes back through the imageSet ImageChanged event rather than the
            ' dialog result.
            dlg.ShowDialog()
        End Using
    End Sub

    Private Sub TextBoxURL_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles URLTextBox.MouseDown
        If String.IsNullOrEmpty(URLTextBox.Text) Then Exit Sub
        ' Ctrl+click opens the text through the shell. Any failure is reported in a message
        ' instead of propagating.
        If (Control.ModifierKeys And Keys.Control) = Keys.Control Then
            Try
                System.Diagnostics.Process.Start(URLTextBox.Text)
            Catch ex As Exception
                MessageBox.Show("Cannot open web address (" & URLTextBox.Text & ")")
            End Try
        End If
    End Sub

    Private Sub URLTextBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles URLTextBox.MouseMove
        ' The hand cursor signals the same Ctrl+click behaviour that TextBoxURL_MouseDown handles.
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
    ''' MaintenanceFactorUpDown and LifeUpDown are not in this list, so changing only those leaves
    ''' _dirty unset.
    ''' </summary>
    Private Sub Changed() Handles _
    PurchaseCostUpDown.ValueChanged, _
    InstallationCostUpDown.ValueChanged, _
    LampLumensUpDown.ValueChanged, _
    WattageUpDown.ValueChanged, _
    CircuitEfficiencyUpDown.ValueChanged, _
    LightingTypeCombo.SelectedValueChanged, _
    SupplierCombo.SelectedValueChanged, _
    DescriptionTextBox.TextChanged, _
    URLTextBox.TextChanged, _
    DownwardLORUpDown.ValueChanged
        _dirty = True
    End Sub

    Private Sub Me_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
        ' The title colour marks which editor has focus: navy on enter, gray on leave.
        Banner.Title.BackColor = Color.Navy
    End Sub
    Private Sub Me_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        Banner.Title.BackColor = Color.Gray
    End Sub
    
End Class
