' Adds a References section: a section heading, then a two-column table of bold labels and values
' giving the project file name, the database file name and the application version.
Imports C1.C1Preview

Public Class ProjectReferences
    Inherits ReportComponent

    Public Overrides Function getDescription() As String
        Return ""
    End Function

    Public Overrides Function getLabel() As String
        Return "References"
    End Function

    Public Overrides Sub render(ByVal document As C1PrintDocument)
        Dim renderArea As New RenderArea
        ' SplitIfLarge keeps the table on one page unless it is too large to fit.
        renderArea.SplitVertBehavior = SplitBehaviorEnum.SplitIfLarge

        ' The heading goes through Report.addSectionHeading rather than into renderArea.
        Report.addSectionHeading(getLabel)


        Dim table As New RenderTable
        With table
            .Width = "auto"
            .ColumnSizingMode = TableSizingModeEnum.Auto
            .CellStyle.Padding.All = "0.1cm"
            With .Cells(0, 0)
                .Text = "Project File: "
                .Style.FontBold = True
            End With
            ' GetFileName drops the folder, so only the file name is printed.
            .Cells(0, 1).Text = System.IO.Path.GetFileName(OriginalCmData.sCurrentProjectFilename)
            With .Cells(1, 0)
                .Text = "Database File: "
                .Style.FontBold = True
            End With
            .Cells(1, 1).Text = System.IO.Path.GetFileName(OriginalCmData.getDatabaseFilename())
            With .Cells(2, 0)
                .Text = "Carbon Mixer® Version: "
                .Style.FontBold = True
            End With
            ' Only major and minor are shown, e.g. 4.2.
            .Cells(2, 1).Text = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor
        End With

        renderArea.Children.Add(table)

        ' Add it to the document
        document.Body.Children.Add(renderArea)
    End Sub
End Class
