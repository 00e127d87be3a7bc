' Finds, for each site, the UK feed-in tariff bands its electrical appliances qualify for, and
' stores them as the qryUKFeedInTariff table. The qryEnergyBreakdown table must already be in the
' results data set before runQuery is called, because both queries read it from there. Breakdown
' rows are matched to the incentives that are valid on the site's build date. kW is then totalled
' per site and description, and only bands whose size range holds that total are kept.
Imports System.Data.SqlClient
Imports CarbonMixerDataEngine.dsCarbonMixerdb

Public Class QryUKFeedInTariff
    Inherits LinqQuery

#Region "Constructors"

    Public Sub New(ByRef dsIn As dsCarbonMixerdb, ByRef dsRes As DataSet)

        MyBase.New(dsIn, dsRes)

    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' Only runOldQuery runs here, so duplicate joined rows each count toward kW.
    ''' </summary>
    Protected Overrides Sub runQuery()

        runOldQuery()

    End Sub

    Private Sub runNewQuery()

        ' Rows pass only for ElecAppl energy whose site build date falls inside the incentive's
        ' start and end dates, both inclusive. Distinct drops joined rows whose selected fields
        ' all match, so two identical breakdown rows add their kW only once.
        Dim breakdownScenarioIncentiveEnergyObject = _
            From scn In dsInput.tblSite _
            Join eBrkDn In dsResults.Tables("qryEnergyBreakdown") On _
                scn.SiteID Equals eBrkDn.Field(Of Integer)("SiteID") _
            Join incentives In dsInput.tblIncentives On _
                scn.IncentivesTable Equals incentives.IncentivesTable _
            Join eo In dsInput.tblEnergyObjects On _
                incentives.EnergyObjectType Equals eo.EnergyObjectType _
                And eBrkDn.Field(Of String)("EnergyObjectName") Equals eo.EnergyObjectName _
            Where (eBrkDn.Field(Of String)("EnergyType") = "ElecAppl") _
            And scn.BuildDate >= incentives.StartDate _
            And scn.BuildDate <= incentives.EndDate _
            Select _
                MyEnergyObjectDesc = eBrkDn.Field(Of String)("MyEnergyObjectDesc"), _
                scn.SiteID, _
                incentives.GenTariff, _
                incentives.minSize, _
                incentives.maxSize, _
                incentives.EnergyObjectType, _
                scn.BuildDate, _
                incentives.YearsDuration, _
                scn.IncentivesTable, _
                eo.Power, _
                Quantity = eBrkDn.Field(Of Double)("Quantity") _
            Distinct _
            Order By GenTariff

        ' For example, Power 2 and Quantity 3 give kW 6. That fits a band with minSize 4 and
        ' maxSize 10, but not one with minSize 6, because the lower bound is exclusive and the
        ' upper bound is inclusive.
        Dim groupedFeedInTariff = _
            From row In breakdownScenarioIncentiveEnergyObject _
            Group By _
                row.MyEnergyObjectDesc, row.SiteID, row.GenTariff, row.minSize, row.maxSize, row.EnergyObjectType, row.BuildDate, row.YearsDuration, _
                row.IncentivesTable _
            Into kW = Sum(row.Power * row.Quantity) _
            Where (kW > minSize And kW <= maxSize) _
            Order By SiteID, MyEnergyObjectDesc

        saveOrderedToDataset(groupedFeedInTariff, "qryUKFeedInTariff", "")

    End Sub

    ' Start of old query
    Private Sub runOldQuery()
        ' Groups in one step without Distinct, so every joined row, duplicates included, adds
        ' Power times Quantity to kW.
        Dim breakdownScenarioIncentiveEnergyObject = _
            From scn In dsInput.tblSite _
            Join eBrkDn In dsResults.Tables("qryEnergyBreakdown") On _
                scn.SiteID Equals eBrkDn.Field(Of Integer)("SiteID") _
            Join incentives In dsInput.tblIncentives On _
                scn.IncentivesTable Equals incentives.IncentivesTable _
            Join eo In dsInput.tblEnergyObjects On _
                incentives.EnergyObjectType Equals eo.EnergyObjectType _
                And eBrkDn.Field(Of String)("EnergyObjectName") Equals eo.EnergyObjectName _
            Where (eBrkDn.Field(Of String)("EnergyType") = "ElecAppl") _
            And scn.BuildDate >= incentives.StartDate _
            And scn.BuildDate <= incentives.EndDate _
            Group By _
                MyEnergyObjectDesc = eBrkDn.Field(Of String)("MyEnergyObjectDesc"), scn.SiteID, incentives.GenTariff, incentives.minSize, incentives.maxSize, incentives.EnergyObjectType, scn.BuildDate, incentives.YearsDuration, _
                scn.IncentivesTable _
            Into kW = Sum(eo.Power * eBrkDn.Field(Of Double)("Quantity")) _
            Where (kW > minSize And kW <= maxSize)

        saveToDataset(breakdownScenarioIncentiveEnergyObject, "qryUKFeedInTariff", "")
    End Sub
    ' End of old query

#End Region

End Class
