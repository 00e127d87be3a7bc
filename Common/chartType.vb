''' <summary>
''' Lists the chart kinds and converts a kind to text. ToString returns the member's own name for
''' every named member except EnergyPie, which returns "Unknown", as does any value outside the
''' enum. The colour scheme's label lookup compares labels with this text, so changing a returned
''' string or a member name changes which fixed colour a chart label gets.
''' </summary>
Public Module chartType
    ''' <summary>
    ''' Members take implicit values from 0 in declaration order, from EnergyMonthly at 0 to ppPMT
    ''' at 83. The range case in ToString depends on this order, so inserting or moving a member
    ''' changes which names that range covers.
    ''' </summary>
    Public Enum ChtType
        EnergyMonthly
        CO2Monthly
        EnergyAnnual
        CO2Annual
        EnergyAnnualBreakdown
        EnergyAnnualBreakdownHorizontal
        CO2AnnualBreakdown
        CO2Comp          'only costs
        FossilComp       'only fossil
        Capital
        Costs
        Overheating      'only costs
        Payback          'only costs
        CO2CompBreakdown
        FossilBreakdown
        CapitalBreakdown
        CostsBreakdown
        OverheatingBreakdown
        Characteristic
        CharacteristicDemandDriven
        BuildCosts
        RunningCosts
        CO2Emissions
        FossilFuel
        Fuel
        FuelBreakdown
        FeedInTariff
        EnergyPie
        CompCO2
        CompFossil
        CompCapital
        CompCost
        CompOverheating
        CompCO2Breakdown
        CompCapitalBreakdown
        CompCostBreakdown
        CompOverheatingBreakdown
        ElecAPplSeasonal
        CoolingSeasonal
        HotWaterSeasonal
        MER
        MEUSC
        MERPercentChange
        MEUSCPercentChange
        TotalCO2
        TotalFossil
        CapitalCosts
        CO2Breakdown
        CharacteristicsMonthly
        CharacteristicsDemandDriven
        CharacteristicsHourly
        tblFuelOutputs01
        tblFuelOutputs02
        tblFITOutputs
        Pie
        ChtEnergyMonthly
        ChtCO2Monthly
        ChtEnergyAnnual
        ChtEnergyAnnualBreakdown
        ChtEnergyAnnualBreakdownHorizontal
        ChtCO2AnnualBreakdown
        ChtCO2Emissions
        ChtFossilFuel
        aggCO2
        aggCapital
        aggCosts
        aggPayback
        monthlyLoad
        monthlyCO2
        cumulativeLoad
        cumulativeCO2
        CapitalCost
        CO2Emission
        EnergyBreakdown
        EnergySummary
        DemandBarSystemEnergy
        Generation
        None
        OperationalCost
        IncomeNPCCostIncludingFeedIns
        calculatedEnergy
        calculatedEmissionEnergySite
        totalEmissionPMT
        ppPMT
    End Enum

    ''' <summary>
    ''' Converts the value of this instance to its equivalent string representation.
    ''' </summary>
    ''' <returns>The string representation of the value of this instance.</returns>
    ''' <remarks>Should be replaced by ToString in .NET 4</remarks>
    Public Function ToString(type As ChtType) As String
        ' The explicit cases cover EnergyMonthly to FeedInTariff, values 0 to 26, and each returns
        ' exactly its member name.
        Select Case type
            Case ChtType.EnergyMonthly
                Return "EnergyMonthly"
            Case ChtType.CO2Monthly
                Return "CO2Monthly"
            Case ChtType.EnergyAnnual
                Return "EnergyAnnual"
            Case ChtType.CO2Annual
                Return "CO2Annual"

            Case ChtType.EnergyAnnualBreakdown
                Return "EnergyAnnualBreakdown"
            Case ChtType.EnergyAnnualBreakdownHorizontal
                Return "EnergyAnnualBreakdownHorizontal"
            Case ChtType.CO2AnnualBreakdown
                Return "CO2AnnualBreakdown"

            Case ChtType.CO2Comp
                Return "CO2Comp"
            Case ChtType.FossilComp
                Return "FossilComp"
            Case ChtType.Capital
                Return "Capital"
            Case ChtType.Costs
                Return "Costs"
            Case ChtType.Overheating
                Return "Overheating"
            Case ChtType.Payback
                Return "Payback"

            Case ChtType.CO2CompBreakdown
                Return "CO2CompBreakdown"
            Case ChtType.FossilBreakdown
                Return "FossilBreakdown"
            Case ChtType.CapitalBreakdown
                Return "CapitalBreakdown"
            Case ChtType.CostsBreakdown
                Return "CostsBreakdown"
            Case ChtType.OverheatingBreakdown
                Return "OverheatingBreakdown"

            Case ChtType.Characteristic
                Return "Characteristic"
            Case ChtType.CharacteristicDemandDriven
                Return "CharacteristicDemandDriven"
            Case ChtType.BuildCosts
                Return "BuildCosts"
            Case ChtType.RunningCosts
                Return "RunningCosts"

            Case ChtType.CO2Emissions
                Return "CO2Emissions"
            Case ChtType.FossilFuel
                Return "FossilFuel"
            Case ChtType.Fuel
                Return "Fuel"
            Case ChtType.FuelBreakdown
                Return "FuelBreakdown"
            ' This case is qualified with the module name, but it refers to the same enum as the
            ' other cases.
            Case chartType.ChtType.FeedInTariff
                Return "FeedInTariff"
            ' The members from CompCO2 on return their own names.
            Case ChtType.CompCO2 To ChtType.ppPMT
                ' GetName returns the declared name, so MER, value 40, gives "MER".
                Return [Enum].GetName(GetType(ChtType), type)
            ' EnergyPie, value 27, sits between the explicit cases and the range and lands here,
            ' as does any integer cast to ChtType outside 0 to 83.
            Case Else
                Return "Unknown"
        End Select
    End Function
End Module
