' Connects the domestic building editor's controls to a SAP calculation object (SAP) and a
' building record (CurrentBuilding), in both directions. calculateSAP reads every tab into those
' two objects, merges them with mergeSap, and then writes the results to the results grid, the
' summary controls and the SAP worksheet labels. updateControls goes the other way, filling the
' controls from SAP and CurrentBuilding while lockedForUpdates is True. While that flag is set,
' updateIfNotLocked skips recalculation and the chart refresh. Saving and chart refreshes reuse
' readInputValues, and the charts redraw only after the energy object in localCmData has been
' rebuilt.
Imports System.Collections.ObjectModel
Imports Common.mCommon
Imports CarbonMixerDataEngine.BuildingCalc
Imports SAP2005
Imports System.IO
Imports C1.Win.C1Chart
Imports CarbonMixerDataEngine

Partial Public Class buildingDomestic
    Inherits UserControl

#Region "Building Type"

    ''' <summary>
    ''' Fills the building type list with the text of each entry in BuildingType.List and selects
    ''' the first entry.
    ''' </summary>
    Private Sub populateDropdowns()
        Dim buildingTypes As Collection(Of String) = New Collection(Of String)
        For Each bldg As Object In CarbonMixerDataEngine.BuildingType.List
            buildingTypes.Add(bldg.ToString)
        Next
        ' Index 0 is only applied when the list has at least one item, because fillDropdown checks
        ' the range.
        fillDropdown(BuildingTypeDropdown, buildingTypes, 0)
    End Sub



#End Region

#Region "Dropdowns etc"

    ''' <summary>
    ''' Return a an alphabetical list of names from a datatable (column index 1)
    ''' </summary>
    ''' <param name="tbl"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function getNamesFromTable(ByVal tbl As DataTable) As Collection(Of String)
        Dim names = New Collection(Of String)
        ' Sorts the rows by the second column (index 1) and returns that same column, so duplicate
        ' names are kept. A DBNull cell comes back as Nothing and is added too.
        Dim query = From dr In tbl.AsEnumerable Order By dr.Field(Of String)(1) Select dr.Field(Of String)(1)
        For Each item As String In query
            names.Add(item)
        Next
        Return names
    End Function

    ''' <summary>
    ''' Given a collection of items fill up the dropdown list
    ''' </summary>
    ''' <param name="combo"></param>
    ''' <param name="items"></param>
    ''' <remarks></remarks>
    Private Sub fillDropdown(ByVal combo As ComboBox, ByVal items As Collection(Of String), Optional ByVal selectedIndex As Integer = 0)
        'Filling the drop-down list with values
        For Each o As Object In items
            ' Items are appended, never cleared, so filling the same combo twice doubles its
            ' entries.
            combo.Items.Add(o.ToString)
        Next
        ' The selection is only set when the index is in range. With 3 items, an index of 3 or -1
        ' leaves the current selection as it was.
        If selectedIndex >= 0 And combo.Items.Count > selectedIndex Then combo.SelectedIndex = selectedIndex
    End Sub

#End Region

#Region "Calculation"

    ''' <summary>
    ''' Calculate the building SAP and display the results
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub calculateSAP()
        ' The order matters: the display step reads SAP boxes and CurrentBuilding figures, and
        ' these are only current once readInputValues has merged the inputs.
        readInputValues()
        displayOutputValues()
    End Sub

    ''' <summary>
    ''' Read all input values from the controls and store in sap object
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub readInputValues()
        'Try to get a pre-existing building object from the CmData
        Dim cmb As CarbonMixerDataEngine.CmBuilding = CarbonMixerDataEngine.CmBuilding.fromDataRow(localCmData.dsCarbonMixer.tblCmBuilding.GetBuildingByName(BuildingName))
        ' A building stored under the current name takes priority. If there is none and this is
        ' not a new building, CurrentBuilding keeps whatever object it already held.
        If cmb IsNot Nothing Then
            CurrentBuilding = cmb
        ElseIf isNewBuilding Then

            ' New buildings start from CreateCopy of the dataset's default building rather than
            ' the default object itself.
            CurrentBuilding = CmBuilding.DefaultBuilding(Dataset).CreateCopy
        End If

        'Cycle though the various tabs
        readInputsFromDimensionsTab()
        ' Each tab reader writes some values straight to SAP and others to CurrentBuilding. The
        ' dimensions tab runs first so the building name is set before the rest.
        readInputsFromBuildingTypeTab()
        readInputsFromGlazingTab()
        readInputsFromFabricTab()
        readInputsFromLightingTab()
        ' After this last tab, mergeSap combines CurrentBuilding with the SAP object that the tab
        ' readers have just filled.
        readInputsFromOptionsTab()
        'Merge the results into the SAP calculation
        CurrentBuilding.mergeSap(SAP)
    End Sub

    ''' <summary>
    ''' The east wall length becomes the SAP Length and the south wall length becomes the Width. The
    ''' storey count and height are copied unchanged.
    ''' </summary>
    Private Sub readInputsFromDimensionsTab()
        CurrentBuilding.EnergyObjectName = BuildingName
        SAP.Dimensions.Length = EastWallLengthUpDown.Value
        SAP.Dimensions.Width = SouthWallLengthUpDown.Value
        SAP.Storeys = StoreysUpDown.Value
        SAP.Dimensions.StoreyHeight = StoreyHeightUpDown.Value
    End Sub

    Private Sub readInputsFromBuildingTypeTab()
        ' These exposure flags also decide which glazing and fabric sliders
        ' updateGlazingRatioSlider and updateFabricTab enable.
        SAP.ExposedElements(Direction.NorthEtc) = NorthWallCheckBox.Checked
        SAP.ExposedElements(Direction.EastEtc) = EastWallCheckBox.Checked
        SAP.ExposedElements(Direction.SouthEtc) = SouthWallCheckBox.Checked
        SAP.ExposedElements(Direction.WestEtc) = WestWallCheckBox.Checked
        SAP.ExposedElements(Direction.Roof) = RoofCheckBox.Checked
        SAP.ExposedElements(Direction.GroundFloor) = GroundFloorCheckBox.Checked
    End Sub

    Private Sub readInputsFromGlazingTab()
        Dim glz As CarbonMixerDataEngine.dsCarbonMixerdb.tblGlazingRow = CurrentGlazing()
        ' The glazing name is stored on the building first. The U-value and SAP glazing type below
        ' are then read back through CurrentBuilding.GetGlazingType.
        CurrentBuilding.GlazingType = CurrentGlazing.Name

        SAP.HeatLosses.UValues.Windows1 = CurrentBuilding.GetGlazingType.UValue

        'Set the frame type
        SAP.SapGlazingType = CurrentBuilding.GetGlazingType.SapEquivalent
        ' The frame is chosen from the text of the SAP glazing type. A name containing "Single"
        ' (case-sensitive) gets a wood frame, and every other type gets a metal frame with a
        ' thermal break.
        If SAP.SapGlazingType.ToString.Contains("Single") Then
            SAP.SolarGains.FrameType = FrameType.Wood
        Else
            SAP.SolarGains.FrameType = FrameType.MetalWithThermalBreak
        End If

        'NB Glazing Ratio values are divided by 100 to give a ratio (which we need)
        'When the controls are benig set to display % values they are converted
        SAP.GlazingRatio(Direction.NorthEtc) = NorthGrSlider.Value / 100
        SAP.GlazingRatio(Direction.EastEtc) = EastGrSlider.Value / 100
        SAP.GlazingRatio(Direction.SouthEtc) = SouthGrSlider.Value / 100
        SAP.GlazingRatio(Direction.WestEtc) = WestGrSlider.Value / 100

    End Sub
    
    ''' <summary>
    ''' U-values go directly into SAP, while insulation names are only stored on the building
    ''' record.
    ''' </summary>
    Private Sub readInputsFromFabricTab()
        With SAP.HeatLosses
            .UValues.Walls1 = WallsUvalueSlider.Value
            .UValues.GroundFloor = FloorUvalueSlider.Value
            .UValues.Roof1 = RoofUvalueSlider.Value
            .UValues.Doors = DoorsUvalueSlider.Value
        End With

        Dim walls As CarbonMixerDataEngine.dsCarbonMixerdb.tblInsulationRow = Dataset.tblInsulation.GetInsulationByName(WallsInsulationName)
        Dim floor As CarbonMixerDataEngine.dsCarbonMixerdb.tblInsulationRow = Dataset.tblInsulation.GetInsulationByName(GroundFloorInsulationName)
        Dim roof As CarbonMixerDataEngine.dsCarbonMixerdb.tblInsulationRow = Dataset.tblInsulation.GetInsulationByName(RoofInsulationName)
        ' These names can be empty strings when no product is picked, unlike the lighting names,
        ' which fall back to "SAP".
        With CurrentBuilding
            .WallsInsulationType = WallsInsulationName()
            .FloorInsulationType = GroundFloorInsulationName()
            .RoofInsulationType = RoofInsulationName()
        End With
    End Sub

    ''' <summary>
    ''' Lighting choices are stored on the building rather than in SAP.
    ''' </summary>
    Private Sub readInputsFromLightingTab()
        With CurrentBuilding
            .PrimaryLightingSystem = PrimaryLightingName()
            .SecondaryLightingSystem = SecondaryLightingName()
            ' LeftValue is stored as the share of lighting provided by the primary system.
            .PercentagePrimaryLighting = LightingSlider.LeftValue
            ' Only upper limits are applied: a lux entry above 200000 is stored as 200000, and 30
            ' hours per day becomes 24. Low values pass through unchanged.
            .AvgLuxLevel = Math.Min(CtrlLuxLevel.Value, 200000)
            .AvgHoursPerDayLightsOn = Math.Min(CtrlAvgHours.Value, 24)
        End With
    End Sub

    Private Sub readInputsFromOptionsTab()
        SAP.IncludeApplianceLoads = RadioButtonAllLoads.Checked
        ' When neither the well-insulated nor the poorly insulated button is checked, the combi
        ' boiler preset is applied, including when no button is checked at all.
        If RadioButtonWellInsulated.Checked Then
            setHotWaterInsulationStandardGood()
        ElseIf RadioButtonPoorlyInsulated.Checked Then
            setHotWaterInsulationStandardPoor()
        Else
            setHotWaterCombiBoiler()
        End If

        ' The slider value becomes the air permeability at 50 Pa. Its tooltip describes it as air
        ' changes per hour.
        SAP.Ventilation.AirPermeabilityAt50Pa = AirChangesSlider.Value
        ' The Part L flag is True only when the excellent thermal bridging option is selected. Any
        ' other choice clears it.
        SAP.HeatLosses.PartLCompiant = RadioButtonThermalBridgingExcellent.Checked
    End Sub

#End Region

#Region "Update Displayed Values"

    ''' <summary>
    ''' Refreshes the cost grid, the summary controls and the worksheet labels in turn, all from the
    ''' SAP and CurrentBuilding state left by readInputValues.
    ''' </summary>
    Private Sub displayOutputValues()
        updateMainResultsWindow()
        updateOtherResults()
        updateSapWorksheetTab()

    End Sub

    Private Sub updateMainResultsWindow()
        ' The grid is hidden while a new CostsGrid built over it and CurrentBuilding refreshes it,
        ' then shown again.
        ResultsGrid.Visible = False
        Dim x As New CostsGrid(ResultsGrid, CurrentBuilding)
        x.Refresh()
        ResultsGrid.Visible = True
    End Sub

    Private Sub updateOtherResults()

        ' The volume is rounded to a whole number, and boxes 25 and 38 to two decimals. These SAP
        ' reads are not guarded by the Nothing check below.
        CtrlTotalVolume.Value = Math.Round(SAP.TotalVolume)
        CtrlAirChanges.Value = Math.Round(SAP.Box("25"), 2)
        CtrlHlp.Value = Math.Round(SAP.Box("38"), 2)
        ' The lighting figures are only written when a building object exists.
        If CurrentBuilding IsNot Nothing Then
            CtrlEfl.Value = Math.Round(CurrentBuilding.EnergyForLighting, 1)
            CtrlWm2.Value = Math.Round(W_m2(CurrentBuilding), 1)
            CtrlWm2100lux.Value = Math.Round(W_m2_100lux(CurrentBuilding), 1)
        End If

    End Sub

    ''' <summary>
    ''' Each label shows the unrounded SAP box with the matching key, including suffixed keys such
    ''' as "44a". The total volume goes into the Box 6 label.
    ''' </summary>
    Private Sub updateSapWorksheetTab()

        TotalFloorAreaValue.Text = SAP.Dimensions.TotalFloorArea.ToString
        Box6ValueLabel.Text = SAP.TotalVolume.ToString
        Box10ValueLabel.Text = SAP.Box("10").ToString
        Box12ValueLabel.Text = SAP.Box("12").ToString
        Box17ValueLabel.Text = SAP.Box("17").ToString
        Box18ValueLabel.Text = SAP.Box("18").ToString
        Box19ValueLabel.Text = SAP.Box("19").ToString
        Box21ValueLabel.Text = SAP.Box("21").ToString
        Box22ValueLabel.Text = SAP.Box("22").ToString
        Box25ValueLabel.Text = SAP.Box("25").ToString
        Box26ValueLabel.Text = SAP.Box("26").ToString
        Box27ValueLabel.Text = SAP.Box("27").ToString
        Box28ValueLabel.Text = SAP.Box("28").ToString
        Box29ValueLabel.Text = SAP.Box("29").ToString
        Box30ValueLabel.Text = SAP.Box("30").ToString
        Box32ValueLabel.Text = SAP.Box("32").ToString
        Box33ValueLabel.Text = SAP.Box("33").ToString
        Box34ValueLabel.Text = SAP.Box("34").ToString
        Box35ValueLabel.Text = SAP.Box("35").ToString
        Box36ValueLabel.Text = SAP.Box("36").ToString
        Box37ValueLabel.Text = SAP.Box("37").ToString
        Box38ValueLabel.Text = SAP.Box("38").ToString
        Box39ValueLabel.Text = SAP.Box("39").ToString
        Box43ValueLabel.Text = SAP.Box("43").ToString
        Box44ValueLabel.Text = SAP.Box("44").ToString
        Box44aValueLabel.Text = SAP.Box("44a").ToString
        Box44bValueLabel.Text = SAP.Box("44b").ToString
        Box45ValueLabel.Text = SAP.Box("45").ToString
        Box46ValueLabel.Text = SAP.Box("46").ToString
        Box52ValueLabel.Text = SAP.Box("52").ToString
        Box53ValueLabel.Text = SAP.Box("53").ToString
        Box53aValueLabel.Text = SAP.Box("53a").ToString
        Box53bValueLabel.Text = SAP.Box("53b").ToString
        Box54ValueLabel.Text = SAP.Box("54").ToString
        Box55ValueLabel.Text = SAP.Box("55").ToString
        Box56ValueLabel.Text = SAP.Box("56").ToString
        Box58ValueLabel.Text = SAP.Box("58").ToString
        Box60ValueLabel.Text = SAP.Box("60").ToString
        Box62ValueLabel.Text = SAP.Box("62").ToString
        Box65ValueLabel.Text = SAP.Box("65").ToString
        Box66ValueLabel.Text = SAP.Box("66").ToString
        Box68ValueLabel.Text = SAP.Box("68").ToString
        Box69ValueLabel.Text = SAP.Box("69").ToString
        Box73ValueLabel.Text = SAP.Box("73").ToString
        Box75ValueLabel.Text = SAP.Box("75").ToString
        Box77ValueLabel.Text = SAP.Box("77").ToString
        Box78ValueLabel.Text = SAP.Box("78").ToString
        Box79ValueLabel.Text = SAP.Box("79").ToString
        Box80ValueLabel.Text = SAP.Box("80").ToString
        Box87dValueLabel.Text = SAP.Box("87d").ToString
        Box87ValueLabel.Text = SAP.Box("87").ToString
        Box93aValueLabel.Text = SAP.Box("93a").ToString
        ' All three Code for Sustainable Homes figures are derived from the total floor area
        ' alone.
        CSHNPeopleValueLabel.Text = CodeForSustainableHomes.NumberOfPeople(SAP.dimensions.TotalFloorArea).ToString
        CSHEmissionsValueLabel.Text = CodeForSustainableHomes.CarbonEmissionsFromAppliances(SAP.dimensions.TotalFloorArea).ToString
        CSHEnergyValueLabel.Text = CodeForSustainableHomes.EnergyUseForAppliances(SAP.dimensions.TotalFloorArea).ToString
    End Sub

#End Region

#Region "Displayed Results"

    ''' <summary>
    ''' Math.Round with no digits rounds halves to even, so a demand of 2.5 is displayed as "2".
    ''' </summary>
    Private Function ElectricalDemandStr() As String
        Return Math.Round(ElectricalDemand()).ToString
    End Function

    ''' <summary>
    ''' Adds lighting energy and box 87. Appliance energy is added only when the all-loads button is
    ''' checked, and that button is read directly rather than through SAP.IncludeApplianceLoads.
    ''' </summary>
    Private Function ElectricalDemand() As Double
        Dim Box87 As Double = SAP.Box("87")
        Dim demand As Double = CurrentBuilding.EnergyForLighting() + Box87

        'If appliances included, add those in as well
        If RadioButtonAllLoads.Checked Then
            demand += CodeForSustainableHomes.EnergyUseForAppliances(SAP.dimensions.TotalFloorArea)
        End If

        Return demand
    End Function

    Private Function EnergyForLightingStr() As String
        Dim energy As Double = CurrentBuilding.EnergyForLighting()
        Dim r As Integer
        ' Picks the precision from the size of the value: 0.12345 shows as 0.123, 42.37 as 42.4
        ' and 123.6 as 124.
        If energy < 1 Then r = 3 Else If energy < 100 Then r = 1 Else r = 0
        Return Math.Round(energy, r).ToString
    End Function

#End Region

#Region "Lighting getters"
    'These routines take a value for lighting system and walls insulation
    Private Function CurrentLighting() As CarbonMixerDataEngine.dsCarbonMixerdb.tblLightingRow
        ' Each lighting getter looks up a row by name. When the picker is missing or empty, the
        ' name falls back to "SAP".
        Return Dataset.tblLighting.GetLightingByName(CurrentLightingName())
    End Function
    Private Function CurrentLightingName() As String
        If CurrentLightingPicker IsNot Nothing AndAlso Not String.IsNullOrEmpty(CurrentLightingPicker.NameOfProduct) Then
            Return CurrentLightingPicker.NameOfProduct
        Else
            Return "SAP"
        End If
    End Function
    Private Function PrimaryLighting() As CarbonMixerDataEngine.dsCarbonMixerdb.tblLightingRow
        Return Dataset.tblLighting.GetLightingByName(PrimaryLightingName)
    End Function
    Private Function PrimaryLightingName() As String
        If PrimaryLightingPicker IsNot Nothing AndAlso Not String.IsNullOrEmpty(PrimaryLightingPicker.NameOfProduct) Then
            Return PrimaryLightingPicker.NameOfProduct
        Else
            Return "SAP"
        End If
    End Function

    ''' <summary>
    ''' Same lookup as for the primary system, using the secondary picker's name.
    ''' </summary>
    Private Function SecondaryLighting() As CarbonMixerDataEngine.dsCarbonMixerdb.tblLightingRow
        Return Dataset.tblLighting.GetLightingByName(SecondaryLightingName)
    End Function
    Private Function SecondaryLightingName() As String
        If SecondaryLightingPicker IsNot Nothing AndAlso Not String.IsNullOrEmpty(SecondaryLightingPicker.NameOfProduct) Then
            Return SecondaryLightingPicker.NameOfProduct
        Else
            Return "SAP"
        End If
    End Function
#End Region

#Region "Insulation getters"

    ''' <summary>
    ''' Return the current value for Insulation
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function CurrentInsulation() As CarbonMixerDataEngine.dsCarbonMixerdb.tblInsulationRow
        ' With no product picked, this returns the first row of tblInsulation. An empty table
        ' makes Rows(0) throw.
        If CurrentInsulationPicker IsNot Nothing AndAlso Not String.IsNullOrEmpty(CurrentInsulationPicker.NameOfProduct) Then
            Dim name As String = CurrentInsulationPicker.NameOfProduct
            Return Dataset.tblInsulation.GetInsulationByName(name)
        Else
            Return CType(Dataset.tblInsulation.Rows(0), CarbonMixerDataEngine.dsCarbonMixerdb.tblInsulationRow)
        End If

    End Function

    ''' <summary>
    ''' Falls back to an empty string rather than a default product, and that empty string is what
    ''' readInputsFromFabricTab stores on the building.
    ''' </summary>
    Private Function WallsInsulationName() As String
        If WallsInsulationPicker IsNot Nothing AndAlso Not String.IsNullOrEmpty(WallsInsulationPicker.NameOfProduct) Then
            Return WallsInsulationPicker.NameOfProduct
        Else
            Return ""
        End If
    End Function


    Private Function GroundFloorInsulationName() As String
        If GroundFloorInsulationPicker IsNot Nothing AndAlso Not String.IsNullOrEmpty(GroundFloorInsulationPicker.NameOfProduct) Then
            Return GroundFloorInsulationPicker.NameOfProduct
        Else
            Return ""
        End If
    End Function

    Private Function RoofInsulationName() As String
        If RoofInsulationPicker IsNot Nothing AndAlso Not String.IsNullOrEmpty(RoofInsulationPicker.NameOfProduct) Then
            Return RoofInsulationPicker.NameOfProduct
        Else
            Return ""
        End If
    End Function


#End Region

#Region "Update Controls"

    ''' <summary>
    ''' Give all the controls the correct values
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub updateControls()
        ' While this flag is True, updateIfNotLocked skips calculateSAP and refreshCharts. That
        ' stops a recalculation from running on half-updated controls.
        lockedForUpdates = True
        Try
            ' The name field is taken from the building first, because readInputsFromDimensionsTab
            ' copies it back onto the building.
            BuildingName = CurrentBuilding.EnergyObjectName
            DbEdBanner.EditorName = "Domestic Building Editor"
            DbEdBanner.EnergyObjectName = CurrentBuilding.EnergyObjectName

            updateDimensionsTab()
            updateBuildingTypeTab()
            updateGlazingTab()
            updateFabricTab()
            updateLightingTab()
            updateOptionsTab()

            updateSapWorksheetTab()

        Catch ex As Exception
            ' Any exception is shown through DisplayError instead of propagating, so the tabs
            ' after the failing one are not filled.
            DisplayError(ex)
        End Try
        ' This line is reached whether or not an exception was caught, so the controls never stay
        ' locked.
        lockedForUpdates = False
    End Sub
    Private Sub updateDimensionsTab()
        ' Mirrors readInputsFromDimensionsTab and also shows the derived floor area and volume.
        EastWallLengthUpDown.Value = SAP.Dimensions.Length
        SouthWallLengthUpDown.Value = SAP.Dimensions.Width
        StoreysUpDown.Value = SAP.Storeys
        StoreyHeightUpDown.Value = SAP.Dimensions.StoreyHeight
        CtrlTfa.Value = SAP.Dimensions.TotalFloorArea
        CtrlTotalVolume.Value = SAP.TotalVolume
    End Sub

    Private Sub updateBuildingTypeTab()
        NorthWallCheckBox.Checked = SAP.ExposedElements(Direction.NorthEtc)
        EastWallCheckBox.Checked = SAP.ExposedElements(Direction.EastEtc)
        SouthWallCheckBox.Checked = SAP.ExposedElements(Direction.SouthEtc)
        WestWallCheckBox.Checked = SAP.ExposedElements(Direction.WestEtc)
        RoofCheckBox.Checked = SAP.ExposedElements(Direction.Roof)
        GroundFloorCheckBox.Checked = SAP.ExposedElements(Direction.GroundFloor)
    End Sub

    Private Sub updateGlazingTab()
        GlazingPicker.NameOfProduct = CurrentBuilding.GlazingType

        updateGlazingRatioSlider(NorthGrSlider, Direction.NorthEtc)
        updateGlazingRatioSlider(EastGrSlider, Direction.EastEtc)
        updateGlazingRatioSlider(SouthGrSlider, Direction.SouthEtc)
        updateGlazingRatioSlider(WestGrSlider, Direction.WestEtc)
    End Sub

    ''' <summary>
    ''' Disables the slider for an unexposed wall and leaves its value untouched. For an exposed
    ''' wall, a ratio of 0.25 shows as 25 percent of that wall's area including openings.
    ''' </summary>
    Private Sub updateGlazingRatioSlider(ByVal slider As ctrlSlider2, ByVal dirn As Direction)
        With slider
            .Enabled = SAP.ExposedElements(dirn)
            If .Enabled Then
                .Value = SAP.GlazingRatio(dirn) * 100
                .IsPercentageOfWhat = SAP.ExposedAreas.WallAreaIncludingOpenings(dirn)
            End If
        End With
    End Sub

    Private Sub updateFabricTab()
        WallsUvalueSlider.Value = SAP.HeatLosses.UValues.Walls1
        ' The floor and roof sliders are disabled when those elements are not exposed, but their
        ' values are still written.
        FloorUvalueSlider.Enabled = SAP.ExposedElements(Direction.GroundFloor)
        FloorUvalueSlider.Value = SAP.HeatLosses.UValues.GroundFloor
        RoofUvalueSlider.Enabled = SAP.ExposedElements(Direction.Roof)
        RoofUvalueSlider.Value = SAP.HeatLosses.UValues.Roof1
        DoorsUvalueSlider.Value = SAP.HeatLosses.UValues.Doors

        AirChangesSlider.Value = SAP.Ventilation.AirPermeabilityAt50Pa
        

        RadioButtonThermalBridgingExcellent.Checked = SAP.HeatLosses.PartLCompiant
        ' Box 25 is rounded to two decimals, as in updateOtherResults.
        CtrlAirChanges.Value = Math.Round(SAP.Box("25"), 2)

        WallsInsulationPicker.NameOfProduct = CurrentBuilding.WallsInsulationType
        GroundFloorInsulationPicker.NameOfProduct = CurrentBuilding.FloorInsulationType
        RoofInsulationPicker.NameOfProduct = CurrentBuilding.RoofInsulationType
    End Sub

    Private Sub updateLightingTab()
        With CurrentBuilding
            ' Restores the lighting inputs and recomputes the three lighting results from
            ' CurrentBuilding.
            LightingSlider.LeftValue = .PercentagePrimaryLighting
            PrimaryLightingPicker.NameOfProduct = .PrimaryLightingSystem
            SecondaryLightingPicker.NameOfProduct = .SecondaryLightingSystem
            CtrlLuxLevel.Value = .AvgLuxLevel
            CtrlAvgHours.Value = .AvgHoursPerDayLightsOn
            CtrlEfl.Value = Math.Round(CurrentBuilding.EnergyForLighting, 1)
            CtrlWm2.Value = Math.Round(W_m2(CurrentBuilding), 1)
            CtrlWm2100lux.Value = Math.Round(W_m2_100lux(CurrentBuilding), 1)
        End With
    End Sub

    Private Sub updateOptionsTab()
        ' The button numbers match setHotWaterRadioButtons: a combi boiler gives 3, a
        ' well-insulated cylinder gives 1, and any other system gives 2.
        If SAP.WaterHeating.HotWaterSystem = HotWaterSystem.CombiBoiler Then
            setHotWaterRadioButtons(3)
        ElseIf SAP.WaterHeating.IsWellInsulatedSystem Then
            setHotWaterRadioButtons(1)
        Else
            setHotWaterRadioButtons(2)
        End If

        RadioButtonAllLoads.Checked = SAP.IncludeApplianceLoads
        ' Both buttons are set explicitly, so exactly one stays checked.
        RadioButtonLightingPumpsFansOnly.Checked = Not SAP.IncludeApplianceLoads
        
    End Sub

    ''' <summary>
    ''' Selects the first item equal to itemName. Items are stored as strings, so the match is an
    ''' exact, case-sensitive comparison. With no match, the selection stays unchanged.
    ''' </summary>
    Private Sub selectDropdown(ByVal dd As ComboBox, ByVal itemName As String)
        For i As Integer = 0 To dd.Items.Count - 1
            If dd.Items.Item(i).Equals(itemName) Then
                dd.SelectedIndex = i
                Return
            End If
        Next

    End Sub

    ''' <summary>
    ''' A value of 1, 2 or 3 checks exactly one button. Any other value unchecks all three.
    ''' </summary>
    Private Sub setHotWaterRadioButtons(ByVal whichOne As Integer)
        RadioButtonWellInsulated.Checked = (whichOne = 1)
        RadioButtonPoorlyInsulated.Checked = (whichOne = 2)
        RadioButtonCombi.Checked = (whichOne = 3)
    End Sub

#End Region

#Region "Save Building"

    ''' <summary>
    ''' Save the current SAP obj to localCmData as an energy object.
    ''' </summary>
    ''' <remarks></remarks>
    Private Function saveCurrentBuildingtoCmData() As Boolean
        'Try to get the name of this calculation
        If BuildingName.Length = 0 Then
            ' An empty name stops the save before any inputs are read, and the caller receives
            ' False.
            MessageBox.Show("Please enter a name for this building", "Building name required")
            Return False
        End If

        ' The controls are read again so the building and SAP objects are current before
        ' refreshLocalData runs.
        readInputValues()

        refreshLocalData()
        Return True

    End Function

    ''' <summary>
    ''' Debugging add-on
    ''' Write all the inputs to a file to check against legacy code
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub dumpBuildingInputsToFlatFile(ByRef sapCalc As SAP2005.Sap2005, ByVal bldgName As String)
        ' The file goes in the application start-up folder as the building name plus
        ' "_inputs.txt". FileMode.Create overwrites any earlier file of that name.
        Dim fName As String = Application.StartupPath & "\" & bldgName & "_inputs.txt"
        Dim fStream As New FileStream(fName, FileMode.Create, FileAccess.Write)
        Dim strm As New StreamWriter(fStream)
        Common.Dumper.DumpObject(sapCalc, strm)
        ' The writer is closed before its stream so that buffered text is flushed first.
        strm.Close()
        fStream.Close()
    End Sub
#End Region

#Region "Charts"

    ''' <summary>
    ''' Update the graphs and tables
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub refreshCharts()
        'chtHeatFlow is linked to a datatable which must be rebuilt before displaying on the chart
        refreshLocalData()
        'SO the following is called to build the datatable
        regenerateTheEnergyObject()

        ' The heat flow chart is redrawn only after the datatable behind it has been regenerated.
        chtThermalBalance.RefreshData(True)

        'Updates the pie chart
        ChtPie1.SetData(GetPieData)

    End Sub

    ''' <summary>
    ''' Adds or replaces the energy object in localcmdata
    ''' </summary>
    ''' <remarks>
    ''' Legacy function: not really required now
    ''' Kept here to avoid refeseing all the places it is called from;
    ''' frequently it is appropriate to
    ''' </remarks>
    Private Sub regenerateTheEnergyObject()
        'Update the datatable used by the chart
        Dim bm As New CarbonMixerDataEngine.BuildingManager(localCmData.dsCarbonMixer)
        ' A new BuildingManager is built over the local dataset on each call and regenerates the
        ' energy object for CurrentBuilding.
        bm.GenerateEnergyObject(CurrentBuilding, True, True)
    End Sub

#End Region

#Region "Update UI"
    ''' <summary>
    ''' Check that the controls are not being updated
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub updateIfNotLocked()

        Dim ToolTipText As String = ""
        ' The details-button tooltips always follow the currently picked product names, even while
        ' the controls are locked.
        ToolTip1.SetToolTip(GlazingDialogButton, GlazingPicker.NameOfProduct & " details...")
        ToolTip1.SetToolTip(PrimaryLightingDialogButton, PrimaryLightingPicker.NameOfProduct & " details...")
        ToolTip1.SetToolTip(SecondaryLightingDialogButton, SecondaryLightingPicker.NameOfProduct & " details...")
        ToolTip1.SetToolTip(RoofInsulationDialogButton, RoofInsulationPicker.NameOfProduct & " details...")
        ToolTip1.SetToolTip(WallsInsulationDialogButton, WallsInsulationPicker.NameOfProduct & " details...")
        ToolTip1.SetToolTip(GroundFloorInsulationDialogButton, GroundFloorInsulationPicker.NameOfProduct & " details...")

        ' The recalculation runs before the charts because refreshCharts rebuilds its data from
        ' CurrentBuilding.
        If lockedForUpdates = False Then
            calculateSAP()
            refreshCharts()
        End If
    End Sub

    ''' <summary>
    ''' Sets a factory-insulated cylinder with 100 insulation thickness. updateOptionsTab maps the
    ''' system back to a button through HotWaterSystem and IsWellInsulatedSystem.
    ''' </summary>
    Private Sub setHotWaterInsulationStandardGood()
        ''This should only get called if the radio button is selected
        SAP.WaterHeating.CylinderInsulationType = CylinderInsulationType.factoryInsulation 'From DHW Cylinders table
        SAP.WaterHeating.CylinderInsulationThickness = 100
        SAP.WaterHeating.HotWaterSystem = HotWaterSystem.CentralHeatingCylinder
    End Sub
    ''' <summary>
    ''' Sets a jacketed cylinder with 30 insulation thickness, still on the central heating cylinder
    ''' system.
    ''' </summary>
    Private Sub setHotWaterInsulationStandardPoor()
        SAP.WaterHeating.CylinderInsulationType = CylinderInsulationType.JacketLess80mm
        SAP.WaterHeating.CylinderInsulationThickness = 30
        SAP.WaterHeating.HotWaterSystem = HotWaterSystem.CentralHeatingCylinder
    End Sub

    ''' <summary>
    ''' A combi boiler has no cylinder, so the insulation type is not applicable and the thickness
    ''' is 0.
    ''' </summary>
    Private Sub setHotWaterCombiBoiler()
        SAP.WaterHeating.CylinderInsulationType = CylinderInsulationType.NotApplicable
        SAP.WaterHeating.CylinderInsulationThickness = 0
        SAP.WaterHeating.HotWaterSystem = HotWaterSystem.CombiBoiler
    End Sub

#End Region

#Region "tooltips"

    ''' <summary>
    ''' FilterIndex is 1-based, so the first entry of DIALOG_FILTER is preselected.
    ''' </summary>
    Private Sub configureDialog(ByVal dialog As FileDialog)
        dialog.Filter = DIALOG_FILTER
        dialog.FilterIndex = 1
    End Sub


    ''' <summary>
    ''' Set up the tooltips
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub initialiseTooltips()
        ' Tooltips stay up for 5000 ms and appear after 250 ms. ShowAlways displays them even when
        ' the form is not active.
        toolTip.AutoPopDelay = 5000
        toolTip.InitialDelay = 250
        toolTip.ReshowDelay = 250
        toolTip.ShowAlways = True


        ' Each tab's tooltips are set by its own helper. The slider controls set theirs through
        ' initialiseTooltip.
        initialiseBuildingTypeTabTooltips()
        initialiseGlazingTabTooltips()
        initialiseFabricTabTooltips()
        initialiseElectricalTabTooltips()
        initialiseHotWaterTabTooltips()
        initialiseSapWorksheetTooltips()


    End Sub

    Private Sub initialiseBuildingTypeTabTooltips()
        toolTip.SetToolTip(BuildingTypeLabel, _
                           "Select the type of building from the list, or select the exposed faces of the building manually")
        toolTip.SetToolTip(BuildingTypeDropdown, _
                           "Select the type of building from the list, or select the exposed faces of the building manually")
        toolTip.SetToolTip(NorthWallCheckBox, "Check if the north wall is exposed")
        toolTip.SetToolTip(EastWallCheckBox, "Check if the east wall is exposed")
        toolTip.SetToolTip(SouthWallCheckBox, "Check if the south wall is exposed")
        toolTip.SetToolTip(WestWallCheckBox, "Check if the west wall is exposed")
        toolTip.SetToolTip(GroundFloorCheckBox, "Check if the ground floor is exposed")
        toolTip.SetToolTip(RoofCheckBox, "Check if the roof is exposed")
    End Sub

    Private Sub initialiseGlazingTabTooltips()
        toolTip.SetToolTip(WindowsTypeLabel, _
                           "Select the type of windows in the building, or manually set the U-Value")
        ' Each glazing slider carries its own tooltip for the share of that wall which is glazed.
        NorthGrSlider.initialiseTooltip("Set the percentage of the north facing wall which is glazed")
        EastGrSlider.initialiseTooltip("Set the percentage of the east facing wall which is glazed")
        SouthGrSlider.initialiseTooltip("Set the percentage of the south facing wall which is glazed")
        WestGrSlider.initialiseTooltip("Set the percentage of the west facing wall which is glazed")

    End Sub


    Private Sub initialiseFabricTabTooltips()
        ' The U-value sliders describe 0.1 as excellent and 3.0 as very poor.
        WallsUvalueSlider.initialiseTooltip("Walls U-value: typically from 0.1 (excellent) to 3.0 (very poor)")
        RoofUvalueSlider.initialiseTooltip("Roof U-value: typically from 0.1 (excellent) to 3.0 (very poor)")
        FloorUvalueSlider.initialiseTooltip("Ground floor U-value: typically from 0.1 (excellent) to 3.0 (very poor)")
        toolTip.SetToolTip(RadioButtonThermalBridgingExcellent, _
                           "Select if all detailing conforms with Accredited Construction Details")
        toolTip.SetToolTip(RadioButtonThermalBridgingStandard, _
                           "Select if detailing does not conform with Accredited Construction Details or is unknown")
        AirChangesSlider.initialiseTooltip("Set the total number of air changes per hour as determined by 50pa pressure test")
    End Sub

    Private Sub initialiseElectricalTabTooltips()
        ' The two load options correspond to the IncludeApplianceLoads flag read in
        ' readInputsFromOptionsTab.
        toolTip.SetToolTip(RadioButtonAllLoads, _
                           "Select if you want to include all electrical loads, including appliances (required for Code Level 6)")
        toolTip.SetToolTip(RadioButtonLightingPumpsFansOnly, _
                           "Select if you want to include electrical loads from pumps and fans only (appropriate for Code Levels 1-5)")
    End Sub

    Private Sub initialiseHotWaterTabTooltips()
        ' Only the two cylinder options get tooltips here. The combi button gets none.
        toolTip.SetToolTip(RadioButtonPoorlyInsulated, _
                           "Poorly insulated hot water system: loose jacket less than 80mm thick")
        toolTip.SetToolTip(RadioButtonWellInsulated, _
                           "Well insulated hot water system: factory fitted insulation over 80mm thick")
    End Sub

#End Region

End Class
