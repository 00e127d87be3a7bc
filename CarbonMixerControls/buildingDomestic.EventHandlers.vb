' Drives the domestic building editor: it loads a stored building into the on-screen SAP model,
' reacts to every input control, and handles the banner's open, new, save, save-as, close and
' add-to-scenario actions. Opening a building looks up its row in the local dataset, builds
' CurrentBuilding and SAP from it, upgrades old lighting settings, and then refreshes controls,
' outputs and charts. Most input handlers end by calling updateIfNotLocked, and code that sets
' several controls itself raises lockedForUpdates first so their events do not each trigger a
' recalculation. Saving depends on changeWatcher.Changed and on whether the energy object is a
' template. Product dialogs import edited lighting, glazing or insulation through the desktop
' panel's database editor before the model is updated.
Imports CarbonMixerDataEngine
Imports SAP2005

Partial Public Class buildingDomestic
    Inherits System.Windows.Forms.UserControl

#Region "Initialising dropdowns"

    ''' <summary>
    ''' Gives each numbered worksheet box label hover text naming its quantity and unit; labels not
    ''' listed here get no tooltip.
    ''' </summary>
    Private Sub initialiseSapWorksheetTooltips()
        toolTip.SetToolTip(Box10NameLabel, "Infiltration due to chimneys, flues and fans (ac/h)")
        toolTip.SetToolTip(Box12NameLabel, "Additional infiltration (ac/h)")
        toolTip.SetToolTip(Box17NameLabel, "Window infiltration (ac/h)")
        toolTip.SetToolTip(Box18NameLabel, "Infiltration rate (ac/h)")
        toolTip.SetToolTip(Box19NameLabel, "Box 19")
        toolTip.SetToolTip(Box21NameLabel, "Shelter factor")
        toolTip.SetToolTip(Box22NameLabel, "Adjusted infiltration rate (ac/h)")
        toolTip.SetToolTip(Box25NameLabel, "Effective air change rate (ac/h)")
        toolTip.SetToolTip(Box26NameLabel, "Heat losses from doors (W/K)")
        toolTip.SetToolTip(Box27NameLabel, "Heat losses from windows (W/K)")
        toolTip.SetToolTip(Box28NameLabel, "Heat losses from ground floor (W/K)")
        toolTip.SetToolTip(Box29NameLabel, "Heat losses from walls (W/K)")
        toolTip.SetToolTip(Box30NameLabel, "Heat losses from roof (W/K)")
        toolTip.SetToolTip(Box32NameLabel, "Total area of exposed elements (m2)")
        toolTip.SetToolTip(Box33NameLabel, "Fabric heat loss (W/K)")
        toolTip.SetToolTip(Box34NameLabel, "Thermal bridges (W/K)")
        toolTip.SetToolTip(Box35NameLabel, "Total fabric heat loss (W/K)")
        toolTip.SetToolTip(Box36NameLabel, "Ventilation heat loss (W/K)")
        toolTip.SetToolTip(Box37NameLabel, "Heat loss coefficient (W/K)")
        toolTip.SetToolTip(Box38NameLabel, "Heat loss parameter (W/m2K)")
        toolTip.SetToolTip(Box39NameLabel, "Energy content of hot water used (kWh/year)")
        toolTip.SetToolTip(Box43NameLabel, "Cylinder volume including any solar storage (litres)")
        toolTip.SetToolTip(Box44NameLabel, "Hot water storage loss factor (kWh/litre/day)")
        toolTip.SetToolTip(Box44aNameLabel, "Volume factor")
        toolTip.SetToolTip(Box44bNameLabel, "Temperature factor")
        toolTip.SetToolTip(Box45NameLabel, "Energy lost from water storage (kWh/year)")
        toolTip.SetToolTip(Box46NameLabel, "Same as box 45")
        toolTip.SetToolTip(Box52NameLabel, "Heat gains from water heating (kWh/year)")
        toolTip.SetToolTip(Box53NameLabel, "Lights, appliances, cooking and metabolic (W)")
        toolTip.SetToolTip(Box53aNameLabel, "Reduction of internal gains due to low energy lighting (W)")
        toolTip.SetToolTip(Box53bNameLabel, "Additional gains (W)")
        toolTip.SetToolTip(Box54NameLabel, "Water heating (W)")
        toolTip.SetToolTip(Box55NameLabel, "Total internal gains (W)")
        toolTip.SetToolTip(Box56NameLabel, "Solar gains, N (W)")
        toolTip.SetToolTip(Box58NameLabel, "Solar gains, E (W)")
        toolTip.SetToolTip(Box60NameLabel, "Solar gains, S (W)")
        toolTip.SetToolTip(Box62NameLabel, "Solar gains, W (W)")
        toolTip.SetToolTip(Box65NameLabel, "Total solar gains (W)")
        toolTip.SetToolTip(Box66NameLabel, "Total gains (W)")
        toolTip.SetToolTip(Box68NameLabel, "Utilisation factor")
        toolTip.SetToolTip(Box69NameLabel, "Useful gains (W)")
        toolTip.SetToolTip(Box73NameLabel, "Adjusted living room temperature (C)")
        toolTip.SetToolTip(Box75NameLabel, "Living area fraction")
        toolTip.SetToolTip(Box77NameLabel, "Mean internal temperature (C)")
        toolTip.SetToolTip(Box78NameLabel, "Temperature rise from gains (C)")
        toolTip.SetToolTip(Box79NameLabel, "Base temperature (C)")
        toolTip.SetToolTip(Box80NameLabel, "Degree-days")
        toolTip.SetToolTip(Box87dNameLabel, "Electricity for pumps and fans: mechanical ventilation - balanced, extract or positive input from outside")
        toolTip.SetToolTip(Box87NameLabel, "Total electricity for pumps and fans (kWh/year)")
        toolTip.SetToolTip(BoxEflNameLabel, "Energy for lighting (kWh/year)")
        toolTip.SetToolTip(BoxCsh1NameLabel, "Number of people")
        toolTip.SetToolTip(BoxCsh2NameLabel, "kg/CO2")
        toolTip.SetToolTip(BoxCsh3NameLabel, "Energy for appliacances")
        toolTip.SetToolTip(BoxTfaNameLabel, "Total floor area (m2)")
        toolTip.SetToolTip(Box6NameLabel, "Total volume (m3)")
    End Sub

#End Region

    ''' <summary>
    ''' The lookup uses the local dataset keyed by EnergyObjectName, and a missing row throws before
    ''' any field is touched, so the building already on screen stays current.
    ''' </summary>
    Private Sub OpenBuilding(ByVal buildingName As String)
        Dim row As dsCarbonMixerdb.tblCmBuildingRow = localCmData.dsCarbonMixer.tblCmBuilding.FindByEnergyObjectName(buildingName)

        If row Is Nothing Then
            Throw New Exception("The building was not found in the editor's database")
        End If

        isNewBuilding = False

        ' CurrentBuilding must be assigned first because the SAP model is derived from it on the
        ' next line.
        CurrentBuilding = CmBuilding.fromDataRow(row)
        SAP = CurrentBuilding.toSap()

        ' The lighting upgrade runs before the controls are filled, so any lighting systems it
        ' substitutes are what the pickers show.
        handleBackwardCompatibility()

        updateControls()
        displayOutputValues()
        refreshCharts()
        ' Zooming after refreshCharts fits the thermal balance chart to the newly loaded
        ' building's values rather than the previous one's.
        chtThermalBalance.ZoomToFit(False)

        Me.Text = "Domestic Building Designer - " & CurrentBuilding.EnergyObjectName
    End Sub

#Region "Initialising local data"

    ''' <summary>
    ''' A fresh building is started by reinitialising the control under the fixed name "New Domestic
    ''' Building".
    ''' </summary>
    Private Sub OpenDefaultBuilding()
        Initialise("New Domestic Building", desktopPanel)
    End Sub

#End Region

#Region "Handling Backward Compatibility"

    ''' <summary>
    ''' Buildings saved without the advanced lighting flag are switched to it, and both lighting
    ''' systems are copied from a default building built from the desktop panel's dataset, with the
    ''' primary system set to 100%. Buildings already flagged are left untouched, and the message
    ''' box appears once for each building upgraded.
    ''' </summary>
    Private Sub handleBackwardCompatibility()
        Dim defaultBuilding As CmBuilding
        With CurrentBuilding
            If Not .UseAdvancedLightingAlgorithm Then
                MsgBox("Upgrading building to new lighting systems (Building will use 'SAP' lighting system")
                .UseAdvancedLightingAlgorithm = True
                defaultBuilding = CmBuilding.DefaultBuilding(desktopPanel.CmData.dsCarbonMixer)
                .PrimaryLightingSystem = defaultBuilding.PrimaryLightingSystem
                .SecondaryLightingSystem = defaultBuilding.SecondaryLightingSystem
                .PercentagePrimaryLighting = 100
            End If
        End With
    End Sub

#End Region

#Region "Finding the last edited building"

    ''' <summary>
    ''' Returns the EnergyObjectName of whichever row is first in table order, or an empty string
    ''' when the building table has no rows.
    ''' </summary>
    Private Function getLastEditedBuildingName() As String
        If Dataset.tblCmBuilding.Rows.Count > 0 Then
            Return Dataset.tblCmBuilding.Rows(0).Item("EnergyObjectName").ToString
        End If
        Return ""
    End Function

#End Region

#Region "Drawing pie charts"

    ''' <summary>
    ''' Builds the four-slice energy pie: SAP box 81 for heating, box 51 for hot water, and
    ''' ElectricalDemand for appliances. Each legend shows the rounded kWh and the share of the
    ''' three-way total. For example, heating 6000, water 3000 and appliances 1000 give a total of
    ''' 10000, so the legends read 60%, 30% and 10%.
    ''' </summary>
    Public Function GetPieData() As chtPie.PieData
        Dim pieData As chtPie.PieData = New chtPie.PieData()
        Dim total As Double
        Dim label As String

        Dim heatingVal As Double = SAP.Box("81")      'TotalHeating Value column
        Dim waterVal As Double = SAP.Box("51")      'Total water value
        Dim applianceVal As Double = ElectricalDemand()    'Total appliances

        total = heatingVal + waterVal + applianceVal

        label = Math.Round(heatingVal) & " kWh"
        pieData.Add(label, heatingVal, Color.Red, "Heating", "Heating" & " (" & label & "; " & Math.Round(100 * heatingVal / total) & "%)")
        label = Math.Round(waterVal) & " kWh"
        pieData.Add(label, waterVal, Color.Purple, "Hot Water", "Hot Water" & " (" & label & "; " & Math.Round(100 * waterVal / total) & "%)")
        label = Math.Round(applianceVal) & " kWh"
        pieData.Add(label, applianceVal, Color.Yellow, "Electrical Appliances", "Electrical Appliances" & " (" & label & "; " & Math.Round(100 * applianceVal / total) & "%)")
        ' Cooling is added as a fixed zero slice so the chart always has the same four entries; it
        ' takes no part in the total.
        pieData.Add("0 kWh, ", 0, Color.Blue, "Cooling", "0" & " " & "%")

        Return pieData
    End Function

#End Region

#Region "Scroll first tab into view on focus"

    ''' <summary>
    ''' Whichever tab gains focus, the scrolling panel is returned to its top so the start of that
    ''' tab is visible.
    ''' </summary>
    Private Sub Tab_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuildingTypeTab.GotFocus, DimensionsTab.GotFocus, GlazingTab.GotFocus, OptionsTab.GotFocus, LightingTab.GotFocus, FabricTab.GotFocus, SapTab.GotFocus
        Panel1.VerticalScroll.Value = 0
    End Sub

#End Region

#Region "Handling saving and deleting local data"

    ''' <summary>
    ''' The local copy is removed before DeleteBuilding is raised, so listeners handle the event
    ''' with the building already gone from this control's dataset.
    ''' </summary>
    Private Sub handleDeleteBuilding(ByVal buildingName As String) Handles SelectBuildingForm.DeleteBuilding
        deleteBuildingFromLocalDataset(buildingName)
        RaiseEvent DeleteBuilding(buildingName)
    End Sub

    ''' <summary>
    ''' AcceptChanges commits the deletion so the row leaves the table entirely instead of remaining
    ''' as a Deleted row. A name that is not found is ignored.
    ''' </summary>
    Private Sub deleteBuildingFromLocalDataset(ByVal deletedBuilding As String)
        Dim r As dsCarbonMixerdb.tblCmBuildingRow = Dataset.tblCmBuilding.FindByEnergyObjectName(deletedBuilding)
        If r IsNot Nothing Then
            r.Delete()
            Dataset.tblCmBuilding.AcceptChanges()
        End If
    End Sub

#End Region

#Region "DbEdBanner Events"

    Private Sub Banner_ClickResize() Handles DbEdBanner.ClickResize
        RaiseEvent ResizeMe()
    End Sub

    ''' <summary>
    ''' With unsaved changes, Yes saves and then hides the control, No hides it without saving, and
    ''' Cancel leaves it open. Without changes it hides at once. The control is only hidden, not
    ''' disposed.
    ''' </summary>
    Private Sub DbEdBanner_ClickClose() Handles DbEdBanner.ClickClose
        If changeWatcher.Changed = True Then
            Dim result As DialogResult = MessageBox.Show("Would you like to save the changes you have made to " & BuildingName, "Project Database", System.Windows.Forms.MessageBoxButtons.YesNoCancel)
            If result = DialogResult.Yes Then
                SaveButton_Click()
            ElseIf result = DialogResult.Cancel Then
                Exit Sub
            End If
        End If
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' A template is never overwritten here; it is always sent through Save As to get a new name,
    ''' even when nothing has changed, because the template test comes before the change test.
    ''' </summary>
    Private Sub SaveButton_Click() Handles DbEdBanner.ClickSave
        Dim obj As CarbonMixerDataEngine.EnergyObject = localCmData.GetEnergyObject(CurrentBuilding.EnergyObjectName)

        If obj.IsTemplate Then
            SaveAsButton_Click()
            Exit Sub
        End If

        If Not changeWatcher.Changed Then Exit Sub

        ' The order matters: the building is written to CmData before ImportCmBuilding and
        ' RefreshExplorer are raised, and the change flag is cleared only after both events.
        Me.saveCurrentBuildingtoCmData()
        RaiseEvent ImportCmBuilding(BuildingName)
        RaiseEvent RefreshExplorer()
        changeWatcher.Changed = False
    End Sub

    ''' <summary>
    ''' The name dialog starts blank for a template and with the current name otherwise. It is given
    ''' the desktop panel's energy object table, and cancelling leaves everything unchanged.
    ''' </summary>
    Private Sub SaveAsButton_Click() Handles DbEdBanner.ClickSaveAs
        Dim energyObjectName As String = CurrentBuilding.EnergyObjectName
        Dim manager As New EnergyObjectManager(localCmData.dsCarbonMixer)
        Dim energyObject As EnergyObject = manager.GetEnergyObjectByName(energyObjectName)
        Dim currentName As String = If(energyObject.IsTemplate, "", energyObjectName)

        Using newNameDialog As New EnergyObjectNameDialog(currentName, desktopPanel.CmData.dsCarbonMixer.tblEnergyObjects, "")
            Dim result As DialogResult = newNameDialog.ShowDialog()

            If result <> DialogResult.OK Then Exit Sub

            ' Keeping the same name turns Save As into an ordinary save, which itself returns
            ' early when there are no changes.
            If newNameDialog.ChosenName = energyObjectName Then
                SaveButton_Click()
            Else
                SaveAs(newNameDialog.ChosenName)
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Renames the building and its energy object in the local data and clears IsTemplate, so later
    ''' saves of the renamed object take the normal save path. Import, banner title,
    ''' reinitialisation under the new name, and the explorer refresh then follow in that order.
    ''' </summary>
    Public Sub SaveAs(ByVal newName As String)
        Dim localCmDataManager As New BuildingManager(LocalCmData.dsCarbonMixer)
        Dim localCmBuilding As CmBuilding = localCmDataManager.GetCmBuilding(BuildingName)
        localCmBuilding.EnergyObjectName = newName

        Dim template As EnergyObject = localCmDataManager.GetEnergyObjectByName(BuildingName)
        template.Rename(newName)
        template.IsTemplate = False

        RaiseEvent ImportCmBuilding(newName)
        DbEdBanner.EnergyObjectName = newName
        Me.Initialise(newName, desktopPanel)
        RaiseEvent RefreshExplorer()
    End Sub

    Private Sub banner_ClickAddToScenario() Handles DbEdBanner.ClickAddToScenario
        ' CmData is read after the save, so the scenario receives the building as it now stands.
        Me.SaveButton_Click()                                                           ' First save the building to CmData
        Dim buildingObject As EnergyObject = CmData.GetEnergyObject(CurrentBuilding.EnergyObjectName)
        desktopPanel.DatabaseEditorPanel.addToScenario(buildingObject)
        desktopPanel.ForceRefreshDisplay()
    End Sub

    ''' <summary>
    ''' Yes writes the building to CmData and raises the import, but unlike SaveButton_Click it
    ''' skips the template check, the explorer refresh, and resetting the change flag. No discards
    ''' the edits, and Cancel keeps the current building open.
    ''' </summary>
    Private Sub NewButton_Click() Handles DbEdBanner.ClickNew
        Select Case MsgBox("Save '" & BuildingName & "' before closing?", MsgBoxStyle.YesNoCancel)
            Case MsgBoxResult.Yes
                saveCurrentBuildingtoCmData()
                RaiseEvent ImportCmBuilding(BuildingName)
            Case MsgBoxResult.No
            Case MsgBoxResult.Cancel
                Exit Sub
        End Select
        OpenDefaultBuilding()
    End Sub

#End Region

#Region "Dimensions tab event handlers"

    ''' <summary>
    ''' updateIfNotLocked runs first so that SAP reflects the new storeys or wall lengths before the
    ''' derived areas below are read.
    ''' </summary>
    Private Sub Dimensions_ValueChanged() Handles StoreysUpDown.ValueChanged, _
                    SouthWallLengthUpDown.ValueChanged, EastWallLengthUpDown.ValueChanged
        updateIfNotLocked()

        If SAP Is Nothing Then Exit Sub     ' Will handle the case when dimensions are changed before SAP is created

        ' Labelling the glazing sliders with the area of wall in each direction
        CtrlTfa.Value = SAP.Dimensions.TotalFloorArea
        CtrlTotalVolume.Value = SAP.TotalVolume
        ' Each glazing slider's percentage is measured against the gross wall area on its side,
        ' openings included.
        NorthGrSlider.IsPercentageOfWhat = SAP.ExposedAreas.WallAreaIncludingOpenings(Direction.N)
        EastGrSlider.IsPercentageOfWhat = SAP.ExposedAreas.WallAreaIncludingOpenings(Direction.E)
        SouthGrSlider.IsPercentageOfWhat = SAP.ExposedAreas.WallAreaIncludingOpenings(Direction.S)
        WestGrSlider.IsPercentageOfWhat = SAP.ExposedAreas.WallAreaIncludingOpenings(Direction.W)

        ' The lighting slider's illuminated area follows the total floor area, so lighting loads
        ' scale with the dwelling.
        LightingSlider.IlluminatedArea = SAP.Dimensions.TotalFloorArea
    End Sub

    Private Sub StoreyHeight_ValueChanged() Handles StoreyHeightUpDown.ValueChanged
        updateIfNotLocked()
    End Sub

#End Region

#Region "Building type tab event handlers"

    Private Sub BuildingTypeDropdown_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BuildingTypeDropdown.SelectedIndexChanged

        ' Don't take any action until the form has finished loading, it causes exceptions
        If Not lockedForUpdates Then

            ' Set the default exposed faces for the building type
            Dim buildingType As BuildingType = CarbonMixerDataEngine.BuildingType.fromInt(BuildingTypeDropdown.SelectedIndex)

            ' Setting six checkboxes fires ExposedFaces_CheckedChanged up to six times. The lock
            ' stops each of those firings from recalculating, while slider enabling still happens
            ' because that handler sets Enabled before calling updateIfNotLocked. One update then
            ' runs after the lock is released.
            lockedForUpdates = True

            With buildingType
                NorthWallCheckBox.Checked = .ExposedFaces(Direction.N)
                EastWallCheckBox.Checked = .ExposedFaces(Direction.E)
                SouthWallCheckBox.Checked = .ExposedFaces(Direction.S)
                WestWallCheckBox.Checked = .ExposedFaces(Direction.W)
                GroundFloorCheckBox.Checked = .ExposedFaces(Direction.GroundFloor)
                RoofCheckBox.Checked = .ExposedFaces(Direction.Roof)
            End With

            lockedForUpdates = False
        End If

        ' Update the CM building and run the SAP engine
        updateIfNotLocked()
    End Sub

#End Region

#Region "Lighting tab event handlers"

    Private Sub LightingSlider_Slide() Handles LightingSlider.Slide
        updateIfNotLocked()
    End Sub

    ''' <summary>
    ''' Adds the left slider share for the primary system and the right share for the secondary,
    ''' counting only systems that are not the SAP default. For example, with left 70 and right 30,
    ''' a SAP-default primary and some other secondary give 30, and two non-SAP systems give 100.
    ''' CInt rounds any fractional total.
    ''' </summary>
    Private Function LowEnergyLightingPercentage() As Integer
        Dim percentage As Double = 0

        If isNonSapLightingSelected(PrimaryLightingPicker) Then
            percentage += LightingSlider.LeftValue
        End If

        If isNonSapLightingSelected(SecondaryLightingPicker) Then
            percentage += LightingSlider.RightValue
        End If

        Return CInt(percentage)
    End Function

    ' If the default SAP 2005 lighting system is selected, then the amount of 
    ' low energy lights is already incorporated in the total internal gains
    Private Function isNonSapLightingSelected(ByRef picker As ProductPicker) As Boolean
        ' An empty picker is treated the same as the SAP default and contributes nothing to the
        ' percentage.
        If String.IsNullOrEmpty(picker.NameOfProduct) OrElse _
            picker.NameOfProduct.Equals(CurrentBuilding.SapLighting()) Then
            Return False
        End If
        Return True
    End Function

    Private Sub PrimaryLightingPicker_ProductChanged(ByVal productName As String) Handles PrimaryLightingPicker.ProductChanged
        ' The current picker is assigned before CurrentLighting() is called to build the slider's
        ' primary system.
        Me.CurrentLightingPicker = PrimaryLightingPicker
        LightingSlider.PrimarySystem = CmLighting.fromDataRow(CurrentLighting())
        ' The shared handler is called directly after the slider is updated. Because it also
        ' handles this event, it can run a second time for the same change.
        AnyLightingDropdown_ProductChanged()
        PrimaryLightingDialogButton.Image = DBItemImageManager.Instance.GetLightingImages(productName).MediumImage
    End Sub

    Private Sub SecondaryLightingPicker_ProductChanged(ByVal productName As String) Handles SecondaryLightingPicker.ProductChanged
        Me.CurrentLightingPicker = SecondaryLightingPicker
        LightingSlider.SecondarySystem = CmLighting.fromDataRow(CurrentLighting())
        AnyLightingDropdown_ProductChanged()
        SecondaryLightingDialogButton.Image = DBItemImageManager.Instance.GetLightingImages(productName).MediumImage
    End Sub

    Private Sub AnyLightingDropdown_ProductChanged() Handles PrimaryLightingPicker.ProductChanged, SecondaryLightingPicker.ProductChanged
        ' Product changes that fire while the form is loading, before SAP exists, are ignored.
        If SAP Is Nothing Then
            Exit Sub
        End If

        ' The percentage goes into SAP's internal gains before the update, so the recalculation
        ' uses the new lighting mix.
        SAP.InternalGains.LowEnergyLightingPercentage = LowEnergyLightingPercentage()
        updateIfNotLocked()

    End Sub

    ''' <summary>
    ''' Focusing either lighting picker makes it the current one, without changing any product.
    ''' </summary>
    Private Sub AnyLightingDropdown_Activated(ByVal sender As ProductPicker) Handles PrimaryLightingPicker.Activated, SecondaryLightingPicker.Activated
        CurrentLightingPicker = sender
    End Sub

    Private Sub Lux_ValueChanged() Handles CtrlLuxLevel.ValueChanged
        ' The slider receives the new lux level before the update runs, so the lighting results
        ' use it.
        LightingSlider.LuxRequired = CtrlLuxLevel.Value
        updateIfNotLocked()
    End Sub

    Private Sub Hours_ValueChanged() Handles CtrlAvgHours.ValueChanged
        ' Hours per day reach the slider before the update, for the same reason as the lux level.
        LightingSlider.HoursPerDay = CtrlAvgHours.Value
        updateIfNotLocked()
    End Sub

    Private Sub LabelPrimaryLighting_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LabelPrimaryLighting.Click
        ' Clicking the label selects the matching picker as current, without raising a product
        ' change or an update.
        If CurrentLightingPicker IsNot PrimaryLightingPicker Then
            CurrentLightingPicker = PrimaryLightingPicker
        End If
    End Sub

    Private Sub LabelSecondaryLighting_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LabelSecondaryLighting.Click
        If CurrentLightingPicker IsNot SecondaryLightingPicker Then
            CurrentLightingPicker = SecondaryLightingPicker
        End If
    End Sub

    ''' <summary>
    ''' After the dialog closes, an edited product is imported only on OK, but updateIfNotLocked
    ''' runs whatever the result.
    ''' </summary>
    Private Sub PrimaryLightingDialogButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PrimaryLightingDialogButton.Click
        Using lightingDialog As New LightingEditorDialog()
            lightingDialog.Initialise(PrimaryLightingPicker.NameOfProduct, localCmData)
            If lightingDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                desktopPanel.DatabaseEditorPanel.ImportLighting(PrimaryLightingPicker.NameOfProduct)
            End If
            updateIfNotLocked()
        End Using
    End Sub

    Private Sub SecondaryLightingDialogButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SecondaryLightingDialogButton.Click
        Using lightingDialog As New LightingEditorDialog()
            lightingDialog.Initialise(SecondaryLightingPicker.NameOfProduct, localCmData)

            If lightingDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                desktopPanel.DatabaseEditorPanel.ImportLighting(SecondaryLightingPicker.NameOfProduct)
            End If

            updateIfNotLocked()
        End Using
    End Sub

#End Region

#Region "Glazing tab event handlers"

    Private Sub GrSlider_Slide() Handles NorthGrSlider.Slide, EastGrSlider.Slide, SouthGrSlider.Slide, WestGrSlider.Slide
        updateIfNotLocked()
    End Sub

    ''' <summary>
    ''' The picker button's icon changes to match the chosen glazing before the model is
    ''' recalculated.
    ''' </summary>
    Private Sub GlazingPicker_ProductChanged(ByVal productName As String) Handles GlazingPicker.ProductChanged
        GlazingDialogButton.Image = DBItemImageManager.Instance.GetGlazingImages(productName).MediumImage
        updateIfNotLocked()
    End Sub

    ''' <summary>
    ''' Throws when the glazing table is empty; otherwise the row is looked up by the name shown in
    ''' the glazing picker.
    ''' </summary>
    Private Function CurrentGlazing() As dsCarbonMixerdb.tblGlazingRow
        If Dataset.tblGlazing.Rows().Count = 0 Then
            Throw New Exception("No glazing in database")
        End If
        Return Dataset.tblGlazing.GetGlazingByName(GlazingPicker.NameOfProduct)
    End Function

    Private Sub AirChangesSlider_Slide() Handles AirChangesSlider.Slide
        updateIfNotLocked()
    End Sub

    Private Sub GlazingDialogButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GlazingDialogButton.Click
        Using glazingDialog As New GlazingEditorDialog()
            glazingDialog.Initialise(GlazingPicker.NameOfProduct, localCmData)

            If glazingDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                desktopPanel.DatabaseEditorPanel.ImportGlazing(GlazingPicker.NameOfProduct)
            End If

            updateIfNotLocked()
        End Using
    End Sub

#End Region

#Region "Fabric tab event handlers"

    Private Sub UvalueSlider_Slide() Handles WallsUvalueSlider.Slide, FloorUvalueSlider.Slide, _
                    RoofUvalueSlider.Slide, DoorsUvalueSlider.Slide
        updateIfNotLocked()
    End Sub

    Private Sub RoofInsulationPicker_ProductChanged(ByVal productName As String) Handles RoofInsulationPicker.ProductChanged
        ' The current insulation picker is assigned before CurrentInsulation() is called to give
        ' the roof slider its material. The same order is used for the walls and the floor.
        CurrentInsulationPicker = RoofInsulationPicker
        RoofUvalueSlider.Insulation = CmInsulation.fromDataRow(CurrentInsulation())
        RoofInsulationDialogButton.Image = DBItemImageManager.Instance.GetInsulationImages(productName).MediumImage
        updateIfNotLocked()
    End Sub

    Private Sub WallsInsulationPicker_ProductChanged(ByVal productName As String) Handles WallsInsulationPicker.ProductChanged
        CurrentInsulationPicker = WallsInsulationPicker
        WallsUvalueSlider.Insulation = CmInsulation.fromDataRow(CurrentInsulation())
        WallsInsulationDialogButton.Image = DBItemImageManager.Instance.GetInsulationImages(productName).MediumImage
        updateIfNotLocked()
    End Sub

    Private Sub GroundFloorInsulationPicker_ProductChanged(ByVal productName As String) Handles GroundFloorInsulationPicker.ProductChanged
        CurrentInsulationPicker = GroundFloorInsulationPicker
        FloorUvalueSlider.Insulation = CmInsulation.fromDataRow(CurrentInsulation())
        GroundFloorInsulationDialogButton.Image = DBItemImageManager.Instance.GetInsulationImages(productName).MediumImage
        updateIfNotLocked()
    End Sub

    ''' <summary>
    ''' Focusing any of the three insulation pickers makes it the current one.
    ''' </summary>
    Private Sub GroundFloorInsulationPicker_Activated(ByVal sender As ProductPicker) Handles GroundFloorInsulationPicker.Activated, WallsInsulationPicker.Activated, RoofInsulationPicker.Activated
        CurrentInsulationPicker = sender
    End Sub

#Region "Edit insulation products"

    Public Event InsulationEdited As InsulationEditedEventHandler

    ''' <summary>
    ''' For the roof, the update runs only when the dialog returns OK. The walls and floor buttons
    ''' update after every close.
    ''' </summary>
    Private Sub RoofInsulationDialogButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RoofInsulationDialogButton.Click
        Using insulationDialog As New InsulationEditorDialog()

            insulationDialog.Initialise(RoofInsulationPicker.NameOfProduct, localCmData)
            If insulationDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                desktopPanel.DatabaseEditorPanel.ImportInsulation(RoofInsulationPicker.NameOfProduct)
                updateIfNotLocked()
            End If
        End Using
    End Sub

    Private Sub WallsInsulationDialogButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles WallsInsulationDialogButton.Click
        Using insulationDialog As New InsulationEditorDialog()
            insulationDialog.Initialise(WallsInsulationPicker.NameOfProduct, localCmData)

            If insulationDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                desktopPanel.DatabaseEditorPanel.ImportInsulation(WallsInsulationPicker.NameOfProduct)

            End If

            updateIfNotLocked()
        End Using
    End Sub


    Private Sub GroundFloorInsulationDialogButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GroundFloorInsulationDialogButton.Click
        Using insulationDialog As New InsulationEditorDialog()
            insulationDialog.Initialise(GroundFloorInsulationPicker.NameOfProduct, localCmData)
            If insulationDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                desktopPanel.DatabaseEditorPanel.ImportInsulation(GroundFloorInsulationPicker.NameOfProduct)
            End If
            updateIfNotLocked()
        End Using
    End Sub

#End Region

#End Region

#Region "Options tab event handlers"

    ''' <summary>
    ''' CheckedChanged fires both when a listed button is checked and when it is unchecked, so
    ''' either direction triggers an update.
    ''' </summary>
    Private Sub RadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonThermalBridgingExcellent.CheckedChanged, RadioButtonAllLoads.CheckedChanged
        updateIfNotLocked()
    End Sub

#End Region

#Region "SAP tab event handlers"

    ''' <summary>
    ''' Each glazing slider is enabled only when its wall is exposed, and the walls group stays
    ''' enabled while at least one wall is. For example, only South checked leaves just the south
    ''' slider and the walls group active, while no walls checked disables the whole walls group.
    ''' </summary>
    Private Sub ExposedFaces_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NorthWallCheckBox.CheckedChanged, EastWallCheckBox.CheckedChanged, SouthWallCheckBox.CheckedChanged, WestWallCheckBox.CheckedChanged, GroundFloorCheckBox.CheckedChanged, RoofCheckBox.CheckedChanged
        NorthGrSlider.Enabled = NorthWallCheckBox.Checked
        EastGrSlider.Enabled = EastWallCheckBox.Checked
        SouthGrSlider.Enabled = SouthWallCheckBox.Checked
        WestGrSlider.Enabled = WestWallCheckBox.Checked

        GroupBoxGroundFloor.Enabled = GroundFloorCheckBox.Checked
        GroupBoxRoof.Enabled = RoofCheckBox.Checked
        GroupBoxWalls.Enabled = NorthWallCheckBox.Checked Or EastWallCheckBox.Checked Or SouthWallCheckBox.Checked Or WestWallCheckBox.Checked
        updateIfNotLocked()
    End Sub

    ''' <summary>
    ''' Click is used rather than CheckedChanged, so setting these buttons' Checked state from code
    ''' does not trigger a recalculation.
    ''' </summary>
    Private Sub AnyHotWaterRadioButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonPoorlyInsulated.Click, RadioButtonWellInsulated.Click, RadioButtonCombi.Click
        updateIfNotLocked()
    End Sub

#End Region

#Region "Loading a building onto the form"

    Private Sub LoadBuildingButton_Clicked() Handles DbEdBanner.ClickOpen
        ' The list shows every building in the desktop panel's shared dataset rather than the
        ' local copy. Confirming a choice reinitialises the control with that name.
        Dim rows As DataRow() = desktopPanel.CmData.dsCarbonMixer.tblCmBuilding.Select()
        Using selectEnergyObjectForm As New frmSelectEnergyObject(rows, "EnergyObjectName")
            If selectEnergyObjectForm.ShowDialog() = DialogResult.OK Then
                Me.Initialise(selectEnergyObjectForm.SelectedEnergyObjectName, desktopPanel)
            End If
        End Using
    End Sub

#End Region

#Region "Highlight on form enter"

    Private Sub Me_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
        ' The banner title and sizer turn navy while focus is anywhere inside the control, and
        ' turn gray again when focus leaves.
        DbEdBanner.Title.BackColor = Color.Navy
        C1Sizer1.BackColor = Color.Navy
    End Sub

    Private Sub Me_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        DbEdBanner.Title.BackColor = Color.Gray
        C1Sizer1.BackColor = Color.Gray
    End Sub
#End Region

#Region "Delegates"
    ''' <summary>
    ''' These signatures define the events this control raises; InsulationEditedEventHandler is the
    ''' type of the InsulationEdited event.
    ''' </summary>
    Public Delegate Sub ResizeMeEventHandler()
    Public Delegate Sub RefreshExplorerEventHandler()
    Public Delegate Sub ImportCmBuildingEventHandler(ByVal buildingName As String)
    Public Delegate Sub DeleteBuildingEventHandler(ByVal buildingName As String)
    Public Delegate Sub InsulationEditedEventHandler(ByVal name As String)
#End Region

End Class
