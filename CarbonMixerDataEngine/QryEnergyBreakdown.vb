' Builds the energy breakdown result by inner-joining tblSite with the qryEnergyBreakdownInput
' rows on SiteID and left-joining building details on EnergyObjectName. The input columns are
' copied, and the site's CurrentSite value, building floor area and Annual per unit of treated
' area are added. Input rows without building details are kept with zeros in the two derived
' columns, and the result is saved as qryEnergyBreakdown.
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports System.Data.DataRowExtensions
Imports System.Data.DataTableExtensions
Imports Common

Public Class QryEnergyBreakdown
    Inherits LinqQuery

    Public Sub New(ByRef dsIn As dsCarbonMixerdb, ByRef dsRes As DataSet)
        MyBase.New(dsIn, dsRes)
    End Sub

    Protected Overrides Sub runQuery()

        ' Input rows whose SiteID is not in tblSite are dropped. Group Join plus DefaultIfEmpty
        ' keeps rows with no building record, leaving eBld Nothing, and a name with several
        ' building records repeats the row. The If operator short-circuits, so TreatedArea is read
        ' only when eBld exists. Quantity 2 and TreatedArea 150 give BuildingFloorArea 300, and
        ' Annual 45000 then gives AnnualPerM2 150. A zero area product yields 0 instead of a
        ' division.
        Dim result = From scn In dsInput.tblSite _
            Join qryEBI In dsResults.Tables("qryEnergyBreakdownInput") _
            On scn.SiteID Equals qryEBI.Field(Of Integer)("SiteID") _
            Group Join eBld In dsInput.tblObjectInfoBuilding _
            On qryEBI.Field(Of String)("EnergyObjectName") Equals eBld.EnergyObjectName _
            Into moreInfo = Group _
            From eBld In moreInfo.DefaultIfEmpty() _
            Select scn.CurrentSite, _
            SiteID = qryEBI.Field(Of Integer)("SiteID"), _
            BalanceCheck = qryEBI.Field(Of Boolean)("BalanceCheck"), _
            EnergyType = qryEBI.Field(Of String)("EnergyType"), _
            ID = qryEBI.Field(Of Integer)("ID"), _
            EnergyObjectName = qryEBI.Field(Of String)("EnergyObjectName"), _
            MyEnergyObjectDesc = qryEBI.Field(Of String)("MyEnergyObjectDesc"), _
            Description = qryEBI.Field(Of String)("Description"), _
            Quantity = qryEBI.Field(Of Double)("Quantity"), _
            Priority = qryEBI.Field(Of Integer)("Priority"), _
            Load = qryEBI.Field(Of Double)("Load"), _
            EnergyObjectType = qryEBI.Field(Of String)("EnergyObjectType"), _
            [Group] = qryEBI.Field(Of String)("Group"), _
            JanDmd = qryEBI.Field(Of Double)("JanDmd"), _
            FebDmd = qryEBI.Field(Of Double)("FebDmd"), _
            MarDmd = qryEBI.Field(Of Double)("MarDmd"), _
            AprDmd = qryEBI.Field(Of Double)("AprDmd"), _
            MayDmd = qryEBI.Field(Of Double)("MayDmd"), _
            JunDmd = qryEBI.Field(Of Double)("JunDmd"), _
            JulDmd = qryEBI.Field(Of Double)("JulDmd"), _
            AugDmd = qryEBI.Field(Of Double)("AugDmd"), _
            SepDmd = qryEBI.Field(Of Double)("SepDmd"), _
            OctDmd = qryEBI.Field(Of Double)("OctDmd"), _
            NovDmd = qryEBI.Field(Of Double)("NovDmd"), _
            DecDmd = qryEBI.Field(Of Double)("DecDmd"), _
            FloorArea = qryEBI.Field(Of Double)("FloorArea"), _
            SiteEnergyObjectName = qryEBI.Field(Of String)("SiteEnergyObjectName"), _
            Annual = qryEBI.Field(Of Double)("Annual"), _
            BuildingFloorArea = (qryEBI.Field(Of Double)("Quantity") * If((eBld Is Nothing), 0.00, eBld.TreatedArea)), _
            AnnualPerM2 = If((eBld Is Nothing), 0.00, If(((qryEBI.Field(Of Double)("Quantity") * eBld.TreatedArea) <> 0), (qryEBI.Field(Of Double)("Annual") / (qryEBI.Field(Of Double)("Quantity") * eBld.TreatedArea)), 0.00))

        saveToDataset(result, "qryEnergyBreakdown", "")

    End Sub

End Class
