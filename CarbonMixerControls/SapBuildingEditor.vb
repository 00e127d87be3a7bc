' A form editor for a building's SAP data. It loads the building's SAP row and object-info row by
' energy-object name, then shows their yearly demands. It spreads those demands into monthly
' profiles using a fixed table of monthly fractions and summarises the resulting totals in a pie
' chart. Every edit handler writes the changed value back to the data rows and then calls
' populateControls. That call rebuilds the derived appliance and cooking figures, the profiles and
' the chart from the rows, so the rows are the single source the display is drawn from.
Option Strict On
Imports CarbonMixerDataEngine.dsCarbonMixerdb
Imports CarbonMixerDataEngine.ObjectData

Public Class SapBuildingEditor
    Inherits EnergyObjectEditor
    ''' <summary>
    ''' Holds the SAP figures (demands, gains, losses, flags). It is set in initialise and is read
    ''' or written by every calculation and handler, so none of them may run before initialise.
    ''' </summary>
    Private row As tblSAPBuildingRow
    ''' <summary>
    ''' Supplies TreatedArea, which the per-area profiles, the occupancy formula and the floor-area
    ''' control all depend on.
    ''' </summary>
    Private objectInfo As tblObjectInfoBuildingRow
    ''' <summary>
    ''' Twelve rows, one per monthIndex 0..11, and five columns: 0 heating, 1 cooling, 2 appliances
    ''' and cooking, 3 pumps and fans, 4 lighting. Each column sums to 1.00, so a yearly figure
    ''' spread over the twelve rows is preserved in full. For example, heating gives
    ''' 0.24+0.21+0.16+0.07+0.12+0.2 = 1.00.
    ''' </summary>
    Private VariationTable As Double(,) = New Double(11, 4) {{0.24, 0, 0.09, 0.16, 0.12}, _
                    {0.21, 0, 0.1, 0.15, 0.11}, _
                    {0.16, 0, 0.09, 0.13, 0.09}, _
                    {0.07, 0, 0.09, 0.08, 0.07}, _
                    {0, 0, 0.08, 0.04, 0.05}, _
                    {0, 0.18, 0.08, 0.04, 0.04}, _
                    {0, 0.34, 0.07, 0.04, 0.05}, _
                    {0, 0.33, 0.07, 0.04, 0.06}, _
                    {0, 0.15, 0.07, 0.04, 0.08}, _
                    {0, 0, 0.08, 0.04, 0.1}, _
                    {0.12, 0, 0.08, 0.1, 0.12}, _
                    {0.2, 0, 0.1, 0.14, 0.11}}

    Public Sub New()
        MyBase.New("10-Building", "SAP Import")


        InitializeComponent()


        initStandardControls(DbEdBanner, DbEdCostsGroup1, DbEdReferenceGroup1, C1Sizer1)
        PieChart.Initialise()
        PieChart.setTitle("")
    End Sub

    Private Sub InitMainSpaceHeatingCombo()
        ' Cleared first so that repeated initialise calls do not duplicate entries.
        MainSpaceHeatingCombo.Items.Clear()
        Dim fuel As tblFuelTypesRow

        For Each fuel In cmData.dsCarbonMixer.tblFuelTypes.Rows
            Select Case (fuel.Fuel)

                ' This empty branch leaves these four fuel names out of the heating choices. Every
                ' other fuel row is listed.
                Case "Unfuelled", "Gen bonus", "Demand", "ElecExport"
                Case Else
                    MainSpaceHeatingCombo.Items.Add(fuel.Fuel)
            End Select
        Next fuel
    End Sub

    Protected Overrides Sub initialise()
        ' The combo must be filled before populateControls so that MainSpaceHeatingFuel can be
        ' selected among its items.
        InitMainSpaceHeatingCombo()

        ' Typed-dataset Find methods return Nothing when no row matches, so both rows must already
        ' exist for this energyObjectName, or populateControls fails.
        objectInfo = _localCmData.dsCarbonMixer.tblObjectInfoBuilding.FindByEnergyObjectName(energyObjectName)
        row = _localCmData.dsCarbonMixer.tblSAPBuilding.FindByEnergyObjectName(energyObjectName)
        populateControls()

        'Hardcoded tab select
        c1DockingTab1.SelectedIndex = 0
    End Sub


    Private Sub populateControls()
        populate(FloorAreaUpDown, objectInfo.TreatedArea)
        populate(HeatingUpDown, row.HeatingDemandKwh)
        populate(CoolingUpDown, row.CoolingDemandKwh)
        populate(HotWaterUpDown, row.HotWaterDemandKwh)
        populate(PumpsAndFansUpDown, row.PumpsAndFansDemandKwh)
        populate(LightingUpDown, row.LightingDemandKwh)
        populate(IncludeAppliancesCheckBox, row.IsIncludeAppliances)
        populate(ElectricalAppliancesTextBox, ElectricalApplicancesDemand())
        populate(CookingTextBox, CookingDemand())

        populate(HeatLossParameterUpDown, row.HeatLossParameter)
        populate(TERUpDown, row.TER)
        populate(GasAvailableCheckBox, row.IsGasAvailable)
        ' The fuel choice is shown only when gas is not available.
        MainSpaceHeatingCombo.Visible = Not row.IsGasAvailable
        MainSpaceHeatingLabel.Visible = Not row.IsGasAvailable
        populate(MainSpaceHeatingCombo, row.MainSpaceHeatingFuel)

        ' PopulateProfile must run before GetPieData, because the pie totals are read back from
        ' the profiles written here.
        PopulateProfile()
        PieChart.SetData(GetPieData())

        'Hardcoded default = SAP 2006
        If (row.IsSapYearNull) Then row.SapYear = "2006"

        ' Any stored year other than "2006" selects the 2010 radio. The radio handler then writes
        ' "2010" back to the row.
        If (row.SapYear = "2006") Then
            If Not SAP2006Radio.Checked Then SAP2006Radio.Checked = True
        Else
            If Not SAP2010Radio.Checked Then SAP2010Radio.Checked = True
        End If


    End Sub


    Private Function CookingDemand() As Double
        If row.IsIncludeAppliances Then
            ' Worked example: at 100 m² there are about 2.74 occupants, so CookingEmissions is
            ' 119+24×2.74 ≈ 184.8, which gives about 357 here.
            Return CookingEmissions() / 0.517
        Else
            Return 0
        End If
    End Function

    Private Function ElectricalApplicancesDemand() As Double
        If row.IsIncludeAppliances Then

            ' Same 100 m² example: 207.8×(100×2.74)^0.4714 ≈ 207.8×14.1 ≈ 2930. Unchecking
            ' appliances zeroes this figure and the cooking figure, which also removes them from
            ' the electrical profile.
            Return 207.8 * (objectInfo.TreatedArea * NumberOfOccupants()) ^ 0.4714
        Else
            Return 0
        End If
    End Function

    Private Sub PopulateProfile()
        Dim i As Integer
        For i = 0 To 11
            ' These Demands-group values are per unit of floor area. Heating is spread by column
            ' 0, while the gains and losses are split evenly as one twelfth per month. The loss
            ' and cooling values are entered negated.
            SetProfileValue(Common.EnergyType.HeatDemand, Common.EnergyGroup.Demands, i, row.HeatingDemandKwh * variationTable(i, 0) / objectInfo.TreatedArea)
            SetProfileValue(Common.EnergyType.CoolingDemand, Common.EnergyGroup.Demands, i, -row.CoolingDemandKwh * variationTable(i, 1) / objectInfo.TreatedArea)
            SetProfileValue(Common.EnergyType.InternalGains, Common.EnergyGroup.Demands, i, row.InternalGainsW / 12 / objectInfo.TreatedArea)
            SetProfileValue(Common.EnergyType.SolarGains, Common.EnergyGroup.Demands, i, row.SolarGainsW / 12 / objectInfo.TreatedArea)
            SetProfileValue(Common.EnergyType.VentilationLoss, Common.EnergyGroup.Demands, i, -row.VentilationWK / 12 / objectInfo.TreatedArea)
            SetProfileValue(Common.EnergyType.FabricHeatLoss, Common.EnergyGroup.Demands, i, -row.FabricLossWK / 12 / objectInfo.TreatedArea)
            ' FabricLossWK feeds both the heat-loss profile and the cool-loss profile.
            SetProfileValue(Common.EnergyType.FabricCoolLoss, Common.EnergyGroup.Demands, i, -row.FabricLossWK / 12 / objectInfo.TreatedArea)


            SetDemand(Common.EnergyType.Heating, i, row.HeatingDemandKwh, 0)
            SetDemand(Common.EnergyType.Cooling, i, row.CoolingDemandKwh, 1)
            SetDemand(Common.EnergyType.HotWater, i, row.HotWaterDemandKwh, 2)

            Dim ElectricalDemand As Double = 0.0


            'electrical appliances
            'Cooking
            'pumps and fans
            'lighting

            ElectricalDemand -= row.PumpsAndFansDemandKwh * VariationTable(i, 3)
            ElectricalDemand -= row.LightingDemandKwh * VariationTable(i, 4)
            ' Appliances and cooking share column 2. Pumps and fans use column 3 and lighting uses
            ' column 4, so all four sum into the single ElecAppl profile.
            ElectricalDemand -= ElectricalApplicancesDemand() * VariationTable(i, 2)
            ElectricalDemand -= CookingDemand() * VariationTable(i, 2)

            ' Demands are stored negative and in thousands of kWh, the same convention SetDemand
            ' uses.
            SetProfileValue(Common.EnergyType.ElecAppl, Common.EnergyGroup.Demand, i, ElectricalDemand / 1000)

        Next i
    End Sub

    ''' <summary>
    ''' The function computes the month's share of a yearly kWh figure, converts it to thousands and
    ''' forces it to be non-positive. Example: 12000 kWh heating in month 0 gives 12000×0.24 = 2880,
    ''' which becomes -2.88.
    ''' </summary>
    Private Function SetDemand(ByVal energyType As Common.EnergyType, ByVal monthIndex As Integer, ByVal yearlyDemand As Double, ByVal variationIndex As Integer) As Double
        Dim demandKwh As Double = yearlyDemand * VariationTable(monthIndex, variationIndex)
        Dim demand As Double = demandKwh / 1000
        If demand > 0 Then demand = -demand

        SetProfileValue(energyType, Common.EnergyGroup.Demand, monthIndex, demand)

    End Function

    Public Function GetPieData() As chtPie.PieData
        Dim PieData As New chtPie.PieData

        Dim heatingDemand As Double
        Dim hotWaterDemand As Double
        Dim electricalAppliancesDemand As Double
        Dim coolingDemand As Double


        ' Each total reverses the storage convention, so the pie shows positive kWh summed over
        ' all twelve months.
        heatingDemand = GetTotalDemandInKwh(Common.EnergyType.Heating)
        hotWaterDemand = GetTotalDemandInKwh(Common.EnergyType.HotWater)


        ' This slice covers everything accumulated into ElecAppl in PopulateProfile: pumps and
        ' fans, lighting, appliances and cooking.
        electricalAppliancesDemand = GetTotalDemandInKwh(Common.EnergyType.ElecAppl)
        coolingDemand = GetTotalDemandInKwh(Common.EnergyType.Cooling)

        ' When every total is zero, the divisor is taken as 1, so each percentage below shows 0.
        Dim totalDemand As Double = heatingDemand + hotWaterDemand + electricalAppliancesDemand + coolingDemand
        If totalDemand = 0 Then totalDemand = 1

        Dim heatingColour As Color = Color.Red
        Dim hotWaterColour As Color = Color.Purple
        Dim electricalApplColour As Color = Color.Yellow
        Dim coolingColour As Color = Color.Blue


        Dim str As String = Math.Round(heatingDemand) & " kWh"
        ' Each slice carries a rounded kWh label and a legend text with its percentage of the
        ' four-way total. For example, 6000 heating out of 10000 shows "Heating (6000 kWh; 60%)".
        PieData.Add(str, heatingDemand, heatingColour, "Heating", "Heating (" & str & "; " & Math.Round(100.0 * heatingDemand / totalDemand) & "%)")

        str = Math.Round(hotWaterDemand) & " kWh"
        PieData.Add(str, hotWaterDemand, hotWaterColour, "Hot Water", "Hot Water (" & str & "; " & Math.Round(100.0 * hotWaterDemand / totalDemand) & "%)")

        str = Math.Round(electricalAppliancesDemand) & " kWh"
        PieData.Add(str, electricalAppliancesDemand, electricalApplColour, "Electrical Appliances", "Electrical Appliances (" & str & "; " & Math.Round(100.0 * electricalAppliancesDemand / totalDemand) & "%)")

        str = Math.Round(coolingDemand) & " kWh"
        PieData.Add(str, coolingDemand, coolingColour, "Cooling", "Cooling (" & str & "; " & Math.Round(100.0 * coolingDemand / totalDemand) & "%)")

        Return PieData
    End Function

    Private Function GetTotalDemandInKwh(ByVal enType As Common.EnergyType) As Double
        Try
            ' Negating and multiplying by 1000 undoes the demand convention and gives positive
            ' kWh. A failed lookup counts as 0.
            Return -GetProfile(enType, Common.EnergyGroup.Demand).Total * 1000
        Catch e As Exception

            Return 0
        End Try
    End Function

    Private Function NumberOfOccupants() As Double
        Dim area As Double = objectInfo.TreatedArea
        ' At 13.9 m² the formula below also yields exactly 1, so the two branches meet without a
        ' jump. Above 13.9 m² the occupancy grows with area. For example, 100 m² gives
        ' 1+1.76×(1−e^(−0.000349×86.1²))+0.0013×86.1 ≈ 2.74.
        If area <= 13.9 Then
            Return 1
        Else
            Return 1 + 1.76 * (1 - Math.Exp(-0.000349 * (area - 13.9) ^ 2)) + 0.0013 * (area - 13.9)
        End If
    End Function

    Private Function CookingEmissions() As Double
        Return 119 + 24 * NumberOfOccupants()
    End Function


    Private Sub FloorAreaChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FloorAreaUpDown.ValueChanged
        ' The floor area is kept in both rows so that TreatedArea and TFA stay equal.
        objectInfo.TreatedArea = CType(FloorAreaUpDown.Value, Double)
        row.TFA = CType(FloorAreaUpDown.Value, Double)
        populateControls()
    End Sub
    Private Sub HeatingChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HeatingUpDown.ValueChanged
        ' Like every handler below, this writes the control's value to the row and then rebuilds
        ' the whole display so that derived values follow.
        row.HeatingDemandKwh = CType(HeatingUpDown.Value, Double)
        populateControls()
    End Sub
    Private Sub CoolingChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoolingUpDown.ValueChanged
        row.CoolingDemandKwh = CType(CoolingUpDown.Value, Double)
        populateControls()
    End Sub
    Private Sub HotWaterChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HotWaterUpDown.ValueChanged
        row.HotWaterDemandKwh = CType(HotWaterUpDown.Value, Double)
        populateControls()
    End Sub
    Private Sub PumpsAndFansChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PumpsAndFansUpDown.ValueChanged
        row.PumpsAndFansDemandKwh = CType(PumpsAndFansUpDown.Value, Double)
        populateControls()
    End Sub
    Private Sub LightingChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LightingUpDown.ValueChanged
        row.LightingDemandKwh = CType(LightingUpDown.Value, Double)
        populateControls()
    End Sub
    Private Sub IncludeAppliancesCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IncludeAppliancesCheckBox.CheckedChanged
        row.IsIncludeAppliances = IncludeAppliancesCheckBox.Checked
        populateControls()
    End Sub
    Private Sub HeatLossParameterUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HeatLossParameterUpDown.ValueChanged
        row.HeatLossParameter = CType(HeatLossParameterUpDown.Value, Double)
        populateControls()
    End Sub
    Private Sub TERUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TERUpDown.ValueChanged
        row.TER = CType(TERUpDown.Value, Double)
        populateControls()
    End Sub
    Private Sub GasAvailableCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GasAvailableCheckBox.CheckedChanged
        row.IsGasAvailable = GasAvailableCheckBox.Checked
        populateControls()
    End Sub
    Private Sub MainSpaceHeatingCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainSpaceHeatingCombo.SelectedIndexChanged

        ' TypeOf on Nothing is False, so clearing the selection leaves the stored fuel unchanged.
        If TypeOf (MainSpaceHeatingCombo.SelectedItem) Is String Then
            row.MainSpaceHeatingFuel = CStr(MainSpaceHeatingCombo.SelectedItem)
            populateControls()
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both radios. A switch raises it twice, once for each radio, and both
    ''' calls read SAP2006Radio, so the stored year ends up consistent.
    ''' </summary>
    Private Sub SAP2006Radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SAP2006Radio.CheckedChanged, SAP2010Radio.CheckedChanged
        If (SAP2006Radio.Checked) Then
            row.SapYear = "2006"
        Else
            row.SapYear = "2010"
        End If
    End Sub

    Protected Overrides Sub RenameExistingObjects(ByVal newName As String, ByVal enObj As CarbonMixerDataEngine.EnergyObject)
        ' The base class renames the shared objects first. The SAP row's key is then updated so
        ' that later lookups by the new name find it.
        MyBase.renameExistingObjects(newName, enObj)
        row.EnergyObjectName = newName
    End Sub



End Class
