' Composite Scenarios section: its subcomponents are the comparison table and EnergyBreakdowns,
' added in that order.
Imports System.Collections.ObjectModel
Imports C1.C1Preview

Public Class ScenariosSection
    Inherits ReportComponent

    Public Sub New()

        Dim comps As New Collection(Of ReportComponent)
        comps.Add(New ScenarioComparisons)
        comps.Add(New EnergyBreakdowns)

        setSubComponents(comps)


    End Sub

    Public Overrides Function getDescription() As String
        Return ""
    End Function

    Public Overrides Function getLabel() As String
        Return "Scenarios"
    End Function

    ''' <summary>
    ''' Adds only the section heading; the content lives in the subcomponents.
    ''' </summary>
    Public Overrides Sub render(document As C1.C1Preview.C1PrintDocument)
        Me.Report.addSectionHeading(getLabel())
    End Sub
End Class
