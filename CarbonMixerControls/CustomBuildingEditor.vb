Imports Common
Imports CarbonMixerDataEngine

Public Class CustomBuildingEditor

    Public Sub New()
        MyBase.New("10-Building", "Custom Building")

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        InitStandardControls(DbEdBanner, DbEdCostsGroup1, DbEdReferenceGroup1, C1Sizer1)
        ' Heating is entered as positive and chilling as negative in the thermal balance table.
        ThermalBalanceTable.ForcePositive(EnergyType.Heating)
        ThermalBalanceTable.ForceNegative(EnergyType.Chilling)
        ThermalBalanceTable.SetEmphasisedTypes(EnergyType.Heating, EnergyType.Chilling)

        ThermalBalanceTable.SetEnergyGroup(EnergyGroup.Heating)
        HumidificationTable.SetEnergyGroup(EnergyGroup.Humidification)
        HumidificationTable.ForcePositive(EnergyType.HumidificationHeat)
        HumidificationTable.ForceNegative(EnergyType.DehumidificationCool)
        HotWaterTable.SetEmphasisedTypes(EnergyType.Demand)
        HotWaterTable.SetEnergyGroup(EnergyGroup.HotWater)
        ElectricTable.SetEmphasisedTypes(EnergyType.Demand)
        ElectricTable.SetEnergyGroup(EnergyGroup.Electricity)
    End Sub

    Protected Overrides Sub initialise()
        InitStandardControls(DbEdBanner, DbEdCostsGroup1, DbEdReferenceGroup1, C1Sizer1)
        banner.EnergyObjectName = energyObjectName
        ' Row must be set before PrepareProfile, which reads the floor area through it. Setting
        ' the floor area box raises ValueChanged whenever the value differs, which recalculates
        ' before the tables receive the energy object.
        row = CType(localEnergyObject.ObjectInfo.Row, dsCarbonMixerdb.tblObjectInfoBuildingRow)

        ' Pre-populate heating, electricity, water & humidification profiles if it is not there (a common scenario)
        PrepareProfile()

        ' Initialise UI Size controls
        FloorAreaUpDown.Value = CDec(row.TreatedArea)

        ' Set the energy object shown by each table
        HotWaterTable.EnergyObject = localEnergyObject
        ElectricTable.EnergyObject = localEnergyObject
        HumidificationTable.EnergyObject = localEnergyObject
        ThermalBalanceTable.EnergyObject = localEnergyObject

        ' Update controls to reflect current data
        PopulateControls()

        'Initialise chtCarbonMixer
        chtCarbonMixer.Initialise(_localCmData, chartType.ChtType.CharacteristicsMonthly, False, 40, -40)
        chtCarbonMixer.RefreshData(True)
        chtCarbonMixer.ZoomToFit(True)
        'Initialise Pie chart
        PieChart.Initialise()
        PieChart.setTitle("")
        PieChart.SetData(GetPieData)
        C1DockingTab1.SelectedTab = ThermalTabPage

    End Sub

    Private Sub FloorAreaUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FloorAreaUpDown.ValueChanged
        ' Measure is in m2
        Row.TreatedArea = FloorAreaUpDown.Value
        PopulateControls()
    End Sub

    ''' <summary>
    ''' Any edit in any of the four tables, or to the floor area, recalculates all four summaries
    ''' and redraws both charts.
    ''' </summary>
    Private Sub PopulateControls() Handles ThermalBalanceTable.ProfileChanged, HotWaterTable.ProfileChanged, HumidificationTable.ProfileChanged, ElectricTable.ProfileChanged
        SumToDemand(EnergyType.HotWater, EnergyGroup.HotWater)
        SumToDemand(EnergyType.ElecAppl, EnergyGroup.Electricity)
        ' Heating demand here is only the heating profile plus humidification heat. The fabric,
        ' ventilation, solar and internal components in the same group are not added.
        SumToDemand(EnergyType.Heating, localEnergyObject.GetProfile(EnergyType.Heating, EnergyGroup.Heating), localEnergyObject.GetProfile(EnergyType.HumidificationHeat, EnergyGroup.Humidification))
        SumToDemand(EnergyType.Cooling, localEnergyObject.GetProfile(EnergyType.Chilling, EnergyGroup.Heating), localEnergyObject.GetProfile(EnergyType.DehumidificationCool, EnergyGroup.Humidification))

        PieChart.Initialise()
        PieChart.SetData(GetPieData)
        chtCarbonMixer.RefreshData(True)
    End Sub

    ''' <summary>
    ''' Row = Sum of Profiles - kWh/m2 convert to an ABSOLUTE demand
    ''' </summary>
    ''' <param name="demandType"></param>
    ''' <param name="group"></param>
    ''' <remarks>
    ''' Summary rows are negative for demand. 
    ''' We get values as kWh/m2
    ''' - These are converted to kWh.
    ''' </remarks>
    Private Sub SumToDemand(ByVal demandType As EnergyType, ByVal group As EnergyGroup)
        Dim demandProf As Profile
        Dim demandValue As Double

        'Get demand and summary profiles
        demandProf = localEnergyObject.GetProfile(demandType, EnergyGroup.Demand)

        Dim monthCounter As MonthNamesShort
        ' Loops over the months by their 0 to 11 enum index.
        For monthCounter = 0 To 11 '    12 months

            ' Sum profiles for all fuel types into this type
            demandValue = 0
            For Each p As Profile In localEnergyObject.Profiles
                ' Every profile in the group counts, whatever its energy type, including
                ' renewables in the electricity group.
                If p.EnergyGroup = group Then
                    demandValue = demandValue + p.Item(monthCounter)
                End If
            Next
            ' The table values are per m2, and dividing by 1000 means the summary holds thousands
            ' of kWh. For example, 50 per m2 over 200 m2 stores 10, which GetPieData multiplies
            ' back to 10000 kWh.
            demandValue = demandValue / 1000 * FloorArea ' kWh/m2 and m2 to kWh

            ' A positive sum is negated and a negative one is kept, so a summary month is never
            ' above zero.
            If (demandValue > 0) Then demandValue = -demandValue
            demandProf.Item(monthCounter) = demandValue

        Next
    End Sub

    Private Sub SumToDemand(ByVal demandType As EnergyType, ByVal ParamArray profiles() As Profile)
        Dim demandProf As Profile
        Dim demandValue As Double

        'Get demand and summary profiles
        demandProf = localEnergyObject.GetProfile(demandType, EnergyGroup.Demand)

        Dim monthCounter As MonthNamesShort
        For monthCounter = 0 To 11 '    12 months

            ' Sum profiles for all fuel types into this type
            demandValue = 0
            For Each p As Profile In profiles
                demandValue = demandValue + p.Item(monthCounter)
            Next
            ' Uses the same units and sign rule as the group overload, so all four summaries can
            ' be compared in the pie chart.
            demandValue = demandValue / 1000 * FloorArea ' kWh/m2 and m2 to kWh

            If (demandValue > 0) Then demandValue = -demandValue
            demandProf.Item(monthCounter) = demandValue
        Next
    End Sub

    Dim row As dsCarbonMixerdb.tblObjectInfoBuildingRow

    ''' <summary>
    ''' Will set up the various profiles used throughout this editor.
    ''' Sets up new profiles if they do not exist.
    ''' Sets reasonable sizes for new profiles.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub PrepareProfile()

        'Create empty profiles for the thermal balance components
        CreateZeroProfileIfNeeded(EnergyType.FabricLoss, EnergyGroup.Heating)
        CreateZeroProfileIfNeeded(EnergyType.VentilationLoss, EnergyGroup.Heating)
        CreateZeroProfileIfNeeded(EnergyType.MechVentLoss, EnergyGroup.Heating)
        CreateZeroProfileIfNeeded(EnergyType.SolarGain, EnergyGroup.Heating)
        CreateZeroProfileIfNeeded(EnergyType.InternalGain, EnergyGroup.Heating)
        'Create 'gain due to humidification' if there is a heating demand profile
        If HasProfile(EnergyType.Heating, EnergyGroup.Heating) Then
            CreateZeroProfileIfNeeded(EnergyType.HumidificationHeat, EnergyGroup.Humidification)
        End If

        'If no heating load has been specified, set it to the values from the legacy building heating load
        If Not HasProfile(EnergyType.Heating, EnergyGroup.Heating) AndAlso Not HasProfile(EnergyType.HumidificationHeat, EnergyGroup.Humidification) Then
            DeriveBreakdown(EnergyType.Heating, EnergyGroup.Demand, EnergyType.Heating, EnergyGroup.Heating)
        End If

        If Not HasProfile(EnergyType.Chilling, EnergyGroup.Heating) AndAlso Not HasProfile(EnergyType.DehumidificationCool, EnergyGroup.Humidification) Then
            DeriveBreakdown(EnergyType.Cooling, EnergyGroup.Demand, EnergyType.Chilling, EnergyGroup.Heating)
        End If

        ' If a primary water demand profile is not specified then set it to the value from the legacy look-up
        If Not HasProfile(EnergyType.Demand, EnergyGroup.HotWater) Then
            DeriveBreakdown(EnergyType.HotWater, EnergyGroup.Demand, EnergyType.Demand, EnergyGroup.HotWater)
        End If

        ' Create zero profiles so they can be displayed in the table.
        CreateZeroProfileIfNeeded(EnergyType.Heating, EnergyGroup.Heating)
        CreateZeroProfileIfNeeded(EnergyType.Chilling, EnergyGroup.Heating)
        CreateZeroProfileIfNeeded(EnergyType.DehumidificationCool, EnergyGroup.Humidification)
        CreateZeroProfileIfNeeded(EnergyType.HumidificationHeat, EnergyGroup.Humidification)

        If Not HasProfile(EnergyType.Demand, EnergyGroup.Electricity) Then
            DeriveBreakdown(EnergyType.ElecAppl, EnergyGroup.Demand, EnergyType.Demand, EnergyGroup.Electricity)
        End If
        ' Comes after the derive step above for the same reason.
        CreateZeroProfileIfNeeded(EnergyType.Demand, EnergyGroup.Electricity)
        CreateZeroProfileIfNeeded(EnergyType.Lighting, EnergyGroup.Electricity)
        CreateZeroProfileIfNeeded(EnergyType.Auxiliary, EnergyGroup.Electricity)
        CreateZeroProfileIfNeeded(EnergyType.Renewables, EnergyGroup.Electricity)


        'Create zero summary profiles needed in this editor
        CreateZeroProfileIfNeeded(EnergyType.Heating, EnergyGroup.Demand)
        CreateZeroProfileIfNeeded(EnergyType.HotWater, EnergyGroup.Demand)
        CreateZeroProfileIfNeeded(EnergyType.ElecAppl, EnergyGroup.Demand)
        CreateZeroProfileIfNeeded(EnergyType.Cooling, EnergyGroup.Demand)
    End Sub

    Private Sub DeriveBreakdown(ByVal sourceType As EnergyType, ByVal sourceGroup As EnergyGroup, ByVal targetType As EnergyType, ByVal targetGroup As EnergyGroup)
        ' Derive value from the old non-functional building demands
        Dim sourceProfile As Profile = localEnergyObject.GetProfile(sourceType, sourceGroup)
        ' The target is created before the source check, so an empty target exists even when there
        ' is no legacy source.
        Dim targetProfile As Profile = localEnergyObject.CreateProfile(targetType, targetGroup, Nothing)
        If sourceProfile Is Nothing Then Exit Sub
        If FloorArea = 0 Then Exit Sub
        Dim monthCounter As MonthNamesShort
        For monthCounter = 0 To 11  '12 months
            'absolute demand into kWh/m2
            Dim demandValue As Double = sourceProfile(monthCounter)
            ' This is the inverse of SumToDemand. For example, -10 over 200 m2 gives 50 per m2.
            ' A floor area of zero leaves the target profile empty.
            Dim demandKwh As Double = demandValue * 1000 / FloorArea
            If demandKwh < 0 Then demandKwh = -demandKwh
            If targetType = EnergyType.Chilling Then demandKwh = -demandKwh
            targetProfile(monthCounter) = demandKwh
        Next
    End Sub

    ''' <summary>
    ''' Reads and writes go straight to the building row, so changing the floor area changes the
    ''' stored data.
    ''' </summary>
    Private Property FloorArea() As Decimal
        Get
            Return CDec(Row.TreatedArea)
        End Get
        Set(ByVal value As Decimal)
            Row.TreatedArea = value
        End Set
    End Property

    'Prepare pie chart 
    Public Function GetPieData() As chtPie.PieData
        Dim Data As New chtPie.PieData
        Dim Tip As String 'tooltip
        Dim Text As String 'text

        ' The summaries are never positive, so negating gives non-negative values. The factor of
        ' 1000 gives kWh.
        Dim dHeating As Double = -GetProfile(EnergyType.Heating, EnergyGroup.Demand).Total * 1000
        Dim dHotWater As Double = -GetProfile(EnergyType.HotWater, EnergyGroup.Demand).Total * 1000
        Dim dElectricity As Double = -GetProfile(EnergyType.ElecAppl, EnergyGroup.Demand).Total * 1000
        Dim dCooling As Double = -GetProfile(EnergyType.Cooling, EnergyGroup.Demand).Total * 1000
        Dim dSum As Double = dHeating + dHotWater + dElectricity + dCooling
        If dSum = 0 Then dSum = 1

        Text = Math.Round(dHeating) & " kWh"
        ' If all four totals are zero, each percentage is shown as zero.
        Tip = "Heating (" & Text & "; " & Math.Round(100 * dHeating / dSum) & "%)"
        Data.Add(Text, dHeating, Color.Red, "Heating", Tip)

        Text = Math.Round(dHotWater) & " kWh"
        Tip = "Hot Water (" & Text & "; " & Math.Round(100 * dHotWater / dSum) & "%)"
        Data.Add(Text, dHotWater, Color.Purple, "Hot Water", Tip)

        Text = Math.Round(dElectricity) & " kWh"
        Tip = "Electrical Appliances (" & Text & "; " & Math.Round(100 * dElectricity / dSum) & "%)"
        Data.Add(Text, dElectricity, Color.Yellow, "Electrical Appliances", Tip)

        Text = Math.Round(dCooling) & " kWh"
        Tip = "Cooling (" & Text & "; " & Math.Round(100 * dCooling / dSum) & "%)"
        Data.Add(Text, dCooling, Color.Blue, "Cooling", Tip)

        Return Data
    End Function
End Class
