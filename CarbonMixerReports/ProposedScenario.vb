' Builds the report section for the final scenario in CmData. render makes that scenario current,
' then lays out a summary block: CO2 and non-renewable graph images, a project details table and a
' baseline-versus-proposed reductions table. Below that it places demand and supply tables with a
' system energy chart beside them. Placement uses C1 Preview expressions such as "prev.y", so each
' object's position depends on the sibling added just before it, and the order of Children.Add
' calls matters.
Imports C1.C1Preview
Imports CarbonMixerDataEngine
Imports CarbonMixerControls
Imports System.Drawing
Public Class ProposedScenario
    Inherits ReportComponent

    Public Overrides Function getLabel() As String
        Return "Proposed Scenario"
    End Function

    Public Overrides Function getDescription() As String
        Return ""
    End Function

    Public Overrides Sub render(document As C1PrintDocument)
        ' The last scenario is made current, so the heading names the scenario whose index the
        ' reductions table reads.
        setFinalScenarioAsCurrent()
        Dim heading As String = getLabel() & " - " & CmData.CurrentScenario.SiteName
        Report.addSectionHeading(heading)

        'Summary section
        Dim figure As New RenderArea

        Dim renderHeading As New RenderParagraph(Styles.heading2)
        renderHeading.Text = "Summary"
        renderHeading.Style.Spacing.Bottom = "0.5cm"
        renderHeading.Style.Spacing.Top = "0cm"
        figure.Children.Add(renderHeading)

        'Graphs of relative annual energy usage
        Dim reductionGraphs As RenderObject = generateReductionGraphs(document)
        ' "prev.y" puts the graph box level with the Summary heading, and the 17cm X moves it to
        ' the right rather than below.
        reductionGraphs.Y = "prev.y"
        reductionGraphs.X = "17cm"
        figure.Children.Add(reductionGraphs)

        'Table of project details
        Dim projectDetailsTable As RenderObject = generateProjectDetailsTable(document)
        figure.Children.Add(projectDetailsTable)

        'Table of reductions
        Dim reductionsTable As RenderObject = generateReductionsTable(document)
        ' "prev.y" aligns this table with the top of the project details table, which is 30% wide,
        ' so X starts at roughly a third of the page width.
        reductionsTable.Y = "prev.y"
        reductionsTable.X = "page.width / 3.2" 'Set X to after project details table.
        figure.Children.Add(reductionsTable)
        document.Body.Children.Add(figure)

        'Energy demand and supply tables
        Dim energyTables As New RenderArea
        ' Holding the tables to half the page leaves room for the chart, which is placed at 62% of
        ' the page width.
        energyTables.Width = "50%"
        Dim demandsTable As RenderObject = generateEnergyDemandsTable(document)
        energyTables.Children.Add(demandsTable)
        Dim supplyTable As RenderObject = generateEnergySupplyTable(document)
        energyTables.Children.Add(supplyTable)

        Dim chart As chtCarbonMixer = createChart(Common.chartType.ChtType.DemandBarSystemEnergy)
        chart.RefreshData(True)
        ' The tables are added before the chart image so that the image's "prev.y" refers to them,
        ' putting the chart alongside.
        document.Body.Children.Add(energyTables)

        ' renderChart adds standard padding, spacing and a border; the width is then fixed at
        ' 12cm, and the top spacing lowers the chart from the tables' top edge.
        Dim chartImage As RenderImage = CType(renderChart(chart), RenderImage)
        chart.GetImage()
        chartImage.Width = "12cm"
        chartImage.Style.Spacing.Top = "1.275cm"
        chartImage.Y = "prev.y"
        chartImage.X = "page.width * .62"
        document.Body.Children.Add(chartImage)

    End Sub

    ''' <summary>
    ''' Makes a borderless two-column label/value list of ReportInput metadata with a bold 3cm label
    ''' column; the date shows as an abbreviated month, the day without a leading zero and a
    ''' four-digit year.
    ''' </summary>
    Private Function generateProjectDetailsTable(ByVal document As C1PrintDocument) As RenderObject

        Dim table As New RenderTable
        Dim cellWidth As String = "3cm"
        table.Cols(0).Width = cellWidth

        table.Width = "30%"

        table.Cols(0).Style.FontBold = True

        table.Style.GridLines.All = LineDef.Empty
        table.Cells(0, 0).Text = "Development"
        table.Cells(1, 0).Text = "Reference"
        table.Cells(2, 0).Text = "Assessor"
        table.Cells(3, 0).Text = "Date"
        table.Cells(0, 1).Text = ReportInput.ProjectName
        table.Cells(1, 1).Text = ReportInput.Reference
        table.Cells(2, 1).Text = ReportInput.Assessor
        table.Cells(3, 1).Text = Format(ReportInput.ReportDateTime, "MMM d yyyy")
        Return table
    End Function


    ''' <summary>
    ''' Reads the CO2 and Fossil chart sets at the last scenario index, which is the same scenario
    ''' render made current. At least one scenario is required.
    ''' </summary>
    Private Function generateReductionsTable(ByVal document As C1PrintDocument) As RenderObject
        'Table of reductions
        Dim CO2Baseline As String
        Dim CO2Change As String
        Dim CO2Total As String

        Dim FossilBaseline As String
        Dim FossilChange As String
        Dim FossilTotal As String

        Dim table As New ReportTable("", "Baseline", "Proposed", "Change")
        table.ColumnSizingMode = TableSizingModeEnum.Auto
        table.Width = "auto"

        Dim scenarioIndex As Integer = CmData.scenarios.Count - 1

        Dim co2Data As clsDataSeriesCollection = CmData.chartSets("CO2").data
        Dim co2PercentChange As Double = co2Data("PercentChange").yValues(scenarioIndex)
        ' "0%" multiplies by 100 and rounds, so -0.254 prints as "-25%"; the "0" format used for
        ' the absolute values turns 812.6 into "813".
        CO2Change = Format(co2PercentChange, "0%")
        Dim co2BaselineValue As Double = co2Data("BaseLine").yValues(scenarioIndex)
        CO2Baseline = Format(co2BaselineValue, "0")
        Dim co2TotalValue As Double = co2Data("Total").yValues(scenarioIndex)
        CO2Total = Format(co2TotalValue, "0")
        ' The Total series supplies the Proposed column.
        table.addRow("CO2 (Tonnes/yr)", CO2Baseline, CO2Total, CO2Change)

        Dim fossilData As clsDataSeriesCollection = CmData.chartSets("Fossil").data
        Dim fossilPercentChange As Double = fossilData("PercentChange").yValues(scenarioIndex)
        FossilChange = Format(fossilPercentChange, "0%")
        Dim fossilBaselineValue As Double = fossilData("BaseLine").yValues(scenarioIndex)
        FossilBaseline = Format(fossilBaselineValue, "0")
        Dim fossilTotalValue As Double = fossilData("Total").yValues(scenarioIndex)
        FossilTotal = Format(fossilTotalValue, "0")
        table.addRow("Non-ren (MWh/yr)", FossilBaseline, FossilTotal, FossilChange)

        Return table
    End Function


    ''' <summary>
    ''' Renders both charts to fixed 240 by 50 images stacked in one bordered area, which is then
    ''' given the same width as the images.
    ''' </summary>
    Private Function generateReductionGraphs(ByVal document As C1PrintDocument) As RenderObject
        Dim figure As New RenderArea
        figure.Style.Borders.All = LineDef.Default

        Dim CO2Graph As New chtCO2Emissions
        CO2Graph.Initialise(CmData, 100, -100)
        CO2Graph.RefreshData(True)

        Dim CO2GraphImage As New RenderImage(CO2Graph.C1Chart1.GetImage(New Size(240, 50)))
        figure.Children.Add(CO2GraphImage)

        Dim FossilGraph As New chtFossilFuel
        FossilGraph.Initialise(CmData, 100, -100)
        FossilGraph.RefreshData(True)
        Dim FossilGraphImage As New RenderImage(FossilGraph.C1Chart1.GetImage(New Size(240, 50)))
        figure.Children.Add(FossilGraphImage)

        figure.Width = FossilGraphImage.Width

        Return figure
    End Function

    ''' <summary>
    ''' Uses the shared table with supply False, which hides every non-Building row.
    ''' </summary>
    Private Function generateEnergyDemandsTable(ByVal document As C1PrintDocument) As RenderObject

        Dim renderHeading As New RenderParagraph(Styles.heading2)
        renderHeading.Text = "Energy demands arise from:"

        Dim figure As New RenderArea
        figure.Children.Add(renderHeading)
        figure.Children.Add(generateSupplyOrDemandTable(False))

        Return figure
    End Function

    ''' <summary>
    ''' Uses the same table with supply True, which hides the Building rows.
    ''' </summary>
    Private Function generateEnergySupplyTable(ByVal document As C1PrintDocument) As RenderObject

        Dim renderHeading As New RenderParagraph(Styles.heading2)
        renderHeading.Text = "Energy supply is provided by:"

        Dim figure As New RenderArea
        figure.Children.Add(renderHeading)
        figure.Children.Add(generateSupplyOrDemandTable(True))

        Return figure
    End Function

    ''' <summary>
    ''' render calls this before anything reads CurrentScenario or the current-scenario query
    ''' tables, so all of those follow the last scenario; Refresh_ScenarioChange is called after the
    ''' switch by SiteID.
    ''' </summary>
    Private Sub setFinalScenarioAsCurrent()
        Dim allScenarios As ScenarioCollection = CmData.scenarios
        Dim finalScenario As Scenario = allScenarios.Item(allScenarios.Count - 1)
        CmData.SetCurrentScenario(finalScenario.SiteID)
        CmData.Refresh_ScenarioChange()

    End Sub

    ''' <summary>
    ''' Searches backward from the second-to-last scenario and returns the first index flagged
    ''' Baseline; the last scenario is never checked. With flags [True, False, True, False] the
    ''' search starts at 2 and returns 2. With zero or one scenario, or no flag set, it returns 0.
    ''' </summary>
    Private Function getFinalBaselineScenarioIndex() As Integer

        Dim allScenarios As ScenarioCollection = CmData.scenarios
        If allScenarios.Count = 1 Then
            Return 0
        Else
            For i As Integer = allScenarios.Count - 2 To 0 Step -1
                Dim scenario As Scenario = allScenarios(i)
                If scenario.Baseline Then Return i
            Next
        End If
        Return 0

    End Function

    ''' <summary>
    ''' Transposes qryEnergyBreakdownCurrentAnnualCrossPlot. Each query row becomes a table column
    ''' from index 3 on, headed by its first field. Each later query column becomes a table row,
    ''' labelled with its energy object's name, quantity and unit. Both callers get identical cells,
    ''' and only row visibility differs.
    ''' </summary>
    Private Function generateSupplyOrDemandTable(supply As Boolean) As RenderObject

        Dim dtEnergyObjects As DataTable = CmData.dsQueries.Tables("qryEnergyBreakdownCurrentAnnualCrossPlot")

        Dim supplyOrDemand As String = "Supply"
        If Not supply Then
            supplyOrDemand = "Demand"

        End If

        Dim table As New ReportTable
        table.Style.FontSize = 8
        table.Cells(0, 0).Text = supplyOrDemand
        table.Cols(0).Width = "4cm"
        table.Cells(0, 1).Text = "Quantity"
        table.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Right
        table.Cells(0, 2).Text = "Unit"
        table.Cols(2).Width = "2cm"
        table.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Center
        ' Query row i fills column 3+i, so two query rows occupy columns 3 and 4, after the label,
        ' Quantity and Unit columns.
        For i As Integer = 0 To dtEnergyObjects.Rows.Count - 1
            table.Cells(0, 3 + i).Text = dtEnergyObjects.Rows(i).Field(Of String)(0)

            Dim properevengysystemname As String = dtEnergyObjects.Rows(i).Field(Of String)(0)

            table.Cols(i + 3).Style.TextAlignHorz = AlignHorzEnum.Right
            For j As Integer = 1 To dtEnergyObjects.Columns.Count - 1
                Dim value As Object = dtEnergyObjects.Rows(i).Item(j)

                ' Nothing and DBNull leave the cell blank; other values are parsed as Double and
                ' shown with one decimal, so 12.345 becomes "12.3".
                If (Not value Is Nothing) AndAlso (Not value.Equals(DBNull.Value)) Then
                    Dim amount As Double = Double.Parse(value)
                    table.Cells(j, 3 + i).Text = Format(amount, "0.0")

                End If

            Next 'j


        Next i


        Dim dtSiteEnergyObjects As DataTable = CmData.dsQueries.Tables("qrySiteEnergyObjects")       'Grab the energy objects table
        For i As Integer = 1 To dtEnergyObjects.Columns.Count - 1
            Dim energyObjectName As String = removeNumberingFromEnergyObjectName(dtEnergyObjects.Columns(i).ColumnName)
            table.Cells(i, 0).Text = energyObjectName
            ' getEnergySystem throws when no current system matches, and that exception propagates
            ' out of render.
            Dim energySystem As EnergySystem = getEnergySystem(energyObjectName)

            'Assumes that the energy object will appear exactly 1 time in the list...

            Dim energyObject As EnergyObject = CmData.EnergyObjectManager.GetEnergyObjectByName(energySystem.EnergyObjectName)


            table.Cells(i, 1).Text = Format(energySystem.Quantity, "")
            table.Cells(i, 2).Text = Format(energyObject.UnitOfMeasure, "")

            'Buildings only appear in the demand table, everything else only in the supply table
            If (energyObject.EnergyObjectType = EnergyObjectType.Building) = supply Then
                table.Rows.Item(i).Visible = False
            End If

        Next
        Return table
    End Function

    ''' <summary>
    ''' Drops the first five characters of the column name; a name shorter than five characters
    ''' raises ArgumentOutOfRangeException.
    ''' </summary>
    Private Function removeNumberingFromEnergyObjectName(numberedName As String) As String

        Return numberedName.Substring(5)
    End Function

    ''' <summary>
    ''' Does a linear search on exact Description equality, so the first of any duplicates wins.
    ''' </summary>
    Private Function getEnergySystem(energyObjectName As String) As EnergySystem
        'Find the corresponding enSystem
        For Each enSystem As EnergySystem In CmData.enSystemsCurrent
            If enSystem.Description = energyObjectName Then
                Return enSystem
            End If
        Next
        Throw New Exception("Could not find energyObject: " & energyObjectName)
    End Function
End Class
