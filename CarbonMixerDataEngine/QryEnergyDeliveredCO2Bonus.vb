' Builds the "qryEnergyDeliveredCO2Bonus" result table of negative CO2 and cost figures for energy
' breakdown rows whose EnergyType is "ElecAppl". runQuery joins sites, fuels, fuel types, the
' energy breakdown results and bonus CO2 entries, and optionally matches a feed-in tariff row. It
' then computes monthly and annual figures through the helper functions below and hands the rows
' to saveToDataset. It reads the qryEnergyBreakdown and qryUKFeedInTariff tables from the results
' dataset, so both must be present there before runQuery runs.
Imports Common
Public Class QryEnergyDeliveredCO2Bonus
	Inherits LinqQuery

	''' <summary>
	''' Constructor
	''' </summary>
	Public Sub New(ByRef dsIn As dsCarbonMixerdb, ByRef dsRes As DataSet)
		MyBase.New(dsIn, dsRes)
    End Sub

    ''' <summary>
    ''' Each row of the result is one energy breakdown row for which a tblBonusCO2 entry matches
    ''' both its fuel and its EnergyObjectType; rows without such an entry are dropped, and several
    ''' matching entries give several output rows.
    ''' </summary>
    Protected Overrides Sub runQuery()

        ' Compared with each site's SiteID to set the IsCurrentSite flag, so every site is still
        ' output, not just the current one.
        Dim currSite As Integer = dsInput.tblCarbonMixerProject.CurrentSiteID

        ' The Group Join with DefaultIfEmpty is a left join, so tariffData is Nothing when no
        ' tariff row matches on description, site and object type, and the fuel costs then use a
        ' tariff of 0. The second Order By re-sorts the first result, and since LINQ ordering is
        ' stable the rows end up by Priority, then SiteID. Demand, delivered, fossil and fuel-used
        ' fields are fixed at zero. Example: JanDmd 100 and kgCO2_kWh 0.5 give JanCO2 = -50.
        Dim qry = (From scn In dsInput.tblSite _
            Join fuelInfo In dsInput.tblFuel On scn.FuelTable Equals fuelInfo.FuelTable _
            Join fuelType In dsInput.tblFuelTypes On fuelInfo.Fuel Equals fuelType.Fuel _
            Join qryEB In dsResults.Tables("qryEnergyBreakdown") On scn.SiteID Equals qryEB.Field(Of Int32)("SiteID") _
            Join bonus In dsInput.tblBonusCO2 On fuelInfo.Fuel Equals bonus.Fuel And _
                qryEB.Field(Of String)("EnergyObjectType") Equals bonus.EnergyObjectType _
            Group Join tariff In dsResults.Tables("qryUKFeedInTariff") On _
                qryEB.Field(Of String)("MyEnergyObjectDesc") Equals tariff.Field(Of String)("MyEnergyObjectDesc") And _
                qryEB.Field(Of Int32)("SiteID") Equals tariff.Field(Of Int32)("SiteID") And _
                qryEB.Field(Of String)("EnergyObjectType") Equals tariff.Field(Of String)("EnergyObjectType") Into tariffG = Group _
                From tariffData In tariffG.DefaultIfEmpty _
         Where qryEB.Field(Of String)("EnergyType").Equals("ElecAppl") _
         Order By scn.SiteID _
         Order By qryEB.Field(Of Int32)("Priority") _
         Select New With {.IsCurrentSite = scn.SiteID = currSite, scn.SiteID, .EnergyType = qryEB.Field(Of String)("EnergyType"), _
            .EnergyObjectName = "Gen Bonus", .MyEnergyObjectDesc = qryEB.Field(Of String)("MyEnergyObjectDesc"), _
            .Description = qryEB.Field(Of String)("Description"), .EnergyObjectType = qryEB.Field(Of String)("EnergyObjectType"), .Priority = qryEB.Field(Of Int32)("Priority"), _
            .Group = qryEB.Field(Of String)("Group"), fuelInfo.Fuel, fuelInfo.unit, .Fossil = fuelInfo.Fossil, _
            .AnnualDmd = 0, .AnnualDel = 0, .AnnualFossil = 0, _
            .AnnualCO2 = Me.annualCO2(qryEB, fuelInfo.kgCO2_kWh), _
            .AnnualFuelCost = Me.annualFuelCost(qryEB, If(tariffData IsNot Nothing, tariffData.Field(Of Double)("GenTariff"), 0)), _
            .AnnualCO2Cost = Me.annualCO2Cost(qryEB, fuelInfo.kgCO2_kWh, fuelInfo.Cost_kgCO2), _
            .AnnualFuelUsed = 0, _
            .JanDel = 0, .FebDel = 0, .MarDel = 0, .AprDel = 0, .MayDel = 0, .JunDel = 0, .JulDel = 0, .AugDel = 0, .SepDel = 0, .OctDel = 0, .NovDel = 0, .DecDel = 0, _
            .JanFossil = 0, .FebFossil = 0, .MarFossil = 0, .AprFossil = 0, .MayFossil = 0, .JunFossil = 0, .JulFossil = 0, .AugFossil = 0, .SepFossil = 0, .OctFossil = 0, .NovFossil = 0, .DecFossil = 0, _
            .JanCO2 = Me.monthlyCO2("Jan", qryEB, fuelInfo.kgCO2_kWh), .FebCO2 = Me.monthlyCO2("Feb", qryEB, fuelInfo.kgCO2_kWh), .MarCO2 = Me.monthlyCO2("Mar", qryEB, fuelInfo.kgCO2_kWh), _
            .AprCO2 = Me.monthlyCO2("Apr", qryEB, fuelInfo.kgCO2_kWh), .MayCO2 = Me.monthlyCO2("May", qryEB, fuelInfo.kgCO2_kWh), .JunCO2 = Me.monthlyCO2("Jun", qryEB, fuelInfo.kgCO2_kWh), _
            .JulCO2 = Me.monthlyCO2("Jul", qryEB, fuelInfo.kgCO2_kWh), .AugCO2 = Me.monthlyCO2("Aug", qryEB, fuelInfo.kgCO2_kWh), .SepCO2 = Me.monthlyCO2("Sep", qryEB, fuelInfo.kgCO2_kWh), _
            .OctCO2 = Me.monthlyCO2("Oct", qryEB, fuelInfo.kgCO2_kWh), .NovCO2 = Me.monthlyCO2("Nov", qryEB, fuelInfo.kgCO2_kWh), .DecCO2 = Me.monthlyCO2("Dec", qryEB, fuelInfo.kgCO2_kWh), _
            .JanFuelCost = Me.monthlyFuelCost("Jan", qryEB, If(tariffData IsNot Nothing, tariffData.Field(Of Double)("GenTariff"), 0)), _
            .FebFuelCost = Me.monthlyFuelCost("Feb", qryEB, If(tariffData IsNot Nothing, tariffData.Field(Of Double)("GenTariff"), 0)), _
            .MarFuelCost = Me.monthlyFuelCost("Mar", qryEB, If(tariffData IsNot Nothing, tariffData.Field(Of Double)("GenTariff"), 0)), _
            .AprFuelCost = Me.monthlyFuelCost("Apr", qryEB, If(tariffData IsNot Nothing, tariffData.Field(Of Double)("GenTariff"), 0)), _
            .MayFuelCost = Me.monthlyFuelCost("May", qryEB, If(tariffData IsNot Nothing, tariffData.Field(Of Double)("GenTariff"), 0)), _
            .JunFuelCost = Me.monthlyFuelCost("Jun", qryEB, If(tariffData IsNot Nothing, tariffData.Field(Of Double)("GenTariff"), 0)), _
            .JulFuelCost = Me.monthlyFuelCost("Jul", qryEB, If(tariffData IsNot Nothing, tariffData.Field(Of Double)("GenTariff"), 0)), _
            .AugFuelCost = Me.monthlyFuelCost("Aug", qryEB, If(tariffData IsNot Nothing, tariffData.Field(Of Double)("GenTariff"), 0)), _
            .SepFuelCost = Me.monthlyFuelCost("Sep", qryEB, If(tariffData IsNot Nothing, tariffData.Field(Of Double)("GenTariff"), 0)), _
            .OctFuelCost = Me.monthlyFuelCost("Oct", qryEB, If(tariffData IsNot Nothing, tariffData.Field(Of Double)("GenTariff"), 0)), _
            .NovFuelCost = Me.monthlyFuelCost("Nov", qryEB, If(tariffData IsNot Nothing, tariffData.Field(Of Double)("GenTariff"), 0)), _
            .DecFuelCost = Me.monthlyFuelCost("Dec", qryEB, If(tariffData IsNot Nothing, tariffData.Field(Of Double)("GenTariff"), 0)), _
            .JanCO2Cost = Me.monthlyCO2Cost("Jan", qryEB, fuelInfo.kgCO2_kWh, fuelInfo.Cost_kgCO2), _
            .FebCO2Cost = Me.monthlyCO2Cost("Feb", qryEB, fuelInfo.kgCO2_kWh, fuelInfo.Cost_kgCO2), _
            .MarCO2Cost = Me.monthlyCO2Cost("Mar", qryEB, fuelInfo.kgCO2_kWh, fuelInfo.Cost_kgCO2), _
            .AprCO2Cost = Me.monthlyCO2Cost("Apr", qryEB, fuelInfo.kgCO2_kWh, fuelInfo.Cost_kgCO2), _
            .MayCO2Cost = Me.monthlyCO2Cost("May", qryEB, fuelInfo.kgCO2_kWh, fuelInfo.Cost_kgCO2), _
            .JunCO2Cost = Me.monthlyCO2Cost("Jun", qryEB, fuelInfo.kgCO2_kWh, fuelInfo.Cost_kgCO2), _
            .JulCO2Cost = Me.monthlyCO2Cost("Jul", qryEB, fuelInfo.kgCO2_kWh, fuelInfo.Cost_kgCO2), _
            .AugCO2Cost = Me.monthlyCO2Cost("Aug", qryEB, fuelInfo.kgCO2_kWh, fuelInfo.Cost_kgCO2), _
            .SepCO2Cost = Me.monthlyCO2Cost("Sep", qryEB, fuelInfo.kgCO2_kWh, fuelInfo.Cost_kgCO2), _
            .OctCO2Cost = Me.monthlyCO2Cost("Oct", qryEB, fuelInfo.kgCO2_kWh, fuelInfo.Cost_kgCO2), _
            .NovCO2Cost = Me.monthlyCO2Cost("Nov", qryEB, fuelInfo.kgCO2_kWh, fuelInfo.Cost_kgCO2), _
            .DecCO2Cost = Me.monthlyCO2Cost("Dec", qryEB, fuelInfo.kgCO2_kWh, fuelInfo.Cost_kgCO2)})

        ' Stores the rows under the name "qryEnergyDeliveredCO2Bonus" in the results dataset.
        saveToDataset(qry, "qryEnergyDeliveredCO2Bonus", "")
    End Sub
	

	''' <summary>
	''' Reads the column named by the month prefix plus "Dmd", e.g. "Mar" reads "MarDmd", and
	''' negates the product, so positive demand gives negative CO2. Field(Of Double) throws if that
	''' column holds DBNull.
	''' </summary>
	Private Function monthlyCO2(ByVal mon As String, ByRef qryEB As DataRow, ByVal kgCO2_kWh As Double) As Double
		Return qryEB.Field(Of Double)(mon & "Dmd") * kgCO2_kWh * -1
	End Function
	''' <summary>
	''' Sums monthlyCO2 over every MonthNamesShort value; the enum names become the column prefixes,
	''' so they must match the breakdown's column names. Example: twelve months of 10 kWh at 0.5
	''' kg/kWh give -60.
	''' </summary>
	Private Function annualCO2(ByRef qryEB As DataRow, ByVal kgCO2_kWh As Double) As Double
        Dim ann As Double = 0
        For Each mon As MonthNamesShort In [Enum].GetValues(GetType(MonthNamesShort))
            ann += monthlyCO2(mon.ToString, qryEB, kgCO2_kWh)
        Next
		Return ann
	End Function
	''' <summary>
	''' Same shape as monthlyCO2 but priced by the tariff passed in. Example: JanDmd 200 at a tariff
	''' of 0.1 gives -20, and a missing tariff (0) gives 0.
	''' </summary>
	Private Function monthlyFuelCost(ByVal mon As String, ByRef qryEB As DataRow, ByVal cost_kWh As Double) As Double
		Return qryEB.Field(Of Double)(mon & "Dmd") * cost_kWh * -1
	End Function
	''' <summary>
	''' Yearly fuel cost as the sum of the twelve monthly fuel costs, so it equals total demand
	''' times the tariff, negated.
	''' </summary>
	Private Function annualFuelCost(ByRef qryEB As DataRow, ByVal cost_kWh As Double) As Double
        Dim ann As Double = 0
        For Each mon As MonthNamesShort In [Enum].GetValues(GetType(MonthNamesShort))
            ann += monthlyFuelCost(mon.ToString, qryEB, cost_kWh)
        Next
		Return ann
	End Function
	''' <summary>
	''' Prices the month's CO2 by the cost per kg, keeping its negative sign. Example: JanCO2 of -50
	''' at 0.02 per kg gives -1.
	''' </summary>
	Private Function monthlyCO2Cost(ByVal mon As String, ByRef qryEB As DataRow, ByVal kgCO2_kWh As Double, ByVal Cost_kgCO2 As Double) As Double
		Return monthlyCO2(mon, qryEB, kgCO2_kWh) * Cost_kgCO2
	End Function
	''' <summary>
	''' Adds up the monthly CO2 costs, which equals annualCO2 times Cost_kgCO2 up to floating-point
	''' rounding.
	''' </summary>
	Private Function annualCO2Cost(ByRef qryEB As DataRow, ByVal kgCO2_kWh As Double, ByVal Cost_kgCO2 As Double) As Double
        Dim ann As Double = 0
        For Each mon As MonthNamesShort In [Enum].GetValues(GetType(MonthNamesShort))
            ann += monthlyCO2Cost(mon.ToString, qryEB, kgCO2_kWh, Cost_kgCO2)
        Next
		Return ann
	End Function
End Class
