' Produces two report sections about the feed-in tariff. FeedInTariffComparisons first creates
' capital cost, emissions, savings and payback charts with tariffs applied. It then blanks every
' scenario's incentives table and refreshes, builds the savings and payback charts again, lays
' everything out in a captioned grid and puts the tariffs back. turnOffFeedInTariffs and
' restoreFeedInTariffs share the tariffs dictionary, so they must run in that order.
' FeedInTariffDetails selects each scenario in turn, runs the current tariff query and lists the
' rows in one table, then reselects the scenario that was current before.
Imports C1.C1Preview

Public Class FeedInTariffComparisons
    Inherits ReportComponent

    Public Overrides Function getLabel() As String
        Return "Feed-In Tariff Cost Benefit Analysis"
    End Function

    Public Overrides Function getDescription() As String
        Return "Provides a cost/benefit analysis of the feed-in tariff"
    End Function

    Public Overrides Sub render(ByVal document As C1PrintDocument)
        Report.addSectionHeading(getLabel)
        ' Capital cost
        Dim capitalCostChart As chtCarbonMixer = createChart(chartType.ChtType.CapitalCost)

        Dim CO2EmissionsChart As chtCarbonMixer = createChart(chartType.ChtType.ChtCO2Emissions)

        Dim incomeWithFeedInTariff As chtCarbonMixer = createChart(chartType.ChtType.IncomeNPCCostIncludingFeedIns)


        Dim PaybackwithFeedInTariff As chtCarbonMixer = createChart(chartType.ChtType.Payback)

        'Disable the feed in tariffs
        turnOffFeedInTariffs()
        ' These two charts are made after turnOffFeedInTariffs, so they repeat the earlier savings
        ' and payback measures with the incentives tables blank.
        Dim incomeNoFeedInTariff As chtCarbonMixer = createChart(chartType.ChtType.IncomeNPCCostIncludingFeedIns)
        Dim PaybackNOFeedInTariff As chtCarbonMixer = createChart(chartType.ChtType.Payback)

        ' Each with/without pair goes to zoomChartsToFit together, so the two charts of a
        ' comparison are fitted as a pair.
        zoomChartsToFit(incomeWithFeedInTariff, incomeNoFeedInTariff)
        zoomChartsToFit(PaybackwithFeedInTariff, PaybackNOFeedInTariff)

        ' Even rows 0, 2 and 4 hold charts, and the odd row below each holds its caption; column 0
        ' has capital cost and the no-tariff charts, column 1 has emissions and the with-tariff
        ' charts.
        Dim table As New RenderTable
        ' Format it
        With table
            ' Capital cost
            .Cells(0, 0).RenderObject = renderChart(capitalCostChart)
            addImageCaptionCell(.Cells(1, 0), "Capital Cost of each Scenario")

            .Cells(0, 1).RenderObject = renderChart(CO2EmissionsChart)
            addImageCaptionCell(.Cells(1, 1), "CO2 reductions for each Scenario")

            .Cells(4, 0).RenderObject = renderChart(PaybackNOFeedInTariff)
            addImageCaptionCell(.Cells(5, 0), "Payback without feed in tariff")


            ' Cost to you
            .Cells(2, 0).RenderObject = renderChart(incomeNoFeedInTariff)
            addImageCaptionCell(.Cells(3, 0), "Savings without feed in tariff (reducing energy costs only)")


            .Cells(2, 1).RenderObject = renderChart(incomeWithFeedInTariff)
            addImageCaptionCell(.Cells(3, 1), "Savings including benefit of feed in tariff")


            ' Payback
            .Cells(4, 1).RenderObject = renderChart(PaybackwithFeedInTariff)
            addImageCaptionCell(.Cells(5, 1), "Payback with feed in tariff")


        End With

        'Add to the document
        document.Body.Children.Add(table)

        ' Restoring comes only after every chart has been created, so the no-tariff charts were
        ' all built while the incentives were blank.
        restoreFeedInTariffs()

    End Sub

    Private Sub addImageCaptionCell(ByVal cell As TableCell, ByVal caption As String)
        cell.Style.TextAlignHorz = AlignHorzEnum.Center
        Dim captionText As New RenderParagraph
        captionText.Text = caption

        captionText.Style.Padding.Bottom = "0.5cm"
        cell.RenderObject = captionText
    End Sub

    ' This is a bit of a hack while the design is still being finalised
    Dim tariffs As New System.Collections.Generic.Dictionary(Of Integer, String)

    Private Sub turnOffFeedInTariffs()
        ' Turn off feed in tariffs
        For Each scenario As CarbonMixerDataEngine.Scenario In CmData.scenarios
            ' Each scenario's incentives table is saved under its SiteID before being blanked; Add
            ' throws on a SiteID already stored, so every call here must be followed by
            ' restoreFeedInTariffs.
            tariffs.Add(scenario.SiteID, scenario.IncentivesTable)
            scenario.IncentivesTable = ""
        Next

        CmData.QueryEngine.DependencyChecker.markAsUpdated("tblSite")
        CmData.Refresh_All(False, True)
    End Sub

    Private Sub restoreFeedInTariffs()
        ' Put them back on again
        For Each scenario As CarbonMixerDataEngine.Scenario In CmData.scenarios
            ' Item throws for a SiteID that was not saved, so the scenario list must match the one
            ' turnOffFeedInTariffs walked; removing each entry lets a later render save it again.
            scenario.IncentivesTable = tariffs.Item(scenario.SiteID)

            tariffs.Remove(scenario.SiteID)
        Next

        CmData.QueryEngine.DependencyChecker.markAsUpdated("tblSite")
        CmData.Refresh_All(False, True)
    End Sub
End Class

Public Class FeedInTariffDetails
    Inherits ReportComponent
    Public Overrides Function getLabel() As String
        Return "Feed-In Tariff Details"
    End Function

    Public Overrides Function getDescription() As String
        Return "Adds details about the feed-in tariff to the report"
    End Function

    Public Overrides Sub render(ByVal document As C1PrintDocument)
        Report.addSectionHeading(getLabel())
        'create a table
        Dim table As New ReportTable("Scenario", "System", "Size kW", "Generation Tariff £", "MWh per year", "£k income")
        ' Format it
        With table
            .Width = "auto"
            .ColumnSizingMode = TableSizingModeEnum.Auto
            .Height = "auto"
            .RowSizingMode = TableSizingModeEnum.Auto
        End With

        ' Add it to the Document
        document.Body.Children.Add(table)

        ' Iterate over all scenarios
        Dim priorScenario As Integer = OriginalCmData.CurrentScenario.SiteID
        ' Each pass switches OriginalCmData to that scenario, and the SiteID saved just above is
        ' selected again after the loop.
        For Each Scenario As CarbonMixerDataEngine.Scenario In CmData.scenarios
            ' Select the current scenario to the given
            OriginalCmData.SetCurrentScenario(Scenario.SiteID)

            ' Get the data from the query
            OriginalCmData.QueryEngine.Make("qryUKFeedInTariffCurrent")
            ' The query is rebuilt after every scenario switch, and its result is read back from
            ' dsQueries under the same name.
            Dim data As DataTable = OriginalCmData.dsQueries.Tables("qryUKFeedInTariffCurrent")

            ' Add the data
            Dim scenarioName As String = Scenario.SiteName
            For Each row As DataRow In data.Rows
                ' Every number is formatted to two decimals, e.g. 3.5 becomes "3.50".
                Dim rowIndex As Integer = table.addRow(scenarioName, _
                                                       row.Item("System"), _
                                                       FormatNumber(row.Item("kW"), 2), _
                                                       FormatNumber(row.Item("GenerationTariff"), 2), _
                                                       FormatNumber(row.Item("MWh"), 2), _
                                                       FormatNumber(row.Item("income_k"), 2))
                ' Only a scenario's first row carries its name and a top border; a scenario "A"
                ' with three systems gives rows "A", "", "", with the line above the first only. A
                ' scenario whose name is empty gets no border.
                If scenarioName <> "" Then
                    table.Rows(rowIndex).Style.Borders.Top = LineDef.Default
                End If
                scenarioName = ""
            Next
        Next

        ' Restore prior scenario
        OriginalCmData.SetCurrentScenario(priorScenario)
    End Sub
End Class
