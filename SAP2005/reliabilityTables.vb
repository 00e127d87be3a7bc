''' <summary>
''' Declares the enumerations that select rows and branches in the calculations. Construction and
''' floor types drive Ventilation's structural and floor infiltration, while water storage, cylinder
''' insulation and hot-water system types drive WaterHeating's lookups and losses. Several enums
''' start with None = 0, so an unassigned field of that type reads as None. Where the first member
''' is a real option, such as FactoryInsulated or ElectricImmersionHeater, an unassigned field
''' silently takes that option.
''' </summary>
Public Enum ConstructionType
    None = 0
    SteelOrTimberFrame = 1
    Masonry = 2
End Enum

Public Enum FloorType
    None = 0
    ''' <summary>
    ''' Unsealed is 1 and Sealed is 2. Ventilation gives them 0.2 and 0.1, and None falls to 0.
    ''' </summary>
    SuspendedWoodenFloorUnsealed
    SuspendedWoodenFloorSealed
End Enum

Public Enum FrameType
    None = 0
    Wood
    Metal
    MetalWithThermalBreak
    PVCU
End Enum

Public Enum WaterStorageType
    CylinderElectricImmersion
    CylinderIndirect
    StorageCombiBoilerPrimaryStore
    StorageCombiBoilerSecondaryStore
    HotWaterOnlyThermalStore
    IntegratedThermalStoreAndGasFiredCPSU
    ElectricCPSU
End Enum

Public Enum Equipment
    CentralHeatingPump
    OilBoilerPump
    GasBoilerFlueFan
    WarmAirHeatingSystemFan
    KeepHotFacilityControlledByTimeClock
    KeepHotFacilityNotControlledByTimeClock
    MechanicalExtractVentilation
    BalancedWholeHouseMechanicalVentilationFans
    PositiveInputVentilationFromLoft
    PositiveInputVentilationFromOutside
    SolarWaterHeatingPumpElectricallyPowered
    SolarWaterHeatingPumpPVPowered
End Enum

Public Enum CylinderInsulationType
    FactoryInsulated
    LooseJacket
    FoamTape 'factory-applied foam, as the notional building (CmBuilding.ApplyNotionalSettings) has it
    ''' <summary>
    ''' Members after None continue counting from 99, so factoryInsulation is 100, JacketLess80mm
    ''' 101 and NotApplicable 102. FactoryInsulated, at 0, is what an unset field holds.
    ''' </summary>
    None = 99
    factoryInsulation
    JacketLess80mm
    NotApplicable
End Enum

Public Enum UKRegion
    Thames
    SouthEast
End Enum

Public Enum HeatingType
    WithRadiators
    UnderfloorHeatingPipesInInsulatedTimberFloor
    UnderfloorHeatingPipesInScreedAboveInsulation
    UnderfloorHeatingPipesInConcreteSlab
    Electric
End Enum

Public Enum Overshading
    Heavy
    MoreThanAverage
    AverageOrUnknown
    VeryLittle
End Enum

Public Enum PredefinedBuilding
    Defaults
    BuildingRegs2010Detached
    BuildingRegs2010SemiDetached
    SixtiesBungalow
    EcoHome
    Test1
End Enum

#Region "Water Heating Enums"

Public Enum SolarWaterHeatingPumpType
    None = 0
    ElectricallyPowered
    PvPowered
End Enum

Public Enum HotWaterSystem
   ElectricImmersionHeater
   BoilerWithUninsulatedPrimaryPipeworkAndNoCylinderThermostat
   BoilerWithInsulatedPrimaryPipeworkAndNoCylinderThermostat
   BoilerWithUninsulatedPrimaryPipeworkAndWithCylinderThermostat
   BoilerWithInsulatedPrimaryPipeworkAndWithCylinderThermostat
   ''' <summary>
   ''' The only member for which WaterHeating.CombiLoss is nonzero.
   ''' </summary>
   CombiBoiler
   CPSU
   BoilerAndThermalStoreWithinSingleCasing
   SeparateBoilerAndThermalStoreConnectedByNoMoreThan150cmInsulatedPipework
   SeparateBoilerAndThermalStoreConnectedByUninsulatedPrimaryPipework
   SeparateBoilerAndThermalStoreConnectedByMoreThan150cmInsulatedPipework
   CommunityHeating
   GasBoilerRegularWithFossilOrGridElecticity 'the notional building's (CmBuilding.ApplyNotionalSettings)
   CentralHeatingCylinder
   InstantaneousElectricShower
End Enum

Public Enum CombiBoilerKeepHotFacilityType
   None
   ControlledByTimeClock
   NotControlledByTimeClock
End Enum

#End Region
