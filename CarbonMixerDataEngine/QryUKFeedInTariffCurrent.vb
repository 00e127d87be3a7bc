''' <summary>
''' Builds the feed-in tariff income table from two earlier result tables in dsResults, so
''' qryFuelUsage01 and qryUKFeedInTariff must exist before runQuery is called. Only Gen bonus and
''' ElecExport fuel rows are used. They are left-joined to tariffs on system, site and energy object
''' type, then grouped per system, fuel and tariff band.
''' </summary>
Public Class QryUKFeedInTariffCurrent
    Inherits LinqQuery

    Public Sub New(ByRef dsIn As dsCarbonMixerdb, ByRef dsRes As DataSet)
        MyBase.New(dsIn, dsRes)
    End Sub

    Protected Overrides Sub runQuery()

        ' Unmatched fuel rows get zero tariff fields and an empty IncentivesTable, so they still
        ' form a group. Income_k negates FuelCostkGBP: costs of -3 and -2 give 5, and with
        ' GenerationTariff 0.1 the MWh is 50. A zero tariff yields MWh 0 instead of dividing by
        ' zero.
        Dim qryFull = From qryFU1 In dsResults.Tables("qryFuelUsage01") _
        Group Join tariff In dsResults.Tables("qryUKFeedInTariff") _
              On qryFU1.Field(Of String)("System") Equals tariff.Field(Of String)("MyEnergyObjectDesc") _
              And qryFU1.Field(Of Integer)("SiteID") Equals tariff.Field(Of Integer)("SiteID") _
              And qryFU1.Field(Of String)("EnergyObjectType") Equals tariff.Field(Of String)("EnergyObjectType") _
        Into tariffG = Group _
        From tariffData In tariffG.DefaultIfEmpty() _
        Where qryFU1.Field(Of String)("Fuel") = "Gen bonus" Or qryFU1.Field(Of String)("Fuel") = "ElecExport" _
          Group By _
              [System] = qryFU1.Field(Of String)("System"), _
              Fuel = qryFU1.Field(Of String)("Fuel"), _
              EnergyObjectType = qryFU1.Field(Of String)("EnergyObjectType"), _
              SiteID = If(tariffData Is Nothing, 0, tariffData.Field(Of Integer)("SiteID")), _
              GenerationTariff = If(tariffData Is Nothing, 0, tariffData.Field(Of Double)("GenTariff")), _
              minSize = If(tariffData Is Nothing, 0, tariffData.Field(Of Double)("minSize")), _
              maxSize = If(tariffData Is Nothing, 0, tariffData.Field(Of Double)("maxSize")), _
              kW = If(tariffData Is Nothing, 0, tariffData.Field(Of Double)("kW")), _
              GenTariff = If(tariffData Is Nothing, 0, tariffData.Field(Of Double)("GenTariff")), _
              IncentivesTable = If(tariffData Is Nothing, "", tariffData.Field(Of String)("IncentivesTable")) _
        Into Income_k = Sum(-qryFU1.Field(Of Double)("FuelCostkGBP")) _
        Order By Fuel _
        Select _
           [System], _
           kW, _
           GenerationTariff, _
           MWh = If(GenerationTariff = 0, 0, Income_k / GenerationTariff), _
           Income_k

        saveToDataset(qryFull, "qryUKFeedInTariffCurrent", "")

    End Sub

End Class
