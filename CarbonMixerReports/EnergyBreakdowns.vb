' For every scenario in CmData, this switches the shared data to that scenario and renders its
' name, a demand table, a supply table and an energy-breakdown chart image. Both tables come from
' the same annual cross-plot query, transposed so that each energy object is a row and each period
' is a column. Each table then hides rows depending on whether the object is a building. Because
' renderScenario changes CmData's current scenario, every table and chart is built right after a
' switch, and CmData is left on the last scenario afterwards.
Imports C1.C1Preview
Imports CarbonMixerControls
Imports CarbonMixerDataEngine

Public Class EnergyBreakdowns : Inherits ReportComponent

    Public Overrides Function getLabel() As String
        Return "Energy Breakdowns"
    End Function

    Public Overrides Function getDescription() As String
        Return ""
    End Function

    Public Overrides Sub render(ByVal document As C1PrintDocument)
        ' The heading is kept together with the first scenario's area in both directions, so the
        ' section title is not stranded on a page apart from its first block. Later scenarios are
        ' not linked.
        Dim heading As RenderObject = Me.Report.addSectionHeading(getLabel())
        Dim firstScenario As Boolean = True

        For Each currentScenario As Scenario In CmData.scenarios
            Dim scenarioArea As RenderObject = renderScenario(currentScenario, document)
            If firstScenario Then
                scenarioArea.KeepTogether = heading
                heading.KeepTogether = scenarioArea
                firstScenario = False
            End If
        Next
    End Sub

    Private Function renderScenario(ByVal currentScenario As Scenario, ByVal document As C1PrintDocument) As RenderObject
        ' Switching and refreshing come first so that the query tables and energy systems read
        ' below reflect this scenario.
        CmData.SetCurrentScenario(currentScenario.SiteID)
        CmData.Refresh_ScenarioChange()

        Dim scenarioArea As New RenderArea
        Dim scenarioTitle As New RenderParagraph(Styles.heading3)
        scenarioTitle.Text = currentScenario.SiteName
        scenarioArea.Children.Add(scenarioTitle)

        Dim tablesArea As New RenderArea
        ' The tables take the left half; the chart image is placed at 54% of page width and Y 0,
        ' so it sits to the right of the tables at the top of the scenario block.
        tablesArea.Width = "50%"
        Dim demandsTable As RenderObject = generateEnergyDemandsTable(document)
        tablesArea.Children.Add(demandsTable)
        Dim supplyTable As RenderObject = generateEnergySupplyTable(document)
        tablesArea.Children.Add(supplyTable)

        Dim chart As chtCarbonMixer = createChart(Common.chartType.ChtType.EnergyBreakdown)
        chart.RefreshData(True)

        scenarioArea.Children.Add(tablesArea)
        tablesArea.KeepTogether = scenarioTitle

        ' The chart is exported as a 200x100 image and embedded as a static RenderImage.
        Dim chartImage As Drawing.Image = chart.C1Chart1.GetImage(New Drawing.Size(200, 100))
        Dim chartRender As New RenderImage(chartImage)
        chartRender.Y = 0
        chartRender.X = "page.width * .54"
        scenarioArea.Children.Add(chartRender)

        document.Body.Children.Add(scenarioArea)
        Return scenarioArea
    End Function

    Private Function generateEnergyDemandsTable(ByVal document As C1PrintDocument) As RenderObject
        Dim heading As New RenderParagraph(Styles.heading3)
        heading.Text = "Energy demands arise from:"
        Dim area As New RenderArea
        area.Children.Add(heading)
        area.Children.Add(generateSupplyOrDemandTable(False))
        Return area
    End Function

    Private Function generateEnergySupplyTable(ByVal document As C1PrintDocument) As RenderObject
        Dim heading As New RenderParagraph(Styles.heading3)
        heading.Text = "Energy supply is provided by:"
        Dim area As New RenderArea
        area.Children.Add(heading)
        area.Children.Add(generateSupplyOrDemandTable(True))
        Return area
    End Function

    Private Function generateSupplyOrDemandTable(ByVal supply As Boolean) As RenderObject
        Dim crossPlot As DataTable = CmData.dsQueries.Tables("qryEnergyBreakdownCurrentAnnualCrossPlot")
        Dim heading As String = "Supply"
        If Not supply Then
            heading = "Demand"
        End If

        Dim table As New ReportTable(New String() {})
        table.Style.FontSize = 8
        ' Row 0 is the header row: name, quantity and unit, then one column per cross-plot row
        ' starting at column 3.
        table.Cells(0, 0).Text = heading
        table.Cols(0).Width = "4cm"
        table.Cells(0, 1).Text = "Quantity"
        table.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Right
        table.Cells(0, 2).Text = "Unit"
        table.Cols(2).Width = "2cm"
        table.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Center

        ' The cross-plot is transposed. Cross-plot row r becomes table column r+3, headed by that
        ' row's first field, and cross-plot column c (c >= 1) becomes table row c. For example, 2
        ' cross-plot rows and 4 columns give object rows 1 to 3 and value columns 3 and 4. Null or
        ' DBNull values leave the cell blank; other values are parsed and shown to one decimal, so
        ' 12.345 becomes "12.3".
        For row As Integer = 0 To crossPlot.Rows.Count - 1
            table.Cells(0, 3 + row).Text = crossPlot.Rows(row).Field(Of String)(0)
            Dim periodName As String = crossPlot.Rows(row).Field(Of String)(0)
            table.Cols(row + 3).Style.TextAlignHorz = AlignHorzEnum.Right
            For col As Integer = 1 To crossPlot.Columns.Count - 1
                Dim value As Object = crossPlot.Rows(row)(col)
                If value IsNot Nothing AndAlso Not value.Equals(DBNull.Value) Then
                    Dim amount As Double = Double.Parse(CStr(value))
                    table.Cells(col, row + 3).Text = Format(amount, "0.0")
                End If
            Next
        Next

        Dim siteObjects As DataTable = CmData.dsQueries.Tables("qrySiteEnergyObjects")
        ' Each object row is labelled with the cross-plot column name minus its prefix. Its
        ' quantity and unit come from the matching energy system and its energy object.
        For col As Integer = 1 To crossPlot.Columns.Count - 1
            Dim objectName As String = removeNumberingFromEnergyObjectName(crossPlot.Columns(col).ColumnName)
            table.Cells(col, 0).Text = objectName
            Dim matchedSystem As EnergySystem = getEnergySystem(objectName)
            Dim foundObject As EnergyObject = CmData.EnergyObjectManager.GetEnergyObjectByName(matchedSystem.EnergyObjectName)
            table.Cells(col, 1).Text = Format(matchedSystem.Quantity, "")
            table.Cells(col, 2).Text = Format(foundObject.UnitOfMeasure, "")
            ' Both tables contain every object, and visibility does the split. In the supply table
            ' (True), building rows are hidden because True = True. In the demand table (False),
            ' non-building rows are hidden because False = False, leaving only buildings.
            If (foundObject.EnergyObjectType = EnergyObjectType.Building) = supply Then
                table.Rows(col).Visible = False
            End If
        Next

        Return table
    End Function

    ''' <summary>
    ''' Drops the first five characters; a name shorter than five characters throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Private Function removeNumberingFromEnergyObjectName(ByVal numberedName As String) As String
        Return numberedName.Substring(5)
    End Function

    ''' <summary>
    ''' Returns the first current energy system whose Description equals the name; no match throws,
    ''' which stops the whole render.
    ''' </summary>
    Private Function getEnergySystem(ByVal energyObjectName As String) As EnergySystem
        For Each candidate As EnergySystem In CmData.enSystemsCurrent
            If candidate.Description = energyObjectName Then
                Return candidate
            End If
        Next
        Throw New Exception("Could not find energyObject: " & energyObjectName)
    End Function

End Class
