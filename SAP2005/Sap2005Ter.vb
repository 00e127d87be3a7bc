' Fixes a reference dwelling's hot water and ventilation settings at construction and delegates
' each demand and emissions figure to inherited calculators and tables. The constructor fills
' WaterHeating and EnergyRequirements before any method can run, so HotWaterDemand and
' PumpsAndFansDemandKwh always see these settings. Emissions factors come from _table12 keyed by
' the fuel's integer value. FuelFactor and HeatingDemandKwh both build on those factors, with
' HeatingDemandKwh solving one balance equation for heating demand.
Imports Common

Public Class Sap2005Ter
    Inherits Sap2005

#Region "Constructor and Initialisation"

    Public Sub New()
        Initialise()
    End Sub

    Private Sub Initialise()
        With WaterHeating
            .CylinderVolume = AppendixR.CylinderVolume
            .CylinderInsulationThickness = AppendixR.CylinderInsulationThicknessMm
            .CylinderInsulationType = CylinderInsulationType.FactoryInsulated
            .HotWaterSystem = _
                    HotWaterSystem.BoilerWithUninsulatedPrimaryPipeworkAndWithCylinderThermostat
            .WaterStorageType = WaterStorageType.CylinderIndirect
            .IsSeparateTimeControlOfDomesticHotWater = True
        End With
        With EnergyRequirements
            .BoilersWithFanAssistedFlue = AppendixR.BoilersWithFanAssistedFlue
            .CentralHeatingPumps = AppendixR.CentralHeatingPumps
            .VentilationSystemType = VentilationSystemType.NaturalVentilation
        End With
    End Sub

#End Region

    Public Function HotWaterDemand(ByVal TFA As Double) As Double
        ' Debug.Assert runs only in debug builds, so a release build passes a zero or negative TFA
        ' straight on.
        Debug.Assert(TFA > 0)

        Return WaterHeating.OutputFromWaterHeater(TFA)
    End Function

    Public Function PumpsAndFansDemandKwh(ByVal volume As Double) As Double
        Return EnergyRequirements.ElectricityForPumpsAndFans(volume)
    End Function

    Public Function LightingDemandKwh(ByVal TFA As Double, ByVal WindowArea As Double) As Double
        ' The low-energy lighting share and the glazing type are fixed here, so lighting demand
        ' does not follow the assessed dwelling's glazing.
        Return AppendixL.EL(TFA, AppendixR.LowEnergyLightingPercentage, SapGlazingType.DoubleGlazedLowEHardCoat, WindowArea)
    End Function

    Public Function GasEmissionsFactor() As Double
        Return EmissionsFactor(FuelType.MainsGas)

    End Function

    Public Function ElectricityEmissionsFactor() As Double
        Return EmissionsFactor(FuelType.Electricity)
    End Function

    Public Function EmissionsFactor(ByVal fuel As FuelType) As Double
        ' The fuel's enum value is the table key, so a fuel whose value lies outside the table's
        ' key range throws.
        Return _table12.lookup(CInt(fuel))

    End Function

    ''' <summary>
    ''' This uses the same emissions factor for Electricity as the proposed building 
    ''' Taken from SAP2009 DER calculation spreadsheet
    ''' </summary>
    Public Function EmissionsFactorForUseInNotionalBuilding(ByVal fuel As FuelType) As Double
        ' Takes the larger of the two factors, so no fuel gets a factor below mains gas.
        Return Math.Max(EmissionsFactor(fuel), EmissionsFactor(FuelType.MainsGas))
    End Function


    Public Function FuelFactor(ByVal He As Double) As Double
        ' Floored at 1, so an He below the gas factor still gives 1, while an He four times the
        ' gas factor gives 2.
        Return Math.Max(Math.Sqrt(He / GasEmissionsFactor), 1)
    End Function

    Public Function HeatingDemandKwh(ByVal TE As Double, _
      ByVal FF As Double, ByVal Ld As Double, ByVal Ee As Double, _
      ByVal Wd As Double, ByVal We As Double, ByVal Pd As Double, _
      ByVal He As Double, ByVal Rf As Double) As Double

        ' The 0.1 and 0.9 shares split the denominator between Ee and He divided by 0.78.
        Dim WATER_HEATING_MONTHS_IN_SUMMER As Double = 0.1
        Dim OUTPUT_FROM_WATER_HEATER_TO_HOT_WATER_DEMAND_RATIO As Double = 0.78

        Dim WATER_HEATING_MONTHS_IN_WINTER As _
          Double = 1 - WATER_HEATING_MONTHS_IN_SUMMER

        ' A zero Rf or FF divides by zero here and yields an infinite or NaN Double rather than an
        ' exception.
        Return (TE / (Rf * FF) - Ld * Ee / FF - _
          Wd * We / OUTPUT_FROM_WATER_HEATER_TO_HOT_WATER_DEMAND_RATIO _
          - Pd * Ee) _
          / (WATER_HEATING_MONTHS_IN_WINTER * He _
          / OUTPUT_FROM_WATER_HEATER_TO_HOT_WATER_DEMAND_RATIO _
          + WATER_HEATING_MONTHS_IN_SUMMER * Ee)
    End Function

End Class
