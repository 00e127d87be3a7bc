' Renders one scenario's detail: a heading, a table of the site energy objects and a system energy
' demand chart placed beside the table. The scenario and whether it is the base case are fixed at
' construction.
Imports CarbonMixerDataEngine
Imports CarbonMixerControls
Imports C1.C1Preview
Imports System.ComponentModel
Imports Common.BaseTypes

Public Class ScenarioDetail
    Inherits ReportComponent

    Private scenario As Scenario
    Private isBaseCase As Boolean

    Public Sub New(scenario As Scenario, isBaseCase As Boolean)
        Me.scenario = scenario
        Me.isBaseCase = isBaseCase
    End Sub

    Public Overrides Function getDescription() As String
        Return ""
    End Function

    Public Overrides Function getLabel() As String
        If isBaseCase Then
            Return getBaseCaseHeading()
        Else
            Return scenario.SiteName
        End If
    End Function

    ''' <summary>
    ''' Avoids a repeated name: a site named "Base Case" gives just "Base Case", while "Site A"
    ''' gives "Base Case: Site A".
    ''' </summary>
    Private Function getBaseCaseHeading() As String
        Dim heading As String = "Base Case"
        If Not scenario.SiteName = "Base Case" Then
            heading &= ": " & scenario.SiteName
        End If
        Return heading
    End Function

    Public Overrides Sub render(document As C1PrintDocument)

        ' Switches CmData to this scenario first, so that the query table and the chart below
        ' reflect it.
        CmData.SetCurrentScenario(scenario.SiteID)

        Dim figure As New RenderArea

        Me.Report.addSectionHeading(getLabel())

        'Table of project details
        Dim table As New ReportTable("Description", "no.", "unit", "limit", "m2")
        With table
            .Width = "auto"
            .ColumnSizingMode = TableSizingModeEnum.Auto
            .Height = "auto"
            .RowSizingMode = TableSizingModeEnum.Auto
        End With
        Dim dtSiteEnergyObjects As DataTable = CmData.dsQueries.Tables("qrySiteEnergyObjects")
        For Each row As DataRow In dtSiteEnergyObjects.Rows
            ' Load is shown as a fraction times 100, so 0.75 becomes "75%".
            Dim percent As String = row("Load") * 100 & "%"
            table.addRow(row("Description"), row("Quantity"), row("Unit"), percent, row("FloorArea"))
        Next
        figure.Children.Add(table)

        'Graph
        Dim chart As New chtCarbonMixer
        chart.Initialise(CmData, Common.chartType.ChtType.DemandBarSystemEnergy, False, 40, -40)
        chart.RefreshData(True)
        chart.ZoomToFit(False)
        Dim renderImage As New RenderImage(chart.GetImage())
        ' Naming the image lets the X expression use its own width to right-align it 0.1cm from
        ' the page edge, and "prev.Y" keeps it level with the table.
        renderImage.Name = "image"
        renderImage.Y = "prev.Y"
        renderImage.X = "(page.width-image.width) - 0.1cm"
        figure.Children.Add(renderImage)

        document.Body.Children.Add(figure)


    End Sub
End Class
