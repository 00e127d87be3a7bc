Imports System.IO
Imports System.Text.RegularExpressions
Imports CarbonMixerReports

''' <summary>
''' The Reports tab's presets as frmMain runs them on the example project: TheReport over the project, the
''' configuration dialog confirmed, the document generated (and exported as the viewer exports it).
''' </summary>
Public Class ReportTests
    Private ReadOnly cmData As clsCmData = New ProjectFile(Path.Combine(FileManager.EXAMPLES_PATH, "Example Project.cmpx")).CmData
    Private outline As String, text As String

    Private Sub Report(ByVal preset As String)
        cmData.Refresh_All(False, False)
        Dim theReport As New TheReport(cmData, ReportConfigOptions.availableConfigurations(preset).clone, Nothing)
        Using timer As New Timer With {.Interval = 300}
            AddHandler timer.Tick, Sub() Application.OpenForms.OfType(Of ReportConfigurationDialog)().ToList().ForEach(Sub(d) d.AcceptButton.PerformClick())
            timer.Start()
            Assert.True(New ReportConfigurationDialog().configure(theReport))
        End Using
        Dim html As String = theReport.generateReportDocument().ToHtml()
        outline = String.Join(";", Regex.Matches(html, "<a href=""#outline\d+"">(.*?)</a>").Cast(Of Match).Select(Function(m) Net.WebUtility.HtmlDecode(m.Groups(1).Value)))
        ' The content as text, each table cell starting with "|".
        text = Net.WebUtility.HtmlDecode(Regex.Replace(Regex.Replace(html, "<td[^>]*>", "|"), "<[^>]+>", ""))
    End Sub

    ''' <summary>The computed CO2 totals of the baseline and the proposed scenario, as the report rounds them.</summary>
    Private Function Co2Totals() As String
        Return String.Join("|", cmData.chartSets("CO2").data("Total").yValues.Select(Function(v) Format(v, "0.0")))
    End Function

    <Fact>
    Public Sub TheBigOneHoldsEverySectionButTheLayoutImages()
        Report("The Big One")
        Assert.Equal("Cover Page;1 Proposed Scenario - With renewables;2 Scenarios Considered;3 Energy and CO2 Breakdowns;3.1 Baseline;3.2 With renewables;" &
                     "4 Energy and CO2 Monthly;4.1 Baseline;4.2 With renewables;5 Energy Balance;5.1 Baseline;5.2 With renewables;6 Comparisons;" &
                     "6.1 CO2 emissions;6.2 Non-renewable energy;6.3 Capital costs;6.4 Annual running costs;6.5 Payback;7 Feed-In Tariff;" &
                     "7.1 Summary Table;7.2 Cost Benefit Analysis;8 Appendices;8.1 References;8.2 Fuel Table - SAP 2005;8.3 Energy Items", outline)
        Assert.Contains("|CO2 (Tonnes/yr)|" & Co2Totals() & "|", text)
        Assert.Contains("|Total|" & Co2Totals(), text)
    End Sub

    <Fact>
    Public Sub EachPagesFooterNumbersItsPageOfThePageCount()
        Report("Energy Strategy")
        Dim footers As Match() = Regex.Matches(text, "Page (\d+) of (\d+)").Cast(Of Match).ToArray()
        Assert.InRange(footers.Length, 2, 100)
        Assert.Equal(Enumerable.Range(1, footers.Length).Select(Function(n) n & "/" & footers.Length), footers.Select(Function(m) m.Groups(1).Value & "/" & m.Groups(2).Value))
    End Sub

    <Fact>
    Public Sub TheFeedInTariffReportHoldsTheTariffsOfTheProjectsGenerators()
        Report("Feed-in Tariff")
        Assert.Equal("Cover Page;1 Scenarios Considered;2 Feed-In Tariff;2.1 Summary Table;2.2 Cost Benefit Analysis;" &
                     "3 Appendices;3.1 References;3.2 Fuel Table - SAP 2005;3.3 Energy Items", outline)
        Dim pv As DataRow = cmData.dsQueries.Tables("qryUKFeedInTariff").Rows.Cast(Of DataRow).Single()
        Assert.Contains(String.Format("|{0}|{1}|{2}|", pv("MyEnergyObjectDesc"), FormatNumber(pv("kW"), 2), FormatNumber(pv("GenTariff"), 2)), text)
    End Sub

    <Fact>
    Public Sub TheScenariosComparisonHoldsEveryComparisonButTheNonRenewableOne()
        Report("Scenarios Comparison")
        Assert.Equal("Cover Page;1 Scenarios Considered;2 Comparisons;2.1 CO2 emissions;2.2 Capital costs;2.3 Annual running costs;2.4 Payback;" &
                     "3 Appendices;3.1 References;3.2 Fuel Table - SAP 2005;3.3 Energy Items", outline)
        Assert.Contains("|Total|" & Co2Totals(), text)
    End Sub

    <Fact>
    Public Sub TheEnergyStrategyShowsTheProposedScenarioAgainstItsBaseline()
        Report("Energy Strategy")
        Assert.Equal("Cover Page;1 Proposed Scenario - With renewables;2 Scenarios Considered;3 Energy and CO2 Breakdowns;3.1 Baseline;3.2 With renewables;" &
                     "4 Energy and CO2 Monthly;4.1 Baseline;4.2 With renewables;5 Appendices;5.1 References;5.2 Fuel Table - SAP 2005;5.3 Energy Items", outline)
        Assert.Contains("|CO2 (Tonnes/yr)|" & Co2Totals() & "|", text)
    End Sub

    ''' <summary>
    ''' The dialog keeps the project's details in the project row and the report shows them; an empty
    ''' project name shows as the report's placeholder.
    ''' </summary>
    <Fact>
    Public Sub TheProjectDetailsGoIntoTheProjectAndTheReport()
        With cmData.dsCarbonMixer.tblCarbonMixerProject.TheRow
            .ProjectName = ""
            .ClientName = "Acme Homes"
            .Assessor = "J Smith"
        End With
        Report("Energy Strategy")
        Assert.Contains("|Development:|Project Name|", text)
        Assert.Contains("|Client:|Acme Homes|", text)
        Assert.Contains("|Assessor:|J Smith|", text)
        Assert.Equal("Acme Homes", cmData.dsCarbonMixer.tblCarbonMixerProject.TheRow.ClientName)
    End Sub

    ''' <summary>
    ''' Without its boiler and the grid the proposed scenario is unbalanced; its energy balance section says which
    ''' types are not balanced and ends with the notes on reading the graph.
    ''' </summary>
    <Fact>
    Public Sub AnUnbalancedScenariosEnergyBalanceListsTheUnbalancedTypesAndItsNotes()
        For Each name As String In {"Boiler gas domestic, 78% efficient, 15kW", "Grid"}
            cmData.RemoveEnergySystem(cmData.enSystemsCurrent.Cast(Of EnergySystem).Single(Function(s) s.Description = name))
        Next
        cmData.UpdateQueries()
        Report("The Big One")
        Assert.Contains("In this scenario the following energy types are not balanced:", text)
        Assert.Contains("Notes:", text)
    End Sub
End Class
