''' <summary>
''' Builds a new building as a variant of a chosen template building and adds it to the project's
''' data. Picking a template loads `templateEnergyObject` and copies its treated area into the
''' floor-area box. On OK, `SaveToMainCMData` copies the template into a working engine and renames
''' it, which gives `newEnergyObject`. `FixProfile` then rewrites its monthly profiles from the
''' template's, scaled by the floor-area ratio and the four percentage sliders, and the result is
''' imported into `_cmData`. A separate lighting panel compares assumed and replacement lighting
''' (W/m2, W/m2/100 lux, kWh a year); `updateLightingOutput` recomputes it whenever any of its
''' inputs change.
''' </summary>
Public Class VariationBuildingDialog
    Private _cmData As CarbonMixerDataEngine.clsCmData
    Private ProjectFile As CarbonMixerDataEngine.ProjectFile
    Private templateEnergyObject As CarbonMixerDataEngine.EnergyObject
    Private newEnergyObject As CarbonMixerDataEngine.EnergyObject

    ''' <summary>
    ''' Must run before the dialog is shown, since every handler reads `_cmData` and the pickers it
    ''' filters. Each dialog button's Tag holds its picker, so one click handler can serve all four
    ''' buttons. Replacement secondary is the last picker given a product name;
    ''' `updateLightingOutput` checks that name to skip events raised while setup is still under
    ''' way.
    ''' </summary>
    Public Sub Initialise(ByVal projectFile As CarbonMixerDataEngine.ProjectFile)
        Me.ProjectFile = projectFile
        _cmData = projectFile.CmData
        TemplateBuildingPicker.Filter(CarbonMixerDataEngine.EnergyObjectType.Building, _cmData)
        ' The four sliders run from 0 to 200 and start at 100. `FixProfile` divides the value by
        ' 100, so an untouched slider scales that demand by the floor-area ratio alone.
        HeatingSlider.initialise(0, 200, 100, "Heating", "%", 1, 1)
        CoolingSlider.initialise(0, 200, 100, "Cooling", "%", 1, 1)
        HotWaterSlider.initialise(0, 200, 100, "HotWater", "%", 1, 1)
        ElectricSlider.initialise(0, 200, 100, "Electric", "%", 1, 1)

        Me.AssumedPrimaryLightingDialogButton.Tag = Me.AssumedPrimaryLightingPicker
        AssumedPrimaryLightingPicker.Filter(SearchAndFilterControl.ProductType.Lighting, _cmData)
        AssumedPrimaryLightingPicker.NameOfProduct = "Tungsten"
        AssumedSecondaryLightingPicker.Filter(SearchAndFilterControl.ProductType.Lighting, _cmData)
        AssumedSecondaryLightingPicker.NameOfProduct = "Tungsten"
        Me.AssumedSecondaryLightingDialogButton.Tag = Me.AssumedSecondaryLightingPicker

        ReplacementPrimaryLightingPicker.Filter(SearchAndFilterControl.ProductType.Lighting, _cmData)
        ReplacementPrimaryLightingPicker.NameOfProduct = "Tungsten"
        Me.ReplacementPrimaryLightingDialogButton.Tag = Me.ReplacementPrimaryLightingPicker
        ReplacementSecondaryLightingPicker.Filter(SearchAndFilterControl.ProductType.Lighting, _cmData)
        ReplacementSecondaryLightingPicker.NameOfProduct = "Tungsten"
        Me.ReplacementSecondaryLightingDialogButton.Tag = Me.ReplacementSecondaryLightingPicker


        ' Lux and hours start at the SAP2005 averages for both scenarios. Hours per day are capped
        ' at 24.
        AssumedLuxLevelBox.Initialise("Average Lux Level", SAP2005.Sap2005.AvgLuxLevel, "lux")
        AssumedAvgHoursBox.Initialise("Average hours per day lighting switched on", SAP2005.Sap2005.AvgHoursPerDayLightsOn, "hrs")
        AssumedAvgHoursBox.MaxValue = 24
        ReplacementLuxLevelBox.Initialise("Average Lux Level", SAP2005.Sap2005.AvgLuxLevel, "lux")
        ReplacementAvgHoursBox.Initialise("Average hours per day lighting switched on", SAP2005.Sap2005.AvgHoursPerDayLightsOn, "hrs")
        ReplacementAvgHoursBox.MaxValue = 24
        ' The energy, W/m2 and W/m2/100 lux boxes are read-only outputs that
        ' `updateLightingOutput` fills.
        ReplacementEflBox.Initialise("Energy for lighting", 0, "kWh")
        ReplacementEflBox.IsReadOnly = True
        AssumedWm2Box.Initialise("Lighting power (circuit watts)", 0, "W/m2")
        AssumedWm2Box.IsReadOnly = True
        ReplacementWm2Box.Initialise("Lighting power (circuit watts)", 0, "W/m2")
        ReplacementWm2Box.IsReadOnly = True
        AssumedWm2100luxBox.Initialise("", 0, "W/m2/100 lux")
        AssumedWm2100luxBox.IsReadOnly = True
        ReplacementWm2100luxBox.Initialise("", 0, "W/m2/100 lux")
        ReplacementWm2100luxBox.IsReadOnly = True


        LightingDockingTab.SelectedTab = DemandChangesTab

    End Sub

    ''' <summary>
    ''' The raw text, not trimmed. It is the key used to look up and rename the new object in both
    ''' the working engine and `_cmData`.
    ''' </summary>
    Public ReadOnly Property NewBuildingName() As String
        Get
            Return Me.BuildingNameTextBox.Text
        End Get
    End Property

    Private Sub SourceBuildingPicker_ProductChanged(ByVal productName As String) Handles TemplateBuildingPicker.ProductChanged
        ' Sets the template that `SaveToMainCMData`, `MungeProfile` and `FloorAreaRatio` all read.
        ' Those need a template chosen first.
        templateEnergyObject = CarbonMixerDataEngine.EnergyObject.fromDataRow(_cmData.dsCarbonMixer.tblEnergyObjects.FindByEnergyObjectName(productName))
        Dim info = CType(templateEnergyObject.ObjectInfo, CarbonMixerDataEngine.EnergyObjectInfoBuilding)
        ' Starting the floor area at the template's treated area makes `FloorAreaRatio` 1 until
        ' the user changes it.
        FloorAreaUpDown.Value = info.TreatedArea
    End Sub

    Private Sub SaveToMainCMData()
        ' An empty name stops the save here. `OK_Button_Click` tests the same condition to keep
        ' the dialog open.
        If String.IsNullOrEmpty(Me.BuildingNameTextBox.Text) Then
            MessageBox.Show("Please choose a name for the new building")
        Else

            ' All edits happen on the working engine; the variant reaches `_cmData` only through
            ' `importEnergyObject` below.
            Dim tempEngine = CmDataUtils.makeLocalCmData(_cmData, templateEnergyObject, 1)
            ' Renaming first is what lets the new object be found under `NewBuildingName`, both
            ' here and after import.
            CmDataUtils.renameEnergyObject(tempEngine, Me.templateEnergyObject.EnergyObjectName, Me.NewBuildingName)
            Me.newEnergyObject = CarbonMixerDataEngine.EnergyObject.fromDataRow(tempEngine.dsCarbonMixer.tblEnergyObjects.FindByEnergyObjectName(Me.NewBuildingName))
            Me.newEnergyObject.EnergyObjectDescription = Me.templateEnergyObject.EnergyObjectName & " - Variant"
            Dim newObjectInfo = CType(Me.newEnergyObject.ObjectInfo, CarbonMixerDataEngine.EnergyObjectInfoBuilding)
            newObjectInfo.TreatedArea = Me.FloorAreaUpDown.Value
            ' `FixProfile` needs both `templateEnergyObject` and `newEnergyObject` set, and must
            ' run before the import so the import carries the scaled profiles.
            FixProfile()
            Dim zeroSourceProfile = tempEngine.dsCarbonMixer.tblProfiles.Rows(0)
            CmDataUtils.importEnergyObject(tempEngine, _cmData, NewBuildingName, False)
            ' The copy came from a template row; clearing the flag marks the imported object as an
            ' ordinary building.
            _cmData.dsCarbonMixer.tblEnergyObjects.FindByEnergyObjectName(NewBuildingName).IsTemplate = False
            ' Tells the project file that this object changed once it exists in `_cmData`.
            ProjectFile.energyObjectModified(Me.NewBuildingName)
        End If
    End Sub


    ''' <summary>
    ''' Each demand profile is rebuilt from the template's profile rather than from its current
    ''' value, so repeated runs do not compound. For example, a template treated area of 100, a new
    ''' area of 150 and a slider at 80 give 1.5 × 0.8 = 1.2, so a template January of 1000 becomes
    ''' 1200.
    ''' </summary>
    Private Sub FixProfile()
        Dim extLitProfile As CarbonMixerDataEngine.Profile
        For Each extLitProfile In Me.newEnergyObject.Profiles()
            ' External-group profiles other than heating and cooling are set to zero by a factor
            ' of 0. Every other group, and external heating or cooling, is left as copied.
            If (extLitProfile.EnergyGroup() <> Common.EnergyGroup.External) Or (extLitProfile.EnergyType = Common.EnergyType.Cooling) Or (extLitProfile.EnergyType = Common.EnergyType.Heating) Then
                'ignore
            Else
                MungeProfile(extLitProfile.EnergyType, extLitProfile.EnergyGroup, 0)
            End If

        Next

        Dim electricFactor = FloorAreaRatio() * ((ElectricSlider.Value / 100))
        MungeProfile(Common.EnergyType.ElecAppl, Common.EnergyGroup.Demand, electricFactor)
        Dim hotWaterFactor = FloorAreaRatio() * ((HotWaterSlider.Value / 100))
        MungeProfile(Common.EnergyType.HotWater, Common.EnergyGroup.Demand, hotWaterFactor)
        Dim heatingFactor = FloorAreaRatio() * ((HeatingSlider.Value / 100))
        MungeProfile(Common.EnergyType.Heating, Common.EnergyGroup.Demand, heatingFactor)
        ' Heating demand and heating load share one factor, so their sum below scales by the same
        ' amount. Cooling is handled the same way.
        MungeProfile(Common.EnergyType.HeatingLoad, Common.EnergyGroup.InternalLoads, heatingFactor)
        Dim coolingFactor = FloorAreaRatio() * ((CoolingSlider.Value / 100))
        MungeProfile(Common.EnergyType.Cooling, Common.EnergyGroup.Demand, coolingFactor)
        MungeProfile(Common.EnergyType.CoolingLoad, Common.EnergyGroup.InternalLoads, coolingFactor)

        ' The Heating-group heating and cooling profiles are rebuilt as Demand plus
        ' InternalLoads. This keeps them consistent with the two parts scaled above.
        SumProfiles(Me.GetProfile(Me.newEnergyObject, Common.EnergyType.Heating, Common.EnergyGroup.Demand), Me.GetProfile(Me.newEnergyObject, Common.EnergyType.HeatingLoad, Common.EnergyGroup.InternalLoads), Me.GetProfile(Me.newEnergyObject, Common.EnergyType.Heating, Common.EnergyGroup.Heating))
        ' This must follow the scaling; summed earlier, the Heating-group totals would come from
        ' the unscaled copies.
        SumProfiles(Me.GetProfile(Me.newEnergyObject, Common.EnergyType.Cooling, Common.EnergyGroup.Demand), Me.GetProfile(Me.newEnergyObject, Common.EnergyType.CoolingLoad, Common.EnergyGroup.InternalLoads), Me.GetProfile(Me.newEnergyObject, Common.EnergyType.Cooling, Common.EnergyGroup.Heating))
    End Sub

    ''' <summary>
    ''' Month by month, `dest` = `source1` + `source2`, overwriting whatever `dest` held. For
    ''' example, a January demand of 300 and a load of 50 give 350.
    ''' </summary>
    Private Sub SumProfiles(ByVal source1 As CarbonMixerDataEngine.Profile, ByVal source2 As CarbonMixerDataEngine.Profile, ByVal dest As CarbonMixerDataEngine.Profile)
        dest.Jan = source1.Jan + source2.Jan
        dest.Feb = source1.Feb + source2.Feb
        dest.Mar = source1.Mar + source2.Mar
        dest.Apr = source1.Apr + source2.Apr
        dest.May = source1.May + source2.May
        dest.Jun = source1.Jun + source2.Jun
        dest.Jul = source1.Jul + source2.Jul
        dest.Aug = source1.Aug + source2.Aug
        dest.Sep = source1.Sep + source2.Sep
        dest.Oct = source1.Oct + source2.Oct
        dest.Nov = source1.Nov + source2.Nov
        dest.Dec = source1.Dec + source2.Dec
    End Sub

    ''' <summary>
    ''' Reads from the template and writes to the new object, creating either profile if it is
    ''' missing. A template without this profile therefore yields a new one built from an empty
    ''' source.
    ''' </summary>
    Private Sub MungeProfile(ByVal type As Common.EnergyType, ByVal group As Common.EnergyGroup, ByVal factor As Double)

        Dim sourceProfile = GetProfile(templateEnergyObject, type, group)
        Dim destinationProfile = GetProfile(newEnergyObject, type, group)

        destinationProfile.Jan = sourceProfile.Jan * factor
        destinationProfile.Feb = sourceProfile.Feb * factor
        destinationProfile.Mar = sourceProfile.Mar * factor
        destinationProfile.Apr = sourceProfile.Apr * factor
        destinationProfile.May = sourceProfile.May * factor
        destinationProfile.Jun = sourceProfile.Jun * factor
        destinationProfile.Jul = sourceProfile.Jul * factor
        destinationProfile.Aug = sourceProfile.Aug * factor
        destinationProfile.Sep = sourceProfile.Sep * factor
        destinationProfile.Oct = sourceProfile.Oct * factor
        destinationProfile.Nov = sourceProfile.Nov * factor
        destinationProfile.Dec = sourceProfile.Dec * factor

    End Sub


    ''' <summary>
    ''' Returns the existing profile for this type and group, or one made by `CreateProfile`.
    ''' Callers can then write months without checking first.
    ''' </summary>
    Private Function GetProfile(ByVal energyObject As CarbonMixerDataEngine.EnergyObject, ByVal type As Common.EnergyType, ByVal group As Common.EnergyGroup) As CarbonMixerDataEngine.Profile
        Dim myProfile = energyObject.GetProfile(type, group)
        If myProfile Is Nothing Then
            myProfile = energyObject.CreateProfile(type, group, Nothing)
        End If
        Return myProfile
    End Function

    Private Function FloorAreaRatio() As Double
        ' Reads the treated area from the template's underlying row. The result is the new floor
        ' area divided by the template's.
        Dim objectInfo = CType(templateEnergyObject.ObjectInfo.Row, CarbonMixerDataEngine.dsCarbonMixerdb.tblObjectInfoBuildingRow)
        Return Me.FloorAreaUpDown.Value / objectInfo.TreatedArea
    End Function

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        SaveToMainCMData()
        ' Repeats the empty-name test from `SaveToMainCMData`, so a blank name leaves the dialog
        ' open with no result set.
        If String.IsNullOrEmpty(Me.BuildingNameTextBox.Text) Then Exit Sub
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub BuildingNameTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles BuildingNameTextBox.LostFocus
        Dim name = Me.BuildingNameTextBox.Text
        ' Only warns about a duplicate name. Closing and saving stay possible.
        If _cmData.dsCarbonMixer.tblEnergyObjects.FindByEnergyObjectName(name) IsNot Nothing Then
            MessageBox.Show("This name is already in use. Please choose a unique name")
        End If
    End Sub

    Private Sub ChangeLightingCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChangeLightingCheckBox.CheckedChanged
        ' The lighting tab is usable only while this box is ticked.
        Me.LightingDockingTab.Enabled = Me.ChangeLightingCheckBox.Checked
    End Sub

    ' Start of lighting functions

    Private Sub PrimaryLightingDialogButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReplacementPrimaryLightingDialogButton.Click, _
        ReplacementSecondaryLightingDialogButton.Click, _
            AssumedPrimaryLightingDialogButton.Click, _
            AssumedSecondaryLightingDialogButton.Click

        ' `Initialise` stored the matching picker in the button's Tag, which is how one handler
        ' knows which product to edit.
        Dim button = CType(sender, Button)
        Dim picker = CType(button.Tag, ProductPicker)
        Using dialog As New LightingEditorDialog()
            dialog.Initialise(picker.NameOfProduct, _cmData)
            dialog.ShowDialog()
        End Using
        ' Recomputed after the editor closes, since `GetCmLighting` re-reads lighting rows from
        ' `_cmData` and the edit may have changed their W/m2/100 lux.
        updateLightingOutput()
    End Sub


    Private Sub AssumedLuxLevelBox_ValueChanged() Handles AssumedLuxLevelBox.ValueChanged
        ' Each input handler pushes its value into the matching balance slider and then recomputes
        ' all lighting outputs.
        AssumedLightingBalanceSlider.LuxRequired = AssumedLuxLevelBox.Value
        updateLightingOutput()
    End Sub

    Private Sub ReplacementLuxLevelBox_ValueChanged() Handles ReplacementLuxLevelBox.ValueChanged
        ReplacementLightingBalanceSlider.LuxRequired = ReplacementLuxLevelBox.Value
        updateLightingOutput()
    End Sub

    Private Sub AssumedAvgHoursBox_ValueChanged() Handles AssumedAvgHoursBox.ValueChanged
        AssumedLightingBalanceSlider.HoursPerDay = AssumedAvgHoursBox.Value
        updateLightingOutput()
    End Sub

    Private Sub ReplacementAvgHoursBox_ValueChanged() Handles ReplacementAvgHoursBox.ValueChanged
        ReplacementLightingBalanceSlider.HoursPerDay = ReplacementAvgHoursBox.Value
        updateLightingOutput()
    End Sub


    Private Sub AssumedPrimaryLightingPicker_ProductChanged(ByVal productName As String) Handles AssumedPrimaryLightingPicker.ProductChanged
        ' Each picker handler gives the balance slider the chosen system looked up by name.
        AssumedLightingBalanceSlider.PrimarySystem = GetCmLighting(productName)
        updateLightingOutput()
    End Sub

    Private Sub AssumedSecondaryLightingPicker_ProductChanged(ByVal productName As String) Handles AssumedSecondaryLightingPicker.ProductChanged
        AssumedLightingBalanceSlider.SecondarySystem = GetCmLighting(productName)
        updateLightingOutput()
    End Sub

    Private Sub ReplacementPrimaryLightingPicker_ProductChanged(ByVal productName As String) Handles ReplacementPrimaryLightingPicker.ProductChanged
        ReplacementLightingBalanceSlider.PrimarySystem = GetCmLighting(productName)
        updateLightingOutput()
    End Sub

    Private Sub ReplacementSecondaryLightingPicker_ProductChanged(ByVal productName As String) Handles ReplacementSecondaryLightingPicker.ProductChanged

        ReplacementLightingBalanceSlider.SecondarySystem = GetCmLighting(productName)
        updateLightingOutput()
    End Sub

    Private Sub updateLightingOutput()
        ' Called when a change is made to the lighting

        If ReplacementSecondaryLightingPicker.NameOfProduct Is Nothing Then
            ' picker not yet initialised
            Exit Sub
        End If
        ' The slider's `LeftValue` is passed as the primary system's percentage of floor area.
        AssumedWm2Box.Value = W_m2(GetCmLighting(AssumedPrimaryLightingPicker.NameOfProduct), _
            GetCmLighting(AssumedSecondaryLightingPicker.NameOfProduct), AssumedLuxLevelBox.Value, AssumedLightingBalanceSlider.LeftValue)
        AssumedWm2100luxBox.Value = W_m2_100lux(GetCmLighting(AssumedPrimaryLightingPicker.NameOfProduct), _
            GetCmLighting(AssumedSecondaryLightingPicker.NameOfProduct), AssumedLightingBalanceSlider.LeftValue)
        ReplacementWm2Box.Value = W_m2(GetCmLighting(ReplacementPrimaryLightingPicker.NameOfProduct), _
            GetCmLighting(ReplacementSecondaryLightingPicker.NameOfProduct), ReplacementLuxLevelBox.Value, ReplacementLightingBalanceSlider.LeftValue)
        ReplacementWm2100luxBox.Value = W_m2_100lux(GetCmLighting(ReplacementPrimaryLightingPicker.NameOfProduct), _
            GetCmLighting(ReplacementSecondaryLightingPicker.NameOfProduct), ReplacementLightingBalanceSlider.LeftValue)

        ' Energy is computed from the W/m2 boxes just written above, so those assignments must
        ' come first.
        Dim assumedLightingEnergy = Me.CalculateLightingEnergy(Me.AssumedAvgHoursBox.Value, Me.AssumedWm2Box.Value)
        Dim replacementLightingEnergy = CalculateLightingEnergy(Me.ReplacementAvgHoursBox.Value, Me.ReplacementWm2Box.Value)

        Me.AssumedLightingEnergyTextBox.Text = Format(assumedLightingEnergy, "#0.0")
        Me.ReplacementLightingEnergyTextBox.Text = Format(replacementLightingEnergy, "#0.0")
        ' Positive means the replacement uses more energy than the assumed lighting.
        Me.LightingEnergyChangeTextBox.Text = Format(replacementLightingEnergy - assumedLightingEnergy, "#0.0")
    End Sub

    ''' <summary>
    ''' Gives kWh a year: area × hours a day × 365.25 days × W/m2 ÷ 1000. For example, 100 m2 for 4
    ''' h at 11 W/m2 is 146100 × 11 ÷ 1000 = 1607.1.
    ''' </summary>
    Private Function CalculateLightingEnergy(ByVal averageHoursPerDay As Double, ByVal wm2 As Double) As Double
        Dim area = Convert.ToDouble(Me.FloorAreaUpDown.Value)
        Dim illuminatedHoursPerYear = area * averageHoursPerDay * 365.25 ' 365 + 1 in leapyear
        Return illuminatedHoursPerYear * wm2 / 1000
    End Function

    ''' <summary>
    ''' An area-weighted mean of the two systems' W/m2/100 lux, scaled by lux ÷ 100 and rounded to a
    ''' whole number. For example, primary 3, secondary 5, 300 lux and 60% primary over 100 m2 give
    ''' (9 × 60 + 15 × 40) ÷ 100 = 11.4, which rounds to 11.
    ''' </summary>
    Public Function W_m2(ByVal primary As CarbonMixerDataEngine.CmLighting, ByVal secondary As CarbonMixerDataEngine.CmLighting, ByVal avgLuxLevel As Double, ByVal percentPrimary As Double) As Double
        Dim totalArea = Convert.ToDouble(Me.FloorAreaUpDown.Value)
        Dim primaryWeighted = primary.W_m2_100lux * avgLuxLevel / 100
        Dim secondaryWeighted = secondary.W_m2_100lux * avgLuxLevel / 100
        Dim primaryArea = totalArea * percentPrimary / 100
        primaryWeighted *= primaryArea
        secondaryWeighted *= (totalArea - primaryArea)
        ' The floor area cancels out of the weighting, so the result depends only on the two
        ' systems, the lux level and the split.
        Return Math.Round((primaryWeighted + secondaryWeighted) / totalArea)
    End Function

    ''' <summary>
    ''' The same weighting without the lux scaling, rounded to one decimal place. For example, 3 and
    ''' 5 split 60/40 give 3.8.
    ''' </summary>
    Public Function W_m2_100lux(ByVal primary As CarbonMixerDataEngine.CmLighting, ByVal secondary As CarbonMixerDataEngine.CmLighting, ByVal percentPrimary As Double) As Double
        Dim totalArea = Convert.ToDouble(Me.FloorAreaUpDown.Value)
        Dim primaryWeighted = primary.W_m2_100lux
        Dim secondaryWeighted = secondary.W_m2_100lux
        Dim primaryArea = totalArea * percentPrimary / 100
        primaryWeighted *= primaryArea
        secondaryWeighted *= (totalArea - primaryArea)
        Return Math.Round((primaryWeighted + secondaryWeighted) / totalArea, 1)
    End Function


    Private Function GetCmLighting(ByVal name As String) As CarbonMixerDataEngine.CmLighting
        ' Single quotes in the name are doubled so the filter expression stays valid. The first
        ' match is taken, and a name with no matching row makes indexing the empty result throw.
        Dim selectedRow = _cmData.dsCarbonMixer.tblLighting.Select("Name = '" & Replace(name, "'", "''") & "'")(0)
        ' Re-fetches by ID to get the typed row that `fromDataRow` takes.
        Dim lightingRow = _cmData.dsCarbonMixer.tblLighting.FindByID(selectedRow.Field(Of Integer)("ID"))
        Return CarbonMixerDataEngine.CmLighting.fromDataRow(lightingRow)
    End Function

    ''' <summary>
    ''' Dragging either balance slider changes the primary percentage, so all outputs are
    ''' recomputed.
    ''' </summary>
    Private Sub AssumedLightingBalanceSlider_Slide() Handles ReplacementLightingBalanceSlider.Slide, AssumedLightingBalanceSlider.Slide
        Call updateLightingOutput()
    End Sub


    ' End of lighting functions

End Class
