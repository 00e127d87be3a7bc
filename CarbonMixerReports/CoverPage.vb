' Builds the report's opening page from the fields of ReportInput. A bordered title block holds
' the project name and the report title. A gray-bordered table holds the cover image at 70% of the
' height. A layout table then places report details beside contact details. Each piece is appended
' to document.Body in that order. The title block is also registered in the document outline under
' this component's label.
Imports C1.C1Preview

Public Class CoverPage : Inherits ReportComponent

    Public Overrides Function getLabel() As String
        Return "Cover Page"
    End Function

    Public Overrides Function getDescription() As String
        Return "Adds a cover page to the report displaying outline information about the project."
    End Function

    Public Overrides Sub render(ByVal document As C1PrintDocument)

        Dim titleArea As New RenderArea
        titleArea.Style.Borders.All = LineDef.Default

        Dim projectParagraph As New RenderParagraph(Styles.reportTitle)
        projectParagraph.Text = Me.ReportInput.ProjectName
        titleArea.Children.Add(projectParagraph)

        Dim titleParagraph As New RenderParagraph(Styles.reportTitle)
        titleParagraph.Text = Me.ReportInput.ReportTitle
        titleArea.Children.Add(titleParagraph)

        document.Body.Children.Add(titleArea)
        document.Outlines.Add(getLabel(), titleArea)

        'Cover image
        Dim imageTable As New RenderTable
        With imageTable
            .Height = New Unit("70%")
        End With
        imageTable.Style.Borders.All = New LineDef(Drawing.Color.Gray)
        With imageTable.Style
            .Spacing = New Offsets("0", "0.25cm", "0", "0.25cm")
        End With

        Dim imageCell As TableCell = imageTable.Cells(0, 0)
        ' Centred alignment with BestFit scales the cover image into the cell and keeps it centred
        ' both across and down.
        With imageCell.Style.ImageAlign
            .AlignHorz = ImageAlignHorzEnum.Center
            .AlignVert = ImageAlignVertEnum.Center
            .BestFit = True
        End With
        imageCell.SpanCols = 2
        imageCell.Image = Me.ReportInput.CoverImage
        document.Body.Children.Add(imageTable)

        'Report details
        Dim detailsTable As New ReportTable(New String() {})
        With detailsTable
            ' Auto width and auto column sizing let the details table shrink to its content, so it
            ' sits compactly in the left cell of the layout table.
            .Width = "auto"
            .ColumnSizingMode = TableSizingModeEnum.Auto
            .Style.GridLines.All = LineDef.Empty
            .addRow("Date:", Format(Me.ReportInput.ReportDateTime, "MMM d yyyy HH:mm"))
            .addRow("Location", Me.ReportInput.Location)
            .addRow("Report reference:", Me.ReportInput.Reference)
        End With

        'Contact details
        Dim contactTable As New ReportTable(New String() {})
        With contactTable
            .Style.GridLines.All = LineDef.Empty
            .Style.Spacing.Left = New Unit("0.25cm")
            .Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
            .Cols(1).Style.TextAlignHorz = AlignHorzEnum.Right
            ' The page break is requested after the contact table, so content rendered by the next
            ' component starts on a fresh page rather than below the cover.
            .BreakAfter = BreakEnum.Page
            .addRow("Prepared by:", Me.ReportInput.Assessor)
            .addRow("", Me.ReportInput.MyEmail)
            .addRow("", Me.ReportInput.MyPhone)
            ' The email row is first added as plain text. Only when an address is present is cell
            ' (2,1) replaced by a RenderText carrying a mailto hyperlink. An empty or Nothing
            ' address leaves the plain row as added.
            If Not String.IsNullOrEmpty(Me.ReportInput.MyEmail) Then
                Dim emailText As New RenderText(Me.ReportInput.MyEmail)
                Dim emailTarget As C1LinkTarget = New C1LinkTargetFile("mailto:" & Me.ReportInput.MyEmail)
                emailText.Hyperlink = New C1Hyperlink(emailTarget)
                contactTable.Cells(2, 1).RenderObject = emailText
            End If
            .addRow("Prepared for:", Me.ReportInput.ClientName)
        End With

        ' Putting both tables into cells of one row of a RenderTable places the details on the
        ' left and the contacts on the right of the same band.
        Dim layoutTable As New RenderTable
        layoutTable.Cells(0, 0).RenderObject = detailsTable
        layoutTable.Cells(0, 1).RenderObject = contactTable
        document.Body.Children.Add(layoutTable)
    End Sub

End Class
