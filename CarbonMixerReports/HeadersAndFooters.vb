' Builds the running page header and footer as two three-column tables set on the document's page
' layout, so they repeat on each page. The header shows the reference and assessor, the project
' name and report title, and the application version with the generation time. The footer shows
' the project file name, the page numbering and either the company logo or the company name.
Imports C1.C1Preview
Imports System.Drawing

Public Class HeadersAndFooters
    Inherits ReportComponent

    Public Overrides Function getLabel() As String
        Return "Page Headers and Footers"
    End Function

    Public Overrides Function getDescription() As String
        Return "Generates a standard page headers and footers for all pages in the report"
    End Function

    Public Overrides Sub render(ByVal document As C1PrintDocument)
        Dim table As New RenderTable

        'Set the style for the whole table
        With table.Style
            .Font = New Font("Arial", 8)
            .Spacing.Bottom = "0.5cm"
            .Padding.Bottom = "0.25cm"
            .Borders.Bottom = LineDef.Default
        End With

        With table.Cells(0, 0)
            .Style.TextAlignHorz = AlignHorzEnum.Left
            Dim reference As String = "Reference: " & ReportInput.Reference
            Dim assessor As String = "Assessor: " & ReportInput.Assessor
            .Text = reference & vbNewLine & assessor
        End With

        With table.Cells(0, 1)
            .Style.TextAlignHorz = AlignHorzEnum.Center
            .Text = ReportInput.ProjectName & vbNewLine & ReportInput.ReportTitle
        End With

        With table.Cells(0, 2)
            .Style.TextAlignHorz = AlignHorzEnum.Right
            Dim version As String = String.Format("Carbon Mixer® Version {0}.{1}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
            ' The pattern gives the abbreviated month, the day without padding, a four-digit year
            ' and 24-hour time.
            Dim generationTime As String = Format(ReportInput.ReportDateTime, "MMM d yyyy HH:mm")
            .Text = version & vbNewLine & generationTime
        End With

        'Add to the document
        document.PageLayout.PageHeader = table


        ' For the footer
        table = New RenderTable
        ' A fresh table is created for the footer rather than editing the one now set as the page
        ' header.
        With table
            .Height = "1.5cm"
            With .Style
                .Spacing.Top = "0.2cm"
                .Borders.Top = LineDef.Default
            End With
        End With

        With table.Cells(0, 0)
            .Style.ImageAlign.AlignHorz = ImageAlignHorzEnum.Left
            .Text = ReportInput.ProjectFileName
        End With

        With table.Cells(0, 1)
            .Style.TextAlignHorz = AlignHorzEnum.Center
            .Style.Font = New Font("Arial", 8)
            ' [PageNo] and [PageCount] are tags the print library fills in for each page, giving
            ' text such as "Page 3 of 10".
            .Text = "Page [PageNo] of [PageCount]"
        End With

        With table.Cells(0, 2)
            .Style.TextAlignHorz = AlignHorzEnum.Right
            .Style.ImageAlign.AlignHorz = ImageAlignHorzEnum.Right
            ' Without a logo, the company name is shown as text in the same right-hand cell.
            If ReportInput.CompanyLogo Is Nothing Then
                .Text = ReportInput.MyCompany
            Else
                .Image = ReportInput.CompanyLogo
            End If
        End With

        document.PageLayout.PageFooter = table
    End Sub
End Class
