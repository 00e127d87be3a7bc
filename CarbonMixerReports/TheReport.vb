' Builds a paginated print document that summarises a project's energy scenarios, using the C1
' preview library. It covers a cover page, a proposed-scenario summary, per-scenario sections,
' comparison charts, feed-in tariff analysis, appendices, and page headers and footers. The
' constructor works on a deep clone of the project data, so scenarios can be switched freely while
' rendering; site layout images instead switch the original data and the console display, and
' generateReportDocument puts these back in its Finally block. initialise must supply the report
' input before generateReportDocument runs, and that method then calls the section builders in a
' fixed order, each guarded by a configuration option. The section methods share the document,
' style set, outline numbering and progress dialog held in fields, and attach their outline nodes
' beneath the most recently added top-level node.
Imports System.Collections.ObjectModel
Imports C1.C1Preview
Imports C1.C1Preview.DataEngine
Imports CarbonMixerDataEngine
Imports Common
Imports CarbonMixerDataEngine.FileManager
Imports CarbonMixerControls
Imports System.Drawing

''' <summary>
''' Report builder whose fields hold the document, styles, data copies and progress state shared by
''' every section method; the sections append to the document in the order they are called.
''' </summary>
Public Class TheReport
    ''' <summary>
    ''' The print document being built. It is created fresh in generateReportDocument, and every add
    ''' method appends to its Body or Outlines, so none of them may run before it exists.
    ''' </summary>
    Dim document As C1PrintDocument
    ''' <summary>
    ''' Paragraph styles bound to the current document (heading1 to heading3, report title, bold);
    ''' they are created alongside the document because their constructor takes it.
    ''' </summary>
    Dim styles As ReportStyles
    ''' <summary>
    ''' Deep clone of the source data. Sections call SetCurrentScenario and refresh methods on this
    ''' copy for each scenario, and turnOffFeedInTariffs blanks its incentives tables, all without
    ''' touching the caller's data.
    ''' </summary>
    Dim CmData As clsCmData
    ''' <summary>
    ''' Supplies section numbers. It is shared by every section, so numbering follows the order in
    ''' which sections are added, and startSubSection and endSubSection calls are paired around each
    ''' group of child headings.
    ''' </summary>
    Dim outlineNumbers As New OutlineNumberSequence
    Dim options As ReportConfigOptions
    Dim reportInput As ReportInput
    ''' <summary>
    ''' Created in generateReportDocument with the step count from calculateProgressIncrements. Each
    ''' nextTask call advances it, and the Finally block closes it even when a section throws.
    ''' </summary>
    Dim progressDialog As dlgProgress
    ''' <summary>
    ''' The caller's own data. It is used for layout images, file names and getCMData, and its
    ''' current scenario is put back after generation.
    ''' </summary>
    Dim originalCMData As clsCmData
    Dim console As consoleScenariosAndEnergyObjects
    ''' <summary>
    ''' Size of the comparison and summary charts as measurement strings. generateReportDocument
    ''' raises both to 19cm by 10cm when there are more than three scenarios, so the bars stay
    ''' readable.
    ''' </summary>
    Dim comparisonChartWidth As String = "9.5cm"
    Dim comparisonChartHeight As String = "5cm"
    ''' <summary>
    ''' Incentives table names keyed by scenario SiteID, filled by turnOffFeedInTariffs so
    ''' restoreFeedInTariffs can put them back. Dictionary.Add throws on a repeated key, so turning
    ''' tariffs off twice without restoring them fails.
    ''' </summary>
    Dim tariffs As New Dictionary(Of Integer, String)
    ''' <summary>
    ''' Fallback images loaded on first use and cached after the first successful load; they stay
    ''' Nothing if the resource file cannot be read.
    ''' </summary>
    Dim defaultCoverImage As Image
    Dim defaultCompanyLogo As Image


    ''' <summary>
    ''' Clones the source so that scenario switching during generation works on a private copy. The
    ''' original is kept so the user's view can be restored and so images can be taken from the
    ''' console.
    ''' </summary>
    Sub New(ByVal sourceData As clsCmData, ByVal options As ReportConfigOptions, ByVal console As consoleScenariosAndEnergyObjects)
        Me.CmData = sourceData.deepClone
        Me.options = options
        originalCMData = sourceData
        Me.console = console
    End Sub


    ''' <summary>
    ''' Must be called before generateReportDocument, because the getProject helper functions read
    ''' this input's fields on the first cover page or header access.
    ''' </summary>
    Sub initialise(ByVal reportInput As ReportInput)
        Me.reportInput = reportInput
    End Sub

    ''' <summary>
    ''' Runs the whole build. It refreshes queries on the clone first, so every section reads
    ''' current results. Sections are then added in document order, each guarded by its option, and
    ''' the progress dialog counts steps worked out in advance. Whatever happens, the Finally block
    ''' closes the dialog and returns the original data to the scenario it showed on entry. For
    ''' example, with five scenarios the comparison charts become 19cm by 10cm; with three they stay
    ''' 9.5cm by 5cm.
    ''' </summary>
    Function generateReportDocument() As C1PrintDocument
        CmData.UpdateQueries()
        If CmData.scenarios.Count > 3 Then
            comparisonChartWidth = "19cm"
            comparisonChartHeight = "10cm"
        End If

        ' Captured before any section runs, because addScenarioLayoutImage changes the original
        ' data's current scenario.
        Dim originalScenarioID As Integer = originalCMData.CurrentScenario.SiteID
        progressDialog = New Common.dlgProgress("Generating Report", calculateProgressIncrements)
        Try
            progressDialog.nextTask("Initialising report document")

            document = New C1PrintDocument
            ' Styles are built from the new document, so they must be created after it and before
            ' any section uses a heading style.
            styles = New ReportStyles(document)
            setupPageLayout()

            If options.includeCoverPage Then
                progressDialog.nextTask("Adding cover page")
                addCoverPage()
            End If

            If options.includeProposedScenario Then
                progressDialog.nextTask("Adding proposed scenario page")
                addProposedScenario()
            End If

            ' These four check their own options internally, which is why they are not wrapped in
            ' If blocks here.
            addScenarios()
            addComparisons()
            addFeedInTariff()
            addAppendices()

            If options.includeHeadersAndFooters Then
                progressDialog.nextTask("Adding page headers and footers")
                addPageHeaders()
                addPageFooters()
            End If
        Finally
            progressDialog.Close()
            ' set this back to the original scenario
            originalCMData.SetCurrentScenario(originalScenarioID)
            ' Refresh_All(True, True) runs after the switch back, the same pairing
            ' addScenarioLayoutImage uses each time it changes the original data's scenario.
            originalCMData.Refresh_All(True, True)
        End Try

        Return document
    End Function

    ''' <summary>
    ''' Returns the options object passed to the constructor itself, not a copy, so changes made by
    ''' the caller are seen here.
    ''' </summary>
    Function getConfigOptions() As ReportConfigOptions
        Return options
    End Function

    ''' <summary>
    ''' A4 portrait with 2cm top and bottom margins and 1cm side margins. The base font of 10pt
    ''' applies wherever a style or table does not set its own size.
    ''' </summary>
    Private Sub setupPageLayout()
        ' set the default font
        document.Style.FontSize = 10

        ' set page margins and paper size
        With document.PageLayout.PageSettings
            .TopMargin = "2cm"
            .BottomMargin = "2cm"
            .LeftMargin = "1cm"
            .RightMargin = "1cm"
            .PaperKind = Printing.PaperKind.A4
            .Landscape = False
        End With
    End Sub

    ''' <summary>
    ''' Cover page: the project name as title, a cover image filling 70% of the page height, then a
    ''' two-sided details table. The title paragraph also becomes the "Cover Page" outline entry.
    ''' </summary>
    Private Sub addCoverPage()
        ' page title
        Dim p As New RenderParagraph(styles.reportTitle)
        p.Text = getProjectName()
        p.Style.Spacing.Top = "1cm"

        ' add to document, add outline node
        document.Body.Children.Add(p)
        document.Outlines.Add("Cover Page", p)

        ' cover image
        Dim coverTable As New RenderTable
        ' The image sits in a single cell spanning two columns, so BestFit can scale it to the 70%
        ' height while centring it both ways.
        With coverTable
            .Height = "70%"
            .Style.Spacing = New Offsets("0", "0.2cm", "0", "0.2cm")
            With .Cells(0, 0)
                With .Style.ImageAlign
                    .AlignHorz = ImageAlignHorzEnum.Center
                    .AlignVert = ImageAlignVertEnum.Center
                    .BestFit = True
                End With
                .SpanCols = 2
                .Image = getCoverImage()
            End With
        End With
        document.Body.Children.Add(coverTable)

        ' the details table in the bottom half
        Dim detailsTable As New RenderTable
        ' Columns 0 and 2 are bold labels and columns 1 and 3 hold values. The white 0.2cm
        ' gridlines act as spacing, not visible rules. Rows 2 to 4 of column 3 hold the email,
        ' phone and company under the single "Point of contact:" label.
        With detailsTable
            'table style
            .Style.FontSize = 9
            .Style.GridLines.All = New LineDef("0.2cm", Color.White)
            .Cols(0).Style.FontBold = True
            .Cols(0).SizingMode = TableSizingModeEnum.Auto
            .Cols(1).Style.Padding.Left = "1cm"
            .Cols(2).Style.FontBold = True
            .Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right

            .Cells(0, 0).Text = "Date:"
            .Cells(0, 1).Text = Format(getReportDateTime, "MMM d yyyy HH:mm")
            .Cells(1, 0).Text = "Location:"
            .Cells(1, 1).Text = getProjectLocation()
            .Cells(2, 0).Text = "Report reference:"
            .Cells(2, 1).Text = getProjectReference()

            .Cells(0, 2).Text = "Prepared by:"
            .Cells(0, 3).Text = getProjectAssessor()
            .Cells(1, 2).Text = "Point of contact:"
            .Cells(1, 3).Text = getProjectUserName()
            .Cells(2, 3).Text = getProjectEmail()
            ' When an address is present, the cell's plain text is replaced by a RenderText
            ' carrying a mailto hyperlink built from the same address.
            If Not String.IsNullOrEmpty(getProjectEmail) Then
                Dim linkText As New RenderText(getProjectEmail)
                Dim mailto As C1LinkTarget = New C1LinkTargetFile("mailto:" & getProjectEmail)
                linkText.Hyperlink = New C1Hyperlink(mailto)
                .Cells(2, 3).RenderObject = linkText
            End If
            .Cells(3, 3).Text = getProjectPhone()
            .Cells(4, 3).Text = getCompanyName()

            .Cells(3, 0).Text = "Client:"
            .Cells(3, 1).Text = getProjectClientName()

        End With
        document.Body.Children.Add(detailsTable)

    End Sub

    ''' <summary>
    ''' Makes the final scenario current on the clone first, so the headline figures, reduction
    ''' graphs, energy chart and supply and demand tables all describe that scenario.
    ''' </summary>
    Private Sub addProposedScenario()
        setFinalScenarioAsCurrent()

        Dim sectionNumber As String = outlineNumbers.nextSection
        Dim title As String = sectionNumber & " Proposed Scenario - " & CmData.CurrentScenario.SiteName
        Dim heading As New RenderParagraph(styles.heading1)
        heading.Text = title
        heading.BreakBefore = BreakEnum.Page
        document.Body.Children.Add(heading)
        document.Outlines.Add(title, heading)

        Dim summaryHeading As New RenderParagraph(styles.heading3)
        summaryHeading.Text = "Summary"
        document.Body.Children.Add(summaryHeading)

        ' project details and headline figures side by side
        Dim summaryArea As New RenderArea
        summaryArea.Stacking = StackingRulesEnum.InlineLeftToRight

        Dim detailsTable As New RenderTable
        With detailsTable
            .Style.GridLines.Vert = New LineDef("0.125cm", Color.White)
            .Style.GridLines.Horz = New LineDef("0.125cm", Color.White)
            .Width = "9.15cm"
            .ColumnSizingMode = TableSizingModeEnum.Auto
            .Cols(0).Style.FontBold = True
            .Cells(0, 0).Text = "Development:"
            .Cells(0, 1).Text = getProjectName()
            .Cells(1, 0).Text = "Reference:"
            .Cells(1, 1).Text = getProjectReference()
            .Cells(2, 0).Text = "Assessor:"
            .Cells(2, 1).Text = getProjectAssessor()
            .Cells(3, 0).Text = "Date:"
            .Cells(3, 1).Text = Format(getReportDateTime, "dd/MM/yyyy")
        End With
        summaryArea.Children.Add(detailsTable)

        ' headline figures of the final scenario
        Dim finalIndex As Integer = CmData.scenarios.Count - 1

        Dim co2Data As clsDataSeriesCollection = CmData.chartSets("CO2").data
        Dim co2Change As Double = co2Data("PercentChange").yValues(finalIndex)
        ' The "0%" format multiplies by 100, so a change of -0.4 shows as "-40%".
        Dim co2ChangeText As String = Format(co2Change, "0%")
        Dim co2BaselineFormat As String = "0"
        Dim co2Baseline As Double = co2Data("BaseLine").yValues(finalIndex)
        ' Values under 10 get one decimal place so they do not round to a misleading whole number:
        ' a baseline of 7.46 shows as "7.5", while 123.4 shows as "123". The totals and the fossil
        ' figures below follow the same rule.
        If co2Baseline < 10 Then
            co2BaselineFormat = "0.0"
        End If
        Dim co2BaselineText As String = Format(co2Baseline, co2BaselineFormat)
        Dim co2TotalFormat As String = "0"
        Dim co2Total As Double = co2Data("Total").yValues(finalIndex)
        If co2Total < 10 Then
            co2TotalFormat = "0.0"
        End If
        Dim co2TotalText As String = Format(co2Total, co2TotalFormat)

        Dim fossilData As clsDataSeriesCollection = CmData.chartSets("Fossil").data
        Dim fossilChange As Double = fossilData("PercentChange").yValues(finalIndex)
        Dim fossilChangeText As String = Format(fossilChange, "0%")
        Dim fossilBaselineFormat As String = "0"
        Dim fossilBaseline As Double = fossilData("BaseLine").yValues(finalIndex)
        If fossilBaseline < 10 Then
            fossilBaselineFormat = "0.0"
        End If
        Dim fossilBaselineText As String = Format(fossilBaseline, fossilBaselineFormat)
        Dim fossilTotalFormat As String = "0"
        Dim fossilTotal As Double = fossilData("Total").yValues(finalIndex)
        If fossilTotal < 10 Then
            fossilTotalFormat = "0.0"
        End If
        Dim fossilTotalText As String = Format(fossilTotal, fossilTotalFormat)

        ' Row 0 and column 0 are bold headings and the figures are right-aligned. The top and
        ' bottom rules use the default line, while the white gridlines only space the cells apart.
        Dim comparisonTable As New RenderTable
        With comparisonTable
            .Style.Spacing.Left = "0cm"
            .Style.TextAlignHorz = AlignHorzEnum.Right
            .ColumnSizingMode = TableSizingModeEnum.Auto
            .Width = "auto"
            .Style.GridLines.Vert = New LineDef("0.25cm", Color.White)
            .Style.GridLines.Horz = New LineDef("0.125cm", Color.White)
            .Rows(0).Style.FontBold = True
            .Cols(0).Style.FontBold = True
            .Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
            .Style.GridLines.Top = LineDef.Default
            .Style.GridLines.Bottom = LineDef.Default
            .Cells(0, 1).Text = "Baseline"
            .Cells(0, 2).Text = "Proposed"
            .Cells(0, 3).Text = "Change"
            .Cells(1, 0).Text = "CO2 (Tonnes/yr)"
            .Cells(1, 1).Text = co2BaselineText
            .Cells(1, 2).Text = co2TotalText
            .Cells(1, 3).Text = co2ChangeText
            .Cells(2, 0).Text = "Non-ren (MWh/yr)"
            .Cells(2, 1).Text = fossilBaselineText
            .Cells(2, 2).Text = fossilTotalText
            .Cells(2, 3).Text = fossilChangeText
        End With
        summaryArea.Children.Add(comparisonTable)
        document.Body.Children.Add(summaryArea)

        addReductionGraphs()

        ' annual energy breakdown of the proposed scenario
        Dim energyChart As New chtEnergyAnnualBreakdown
        energyChart.Initialise(CmData)
        energyChart.RefreshData(True)
        energyChart.ZoomToFit(False)
        Dim energyChartImage As RenderImage = scaledChartImage(energyChart, "12cm", "7cm")
        energyChartImage.Style.Borders.All = LineDef.Default
        energyChartImage.Style.Spacing.Top = "0.5cm"
        document.Body.Children.Add(energyChartImage)

        addEnergyDemandsTable()
        addEnergySupplyTable()
    End Sub

    ''' <summary>
    ''' Adds one row per result of ScenarioComparison.compareAll: the compared scenario's name, its
    ''' description and a nested area listing each difference. A difference with an affected system
    ''' is prefixed by that system's description in bold, and a comparison with no differences shows
    ''' "None".
    ''' </summary>
    Private Sub addScenarioComparisonsTable()
        Dim tableData() As String = {"Label", "Description", "Changes"}
        Dim table = New ReportTable(tableData)
        table.Style.GridLines.Horz = LineDef.Default
        table.Style.GridLines.Vert = LineDef.Empty
        Dim iRow = 1

        For Each comparison As ScenarioComparison In ScenarioComparison.compareAll(CmData)
            Dim changes As New RenderArea
            If comparison.Differences.Count = 0 Then
                Dim changeText As New RenderParagraph()
                changeText.Text = "None"
                changes.Children.Add(changeText)
            End If
            For Each diff As Difference In comparison.Differences
                Dim changeText As New RenderParagraph()
                If Not diff.AffectedSystem Is Nothing Then
                    changeText.Content.Add(New ParagraphText(diff.AffectedSystem.Description & ": ", styles.bold))
                End If
                changeText.Content.Add(New ParagraphText(diff.ChangeDescription))
                changes.Children.Add(changeText)
            Next
            table.addRow(comparison.Compared.SiteName, comparison.Compared.ScenarioDescription, changes)
            iRow += 1
        Next

        ' add to doc
        document.Body.Children.Add(table)
    End Sub

    ''' <summary>
    ''' Refreshes the original data, then captures the console desktop panel as it stands and
    ''' appends the image with no heading or scaling.
    ''' </summary>
    Private Sub addSiteImage()
        originalCMData.Refresh_All(True, True)

        Dim img As Image = console.DesktopPanel.getImage
        Dim rp As New C1.C1Preview.RenderImage(img)
        document.Body.Children.Add(rp)

    End Sub

    ''' <summary>
    ''' The whole scenarios block is skipped when includeScenarios is off; otherwise each
    ''' sub-section checks its own option. The summary sub-section adds a page-broken heading, the
    ''' comparisons table and four comparison charts in one left-to-right flow.
    ''' </summary>
    Private Sub addScenarios()
        If options.includeScenarios = False Then Exit Sub

        If options.includeScenarioSummaryTable Then
            progressDialog.nextTask("Adding scenario summary table")
            Dim sectionNumber As String = outlineNumbers.nextSection
            Dim title As String = sectionNumber & " Scenarios Considered"
            Dim heading As New RenderParagraph(styles.heading1)
            heading.Text = title
            heading.BreakBefore = BreakEnum.Page
            document.Body.Children.Add(heading)
            document.Outlines.Add(title, heading)

            ' make the table and add cells ...
            addScenarioComparisonsTable()

            Dim chartArea As New C1.C1Preview.RenderArea
            chartArea.Style.Spacing.Top = "0.5cm"
            chartArea.Stacking = StackingRulesEnum.InlineLeftToRight
            renderChart(chartType.ChtType.TotalCO2, chartArea)
            renderChart(chartType.ChtType.CapitalCosts, chartArea)
            renderChart(chartType.ChtType.Costs, chartArea)
            renderChart(chartType.ChtType.Payback, chartArea)

            document.Body.Children.Add(chartArea)
        End If

        If options.includeScenarioLayoutImages Then
            addScenarioLayoutImages()
        End If

        If options.includeScenarioEnergyBreakdowns Then
            addEnergyBreakdowns()
        End If

        If options.includeScenarioMonthlyBreakdowns Then
            addMonthlyBreakdowns()
        End If

        If options.includeScenarioEnergyBalance Then
            addScenarioEnergyBalance()
        End If
    End Sub

    ''' <summary>
    ''' Adds a page-broken section with one image per included scenario. The first image is tied to
    ''' the section heading in both directions, so the heading is never left alone at the bottom of
    ''' a page.
    ''' </summary>
    Private Sub addScenarioLayoutImages()
        Dim sectionNumber As String = outlineNumbers.nextSection
        Dim title As String = sectionNumber & " Scenario Site Layouts"
        Dim heading As New RenderParagraph(styles.heading1)
        heading.Text = title
        heading.BreakBefore = BreakEnum.Page
        document.Body.Children.Add(heading)
        document.Outlines.Add(title, heading)

        Dim finalScenario As Scenario = getFinalScenario()
        Dim baselineOfFinal As Scenario = getBaselineOfFinalScenario()

        ' Sub-section numbering is opened before the loop and closed after it, so the per-scenario
        ' headings are numbered under this section.
        outlineNumbers.startSubSection()
        Dim first As Boolean = True
        For Each scen As Scenario In CmData.scenarios
            ' This filter is shared by the layout, breakdown, monthly and balance sections. For
            ' example, with scenarios A (baseline), B and C and onlyIncludeProposedScenario set,
            ' only A and C pass; with the option off, all three pass.
            If options.onlyIncludeProposedScenario = False OrElse _
               scen.SiteID = finalScenario.SiteID OrElse _
               scen.SiteID = baselineOfFinal.SiteID Then
                progressDialog.nextTask("Adding scenario site layout image: " & scen.SiteName)
                Dim imageRenderObject As RenderObject = addScenarioLayoutImage(scen)
                If first Then
                    imageRenderObject.KeepTogether = heading
                    heading.KeepTogether = imageRenderObject
                    first = False
                End If
            End If
        Next
        outlineNumbers.endSubSection()

    End Sub

    ''' <summary>
    ''' The charts are created and zoomed once across all scenarios, then refreshed per scenario
    ''' inside addEnergyBreakdownForScenario, so every scenario's bars share one scale and can be
    ''' compared directly.
    ''' </summary>
    Private Sub addEnergyBreakdowns()
        ' build up energy annual charts for each scenario together in the doc
        Dim sectionNumber As String = outlineNumbers.nextSection
        Dim title As String = sectionNumber & " Energy and CO2 Breakdowns"
        Dim heading As New RenderParagraph(styles.heading1)
        heading.Text = title
        heading.BreakBefore = BreakEnum.Page
        document.Body.Children.Add(heading)
        document.Outlines.Add(title, heading)

        ' initalise charts that we'll re-use for each scenario
        Dim energyChart As New chtEnergyAnnualBreakdown
        energyChart.Initialise(CmData)
        energyChart.ZoomToFitAllScenarios()
        Dim co2Chart As New chtCO2AnnualBreakdown
        co2Chart.Initialise(CmData)
        co2Chart.ZoomToFitAllScenarios()

        Dim finalScenario As Scenario = getFinalScenario()
        Dim baselineOfFinal As Scenario = getBaselineOfFinalScenario()


        outlineNumbers.startSubSection()
        Dim first As Boolean = True
        For Each scen As Scenario In CmData.scenarios
            If options.onlyIncludeProposedScenario = False OrElse _
               scen.SiteID = finalScenario.SiteID OrElse _
               scen.SiteID = baselineOfFinal.SiteID Then
                progressDialog.nextTask("Adding scenario energy breakdowns: " & scen.SiteName)
                Dim energyBarchartRenderObject As RenderObject = addEnergyBreakdownForScenario(scen, energyChart, co2Chart)
                If first Then
                    energyBarchartRenderObject.KeepTogether = heading
                    heading.KeepTogether = energyBarchartRenderObject
                    first = False
                End If
            End If
        Next
        outlineNumbers.endSubSection()
    End Sub

    ''' <summary>
    ''' Unlike the other per-scenario methods, this switches the original data rather than the
    ''' clone, because the image is taken from the console's desktop panel, which is refreshed after
    ''' the switch. The heading and a half-width image share an area that never splits vertically.
    ''' That area is returned so the caller can keep the first one with the section heading.
    ''' </summary>
    Private Function addScenarioLayoutImage(ByVal scen As Scenario) As RenderObject
        originalCMData.SetCurrentScenario(scen.SiteID)
        originalCMData.Refresh_All(True, True)

        ' refresh the console with the new scenario
        console.DesktopPanel.refreshDisplay()

        Dim sectionNumber As String = outlineNumbers.nextSection
        ' scenario page heading
        Dim heading As New RenderParagraph(styles.heading2)
        heading.Text = sectionNumber & " " & scen.SiteName
        ' add heading to the TOC
        Dim lastOutlineNode As OutlineNode = document.Outlines(document.Outlines.Count - 1)
        lastOutlineNode.Children.Add(heading.Text, heading)

        ' grab the image, scale it down and put it in a render area so that it's kept with its heading
        Dim flowArea As New RenderArea
        flowArea.SplitVertBehavior = SplitBehaviorEnum.Never

        Dim img As Image = console.DesktopPanel.getImage
        Dim imageRenderObject As New RenderImage(img)
        imageRenderObject.Width = "50%"

        ' add image and heading to the area
        flowArea.Children.Add(heading)
        flowArea.Children.Add(imageRenderObject)

        ' add the area to the document
        document.Body.Children.Add(flowArea)
        Return flowArea
    End Function

    ''' <summary>
    ''' This method relies upon the charts being properly initialised and zoomed by the caller, so that the same
    ''' chart instances can be refreshed for each scenario and keep the same scale
    ''' </summary>
    ''' <param name="scen"></param>
    ''' <param name="energyBalanceChart"></param>
    ''' <param name="co2Chart"></param>
    ''' <remarks></remarks>
    Private Function addEnergyBreakdownForScenario(ByVal scen As Scenario, _
                      ByVal energyBalanceChart As chtCarbonMixer, _
                      ByVal co2Chart As chtCarbonMixer) As RenderObject
        ' Switching the clone's current scenario and refreshing it is what changes the data the
        ' reused charts see on their next RefreshData.
        CmData.SetCurrentScenario(scen.SiteID)
        CmData.Refresh_ScenarioChange()

        Dim sectionNumber As String = outlineNumbers.nextSection
        Dim heading As New RenderParagraph(styles.heading2)
        heading.Text = sectionNumber & " " & scen.SiteName
        Dim lastOutlineNode As OutlineNode = document.Outlines(document.Outlines.Count - 1)
        lastOutlineNode.Children.Add(heading.Text, heading)

        energyBalanceChart.RefreshData(True)

        ' The heading and the pair of bar charts are kept in one unsplittable area, with the two
        ' 9.5cm charts side by side in the inner left-to-right area. Only this outer area is
        ' returned, for the caller's keep-with-heading link.
        Dim barChartArea As New RenderArea
        barChartArea.SplitVertBehavior = SplitBehaviorEnum.Never

        Dim barChartSubArea As New RenderArea
        barChartSubArea.Stacking = StackingRulesEnum.InlineLeftToRight
        Dim energyBarChartImage As RenderImage = scaledChartImage(energyBalanceChart, "9.5cm", "5cm")
        energyBarChartImage.Style.Borders.All = LineDef.Default
        energyBarChartImage.Style.Spacing.Right = "0.5cm"
        barChartSubArea.Children.Add(energyBarChartImage)

        co2Chart.RefreshData(True)

        Dim co2ChartImage As RenderImage = scaledChartImage(co2Chart, "9.5cm", "5cm")
        co2ChartImage.Style.Borders.All = LineDef.Default
        barChartSubArea.Children.Add(co2ChartImage)

        barChartArea.Children.Add(heading)
        barChartArea.Children.Add(barChartSubArea)

        ' add the bar charts to the document
        document.Body.Children.Add(barChartArea)

        ' Energy Demands vs Supply Table

        Dim energySupplyDemandHeading As New RenderParagraph(styles.heading3)
        energySupplyDemandHeading.Text = "Energy Demands and Supplies"
        document.Body.Children.Add(energySupplyDemandHeading)
        ' The supply and demand table and the CO2 cross-plot table each follow their own heading.
        ' Each pair is linked in both directions, so neither heading ends a page alone.
        Dim demandsTable As RenderObject = generateSupplyAndDemandTable()
        document.Body.Children.Add(demandsTable)
        demandsTable.KeepTogether = energySupplyDemandHeading
        energySupplyDemandHeading.KeepTogether = demandsTable


        ' CO2 Crossplot tables
        Dim co2CrossplotHeading As New RenderParagraph(styles.heading3)
        co2CrossplotHeading.Text = "CO2 Emissions"
        document.Body.Children.Add(co2CrossplotHeading)
        ' The query name selects the CO2 cross-plot results for the current scenario, which the
        ' refresh at the start of this method brought up to date.
        Dim crossPlotTable As RenderObject = renderCrossPlotTable("qryEnergyDeliveredCO2CurrentAnnualCrossPlot")
        document.Body.Children.Add(crossPlotTable)
        crossPlotTable.KeepTogether = co2CrossplotHeading
        co2CrossplotHeading.KeepTogether = crossPlotTable
        Return barChartArea
    End Function

    ''' <summary>
    ''' Page-broken section with a short preamble (CO2 with a subscript 2), followed, for each
    ''' included scenario, by the monthly energy and CO2 charts and the scenario's energy items
    ''' table. As with the annual breakdowns, both charts are zoomed over all scenarios once and
    ''' refreshed per scenario.
    ''' </summary>
    Private Sub addMonthlyBreakdowns()
        ' build up energy monthly charts for each scenario together in the doc
        Dim sectionNumber As String = outlineNumbers.nextSection
        Dim title As String = sectionNumber & " Energy and CO2 Monthly"
        Dim heading As New RenderParagraph(styles.heading1)
        heading.Text = title
        heading.BreakBefore = BreakEnum.Page
        document.Body.Children.Add(heading)
        document.Outlines.Add(title, heading)

        Dim preamble As New RenderParagraph()
        preamble.Content.AddText("The following shows the energy systems considered in each scenario, the resulting monthly energy supply/demand balance and the resulting monthly CO")
        preamble.Content.AddText("2", TextPositionEnum.Subscript)
        preamble.Content.AddText(" emissions.")
        preamble.Style.Padding.Bottom = "0.3cm"
        document.Body.Children.Add(preamble)

        ' initalise charts that we'll re-use for each scenario
        Dim energyMonthlyChart As New chtEnergyMonthly
        energyMonthlyChart.Initialise(CmData)
        energyMonthlyChart.ZoomToFitAllScenarios()
        Dim co2MonthlyChart As New chtCO2Monthly
        co2MonthlyChart.Initialise(CmData)
        co2MonthlyChart.ZoomToFitAllScenarios()

        outlineNumbers.startSubSection()
        Dim finalScenario As Scenario = getFinalScenario()
        Dim baselineOfFinal As Scenario = getBaselineOfFinalScenario()

        For Each scen As Scenario In CmData.scenarios
            If options.onlyIncludeProposedScenario = False OrElse _
            scen.SiteID = finalScenario.SiteID OrElse _
            scen.SiteID = baselineOfFinal.SiteID Then
                progressDialog.nextTask("Adding monthly breakdowns for scenario: " & scen.SiteName)
                addMonthlyBreakdownForScenario(scen, energyMonthlyChart, co2MonthlyChart)
            End If
        Next
        outlineNumbers.endSubSection()
    End Sub

    ''' <summary>
    ''' Builds a fresh chart of the given type on the clone at the comparison chart size and adds it
    ''' to the supplied flow area instead of the body. The right and bottom spacing separates it
    ''' from its neighbours when the area wraps them onto new lines.
    ''' </summary>
    Private Sub renderChart(ByVal chartType As Common.chartType.ChtType, ByVal flowArea As RenderArea)
        Dim chart As New chtCarbonMixer()
        ' Uses the same initialisation arguments as createChart and renderChartAndTable, so
        ' comparison charts look alike across sections.
        chart.Initialise(CmData, chartType, False, 40, -40)
        chart.RefreshData(True)
        chart.ZoomToFit(False)

        Dim energyBarChartImage As RenderImage = scaledChartImage(chart, comparisonChartWidth, comparisonChartHeight)
        energyBarChartImage.Style.Borders.All = LineDef.Default
        energyBarChartImage.Style.Spacing.Right = "0.5cm"
        energyBarChartImage.Style.Spacing.Bottom = "0.5cm"
        flowArea.Children.Add(energyBarChartImage)
    End Sub


    ''' <summary>
    ''' Per-scenario monthly block: switches the clone, attaches the numbered heading under the
    ''' section's outline node, then adds the unsplittable heading-and-chart area followed by the
    ''' energy items table. The sub-area is added to its parent before it is filled, and the CO2
    ''' chart is added after the area joins the body; both still appear because only references are
    ''' held.
    ''' </summary>
    Private Sub addMonthlyBreakdownForScenario(ByVal scen As Scenario, ByVal energyChart As chtCarbonMixer, ByVal co2Chart As chtCarbonMixer)
        CmData.SetCurrentScenario(scen.SiteID)
        CmData.Refresh_ScenarioChange()

        Dim sectionNumber As String = outlineNumbers.nextSection
        Dim textHeading As String = sectionNumber & " " & scen.SiteName
        Dim heading As New RenderParagraph(styles.heading2)
        heading.Text = textHeading
        Dim lastOutlineNode As OutlineNode = document.Outlines(document.Outlines.Count - 1)
        lastOutlineNode.Children.Add(textHeading, heading)

        Dim monthlyBarChartArea As New RenderArea
        monthlyBarChartArea.SplitVertBehavior = SplitBehaviorEnum.Never
        monthlyBarChartArea.Children.Add(heading)

        Dim monthlyBarChartSubArea As New RenderArea
        monthlyBarChartSubArea.Stacking = StackingRulesEnum.InlineLeftToRight
        monthlyBarChartArea.Children.Add(monthlyBarChartSubArea)

        energyChart.RefreshData(True)
        Dim energyBarChartImage As RenderImage = scaledChartImage(energyChart, "9.5cm", "5cm")
        energyBarChartImage.Style.Borders.All = LineDef.Default
        energyBarChartImage.Style.Spacing.Right = "0.5cm"
        monthlyBarChartSubArea.Children.Add(energyBarChartImage)

        document.Body.Children.Add(monthlyBarChartArea)

        co2Chart.RefreshData(True)
        Dim co2ChartImage As RenderImage = scaledChartImage(co2Chart, "9.5cm", "5cm")
        co2ChartImage.Style.Borders.All = LineDef.Default
        monthlyBarChartSubArea.Children.Add(co2ChartImage)


        ' energy items of the scenario
        Dim energyDetails As RenderTable = renderEnergyItemsTable()
        energyDetails.Style.Spacing.Top = "0.25cm"
        document.Body.Children.Add(energyDetails)
    End Sub

    ''' <summary>
    ''' Builds a table with a bold header row, then one row per row of the qrySiteEnergyObjects
    ''' query for the current scenario, offset by one for the header. Load is shown as a percentage,
    ''' so 0.85 becomes "85%". Other fields go through ToString, so DBNull shows as empty text.
    ''' </summary>
    Private Function renderEnergyItemsTable() As RenderTable
        Dim table As New RenderTable

        ' render formats
        With table
            .Width = "auto"
            .ColumnSizingMode = TableSizingModeEnum.Auto
            styles.applyCleanGridlinesToTable(table)
            .Style.GridLines.Vert = New LineDef("0.25cm", Color.White)
            .Style.Font = New Font("Trebuchet MS", 9)
            .Style.TextAlignHorz = AlignHorzEnum.Center
            .Style.TextAlignVert = AlignVertEnum.Center
            .Style.Padding.All = "0.1cm"
            .Rows(0).Style.FontBold = True
            .Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
            .Cells(0, 0).Text = "Description"
            .Cols(1).Style.TextAlignHorz = AlignHorzEnum.Right
            .Cells(0, 1).Text = "No."
            .Cols(2).Style.TextAlignHorz = AlignHorzEnum.Center
            .Cells(0, 2).Text = "Unit"
            .Cols(3).Style.TextAlignHorz = AlignHorzEnum.Right
            .Cells(0, 3).Text = "Limit"
            .Cols(4).Style.TextAlignHorz = AlignHorzEnum.Right
            .Cells(0, 4).Text = "m2"
        End With

        Dim energyObjectTable = CmData.dsQueries.Tables("qrySiteEnergyObjects")
        Dim iRow As Integer = 0

        ' data rows
        For iRow = 0 To energyObjectTable.Rows.Count - 1
            table.Cells(1 + iRow, 0).Text = energyObjectTable.Rows(iRow).Item("Description").ToString
            table.Cells(1 + iRow, 1).Text = energyObjectTable.Rows(iRow).Item("Quantity").ToString
            table.Cells(1 + iRow, 2).Text = energyObjectTable.Rows(iRow).Item("Unit").ToString
            table.Cells(1 + iRow, 3).Text = Format(energyObjectTable.Rows(iRow).Item("Load"), "0%")
            table.Cells(1 + iRow, 4).Text = energyObjectTable.Rows(iRow).Item("FloorArea").ToString
        Next
        Return table
    End Function

    ''' <summary>
    ''' Comparisons section: a page-broken heading1, then each enabled comparison adds a numbered
    ''' sub-heading. Each sub-section's outline node attaches to this section's node through
    ''' Outlines(Count - 1), so the order here is the order in the outline.
    ''' </summary>
    Private Sub addComparisons()
        If options.includeComparisons = False Then Exit Sub

        ' make a heading
        Dim sectionNumber As String = outlineNumbers.nextSection
        Dim textHeading As String = sectionNumber & " Comparisons"
        Dim heading As New RenderParagraph(styles.heading1)
        heading.Text = textHeading
        heading.BreakBefore = BreakEnum.Page
        document.Body.Children.Add(heading)
        document.Outlines.Add(textHeading, heading)

        outlineNumbers.startSubSection()

        If options.includeCo2Comparisons Then
            progressDialog.nextTask("Adding CO2 comparisons")
            addCo2Comparisons()
        End If

        If options.includeNonRenComparisons Then
            progressDialog.nextTask("Adding non renewables comparisons")
            addNonRenComparisons()
        End If

        If options.includeCapitalComparisons Then
            progressDialog.nextTask("Adding capital costs comparisons")
            addCapitalComparisons()
        End If

        If options.includeRunningCostsComparisons Then
            progressDialog.nextTask("Adding running costs comparisons")
            addRunningCostsComparisons()
        End If

        If options.includePaybackComparisons Then
            progressDialog.nextTask("Adding payback comparisons")
            addPaybackComparisons()
        End If
        outlineNumbers.endSubSection()

    End Sub

    ''' <summary>
    ''' The heading is not added to the body here; renderChartAndTable places it in an unsplittable
    ''' area with the total chart. The breakdown chart is passed Nothing, so it is added directly
    ''' without a heading. The next four methods follow the same pattern.
    ''' </summary>
    Private Sub addCo2Comparisons()
        ' write's the heading and creates a document outline for this bit (with appropriate numbers)
        Dim sectionNumber As String = outlineNumbers.nextSection
        Dim textHeading As String = sectionNumber & " CO2 emissions"
        Dim heading As New RenderParagraph(styles.heading2)
        heading.Text = textHeading
        Dim lastOutlineNode As OutlineNode = document.Outlines(document.Outlines.Count - 1)
        lastOutlineNode.Children.Add(textHeading, heading)

        'add the chart and table range for this comparison object!
        renderChartAndTable(chartType.ChtType.TotalCO2, heading)
        renderChartAndTable(chartType.ChtType.CO2Breakdown, Nothing)
    End Sub

    Private Sub addNonRenComparisons()
        ' write's the heading and creates a document outline for this bit (with appropriate numbers)
        Dim sectionNumber As String = outlineNumbers.nextSection
        Dim textHeading As String = sectionNumber & " Non-renewable energy"
        Dim heading As New RenderParagraph(styles.heading2)
        heading.Text = textHeading
        Dim lastOutlineNode As OutlineNode = document.Outlines(document.Outlines.Count - 1)
        lastOutlineNode.Children.Add(textHeading, heading)

        renderChartAndTable(chartType.ChtType.TotalFossil, heading)
        renderChartAndTable(chartType.ChtType.FossilBreakdown, Nothing)
    End Sub

    Private Sub addCapitalComparisons()
        ' write's the heading and creates a document outline for this bit (with appropriate numbers)
        Dim sectionNumber As String = outlineNumbers.nextSection
        Dim textHeading As String = sectionNumber & " Capital costs"
        Dim heading As New RenderParagraph(styles.heading2)
        heading.Text = textHeading
        Dim lastOutlineNode As OutlineNode = document.Outlines(document.Outlines.Count - 1)
        lastOutlineNode.Children.Add(textHeading, heading)

        renderChartAndTable(chartType.ChtType.CapitalCosts, heading)
        renderChartAndTable(chartType.ChtType.CapitalBreakdown, Nothing)
    End Sub

    Private Sub addRunningCostsComparisons()
        ' write's the heading and creates a document outline for this bit (with appropriate numbers)
        Dim sectionNumber As String = outlineNumbers.nextSection
        Dim textHeading As String = sectionNumber & " Annual running costs"
        Dim heading As New RenderParagraph(styles.heading2)
        heading.Text = textHeading
        Dim lastOutlineNode As OutlineNode = document.Outlines(document.Outlines.Count - 1)
        lastOutlineNode.Children.Add(textHeading, heading)

        ' Running costs and payback each have a single chart, with no breakdown chart after it.
        renderChartAndTable(chartType.ChtType.Costs, heading)
    End Sub

    Private Sub addPaybackComparisons()
        ' write's the heading and creates a document outline for this bit (with appropriate numbers)
        Dim sectionNumber As String = outlineNumbers.nextSection
        Dim textHeading As String = sectionNumber & " Payback"
        Dim heading As New RenderParagraph(styles.heading2)
        heading.Text = textHeading
        Dim lastOutlineNode As OutlineNode = document.Outlines(document.Outlines.Count - 1)
        lastOutlineNode.Children.Add(textHeading, heading)

        renderChartAndTable(chartType.ChtType.Payback, heading)
    End Sub

    ''' <summary>
    ''' Feed-in tariff section with two optional parts. The heading and outline node are added even
    ''' when both parts are turned off.
    ''' </summary>
    Private Sub addFeedInTariff()
        If options.includeFeedInTariff = False Then Exit Sub

        Dim sectionNumber As String = outlineNumbers.nextSection
        Dim title As String = sectionNumber & " Feed-In Tariff"
        Dim heading As New RenderParagraph(styles.heading1)
        heading.Text = title
        heading.BreakBefore = BreakEnum.Page

        document.Body.Children.Add(heading)
        document.Outlines.Add(title, heading)

        outlineNumbers.startSubSection()
        If options.includeFeedInTariffSummary Then
            progressDialog.nextTask("Adding feed-in tariff summary")
            addFeedInTariffSummary()
        End If

        If options.includeFeedInTariffCostBenefitAnalysis Then
            progressDialog.nextTask("Adding feed-in tariff cost benefit analysis")
            addFeedInTariffCostBenefitAnalysis()
        End If

        outlineNumbers.endSubSection()
    End Sub


    ''' <summary>
    ''' Adds a small table of incentives table and build date, then a detailed table with one block
    ''' of rows per scenario. The small table's values come from whichever scenario is current on
    ''' the clone when this runs; the loop then leaves the last scenario current.
    ''' </summary>
    Private Sub addFeedInTariffSummary()
        Dim sectionNumber As String = outlineNumbers.nextSection
        Dim title As String = sectionNumber & " Summary Table"
        Dim heading As New RenderParagraph(styles.heading2)
        heading.Text = title
        Dim lastOutlineNode As OutlineNode = document.Outlines(document.Outlines.Count - 1)
        lastOutlineNode.Children.Add(title, heading)

        document.Body.Children.Add(heading)

        Dim tariffTable As New RenderTable
        tariffTable.Width = "auto"
        tariffTable.Style.GridLines.All = New LineDef("0.125cm", Color.White)
        tariffTable.ColumnSizingMode = TableSizingModeEnum.Auto
        tariffTable.Cells(0, 0).Text = "Incentives table:"
        tariffTable.Cells(0, 1).Text = CmData.CurrentScenario.IncentivesTable
        tariffTable.Cells(1, 0).Text = "Assumed build date for FIT:"
        tariffTable.Cells(1, 1).Text = Format(CmData.CurrentScenario.BuildDate, "dd MMMM yyyy")
        tariffTable.Style.Spacing.Bottom = "0.25cm"
        document.Body.Children.Add(tariffTable)

        ' ReportTable takes the header captions; the line break inside the tariff caption splits
        ' it over two lines.
        Dim tariffDetailsTable = New ReportTable({"Scenario", "System", "Size kW", "Generation " & vbNewLine & " Tariff £", "MWh per year", "£k income"})
        With tariffDetailsTable
            .Width = "100%"
            .ColumnSizingMode = TableSizingModeEnum.Auto
            .Height = "auto"
            .RowSizingMode = TableSizingModeEnum.Auto
        End With
        tariffDetailsTable.Cols(0).Width = "7cm"
        tariffDetailsTable.Cols(1).Width = "3cm"
        tariffDetailsTable.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        tariffDetailsTable.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Right
        tariffDetailsTable.Cols(4).Style.TextAlignHorz = AlignHorzEnum.Right
        tariffDetailsTable.Cols(5).Style.TextAlignHorz = AlignHorzEnum.Right

        heading.KeepTogether = tariffDetailsTable
        tariffDetailsTable.KeepTogether = heading

        document.Body.Children.Add(tariffDetailsTable)

        Dim fiTariffTable As DataTable
        ' Each scenario is made current, and only the feed-in tariff query is rebuilt through the
        ' query engine, rather than a full refresh, before its rows are read.
        For Each scen As Scenario In CmData.scenarios
            CmData.SetCurrentScenario(scen.SiteID)
            CmData.QueryEngine.Make("qryUKFeedInTariffCurrent")
            fiTariffTable = CmData.dsQueries.Tables("qryUKFeedInTariffCurrent")
            Dim siteName As String = scen.SiteName
            Dim iNewRowIndex As Integer
            For Each tariffRow As DataRow In fiTariffTable.Rows
                ' addRow returns the index of the row it created, which the border step uses.
                ' FormatNumber shows two decimals, so 3.456 becomes "3.46".
                iNewRowIndex = tariffDetailsTable.addRow(siteName, _
                                               tariffRow.Item("System"), _
                                               FormatNumber(tariffRow.Item("kW"), 2), _
                                               FormatNumber(tariffRow.Item("GenerationTariff"), 2), _
                                               FormatNumber(tariffRow.Item("MWh"), 2), _
                                               FormatNumber(tariffRow.Item("income_k"), 2))
                ' Only a scenario's first row carries its name and a top border; siteName is then
                ' cleared, so later rows of the same scenario leave the first column empty. For
                ' example, a scenario with three tariff rows gives one named, bordered row and two
                ' unnamed rows.
                If siteName <> "" Then
                    tariffDetailsTable.Rows(iNewRowIndex).Style.Borders.Top = LineDef.Default
                End If
                siteName = ""
            Next

        Next
    End Sub

    ''' <summary>
    ''' Builds six charts: capital cost, CO2, and the with-tariff savings and payback first, then,
    ''' after turnOffFeedInTariffs, savings and payback without tariffs. The order matters, because
    ''' the first four must be made while the incentives tables are still set. The matching pairs
    ''' are then given a shared y range, so the with-tariff and without-tariff charts are drawn to
    ''' the same scale, and all six are laid out left to right with captions.
    ''' </summary>
    Private Sub addFeedInTariffCostBenefitAnalysis()
        Dim sectionNumber As String = outlineNumbers.nextSection
        Dim title As String = sectionNumber & " Cost Benefit Analysis"
        Dim heading As New RenderParagraph(styles.heading2)
        heading.Text = title
        Dim lastOutlineNode As OutlineNode = document.Outlines(document.Outlines.Count - 1)
        lastOutlineNode.Children.Add(title, heading)

        document.Body.Children.Add(heading)

        Dim capitalCost = createChart(chartType.ChtType.CapitalCosts)
        Dim co2Reduction = createChart(chartType.ChtType.TotalCO2)
        Dim energyReduction = createChart(chartType.ChtType.Costs)
        Dim payback = createChart(chartType.ChtType.Payback)

        ' Clears every scenario's incentives table on the clone and refreshes, so the charts
        ' created next reflect no tariff income.
        turnOffFeedInTariffs()
        Dim nfitenergyReduction = createChart(chartType.ChtType.Costs)
        Dim nfitpayback = createChart(chartType.ChtType.Payback)

        ' Scale the energy reduction graphs together
        zoomChartsToFit(energyReduction, nfitenergyReduction)
        zoomChartsToFit(payback, nfitpayback)

        Dim chartsContainer As New RenderArea
        chartsContainer.Stacking = StackingRulesEnum.InlineLeftToRight
        renderChartWithTitle("Capital Cost of each Scenario", capitalCost, chartsContainer)
        renderChartWithTitle("CO2 reductions for each Scenario", co2Reduction, chartsContainer)
        renderChartWithTitle("Savings without feed in tariff (reducing energy costs only)", nfitenergyReduction, chartsContainer)
        renderChartWithTitle("Savings including benefit of feed in tariff", energyReduction, chartsContainer)
        renderChartWithTitle("Payback without feed in tariff", nfitpayback, chartsContainer)
        renderChartWithTitle("Payback with feed in tariff", payback, chartsContainer)

        document.Body.Children.Add(chartsContainer)
    End Sub


    ''' <summary>
    ''' Each chart and its caption sit in a small unsplittable area that stacks left to right inside
    ''' the container. Pairs of 9.5cm charts therefore fill a row, and a caption stays with its
    ''' chart.
    ''' </summary>
    Private Sub renderChartWithTitle(ByVal title As String, ByVal chart As CarbonMixerControls.chtCarbonMixer, ByVal container As C1.C1Preview.RenderArea)
        Dim chartArea As New C1.C1Preview.RenderArea
        chartArea.SplitVertBehavior = SplitBehaviorEnum.Never
        chartArea.Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        chartArea.Stacking = StackingRulesEnum.InlineLeftToRight
        chartArea.Width = "auto"

        Dim chartImage As RenderImage = scaledChartImage(chart, "9.5cm", "5cm")
        chartImage.Style.Borders.All = LineDef.Default
        chartImage.Style.Spacing.All = "0.125cm"
        chartArea.Children.Add(chartImage)

        Dim heading As New RenderParagraph
        heading.Style.Spacing.Bottom = "0.25cm"
        heading.Style.TextAlignHorz = AlignHorzEnum.Center
        heading.Text = title
        chartArea.Children.Add(heading)

        container.Children.Add(chartArea)
    End Sub


    ''' <summary>
    ''' Takes the chart as an EMF vector image, so it stays sharp when the render object stretches
    ''' it to the requested width and height strings, such as "9.5cm".
    ''' </summary>
    Protected Function scaledChartImage(ByVal chart As CarbonMixerControls.chtCarbonMixer, _
                                        ByVal width As String, ByVal height As String) As RenderImage
        Dim img As Image

        img = chart.C1Chart1.GetImage(Imaging.ImageFormat.Emf)

        Dim scaledImage As New RenderImage(img)
        scaledImage.Width = width
        scaledImage.Height = height

        Return scaledImage
    End Function

    ''' <summary>
    ''' Creates a new chart of the given type on the clone, refreshed and zoomed to its own data.
    ''' Callers that need a shared scale apply zoomChartsToFit afterwards.
    ''' </summary>
    Protected Function createChart(ByVal chartType As Common.chartType.ChtType) As chtCarbonMixer
        Dim chart As New CarbonMixerControls.chtCarbonMixer
        chart.Initialise(CmData, chartType, False, 40, -40)
        chart.RefreshData(True)
        chart.ZoomToFit(False)
        Return chart
    End Function

    ''' <summary>
    ''' Convenience overload for any sequence of charts; it converts the sequence to an array and
    ''' delegates.
    ''' </summary>
    Protected Sub zoomAllChartsToFit(ByVal charts As IEnumerable(Of chtCarbonMixer))
        zoomChartsToFit(charts.ToArray())
    End Sub

    ''' <summary>
    ''' Used to align all the charts in the same chart type so that they are both the same scaling or making it easier to compare
    ''' the bars etc.
    ''' </summary>
    ''' <param name="charts"></param>
    ''' <remarks></remarks>
    Protected Sub zoomChartsToFit(ByVal ParamArray charts() As chtCarbonMixer)
        ' Zero always lies inside the range, because both helpers start from zero. For example,
        ' maxima of 35 and 60 with minima of 5 and -10 give both charts a range of -10 to 60;
        ' minima of 5 and 12 give a lower bound of 0.
        Dim maxY As Integer = findMaxY(charts)
        Dim minY As Integer = findMinY(charts)

        For Each chart In charts
            chart.setYMax(maxY)
            chart.setYMin(minY)
        Next
    End Sub

    ''' <summary>
    ''' Starts at 0 and keeps any lower value, so the result is never above zero. CInt rounds halves
    ''' to the even integer, so -2.5 becomes -2.
    ''' </summary>
    Private Function findMinY(ByVal ParamArray charts() As chtCarbonMixer) As Integer
        Dim y1 As Integer = 0
        Dim y As Integer
        For Each chart In charts
            y = CInt(chart.getYMin)
            If y < y1 Then y1 = y
        Next
        Return y1
    End Function

    ''' <summary>
    ''' Mirror of findMinY: starts at 0 and keeps any higher value, so the result is never below
    ''' zero, and an empty array returns 0.
    ''' </summary>
    Private Function findMaxY(ByVal ParamArray charts() As chtCarbonMixer) As Integer
        Dim y1 As Integer = 0
        Dim y As Integer
        For Each chart In charts
            y = CInt(chart.getYMax)
            If y > y1 Then y1 = y
        Next
        Return y1
    End Function


    ''' <summary>
    ''' Saves each scenario's incentives table under its SiteID before blanking it. It then marks
    ''' the site table as updated so the dependency checker treats the queries that depend on it as
    ''' stale, and refreshes the clone.
    ''' </summary>
    Private Sub turnOffFeedInTariffs()
        For Each scen As Scenario In CmData.scenarios
            tariffs.Add(scen.SiteID, scen.IncentivesTable)
            scen.IncentivesTable = ""
        Next
        CmData.QueryEngine.DependencyChecker.markAsUpdated("tblSite")
        CmData.Refresh_All(False, True)
    End Sub

    ''' <summary>
    ''' Reverses turnOffFeedInTariffs: puts each saved name back and removes its entry, so the
    ''' dictionary ends empty, then marks the site table updated and refreshes. A scenario with no
    ''' saved entry makes the dictionary lookup throw KeyNotFoundException.
    ''' </summary>
    Private Sub restoreFeedInTariffs()
        For Each scen As Scenario In CmData.scenarios
            scen.IncentivesTable = tariffs(scen.SiteID)
            tariffs.Remove(scen.SiteID)
        Next
        CmData.QueryEngine.DependencyChecker.markAsUpdated("tblSite")
        CmData.Refresh_All(False, True)
    End Sub


    ''' <summary>
    ''' Appendices section. The unbalanced check runs first because it decides whether the section
    ''' is added at all. That check also switches the clone's current scenario as it goes, and the
    ''' fuel table appendix later reads whichever scenario it left current.
    ''' </summary>
    Private Sub addAppendices()
        If options.includeAppendices = False Then Exit Sub
        Dim unbalanced As Boolean = cmDataHasUnbalancedScenarios()

        ' The section is skipped only when none of the three listed appendices is enabled and
        ' every scenario balances. An unbalanced project passes this check whatever
        ' includeUnbalancedScenariosAppendix says. Or rather than OrElse is used, so all three
        ' options are read, with the same result.
        If Not (options.includeReferencesAppendix _
                Or options.includeFuelTablesAppendix _
                Or options.includeEnergyItemsAppendix) _
            AndAlso Not unbalanced Then Exit Sub

        ' write's the heading and creates a document outline for this bit (with appropriate numbers)
        Dim sectionNumber As String = outlineNumbers.nextSection
        Dim textHeading As String = sectionNumber & " Appendices"
        Dim heading As New RenderParagraph(styles.heading1)
        heading.Text = textHeading
        heading.BreakBefore = BreakEnum.Page
        document.Body.Children.Add(heading)

        document.Outlines.Add(textHeading, heading)

        outlineNumbers.startSubSection()
        If options.includeReferencesAppendix Then
            progressDialog.nextTask("Adding references appendix")
            addReferences()
        End If

        If options.includeFuelTablesAppendix Then
            progressDialog.nextTask("Adding fuel table appendix")
            addFuelTables()
        End If

        If options.includeEnergyItemsAppendix Then
            progressDialog.nextTask("Adding energy items appendix")
            addEnergyItems()
        End If

        ' The unbalanced appendix needs both the option and at least one unbalanced scenario.
        If options.includeUnbalancedScenariosAppendix Then
            If unbalanced Then
                progressDialog.nextTask("Adding unbalanced scenarios appendix")
                addUnbalancedScenarios()
            End If
        End If

        outlineNumbers.endSubSection()

    End Sub

    ''' <summary>
    ''' A single table of project file name, database file name and program version, placed in an
    ''' area that may split when it is too large for the page.
    ''' </summary>
    Private Sub addReferences()
        ' write's the heading and creates a document outline for this bit (with appropriate numbers)
        Dim sectionNumber As String = outlineNumbers.nextSection
        Dim textHeading As String = sectionNumber & " References"
        Dim heading As New RenderParagraph(styles.heading2)
        heading.Text = textHeading

        ' add heading to the TOC
        Dim lastOutlineNode As OutlineNode = document.Outlines(document.Outlines.Count - 1)
        lastOutlineNode.Children.Add(textHeading, heading)

        ' doc heading
        document.Body.Children.Add(heading)

        Dim chartArea As New C1.C1Preview.RenderArea
        chartArea.SplitVertBehavior = SplitBehaviorEnum.SplitIfLarge
        Dim table As New RenderTable
        With table
            .Width = "auto"
            .ColumnSizingMode = TableSizingModeEnum.Auto
            .CellStyle.Padding.All = "0.1cm"
            With .Cells(0, 0)
                .Text = "Project File: "
                .Style.FontBold = True
            End With
            .Cells(0, 1).Text = getProjectFileName()
            With .Cells(1, 0)
                .Text = "Database File: "
                .Style.FontBold = True
            End With
            .Cells(1, 1).Text = getDatabaseFileName()
            With .Cells(2, 0)
                .Text = "Carbon Mixer® Version: "
                .Style.FontBold = True
            End With
            ' The minor version is padded to two digits and the revision comes from
            ' readSVNRevisionNumber, so major 3, minor 5 and revision "1234" give "3.05 r1234".
            .Cells(2, 1).Text = String.Format("{0}.{1:00} r{2}", _
                My.Application.Info.Version.Major, _
                My.Application.Info.Version.Minor, _
                readSVNRevisionNumber)
        End With
        chartArea.Children.Add(table)
        document.Body.Children.Add(chartArea)
    End Sub

    ''' <summary>
    ''' Lists the rows of the fuel table named by the clone's current scenario, in a ReportTable
    ''' whose row 0 holds the captions. Rows from other fuel tables are skipped and iRow advances
    ''' only on matches, so no gaps appear. Numbers show one to three decimals, so 0.2 gives "0.2"
    ''' and 0.21947 gives "0.219"; cost per kg CO2 always shows one decimal.
    ''' </summary>
    Private Sub addFuelTables()
        Dim fuelTableName As String = CmData.CurrentScenario.FuelTable
        ' heading
        Dim sectionNumber As String = outlineNumbers.nextSection
        Dim textHeading As String = sectionNumber & " Fuel Table - " & fuelTableName
        Dim heading As New RenderParagraph(styles.heading2)
        heading.Text = textHeading
        Dim lastOutlineNode As OutlineNode = document.Outlines(document.Outlines.Count - 1)
        lastOutlineNode.Children.Add(textHeading, heading)
        document.Body.Children.Add(heading)

        ' table
        Dim fuelTable As New ReportTable("Fuel", "kg CO2 per kWh", "Cost per kWh", "kWh per Unit", "Unit", "Fossil", "Cost per kgCO2")
        fuelTable.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        fuelTable.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        fuelTable.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Right
        fuelTable.Cols(4).Style.TextAlignHorz = AlignHorzEnum.Right
        fuelTable.Cols(5).Style.TextAlignHorz = AlignHorzEnum.Center
        fuelTable.Cols(6).Style.TextAlignHorz = AlignHorzEnum.Center

        Dim fuelData As dsCarbonMixerdb.tblFuelDataTable = CmData.dsCarbonMixer.tblFuel
        Dim iRow As Integer = 1 'row 0 has col headings
        Dim fuelRow As dsCarbonMixerdb.tblFuelRow
        For Each fuelRow In fuelData.Rows
            If fuelRow.FuelTable <> fuelTableName Then Continue For
            fuelTable.Cells(iRow, 0).Text = fuelRow.Fuel
            fuelTable.Cells(iRow, 1).Text = Format(fuelRow.kgCO2_kWh, "0.0##")
            fuelTable.Cells(iRow, 2).Text = Format(fuelRow.Cost_kWh, "0.0##")
            fuelTable.Cells(iRow, 3).Text = Format(fuelRow.kWh_Unit, "0.0##")
            fuelTable.Cells(iRow, 4).Text = fuelRow.unit
            fuelTable.Cells(iRow, 5).Text = If(fuelRow.Fossil, "Yes", "No")
            fuelTable.Cells(iRow, 6).Text = Format(fuelRow.Cost_kgCO2, "0.0")
            iRow += 1
        Next
        document.Body.Children.Add(fuelTable)
    End Sub

    ''' <summary>
    ''' Energy items appendix: an introductory line, one block per energy object in the project,
    ''' then the glazing and lighting entries collected by addBuildingComponents.
    ''' </summary>
    Private Sub addEnergyItems()
        ' write's the heading and creates a document outline for this bit (with appropriate numbers)
        Dim sectionNumber As String = outlineNumbers.nextSection
        Dim textHeading As String = sectionNumber & " Energy Items"
        Dim heading As New RenderParagraph(styles.heading2)
        heading.Text = textHeading
        Dim lastOutlineNode As OutlineNode = document.Outlines(document.Outlines.Count - 1)
        lastOutlineNode.Children.Add(textHeading, heading)
        document.Body.Children.Add(heading)

        Dim message As New RenderText("The following are all of the energy demand and supply systems used in this project. Further details of the systems are provided where they are available.")
        document.Body.Children.Add(message)

        Dim projectDemandsAndSupplies As DataTable = CarbonMixerDataEngine.SelectProjectEnergyObjects.from(CmData.dsCarbonMixer)

        For Each energySystemRow As DataRow In projectDemandsAndSupplies.Rows
            Dim block As RenderObject = renderEnergySystemEntry(energySystemRow)
            document.Body.Children.Add(block)
        Next

        addBuildingComponents()
    End Sub

    ''' <summary>
    ''' Collects distinct glazing and lighting names from building rows that match the project's
    ''' energy objects, then renders one entry for each name found in the glazing and lighting
    ''' tables. Only the first building row per object is used, and names with no matching glazing
    ''' or lighting row are skipped. A DBNull name is read as Nothing by Field(Of String) and passed
    ''' through by escapeFilterValue, giving a filter on an empty name.
    ''' </summary>
    Private Sub addBuildingComponents()
        ' enumerate the building energy objects in the project and collect
        ' the names of their glazing and lighting systems
        Dim projectDemandsAndSupplies As DataTable = _
            CarbonMixerDataEngine.SelectProjectEnergyObjects.from(CmData.dsCarbonMixer)
        Dim buildingTable As DataTable = CmData.dsCarbonMixer.Tables("tblCmBuilding")

        ' These collections act as ordered sets: Contains checks before each Add, so each name
        ' appears once, in first-seen order.
        Dim glazingTypes As Collection(Of String) = New Collection(Of String)
        Dim lightingTypes As Collection(Of String) = New Collection(Of String)
        For Each energyObjectRow As DataRow In projectDemandsAndSupplies.Rows
            Dim energyObjectName As String = energyObjectRow.Item("EnergyObjectName")
            ' DataTable.Select takes a filter expression, so the name is quoted and any single
            ' quote inside it is doubled by escapeFilterValue.
            Dim matchingRows = buildingTable.Select("EnergyObjectName = '" & escapeFilterValue(energyObjectName) & "'")

            If matchingRows.Count = 0 Then Continue For
            Dim buildingRow As DataRow = matchingRows(0)

            If Not glazingTypes.Contains(buildingRow.Field(Of String)("GlazingType")) Then
                glazingTypes.Add(buildingRow.Field(Of String)("GlazingType"))
            End If

            If Not lightingTypes.Contains(buildingRow.Field(Of String)("PrimaryLightingSystem")) Then
                lightingTypes.Add(buildingRow.Field(Of String)("PrimaryLightingSystem"))
            End If

            If Not lightingTypes.Contains(buildingRow.Field(Of String)("SecondaryLightingSystem")) Then
                lightingTypes.Add(buildingRow.Field(Of String)("SecondaryLightingSystem"))
            End If
        Next

        ' Render glazing and lighting items

        Dim glazingTable As DataTable = CmData.dsCarbonMixer.Tables("tblGlazing")

        For Each glazingType As String In glazingTypes
            Dim matchingGlazingRows = glazingTable.Select("Name = '" & escapeFilterValue(glazingType) & "'")
            If matchingGlazingRows.Count = 0 Then Continue For
            renderGlazingOrLightingEntry(matchingGlazingRows(0))
        Next

        Dim lightingTable As DataTable = CmData.dsCarbonMixer.Tables("tblLighting")
        For Each lightingType As String In lightingTypes
            Dim matchingLightingRows = lightingTable.Select("Name = '" & escapeFilterValue(lightingType) & "'")
            If matchingLightingRows.Count = 0 Then Continue For
            renderGlazingOrLightingEntry(matchingLightingRows(0))
        Next
    End Sub

    ''' <summary>
    ''' Doubles single quotes for use inside a quoted filter literal, so "Architect's Glass" becomes
    ''' "Architect''s Glass". Nothing is returned unchanged.
    ''' </summary>
    Private Function escapeFilterValue(ByVal value As String) As String
        If value Is Nothing Then Return value
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Writes a bold name, then product, supplier and supplier link lines, straight to the body.
    ''' Each label line is always written. The value after it is added only when the row has a URL,
    ''' when the supplier ID resolves to a supplier row with a name, or when that supplier has a
    ''' non-empty URL.
    ''' </summary>
    Private Sub renderGlazingOrLightingEntry(ByVal glazingRow As DataRow)
        Dim glazingName As String = glazingRow("Name")
        Dim glazingHeading As New RenderParagraph()
        glazingHeading.Style.FontBold = True
        glazingHeading.Text = glazingName
        glazingHeading.Style.Spacing.Top = "0.25cm"
        document.Body.Children.Add(glazingHeading)

        Dim productLinkPara = New RenderParagraph
        productLinkPara.Content.Add(New ParagraphText("Product link: "))
        Dim url As String = glazingRow.Field(Of String)("URL")
        If Not url Is Nothing Then
            Dim productLink As New ParagraphText(url)
            ' The link is built with a file link target around the URL, the same way as the mailto
            ' link on the cover page.
            productLink.Hyperlink = New C1Hyperlink(New C1LinkTargetFile(url))
            productLinkPara.Content.Add(productLink)
        End If

        document.Body.Children.Add(productLinkPara)

        '' supplier
        Dim glazingSupplierPara = New RenderParagraph
        glazingSupplierPara.Content.Add(New ParagraphText("Supplier: "))

        Dim supplier As dsCarbonMixerdb.tblSuppliersRow = Nothing
        If Not glazingRow.IsNull("SupplierID") Then
            Dim supplierID As Integer = glazingRow.Field(Of Integer)("SupplierID")
            supplier = CmData.dsCarbonMixer.tblSuppliers.FindByID(supplierID)
        End If
        If Not supplier Is Nothing Then
            If Not supplier.IsSupplierNameNull Then
                glazingSupplierPara.Content.Add(New ParagraphText(supplier.SupplierName))
            End If
        End If
        document.Body.Children.Add(glazingSupplierPara)

        Dim glazingSupplierLinkPara = New RenderParagraph
        Dim glazingSupplierLinkText = New ParagraphText("Supplier link: ")
        glazingSupplierLinkPara.Content.Add(glazingSupplierLinkText)

        If Not supplier Is Nothing Then
            If Not supplier.IsUrlNull Then
                If supplier.Url <> "" Then
                    Dim glazingSupplierLink As New ParagraphText(supplier.Url)
                    glazingSupplierLink.Hyperlink = New C1Hyperlink(New C1LinkTargetFile(supplier.Url))
                    glazingSupplierLinkPara.Content.Add(glazingSupplierLink)
                End If
            End If
        End If
        document.Body.Children.Add(glazingSupplierLinkPara)
    End Sub

    ''' <summary>
    ''' Builds one block per energy object: bold name, product link, supplier, supplier link, then
    ''' the source of data and any RTF description. The block may split across pages when it is
    ''' large. The object row is looked up by name and its fields are used directly, so the name
    ''' must exist in tblEnergyObjects.
    ''' </summary>
    Private Function renderEnergySystemEntry(ByVal energySystemRow As DataRow) As RenderObject
        Dim energyObjectName As String = energySystemRow("EnergyObjectName")
        Dim entity As dsCarbonMixerdb.tblEnergyObjectsRow = _
            CmData.dsCarbonMixer.tblEnergyObjects.FindByEnergyObjectName(energyObjectName)

        Dim block As New RenderArea
        block.SplitVertBehavior = SplitBehaviorEnum.SplitIfLarge

        '' name
        Dim nameText As New RenderParagraph()
        nameText.Style.FontBold = True
        nameText.Text = energyObjectName
        nameText.Style.Spacing.Top = "0.25cm"
        block.Children.Add(nameText)

        '' product link
        Dim productLinkPara = New RenderParagraph
        Dim productLinkLabel = New ParagraphText("Product link: ")
        productLinkPara.Content.Add(productLinkLabel)

        If Not entity.IsUrlNull Then
            Dim productUrl As New ParagraphText(entity.Url)
            productUrl.Hyperlink = New C1Hyperlink(New C1LinkTargetFile(entity.Url))
            productLinkPara.Content.Add(productUrl)
        End If

        block.Children.Add(productLinkPara)

        '' supplier
        Dim supplierPara = New RenderParagraph
        supplierPara.Content.Add(New ParagraphText("Supplier: "))
        Dim supplier As dsCarbonMixerdb.tblSuppliersRow = Nothing
        If Not entity.IsSupplierIDNull Then
            Dim supplierID As Integer = entity.SupplierID
            supplier = CmData.dsCarbonMixer.tblSuppliers.FindByID(supplierID)
        End If
        If Not supplier Is Nothing Then
            If Not supplier.IsSupplierNameNull Then
                supplierPara.Content.Add(New ParagraphText(supplier.SupplierName))
            End If
        End If
        block.Children.Add(supplierPara)

        Dim supplierLinkPara = New RenderParagraph
        Dim supplierLinkText = New ParagraphText("Supplier link: ")
        supplierLinkPara.Content.Add(supplierLinkText)

        If Not supplier Is Nothing Then
            If Not supplier.IsUrlNull Then
                If supplier.Url <> "" Then
                    Dim supplierUrl As New ParagraphText(supplier.Url)
                    supplierUrl.Hyperlink = New C1Hyperlink(New C1LinkTargetFile(supplier.Url))
                    supplierLinkPara.Content.Add(supplierUrl)
                End If
            End If
        End If
        block.Children.Add(supplierLinkPara)

        Dim matchingObject As EnergyObject = _
            CmData.EnergyObjectManager.GetEnergyObjectByName(energyObjectName)
        Dim sourceOfData As String = matchingObject.SourceOfData
        ' The source of data is shown only when it is neither empty nor the text "0".
        If Not String.IsNullOrEmpty(sourceOfData) Then
            If sourceOfData <> "0" Then
                Dim source As New RenderParagraph()
                source.Text = sourceOfData
                block.Children.Add(source)
            End If
        End If

        ' render file in to object. If we can.
        Dim rtfObject As RenderObject = renderRTFIfAvailable(energyObjectName)
        If Not rtfObject Is Nothing Then
            block.Children.Add(rtfObject)
        End If
        Return block
    End Function

    ''' <summary>
    ''' 1) tries to find and return a render object from the rtf found if any is found at sProjectFolder
    ''' 2) if nothing is found then an attempt to look in the DATA_LIBRARY_PATH
    ''' 3) returns nothing if file is not found
    ''' </summary>
    ''' <param name="energyObjectName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function renderRTFIfAvailable(ByVal energyObjectName As String) As RenderObject
        ' The project folder copy is tried before the data library copy, so a project can provide
        ' its own description for an object that the library also describes.
        Dim fileName As String = CmData.sProjectFolder & "\" & energyObjectName & ".rtf"
        Dim Rtf As RenderObject = loadRTF(fileName)
        If Not Rtf Is Nothing Then
            Return Rtf
        End If
        fileName = DATA_LIBRARY_PATH & "\" & energyObjectName & ".rtf"
        Rtf = loadRTF(fileName)
        Return Rtf
    End Function

    ''' <summary>
    ''' Any failure to open or read the file, such as a missing file, returns Nothing instead of
    ''' throwing; that is how renderRTFIfAvailable falls through to the library path. The Using
    ''' block disposes the reader even on the early return.
    ''' </summary>
    Private Function loadRTF(ByVal fileName As String) As RenderObject
        Try
            Using file As New System.IO.StreamReader(fileName)
                Dim richText As New RenderRichText(file.ReadToEnd())
                file.Close()
                Return richText
            End Using
        Catch ex As Exception
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' The page header is set on the page layout so it repeats on every page. It shows reference
    ''' and assessor on the left, project name and report title in the centre, and version and
    ''' generation time on the right, over a bottom rule. The two outer columns are fixed at 5cm, so
    ''' the centre takes the remaining width.
    ''' </summary>
    Private Sub addPageHeaders()
        Dim table As New RenderTable
        With table.Style
            .Font = New Font("Arial", 8)
            .Spacing.Bottom = "0.5cm"
            .Padding.Bottom = "0.25cm"
            .Borders.Bottom = LineDef.Default
        End With
        table.Cols(0).Width = "5cm"
        table.Cols(2).Width = "5cm"

        With table.Cells(0, 0)
            .Style.TextAlignHorz = AlignHorzEnum.Left
            Dim reference As String = "Reference: " & getProjectReference()
            Dim assessor As String = "Assessor: " & getProjectAssessor()
            .Text = reference & vbNewLine & assessor
        End With
        With table.Cells(0, 1)
            .Style.TextAlignHorz = AlignHorzEnum.Center
            .Text = getProjectName() & vbNewLine & _
                    "Report: " & getReportTitle()
        End With
        With table.Cells(0, 2)
            .Style.TextAlignHorz = AlignHorzEnum.Right
            ' The minor version is unpadded here, unlike in the references appendix, so major 3
            ' and minor 5 give "Version 3.5".
            Dim versionText As String = _
                String.Format("Carbon Mixer® Version {0}.{1}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
            Dim dateGenerated As String = Format(getReportDateTime, "MMM d yyyy HH:mm")
            .Text = versionText & vbNewLine & dateGenerated
        End With
        document.PageLayout.PageHeader = table
    End Sub

    ''' <summary>
    ''' Footer: project file name on the left, page numbers in the centre, and on the right either
    ''' the company logo or, when no logo image is available, the company name.
    ''' </summary>
    Private Sub addPageFooters()
        Dim table As New RenderTable

        With table
            .Height = "1.5cm"
            With .Style
                .Spacing.Top = "0.2cm"
                .Borders.Top = LineDef.Default
            End With
        End With

        With table.Cells(0, 0)
            .Style.ImageAlign.AlignHorz = ImageAlignHorzEnum.Left
            .Text = getProjectFileName()
        End With

        With table.Cells(0, 1)
            .Style.TextAlignHorz = AlignHorzEnum.Center
            .Style.Font = New Font("Arial", 8)
            ' The bracketed tags are replaced on each page by the print document, so one footer
            ' table serves every page.
            .Text = "Page [PageNo] of [PageCount]"
        End With

        With table.Cells(0, 2)
            .Style.TextAlignHorz = AlignHorzEnum.Right
            .Style.ImageAlign.AlignHorz = ImageAlignHorzEnum.Right
            ' getCompanyLogo falls back to the default resource logo, so the company name appears
            ' only when that resource also fails to load.
            If getCompanyLogo() Is Nothing Then
                .Text = getCompanyName()
            Else
                .Image = getCompanyLogo()
            End If
        End With

        document.PageLayout.PageFooter = table
    End Sub

    ''' <summary>
    ''' These getters return placeholder text when the user left a field empty, so the cover page
    ''' and headers never show blank values.
    ''' </summary>
    Private Function getProjectReference() As String
        Return valueOrDefault(reportInput.Reference, "Project Reference")
    End Function

    Private Function getProjectAssessor() As String
        Return valueOrDefault(reportInput.Assessor, "Project Assessor")
    End Function

    Private Function getProjectName() As String
        Return valueOrDefault(reportInput.ProjectName, "Project Name")
    End Function

    Function getReportTitle() As String
        Return options.title
    End Function

    Private Function getProjectLocation() As String
        Return valueOrDefault(reportInput.Location, "Project Location")
    End Function

    Private Function getReportDateTime() As Date
        Return reportInput.ReportDateTime
    End Function

    ''' <summary>
    ''' Only the file name part of the path is shown, not the folder; the project file name below is
    ''' handled the same way.
    ''' </summary>
    Private Function getDatabaseFileName() As String
        Return System.IO.Path.GetFileName(originalCMData.getDatabaseFilename)
    End Function

    Private Function getProjectFileName() As String
        Return System.IO.Path.GetFileName(originalCMData.sCurrentProjectFilename)
    End Function

    Private Function getCompanyName() As String
        Return valueOrDefault(reportInput.MyCompany, "Company Name")
    End Function

    Private Function getProjectUserName() As String
        Return valueOrDefault(reportInput.MyName, "Point of Contact")
    End Function

    Private Function getProjectEmail() As String
        Return valueOrDefault(reportInput.MyEmail, "jane.doe@mail.example")
    End Function

    Private Function getProjectPhone() As String
        Return valueOrDefault(reportInput.MyPhone, "My Telephone Number")
    End Function

    Private Function getProjectClientName() As String
        Return valueOrDefault(reportInput.ClientName, "Client name")
    End Function

    Function getCMData() As clsCmData
        Return originalCMData
    End Function

    ''' <summary>
    ''' Loads the resource image once and caches it. A load failure is swallowed and leaves the
    ''' field Nothing, so the next call tries again.
    ''' </summary>
    Private Function getDefaultCoverImage() As Image
        If defaultCoverImage Is Nothing Then
            Try
                defaultCoverImage = Image.FromFile(FileManager.RESOURCES_PATH & IO.Path.DirectorySeparatorChar & "ReportCoverImage.gif")
            Catch ex As Exception
            End Try
        End If
        Return defaultCoverImage
    End Function

    Private Function getDefaultCompanyLogo() As Image
        If defaultCompanyLogo Is Nothing Then
            Try
                defaultCompanyLogo = Image.FromFile(FileManager.RESOURCES_PATH & IO.Path.DirectorySeparatorChar & "ReportLogo.gif")
            Catch ex As Exception
            End Try
        End If
        Return defaultCompanyLogo
    End Function

    ''' <summary>
    ''' A logo supplied in the report input takes precedence; otherwise the cached default is used.
    ''' </summary>
    Private Function getCompanyLogo() As Image
        If reportInput.CompanyLogo Is Nothing Then
            Return getDefaultCompanyLogo()
        Else
            Return reportInput.CompanyLogo
        End If
    End Function

    Private Function getCoverImage() As Image
        If reportInput.CoverImage Is Nothing Then
            Return getDefaultCoverImage()
        Else
            Return reportInput.CoverImage
        End If
    End Function

    ''' <summary>
    ''' The final scenario is the last in the collection. It is made current on the clone and
    ''' refreshed, so later reads of current-scenario queries describe it. An empty collection
    ''' throws on the index.
    ''' </summary>
    Private Sub setFinalScenarioAsCurrent()
        Dim finalScenario As Scenario = CmData.scenarios(CmData.scenarios.Count - 1)
        CmData.SetCurrentScenario(finalScenario.SiteID)
        CmData.Refresh_ScenarioChange()
    End Sub

    Private Function getFinalScenario() As Scenario
        Return CmData.scenarios(CmData.scenarios.Count - 1)
    End Function


    ''' <summary>
    ''' The baseline of the final scenario: the last scenario before the final one that is marked as baseline, or if none is then simply the first scenario in the set
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function getBaselineOfFinalScenario() As Scenario
        ' For scenarios A (baseline), B, C (baseline), D, the search starts at C and returns it.
        ' For A, B, C with no baseline, it returns A. With a single scenario, that scenario is its
        ' own baseline.
        Dim scenarios As ScenarioCollection = CmData.scenarios
        If scenarios.Count = 1 Then Return getFinalScenario()
        For index As Integer = scenarios.Count - 2 To 0 Step -1
            Dim candidate = scenarios.Item(index)
            If candidate.Baseline Then Return candidate
        Next
        Return CmData.scenarios(0)
    End Function

    ''' <summary>
    ''' returns the index of the last scenario before the final one that is a baseline. It is assumed there is at least one baseline
    ''' and that the last scenario in the collection is not a baseline
    ''' </summary>
    ''' <returns>if any scenario before the last is marked as baseline then its index is returned, if none or only one scenario exist then it returns index 0</returns>
    ''' <remarks></remarks>
    Private Function getFinalBaselineScenarioIndex() As Integer
        ' Same search as getBaselineOfFinalScenario, but it returns a position: for A (baseline),
        ' B, C (baseline), D it returns 2.
        Dim scenarios As ScenarioCollection = CmData.scenarios
        'value to return if no other scenario was a baseline scenario
        If scenarios.Count = 1 Then Return 0
        For index As Integer = scenarios.Count - 2 To 0 Step -1
            Dim candidate = scenarios.Item(index)
            If candidate.Baseline Then Return index
        Next
        Return 0
    End Function

    ''' <summary>
    ''' Adds two small reduction charts for the current scenario side by side, each taken as a 240
    ''' by 50 image with a border. They are initialised with 100 and -100, rather than the 40 and
    ''' -40 used for comparison charts.
    ''' </summary>
    Private Sub addReductionGraphs()
        Dim areaForReductionCharts As New RenderArea
        areaForReductionCharts.Stacking = StackingRulesEnum.InlineLeftToRight

        ' CO2 reduction chart
        Dim co2Chart As New chtCO2Emissions
        co2Chart.Initialise(CmData, 100, -100)
        co2Chart.RefreshData(True)

        Dim img As Image = co2Chart.C1Chart1.GetImage(New Size(240, 50))
        Dim co2ReductionChart As New RenderImage(img)
        co2ReductionChart.Style.Borders.All = LineDef.Default
        co2ReductionChart.Style.Spacing.Top = "0.5cm"
        co2ReductionChart.Style.Spacing.Right = "0.5cm"

        areaForReductionCharts.Children.Add(co2ReductionChart)

        ' Fossil fuel chart
        Dim fossilChart As New chtFossilFuel
        fossilChart.Initialise(CmData, 100, -100)
        fossilChart.RefreshData(True)

        Dim fossilImg As Image = fossilChart.C1Chart1.GetImage(New Size(240, 50))
        Dim fossilFuelReductionChart As New RenderImage(fossilImg)
        fossilFuelReductionChart.Style.Borders.All = LineDef.Default
        fossilFuelReductionChart.Style.Spacing.Top = "0.5cm"


        areaForReductionCharts.Children.Add(fossilFuelReductionChart)

        document.Body.Children.Add(areaForReductionCharts)
    End Sub

    ''' <summary>
    ''' The demand and supply tables share one builder, and the flag chooses which rows are hidden.
    ''' Each heading and its table are linked both ways, so they stay on one page.
    ''' </summary>
    Private Sub addEnergyDemandsTable()
        Dim tableHeading As New RenderParagraph(styles.heading3)
        tableHeading.Text = "Energy demands arise from:"
        document.Body.Children.Add(tableHeading)

        Dim table As RenderObject = generateSupplyOrDemandTable(False)
        document.Body.Children.Add(table)

        table.KeepTogether = tableHeading
        tableHeading.KeepTogether = table
    End Sub

    Private Sub addEnergySupplyTable()
        Dim tableHeading As New RenderParagraph(styles.heading3)
        tableHeading.Text = "Energy supply is provided by:"
        document.Body.Children.Add(tableHeading)

        Dim table As RenderObject = generateSupplyOrDemandTable(True)
        document.Body.Children.Add(table)

        table.KeepTogether = tableHeading
        tableHeading.KeepTogether = table
    End Sub

    ''' <summary>
    ''' Generates a table rendering object for the Supply And Demand Table which lists each energy system with its quantity
    ''' and unit together with its annual energy figures.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function generateSupplyAndDemandTable() As RenderObject
        ' Transposes the annual cross-plot query: each query row becomes a table column from
        ' column 3 onwards, headed by the row's first field, and each query column after the first
        ' becomes a table row. Columns 0 to 2 then receive the energy object name, its quantity
        ' and its unit. For example, query rows Heating and Electrical with object columns 1 to 3
        ' give table columns 3 and 4 and table rows 1 to 3.
        Dim table As DataTable = CmData.dsQueries.Tables("qryEnergyBreakdownCurrentAnnualCrossPlot")

        Dim resultTable As New ReportTable
        With resultTable
            .Width = "auto"
            .ColumnSizingMode = TableSizingModeEnum.Auto
            .Style.FontSize = 8
            .Cells(0, 0).Text = "Energy System"
            .Cols(0).Width = "4cm"
            .Cells(0, 1).Text = "Quantity"
            .Cols(1).Style.TextAlignHorz = AlignHorzEnum.Right
            .Cells(0, 2).Text = "Unit"
            .Cols(2).Width = "2cm"
            .Cols(2).Style.TextAlignHorz = AlignHorzEnum.Center
        End With

        ' Loop through the table and add their datas to the resultTable
        For iRow As Integer = 0 To table.Rows.Count - 1
            resultTable.Cells(0, 3 + iRow).Text = table.Rows(iRow).Field(Of String)(0)
            Dim name As String = table.Rows(iRow).Field(Of String)(0)
            resultTable.Cols(iRow + 3).Style.TextAlignHorz = AlignHorzEnum.Right

            For iCol As Integer = 1 To table.Columns.Count - 1
                Dim value = table.Rows(iRow).Item(iCol)
                If Not value Is Nothing AndAlso Not value.Equals(DBNull.Value) Then
                    ' Each value is converted with Double.Parse on its text and shown with one
                    ' decimal; DBNull cells stay empty.
                    Dim dValue As Double = Double.Parse(value)
                    resultTable.Cells(iCol, 3 + iRow).Text = Format(dValue, "0.0")
                End If
            Next
        Next

        '' Add quantity and units ''
        Dim energySystemTable = CmData.dsQueries.Tables("qrySiteEnergyObjects")

        For iCol As Integer = 1 To table.Columns.Count - 1
            ' Get EnergyObjectName and EnergySystem SiteID
            ' Then find from the EnergySystem table the correct station for object name and system ID
            Dim currentEnergyObject = removeNumberingFromEnergyObjectName(table.Columns(iCol).ColumnName)
            resultTable.Cells(iCol, 0).Text = currentEnergyObject

            ' Column names carry a prefix that removeNumberingFromEnergyObjectName strips before
            ' matching against the current scenario's energy system descriptions; getEnergySystem
            ' throws if nothing matches.
            Dim matchingSystem As EnergySystem = getEnergySystem(currentEnergyObject)
            Dim matchingObject As EnergyObject = _
                CmData.EnergyObjectManager.GetEnergyObjectByName(matchingSystem.EnergyObjectName)
            resultTable.Cells(iCol, 1).Text = Format(matchingSystem.Quantity, "")
            resultTable.Cells(iCol, 2).Text = Format(matchingObject.UnitOfMeasure, "")
        Next

        Return resultTable
    End Function

    ''' <summary>
    ''' Uses the same transposed layout as generateSupplyAndDemandTable, but the first header reads
    ''' Supply or Demand and system names pass through replaceSystemString. Rows are hidden rather
    ''' than left out, so table row numbers still match query column numbers. A totals row is then
    ''' added and columns 3 to 5 are rounded.
    ''' </summary>
    Private Function generateSupplyOrDemandTable(ByVal supply As Boolean) As RenderObject
        Dim table As DataTable = CmData.dsQueries.Tables("qryEnergyBreakdownCurrentAnnualCrossPlot")


        Dim title As String = "Supply"
        If supply = False Then title = "Demand"

        Dim resultTable As New ReportTable
        With resultTable
            .Width = "auto"
            .ColumnSizingMode = TableSizingModeEnum.Auto
            .Style.FontSize = 8
            .Cells(0, 0).Text = title
            .Cols(0).Width = "4cm"
            .Cells(0, 1).Text = "Quantity"
            .Cols(1).Style.TextAlignHorz = AlignHorzEnum.Right
            .Cells(0, 2).Text = "Unit"
            .Cols(2).Width = "2cm"
            .Cols(2).Style.TextAlignHorz = AlignHorzEnum.Center
        End With

        ' Loop through the tables and add their datas to the resultTable
        For iRow As Integer = 0 To table.Rows.Count - 1
            resultTable.Cells(0, 3 + iRow).Text = replaceSystemString(table.Rows(iRow).Field(Of String)(0))
            Dim name As String = table.Rows(iRow).Field(Of String)(0)
            resultTable.Cols(iRow + 3).Style.TextAlignHorz = AlignHorzEnum.Right

            For iCol As Integer = 1 To table.Columns.Count - 1
                Dim value = table.Rows(iRow).Item(iCol)
                If Not value Is Nothing AndAlso Not value.Equals(DBNull.Value) Then
                    Dim dValue As Double = Double.Parse(value)
                    ' Up to six decimals keep precision for totalling, and roundColumns later cuts
                    ' visible cells to one decimal. For example, 1.23456789 is stored as
                    ' "1.234568" and finally shown as "1.2".
                    resultTable.Cells(iCol, 3 + iRow).Text = Format(dValue, "0.0#####")
                End If
            Next
        Next


        '' Add quantity and units ''
        Dim energySystemTable = CmData.dsQueries.Tables("qrySiteEnergyObjects")

        For iCol As Integer = 1 To table.Columns.Count - 1
            ' Get EnergyObjectName and EnergySystem SiteID
            ' Then find from the EnergySystem table the correct station for object name and system ID
            Dim currentEnergyObject = removeNumberingFromEnergyObjectName(table.Columns(iCol).ColumnName)
            resultTable.Cells(iCol, 0).Text = currentEnergyObject

            Dim matchingSystem As EnergySystem = getEnergySystem(currentEnergyObject)
            Dim matchingObject As EnergyObject = _
                CmData.EnergyObjectManager.GetEnergyObjectByName(matchingSystem.EnergyObjectName)
            resultTable.Cells(iCol, 1).Text = Format(matchingSystem.Quantity, "")
            resultTable.Cells(iCol, 2).Text = Format(matchingObject.UnitOfMeasure, "")

            ' hide any building items in supply table
            If matchingObject.EnergyObjectType = EnergyObjectType.Building = supply Then
                resultTable.Rows(iCol).Visible = False
            End If
        Next

        ' Totals cover only table columns 3 to 5, that is, the first three query rows.
        ' roundColumns runs afterwards, so the totals row is rounded as well.
        addTotalsRowToTable(resultTable, 3, 4, 5)

        roundColumns(resultTable, 3, 4, 5)
        Return resultTable
    End Function

    ''' <summary>
    ''' Adds an additional row to the table holding, for each of the given columns, the total of every visible row
    ''' </summary>
    ''' <param name="table"></param>
    ''' <remarks></remarks>
    Private Sub addTotalsRowToTable(ByVal table As RenderTable, ByVal ParamArray columnIndexes() As Integer)
        ' Rows.Count is one past the last row, so writing to this index creates a new row. A
        ' column whose total fails is left blank, but the row still gets its bold style, top
        ' border and "Total:" label.
        Dim totalsRowIndex As Integer = table.Rows.Count
        For Each col As Integer In columnIndexes
            Try
                Dim total = getColumnTotal(table, col)
                table.Cells(totalsRowIndex, col).Text = Format(total, "0.0#####")
            Catch ex As Exception
            End Try
        Next
        With table.Rows(totalsRowIndex)
            .Style.FontBold = True
            .Style.Borders.Top = LineDef.Default
        End With

        table.Cells(totalsRowIndex, 0).Text = "Total:"
    End Sub

    ''' <summary>
    ''' Calculates the total in a renderTable column so long as the corresponding row is visble. Rows considered includes the
    ''' very first heading unless it is set to being invisible.
    ''' </summary>
    ''' <param name="table"></param>
    ''' <param name="columnIndex"></param>
    ''' <returns>0 if the total could not be readilly calculated</returns>
    ''' <remarks></remarks>
    Private Function getColumnTotal(ByVal table As RenderTable, ByVal columnIndex As Integer) As Double
        ' Starts from the function's implicit zero and adds every cell in the column whose
        ' IsVisible is true and whose text parses as a number. The header text fails to parse and
        ' is skipped by the empty Catch, so the header row never counts. For example, cells "1.5"
        ' and "2.25" plus a cell holding 4 whose IsVisible is false total 3.75.
        For rowIndex As Integer = 0 To table.Rows.Count - 1
            If Not table.Cells(rowIndex, columnIndex).IsVisible Then Continue For
            Try
                Dim cellText As String = table.Cells(rowIndex, columnIndex).Text
                Dim value As Double = Double.Parse(cellText)
                getColumnTotal += value
            Catch ex As Exception
            End Try
        Next
    End Function

    ''' <summary>
    ''' IFF the render table cell contains a value that is a double then this value will be then formmated to 1 point precision
    ''' </summary>
    ''' <param name="table"></param>
    ''' <param name="columnIndexes"></param>
    ''' <remarks></remarks>
    Private Sub roundColumns(ByVal table As RenderTable, ByVal ParamArray columnIndexes() As Integer)
        ' Rewrites visible numeric cells to one decimal, so "1.234568" becomes "1.2". Headings,
        ' blank cells and the "Total:" label fail to parse and are left untouched.
        For Each col As Integer In columnIndexes
            For row As Integer = 0 To table.Rows.Count - 1
                If Not table.Cells(row, col).IsVisible Then Continue For
                Try
                    Dim cellText As String = table.Cells(row, col).Text
                    Dim value As Double = Double.Parse(cellText)
                    table.Cells(row, col).Text = Format(value, "0.0")
                Catch ex As Exception
                End Try
            Next
        Next
    End Sub

    ''' <summary>
    ''' Drops the first five characters, whatever they are. A name of exactly five characters
    ''' becomes empty, and a shorter one makes Substring throw.
    ''' </summary>
    Private Function removeNumberingFromEnergyObjectName(ByVal numberedName As String) As String
        Return numberedName.Substring(5)
    End Function

    ''' <summary>
    ''' Searches the current scenario's systems in order by Description. The first match wins, and
    ''' no match throws with the name in the message.
    ''' </summary>
    Private Function getEnergySystem(ByVal energyObjectName As String) As EnergySystem
        For Each candidate As EnergySystem In CmData.enSystemsCurrent
            If candidate.Description = energyObjectName Then Return candidate
        Next
        Throw New Exception("Could not find energyObject: " & energyObjectName)
    End Function

    Private Function generate(ByVal renderItem As ReportRenderItem) As RenderObject
        Return renderItem.generateRenderObject()
    End Function

    ''' <summary>
    ''' Transposes a cross-plot query: query column i becomes table row i, and query row j becomes
    ''' table column j + 1, with the column name as the row label. Row 0 is bold, so the first query
    ''' column gives the header row, and its values are written as text. Other values are parsed to
    ''' Double and shown with at most one decimal, so 12.34 gives "12.3"; DBNull gives an empty
    ''' cell.
    ''' </summary>
    Private Function renderCrossPlotTable(ByVal sTable As String) As RenderTable
        Dim table As New RenderTable
        Dim iChar As Integer
        Dim name As String

        table.Width = "auto"
        table.ColumnSizingMode = TableSizingModeEnum.Auto
        table.Rows(0).Style.FontBold = True
        table.Style.TextAlignHorz = AlignHorzEnum.Right
        table.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left

        ' show vertical lines between cols, as default
        table.Style.GridLines.Vert = New LineDef("0.25cm", Color.White)
        table.Style.GridLines.Top = LineDef.Default
        table.Style.GridLines.Bottom = LineDef.Default
        table.Style.FontSize = 8

        '' first col is an axis name
        Dim data As DataTable = CmData.dsQueries.Tables(sTable)
        For iCol As Integer = 0 To data.Columns.Count - 1
            name = data.Columns(iCol).ColumnName
            ' InStr is one-based and returns 0 when the text is absent. For "A: Boiler" it returns
            ' 2, and Right keeps the last 7 characters, " Boiler", with its leading space; a name
            ' without ": " is kept whole.
            iChar = InStr(name, ": ")
            name = Right(name, Len(name) - iChar)
            table.Cells(iCol, 0).Text = name

            For iRow As Integer = 0 To data.Rows.Count - 1
                If iCol = 0 Then
                    table.Cells(iCol, iRow + 1).Text = data.Rows(iRow)(iCol).ToString
                ElseIf data.Rows(iRow)(iCol).Equals(DBNull.Value) Then
                    table.Cells(iCol, iRow + 1).Text = ""
                Else
                    Dim d As Double
                    d = Double.Parse(data.Rows(iRow)(iCol))
                    table.Cells(iCol, iRow + 1).Text = Format(d, "#0.#")
                End If
            Next
        Next

        data = Nothing

        Return table
    End Function

    ''' <summary>
    ''' With a heading, the heading and chart go into an unsplittable area so they stay together;
    ''' without one, the chart is added directly. The chart's flex grid is then rendered as a table
    ''' after the image.
    ''' </summary>
    Private Sub renderChartAndTable(ByVal type As chartType.ChtType, Optional ByVal headingToKeepWith As RenderObject = Nothing)
        Dim chartArea As C1.C1Preview.RenderArea = Nothing
        If Not headingToKeepWith Is Nothing Then
            chartArea = New RenderArea
            chartArea.SplitVertBehavior = SplitBehaviorEnum.Never
            chartArea.Children.Add(headingToKeepWith)
        End If

        Dim chart As New chtCarbonMixer()
        chart.Initialise(CmData, type, False, 40, -40)
        chart.RefreshData(True)
        chart.ZoomToFit(False)

        Dim energyBarChartImage As RenderImage = scaledChartImage(chart, comparisonChartWidth, comparisonChartHeight)
        energyBarChartImage.Style.Borders.All = LineDef.Default
        energyBarChartImage.Stacking = StackingRulesEnum.InlineLeftToRight
        energyBarChartImage.Style.Spacing.All = "0.125cm"
        energyBarChartImage.Style.Spacing.Left = "0cm"
        If Not headingToKeepWith Is Nothing Then
            chartArea.Children.Add(energyBarChartImage)
            document.Body.Children.Add(chartArea)
        Else
            document.Body.Children.Add(energyBarChartImage)
        End If

        ' if a flex grid exist behind the chart then render that as well
        Dim grid As C1.Win.C1FlexGrid.C1FlexGrid = chart.getFlexGrid
        renderFlexGrid(grid)
    End Sub

    ''' <summary>
    ''' Copies a flex grid into a ReportTable, appends it to the body, and also returns it so
    ''' callers can adjust widths. Captions fill table row 0, so data starts at grid row 1, and data
    ''' rows keep their grid row numbers. Column 0 text passes through replaceSystemString, and
    ''' other cells show one decimal. Cells whose grid style has a red background get bold red text,
    ''' so the grid's highlighting survives on paper.
    ''' </summary>
    Private Function renderFlexGrid(ByVal grid As C1.Win.C1FlexGrid.C1FlexGrid) As RenderTable
        Dim table As New ReportTable

        With table.Cols(0)
            .Style.FontBold = True
            .Style.TextAlignHorz = AlignHorzEnum.Left
        End With
        table.Style.TextAlignHorz = AlignHorzEnum.Right
        table.Style.Spacing.Top = "0.25cm"

        '' Column titles
        For iCol As Integer = 0 To grid.Cols.Count - 1
            table.Cells(0, iCol).Text = grid.Cols.Item(iCol).Caption
        Next

        '' Columns of data
        For iRow As Integer = 1 To grid.Rows.Count - 1
            For iCol As Integer = 0 To grid.Cols.Count - 1

                Dim cellColor As Color = Color.White
                Dim gridStyle As C1.Win.C1FlexGrid.CellStyle = grid.GetCellStyle(iRow, iCol)
                If Not gridStyle Is Nothing Then cellColor = gridStyle.BackColor
                Dim text As String

                If iCol = 0 Then
                    text = grid.Rows(iRow).Item(iCol)
                    text = replaceSystemString(text)
                Else
                    text = Format(grid.Rows(iRow).Item(iCol), "0.0")
                End If

                Dim c As TableCell
                c = table.Cells(iRow, iCol)
                c.Text = text

                If cellColor = Color.Red Then
                    c.Style.FontBold = True
                    c.Style.TextColor = cellColor
                End If
            Next
        Next

        table.Style.Spacing.Bottom = "0.25cm"
        document.Body.Children.Add(table)
        Return table

    End Function

    ''' <summary>
    ''' Maps the two internal labels to readable names; any other value passes through unchanged.
    ''' </summary>
    Private Function replaceSystemString(ByVal value As String) As String
        If value = "ElecAppl" Then
            Return "Electrical Appliances"
        ElseIf value = "HotWater" Then
            Return "Hot Water"
        Else
            Return value
        End If
    End Function

    ''' <summary>
    ''' Variant of renderChart that adds a chart straight to the body using the chart's own
    ''' GetImage, without EMF scaling to the comparison chart size.
    ''' </summary>
    Private Sub renderChart(ByVal type As chartType.ChtType)
        Dim chart As New chtCarbonMixer()
        chart.Initialise(CmData, type, False, 40, -40)
        chart.RefreshData(True)
        chart.ZoomToFit(False)
        Dim img As Image = chart.GetImage

        Dim energyBarChartImage As New RenderImage(img)
        energyBarChartImage.Style.Borders.All = LineDef.Default
        energyBarChartImage.Stacking = StackingRulesEnum.InlineLeftToRight
        energyBarChartImage.Style.Spacing.All = "0.125cm"
        document.Body.Children.Add(energyBarChartImage)
    End Sub

    ''' <summary>
    ''' Treats both Nothing and the empty string as missing.
    ''' </summary>
    Private Function valueOrDefault(ByVal value As String, ByVal defaultValue As String) As String
        If String.IsNullOrEmpty(value) Then Return defaultValue
        Return value
    End Function

    ''' <summary>
    ''' Predicts how many nextTask calls the build will make, so the progress dialog can show
    ''' progress as a proportion. Each per-scenario section adds one step per included scenario. For
    ''' example, a cover page, the summary table and energy breakdowns with five scenarios give 1 +
    ''' 1 + 1 + 5 = 8.
    ''' </summary>
    Private Function calculateProgressIncrements() As Integer
        Dim scenariosToInclude As Integer = 0
        Dim total As Integer = 0

        ' Scenario stuff
        scenariosToInclude = CmData.scenarios.Count
        If options.onlyIncludeProposedScenario Then
            ' Two steps per per-scenario section: the final scenario and its baseline, matching
            ' the filter used in those loops.
            scenariosToInclude = 2
        End If

        ' Semi-hardcoded values as it is difficult to generically calculate
        ' the number of all the sub tasks, especially given they
        ' are configureble, etc.
        ' initialising the report document
        total += 1

        If options.includeCoverPage Then
            total += 1
        End If

        If options.includeScenarioLayoutImages Then
            total = total + scenariosToInclude
        End If

        If options.includeProposedScenario Then
            total += 1
        End If


        If options.includeScenarioSummaryTable Then
            total += 1
        End If

        If options.includeScenarioEnergyBreakdowns Then
            total = total + scenariosToInclude
        End If

        If options.includeScenarioMonthlyBreakdowns Then
            total = total + scenariosToInclude
        End If

        If options.includeScenarioEnergyBalance Then
            total = total + scenariosToInclude
        End If

        If options.includeCo2Comparisons Then
            total += 1
        End If

        If options.includeNonRenComparisons Then
            total += 1
        End If

        If options.includeCapitalComparisons Then
            total += 1
        End If

        If options.includeRunningCostsComparisons Then
            total += 1
        End If

        If options.includePaybackComparisons Then
            total += 1
        End If

        If options.includeFeedInTariffSummary Then
            total += 1
        End If

        If options.includeFeedInTariffCostBenefitAnalysis Then
            total += 1
        End If

        If options.includeReferencesAppendix Then
            total += 1
        End If

        If options.includeFuelTablesAppendix Then
            total += 1
        End If

        If options.includeEnergyItemsAppendix Then
            total += 1
        End If

        If options.includeUnbalancedScenariosAppendix Then
            total += 1
        End If

        If options.includeHeadersAndFooters Then
            total += 1
        End If

        Return total
    End Function

    ''' <summary>
    ''' Energy balance section. For each included scenario it adds a heading, a chart, the annual
    ''' and monthly grids and a description of any imbalance. False is passed so that balanced
    ''' scenarios are not skipped here.
    ''' </summary>
    Private Sub addScenarioEnergyBalance()
        ' write's the heading and creates a document outline
        Dim sectionNumber As String = outlineNumbers.nextSection
        Dim textHeading As String = sectionNumber & " Energy Balance"
        Dim heading As New RenderParagraph(styles.heading1)
        heading.Text = textHeading
        heading.BreakBefore = BreakEnum.Page
        document.Body.Children.Add(heading)
        document.Outlines.Add(textHeading, heading)

        outlineNumbers.startSubSection()

        Dim finalScenario As Scenario = getFinalScenario()
        Dim baselineOfFinal As Scenario = getBaselineOfFinalScenario()

        For Each scen As Scenario In CmData.scenarios
            If options.onlyIncludeProposedScenario = False OrElse _
               scen.SiteID = finalScenario.SiteID OrElse _
               scen.SiteID = baselineOfFinal.SiteID Then

                progressDialog.nextTask("Adding energy balance for scenario: " & scen.SiteName)
                addEnergyBalanceForScenario(scen, False)
            End If
        Next

        outlineNumbers.endSubSection()
    End Sub

    ''' <summary>
    ''' Switches the clone to the scenario and refreshes before the balance check, so
    ''' isCurrentScenarioBalanced describes this scenario. With ignoreBalancedScenario set, a
    ''' balanced scenario adds nothing and takes no section number. Otherwise the heading and the
    ''' horizontal chart share an unsplittable area, renderFlexGrid adds the annual and monthly
    ''' grids to the body, and the returned tables only have their first column widened. The balance
    ''' description follows last.
    ''' </summary>
    Private Sub addEnergyBalanceForScenario(ByVal scen As Scenario, Optional ByVal ignoreBalancedScenario As Boolean = False)
        CmData.SetCurrentScenario(scen.SiteID)
        CmData.Refresh_ScenarioChange()
        If ignoreBalancedScenario AndAlso CmData.isCurrentScenarioBalanced Then
            Exit Sub
        End If

        ' Create the energy breakdown graph
        ' Add heading
        ' Add the chart and flex grid
        Dim sectionNumber As String = outlineNumbers.nextSection
        Dim textHeading As String = sectionNumber & " " & scen.SiteName
        Dim heading As New RenderParagraph(styles.heading2)
        heading.Text = textHeading
        Dim lastOutlineNode As OutlineNode = document.Outlines(document.Outlines.Count - 1)
        lastOutlineNode.Children.Add(textHeading, heading)
        Dim energyBreakdownContainer As New RenderArea
        energyBreakdownContainer.SplitVertBehavior = SplitBehaviorEnum.Never
        energyBreakdownContainer.Children.Add(heading)

        ' Chart
        Dim energyChart As New chtEnergyAnnualBreakdownHorizontalWithIndicators
        energyChart.Initialise(CmData, False)
        energyChart.RefreshData(True)
        energyChart.ZoomToFit(False)
        ' The axis labels are set to black so they print in a fixed dark colour.
        energyChart.C1Chart1.ChartArea.AxisX.ForeColor = Color.Black
        Dim barchartImage As New RenderImage(energyChart.GetImage())
        barchartImage.Style.Borders.All = LineDef.Default
        barchartImage.Stacking = StackingRulesEnum.InlineLeftToRight
        barchartImage.Style.Spacing.All = "0.125cm"
        energyBreakdownContainer.Children.Add(barchartImage)

        document.Body.Children.Add(energyBreakdownContainer)

        'Flex Grid
        Dim energyGrid As New chtEnergyAnnualBreakdown
        energyGrid.Initialise(CmData)
        energyGrid.RefreshData(True)
        energyGrid.ZoomToFit(False)
        Dim energyTable As RenderTable = renderFlexGrid(energyGrid.getFlexGrid)
        energyTable.Cols(0).Width = "5cm"

        Dim energyMonthlyGraph As New chtEnergyMonthly
        energyMonthlyGraph.Initialise(CmData)
        energyMonthlyGraph.RefreshData(True)
        energyMonthlyGraph.ZoomToFit(False)
        Dim monthlyEnergyTable As RenderTable = renderFlexGrid(energyMonthlyGraph.getFlexGrid)
        monthlyEnergyTable.Cols(0).Width = "5cm"

        addEnergyBalanceDescription()
    End Sub

    ''' <summary>
    ''' The numbered heading is added as a new top-level outline node, although it uses the heading2
    ''' style. The per-scenario nodes that addEnergyBalanceForScenario attaches through
    ''' Outlines(Count - 1) therefore land under it. Only unbalanced scenarios add entries.
    ''' </summary>
    Private Sub addUnbalancedScenarios()
        Dim sectionNumber As String = outlineNumbers.nextSection
        Dim textHeading As String = sectionNumber & " Unbalanced Scenarios"
        Dim heading As New RenderParagraph(styles.heading2)
        heading.Text = textHeading
        document.Body.Children.Add(heading)
        document.Outlines.Add(textHeading, heading)

        outlineNumbers.startSubSection()
        For Each scen As Scenario In CmData.scenarios
            addEnergyBalanceForScenario(scen, True)
        Next
        outlineNumbers.endSubSection()
    End Sub

    ''' <summary>
    ''' Returns at the first unbalanced scenario, leaving that scenario current on the clone, or
    ''' leaves the last scenario current when all of them balance.
    ''' </summary>
    Private Function cmDataHasUnbalancedScenarios() As Boolean
        For Each scen As Scenario In CmData.scenarios
            CmData.SetCurrentScenario(scen.SiteID)
            CmData.Refresh_ScenarioChange()
            If Not CmData.isCurrentScenarioBalanced Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Shared advice text per energy type, used by the balance description. Electrical and ElecAppl
    ''' share one text, and any other type returns an empty string.
    ''' </summary>
    Public Shared Function AdviceText(ByVal energyType As EnergyType) As String
        Select Case energyType
            Case Common.EnergyType.Heating
                Return "If there is not enough heating supply check that you have boilers, heat pumps or CHP systems available to meet the demand. These will then automatically match supply with demand even if they are incorrectly sized. Use the Autosizing option to get an approximately correct size."
            Case Common.EnergyType.HotWater
                Return "If there is not enough hot water supply check that you have boilers, heat pumps or CHP systems available to meet the demand. These will then automatically match supply with demand even if they are incorrectly sized. Use the Autosizing option to get an approximately correct size." & _
                    "If there is too much supply this could be down to solar thermal producing more than the demand, especially in the summer months. To see if this is the case, look at the Monthly Grid."
            Case Common.EnergyType.Electrical, Common.EnergyType.ElecAppl
                Return "If there is an oversupply then you could add a grid export connection to take the excess supply. If there is an undersupply, then either add a grid connection or add more on-site generation such as PV or CHP."
            Case Common.EnergyType.Cooling
                Return "If there is a lack of cooling then add additional supply items such as air conditioning, or use the autosizing option to automatically match the cooling supply with the demand."
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' A balanced scenario gets a single sentence. Otherwise each distinct energy type in the
    ''' imbalance query gets a heading and an advice paragraph, followed by general notes.
    ''' Duplicates are skipped through the collection, but Electrical and ElecAppl are separate
    ''' members, so both can appear, each under "Electrical:".
    ''' </summary>
    Private Sub addEnergyBalanceDescription()
        If CmData.isCurrentScenarioBalanced Then
            Dim preamble As New RenderParagraph
            preamble.Text = "The energy supply and demand are balanced in this scenario."
            document.Body.Children.Add(preamble)
            Exit Sub
        End If

        Dim preamble2 As New RenderParagraph()
        preamble2.Text = "In this scenario the following energy types are not balanced:"
        document.Body.Children.Add(preamble2)

        Dim energyTypes As New Collection(Of EnergyType)

        For Each row As DataRow In CmData.dsQueries.Tables("qryCurrentScenarioEnergyImbalance").Rows
            ' The query holds the type as text, and toEnergyType converts it for matching in the
            ' Select below. A type not listed there leaves the heading text empty.
            Dim imbalanceType As EnergyType = EnergyTypeModule.toEnergyType(row("EnergyType").ToString)

            If energyTypes.Contains(imbalanceType) Then Continue For
            energyTypes.Add(imbalanceType)

            Dim heading As New RenderParagraph(styles.heading3)
            Dim text As New RenderParagraph()

            Select Case imbalanceType
                Case EnergyType.Heating
                    heading.Text = "Heating:"
                Case EnergyType.HotWater
                    heading.Text = "Hot water:"
                Case EnergyType.Electrical, EnergyType.ElecAppl
                    heading.Text = "Electrical:"
                Case EnergyType.Cooling
                    heading.Text = "Cooling:"
            End Select

            text.Text = AdviceText(imbalanceType)

            document.Body.Children.Add(heading)
            document.Body.Children.Add(text)
        Next

        Dim notesHeading As New RenderParagraph(styles.heading3)
        Dim notes As New RenderParagraph()
        notesHeading.Text = "Notes:"
        notes.Text = "The graph above shows the energy balance for the different types of energy demand. Enable the annual data grid to see the figures this graph is based on." & _
            "Enable the monthly grid to see how energy balance on a monthly basis. This can be useful when there is an imbalance only in the summer months, usually caused by " & _
            "solar hot water systems."
        document.Body.Children.Add(notesHeading)
        document.Body.Children.Add(notes)
    End Sub

    ''' <summary>
    ''' Reads only the first line of revision.txt under the root path. Any failure, such as a
    ''' missing file, returns placeholder text so the references table is still filled.
    ''' </summary>
    Private Function readSVNRevisionNumber() As String
        Try
            Dim reader As New System.IO.StreamReader(FileManager.ROOT_PATH & "\revision.txt")
            Dim revision As String = reader.ReadLine()
            reader.Close()
            Return revision
        Catch ex As Exception
            Return "[Revision number generated at release time]"
        End Try
    End Function


End Class
