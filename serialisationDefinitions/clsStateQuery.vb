Imports System.Windows.Forms
Imports CarbonMixerDataEngine

Public Class clsStateQuery
    'a clsStateQuery is designed to run a query using the data model to see whether a condition is true or false.
    'These are linked as a collection to a clsStateCondition
    Public queryName As String = "queryName"
    Public stringArgument As String = "stringArgument"
    Public numberArgument As Double = 0
    Public notSwitch As Boolean = False

    ''' <summary>
    ''' These are runtime links set by the caller; XmlIgnore keeps them out of saved project files.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public cmdata As clsCmData
    <System.Xml.Serialization.XmlIgnore()> _
    Public userFocusControls() As Control
    <System.Xml.Serialization.XmlIgnore()> _
    Public StartTime As Date
    <System.Xml.Serialization.XmlIgnore()> _
    Public TimeElapsed As TimeSpan

    Public Function isValid() As Boolean
        'Uses queryName to call the right function to test the query, then supplies the result (with (Not) applied)
        Dim result As Boolean
        Select Case queryName
            Case "ContainsFocus"
                result = qryContainsFocus()
            Case "EnergyItemPresent"
                result = qryEnergyItemPresent()
            Case "SimilarEnergyItemPresent"
                result = qrySimilarEnergyItemPresent()
            Case "OutputIsGreaterThan"
                result = qryOutputIsGreaterThan()
            Case "OutputIsEqualTo"
                result = qryOutputIsEqualTo()
            Case "EnergyImbalance"
                result = qryEnergyImbalance()
            Case Else
                result = False
                MsgBox("State query error - could not find query type: " & queryName)
        End Select
        ' The inversion also applies to the False given for missing data or an unknown queryName,
        ' so those cases return True when notSwitch is set.
        If notSwitch Then
            result = Not result
        End If
        Return result
    End Function

    Private Function qryContainsFocus() As Boolean
        'True if one of the supplied controls has the focus.
        'Unusual since it doesn't need any data from Carbon Mixer to test itself
        Dim i As Integer
        qryContainsFocus = False
        ' Requires userFocusControls to be assigned. A control counts only if it holds focus and
        ' its Text equals stringArgument.
        For i = 0 To userFocusControls.GetUpperBound(0)
            If userFocusControls(i).ContainsFocus Then
                If userFocusControls(i).Text = stringArgument Then
                    qryContainsFocus = True
                    Exit For
                End If
            End If
        Next
    End Function

    Private Function qryEnergyItemPresent() As Boolean
        If cmdata Is Nothing Then
            Return False
        End If


        qryEnergyItemPresent = False
        For Each r As DataRow In cmdata.dsQueries.Tables("qrySiteEnergyObjects").Rows
            ' Exact name match. Only the first matching row is checked, so a later row for the
            ' same item with a higher Quantity is ignored.
            If r("EnergyObjectName").ToString = stringArgument Then

                If numberArgument > 0 Then
                    'zero for numberArgument is special case meaning don't check the quantity.
                    If CDbl(r("Quantity")) < numberArgument Then
                        qryEnergyItemPresent = False
                        Exit For
                    End If
                End If

                qryEnergyItemPresent = True
                Exit For
            End If
        Next
    End Function

    Private Function qrySimilarEnergyItemPresent() As Boolean
        If cmdata Is Nothing Then
            Return False
        End If

        qrySimilarEnergyItemPresent = False
        For Each r As DataRow In cmdata.dsQueries.Tables("qrySiteEnergyObjects").Rows
            ' An empty stringArgument matches any row, because InStr returns 1 for it.
            If InStr(r("EnergyObjectName").ToString, stringArgument) > 0 Then
                qrySimilarEnergyItemPresent = True
                Exit For
            End If
        Next
    End Function

    Private Function qryOutputIsEqualTo() As Boolean
        'Uses the carbon mixer dataModel to run queries, returns true if the current state of the dataModel matches the state condition
        'Always requires a latest site row not to be nothing.

        If cmdata Is Nothing Then
            Return False
        End If

        Dim latestSiteNum As Integer
        With cmdata
            ' The index of the last tblSite row selects the latest point in each chart series.
            latestSiteNum = .dsCarbonMixer.tblSite.Rows.Count - 1
            Select Case stringArgument
                Case "CO2"
                    ' Exact Double equality, so 99.9999 does not count as equal to 100.
                    Return .chartSets("CO2").data("Total").yValues(latestSiteNum) = numberArgument
                Case "Capital"
                    Return .chartSets("Capital").data("Total").yValues(latestSiteNum) = numberArgument
                Case "Annual"
                    Return .chartSets("Costs").data("Total").yValues(latestSiteNum) = numberArgument
                Case "dCO2"
                    Return .chartSets("CO2").data("dBaseLine").yValues(latestSiteNum) = numberArgument
                Case "dCapital"
                    Return .chartSets("Capital").data("dBaseLine").yValues(latestSiteNum) = numberArgument
                Case "dAnnual"
                    Return .chartSets("Costs").data("dBaseLine").yValues(latestSiteNum) = numberArgument
                Case "Payback"
                    Return .chartSets("Payback").data("Payback").yValues(latestSiteNum) = numberArgument
                Case "TimeElapsed"
                    ' Seconds since StartTime, which must be set before the query runs.
                    ' TotalSeconds keeps fractions, e.g. 60.25.
                    TimeElapsed = TimeSpan.FromTicks(Now.Ticks - StartTime.Ticks)
                    Return TimeElapsed.TotalSeconds = numberArgument
                Case Else
                    MsgBox("State query error - could not find data type: " & stringArgument)
                    Return False
            End Select
        End With
    End Function

    Private Function qryOutputIsGreaterThan() As Boolean
        'Uses the carbon mixer dataModel to run queries, returns true if the current state of the dataModel matches the state condition
        'Always requires a latest site row not to be nothing.
        If cmdata Is Nothing Then
            Return False
        End If


        Dim latestSiteNum As Integer
        With cmdata
            latestSiteNum = .dsCarbonMixer.tblSite.Rows.Count - 1
            Select Case stringArgument
                Case "CO2"
                    Return .chartSets("CO2").data("Total").yValues(latestSiteNum) > numberArgument
                Case "Capital"
                    Return .chartSets("Capital").data("Total").yValues(latestSiteNum) > numberArgument
                Case "Annual"
                    Return .chartSets("Costs").data("Total").yValues(latestSiteNum) > numberArgument
                Case "dCO2"
                    ' Unlike the equality query, dCO2 here tests PercentChange, with
                    ' numberArgument given in percent: 20 becomes 0.2.
                    Return .chartSets("CO2").data("PercentChange").yValues(latestSiteNum) > numberArgument / 100
                Case "dCapital"
                    Return .chartSets("Capital").data("dBaseLine").yValues(latestSiteNum) > numberArgument
                Case "dAnnual"
                    Return .chartSets("Costs").data("dBaseLine").yValues(latestSiteNum) > numberArgument
                Case "Payback"
                    Return .chartSets("Payback").data("Payback").yValues(latestSiteNum) > numberArgument
                Case "TimeElapsed"
                    TimeElapsed = TimeSpan.FromTicks(Now.Ticks - StartTime.Ticks)
                    Return TimeElapsed.TotalSeconds > numberArgument
                Case Else
                    MsgBox("State query error - could not find data type: " & stringArgument)
                    Return False
            End Select
        End With
    End Function

    Private Function qryEnergyImbalance() As Boolean
        If cmdata Is Nothing Then
            Return False
        End If

        If cmdata.currentScenarioUnbalanced Then
            Return True
        Else
            Return False
        End If
    End Function


End Class
