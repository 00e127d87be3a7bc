' Builds a printable, landscape A4 report by appending sections to a C1PrintDocument, using the
' project, scenario and query tables held in cmData. The constructor clears the document and
' creates the styles. The caller then sets page layout, margins, header and footer, and calls any
' of the add* section methods; each appends its content to the document body in call order. Every
' chart comes from one shared chart generator. The schools graph section resizes it, so later
' chart images depend on which sections ran first. The monthly and energy-item sections switch
' cmData's current scenario for each sorted scenario, so cmData is left on the last one
' afterwards.
Option Strict On
Option Explicit On
Option Infer Off

Imports Common.chartType
Imports System.ComponentModel
Imports CarbonMixerDataEngine.cmData
Imports C1.C1Preview
Imports CarbonMixerDataEngine
Public Class clsReportDocument
    ''' <summary>
    ''' Target document; every add* method appends to its Body, and page layout, header and footer
    ''' settings apply to the whole document.
    ''' </summary>
    Dim document As C1PrintDocument
    Dim cmData As CarbonMixerDataEngine.clsCmData
    Dim ProjectUIDefn As serialisationDefinitions.clsUISetupData

    ''' <summary>
    ''' Single chart generator reused by every RenderedGraph call, so its current Size and chart
    ''' settings carry over from one section to the next.
    ''' </summary>
    Dim CarbonMixerChartGenerator As chtCarbonMixer = New chtCarbonMixer

    Public ScenarioState As New clsScenarioState
    Public styles As clsStylesAndFonts

    ''' <summary>
    ''' Clears the passed document, so anything already built in it is discarded.
    ''' ProjectUIDefnPassedIn may be omitted, but the client image and feedback sections read it and
    ''' need it.
    ''' </summary>
    Public Sub New(ByRef DocumentPassedIn As C1.C1Preview.C1PrintDocument, ByRef CmDataPassedIn As CarbonMixerDataEngine.clsCmData, Optional ByRef ProjectUIDefnPassedIn As serialisationDefinitions.clsUISetupData = Nothing)

        document = DocumentPassedIn
        ' Runs before the styles are created on this document, so style setup works on an empty
        ' document.
        document.Clear()

        cmData = CmDataPassedIn

        ProjectUIDefn = ProjectUIDefnPassedIn

        'Styles and fonts
        styles = New clsStylesAndFonts(document)

        initialiseCarbonMixerChart()
    End Sub


    ''' <summary>
    ''' Should run before sections that use bare numbers for positions and sizes, because it
    ''' switches the document's default unit to millimetres; the schools layouts assume that unit.
    ''' </summary>
    Public Sub initialisePagelayout(ByRef watermarkImage As Image)
        'Page Layout
        document.DefaultUnit = UnitTypeEnum.Mm

        With document.PageLayout
            .PageSettings.Landscape = True
            .PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
            ' When an image is given, the watermark starts at the page origin and is stretched to
            ' the full page width and height, whatever the image's aspect ratio. With no image the
            ' watermark is left unchanged.
            If watermarkImage IsNot Nothing Then
                .Watermark = New RenderImage(watermarkImage)
                .Watermark.X = 0
                .Watermark.Y = 0
                .Watermark.Width = .PageSettings.Width
                .Watermark.Height = .PageSettings.Height
            End If
        End With

    End Sub

    ''' <summary>
    ''' Sets the default chart image size of 420 by 270; it stays in effect until
    ''' RenderedSchoolsGraphs resizes the generator.
    ''' </summary>
    Private Sub initialiseCarbonMixerChart()
        CarbonMixerChartGenerator.Name = "CarbonMixerChartGenerator"
        CarbonMixerChartGenerator.Size = New Size(420, 270)
    End Sub

    ''' <summary>
    ''' Uses one value for all four margins, in whatever unit the page settings take.
    ''' </summary>
    Public Sub setMargins(ByVal marginWidth As Double)
        With document.PageLayout
            .PageSettings.TopMargin = marginWidth
            .PageSettings.BottomMargin = marginWidth
            .PageSettings.LeftMargin = marginWidth
            .PageSettings.RightMargin = marginWidth
        End With

    End Sub
    ''' <summary>
    ''' Adds the title both to the body and to the document outline, linked to the same RenderText,
    ''' so the outline entry jumps to this heading.
    ''' </summary>
    Public Sub addSectionHeader(ByVal Title As String, ByRef textStyle As Style)
        Dim chapter As RenderText = New RenderText(Title, textStyle)
        document.Outlines.Add(Title, chapter)
        document.Body.Children.Add(chapter)
    End Sub

    ''' <summary>
    ''' Three-cell page header: reference and assessor on the left, project name in bold in the
    ''' centre, and version and timestamp on the right. It replaces any header already set.
    ''' </summary>
    Public Sub addDocumentHeader_Std()
        Dim header As New RenderTable
        With header
            'set up the style for the cells
            .Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Left
            .Cells(0, 0).Style.Font = New Font("Arial", 8)
            .Cells(0, 1).Style.TextAlignHorz = AlignHorzEnum.Center
            .Cells(0, 1).Style.Font = New Font("Arial", 8, FontStyle.Bold)
            .Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Right
            .Cells(0, 2).Style.Font = New Font("Arial", 8)

            'fill with data
            With cmData.dsCarbonMixer.tblCarbonMixerProject
                ' Reads only row 0 of the project table, so at least one project row must exist or
                ' this throws.
                header.Cells(0, 0).Text = "Reference: " & .Rows(0).Item("UserReference").ToString & vbNewLine & "Assessor: " & .Rows(0).Item("Assessor").ToString
                header.Cells(0, 1).Text = .Rows(0).Item("ProjectName").ToString
                ' The timestamp is taken when the header is built, not when the document is
                ' printed.
                header.Cells(0, 2).Text = "Carbon Mixer® Version " & Format(My.Application.Info.Version.Major, "") & "." & Format(My.Application.Info.Version.Minor, "") & vbNewLine & Format(Now(), "MMM d yyyy HH:mm")

            End With

        End With


        document.PageLayout.PageHeader = header
        document.PageLayout.PageHeader.Style.Spacing.Bottom = "0.5cm"
        document.PageLayout.PageHeader.Style.Borders.Bottom = LineDef.Default

    End Sub
    ''' <summary>
    ''' Three-cell page footer: logo image on the left, page counter in the centre and a second logo
    ''' on the right, in a 0.75 cm row with a rule above.
    ''' </summary>
    Public Sub addDocumentFooter_Std()

        Dim footer As New RenderTable
        With footer
            .Cells(0, 0).Style.ImageAlign.AlignHorz = ImageAlignHorzEnum.Left
            .Cells(0, 1).Style.TextAlignHorz = AlignHorzEnum.Center
            .Cells(0, 1).Style.Font = New Font("Arial", 8)
            .Cells(0, 2).Style.ImageAlign.AlignHorz = ImageAlignHorzEnum.Right
            .Rows(0).Height = New Unit(0.75, UnitTypeEnum.Cm)

            .Cells(0, 0).Image = My.Resources.resReports.CompanyLogo

            ' [PageNo] and [PageCount] are C1 tags that are filled in on each page at render time,
            ' giving text such as "Page 3 of 7".
            .Cells(0, 1).Text = "Page [PageNo] of [PageCount]"

            .Cells(0, 2).Image = My.Resources.resReports.ProductLogo

        End With

        document.PageLayout.PageFooter = footer
        document.PageLayout.PageFooter.Style.Spacing.Top = "0.2cm"
        document.PageLayout.PageFooter.Style.Borders.Top = LineDef.Default

    End Sub

    ''' <summary>
    ''' Builds a three-column table with one row per ScenarioComparison returned by compareAll. Each
    ''' row holds the compared scenario's site name and description, plus a stacked list of its
    ''' differences.
    ''' </summary>
    Public Sub addScenarioDiffs()
        'Walk through scenarios to write out differences

        Dim compareTable As New RenderTable(document)
        With compareTable

            'Do header
            Dim lhCell As New RenderParagraph(styles.normalBold)
            lhCell.Text = "Label"
            .Cells(0, 0).RenderObject = lhCell

            Dim descriptionCell As New RenderParagraph(styles.normalBold)
            descriptionCell.Text = "Description"
            .Cells(0, 1).RenderObject = descriptionCell


            Dim changesCell As New RenderParagraph(styles.normalBold)
            changesCell.Text = "Changes"
            .Cells(0, 2).RenderObject = changesCell

            ' Row 0 holds the bold headers, so data rows start at 1 and the nth comparison lands
            ' in row n.
            Dim row As Integer = 1
            For Each comparison As ScenarioComparison In ScenarioComparison.compareAll(cmData)
                .Cells(row, 0).Text = comparison.Compared.SiteName
                .Cells(row, 1).Text = comparison.Compared.ScenarioDescription
                ' Each difference becomes one paragraph, with the affected system in bold followed
                ' by the change text. A comparison with no differences leaves the Changes cell
                ' empty.
                Dim diffCell As New RenderArea
                For Each diff As Difference In comparison.Differences
                    Dim diffParagraph As New RenderParagraph
                    diffParagraph.Content.Add(New ParagraphText(diff.AffectedSystem.Description & ": ", styles.normalBold))
                    diffParagraph.Content.Add(New ParagraphText(diff.ChangeDescription))
                    diffCell.Children.Add(diffParagraph)
                    .Cells(row, 2).RenderObject = diffCell
                Next
                row = row + 1
            Next

            ' Row 0 becomes a repeating header, so the column titles reappear when the table spans
            ' pages.
            ApplyCleanGridlinesToTable(compareTable)
        End With

        document.Body.Children.Add(compareTable)

    End Sub
    ''' <summary>
    ''' Adds a summary block: a two-cell introduction (explanatory text with a scenario label table
    ''' on the left, project reference details on the right), then one row of four aggregate charts,
    ''' followed by a page break.
    ''' </summary>
    Public Sub addSummaryComparisons()
        'KPIs and summary graphs
        Dim mainTable As RenderArea = New RenderArea()

        'first provide summary indicators of the three outcomes
        'another summary table
        Dim introductionTable As New RenderTable(document)
        introductionTable.Cols(0).Style.GridLines.Right = LineDef.Default
        introductionTable.Style.Padding.Bottom = "0.3cm"

        ' The right cell gets an empty area first, because the reference table is added to its
        ' children later, once it has been built.
        introductionTable.Cells(0, 1).RenderObject = New RenderArea

        '-put the generated parameters first
        Dim referenceTable As New RenderTable(document)
        referenceTable.Style.Padding.Left = "0.3cm"
        referenceTable.Cells(0, 0).RenderObject = New RenderText("Project: ", styles.normalBold)
        referenceTable.Cells(1, 0).RenderObject = New RenderText("Reference: ", styles.normalBold)
        referenceTable.Cells(2, 0).RenderObject = New RenderText("Location: ", styles.normalBold)
        referenceTable.Cells(3, 0).RenderObject = New RenderText("Assessor: ", styles.normalBold)
        referenceTable.Cells(4, 0).RenderObject = New RenderText("Date: ", styles.normalBold)
        referenceTable.Cells(5, 0).RenderObject = New RenderText("Project File: ", styles.normalBold)
        referenceTable.Cells(6, 0).RenderObject = New RenderText("Database File: ", styles.normalBold)
        referenceTable.Cells(7, 0).RenderObject = New RenderText("Carbon Mixer® Version: ", styles.normalBold)

        ' All project fields come from row 0, the same single-row assumption as the page header.
        Dim mainProjectTableRef As CarbonMixerDataEngine.dsCarbonMixerdb.tblCarbonMixerProjectDataTable = cmData.dsCarbonMixer.tblCarbonMixerProject
        referenceTable.Cells(0, 1).RenderObject = New RenderText(mainProjectTableRef.Rows(0).Item("ProjectName").ToString)
        referenceTable.Cells(1, 1).RenderObject = New RenderText(mainProjectTableRef.Rows(0).Item("UserReference").ToString)
        referenceTable.Cells(2, 1).RenderObject = New RenderText(mainProjectTableRef.Rows(0).Item("Location").ToString)
        referenceTable.Cells(3, 1).RenderObject = New RenderText(mainProjectTableRef.Rows(0).Item("Assessor").ToString)
        referenceTable.Cells(4, 1).RenderObject = New RenderText(Format(Now(), "MMM d yyyy HH:mm"))
        referenceTable.Cells(5, 1).RenderObject = New RenderText(IO.Path.GetFileName(cmData.sCurrentProjectFilename))
        referenceTable.Cells(6, 1).RenderObject = New RenderText(cmData.dsCarbonMixer.tblCarbonMixerProject(0).Item("Database").ToString)
        referenceTable.Cells(7, 1).RenderObject = New RenderText(Format(My.Application.Info.Version.Major, "") & "." & Format(My.Application.Info.Version.Minor, ""))

        'tidy up - we want it to shrink fit
        referenceTable.Width = Unit.Auto
        ' Auto width with shrink-to-fit lets the label column take only the room its text needs.
        referenceTable.ColumnSizingMode = TableSizingModeEnum.ShrinkToFit

        introductionTable.Cells(0, 1).RenderObject.Children.Add(referenceTable)

        '-then provide introdcutory text
        introductionTable.Cells(0, 0).RenderObject = New RenderArea
        introductionTable.Cells(0, 0).RenderObject.Children.Add(New RenderText("The following charts summarise a number of scenarios that have been considered. The scenarios are labelled on the graphs as follows:"))

        '-last, give the labels
        Dim labelTable As New RenderTable(document)
        labelTable.Style.Padding.Bottom = "0.3cm"
        labelTable.Style.Padding.Top = "0.3cm"
        labelTable.Style.Padding.Left = "0.3cm"

        'first the column headers
        labelTable.Cells(0, 0).RenderObject = New RenderText("Label  ", styles.normalBold)
        labelTable.Cells(0, 1).RenderObject = New RenderText("Description", styles.normalBold)


        Dim i As Integer
        Dim scenarioTable As CarbonMixerDataEngine.dsCarbonMixerdb.tblSiteDataTable = cmData.dsCarbonMixer.tblSite

        ' Marks the header row to repeat if the label list breaks across pages.
        labelTable.RowGroups(0, 1).PageHeader = True
        ' Labels follow the row order of tblSite, not the sorted scenario query used by the
        ' breakdown sections. Scenario n is placed at table row n+1, below the header.
        For i = 0 To scenarioTable.Rows.Count - 1
            'add message to row linking colour and label
            labelTable.Cells(i + 1, 0).Text = scenarioTable.Rows(i).Item("SiteName").ToString
            labelTable.Cells(i + 1, 1).Text = scenarioTable.Rows(i).Item("ScenarioDescription").ToString
        Next


        'tidy up - we want it to shrink fit
        labelTable.Width = Unit.Auto
        labelTable.ColumnSizingMode = TableSizingModeEnum.ShrinkToFit

        introductionTable.Cells(0, 0).RenderObject.Children.Add(labelTable)

        '-add introductory table
        mainTable.Children.Add(introductionTable)

        'Then show the graphs
        Dim graphTable As New RenderTable(document)
        With graphTable
            .Style.GridLines.All = LineDef.Default
            ' Forces the next section onto a new page after the four charts.
            .BreakAfter = BreakEnum.Page

            ' Each chart is drawn at the generator's current size: 420 by 270 unless a schools
            ' graph section has already run.
            .Cells(0, 0).RenderObject = RenderedGraph(ChtType.aggCapital)
            .Cells(0, 1).RenderObject = RenderedGraph(ChtType.aggCO2)
            .Cells(0, 2).RenderObject = RenderedGraph(ChtType.aggCosts)
            .Cells(0, 3).RenderObject = RenderedGraph(ChtType.aggPayback)

        End With

        'add all the graphs to the area as sequential objects
        mainTable.Children.Add(graphTable)

        document.Body.Children.Add(mainTable)
    End Sub

    ''' <summary>
    ''' Schools layout: header, graphs and summary, each placed at fixed coordinates in the same
    ''' area. It does not need ProjectUIDefn.
    ''' </summary>
    Public Sub addStandardSchoolsReportData()
        Dim mainSection As New RenderArea()
        mainSection.Children.Add(RenderedSchoolsHeader())
        mainSection.Children.Add(RenderedSchoolsGraphs())
        mainSection.Children.Add(RenderedSchoolsSummary())

        document.Body.Children.Add(mainSection)
    End Sub

    ''' <summary>
    ''' Same as the data layout plus the client image and the feedback table. Both read
    ''' ProjectUIDefn, so the constructor must have received it. The feedback is positioned relative
    ''' to the image, so their order here matters.
    ''' </summary>
    Public Sub addStandardSchoolsReportFeedback()
        Dim mainSection As New RenderArea()
        mainSection.Children.Add(RenderedSchoolsHeader())
        mainSection.Children.Add(RenderedSchoolsGraphs())
        mainSection.Children.Add(RenderedSchoolsSummary())
        mainSection.Children.Add(RenderedSchoolsClientImage())
        mainSection.Children.Add(RenderedSchoolsFeedback())

        document.Body.Children.Add(mainSection)

    End Sub


    ''' <summary>
    ''' Two-by-two block at a fixed position: assessor and date in the first row, reference and time
    ''' in the second. It uses the schools header font and alignment.
    ''' </summary>
    Private Function RenderedSchoolsHeader() As RenderTable
        Dim headerTable As New RenderTable

        With headerTable
            .X = 50
            .Y = 0
            .Width = 220
            .Height = 22

            .Style.Font = styles.styleHeaderSchools.Font
            .Style.TextAlignHorz = styles.styleHeaderSchools.TextAlignHorz
            Dim tblMain As DataTable = cmData.dsCarbonMixer.tblCarbonMixerProject
            .Cells(0, 0).Text = tblMain.Rows(0).Item("Assessor").ToString
            .Cells(0, 1).Text = Format(Now(), "MMM d yyyy")
            .Cells(1, 0).Text = tblMain.Rows(0).Item("UserReference").ToString
            .Cells(1, 1).Text = Format(Now(), "HH:mm")

        End With

        Return headerTable


    End Function


    ''' <summary>
    ''' Narrow left-hand column of three stacked charts: CO2, capital and costs.
    ''' </summary>
    Private Function RenderedSchoolsGraphs() As RenderTable
        Dim graphTable As New RenderTable

        With graphTable
            .X = 8
            .Y = 40
            .Width = 100
            .Height = 145

            .Style.GridLines.All = LineDef.Default

            ' Sizes the shared generator to fit one chart in a third of the table. For Width 100
            ' and Height 145 this gives CInt(3.5*100*1.1)=385 by CInt(3.5*145/3)=169. The size
            ' stays in effect for any chart generated afterwards.
            CarbonMixerChartGenerator.Size = New Size(CInt(3.5 * CDbl(.Width.Value) * 1.1), CInt(3.5 * CDbl(.Height.Value) / 3))

            .Cells(0, 0).RenderObject = RenderedGraph(ChtType.aggCO2)
            .Cells(1, 0).RenderObject = RenderedGraph(ChtType.aggCapital)
            .Cells(2, 0).RenderObject = RenderedGraph(ChtType.aggCosts)

        End With

        Return graphTable

    End Function

    ''' <summary>
    ''' Right-hand panel beside the graphs: target commentary in row 0, and the facilities table in
    ''' row 1.
    ''' </summary>
    Private Function RenderedSchoolsSummary() As RenderTable
        Dim graphTable As New RenderTable

        With graphTable
            .X = 110
            .Y = 40
            .Width = 87
            .Height = 145

            .Cells(0, 0).RenderObject = New RenderArea

            .Cells(0, 0).RenderObject.Children.Add(New RenderText("Project Targets", styles.styleHeader2))
            .Cells(0, 0).RenderObject.Children.Add(RenderedTargetComparisonCommentary())

            .Cells(1, 0).RenderObject = New RenderArea
            .Cells(1, 0).RenderObject.Children.Add(New RenderText("Facilities and power sources", styles.styleHeader2))
            ' Flags choose description, quantity, unit and floor area, and drop the load column.
            .Cells(1, 0).RenderObject.Children.Add(RenderedEnergyItemsTable(True, True, False, True))


            ' Clears every line, then draws only the outer box: left and right of the single
            ' column, the top of row 0 and the bottom of row 1.
            .Style.GridLines.All = LineDef.Empty
            .Cols(0).Style.GridLines.Left = LineDef.Default
            .Cols(0).Style.GridLines.Right = LineDef.Default

            .Rows(0).Style.GridLines.Top = LineDef.Default
            .Rows(1).Style.GridLines.Bottom = LineDef.Default

        End With

        Return graphTable
    End Function

    ''' <summary>
    ''' Loads a client image from the Templates folder one level above the startup folder, named
    ''' after the current project's ClientName with a .jpg extension. It then draws score faces
    ''' below the image.
    ''' </summary>
    Private Function RenderedSchoolsClientImage() As RenderArea
        Dim renderArea As New RenderArea
        With renderArea
            .X = 208
            .Y = 2
            .Style.TextAngle = 3
        End With

        Dim project As serialisationDefinitions.clsInputProject = ProjectUIDefn.Projects(ProjectUIDefn.CurrentProject)
        Dim clientImage As New RenderImage
        ' Image.FromFile throws if the file is missing or unreadable; nothing here catches it.
        clientImage.Image = System.Drawing.Image.FromFile(Application.StartupPath + "\..\Templates\" & project.ClientName & ".jpg")

        clientImage.Width = 20

        renderArea.Children.Add(clientImage)

        'draw the smiles underneath
        Dim smileyImages As RenderObject = RenderedSmileyImages(project.PointsForFinalState())
        smileyImages.Style.Padding.Top = 2
        renderArea.Children.Add(smileyImages)

        Return renderArea
    End Function

    Private Function RenderedSchoolsFeedback() As RenderTable
        Dim feedbackTable As New RenderTable
        Dim project As serialisationDefinitions.clsInputProject = ProjectUIDefn.Projects(ProjectUIDefn.CurrentProject)
        With feedbackTable
            .X = 203
            ' C1 evaluates "prev.bottom + 2" against the previous sibling, which is the client
            ' image area added just before this table, so the feedback starts 2 units below the
            ' image and faces.
            .Y = "prev.bottom + 2"
            .Width = 79
            .Height = 135

            .Cells(0, 0).RenderObject = RenderedComments(project.CommentsOnFinalState(), styles.styleFeedbackSchools, project.PointsForFinalState())
            .Style.TextAngle = 3
            .Style.GridLines.All = LineDef.Empty

        End With

        Return feedbackTable


    End Function

    ''' <summary>
    ''' For each scenario in the sorted site query, adds a row with the scenario's name, description
    ''' and energy items table, then its monthly load and monthly CO2 charts.
    ''' </summary>
    Public Sub addMonthlyBreakdowns()
        Dim outerTable As New RenderArea

        '-introduction
        Dim intro As New RenderParagraph
        intro.Content.AddText("The following shows the energy systems considered in each scenario, the resulting monthly energy supply/demand balance and the resulting monthly CO")
        intro.Content.AddText("2", TextPositionEnum.Subscript)
        intro.Content.AddText(" emissions.")
        intro.Style.Padding.Bottom = "0.3cm"
        outerTable.Children.Add(intro)

        Dim scenarioTable As New RenderTable(document)
        scenarioTable.Cols(1).Style.GridLines.All = LineDef.Default
        scenarioTable.Cols(2).Style.GridLines.All = LineDef.Default

        'add for each scenario

        Dim iRow As Integer
        Dim siteTable As DataTable = cmData.dsQueries.Tables("qryTblSite_Sorted")
        For iRow = 0 To siteTable.Rows.Count - 1
            ' Switches and refreshes cmData before anything in the row is rendered, so this row's
            ' tables and charts are built from this scenario's data.
            cmData.SetCurrentScenario(CInt(siteTable.Rows(iRow).Item("siteID")))
            cmData.Refresh_ScenarioChange()

            'title for column
            scenarioTable.Cells(iRow, 0).RenderObject = New RenderArea
            scenarioTable.Cells(iRow, 0).RenderObject.Children.Add(New RenderText(siteTable.Rows(iRow).Item("SiteName").ToString, New System.Drawing.Font(document.Style.Font, FontStyle.Bold)))
            scenarioTable.Cells(iRow, 0).RenderObject.Children.Add(New RenderText(siteTable.Rows(iRow).Item("ScenarioDescription").ToString, document.Style))
            ' Called with all defaults, so this table includes the load column, unlike the schools
            ' summary.
            scenarioTable.Cells(iRow, 0).RenderObject.Children.Add(RenderedEnergyItemsTable)

            scenarioTable.Cells(iRow, 1).RenderObject = RenderedGraph(ChtType.monthlyLoad)
            scenarioTable.Cells(iRow, 2).RenderObject = RenderedGraph(ChtType.monthlyCO2)
        Next

        ' Starts a new page after the whole scenario table, not after each row.
        scenarioTable.BreakAfter = BreakEnum.Page

        outerTable.Children.Add(scenarioTable)
        document.Body.Children.Add(outerTable)

    End Sub

    ''' <summary>
    ''' Same per-scenario loop as the monthly breakdowns. The first cell here holds two cross-plot
    ''' tables (energy, then CO2), and the charts show cumulative load and CO2.
    ''' </summary>
    Public Sub addEnergyItemBreakdowns()
        Dim outerTable As New RenderArea

        '-introduction
        Dim intro As New RenderParagraph
        intro.Content.AddText("The following shows the energy demand or supply by system and the resulting CO")
        intro.Content.AddText("2", TextPositionEnum.Subscript)
        intro.Content.AddText(" emissions.")
        intro.Style.Padding.Bottom = "0.3cm"
        outerTable.Children.Add(intro)

        Dim scenarioTable As New RenderTable(document)
        scenarioTable.Cols(1).Style.GridLines.All = LineDef.Default
        scenarioTable.Cols(2).Style.GridLines.All = LineDef.Default

        'add for each scenario

        Dim iRow As Integer
        Dim siteTable As DataTable = cmData.dsQueries.Tables("qryTblSite_Sorted")
        For iRow = 0 To siteTable.Rows.Count - 1
            cmData.SetCurrentScenario(CInt(siteTable.Rows(iRow).Item("siteID")))
            cmData.Refresh_ScenarioChange()

            'title for column
            Dim scenarioLabel As New RenderArea
            scenarioTable.Cells(iRow, 0).RenderObject = scenarioLabel
            Dim scenarioNameLabel As New RenderText(siteTable.Rows(iRow).Item("SiteName").ToString, New System.Drawing.Font(document.Style.Font, FontStyle.Bold))
            scenarioTable.Cells(iRow, 0).RenderObject.Children.Add(scenarioNameLabel)
            Dim scenarioDescriptionLabel As New RenderText(siteTable.Rows(iRow).Item("ScenarioDescription").ToString, document.Style)
            scenarioTable.Cells(iRow, 0).RenderObject.Children.Add(scenarioDescriptionLabel)

            Dim scenarioTableTitle As New RenderText("Energy Demand and Supply...", document.Style)
            scenarioTableTitle.Style.Padding.Top = "0.2cm"
            scenarioTable.Cells(iRow, 0).RenderObject.Children.Add(scenarioTableTitle)

            ' Both query tables are read right after the scenario refresh, so they hold the values
            ' for the scenario now selected.
            scenarioTable.Cells(iRow, 0).RenderObject.Children.Add(RenderedCrossPlotTable("qryEnergyBreakdownCurrentAnnualCrossPlot"))
            Dim scenarioCO2TableTitle As New RenderText("CO2 Emissions...", document.Style)
            scenarioCO2TableTitle.Style.Padding.Top = "0.2cm"
            scenarioTable.Cells(iRow, 0).RenderObject.Children.Add(scenarioCO2TableTitle)
            scenarioTable.Cells(iRow, 0).RenderObject.Children.Add(RenderedCrossPlotTable("qryEnergyDeliveredCO2CurrentAnnualCrossPlot"))

            scenarioTable.Cells(iRow, 1).RenderObject = RenderedGraph(ChtType.cumulativeLoad)
            scenarioTable.Cells(iRow, 2).RenderObject = RenderedGraph(ChtType.cumulativeCO2)
        Next

        scenarioTable.BreakAfter = BreakEnum.Page

        outerTable.Children.Add(scenarioTable)
        document.Body.Children.Add(outerTable)

    End Sub

    Public Sub addFuelTables()
        Dim emptyTable As New RenderArea

        document.Body.Children.Add(emptyTable)
    End Sub

    ''' <summary>
    ''' Lists each energy object from SelectProjectEnergyObjects, as a heading plus, where found, a
    ''' rich text file named after the object and followed by a page break.
    ''' </summary>
    Public Sub addEnergyItemDescriptions()
        'produce section
        Dim nameTable As Data.DataTable
        Dim systemReportArea As New RenderArea

        'First an introductory paragraph
        Dim systemIntroduction As New RenderText("The following are all of the energy demand and supply systems used in this project. Further details of the systems are provided where they are available.", document.Style)
        systemReportArea.Children.Add(systemIntroduction)

        'then name and description of each energy item
        nameTable = SelectProjectEnergyObjects.from(cmData.dsCarbonMixer)

        Dim i As Integer
        Dim strFilename As String

        For i = 0 To nameTable.Rows.Count - 1
            systemReportArea.Children.Add(New RenderText(nameTable.Rows.Item(i).Item("EnergyObjectName").ToString, styles.styleHeader2))
            strFilename = nameTable.Rows.Item(i).Item("EnergyObjectName").ToString & ".rtf"
            'try to load the document from the project directory
            Try
                Using docReader As New System.IO.StreamReader(cmData.sProjectFolder & "\" & strFilename)
                    Dim docText As New RenderRichText(docReader.ReadToEnd)
                    docReader.Close()
                    docText.BreakAfter = BreakEnum.Page

                    systemReportArea.Children.Add(docText)
                End Using

            Catch ex As Exception
                'if we cannot load the document, try the My Documents directory
                Try
                    Using docReader As New System.IO.StreamReader(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Carbon Mixer\Data Library\" & strFilename)
                        Dim docText As New RenderRichText(docReader.ReadToEnd)
                        docReader.Close()
                        docText.BreakAfter = BreakEnum.Page

                        systemReportArea.Children.Add(docText)
                    End Using

                Catch
                    'and if we cannot load this at all, just ignore the system
                End Try
            End Try

        Next
        nameTable = Nothing

        document.Body.Children.Add(systemReportArea)
    End Sub


    'Graphs and data rendering routines
    Private Function RenderedComments(ByRef Comments As Collections.ObjectModel.Collection(Of String), ByRef style As C1.C1Preview.Style, ByVal score As Integer) As RenderArea
        Dim renderArea As New C1.C1Preview.RenderArea
        Dim comment As String

        For Each comment In Comments
            renderArea.Children.Add(New RenderText(comment, style))
        Next

        Return renderArea

    End Function

    ''' <summary>
    ''' Draws up to five face images in a row: smiling faces for positive scores, sad faces for zero
    ''' or below.
    ''' </summary>
    Private Function RenderedSmileyImages(ByVal score As Integer) As RenderObject
        Dim renderArea As New C1.C1Preview.RenderArea
        renderArea.Stacking = StackingRulesEnum.InlineLeftToRight
        Dim renderImage As System.Drawing.Image
        Dim iScore As Integer = score

        If score <= 0 Then
            renderImage = My.Resources.SadFace
            ' Non-positive scores map to one more sad face than the deficit: 0 gives 1 face, and
            ' -2 gives |-3| = 3 faces.
            iScore = Math.Abs(score - 1)
        Else
            renderImage = My.Resources.SmileyFace
        End If

        ' Caps the count, so a score of 7 shows 5 smiles and -10 shows 5 sad faces.
        iScore = Math.Min(iScore, 5)

        Dim i As Integer
        For i = 1 To iScore
            Dim renderObject As New C1.C1Preview.RenderImage(renderImage)
            renderObject.Stacking = StackingRulesEnum.InlineLeftToRight
            renderArea.Children.Add(renderObject)
        Next

        Return renderArea

    End Function

    ''' <summary>
    ''' Builds four sentences about the last scenario, compared with the baseline: capital cost
    ''' change, CO2 change, annual cost change, and payback.
    ''' </summary>
    Private Function RenderedTargetComparisonCommentary() As RenderArea

        Dim renderArea As New C1.C1Preview.RenderArea

        'first provide summary indicators of the three outcomes
        'another summary table
        Dim lastIndex As Integer = cmData.dsCarbonMixer.tblSite.Rows.Count - 1
        Dim value As Double
        Dim compare As Double

        'Are the costs higher or lower?
        Dim costParagraph As New C1.C1Preview.RenderParagraph
        costParagraph.Style.Padding.All = "0.3cm"
        ' Capital deltas are scaled by 1000 for display, so 2.5 gives "increase of build cost of
        ' £2,500" and -1.2 gives "decrease ... of £1,200".
        value = cmData.chartSets.Item("Capital").data.Item("dBaseLine").yValues(lastIndex)

        If value > 0 Then
            costParagraph.Content.AddText("With an increase of build cost of " & ChrW(&HA3) & Format(1000 * value, "#,##0"), styles.styleSummarySchools)
        Else
            costParagraph.Content.AddText("With a decrease of build cost of " & ChrW(&HA3) & Format(1000 * (-value), "#,##0"), styles.styleSummarySchools)
        End If

        costParagraph.Content.AddText(" it has been possible to ")

        renderArea.Children.Add(costParagraph)

        'Is the CO2 emission higher or lower?
        Dim co2Paragraph As New C1.C1Preview.RenderParagraph
        co2Paragraph.Style.Padding.All = "0.3cm"

        compare = cmData.chartSets.Item("CO2").data.Item("dBaseLine").yValues(lastIndex)
        ' CO2 change as a fraction of the baseline's magnitude. For a delta of -20 against a
        ' baseline of 100, compare is -0.2, which prints as "decrease CO2 emissions by 20%".
        compare = compare / Math.Abs(cmData.chartSets.Item("CO2").data.Item("BaseLine").yValues(lastIndex))

        If compare > 0 Then
            co2Paragraph.Content.AddText(" -increase CO2 emissions by " & Format(compare, "0%"), styles.styleSummarySchools)
        Else
            co2Paragraph.Content.AddText(" -decrease CO2 emissions by " & Format(-compare, "0%"), styles.styleSummarySchools)
        End If

        renderArea.Children.Add(co2Paragraph)

        'What is the expected payback?
        Dim paybackParagraph As New C1.C1Preview.RenderParagraph
        paybackParagraph.Style.Padding.All = "0.3cm"

        Dim annualCosts As Double = cmData.chartSets.Item("Costs").data.Item("dBaseLine").yValues(lastIndex)

        If annualCosts > 0 Then
            ' Same thousands scaling as capital: 0.8 gives "increase annual costs by £800".
            paybackParagraph.Content.AddText(" -increase annual costs by " & ChrW(&HA3) & Format(1000 * annualCosts, "#,##0"), styles.styleSummarySchools)
        Else
            paybackParagraph.Content.AddText(" -decrease annual costs by " & ChrW(&HA3) & Format(1000 * (-annualCosts), "#,##0"), styles.styleSummarySchools)
        End If

        renderArea.Children.Add(paybackParagraph)

        '-give the headline comment about payback, but check to see if the sign of the annual costs changes. If so, we need to change the tone of our comments for the eventual payback
        Dim graphParagraph As New C1.C1Preview.RenderParagraph
        graphParagraph.Style.Padding.All = "0.3cm"

        Dim payback As Double = cmData.chartSets.Item("Payback").data.Item("Payback").yValues(lastIndex)

        ' Payback above one year prints rounded whole years, so 3.6 gives "4 years".
        If payback > 1 Then
            graphParagraph.Content.AddText("The decrease in running costs will pay off your investment after " & Format(payback, "#,##0 years"), styles.styleSummarySchools)

        ElseIf (payback >= 0 And payback <= 1) And (value <> 0) Then
            graphParagraph.Content.AddText("This system will pay for itself in the first year", styles.styleSummarySchools)

        Else
            graphParagraph.Content.AddText("This system will not show a financial payback", styles.styleSummarySchools)

        End If

        renderArea.Children.Add(graphParagraph)


        Return renderArea
    End Function

    ''' <summary>
    ''' Builds a table of the rows in qrySiteEnergyObjects. Description is always shown, and each
    ''' flag adds one more column. Row 0 holds the headers and data rows start at 1.
    ''' </summary>
    Private Function RenderedEnergyItemsTable(Optional ByVal showQuantity As Boolean = True, Optional ByVal showUnit As Boolean = True, Optional ByVal showLoad As Boolean = True, Optional ByVal showFloorArea As Boolean = True) As RenderTable
        Dim table As New RenderTable

        With table
            .Style.Font = New Font("Trebuchet MS", 9)
            .Style.TextAlignHorz = AlignHorzEnum.Center
            .Style.TextAlignVert = AlignVertEnum.Center
            .Style.Padding.All = "0.1cm"
            Dim col As Integer
            Dim row As Integer

            'do headers
            col = 0
            .Cols(col).Style.TextAlignHorz = AlignHorzEnum.Left
            .Cols(col).Width = "4cm"
            .Cells(0, col).RenderObject = New RenderText("Description", styles.styleTableHeaders)
            ' Column indexes advance only for enabled flags, so the columns stay packed. With
            ' (True, True, False, True) the result is Description, no., unit and m2 in columns 0
            ' to 3.
            If showQuantity Then
                col = col + 1
                .Cols(col).Style.TextAlignHorz = AlignHorzEnum.Right
                .Cells(0, col).RenderObject = New RenderText("no.", styles.styleTableHeaders)
            End If
            If showUnit Then
                col = col + 1
                .Cols(col).Width = "2cm"
                .Cells(0, col).RenderObject = New RenderText("unit", styles.styleTableHeaders)
            End If
            If showLoad Then
                col = col + 1
                .Cols(col).Style.TextAlignHorz = AlignHorzEnum.Right
                .Cells(0, col).RenderObject = New RenderText("limit", styles.styleTableHeaders)
            End If
            If showFloorArea Then
                col = col + 1
                .Cols(col).Style.TextAlignHorz = AlignHorzEnum.Right
                .Cells(0, col).RenderObject = New RenderText("m2", styles.styleTableHeaders)
            End If

            'select a query table
            Dim qrySiteEnergyObjects As DataTable = cmData.dsQueries.Tables("qrySiteEnergyObjects")
            Dim n As Integer

            For n = 0 To qrySiteEnergyObjects.Rows.Count - 1
                col = 0
                .Cells(1 + n, col).Text = qrySiteEnergyObjects.Rows(n).Item("Description").ToString

                If showQuantity Then
                    col = col + 1
                    .Cells(1 + n, col).Text = qrySiteEnergyObjects.Rows(n).Item("Quantity").ToString
                End If

                If showUnit Then
                    col = col + 1
                    .Cells(1 + n, col).Text = qrySiteEnergyObjects.Rows(n).Item("Unit").ToString
                End If

                If showLoad Then
                    col = col + 1
                    ' Load is formatted as a percentage, so a stored 0.85 shows as "85%".
                    .Cells(1 + n, col).Text = Format(qrySiteEnergyObjects.Rows(n).Item("Load"), "0%")
                End If

                If showFloorArea Then
                    col = col + 1
                    .Cells(1 + n, col).Text = qrySiteEnergyObjects.Rows(n).Item("FloorArea").ToString
                End If

            Next

        End With

        ApplyCleanGridlinesToTable(table)

        Return table

    End Function

    ''' <summary>
    ''' Renders the named query table transposed: each data column becomes a table row, titled with
    ''' its column name, and each data row becomes a table column from column 1 on.
    ''' </summary>
    Private Function RenderedCrossPlotTable(ByVal sTable As String) As RenderTable
        Dim table As New RenderTable
        Dim i As Integer
        Dim iRow As Integer
        Dim rowTitle As String
        Dim iPos As Integer

        With table
            .Style.Font = New Font("Trebuchet MS", 7)
            .Style.TextAlignHorz = AlignHorzEnum.Right
            .Style.TextAlignVert = AlignVertEnum.Center
            .Style.Padding.Left = "0.3cm"
            .Style.Padding.Right = "0.3cm"
            .Style.Padding.Bottom = "0.3cm"

            .Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
            .ColumnSizingMode = TableSizingModeEnum.Free

            With cmData.dsQueries.Tables(sTable)
                For i = 0 To .Columns.Count - 1
                    rowTitle = .Columns(i).ColumnName

                    'change row title to incorporate only most specific part of legend
                    iPos = InStr(rowTitle, ": ")
                    rowTitle = Right(rowTitle, Len(rowTitle) - iPos)
                    table.Cells(i, 0).Text = rowTitle

                    For iRow = 0 To .Rows.Count - 1
                        ' The first data column is written as plain text, since it serves as the
                        ' header row. Other values are blank when DBNull, or else shown with at
                        ' most one decimal: 12.34 gives "12.3".
                        If i = 0 Then
                            table.Cells(i, 1 + iRow).Text = .Rows(iRow).Item(i).ToString
                        ElseIf .Rows(iRow).Item(i).Equals(DBNull.Value) Then
                            table.Cells(i, 1 + iRow).Text = ""
                        Else
                            table.Cells(i, 1 + iRow).Text = Format(.Rows(iRow).Item(i), "#0.#")
                        End If
                    Next

                Next

            End With

        End With


        'apply a grid style
        ApplyCleanGridlinesToTable(table)

        'Tidy up - shrink table if it exceeds width
        table.Width = Unit.Auto
        table.ColumnSizingMode = TableSizingModeEnum.ShrinkToFit


        Return table
    End Function


    ''' <summary>
    ''' Configures the shared generator for the requested chart from cmData, refreshes its data, and
    ''' returns a snapshot image. The image size is whatever the generator is set to at the time of
    ''' the call.
    ''' </summary>
    Private Function RenderedGraph(ByVal chartType As ChtType) As RenderImage
        'return a rendered object containinganimage of the required chart
        CarbonMixerChartGenerator.Initialise(cmData, chartType, False, 40, -40)
        'refresh data but do not update formatting
        CarbonMixerChartGenerator.RefreshData(True)
        Dim image As New RenderImage
        image.Image = CarbonMixerChartGenerator.GetImage()
        Return image
    End Function

    ''' <summary>
    ''' Clears all grid lines, makes row 0 a repeating page header, and draws rules above and below
    ''' row 0 and below the last row.
    ''' </summary>
    Private Sub ApplyCleanGridlinesToTable(ByRef Table As RenderTable)
        With Table
            .Style.GridLines.All = LineDef.Empty
            .RowGroups(0, 1).PageHeader = True
            .Rows(0).Style.GridLines.Top = LineDef.Default
            .Rows(0).Style.GridLines.Bottom = LineDef.Default
            ' For a table holding only its header row, the last row is row 0, so this line repeats
            ' the header's bottom rule.
            .Rows(.Rows.Count - 1).Style.GridLines.Bottom = LineDef.Default
        End With
    End Sub

End Class
