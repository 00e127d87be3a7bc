' Edits a simple wind turbine energy object through a SimpleWindTurbineCalculator held by the
' form. initialise loads the calculator from _localCmData, fills the controls and sets up the
' chart. Each control handler writes one value into the calculator, then calls populateControls.
' populateControls writes every calculator value back to the controls, saves the calculator into
' _localCmData and refreshes the chart. So derived values such as power, adjusted wind speed and
' output are always shown as the calculator computes them.
Imports CarbonMixerDataEngine

Public Class dbEdWindSimple
    Inherits EnergyObjectEditor
    Private calculator As New SimpleWindTurbineCalculator
    Public Sub New()
        MyBase.New("20-Wind", "Simple Wind Turbine")
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        ' - CM specific
        InitStandardControls(DbEdBanner, DbEdCostsGroup1, DbEdReferenceGroup1, C1Sizer1)
    End Sub
    ' Most of the service required to build the form is a standard across all. This can be
    ' called from here, although some elements will use variable values during construction.
    ' This can be done here
    Protected Overrides Sub initialise()
        InitStandardControls(DbEdBanner, DbEdCostsGroup1, DbEdReferenceGroup1, C1Sizer1)
        ' The calculator gets the energy object name and is loaded before populateControls,
        ' because that method reads every value from the calculator and then saves it back.
        calculator.EnergyObjectName = energyObjectName
        calculator.Load(_localCmData)
        banner.EnergyObjectName = energyObjectName
        populateControls()
        ' Initialise and populate the chart control
        Me.chtCarbonMixer.Initialise(_localCmData, Common.chartType.ChtType.CharacteristicsMonthly, False, 40, -40)
        ' Data is refreshed before ZoomToFit, so the zoom fits the data just loaded.
        Me.chtCarbonMixer.RefreshData(True)
        Me.chtCarbonMixer.ZoomToFit(True)
    End Sub

    Private Sub DiameterUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DiameterUpDown.ValueChanged
        calculator.Diameter = DiameterUpDown.Value
        populateControls()
    End Sub

    Private Sub SweptAreaUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SweptAreaUpDown.ValueChanged
        calculator.SweptArea = SweptAreaUpDown.Value
        populateControls()
    End Sub

    ''' <summary>
    ''' Runs after every edit, so one changed input updates all dependent fields, the saved data and
    ''' the chart together.
    ''' </summary>
    Private Sub populateControls()
        populate(DiameterUpDown, calculator.Diameter)
        populate(SweptAreaUpDown, calculator.SweptArea)
        ' Efficiency is held as a fraction but shown as a percent, so 0.35 shows as 35.
        populate(ExtractionEfficiencyUpDown, calculator.ExtractionEfficiency * 100)
        populate(LookupEfficiencyCheckBox, calculator.LookupEfficiency)
        ' Power is shown to one decimal place, so 1234.56 shows as 1234.6.
        populate(PowerTextBox, Format(calculator.Power, "#0.0"))
        populate(AverageWindSpeedUpDown, calculator.AverageHubWindSpeed)
        populate(HubHeightUpDown, calculator.HubHeight)
        ' TerrainType is used directly as the list index, so the dropdown items must be in the
        ' same order as the calculator's terrain values.
        TerrainDropDown.SelectedIndex = calculator.TerrainType
        ShelterAdjustmentTextBox.Text = calculator.ShelterAdjustment * 100
        VariationCombo.SelectedIndex = calculator.VariationType
        AdjustedWindSpeedTextBox.Text = Format(calculator.AdjustedWindSpeed, "#0.00")
        OutputTextBox.Text = calculator.Output.ToString("0")
        OutputPerM2TextBox.Text = calculator.OutputPerM2.ToString("0")
        ' Saving here keeps _localCmData current after each change, before the chart is redrawn
        ' from it.
        calculator.Save(_localCmData)
        Me.chtCarbonMixer.RefreshData(True)
    End Sub

    Private Sub LookupEfficiencyCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LookupEfficiencyCheckBox.CheckedChanged
        calculator.LookupEfficiency = LookupEfficiencyCheckBox.Checked
        ' While the efficiency is looked up, it can't be typed in.
        ExtractionEfficiencyUpDown.Enabled = Not calculator.LookupEfficiency
        populateControls()
    End Sub

#Region "Control handlers"

    Private Sub AverageWindSpeedUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AverageWindSpeedUpDown.ValueChanged
        calculator.AverageHubWindSpeed = AverageWindSpeedUpDown.Value
        populateControls()
    End Sub

    Private Sub HubHeightUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HubHeightUpDown.ValueChanged
        calculator.HubHeight = HubHeightUpDown.Value
        populateControls()
    End Sub

    Private Sub TerrainDropDown_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TerrainDropDown.SelectedValueChanged
        calculator.TerrainType = TerrainDropDown.SelectedIndex
        populateControls()
    End Sub

    Private Sub VariationCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VariationCombo.SelectedIndexChanged
        calculator.VariationType = VariationCombo.SelectedIndex
        populateControls()
    End Sub

    Private Sub ExtractionEfficiencyUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExtractionEfficiencyUpDown.ValueChanged
        ' Reverses the percent shown in populateControls, so entering 40 stores 0.4.
        calculator.ExtractionEfficiency = CDbl(ExtractionEfficiencyUpDown.Value / 100)
        populateControls()
    End Sub

#End Region

End Class
