' Holds a dwelling's inputs and the calculator objects that work on them, and exposes both through
' properties and a Box lookup that turns a worksheet box number into its value. The glazing-ratio
' and exposed-element dictionaries and the dimensions object are passed by reference into
' ExposedAreas, and HeatLosses and SolarGains share that same ExposedAreas. Edits made through
' this class are therefore seen by those calculators without any copying. Box works out derived
' boxes by calling itself, so each result reflects the inputs at the moment of the call and
' nothing is cached.
Option Explicit On

Imports Common
Imports System.Collections.Generic
Imports System
Imports System.Math

Partial Public Class Sap2005

    Private NESW() As Direction = {Direction.N, Direction.E, Direction.S, Direction.W}
    Private storeys_ As Integer
    Private glazingRatio_ As New Dictionary(Of Direction, Double)
    Private glazingType_ As SapGlazingType
    Private exposedElements_ As New Dictionary(Of Direction, Boolean)
    Private dimensions_ As New BuildingDimensions
    ''' <summary>
    ''' Field initializers run in declaration order, so the dimensions, glazing and exposure fields
    ''' must stay declared above this line or ExposedAreas would receive Nothing; likewise
    ''' ExposedAreas must come before HeatLosses and SolarGains.
    ''' </summary>
    Private exposedAreas_ As New ExposedAreas(dimensions_, glazingRatio_, exposedElements_)
    Private ventilation_ As New Ventilation()
    Private heatLosses_ As New HeatLosses(exposedAreas_)
    Private waterHeating_ As New WaterHeating()
    Private internalGains_ As New InternalGains()
    Private solarGains_ As New SolarGains(exposedAreas_)
    Private meanInternalTemperature_ As New MeanInternalTemperature()
    Private degreeDays_ As New DegreeDays()
    Private energyRequirements_ As New EnergyRequirements()
    Private appendixL_ As New AppendixL()
    Private includeApplianceLoads_ As Boolean = True
    Private _heatingSystems As New HeatingSystems()
    Protected _table12 As New Table12()
    ''' <summary>
    ''' -1 marks that no volume has been set, so TotalVolume derives one from the dimensions
    ''' instead.
    ''' </summary>
    Private _totalVolume As Double = -1

    ''' <summary>
    ''' Returns the stored volume once one is assigned, otherwise ground floor area × storey height
    ''' × storeys, e.g. 50 × 2.5 × 2 = 250; assigning -1 goes back to the derived value, and boxes
    ''' 6, 10, 18–25 and the 87 group all read it.
    ''' </summary>
    Public Property TotalVolume As Double
        Get
            If _totalVolume = -1 Then
                Return Dimensions.GroundFloorArea * Dimensions.StoreyHeight * Storeys
            End If
            Return _totalVolume
        End Get
        Set(ByVal value As Double)
            _totalVolume = value
        End Set
    End Property

    Public Property Storeys As Integer
        Get
            Return storeys_
        End Get
        Set(ByVal value As Integer)
            ' Storeys is held in three places and only this setter keeps the class, Dimensions and
            ' Ventilation in step; assigning Dimensions.Storeys directly leaves the other two
            ' unchanged.
            Me.storeys_ = value
            Dimensions.Storeys = value
            Ventilation.Storeys = value
        End Set
    End Property

    ''' <summary>
    ''' Indexes the shared ratio dictionary by direction; reading a direction that was never
    ''' assigned raises the dictionary's KeyNotFoundException.
    ''' </summary>
    Default Public Property GlazingRatio(ByVal dir As Direction) As Double
        Get
            Return Me.glazingRatio_(dir)
        End Get
        Set(ByVal value As Double)
            ' 0 and 1 are both accepted; anything outside raises before the shared dictionary is
            ' touched, so ExposedAreas never sees an out-of-range ratio.
            If value > 1 Or value < 0 Then Throw New System.Exception("Glazing ratio must be between 0 and 1")
            Me.glazingRatio_(dir) = value
        End Set
    End Property

    Public Property SapGlazingType As SapGlazingType
        Get
            Return glazingType_
        End Get
        Set(ByVal value As SapGlazingType)
            glazingType_ = value
        End Set
    End Property

    Public ReadOnly Property AppendixL() As AppendixL
        Get
            Return appendixL_
        End Get
    End Property

    Public ReadOnly Property EnergyRequirements() As EnergyRequirements
        Get
            Return energyRequirements_
        End Get
    End Property

    Public ReadOnly Property MeanInternalTemperature() As MeanInternalTemperature
        Get
            Return meanInternalTemperature_
        End Get
    End Property

    Public ReadOnly Property SolarGains() As SolarGains
        Get
            Return solarGains_
        End Get
    End Property

    Public ReadOnly Property InternalGains() As InternalGains
        Get
            Return internalGains_
        End Get
    End Property

    Public ReadOnly Property WaterHeating() As WaterHeating
        Get
            Return waterHeating_
        End Get
    End Property

    Public ReadOnly Property HeatLosses() As HeatLosses
        Get
            Return heatLosses_
        End Get
    End Property

    Public ReadOnly Property Ventilation() As Ventilation
        Get
            Return ventilation_
        End Get
    End Property

    Public ReadOnly Property Dimensions() As BuildingDimensions
        Get
            Return dimensions_
        End Get
    End Property

    Public ReadOnly Property DegreeDays As DegreeDays
        Get
            Return degreeDays_
        End Get
    End Property

    Public ReadOnly Property ExposedElements() As Dictionary(Of Direction, Boolean)
        Get
            Return exposedElements_
        End Get
    End Property

    Public Property IncludeApplianceLoads() As Boolean
        Get
            Return includeApplianceLoads_
        End Get
        Set(ByVal value As Boolean)
            includeApplianceLoads_ = value
        End Set
    End Property

    Public ReadOnly Property ExposedAreas() As ExposedAreas
        Get
            Return exposedAreas_
        End Get
    End Property

    Public ReadOnly Property HeatingSystems As HeatingSystems
        Get
            Return _heatingSystems
        End Get
    End Property

    ''' <summary>
    ''' Rewrites the shared exposure dictionary so that every Direction value gets a key, True for
    ''' listed faces and False for the rest; duplicates in the list are harmless and an empty call
    ''' marks every face unexposed.
    ''' </summary>
    Public Sub setExposedFaces(ByVal ParamArray exposedFaces As Direction())
        ExposedElements.Clear()
        Dim faces As New ArrayList(exposedFaces)
        For Each d As Direction In [Enum].GetValues(GetType(Direction))
            If (faces.Contains(d)) Then
                ExposedElements(d) = True
            Else
                ExposedElements(d) = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns one worksheet box by number, and an unlisted number throws. Derived boxes call Box
    ''' for their inputs, so asking for 113 re-evaluates the whole chain back to the dimensions each
    ''' time. Divisions use Double arithmetic, so a zero floor area, loss total or efficiency gives
    ''' Infinity or NaN rather than an exception.
    ''' </summary>
    Public ReadOnly Property Box(ByVal boxNumber As String) As Double
        Get
            Dim total As Double = 0
            Select Case boxNumber

                Case "1"
                    total = Dimensions.GroundFloorArea * Dimensions.StoreyHeight
                Case "2"
                    total = Dimensions.FirstFloorArea * Dimensions.StoreyHeight

                Case "3"
                    total = Dimensions.SecondFloorArea * Dimensions.StoreyHeight

                Case "4"
                    total = Dimensions.ThirdFloorArea * Dimensions.StoreyHeight

                Case "5"
                    total = Dimensions.TotalFloorArea

                Case "6"
                    total = TotalVolume

                Case "7"
                    ' Boxes 7 to 9a weight each count by a fixed figure: 40 per chimney or
                    ' flueless gas fire, 20 per flue and 10 per fan or vent, so the default four
                    ' fans give 40.
                    total = Ventilation.Chimneys * 40

                Case "8"
                    total = Ventilation.Flues * 20

                Case "9"
                    total = Ventilation.FansOrVents * 10

                Case "9a"
                    total = Ventilation.FluelessGasFires * 40

                Case "10"
                    total = Ventilation.InfiltrationDueToChimneysFluesFans(TotalVolume)

                Case "11"
                    total = Storeys

                Case "12"
                    total = Ventilation.AdditionalInfiltration

                Case "13"
                    total = Ventilation.StructuralInfiltration

                Case "14"
                    total = Ventilation.SuspendedFloorInfiltration

                Case "15"
                    total = Ventilation.NoDraughtLobbyInfiltration

                Case "16"
                    total = Ventilation.PercentageDoorsWindowsDraughtStripped

                Case "17"
                    total = Ventilation.WindowInfiltration

                Case "18"
                    total = Ventilation.InfiltrationRate(TotalVolume)

                Case "19"
                    total = Ventilation.AirPermeability(TotalVolume)

                Case "20"
                    total = Ventilation.ShelteredSides

                Case "21"
                    total = Ventilation.ShelterFactor

                Case "22"
                    total = Ventilation.AdjustedInfiltrationRate(TotalVolume)

                Case "23"
                    total = Ventilation.AirChangeRateWithHRVS(TotalVolume)

                Case "23a"
                    total = Ventilation.AirChangesMechVentNoHeatRecovery(TotalVolume)

                Case "23b"
                    total = Ventilation.AirChangesWholeHouseExtract(TotalVolume)

                Case "24"
                    total = Ventilation.AirChangesNaturalVentilation(TotalVolume)

                Case "25"
                    total = Ventilation.EffectiveAirChangeRate(TotalVolume)


                Case "26"
                    total = HeatLosses.ThroughDoors()

                Case "27"
                    total = HeatLosses.ThroughWindows1()

                Case "27b"
                    total = HeatLosses.ThroughRoofLights()

                Case "28"
                    total = HeatLosses.ThroughGroundFloor()

                Case "29"
                    total = HeatLosses.ThroughWalls1()

                Case "30"
                    total = HeatLosses.ThroughRoof1()

                Case "32"
                    total = HeatLosses.TotalExposedArea()

                Case "33"
                    total = HeatLosses.FabricHeatLoss()
                Case "34"
                    total = HeatLosses.ThermalBridges()
                Case "35"
                    ' Boxes 35 to 38 combine fabric and ventilation losses: 35 adds fabric loss
                    ' and thermal bridges, 36 adds the ventilation part, 37 is their sum and 38
                    ' divides that sum by total floor area.
                    total = Box("33") + Box("34")
                Case "36"
                    ' 0.33F is a Single literal widened to Double; the product is effective air
                    ' changes × 0.33 × volume, e.g. 0.8 × 0.33 × 250 = 66.
                    total = Box("25") * 0.33F * Box("6")
                Case "37"
                    total = Box("35") + Box("36")
                Case "38"
                    total = Box("37") / Box("5")
                Case "39"
                    total = WaterHeating.WaterEnergyDemand(Dimensions.TotalFloorArea)
                Case "40"
                    total = WaterHeating.DistributionLoss(Dimensions.TotalFloorArea)
                Case "43"
                    total = WaterHeating.CylinderVolume
                Case "44"
                    total = WaterHeating.HotWaterStorageLossFactor
                Case "44a"
                    total = WaterHeating.VolumeFactor
                Case "44b"
                    total = WaterHeating.TemperatureFactor
                Case "45"
                    total = WaterHeating.EnergyLostFromWaterStorage
                Case "46"
                    ' Boxes 46 and 47 pass box 45 straight through, so the 47 used in box 52 is
                    ' the storage loss.
                    total = Box("45")
                Case "47"
                    total = Box("46")
                Case "48"
                    total = WaterHeating.PrimaryCircuitLosses
                Case "49"
                    total = WaterHeating.CombiLoss
                Case "50"
                    total = 0 'For twin coil - not applicable!
                Case "51"
                    total = WaterHeating.OutputFromWaterHeater(Dimensions.TotalFloorArea)
                Case "52"
                    ' Weights water demand and combi loss at 0.25 and the distribution, storage
                    ' and primary losses at 0.8, e.g. 39 = 2000, 49 = 0, 40 = 300, 47 = 400 and 48
                    ' = 600 give 500 + 1040 = 1540.
                    total = 0.25 * (Box("39") + Box("49")) + 0.8 * (Box("40") + Box("47") + Box("48"))
                Case "53"
                    total = InternalGains.LightsAppliancesCookingAndMetabolic(Dimensions.TotalFloorArea)
                Case "53a"
                    total = InternalGains.ReductionOfInternalGainsDueToLowEnergyLighting(Dimensions.TotalFloorArea, SapGlazingType, SolarGains.TotalWindowArea)
                Case "53b"
                    total = InternalGains.AdditionalGains
                Case "54"
                    ' Box 52 divided by 8.76, e.g. 1540 / 8.76 ≈ 175.8, rounded to Single
                    ' precision by CSng and then widened back to Double.
                    total = CSng(Box("52") / 8.76)
                Case "55"
                    ' The gains are added and the low-energy lighting reduction from box 53a is
                    ' subtracted.
                    total = CSng(Box("53") + Box("53b") + Box("54") - Box("53a"))
                Case "56"
                    ' Boxes 56 to 64 give the solar gains for each orientation in the order N, NE,
                    ' E, SE, S, SW, W, NW and roof, all for the current glazing type.
                    total = SolarGains.Gains(Direction.N, SapGlazingType)
                Case "57"
                    total = SolarGains.Gains(Direction.NE, SapGlazingType)
                Case "58"
                    total = SolarGains.Gains(Direction.E, SapGlazingType)
                Case "59"
                    total = SolarGains.Gains(Direction.SE, SapGlazingType)
                Case "60"
                    total = SolarGains.Gains(Direction.S, SapGlazingType)
                Case "61"
                    total = SolarGains.Gains(Direction.SW, SapGlazingType)
                Case "62"
                    total = SolarGains.Gains(Direction.W, SapGlazingType)
                Case "63"
                    total = SolarGains.Gains(Direction.NW, SapGlazingType)
                Case "64"
                    total = SolarGains.Gains(Direction.Roof, SapGlazingType)
                Case "65"
                    total = SolarGains.TotalGains(SapGlazingType)
                Case "66"
                    total = Box("55") + Box("65")
                Case "67"
                    ' Ratio of total gains to box 37; it feeds the utilisation factor in 68, and
                    ' box 69 is the gains scaled by that factor.
                    total = Box("66") / Box("37")
                Case "68"
                    total = SolarGains.UtilisationFactor(Box("67"))
                Case "69"
                    total = Box("66") * Box("68")
                Case "70"
                    total = MeanInternalTemperature.MeanInternalTemperatureOfLivingArea(Box("38"))
                Case "71"
                    total = MeanInternalTemperature.TemperatureAdjustment
                Case "72"
                    ' With box 69 / box 37 = 6 and a responsiveness of 1 this gives (6 − 4) × 0.2
                    ' × 1 = 0.4; a ratio below 4 makes the adjustment negative.
                    total = ((Box("69") / Box("37")) - 4) * 0.2 * MeanInternalTemperature.Responsiveness
                Case "73"
                    total = Box("70") + Box("71") + Box("72")

                Case "74"
                    total = MeanInternalTemperature.TemperatureDifferenceBetweenZones(Box("38"))
                Case "75"
                    total = Dimensions.LivingRoomArea / Dimensions.TotalFloorArea
                Case "76"
                    total = 1 - Box("75")
                Case "77"
                    ' Weights the zone temperature difference by the share of floor outside the
                    ' living room: box 75 is living area over total floor area and 76 is its
                    ' complement, so 73 = 19, 74 = 2 and 76 = 0.7 give 19 − 1.4 = 17.6.
                    total = Box("73") - (Box("74") * Box("76"))
                Case "78"
                    total = Box("69") / Box("37")
                Case "79"
                    ' Subtracts the same gains-over-losses ratio used in box 72, giving the base
                    ' temperature that box 80 passes to DegreeDays.
                    total = Box("77") - Box("78")
                Case "80"
                    total = DegreeDays.ForBaseTemperature(Box("79"))
                Case "81"
                    ' e.g. 2000 degree days and box 37 = 200 give 0.024 × 2000 × 200 = 9600, held
                    ' at Single precision.
                    total = CSng(0.024 * Box("80") * Box("37"))
                Case "82"
                    total = HeatingSystems.FractionFromSecondaryHeating
                Case "83"
                    total = HeatingSystems.EfficiencyMainSystemPct
                Case "84"
                    total = HeatingSystems.EfficiencySecondarySystemPct
                Case "85"
                    ' Splits box 81 between systems: the main share (1 − 82) is divided by the
                    ' main efficiency percentage, so 82 = 0.1, 81 = 9600 and 83 = 78 give 0.9 ×
                    ' 9600 × 100 / 78 ≈ 11077; box 85a does the same for the secondary share,
                    ' giving 960 at 100 percent.
                    total = (1 - Box("82")) * Box("81") * 100 / Box("83")
                Case "85a"
                    total = Box("82") * Box("81") * 100 / Box("84")
                Case "86"
                    ' Box 86 is fixed at 78 and serves as the percentage divisor for the water
                    ' heater output in box 86a.
                    total = 78
                Case "86a"
                    total = Box("51") * 100 / Box("86")
                Case "87a"
                    total = EnergyRequirements.EnergyForCentralHeatingPumps
                Case "87b"
                    total = EnergyRequirements.EnergyForBoilersWithFanAssistedFlue
                Case "87c"
                    total = EnergyRequirements.EnergyForWarmAirHeatingSystemFans(TotalVolume)
                Case "87d"
                    total = EnergyRequirements.EnergyForMechanicalVentilation(TotalVolume)
                Case "87e"
                    total = EnergyRequirements.EnergyForMaintainingKeepHotFacilityForGasCombiBoiler
                Case "87f"
                    total = EnergyRequirements.EnergyForPumpForSolarWaterHeating
                Case "87"
                    ' Box 87 is taken straight from EnergyRequirements and is not summed here from
                    ' boxes 87a to 87f.
                    total = EnergyRequirements.ElectricityForPumpsAndFans(TotalVolume)
                Case "93a"
                    total = AppendixL.EL(Dimensions.TotalFloorArea, InternalGains.LowEnergyLightingPercentage, SapGlazingType, SolarGains.TotalWindowArea)
                Case "101"
                    ' Boxes 101 to 113 return directly instead of going through total. Each of
                    ' 101–103, 108 and 109 multiplies an energy box by column 0 of _table12 for
                    ' the relevant fuel; 107 and 112 are sums, and 113 divides by total floor
                    ' area.
                    Return Box("85") * _table12.lookup(HeatingSystems.FuelTypeMainSystem, 0)
                Case "102"
                    Return Box("85a") * _table12.lookup(HeatingSystems.FuelTypeSecondarySystem, 0)
                Case "103"
                    Return Box("86a") * _table12.lookup(HeatingSystems.FuelTypeHotWaterSystem, 0)
                Case "107"
                    Return Box("101") + Box("102") + Box("103")
                Case "108"
                    Return Box("87") * _table12.lookup(FuelType.Electricity, 0)
                Case "109"
                    Return Box("93a") * _table12.lookup(FuelType.Electricity, 0)
                Case "112"
                    Return Box("107") + Box("108") + Box("109")
                Case "113"
                    Return Box("112") / Box("5")
                Case "CSHAppliances"
                    total = CodeForSustainableHomes.EnergyUseForAppliances(Dimensions.TotalFloorArea)
                Case "ElectricalDemand"
                    ' IncludeApplianceLoads decides whether the appliance energy from
                    ' CodeForSustainableHomes is added to the lighting, pumps and fans demand.
                    If (IncludeApplianceLoads) Then
                        total = TotalElectricalDemand()
                    Else
                        total = ElectricalDemandForLightingPumpsFans()
                    End If
                Case Else
                    Throw New Exception("Invalid box number: " & boxNumber)
            End Select
            Return total
        End Get
    End Property

End Class
