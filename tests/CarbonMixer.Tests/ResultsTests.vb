Imports System.IO
Imports CarbonMixerControls

''' <summary>
''' The results of the shipped example project as the result panes, the energy balance window and the
''' Settings tab read and change them: clsCmData's queries and chart sets, the charts over them.
''' </summary>
Public Class ResultsTests
    Private ReadOnly cmData As clsCmData = New ProjectFile(Path.Combine(FileManager.EXAMPLES_PATH, "Example Project.cmpx")).CmData

    Public Sub New()
        cmData.Refresh_All(False, False)
    End Sub

    ''' <summary>
    ''' A column of the current scenario's fuel use, summed over its systems.
    ''' </summary>
    Private Function SystemsSum(ByVal column As String) As Double
        cmData.UpdateQuery("qryFuelUsage01")
        Return cmData.dsQueries.Tables("qryFuelUsage01").Rows.Cast(Of DataRow).Sum(Function(r) CDbl(r(column)))
    End Function

    Private Function Total(ByVal chartSet As String, ByVal scenarioName As String, Optional ByVal series As String = "Total") As Double
        Return cmData.chartSets(chartSet).data(series).yValues(Array.IndexOf(cmData.chartSets(chartSet).Titles, scenarioName))
    End Function

    <Fact>
    Public Sub EachScenariosComparisonTotalsAreTheSumsOfItsSystemsCO2AndCost()
        Dim names As String() = cmData.scenarios.Cast(Of Scenario).Select(Function(s) s.SiteName).ToArray()
        For Each name As String In names
            cmData.SetCurrentScenario(name)
            cmData.UpdateQueries()
            Assert.Equal(SystemsSum("CO2Tonnes"), Total("CO2", name), 9)
            Assert.Equal(SystemsSum("FuelCostkGBP") + SystemsSum("CO2CostkGBP"), Total("Costs", name), 9)
        Next
        Assert.NotEqual(Total("CO2", names(0)), Total("CO2", names(1)))
    End Sub

    <Fact>
    Public Sub TheChangeGaugesShowTheCurrentScenariosChangeFromItsBaseline()
        Dim baseline As String = "Baseline", current As String = cmData.CurrentScenario.SiteName
        Dim co2 As New chtCO2Emissions, fossil As New chtFossilFuel, running As New chtRunningCosts, capital As New chtBuildCosts
        co2.Initialise(cmData, 100, -100)
        fossil.Initialise(cmData, 100, -100)
        running.Initialise(cmData, 100, -100)
        capital.Initialise(cmData, 100, -100)
        For Each gauge As chtSingleBar In {co2, fossil, running, capital}
            gauge.RefreshData(True)
        Next

        Assert.Equal(Total("CO2", current) / Total("CO2", baseline) - 1, co2.ChartSet.data(0).yValues(0), 9)
        Assert.Equal(Total("Fossil", current) / Total("Fossil", baseline) - 1, fossil.ChartSet.data(0).yValues(0), 9)
        Assert.Equal(Total("Costs", current) - Total("Costs", baseline), running.ChartSet.data(0).yValues(0), 9)
        Assert.Equal(Total("Capital", current) - Total("Capital", baseline), capital.ChartSet.data(0).yValues(0), 9)
        Assert.True(co2.ChartSet.data(0).yValues(0) < -0.1)
        Assert.True(running.ChartSet.data(0).yValues(0) < -0.1)
    End Sub

    <Fact>
    Public Sub AFuelTablePickedInSettingsChangesEveryScenariosCO2ByItsFactors()
        ' A copy of the project's fuel table with every CO2 factor doubled.
        Dim table As String = cmData.CurrentScenario.FuelTable
        cmData.dsCarbonMixer.tblFuelTables.AddtblFuelTablesRow("Doubled", "Doubled CO2 factors", Nothing, "", False)
        For Each fuel In cmData.dsCarbonMixer.tblFuel.Where(Function(f) f.FuelTable = table).ToList()
            Dim copy = cmData.dsCarbonMixer.tblFuel.NewtblFuelRow()
            copy.ItemArray = fuel.ItemArray
            copy.ID = fuel.ID + 1000
            copy.FuelTable = "Doubled"
            copy.kgCO2_kWh = 2 * fuel.kgCO2_kWh
            cmData.dsCarbonMixer.tblFuel.AddtblFuelRow(copy)
        Next
        cmData.UpdateQuery("qryFuelTablesList")
        Dim before As Double() = {Total("CO2", "Baseline"), Total("CO2", "With renewables")}
        Dim settings As New ctrlScenarioDetails
        settings.Initialise(cmData)

        AllControls(settings).OfType(Of C1.Win.C1Input.C1DropDownControl).Single(Function(c) c.Name = "C1DropDownFuel").Value = "Doubled"

        Assert.All(cmData.scenarios.Cast(Of Scenario), Sub(s) Assert.Equal("Doubled", s.FuelTable))
        Assert.Equal(2 * before(0), Total("CO2", "Baseline"), 9)
        Assert.Equal(2 * before(1), Total("CO2", "With renewables"), 9)
    End Sub

    <Fact>
    Public Sub AScenarioWithMoreDemandThanSupplyIsReportedUnbalancedInTheEnergyBalanceWindow()
        Assert.True(cmData.isCurrentScenarioBalanced())
        Dim window As New frmEnergyBalance
        window.Initialise(cmData)
        window.Show()
        Dim diagnostics As RichTextBox = AllControls(window).OfType(Of RichTextBox).Single()
        window.RefreshData()
        Assert.Equal("The energy supply and demand are balanced in this scenario.", diagnostics.Text)

        ' Without its boiler the house's heating and hot water have no supply, without the grid its
        ' winter electricity has too little.
        For Each name As String In {"Boiler gas domestic, 78% efficient, 15kW", "Grid"}
            cmData.RemoveEnergySystem(cmData.enSystemsCurrent.Cast(Of EnergySystem).Single(Function(s) s.Description = name))
        Next
        cmData.UpdateQueries()
        window.RefreshData()

        Assert.False(cmData.isCurrentScenarioBalanced())
        Assert.True(cmData.currentScenarioUnbalanced)
        Assert.Equal({"ElecAppl", "Heating", "HotWater"}, cmData.dsQueries.Tables("qryCurrentScenarioEnergyImbalance").Rows.Cast(Of DataRow).
                     Select(Function(r) r("EnergyType").ToString()).Distinct().OrderBy(Function(t) t))
        For Each heading As String In {"Heating:", "Hot water:", "Electrical:"}
            Assert.Contains(heading, diagnostics.Text)
        Next
        Assert.Equal("Energy Balance Information for ""With renewables""", window.Text)
        window.Close()
    End Sub

    Private Shared Function AllControls(ByVal root As Control) As IEnumerable(Of Control)
        Return root.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function
End Class
