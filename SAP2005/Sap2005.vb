' Sets up Sap2005 instances. Every new instance is filled with a default dwelling, and
' getDefaultBuilding returns such an instance. GenerateNotionalBuilding reshapes a fresh instance
' into a square two-storey building sized from a total floor area, using the AppendixR values. The
' electrical demand functions reuse Box and the same lighting and appliance calculations that the
' Box property exposes.
Option Explicit On

Imports Common
Imports System
Imports System.Math
Imports System.Linq

Partial Public Class Sap2005

    Public Shared AvgLuxLevel As Double = 100
    Public Shared AvgHoursPerDayLightsOn As Double = 1.32085

    Public Sub New()
        ' Every instance starts from the defaults below, and callers then override individual
        ' values.
        loadDefaultValues(Me)
    End Sub

    ''' <summary>
    ''' Assignment order matters here: the glazing type must be set before the window U-value lookup
    ''' at the end, and the storey height before the air permeability conversion. Only N, E, S and W
    ''' receive glazing-ratio keys.
    ''' </summary>
    Private Shared Sub loadDefaultValues(ByRef sap As Sap2005)
        Dim windowsUValues As New WindowsUValuesTable()
        With sap
            'General info
            .Storeys = 2
            .setExposedFaces(Direction.N, Direction.E, Direction.S, Direction.W, Direction.Roof, Direction.Ground)
            'Glazing
            .SapGlazingType = SapGlazingType.DoubleGlazedAirOrArgonFilled
            .GlazingRatio(Direction.N) = 0.2
            .GlazingRatio(Direction.E) = 0.2
            .GlazingRatio(Direction.S) = 0.2
            .GlazingRatio(Direction.W) = 0.2
            'Mean Internal Temperature
            .MeanInternalTemperature.HeatingType = HeatingType.WithRadiators

            With .EnergyRequirements
                .VentilationSystemType = VentilationSystemType.NaturalVentilation
                .CentralHeatingPumps = 1
                .BoilersWithFanAssistedFlue = 1
            End With

            With .Dimensions
                .Length = 10
                .Width = 5
                .StoreyHeight = 2.5
            End With
            With .Ventilation
                .Chimneys = 0
                .Flues = 0
                .FansOrVents = 4
                .FluelessGasFires = 0
                .VentilationSystem = VentilationSystemType.NaturalVentilation
                .ConstructionType = ConstructionType.Masonry
                .FloorType = FloorType.None
                .PercentageDoorsWindowsDraughtStripped = 50
                .ShelteredSides = 2
                ' Uses the 2.5 storey height assigned just above, so the Dimensions block must
                ' stay ahead of this one.
                .AirPermeabilityAt50Pa = Utils.convertM3PerHourToAch(10, sap.Dimensions.StoreyHeight)
                .ConstructionType = ConstructionType.Masonry
            End With
            'Hot water
            With .WaterHeating
                .CylinderVolume = 110
                .CylinderInsulationType = CylinderInsulationType.FactoryInsulated
                .CylinderInsulationThickness = 80
                .HotWaterSystem = HotWaterSystem.BoilerWithInsulatedPrimaryPipeworkAndWithCylinderThermostat
                .WaterStorageType = WaterStorageType.CylinderIndirect
            End With
            'Internal Heat Gains
            With .InternalGains
                .AdditionalGains = 20
                .LowEnergyLightingPercentage = 0%
            End With
            'Solar Gains
            With .SolarGains
                .AccessFactor = 0.77
                .FrameType = FrameType.PVCU
            End With
            'Heat Losses
            With .HeatLosses
                .ExposedAreas.Doors = 4
                .PartLCompiant = False
                .UValues.Walls1 = 0.35
                .UValues.GroundFloor = 0.25
                .UValues.Roof1 = 0.25
                .UValues.Doors = 2.2
                .UValues.Windows1 = 2.2
                ' Overwrites the 2.2 above with the table value for the glazing type set earlier;
                ' changing SapGlazingType later does not refresh it.
                .UValues.Windows1 = windowsUValues.lookup(sap.SapGlazingType, 0)
            End With
        End With
    End Sub

    Public Shared Function getDefaultBuilding() As Sap2005
        Dim sapBuilding As New Sap2005()
        ' The constructor has already applied the defaults, so this call assigns the same values a
        ' second time.
        loadDefaultValues(sapBuilding)
        Return sapBuilding
    End Function

    ''' <summary>
    ''' Adds box 87 to the AppendixL lighting figure, computed with the same arguments as box 93a,
    ''' so the result equals Box("87") + Box("93a").
    ''' </summary>
    Public Function ElectricalDemandForLightingPumpsFans() As Double
        Dim lighting As Double
        Dim pumpsAndFans As Double = Box("87")
        lighting = AppendixL.EL(Dimensions.TotalFloorArea, InternalGains.LowEnergyLightingPercentage, SapGlazingType, SolarGains.TotalWindowArea)
        Return pumpsAndFans + lighting
    End Function

    ''' <summary>
    ''' Adds the same appliance figure as the CSHAppliances box; Box("ElectricalDemand") chooses
    ''' between this function and the one above.
    ''' </summary>
    Public Function TotalElectricalDemand() As Double
        Dim appliances As Double
        Dim lightingPumpsFans As Double = ElectricalDemandForLightingPumpsFans()
        appliances = CodeForSustainableHomes.EnergyUseForAppliances(Dimensions.TotalFloorArea)
        Return lightingPumpsFans + appliances
    End Function

    ''' <summary>
    ''' Builds on a constructor-initialised instance, so anything not overridden here keeps its
    ''' default value.
    ''' </summary>
    Public Shared Function GenerateNotionalBuilding(ByVal TFA As Double) As Sap2005
        Dim sap As New Sap2005()
        With sap
            .SapGlazingType = SapGlazingType.DoubleGlazedLowEHardCoat
            .setExposedFaces(Direction.N, Direction.E, Direction.S, Direction.W, Direction.Roof, Direction.Ground)
            'config building dimensions
            With .Dimensions
                ' This is set on Dimensions directly, which leaves the class and Ventilation
                ' storey counts at the 2 from the defaults; they agree only because the values
                ' match.
                .Storeys = 2
                ' Square plan with each side sqrt(TFA / 2), e.g. TFA 100 gives about 7.07.
                .Width = Math.Sqrt(TFA / .Storeys)
                .Length = .Width
            End With
            'config windows
            Dim areaWalls As Double = .Dimensions.Length * 4 * .Dimensions.StoreyHeight * .Dimensions.Storeys
            Dim windowArea As Double = AppendixR.WindowArea(TFA, areaWalls)

            .GlazingRatio(Direction.N) = 0
            .GlazingRatio(Direction.S) = 0
            ' All window area goes to the E and W faces, half each, as a ratio of one face of
            ' Width × Storeys × StoreyHeight (about 35.4 for TFA 100); a half larger than that
            ' face makes the GlazingRatio setter throw.
            .GlazingRatio(Direction.E) = windowArea / 2 / (.Dimensions.Width * .Dimensions.Storeys * .Dimensions.StoreyHeight)
            .GlazingRatio(Direction.W) = .GlazingRatio(Direction.E)
            'heat losses (U values, given in table 4.1B)
            With .HeatLosses
                .UValues.Walls1 = AppendixR.WallsUValue
                .UValues.GroundFloor = AppendixR.FloorUValue
                .UValues.Roof1 = AppendixR.RoofUValue
                .UValues.Doors = AppendixR.DoorsUValue
                .UValues.Windows1 = AppendixR.WindowsUValue
            End With
            'Water heating
            With .WaterHeating
                .CylinderInsulationThickness = AppendixR.CylinderInsulationThicknessMm
                .CylinderInsulationType = CylinderInsulationType.FactoryInsulated
                .CylinderVolume = AppendixR.CylinderVolume
                .HotWaterSystem = HotWaterSystem.BoilerWithUninsulatedPrimaryPipeworkAndWithCylinderThermostat
                .WaterStorageType = WaterStorageType.CylinderIndirect
            End With
            'Lighting
            'table 4.8 / 4.3.2
            sap.InternalGains.LowEnergyLightingPercentage = AppendixR.LowEnergyLightingPercentage
            'Energy requirements
            With sap.EnergyRequirements
                .VentilationSystemType = VentilationSystemType.NaturalVentilation
                .CentralHeatingPumps = AppendixR.CentralHeatingPumps
                .BoilersWithFanAssistedFlue = AppendixR.BoilersWithFanAssistedFlue
            End With
            'Infiltration (i.e. Ventilation rate)

            With .Ventilation
                .Chimneys = 0
                .Flues = 0
                .FansOrVents = AppendixR.ExtractFans(TFA)
                .VentilationSystem = VentilationSystemType.NaturalVentilation
                .ShelteredSides = AppendixR.ShelteredSides
                .AirPermeabilityAt50Pa = Utils.convertM3PerHourToAch(10, sap.Dimensions.StoreyHeight)
            End With
            'table 6b   Solar Gains
            .SolarGains.AccessFactor = New Table6b().lookup(2, 0)
            .SolarGains.FrameType = FrameType.PVCU
            'Heating systems
            With .HeatingSystems
                ' These heating-system values feed boxes 82 to 85a and the fuel lookups in boxes
                ' 101 to 103.
                .FractionFromSecondaryHeating = 0.1
                .EfficiencyMainSystemPct = 78
                .EfficiencySecondarySystemPct = 100
                .FuelTypeMainSystem = FuelType.MainsGas
                .FuelTypeSecondarySystem = FuelType.Electricity
                .FuelTypeHotWaterSystem = FuelType.MainsGas
            End With
        End With
        Return sap
    End Function

End Class
