' Copies each row of the earlier result table qryEnergyDeliveredCO2Current whose SiteID matches a
' tblSite row into a new result table, qryFuelUsage01. The annual columns are renamed to names
' that carry their units. The CO2 result must already be in dsResults when runQuery executes, and
' QryFuelUsage02Summary later totals this table by fuel.
Imports Common.LinqQuery
Imports CarbonMixerDataEngine.dsCarbonMixerDB

Public Class QryFuelUsage01
    Inherits LinqQuery

    Public Sub New(ByRef dsIn As dsCarbonMixerDB, ByRef dsRes As DataSet)
        MyBase.New(dsIn, dsRes)
    End Sub

    'Version 2 - use qryEnergyDeliveredCO2.

    Protected Overrides Sub runQuery()
        ' This is an inner join, so a CO2 row whose SiteID has no tblSite match is dropped. A
        ' DBNull in any Double or Boolean column makes Field throw.
        Dim q = From site In dsInput.tblSite _
                Join qryCO2 In dsResults.Tables("qryEnergyDeliveredCO2Current") _
                On site.SiteID Equals qryCO2.Field(Of Integer)("SiteID") _
                Select System = qryCO2.Field(Of String)("MyEnergyObjectDesc"), _
                       Produces = qryCO2.Field(Of String)("EnergyType"), _
                       Fuel = qryCO2.Field(Of String)("Fuel"), _
                       Fossil = qryCO2.Field(Of Boolean)("Fossil"), _
                       EnergyDemandMWh = qryCO2.Field(Of Double)("AnnualDmd"), _
                       EnergyDeliveredMWh = qryCO2.Field(Of Double)("AnnualDel"), _
                       CO2Tonnes = qryCO2.Field(Of Double)("AnnualCO2"), _
                       CO2CostkGBP = qryCO2.Field(Of Double)("AnnualCO2Cost"), _
                       FuelCostkGBP = qryCO2.Field(Of Double)("AnnualFuelCost"), _
                       FuelUsed = qryCO2.Field(Of Double)("AnnualFuelUsed"), _
                       unit = qryCO2.Field(Of String)("unit"), _
                       EnergyObjectType = qryCO2.Field(Of String)("EnergyObjectType"), _
                       site.SiteID

        saveToDataset(q, "qryFuelUsage01", "")
    End Sub

End Class
