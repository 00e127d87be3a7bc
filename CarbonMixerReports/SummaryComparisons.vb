Partial Public Class SummaryComparisons
    Inherits ReportComponent

#Region " Get Label and Description "
    Public Overrides Function getLabel() As String
        Return "Summary Comparisons"
    End Function
    Public Overrides Function getDescription() As String
        Return ""
    End Function
#End Region

#Region " Render "
    ''' <summary>
    ''' Lays out one page: a two-column table with the scenario key on the left and project details
    ''' on the right, then the four charts. Everything goes into one area that is added to the
    ''' document body.
    ''' </summary>
    Public Overrides Sub render(ByVal document As C1.C1Preview.C1PrintDocument)
        Me.Report.addSectionHeading(getLabel)

        '''''''''''''''''''''
        ' create main area
        Dim ma As New C1.C1Preview.RenderArea
        ''''''''''''''''''''''''''''''''''

        ''''''''''''''''''''''''''''''''''''''''''
        ' add project details in fine table
        Dim crt1 As New C1.C1Preview.RenderTable
        ' Column 0 holds the description and key, and column 1 holds the project details. The
        ' right grid line on column 0 is the only divider between them.
        With crt1
            'set column one grid lines
            .Cols(0).Style.GridLines.Right = C1.C1Preview.LineDef.Default
            .Style.Padding.Bottom = New C1.C1Preview.Unit("0.3cm")
            ' add render area in the right column
            .Cells(0, 1).RenderObject = New C1.C1Preview.RenderArea
        End With
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        ' make a new table for project details within the area just
        ' added into column two
        Dim projectdetails As New C1.C1Preview.RenderTable

        ' add everything to area
        With projectdetails
            ' set gridlines on
            .Style.GridLines.All = C1.C1Preview.LineDef.Default
            .Style.Padding.Left = New C1.C1Preview.Unit("0.3cm")
            ' Auto width and column sizing keep the details table as narrow as its text instead of
            ' filling the cell.
            .Width = C1.C1Preview.Unit.Auto
            .ColumnSizingMode = C1.C1Preview.TableSizingModeEnum.Auto
            .Cells(0, 0).RenderObject = New C1.C1Preview.RenderText("Project: ", Styles.bold)
            .Cells(1, 0).RenderObject = New C1.C1Preview.RenderText("Reference: ", Styles.bold)
            .Cells(2, 0).RenderObject = New C1.C1Preview.RenderText("Location: ", Styles.bold)
            .Cells(3, 0).RenderObject = New C1.C1Preview.RenderText("Assessor: ", Styles.bold)
            .Cells(4, 0).RenderObject = New C1.C1Preview.RenderText("Date: ", Styles.bold)
            .Cells(5, 0).RenderObject = New C1.C1Preview.RenderText("Project File: ", Styles.bold)
            .Cells(6, 0).RenderObject = New C1.C1Preview.RenderText("Database File: ", Styles.bold)
            .Cells(7, 0).RenderObject = New C1.C1Preview.RenderText("Carbon Mixer® Version: ", Styles.bold)
        End With

        ' Only row 0 is read, so the project table must hold at least one row or rendering throws.
        ' ToString turns a DBNull field into an empty string.
        With CmData.dsCarbonMixer.tblCarbonMixerProject
            projectdetails.Cells(0, 1).RenderObject = New C1.C1Preview.RenderText(.Rows(0).Item("ProjectName").ToString)
            projectdetails.Cells(1, 1).RenderObject = New C1.C1Preview.RenderText(.Rows(0).Item("UserReference").ToString)
            projectdetails.Cells(2, 1).RenderObject = New C1.C1Preview.RenderText(.Rows(0).Item("Location").ToString)
            projectdetails.Cells(3, 1).RenderObject = New C1.C1Preview.RenderText(.Rows(0).Item("Assessor").ToString)
            ' The date shown is the time of rendering, not a stored value. It prints as
            ' abbreviated month, unpadded day, four-digit year and 24-hour time.
            projectdetails.Cells(4, 1).RenderObject = New C1.C1Preview.RenderText(Format(Now(), "MMM d yyyy HH:mm"))
            projectdetails.Cells(5, 1).RenderObject = New C1.C1Preview.RenderText(System.IO.Path.GetFileName(CmData.sCurrentProjectFilename))
            projectdetails.Cells(6, 1).RenderObject = New C1.C1Preview.RenderText(CmData.dsCarbonMixer.tblCarbonMixerProject(0).Item("Database").ToString)
            ' Only the major and minor parts are shown; build and revision are dropped.
            projectdetails.Cells(7, 1).RenderObject = New C1.C1Preview.RenderText(Format(My.Application.Info.Version.Major) & "." & Format(My.Application.Info.Version.Minor))
        End With
        '''''''''''''''''''''''''''''''''''''''''''''''''''''

        ''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' add project details table into column two
        crt1.Cells(0, 1).RenderObject.Children.Add(projectdetails)

        ' add a blank render area prepare for key and carbon mixer description 
        crt1.Cells(0, 0).RenderObject = New C1.C1Preview.RenderArea


        ' add the carbon mixer description
        Dim TextRenderObject1 As New C1.C1Preview.RenderText("The following charts summarise a number of scenarios that have been considered. " & _
                                                             "The scenarios are labelled on the graphs as follows:")

        ' Children go into the area assigned to this cell just above, so assigning a new area to
        ' the cell after this point would discard them.
        crt1.Cells(0, 0).RenderObject.Children.Add(TextRenderObject1)

        ' add key relating to labels of graphs

        ' create new table, set gridlines and padding
        Dim keyTable As New C1.C1Preview.RenderTable
        With keyTable
            .Style.Padding.Bottom = New C1.C1Preview.Unit("0.3cm")
            .Style.Padding.Top = New C1.C1Preview.Unit("0.3cm")
            .Style.Padding.Left = New C1.C1Preview.Unit("0.3cm")
            'add labels for key table
            .Cells(0, 0).RenderObject = New C1.C1Preview.RenderText("Label  ", Styles.bold)
            .Cells(0, 1).RenderObject = New C1.C1Preview.RenderText("Description", Styles.bold)
            'set key table headers to repeat on new pages
            .RowGroups(0, 1).PageHeader = True
            ' Site rows start at row 1 because row 0 is the repeating header. There is one row per
            ' site in table order, and an empty site table leaves only the header.
            With CmData.dsCarbonMixer.tblSite
                'iterate through sites, setting rows and cells as it goes
                For x As Integer = 0 To .Rows.Count - 1
                    keyTable.Cells(x + 1, 0).Text = .Rows.Item(x).Item("SiteName").ToString
                    keyTable.Cells(x + 1, 1).Text = .Rows.Item(x).Item("ScenarioDescription").ToString
                Next
            End With
        End With

        ' set size so items at correct place
        keyTable.Width = C1.C1Preview.Unit.Auto
        ' Auto sizing keeps the key as wide as its content rather than stretching it across column
        ' 0.
        keyTable.ColumnSizingMode = C1.C1Preview.TableSizingModeEnum.Auto

        ' add keytable to top column for page 1
        crt1.Cells(0, 0).RenderObject.Children.Add(keyTable)

        ' add table to main area
        ma.Children.Add(crt1)
        ''''''''''''''''''''

        '''''''''''''''''''''''''''''''''
        'add graph table
        Dim crt2 As New C1.C1Preview.RenderTable
        With crt2
            .Style.GridLines.All = C1.C1Preview.LineDef.Default
            ' The page break after the charts makes whatever follows start on a new page.
            .BreakAfter = C1.C1Preview.BreakEnum.Page
            ' The four charts sit side by side in one row, in this fixed order.
            .Cells(0, 0).RenderObject = renderGraph(Common.chartType.ChtType.calculatedEnergy)
            .Cells(0, 1).RenderObject = renderGraph(Common.chartType.ChtType.totalEmissionPMT)
            .Cells(0, 2).RenderObject = renderGraph(Common.chartType.ChtType.calculatedEmissionEnergySite)
            .Cells(0, 3).RenderObject = renderGraph(Common.chartType.ChtType.ppPMT)
        End With
        'add graph table to area
        ma.Children.Add(crt2)
        '''''''''''''''''''''''''''''''''

        ' add the whole area to the document body
        document.Body.Children.Add(ma)

    End Sub
#End Region
End Class
