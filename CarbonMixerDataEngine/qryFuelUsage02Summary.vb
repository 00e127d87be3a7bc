' Totals the qryFuelUsage01 result rows for each distinct combination of Fuel, Fossil and unit,
' and stores them, sorted by fuel, as qryFuelUsage02Summary. qryFuelUsage01 must already be in
' dsResults.
Imports Common.LinqQuery
Imports CarbonMixerDataEngine.dsCarbonMixerDB

Public Class QryFuelUsage02Summary
    Inherits LinqQuery

    Public Sub New(ByRef dsIn As dsCarbonMixerDB, ByRef dsRes As DataSet)
        MyBase.New(dsIn, dsRes)
    End Sub

    Protected Overrides Sub runQuery()
        ' Grouping on unit keeps quantities measured in different units apart, so FuelUsed is
        ' never summed across units. For example, two Gas rows of 10 and 5 in the same unit give
        ' one row with FuelUsed 15.
        Dim q2 = From qryFU1 In dsResults.Tables("qryFuelUsage01") _
                 Group qryFU1 By _
                     Fuel = qryFU1.Field(Of String)("Fuel"), _
                     Fossil = qryFU1.Field(Of Boolean)("Fossil"), _
                     unit = qryFU1.Field(Of String)("unit") _
                    Into _
                     EnergyDemandMWh = Sum(qryFU1.Field(Of Double)("EnergyDemandMWh")), _
                     EnergyDeliveredMWh = Sum(qryFU1.Field(Of Double)("EnergyDeliveredMWh")), _
                     CO2Tonnes = Sum(qryFU1.Field(Of Double)("CO2Tonnes")), _
                     CO2CostkGBP = Sum(qryFU1.Field(Of Double)("CO2CostkGBP")), _
                     FuelCostkGBP = Sum(qryFU1.Field(Of Double)("FuelCostkGBP")), _
                     FuelUsed = Sum(qryFU1.Field(Of Double)("FuelUsed")) _
                 Order By Fuel

        saveOrderedToDataset(q2, "qryFuelUsage02Summary", "")
    End Sub

End Class
