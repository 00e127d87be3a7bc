''' <summary>
''' Builds a two-column, four-row table of project details: bold labels in the first column and
''' values from the base class getters in the second, with white gridlines spacing the cells and
''' column widths sized to fit.
''' </summary>
Public Class ProjectDetailsTable
    Inherits ReportRenderItem
    Public Overrides Function generateRenderObject() As C1.C1Preview.RenderObject
        Dim renderTable As New C1.C1Preview.RenderTable()
        With renderTable
            .Style.GridLines.Vert = New C1.C1Preview.LineDef("0.25cm", Color.White)
            .Style.GridLines.Horz = New C1.C1Preview.LineDef("0.125cm", Color.White)
            .Width = "auto"
            .ColumnSizingMode = C1.C1Preview.TableSizingModeEnum.Auto
            .Cols(0).Style.FontBold = True
            .Cells(0, 0).Text = "Development:"
            .Cells(0, 1).Text = getProjectName()
            .Cells(1, 0).Text = "Reference:"
            .Cells(1, 1).Text = getProjectReference()
            .Cells(2, 0).Text = "Assessor:"
            .Cells(2, 1).Text = getProjectAssessor()
            .Cells(3, 0).Text = "Date:"
            ' The date prints day-first with zero padding, so the fifth day of the third month
            ' becomes 05/03 followed by the four-digit year.
            .Cells(3, 1).Text = Format(getReportDateTime(), "dd/MM/yyyy")
        End With
        Return renderTable
    End Function
End Class
