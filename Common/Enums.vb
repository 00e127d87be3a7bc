''' <summary>
''' Unknown is the first member and so the value 0, which is what an unset ColourItem holds.
''' </summary>
Public Enum ColourItem
    Unknown

    Heating 
    Cooling 
    Internal 
    Ventilation 
    Infiltration 
    Solar 
    Conduction 
    HotWater 
    ElecAppl
    ElecApplDummy 
    GridExport
    GenBonus
    Grid
    CO2
    Fuel

    Energy
    Service
    Purchase
    Installation
    Overheating

    MaxElectrical
    MaxThermal

    EnergyDemand
    EnergySupply

    ChtCO2Emissions
    ChtFossilFuel
    ChtBuildCosts
    ChtRunningCosts

    EnergyImbalance

    StandardBackground
    Baseline
    DemandBackZone
    SupplyBackZone
End Enum

''' <summary>
''' Members count up from 0 in order, so inserting one renumbers every later fuel for anything that
''' stores or indexes by the number.
''' </summary>
Public Enum FuelType
    MainsGas = 0
    HeatingOil
    HouseCoal
    WoodLogs
    WoodPellets
    WoodChips
    Electricity
    Unfuelled
    Demand
    ElecExport 'energy export
    Unknown
    NaturalGas = MainsGas
    GasMains = MainsGas
    Electricity_Off_Peak = Electricity
End Enum
Public Enum EnergyGroup
    Demand = 0
    Thermal
    DemandDriven
    HotWaterBreakdown
    ElecApplBreakdown
    LatentThermal
    Other  ' i.e. general
    ' Appended, since groups are stored by name: the legacy .cmp groups (ExcelImporter) and Total
    Unfuelled
    Fuelled
    Renewable
    Heating
    HotWater
    Humidification
    Electricity
    Demands
    External
    InternalLoads
    Generation
    EnergyDemand
End Enum
Public Enum EnergyType
    Heating 
    HotWater 
    ElecAppl 
    Cooling 
    Internal 
    Ventilation 
    Infiltration 
    Solar 
    Conduction
    SolarIntensity
    WindIntensity
    ThermalBridging
    Lighting
    PumpsAndFans
    Cooking
    Humidification
    Dehumidification
    General
    ' Appended, since types are stored by name: the legacy .cmp types (ExcelImporter)
    Demand
    DHW
    Electricity
    Gas
    Oil
    LPG
    ElecExport
    Wood
    WindPower
    Chilling
    HumidificationHeat
    DehumidificationCool
    HeatDemand
    CoolingDemand
    InternalGains
    SolarGains
    VentilationLoss
    FabricHeatLoss
    FabricCoolLoss
    FabricLoss
    MechVentLoss
    SolarGain
    InternalGain
    Auxiliary
    Renewables
    HeatingLoad
    CoolingLoad
    ElecExp
    FinalProfile
    etHotWater
    etElectrical
    kBoiler_Gas_Coal_kWh_c
    kBoiler_Oil_kWh_c
    kHeatPump_kWh_c
    kElectric_kWh_c
    Electrical
    Fuel
End Enum

''' <summary>
''' Jan is 0, so a month value can index the twelve-element arrays from monthlyProRata directly.
''' </summary>
Public Enum MonthNamesShort
    Jan = 0
    Feb
    Mar
    Apr
    May
    Jun
    Jul
    Aug
    Sep
    Oct
    Nov
    Dec
End Enum

''' <summary>
''' Constants for FacadeUser.compareEPCs.
''' These indicate the level of similarity between two EPC files; levels are cumulative.
''' </summary>
Public Enum FileComparison
    ''' <summary>
    ''' Each level is a distinct power of two, so levels can be combined with Or and tested with
    ''' And.
    ''' </summary>
    IDENTICAL = 1                       'the two files are exactly the same
    ROUNDING_DIFFERENCES = 2    'only the most minor differences
    DISCREPANCIES = 4                'Significant differences found in some areas
    XMLSTRUCTURE = 8        'Changes to the XML structure itself (e.g. added/missing elements)
End Enum
