' Renders one row per site from the sorted site query into a three-column layout table. Column 0
' holds the site name, the scenario description and two cross-plot tables, one for energy and one
' for CO2. Columns 1 and 2 hold an energy-breakdown chart and a CO2-breakdown chart. The two chart
' controls are fields, initialised once per render and refreshed after each scenario switch, so
' each row's chart images reflect that site.
Imports C1.C1Preview
Imports CarbonMixerControls
Imports CarbonMixerDataEngine

Public Class EnergyItemBreakdowns : Inherits ReportComponent

    Private energyChart As New chtCarbonMixer
    Private co2Chart As New chtCarbonMixer

    Public Overrides Function getLabel() As String
        Return "Energy Items Breakdown"
    End Function

    Public Overrides Function getDescription() As String
        Return ""
    End Function

    Public Overrides Sub render(ByVal document As C1PrintDocument)
        Me.Report.addSectionHeading(getLabel())

        Dim area As New RenderArea
        Dim intro As New RenderParagraph
        intro.Content.AddText("The following shows the energy demand or supply by system and the resulting CO")
        intro.Content.AddText("2", TextPositionEnum.Subscript)
        intro.Content.AddText(" emissions.")
        intro.Style.Padding.Bottom = "0.3cm"
        area.Children.Add(intro)

        Dim layout As New RenderTable

        ' Both charts are bound to CmData once, before the loop; each iteration only refreshes
        ' them.
        co2Chart.Initialise(CmData, Common.chartType.ChtType.CO2Breakdown, False, 40, -40)
        energyChart.Initialise(CmData, Common.chartType.ChtType.EnergyBreakdown, False, 40, -40)

        With CmData.dsQueries.Tables("qryTblSite_Sorted")
            For siteIndex As Integer = 0 To .Rows.Count - 1
                ' The scenario is set and refreshed before the cross-plot tables and charts are
                ' built, so both read this site's data.
                CmData.SetCurrentScenario(CInt(.Rows(siteIndex)("siteID")))
                CmData.Refresh_ScenarioChange()

                Dim cellArea As New RenderArea
                layout.Cells(siteIndex, 0).RenderObject = cellArea

                Dim siteName As New RenderText(.Rows(siteIndex)("SiteName").ToString(), Styles.bold)
                layout.Cells(siteIndex, 0).RenderObject.Children.Add(siteName)
                Dim scenarioDescription As New RenderText(.Rows(siteIndex)("ScenarioDescription").ToString())
                layout.Cells(siteIndex, 0).RenderObject.Children.Add(scenarioDescription)

                Dim energyHeading As New RenderText("Energy Demand and Supply...")
                energyHeading.Style.Padding.Top = "0.2cm"
                layout.Cells(siteIndex, 0).RenderObject.Children.Add(energyHeading)
                layout.Cells(siteIndex, 0).RenderObject.Children.Add(renderCrossPlotTable("qryEnergyBreakdownCurrentAnnualCrossPlot"))

                Dim co2Heading As New RenderText("CO2 Emissions...")
                co2Heading.Style.Padding.Top = "0.2cm"
                layout.Cells(siteIndex, 0).RenderObject.Children.Add(co2Heading)
                layout.Cells(siteIndex, 0).RenderObject.Children.Add(renderCrossPlotTable("qryEnergyDeliveredCO2CurrentAnnualCrossPlot"))

                energyChart.RefreshData(True)
                co2Chart.RefreshData(True)
                ' Zoom is fitted only for the first site; later sites refresh their data without
                ' refitting.
                If siteIndex = 0 Then
                    energyChart.ZoomToFit(False)
                    co2Chart.ZoomToFit(False)
                End If

                layout.Cells(siteIndex, 1).RenderObject = renderChart(energyChart)
                layout.Cells(siteIndex, 2).RenderObject = renderChart(co2Chart)
            Next
        End With

        ' The break follows the whole layout table, so the next component starts on a new page.
        layout.BreakAfter = BreakEnum.Page
        area.Children.Add(layout)
        document.Body.Children.Add(area)
    End Sub

End Class
