' Builds a per-row table of delivered energy, fossil share, CO2 and costs for each energy object
' at each site, and stores it in the results set. runQuery joins the site, fuel, fuel-type and
' energy-object tables with the qryEnergyBreakdown table, which must already be in dsResults when
' this query runs. It also optionally matches demand-driven object info. Every delivered, fossil,
' CO2 and cost figure flows through monthlyDel, which turns a month's demand into delivered energy
' by dividing by the object's efficiency. The annual helpers sum their monthly counterparts over
' the MonthNamesShort enum, so a CHP thermal row that monthlyDel zeroes is zero in all of these
' columns.
Imports System.Data.SqlClient
Imports SAP2005.DataStore
Imports Common
Imports System.Windows.Forms
Imports SAP2005.Parameter

''' <summary>
''' Query class whose work happens in the runQuery override, reading dsInput and the earlier results
''' held by the LinqQuery base.
''' </summary>
Public Class QryEnergyDeliveredCO2Std
    Inherits LinqQuery


    ''' <summary>
    ''' Hands both datasets to the base class, which exposes them to runQuery as dsInput and
    ''' dsResults.
    ''' </summary>
    Public Sub New(ByRef dsIn As dsCarbonMixerdb, ByRef dsRes As DataSet)
        MyBase.New(dsIn, dsRes)

    End Sub


    ''' <summary>
    ''' Computes the energy-delivered result rows and saves them; the helper functions below are
    ''' called once per joined row for each computed column.
    ''' </summary>
    Protected Overrides Sub runQuery()

        ' Takes the last CurrentSiteID in the project table and uses it only to set the
        ' IsCurrentSite flag. Enumerable.Last throws InvalidOperationException if the project
        ' table has no rows.
        Dim currentSite As Integer = (From proj In dsInput.tblCarbonMixerProject Select proj.CurrentSiteID).Last

        ' The plain Joins are inner joins, so a breakdown row is dropped if its site, fuel table,
        ' fuel type or energy object (matched on both Fuel and EnergyObjectName) has no match. The
        ' Group Join with DefaultIfEmpty is a left join, so ddInfo is Nothing for objects without
        ' demand-driven info, and the helpers must accept that. Each Order By in VB starts a new
        ' sort, and OrderBy is stable, so rows end up ordered by EnergyType and by Priority within
        ' each type. The query is deferred, so the helpers run only when the sequence is
        ' enumerated.
        Dim EnergyBalance = From scn In dsInput.tblSite Join _
                              fuelInfo In dsInput.tblFuel On scn.FuelTable Equals fuelInfo.FuelTable Join _
                              fuelType In dsInput.tblFuelTypes On fuelInfo.Fuel Equals fuelType.Fuel Join _
                              qryEB In dsResults.Tables("qryEnergyBreakdown").AsEnumerable() _
                              On scn.SiteID Equals qryEB.Field(Of Integer)("SiteID") Join _
                              enObj In dsInput.tblEnergyObjects _
                              On fuelType.Fuel Equals enObj.Fuel And _
                                 qryEB.Field(Of String)("EnergyObjectName") Equals enObj.EnergyObjectName _
                          Group Join ddInfo In dsInput.tblObjectInfoDemandDriven On enObj.EnergyObjectName _
                          Equals ddInfo.EnergyObjectName Into rtr = Group _
                          From ddInfo In rtr.DefaultIfEmpty() _
                          Order By qryEB.Field(Of Integer)("Priority") _
                          Order By qryEB.Field(Of String)("EnergyType") _
                          Select IsCurrentSite = (scn.SiteID = currentSite), _
                           scn.SiteID, _
                           EnergyType = qryEB.Field(Of String)("EnergyType"), _
                           EnergyObjectName = qryEB.Field(Of String)("EnergyObjectName"), _
                           MyEnergyObjectDesc = qryEB.Field(Of String)("MyEnergyObjectDesc"), _
                           Description = qryEB.Field(Of String)("Description"), _
                           EnergyObjectType = qryEB.Field(Of String)("EnergyObjectType"), _
                           Priority = qryEB.Field(Of Integer)("Priority"), _
                           [Group] = qryEB.Field(Of String)("Group"), _
                           Fuel = fuelInfo.Fuel, _
                           unit = fuelInfo.unit, _
                           Fossil = fuelInfo.Fossil, _
                           AnnualDmd = annualDemand(qryEB), _
                           AnnualDel = annualDel(ddInfo, qryEB, enObj), _
                           AnnualFossil = annualFossil(ddInfo, qryEB, enObj, fuelInfo.Fossil), _
                           AnnualCO2 = annualCO2(ddInfo, qryEB, enObj, fuelInfo.kgCO2_kWh), _
                           AnnualFuelCost = annualFuelCost(ddInfo, qryEB, enObj, fuelInfo.Cost_kWh), _
                           AnnualCO2Cost = annualCO2Cost(ddInfo, qryEB, enObj, fuelInfo.kgCO2_kWh, fuelInfo.Cost_kgCO2), _
                           AnnualFuelUsed = annualFuelUsed(ddInfo, qryEB, enObj, fuelInfo.kWh_Unit), _
                           JanDel = monthlyDel(ddInfo, qryEB, enObj, "Jan"), _
                           FebDel = monthlyDel(ddInfo, qryEB, enObj, "Feb"), _
                           MarDel = monthlyDel(ddInfo, qryEB, enObj, "Mar"), _
                           AprDel = monthlyDel(ddInfo, qryEB, enObj, "Apr"), _
                           MayDel = monthlyDel(ddInfo, qryEB, enObj, "May"), _
                           JunDel = monthlyDel(ddInfo, qryEB, enObj, "Jun"), _
                           JulDel = monthlyDel(ddInfo, qryEB, enObj, "Jul"), _
                           AugDel = monthlyDel(ddInfo, qryEB, enObj, "Aug"), _
                           SepDel = monthlyDel(ddInfo, qryEB, enObj, "Sep"), _
                           OctDel = monthlyDel(ddInfo, qryEB, enObj, "Oct"), _
                           NovDel = monthlyDel(ddInfo, qryEB, enObj, "Nov"), _
                           DecDel = monthlyDel(ddInfo, qryEB, enObj, "Dec"), _
                           JanFossil = monthlyFossil(ddInfo, qryEB, enObj, fuelInfo.Fossil, "Jan"), _
                           FebFossil = monthlyFossil(ddInfo, qryEB, enObj, fuelInfo.Fossil, "Feb"), _
                           MarFossil = monthlyFossil(ddInfo, qryEB, enObj, fuelInfo.Fossil, "Mar"), _
                           AprFossil = monthlyFossil(ddInfo, qryEB, enObj, fuelInfo.Fossil, "Apr"), _
                           MayFossil = monthlyFossil(ddInfo, qryEB, enObj, fuelInfo.Fossil, "May"), _
                           JunFossil = monthlyFossil(ddInfo, qryEB, enObj, fuelInfo.Fossil, "Jun"), _
                           JulFossil = monthlyFossil(ddInfo, qryEB, enObj, fuelInfo.Fossil, "Jul"), _
                           AugFossil = monthlyFossil(ddInfo, qryEB, enObj, fuelInfo.Fossil, "Aug"), _
                           SepFossil = monthlyFossil(ddInfo, qryEB, enObj, fuelInfo.Fossil, "Sep"), _
                           OctFossil = monthlyFossil(ddInfo, qryEB, enObj, fuelInfo.Fossil, "Oct"), _
                           NovFossil = monthlyFossil(ddInfo, qryEB, enObj, fuelInfo.Fossil, "Nov"), _
                           DecFossil = monthlyFossil(ddInfo, qryEB, enObj, fuelInfo.Fossil, "Dec"), _
                           JanCO2 = monthlyCO2(ddInfo, qryEB, enObj, fuelInfo.kgCO2_kWh, "Jan"), _
                           FebCO2 = monthlyCO2(ddInfo, qryEB, enObj, fuelInfo.kgCO2_kWh, "Feb"), _
                           MarCO2 = monthlyCO2(ddInfo, qryEB, enObj, fuelInfo.kgCO2_kWh, "Mar"), _
                           AprCO2 = monthlyCO2(ddInfo, qryEB, enObj, fuelInfo.kgCO2_kWh, "Apr"), _
                           MayCO2 = monthlyCO2(ddInfo, qryEB, enObj, fuelInfo.kgCO2_kWh, "May"), _
                           JunCO2 = monthlyCO2(ddInfo, qryEB, enObj, fuelInfo.kgCO2_kWh, "Jun"), _
                           JulCO2 = monthlyCO2(ddInfo, qryEB, enObj, fuelInfo.kgCO2_kWh, "Jul"), _
                           AugCO2 = monthlyCO2(ddInfo, qryEB, enObj, fuelInfo.kgCO2_kWh, "Aug"), _
                           SepCO2 = monthlyCO2(ddInfo, qryEB, enObj, fuelInfo.kgCO2_kWh, "Sep"), _
                           OctCO2 = monthlyCO2(ddInfo, qryEB, enObj, fuelInfo.kgCO2_kWh, "Oct"), _
                           NovCO2 = monthlyCO2(ddInfo, qryEB, enObj, fuelInfo.kgCO2_kWh, "Nov"), _
                           DecCO2 = monthlyCO2(ddInfo, qryEB, enObj, fuelInfo.kgCO2_kWh, "Dec"), _
                           JanFuelCost = monthlyFuelCost(ddInfo, qryEB, enObj, fuelInfo.Cost_kWh, "Jan"), _
                           FebFuelCost = monthlyFuelCost(ddInfo, qryEB, enObj, fuelInfo.Cost_kWh, "Feb"), _
                           MarFuelCost = monthlyFuelCost(ddInfo, qryEB, enObj, fuelInfo.Cost_kWh, "Mar"), _
                           AprFuelCost = monthlyFuelCost(ddInfo, qryEB, enObj, fuelInfo.Cost_kWh, "Apr"), _
                           MayFuelCost = monthlyFuelCost(ddInfo, qryEB, enObj, fuelInfo.Cost_kWh, "May"), _
                           JunFuelCost = monthlyFuelCost(ddInfo, qryEB, enObj, fuelInfo.Cost_kWh, "Jun"), _
                           JulFuelCost = monthlyFuelCost(ddInfo, qryEB, enObj, fuelInfo.Cost_kWh, "Jul"), _
                           AugFuelCost = monthlyFuelCost(ddInfo, qryEB, enObj, fuelInfo.Cost_kWh, "Aug"), _
                           SepFuelCost = monthlyFuelCost(ddInfo, qryEB, enObj, fuelInfo.Cost_kWh, "Sep"), _
                           OctFuelCost = monthlyFuelCost(ddInfo, qryEB, enObj, fuelInfo.Cost_kWh, "Oct"), _
                           NovFuelCost = monthlyFuelCost(ddInfo, qryEB, enObj, fuelInfo.Cost_kWh, "Nov"), _
                           DecFuelCost = monthlyFuelCost(ddInfo, qryEB, enObj, fuelInfo.Cost_kWh, "Dec"), _
                           JanCO2Cost = monthlyCO2Cost(ddInfo, qryEB, enObj, fuelInfo.kgCO2_kWh, fuelInfo.Cost_kgCO2, "Jan"), _
                           FebCO2Cost = monthlyCO2Cost(ddInfo, qryEB, enObj, fuelInfo.kgCO2_kWh, fuelInfo.Cost_kgCO2, "Feb"), _
                           MarCO2Cost = monthlyCO2Cost(ddInfo, qryEB, enObj, fuelInfo.kgCO2_kWh, fuelInfo.Cost_kgCO2, "Mar"), _
                           AprCO2Cost = monthlyCO2Cost(ddInfo, qryEB, enObj, fuelInfo.kgCO2_kWh, fuelInfo.Cost_kgCO2, "Apr"), _
                           MayCO2Cost = monthlyCO2Cost(ddInfo, qryEB, enObj, fuelInfo.kgCO2_kWh, fuelInfo.Cost_kgCO2, "May"), _
                           JunCO2Cost = monthlyCO2Cost(ddInfo, qryEB, enObj, fuelInfo.kgCO2_kWh, fuelInfo.Cost_kgCO2, "Jun"), _
                           JulCO2Cost = monthlyCO2Cost(ddInfo, qryEB, enObj, fuelInfo.kgCO2_kWh, fuelInfo.Cost_kgCO2, "Jul"), _
                           AugCO2Cost = monthlyCO2Cost(ddInfo, qryEB, enObj, fuelInfo.kgCO2_kWh, fuelInfo.Cost_kgCO2, "Aug"), _
                           SepCO2Cost = monthlyCO2Cost(ddInfo, qryEB, enObj, fuelInfo.kgCO2_kWh, fuelInfo.Cost_kgCO2, "Sep"), _
                           OctCO2Cost = monthlyCO2Cost(ddInfo, qryEB, enObj, fuelInfo.kgCO2_kWh, fuelInfo.Cost_kgCO2, "Oct"), _
                           NovCO2Cost = monthlyCO2Cost(ddInfo, qryEB, enObj, fuelInfo.kgCO2_kWh, fuelInfo.Cost_kgCO2, "Nov"), _
                           DecCO2Cost = monthlyCO2Cost(ddInfo, qryEB, enObj, fuelInfo.kgCO2_kWh, fuelInfo.Cost_kgCO2, "Dec")

        ' Passes the still-unevaluated query to the base class's saveToDataset under the name
        ' qryEnergyDeliveredCO2Std. Any exception from the helpers, such as a DBNull in a Dmd
        ' column, surfaces during this call.
        saveToDataset(EnergyBalance, "qryEnergyDeliveredCO2Std", "")

    End Sub


    ''' <summary>
    ''' Sums the raw monthly demand columns, building each column name from an enum member name plus
    ''' "Dmd", for example "Jan" gives "JanDmd". Unlike annualDel, it neither divides by efficiency
    ''' nor zeroes CHP thermal rows. Field(Of Double) throws on a DBNull value or a missing column.
    ''' </summary>
    Private Function annualDemand(ByRef row As DataRow) As Double

        annualDemand = 0
        For Each m As MonthNamesShort In System.Enum.GetValues(GetType(MonthNamesShort))
            annualDemand += row.Field(Of Double)(m.ToString & "Dmd")
        Next

    End Function


    ''' <summary>
    ''' Delivered energy for one month is demand divided by the object's efficiency, for example 900
    ''' kWh demand at efficiency 0.9 gives 1000 kWh delivered. Because this is Double division, an
    ''' efficiency of 0 yields Infinity, or NaN when demand is also 0, rather than an exception. The
    ''' mon string must match the prefix of a Dmd column in the breakdown table.
    ''' </summary>
    Private Function monthlyDel(ByRef ddInfo As dsCarbonMixerdb.tblObjectInfoDemandDrivenRow, ByRef qryEnergyBalanceRow As DataRow, ByRef enObj As dsCarbonMixerdb.tblEnergyObjectsRow, ByVal mon As String) As Double

        ' - CHP Thermal line is a subLine of the CHPElec line. Reference, CHP line has Elec demand used to Determine 
        '  kWh needed from Total of gas

        If isCHPThermal(ddInfo, qryEnergyBalanceRow) Then
            ' A zero here propagates to the fossil, CO2, fuel cost and CO2 cost figures for this
            ' month, since each of them is built on monthlyDel.
            Return 0
        Else
            ' Reads the month's demand from the breakdown row, while efficiency comes from the
            ' joined energy object row.
            Return qryEnergyBalanceRow.Field(Of Double)(mon & "Dmd") / enObj.Efficiency
        End If

    End Function
    ''' <summary>
    ''' Returns True only when demand-driven info exists, its CHP flag is set and the row's
    ''' EnergyType is anything other than "ElecAppl". That makes a CHP object's ElecAppl row the one
    ''' that carries the fuel delivered.
    ''' </summary>
    Private Function isCHPThermal(ByRef ddInfo As dsCarbonMixerdb.tblObjectInfoDemandDrivenRow, ByRef qryEnergyBalanceRow As DataRow) As Boolean

        ' ddInfo is Nothing when the left join in runQuery found no demand-driven row, and such
        ' objects are never treated as CHP thermal.
        If Not ddInfo Is Nothing Then
            If ddInfo.CHP Then ' If not, then = nothing - used to create lines in Energy Balance for heat in fuel added to CHP.
                '     - kWh Fuel delivered are lines in Energy Balance with Elec Appl energy target with CHP = TRUE
                If Not qryEnergyBalanceRow.Field(Of String)("EnergyType").Equals("ElecAppl") Then
                    Return True
                End If
            End If
        End If
        ' Reached for objects with no demand-driven info, objects whose CHP flag is off, and CHP
        ' rows whose type is ElecAppl.
        Return False

    End Function
    ''' <summary>
    ''' Adds monthlyDel across the MonthNamesShort members, so the CHP and efficiency rules apply
    ''' month by month. For example, 1000 kWh delivered in each month gives 1000 times the number of
    ''' enum members.
    ''' </summary>
    Private Function annualDel(ByRef ddInfo As dsCarbonMixerdb.tblObjectInfoDemandDrivenRow, ByRef qryEnergyBalanceRow As DataRow, ByRef enObj As dsCarbonMixerdb.tblEnergyObjectsRow) As Double

        annualDel = 0
        For Each m As MonthNamesShort In System.Enum.GetValues(GetType(MonthNamesShort))
            annualDel += monthlyDel(ddInfo, qryEnergyBalanceRow, enObj, m.ToString)
        Next

    End Function


    ''' <summary>
    ''' Fossil delivered energy equals delivered energy when the fuel is flagged fossil in the fuel
    ''' table; otherwise it is 0.0 regardless of demand.
    ''' </summary>
    Private Function monthlyFossil(ByRef ddInfo As dsCarbonMixerdb.tblObjectInfoDemandDrivenRow, _
                                   ByRef qryEnergyBalanceRow As DataRow, ByRef enObj As dsCarbonMixerdb.tblEnergyObjectsRow, _
                                   ByVal FossilFuel As Boolean, ByVal mon As String) As Double

        If FossilFuel Then
            Return monthlyDel(ddInfo, qryEnergyBalanceRow, enObj, mon)
        Else
            Return 0.0
        End If

    End Function
    ''' <summary>
    ''' Sum of monthlyFossil over the enum months; for a non-fossil fuel the result is 0.
    ''' </summary>
    Private Function annualFossil(ByRef ddInfo As dsCarbonMixerdb.tblObjectInfoDemandDrivenRow, _
                                  ByRef qryEnergyBalanceRow As DataRow, _
                                  ByRef enObj As dsCarbonMixerdb.tblEnergyObjectsRow, _
                                  ByVal Fossil As Boolean) As Double

        annualFossil = 0
        For Each m As MonthNamesShort In System.Enum.GetValues(GetType(MonthNamesShort))
            annualFossil += monthlyFossil(ddInfo, qryEnergyBalanceRow, enObj, Fossil, m.ToString)
        Next

    End Function


    ''' <summary>
    ''' CO2 is delivered energy times the fuel's emission factor, for example 1000 kWh at 0.2
    ''' kgCO2_kWh gives 200 kg.
    ''' </summary>
    Private Function monthlyCO2(ByRef ddInfo As dsCarbonMixerdb.tblObjectInfoDemandDrivenRow, _
                                ByRef qryEnergyBalanceRow As DataRow, _
                                ByRef enObj As dsCarbonMixerdb.tblEnergyObjectsRow, _
                                ByVal kgCO2_kWh As Double, ByVal mon As String) As Double


        Return monthlyDel(ddInfo, qryEnergyBalanceRow, enObj, mon) * kgCO2_kWh

    End Function
    ''' <summary>
    ''' Sum of monthlyCO2 over the enum months, which equals annualDel times kgCO2_kWh up to
    ''' floating-point rounding.
    ''' </summary>
    Private Function annualCO2(ByRef ddInfo As dsCarbonMixerdb.tblObjectInfoDemandDrivenRow, _
                               ByRef qryEnergyBalanceRow As DataRow, _
                               ByRef enObj As dsCarbonMixerdb.tblEnergyObjectsRow, _
                               ByVal kgCO2_kWh As Double) As Double

        annualCO2 = 0
        For Each m As MonthNamesShort In System.Enum.GetValues(GetType(MonthNamesShort))
            annualCO2 += monthlyCO2(ddInfo, qryEnergyBalanceRow, enObj, kgCO2_kWh, m.ToString)
        Next

    End Function


    ''' <summary>
    ''' Fuel cost is delivered energy times the per-kWh cost, for example 1000 kWh at 0.05 gives 50.
    ''' </summary>
    Private Function monthlyFuelCost(ByRef ddInfo As dsCarbonMixerdb.tblObjectInfoDemandDrivenRow, _
                                     ByRef qryEnergyBalanceRow As DataRow, _
                                     ByRef enObj As dsCarbonMixerdb.tblEnergyObjectsRow, _
                                     ByVal cost_kWh As Double, ByVal mon As String) As Double

        Return monthlyDel(ddInfo, qryEnergyBalanceRow, enObj, mon) * cost_kWh

    End Function
    ''' <summary>
    ''' Monthly fuel costs summed over the enum months, so CHP thermal months contribute nothing.
    ''' </summary>
    Private Function annualFuelCost(ByRef ddInfo As dsCarbonMixerdb.tblObjectInfoDemandDrivenRow, _
                                    ByRef qryEnergyBalanceRow As DataRow, _
                                    ByRef enObj As dsCarbonMixerdb.tblEnergyObjectsRow, _
                                    ByVal cost_kWh As Double) As Double

        annualFuelCost = 0
        For Each m As MonthNamesShort In System.Enum.GetValues(GetType(MonthNamesShort))
            annualFuelCost += monthlyFuelCost(ddInfo, qryEnergyBalanceRow, enObj, cost_kWh, m.ToString)
        Next

    End Function


    ''' <summary>
    ''' CO2 cost multiplies the month's CO2 by the cost per kg, for example 200 kg at 0.01 gives 2.
    ''' Zero CO2 from a CHP thermal row therefore gives zero cost.
    ''' </summary>
    Private Function monthlyCO2Cost(ByRef ddInfo As dsCarbonMixerdb.tblObjectInfoDemandDrivenRow, _
                                    ByRef qryEnergyBalanceRow As DataRow, _
                                    ByRef enObj As dsCarbonMixerdb.tblEnergyObjectsRow, _
                                    ByVal kgCO2_kWh As Double, ByVal cost_kgCO2 As Double, ByVal mon As String) As Double

        Return monthlyCO2(ddInfo, qryEnergyBalanceRow, enObj, kgCO2_kWh, mon) * cost_kgCO2

    End Function
    ''' <summary>
    ''' Monthly CO2 costs summed over the enum months, equal to annualCO2 times cost_kgCO2 up to
    ''' rounding.
    ''' </summary>
    Private Function annualCO2Cost(ByRef ddInfo As dsCarbonMixerdb.tblObjectInfoDemandDrivenRow, _
                                   ByRef qryEnergyBalanceRow As DataRow, _
                                   ByRef enObj As dsCarbonMixerdb.tblEnergyObjectsRow, _
                                   ByVal kgCO2_kWh As Double, ByVal cost_kgCO2 As Double) As Double

        annualCO2Cost = 0
        For Each m As MonthNamesShort In System.Enum.GetValues(GetType(MonthNamesShort))
            annualCO2Cost += monthlyCO2Cost(ddInfo, qryEnergyBalanceRow, enObj, kgCO2_kWh, cost_kgCO2, m.ToString)
        Next

    End Function


    ''' <summary>
    ''' Converts annual delivered energy into a fuel quantity by scaling by 1000 and dividing by
    ''' kWh_Unit. For example, 12000 kWh delivered with kWh_Unit 10000 gives 1000 × 12000 / 10000 =
    ''' 1200.
    ''' </summary>
    Private Function annualFuelUsed(ByRef ddInfo As dsCarbonMixerdb.tblObjectInfoDemandDrivenRow, _
                                 ByRef qryEnergyBalanceRow As DataRow, _
                                 ByRef enObj As dsCarbonMixerdb.tblEnergyObjectsRow, _
                                 ByVal kWh_unit As Double) As Double

        ' The guard keeps a zero or negative kWh_Unit from producing Infinity or a negative
        ' quantity. Such fuels report 0 fuel used even when energy is delivered.
        If kWh_unit > 0 Then
            Return (1000 * annualDel(ddInfo, qryEnergyBalanceRow, enObj)) / kWh_unit
        Else
            Return 0
        End If

    End Function

End Class
