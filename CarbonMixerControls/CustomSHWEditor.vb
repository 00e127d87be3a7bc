' Editor for a custom solar hot water object that binds one tblObjectInfoSHW row, found by energy
' object name, to numeric boxes and combo boxes. initialise selects the first tab, looks up the
' row and energy object, fills the controls through PopulateControls, then sets up the monthly
' characteristics chart. PrepareForSave copies control values back into the row. Profile changes
' and gross area edits refresh the chart, and profile changes also recompute the output total.
Imports Common
Imports CarbonMixerControls.SolarUtils
Imports System.Windows.Forms


Public Class CustomSHWEditor
    Inherits EnergyObjectEditor

    ''' <summary>
    ''' Assigned in initialise; PopulateControls, PrepareForSave and the area handler all read or
    ''' write it.
    ''' </summary>
    Private row As CarbonMixerDataEngine.dsCarbonMixerdb.tblObjectInfoSHWRow

    Public Sub New()
        MyBase.New("20-SHW", "Custom SHW System")
        InitializeComponent()

        Me.InitStandardControls(DbEdBanner, DbEdCostsGroup1, DbEdReferenceGroup1, C1Sizer1)

        Me.ProfileTable.SetEnergyGroup(EnergyGroup.Demand)

    End Sub

    Protected Overrides Sub initialise()
        Me.C1DockingTab1.SelectedTab = C1DockingTabPage1

        Me.InitStandardControls(DbEdBanner, DbEdCostsGroup1, DbEdReferenceGroup1, C1Sizer1)

        ' PopulateControls dereferences this row straight away, so a row for energyObjectName must
        ' exist.
        Me.row = Me._localCmData.dsCarbonMixer.tblObjectInfoSHW.FindByEnergyObjectName(energyObjectName)

        Dim EnergyObj As CarbonMixerDataEngine.EnergyObject = Me._localCmData.EnergyObjectManager.GetEnergyObjectByName(energyObjectName)
        Me.ProfileTable.EnergyObject = EnergyObj

        Me.banner.EnergyObjectName = Me.energyObjectName


        PopulateControls()

        Me.chtCarbonMixer.Initialise(Me._localCmData, chartType.ChtType.CharacteristicsMonthly, False, 40, -40)
        Me.chtCarbonMixer.RefreshData(True)
        Me.chtCarbonMixer.ZoomToFit(True)

    End Sub

    Private Sub PopulateControls()
        ' Defaults for null fields are written into the row itself, not only shown, so the row
        ' stays changed afterwards.
        If row.IsAreaNull Then row.Area = 0
        populate(GrossAreaUpDown, row.Area)

        If row.IsApertureProportionNull Then row.ApertureProportion = 1
        ' Proportions are stored as fractions and shown as percentages, so the default of 1 shows
        ' as 100.
        populate(ApertureProportionUpDown, row.ApertureProportion * 100)

        If row.IsZeroLossEfficiencyNull Then row.ZeroLossEfficiency = 0.0
        populate(ZeroLossEfficiencyUpDown, row.ZeroLossEfficiency)

        If row.IsHeatLossCoefficientNull Then row.HeatLossCoefficient = 0.0
        populate(HeatLossCoefficientUpDown, row.HeatLossCoefficient)

        If row.IsTotalStorageNull Then row.TotalStorage = 0.0
        populate(TotalStorageUpDown, row.TotalStorage)

        If row.IsSolarDedicatedStorageProportionNull Then row.SolarDedicatedStorageProportion = 1
        populate(SolarDedicatedUpDown, row.SolarDedicatedStorageProportion * 100)


        If row.IsOrientationNull Then row.Orientation = 0

        ' Orientation and inclination are stored as doubles and shown as enum entries;
        ' PrepareForSave casts SelectedIndex back to the enum, so combo item order must match the
        ' enum order.
        populate(OrientationCombo, OrientationFromDouble(row.Orientation))

        If row.IsInclinationNull Then row.Inclination = 35
        populate(InclinationCombo, InclinationFromDouble(row.Inclination))

        If row.IsAnnualSolarRadiationNull Then row.AnnualSolarRadiation = 0.0
        populate(AnnualRadiationUpDown, row.AnnualSolarRadiation)

        If row.IsUsageParameterNull Then row.UsageParameter = 0.0
        populate(UsageUpDown, row.UsageParameter)

        If row.IsUsageNull Then row.Usage = 0.0
        ' This second fill of UsageUpDown replaces the UsageParameter value, so the box ends up
        ' showing Usage.
        populate(UsageUpDown, row.Usage)

        Me.chtCarbonMixer.RefreshData(True)

        ' The total is scaled by 1000 and shown with no decimals, so 12.3456 shows as 12346.
        OutputTextBox.Text = (GetProfile(EnergyType.HotWater, EnergyGroup.Demand).Total * 1000).ToString("#0")

    End Sub

    Protected Overrides Sub PrepareForSave()
        row.Area = GrossAreaUpDown.Value
        ' Divides by 100 to undo the percentage scaling done in PopulateControls.
        row.ApertureProportion = ApertureProportionUpDown.Value / 100
        row.ZeroLossEfficiency = ZeroLossEfficiencyUpDown.Value
        row.HeatLossCoefficient = HeatLossCoefficientUpDown.Value
        row.TotalStorage = TotalStorageUpDown.Value
        row.SolarDedicatedStorageProportion = SolarDedicatedUpDown.Value / 100
        row.Orientation = OrientationToDouble(CType(OrientationCombo.SelectedIndex, SolarUtils.Orientation))
        row.Inclination = InclinationToDouble(CType(InclinationCombo.SelectedIndex, SolarUtils.Inclination))
        row.AnnualSolarRadiation = AnnualRadiationUpDown.Value

        'it is possible that the usage has been changed automatically
        'we need to ensure that the latest value is stored
        row.Usage = UsageUpDown.Value

    End Sub

    Private Sub ProfileTable_ProfileChanged() Handles ProfileTable.ProfileChanged
        Me.chtCarbonMixer.RefreshData(True)

        ' Same total calculation as in PopulateControls, so the box stays current after profile
        ' edits.
        OutputTextBox.Text = (GetProfile(EnergyType.HotWater, EnergyGroup.Demand).Total * 1000).ToString("#0")

    End Sub

    Private Sub GrossAreaUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrossAreaUpDown.ValueChanged
        'need to change values in the profile
        row.Area = GrossAreaUpDown.Value

        'need to set profile for renewable here
        Me.GetProfile(EnergyType.HotWater, EnergyGroup.Demand)(MonthNamesShort.Apr) += 1
        ' Adding and then removing 1 writes April's value twice and leaves it where it started.
        Me.GetProfile(EnergyType.HotWater, EnergyGroup.Demand)(MonthNamesShort.Apr) -= 1

        Me.chtCarbonMixer.RefreshData(True)

    End Sub

End Class
