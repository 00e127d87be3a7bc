' Composite component that holds one ScenarioDetail per scenario, in collection order, and treats
' only the first scenario as the base case.
Imports CarbonMixerDataEngine
Imports CarbonMixerControls
Imports C1.C1Preview
Imports System.Collections.ObjectModel
Imports Common.BaseTypes

Public Class ScenarioDetails
    Inherits ReportComponent
    Public Sub New(cmData As clsCmData, Optional baseCaseOnly As Boolean = False)
        Dim isBaseCase As Boolean = True

        Dim subComponents As New Collection(Of ReportComponent)
        For Each scen As Scenario In cmData.scenarios
            Dim detail As New ScenarioDetail(scen, isBaseCase)
            subComponents.Add(detail)
            ' With baseCaseOnly set, every detail after the first is excluded; isBaseCase becomes
            ' False after the first pass.
            If baseCaseOnly And (Not isBaseCase) Then
                detail.Included = False
            End If
            isBaseCase = False
        Next

        setSubComponents(subComponents)

    End Sub

    Public Overrides Function getLabel() As String
        Return "Scenario Details"
    End Function

    Public Overrides Function getDescription() As String
        Return "Displays summary details of each scenario in the project"
    End Function
End Class
