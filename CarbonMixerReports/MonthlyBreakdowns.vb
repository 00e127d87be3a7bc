' Builds the monthly breakdown section, giving every site in qryTblSite_Sorted one table row with
' its scenario details and energy items, an energy summary chart and a CO2 emissions chart. render
' makes two passes over the sorted sites. The first selects and refreshes each scenario to create
' its charts, storing them by site ID so each kind can be zoomed as a set. The second selects each
' scenario again, reads its energy items through renderEnergyItemsTable and places the stored
' charts.
Imports C1.C1Preview
Public Class MonthlyBreakdowns
    Inherits ReportComponent

    Public Overrides Function getLabel() As String
        Return "Monthly Breakdowns"
    End Function

    Public Overrides Function getDescription() As String
        Return ""
    End Function

    Public Overrides Sub render(ByVal document As C1PrintDocument)
        Report.addSectionHeading(getLabel)

        Dim area As New RenderArea
        Dim introduction As New RenderParagraph
        With introduction.Content
            .AddText("The following shows the energy systems considered in each scenario, the resulting monthly energy supply/demand balance and the resulting monthly CO")
            ' The 2 is added as subscript, so the text reads as the chemical formula rather than
            ' "CO2".
            .AddText("2", TextPositionEnum.Subscript)
            .AddText(" emissions.")
        End With
        introduction.Style.Padding.Bottom = "0.3cm"

        area.Children.Add(introduction)

        ' Render the data for each scenario
        ' Presented in order of sites
        Dim energyResourcesByScenario As New System.Collections.Generic.Dictionary(Of Integer, chtCarbonMixer)
        ' Charts are keyed by site ID so the second pass can find each site's charts after
        ' zooming.
        Dim emissionsByScenario As New System.Collections.Generic.Dictionary(Of Integer, chtCarbonMixer)


        Dim tblSitesSorted As DataTable = CmData.dsQueries.Tables("qryTblSite_Sorted")
        ' SiteID is read as a string and parsed in both passes, so the column must hold integer
        ' text; a site ID that appears twice makes the dictionary Add calls throw.
        For Each siteRow As DataRow In tblSitesSorted.Rows
            ' Get the site ID
            Dim siteIDObject As Object = siteRow.Item("SiteID")

            ' Select it to be considered
            Dim siteID As Integer = Integer.Parse(siteRow.Field(Of String)("SiteID"))

            'NOTE: Performing the conversion saves doing it again elsewhere
            ' All subsequent access to the dataset could pull it from here
            CmData.SetCurrentScenario(siteID)
            ' Each scenario is selected and refreshed before its two charts are created from it.
            CmData.Refresh_ScenarioChange()

            ' Create the energy summary chart
            Dim energySummaryChart As chtCarbonMixer = createChart(chartType.ChtType.EnergySummary)
            energyResourcesByScenario.Add(siteID, energySummaryChart)

            ' Create the emissions chart
            Dim emissionsChart As chtCarbonMixer = createChart(chartType.ChtType.CO2Emission)
            emissionsByScenario.Add(siteID, emissionsChart)
        Next

        ' Zoom all charts, by category, to their required extents
        zoomAllChartsToFit(energyResourcesByScenario.Values)
        ' Both categories are zoomed only after every site's charts exist, so zoomAllChartsToFit
        ' receives the whole set of one kind at once.
        zoomAllChartsToFit(emissionsByScenario.Values)

        Dim mainTable As New RenderTable
        With mainTable
            ' Table rows follow the sorted table's row order, the same order in which the charts
            ' were made.
            For row As Integer = 0 To tblSitesSorted.Rows.Count - 1
                ' Select it to be considered
                Dim siteID As Integer = Integer.Parse(tblSitesSorted.Rows(row).Field(Of String)("SiteID"))

                'NOTE: Performing the conversion saves doing it again elsewhere
                ' All subsequent access to the dataset could pull it from here
                CmData.SetCurrentScenario(siteID)
                ' Selecting and refreshing again is needed because renderEnergyItemsTable reads
                ' qrySiteEnergyObjects from CmData, which the first pass left on the last site.
                CmData.Refresh_ScenarioChange()

                ' Column 1 - Scenario Details
                .Cells(row, 0).RenderObject = New RenderArea
                .Cells(row, 0).RenderObject.Children.Add(New RenderText(tblSitesSorted.Rows(row).Item("SiteName").ToString, Styles.bold))
                .Cells(row, 0).RenderObject.Children.Add(New RenderText(tblSitesSorted.Rows(row).Item("ScenarioDescription").ToString))
                .Cells(row, 0).RenderObject.Children.Add(renderEnergyItemsTable(CmData, Styles))

                ' Column 2 - Energy Supply
                .Cells(row, 1).RenderObject = renderChart(energyResourcesByScenario(siteID))

                ' Column 3 - Emissions
                .Cells(row, 2).RenderObject = renderChart(emissionsByScenario(siteID))
            Next
        End With

        ' The page break after the table makes the next section start on a new page.
        mainTable.BreakAfter = BreakEnum.Page

        area.Children.Add(mainTable)

        document.Body.Children.Add(area)
    End Sub

    ''' <summary>
    ''' Render the RenderTable
    ''' </summary>
    Private Function renderEnergyItemsTable(ByVal currentData As CarbonMixerDataEngine.clsCmData, ByVal tableStyles As ReportStyles, Optional ByVal showQuantity As Boolean = True, Optional ByVal showUnit As Boolean = True, Optional ByVal showLoad As Boolean = True, Optional ByVal showFloorArea As Boolean = True) As RenderTable
        ' Depending on requirements, we could have:
        ' Description        NO        unit        bHP.?    Litres        kg        kW Load
        Dim table As New RenderTable

        ' The optional flags drop columns, and each enabled column takes the next index; with
        ' showUnit False the columns are Description 0, no. 1, limit 2 and m2 3. The header and
        ' the data rows step col through the same flags in the same order, so they stay aligned.
        With table
            ' Style
            With .Style
                .Font = New Font("Trebuchet MS", 9)
                .TextAlignHorz = AlignHorzEnum.Center
                .TextAlignVert = AlignVertEnum.Center
                .Padding.All = "0.1cm"
            End With

            ' Header
            Dim col As Integer = 0
            .Cols(col).Style.TextAlignHorz = AlignHorzEnum.Left
            .Cols(col).Width = "4cm"
            ' Row 0 is the header row, so data rows are written from row 1 onward.
            .Cells(0, col).RenderObject = New RenderText("Description", tableStyles.tableHeader)

            If showQuantity Then
                col += 1
                .Cols(col).Style.TextAlignHorz = AlignHorzEnum.Right
                .Cells(0, col).RenderObject = New RenderText("no.", tableStyles.tableHeader)
            End If

            If showUnit Then
                col += 1
                .Cols(col).Width = "2cm"
                .Cells(0, col).RenderObject = New RenderText("unit", tableStyles.tableHeader)
            End If

            If showLoad Then
                col += 1
                .Cols(col).Style.TextAlignHorz = AlignHorzEnum.Right
                .Cells(0, col).RenderObject = New RenderText("limit", tableStyles.tableHeader)
            End If

            If showFloorArea Then
                col += 1
                .Cols(col).Style.TextAlignHorz = AlignHorzEnum.Right
                .Cells(0, col).RenderObject = New RenderText("m2", tableStyles.tableHeader)
            End If

            ' Render energy items
            Dim energyObjects As DataTable = currentData.dsQueries.Tables("qrySiteEnergyObjects")
            ' Data rows are offset by one for the header, and col is reset on each row before
            ' following the same flags as the header.
            For index As Integer = 0 To energyObjects.Rows.Count - 1
                col = 0
                .Cells(1 + index, col).Text = energyObjects.Rows(index).Item("Description").ToString
                If showQuantity Then
                    col += 1
                    .Cells(1 + index, col).Text = energyObjects.Rows(index).Item("Quantity").ToString
                End If

                If showUnit Then
                    col += 1
                    .Cells(1 + index, col).Text = energyObjects.Rows(index).Item("Unit").ToString
                End If

                If showLoad Then
                    col += 1
                    ' Load is shown as a whole percentage under the "limit" heading, e.g. 0.75
                    ' becomes "75%".
                    .Cells(1 + index, col).Text = Format(energyObjects.Rows(index).Item("Load"), "0%")
                End If

                If showFloorArea Then
                    col += 1
                    .Cells(1 + index, col).Text = energyObjects.Rows(index).Item("FloorArea").ToString
                End If
            Next
        End With

        ' Apply clean gridlines instead of basic style
        tableStyles.applyCleanGridlinesToTable(table)

        Return table
    End Function
End Class
