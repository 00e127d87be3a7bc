' Totals delivered energy, fossil use, CO2 and their costs for each site and energy object, across
' all scenarios. It reads the qryEnergyDeliveredCO2AllScenarios table, which must already be in
' dsResults before runQuery runs, and each summed column must hold a non-null Double.
Imports System.Linq
Imports System.Data

Public Class QrySummaryFuelRelated
    Inherits LinqQuery

    Sub New(ByRef dsIn As dsCarbonMixerdb, ByRef dsRes As DataSet)
        MyBase.New(dsIn, dsRes)
    End Sub

    ''' <summary>
    ''' The inner join drops rows whose SiteID is not in tblSite. Grouping on the five keys merges
    ''' the scenario rows, so two scenarios with AnnualCO2 10 and 15 give one row with 25.
    ''' </summary>
    Protected Overrides Sub runQuery()
        ' Bring in information from the results tables.
        Dim qrySummaryFuel = From qryAS In dsResults.Tables("qryEnergyDeliveredCO2AllScenarios").AsEnumerable() _
        Join site In dsInput.tblSite On qryAS.Field(Of Integer)("SiteID") Equals site.SiteID _
        Order By site.SiteID, qryAS.Field(Of String)("MyEnergyObjectDesc") _
        Group By site.SiteID, site.SiteName, _
            MyEnergyObjectDesc = qryAS.Field(Of String)("MyEnergyObjectDesc"), _
            EnergyObjectName = qryAS.Field(Of String)("EnergyObjectName"), _
            EnergyType = qryAS.Field(Of String)("EnergyType") _
        Into AnnualDel = Sum(qryAS.Field(Of Double)("AnnualDel")), _
            AnnualFossil = Sum(qryAS.Field(Of Double)("AnnualFossil")), _
            AnnualCO2 = Sum(qryAS.Field(Of Double)("AnnualCO2")), _
            AnnualFuelCost = Sum(qryAS.Field(Of Double)("AnnualFuelCost")), _
            AnnualCO2Cost = Sum(qryAS.Field(Of Double)("AnnualCO2Cost"))

        Call Me.saveToDataset(qrySummaryFuel, "qrySummaryFuelRelated", "")
    End Sub
End Class
