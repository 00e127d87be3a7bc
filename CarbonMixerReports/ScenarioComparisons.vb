' Renders a summary table with one row per result of ScenarioComparison.compareAll. Each row shows
' the compared scenario's site name, its description and a stacked list of its differences, or
' "None" when there are no differences.
Imports C1.C1Preview
Imports CarbonMixerDataEngine
Public Class ScenarioComparisons
    Inherits ReportComponent

    Public Overrides Function getLabel() As String
        Return "Summary Table"
    End Function

    Public Overrides Function getDescription() As String
        Return "Adds a table to the report listing each scenario, and the differences between them."
    End Function

    Public Overrides Sub render(document As C1.C1Preview.C1PrintDocument)
        Me.Report.addSectionHeading(getLabel())

        Dim table As New ReportTable("Label", "Description", "Changes")
        With table
            .Style.GridLines.Horz = LineDef.Default
        End With

        Dim i As Integer = 1
        ' Each comparison contributes one row, labelled by its Compared scenario.
        For Each comparison As ScenarioComparison In ScenarioComparison.compareAll(CmData)

            Dim changes As New RenderArea
            If comparison.Differences.Count = 0 Then
                Dim renderChange As New RenderParagraph
                renderChange.Text = "None"
                changes.Children.Add(renderChange)
            End If
            For Each diff As Difference In comparison.Differences
                Dim renderChange As New RenderParagraph
                ' When a difference names an affected system, its description is prefixed in bold,
                ' giving paragraphs like "Boiler: " followed by the change text.
                If Not diff.AffectedSystem Is Nothing Then
                    renderChange.Content.Add(New ParagraphText(diff.AffectedSystem.Description & ": ", Styles.bold))
                End If
                renderChange.Content.Add(New ParagraphText(diff.ChangeDescription))
                changes.Children.Add(renderChange)
            Next

            table.addRow(comparison.Compared.SiteName, comparison.Compared.ScenarioDescription, changes)
            i += 1
        Next

        document.Body.Children.Add(table)
    End Sub

End Class
