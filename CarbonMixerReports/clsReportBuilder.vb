' Keeps a shared registry of report builders and defines how each one builds a Report. A subclass
' supplies a label, a description and an ordered list of components. generateReport wraps that
' list and the data into a new Report. Callers pick a builder through getAvailableReportBuilders
' or findByLabel, call generateReport, then initialise the returned Report and generate its
' document. The order in which components are added here is the order in which they render.
Imports System.Collections.ObjectModel
Imports C1.C1Preview
Imports CarbonMixerDataEngine

''' <summary>
''' Contains the top-level structural description of a report.
''' 
''' Once a concrete report builder has been defined, an instance of that builder
''' can "generate" a report which will allow data from CmData to be rendered
''' to a specific report document (which is modifiable by the individual
''' report components prior to generation)
''' </summary>
''' <remarks></remarks>
Public MustInherit Class ReportBuilder

    Public MustOverride Function getLabel() As String
    Public MustOverride Function getDescription() As String

    ''' <summary>
    ''' Filled by the shared constructor before any shared member is first used; lookups only ever
    ''' see the builders added there.
    ''' </summary>
    Private Shared availableReportBuilders As New Collection(Of ReportBuilder)
    ''' <summary>
    ''' Register available report builders.
    ''' (Ideally use reflection for this)
    ''' </summary>
    Shared Sub New()
        With availableReportBuilders
            .Add(New FeedInTariffReportBuilder)
            .Add(New FullReportBuilder)
        End With
    End Sub

    ''' <summary>
    ''' Returns the shared collection itself, so every caller sees the same builder instances.
    ''' </summary>
    Public Shared Function getAvailableReportBuilders() As Collection(Of ReportBuilder)
        Return availableReportBuilders
    End Function

    ''' <summary>
    ''' Compares labels with = in registration order; the first match wins, and no match throws.
    ''' </summary>
    Public Shared Function findByLabel(ByVal label As String) As ReportBuilder
        For Each builder As ReportBuilder In availableReportBuilders
            If builder.getLabel = label Then
                Return builder
            End If
        Next
        Throw New Exception("Could not find report builder with label : " & label)
    End Function

    Protected MustOverride Sub generateComponents(ByVal cmData As clsCmData, ByVal components As Collection(Of ReportComponent))

    ''' <summary>
    ''' A fresh component collection is built on each call, so each Report gets its own component
    ''' instances even when one builder is reused.
    ''' </summary>
    Public Function generateReport(ByVal cmData As clsCmData) As Report

        Dim label As String = Me.getLabel()
        Dim components As New Collection(Of ReportComponent)
        generateComponents(cmData, components)

        Return New Report(getLabel(), cmData, components)
    End Function

End Class

#Region "Report Builder Implementations"

Public Class FeedInTariffReportBuilder : Inherits ReportBuilder
    Public Overrides Function getDescription() As String
        Return ""
    End Function

    Public Overrides Function getLabel() As String
        Return "Feed-in Tariff Report"
    End Function

    Protected Overrides Sub generateComponents(ByVal cmData As clsCmData, ByVal components As System.Collections.ObjectModel.Collection(Of ReportComponent))

        With components
            .Add(New CoverPage)
            ' Only the first scenario gets a detail section, so this assumes cmData.scenarios has
            ' an element at index 0.
            .Add(New ScenarioDetail(cmData.scenarios(0), True))
            .Add(New ScenarioComparisons)
            .Add(New FeedInTariffComparisons)
            .Add(New FeedInTariffDetails)
            .Add(New ProjectReferences)
            .Add(New EnergySystemsAppendix)
            .Add(New HeadersAndFooters)
        End With
    End Sub
End Class

Public Class FullReportBuilder : Inherits ReportBuilder
    Public Overrides Function getDescription() As String
        Return "A customisable report containing all available report items"
    End Function

    Public Overrides Function getLabel() As String
        Return "Full Report"
    End Function

    Protected Overrides Sub generateComponents(ByVal cmData As clsCmData, ByVal components As System.Collections.ObjectModel.Collection(Of ReportComponent))

        With components
            .Add(New CoverPage)
            ' The full report passes the whole data object to ScenarioDetails rather than a single
            ' scenario.
            .Add(New ScenarioDetails(cmData, False))
            .Add(New ScenarioComparisons)
            .Add(New SummaryComparisons)
            .Add(New MonthlyBreakdowns)

            .Add(New EnergyItemBreakdowns)
            .Add(New FeedInTariffComparisons)
            .Add(New FeedInTariffDetails)
            .Add(New FuelTablesAppendix)
            .Add(New ProjectReferences)
            .Add(New EnergySystemsAppendix)
            .Add(New HeadersAndFooters)
        End With
    End Sub
End Class

Public Class TestReportBuilder : Inherits ReportBuilder
    Public Overrides Function getDescription() As String
        Return "Developer tests"
    End Function

    Public Overrides Function getLabel() As String
        Return "Test Report"
    End Function

    Protected Overrides Sub generateComponents(ByVal cmData As clsCmData, ByVal components As System.Collections.ObjectModel.Collection(Of ReportComponent))

        With components
            ' TestReportBuilder is not added to the shared registry, so findByLabel cannot return
            ' it; it has to be created directly.
            .Add(New CoverPage)
            .Add(New ProposedScenario)
            .Add(New ScenariosSection)
            .Add(New HeadersAndFooters)
        End With

    End Sub
End Class

#End Region
