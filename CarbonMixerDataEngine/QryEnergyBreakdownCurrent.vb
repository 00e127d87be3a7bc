' Copies the rows of the qryEnergyBreakdown result table that belong to the project's current site
' into a result set named qryEnergyBreakdownCurrent. The source table must already exist in
' dsResults, so this query has to run after whatever builds it.
Option Strict Off
Option Explicit On
Public Class QryEnergyBreakdownCurrent
    Inherits LinqQuery
    Public Sub New(ByRef dsIn As dsCarbonMixerdb, ByRef dsRes As DataSet)
        MyBase.New(dsIn, dsRes)
    End Sub

    Protected Overrides Sub runQuery()


        ' Read once before the query, so every row is compared against the same site ID.
        Dim vsCurrentSiteID As Integer = dsInput.tblCarbonMixerProject.CurrentSiteID

        ' The anonymous type keeps the source column names. Field(Of Integer), Field(Of Double)
        ' and Field(Of Boolean) throw on DBNull, so those columns need values in every matching
        ' row, while string columns pass DBNull through as Nothing.
        Dim result = _
                (From qryEB In dsResults.Tables("qryEnergyBreakdown").AsEnumerable Where qryEB.Field(Of Integer)("SiteID") = vsCurrentSiteID _
                 Select _
                    SiteID = qryEB.Field(Of Integer)("SiteID"), _
                    BalanceCheck = qryEB.Field(Of Boolean)("BalanceCheck"), _
                    EnergyType = qryEB.Field(Of String)("EnergyType"), _
                    ID = qryEB.Field(Of Integer)("ID"), _
                    EnergyObjectName = qryEB.Field(Of String)("EnergyObjectName"), _
                    MyEnergyObjectDesc = qryEB.Field(Of String)("MyEnergyObjectDesc"), _
                    Description = qryEB.Field(Of String)("Description"), _
                    Quantity = qryEB.Field(Of Double)("Quantity"), _
                    Priority = qryEB.Field(Of Integer)("Priority"), _
                    Load = qryEB.Field(Of Double)("Load"), _
                    EnergyObjectType = qryEB.Field(Of String)("EnergyObjectType"), _
                    [Group] = qryEB.Field(Of String)("Group"), _
                    JanDmd = qryEB.Field(Of Double)("JanDmd"), _
                    FebDmd = qryEB.Field(Of Double)("FebDmd"), _
                    MarDmd = qryEB.Field(Of Double)("MarDmd"), _
                    AprDmd = qryEB.Field(Of Double)("AprDmd"), _
                    MayDmd = qryEB.Field(Of Double)("MayDmd"), _
                    JunDmd = qryEB.Field(Of Double)("JunDmd"), _
                    JulDmd = qryEB.Field(Of Double)("JulDmd"), _
                    AugDmd = qryEB.Field(Of Double)("AugDmd"), _
                    SepDmd = qryEB.Field(Of Double)("SepDmd"), _
                    OctDmd = qryEB.Field(Of Double)("OctDmd"), _
                    NovDmd = qryEB.Field(Of Double)("NovDmd"), _
                    DecDmd = qryEB.Field(Of Double)("DecDmd"), _
                    FloorArea = qryEB.Field(Of Double)("FloorArea"), _
                    SiteEnergyObjectName = qryEB.Field(Of String)("SiteEnergyObjectName"), _
                    Annual = qryEB.Field(Of Double)("Annual"), _
                    BuildingFloorArea = qryEB.Field(Of Double)("BuildingFloorArea"), _
                    AnnualPerM2 = qryEB.Field(Of Double)("AnnualPerM2"))

        ' The query is passed unevaluated. Its filter and field reads run only when the sequence
        ' is enumerated, so errors from missing values surface then rather than here.
        saveRowsToDataset(result, "qryEnergyBreakdownCurrent", "")
    End Sub
End Class
