''' <summary>
''' Fixed values for a reference dwelling: U-values, hot water and cylinder settings, boiler and
''' fuel choices, glazing, exposure and ventilation. Three shared functions derive thermal bridging,
''' the number of extract fans and window area from floor or surface area. The class holds no state;
''' callers read the constants directly.
''' </summary>
Public Class AppendixR

    Public Const WallsUValue As Double = 0.35
    Public Const FloorUValue As Double = 0.25
    Public Const RoofUValue As Double = 0.16
    Public Const DoorsUValue As Double = 2.0
    Public Const WindowsUValue As Double = 2.0

    'Reduction in ventilation due to sheltered sides
    Public Const ShelteredSides As Integer = 2

    Public Const HotWaterSystem As HotWaterSystem = HotWaterSystem.BoilerWithUninsulatedPrimaryPipeworkAndWithCylinderThermostat
    'hot water cylinder insulation
    Public Const CylinderInsulationThicknessMm As Double = 35.0    '(mm)
    Public Const CylinderInsulationType As CylinderInsulationType = CylinderInsulationType.FactoryInsulated
    Public Const WaterStorageType As WaterStorageType = WaterStorageType.CylinderIndirect
    Public Const CylinderVolume As Double = 150 'in litres
    Public Const FuelTypeHotWaterSystem As Common.FuelType = Common.FuelType.GasMains
    'boiler
    Public Const BoilerEfficiency As Double = 78 'boiler efficiency as a percentage (%)

    'heat requirement
    Public Const SecondaryHeatingSystemFraction As Double = 0.1

    'lighting
    Public Const IsGasAvailable As Boolean = True
    Public Const LowEnergyLightingPercentage As Double = 30.0
    Public Const FuelTypeMainSystem As Common.FuelType = Common.FuelType.GasMains
    Public Const FuelTypeSecondarySystem As Common.FuelType = Common.FuelType.Electricity

    'Walls
    Public Const NorthWallExposed As Boolean = True
    Public Const EastWallExposed As Boolean = True
    Public Const SouthWallExposed As Boolean = True
    Public Const WestWallExposed As Boolean = True
    Public Const RoofExposed As Boolean = True
    Public Const FloorExposed As Boolean = True

    Public Const CentralHeatingPumps As Integer = 1
    Public Const BoilersWithFanAssistedFlue As Integer = 1

    Public Const SapGlazingType As SapGlazingType = SapGlazingType.DoubleGlazedLowEHardCoat
    Public Const FrameType As FrameType = FrameType.PVCU
    ''' <summary>
    ''' Glazing ratios are stored as fractions, not percentages: east and west are 0.125 each, and
    ''' north and south have none.
    ''' </summary>
    Public Const NorthGlazingRatioAsPercentageOfTFA As Double = 0.0
    Public Const SouthGlazingRatioAsPercentageOfTFA As Double = 0.0
    Public Const EastGlazingRatioAsPercentageOfTFA As Double = 12.5 / 100.0
    Public Const WestGlazingRatioAsPercentageOfTFA As Double = 12.5 / 100.0
    Public Const Overshading As Overshading = Overshading.AverageOrUnknown

    Public Const Chimneys As Integer = 0
    Public Const Flues As Integer = 0

    '4.3.1c...
    Public Const VentilationSystem As VentilationSystemType = VentilationSystemType.NaturalVentilation
    Public Const AirPermeabilityAt50pa As Double = 10.0

    Public Shared Function ThermalBridgingWK(ByVal totalExposedSurfaceArea As Double) As Double
        ' The result scales linearly with surface area at 0.11 per m², so 300 m² gives 33.
        Return 0.11 * totalExposedSurfaceArea
    End Function

    Public Shared Function ExtractFans(ByVal TFA As Double) As Integer
        ' The bound is inclusive: exactly 80 m² still gets 2 fans, and 80.1 m² gets 3.
        If TFA <= 80.0 Then
            Return 2
        Else
            Return 3
        End If
    End Function

    ''' <summary>
    ''' Window area is the smaller of the exposed facade area and FloorUValue × TFA, which is 0.25 ×
    ''' TFA. Changing FloorUValue therefore also moves this cap. For example, TFA = 100 and a 30 m²
    ''' facade give 25, while a 20 m² facade gives 20.
    ''' </summary>
    Public Shared Function WindowArea(ByVal TFA As Double, ByVal exposedFacadeArea As Double) As Double
        'just one per property
        If exposedFacadeArea < FloorUValue * TFA Then
            Return exposedFacadeArea
        Else
            Return FloorUValue * TFA
        End If
    End Function

End Class
