' Sums FloorArea for each SiteID from the qrySiteEnergyObjectsAll table, which must already be in
' dsResults, and saves one row per site as qryTotals.
Imports System.Linq
Imports System.Data

Public Class QryTotals
    Inherits LinqQuery

    Sub New(ByRef dsIn As dsCarbonMixerdb, ByRef dsRes As DataSet)
        MyBase.New(dsIn, dsRes)
    End Sub

    Protected Overrides Sub runQuery()
        ' Create the query
        ' QueryExpressionSiteFloorArea is based on qrySiteEnergyObjectsAll
        Dim QueryExpressionSiteFloorArea = From eObj In dsResults.Tables("qrySiteEnergyObjectsAll").AsEnumerable() _
            Group By SiteID = eObj.Field(Of Integer)("SiteID") Into Sum(eObj.Field(Of Double)("FloorArea"))

        ' Renames the aggregate Sum to TotalFloorArea, so objects with areas 40 and 60 give 100.
        Dim result = From s In QueryExpressionSiteFloorArea Select TotalFloorArea = s.Sum, s.SiteID

        Call Me.saveToDataset(result, "qryTotals", "")

    End Sub

End Class
