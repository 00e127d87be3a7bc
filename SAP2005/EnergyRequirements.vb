''' <summary>
''' Records the pumps, fans, ventilation system and keep-hot and solar pump options in a dwelling,
''' and prices each one in electricity using Table 4f. ElectricityForPumpsAndFans adds all six parts
''' together. Two of those parts depend on dwelling volume, so the volume is passed on to them. The
''' constructor sets every count to 0 and every option to natural ventilation or None, so the total
''' is 0 until callers set values. Table4f is built once and only read after that.
''' </summary>
Public Class EnergyRequirements

    Private centralHeatingPumps_ As Integer
    Private boilersWithFanAssistedFlue_ As Integer
    Private warmAirHeatingSystemFans_ As Integer
    Private ventilationSystemType_ As VentilationSystemType
    Private combiBoilerKeepHotFacility_ As CombiBoilerKeepHotFacilityType
    Private solarWaterHeatingPumpType_ As SolarWaterHeatingPumpType

    ''' <summary>
    ''' This single table instance feeds every energy property below.
    ''' </summary>
    Private table4f_ As Table4f

    Sub New()
        table4f_ = New Table4f
        Me.CentralHeatingPumps = 0
        Me.BoilersWithFanAssistedFlue = 0
        Me.WarmAirHeatingSystemFans = 0
        Me.VentilationSystemType = VentilationSystemType.NaturalVentilation
        Me.CombiBoilerKeepHotFacility = CombiBoilerKeepHotFacilityType.None
        Me.SolarWaterHeatingPumpType = SolarWaterHeatingPumpType.None
    End Sub

    Public Property CentralHeatingPumps() As Integer
        Get
            Return Me.centralHeatingPumps_
        End Get
        Set(ByVal value As Integer)
            Me.centralHeatingPumps_ = value
        End Set
    End Property

    Public Property BoilersWithFanAssistedFlue() As Integer
        Get
            Return Me.boilersWithFanAssistedFlue_
        End Get
        Set(ByVal value As Integer)
            Me.boilersWithFanAssistedFlue_ = value
        End Set
    End Property

    Public Property WarmAirHeatingSystemFans() As Integer
        Get
            Return Me.warmAirHeatingSystemFans_
        End Get
        Set(ByVal value As Integer)
            Me.warmAirHeatingSystemFans_ = value
        End Set
    End Property

    Public Property VentilationSystemType() As VentilationSystemType
        Get
            Return Me.ventilationSystemType_
        End Get
        Set(ByVal value As VentilationSystemType)
            Me.ventilationSystemType_ = value
        End Set
    End Property

    Public Property CombiBoilerKeepHotFacility() As CombiBoilerKeepHotFacilityType
        Get
            Return Me.combiBoilerKeepHotFacility_
        End Get
        Set(ByVal value As CombiBoilerKeepHotFacilityType)
            Me.combiBoilerKeepHotFacility_ = value
        End Set
    End Property

    Public Property SolarWaterHeatingPumpType() As SolarWaterHeatingPumpType
        Get
            Return Me.solarWaterHeatingPumpType_
        End Get
        Set(ByVal value As SolarWaterHeatingPumpType)
            Me.solarWaterHeatingPumpType_ = value
        End Set
    End Property

    'Table 4f

    Public ReadOnly Property EnergyForCentralHeatingPumps() As Double
        Get
            ' Scales linearly with the pump count: 2 pumps give twice the one-pump value.
            Return Me.CentralHeatingPumps * Me.table4f_.lookup(Equipment.CentralHeatingPump, 0)
        End Get
    End Property

    ''' <summary>
    ''' Each flue-fan boiler adds one table amount, so 0 boilers give 0.
    ''' </summary>
    Public ReadOnly Property EnergyForBoilersWithFanAssistedFlue() As Double
        Get
            Return Me.BoilersWithFanAssistedFlue * Me.table4f_.lookup(Equipment.GasBoilerFlueFan, 0)
        End Get
    End Property

    Public ReadOnly Property EnergyForWarmAirHeatingSystemFans(ByVal volume As Double) As Double
        Get
            ' This uses the three-argument lookup, whose result varies with volume. It is still
            ' multiplied by the fan count, so with 0 fans the result is 0 whatever the volume.
            Return Me.WarmAirHeatingSystemFans * Me.table4f_.lookup(Equipment.WarmAirHeatingSystemFan, volume, 0)
        End Get
    End Property

    Public ReadOnly Property EnergyForMechanicalVentilation(ByVal volume As Double) As Double
        Get
            ' Only the four listed system types use fan electricity; natural ventilation and any
            ' other type give 0.
            Select Case Me.VentilationSystemType
                ' Both balanced types, with and without heat recovery, read the same row.
                Case VentilationSystemType.BalancedMechanicalVentilationWithHeatRecovery, VentilationSystemType.BalancedMechanicalVentilationWithoutHeatRecovery
                    Return Me.table4f_.lookup(Equipment.BalancedWholeHouseMechanicalVentilationFans, volume, 0)
                ' Whole-house extract ventilation reads its own table row by volume.
                Case VentilationSystemType.WholeHouseExtractVentilation
                    Return Me.table4f_.lookup(Equipment.MechanicalExtractVentilation, volume, 0)
                ' Positive input ventilation from outside reads its own row by volume.
                Case VentilationSystemType.PositiveInputVentilationFromOutside
                    Return Me.table4f_.lookup(Equipment.PositiveInputVentilationFromOutside, volume, 0)
                Case Else
                    Return 0
            End Select
        End Get
    End Property

    Public ReadOnly Property EnergyForMaintainingKeepHotFacilityForGasCombiBoiler() As Double
        Get
            ' Only the two time-clock options read the table; None or any other value gives 0.
            Select Case Me.CombiBoilerKeepHotFacility
                Case CombiBoilerKeepHotFacilityType.ControlledByTimeClock
                    Return Me.table4f_.lookup(Equipment.KeepHotFacilityControlledByTimeClock, 0)
                Case CombiBoilerKeepHotFacilityType.NotControlledByTimeClock
                    Return Me.table4f_.lookup(Equipment.KeepHotFacilityNotControlledByTimeClock, 0)
                Case Else
                    Return 0
            End Select
        End Get
    End Property

    Public ReadOnly Property EnergyForPumpForSolarWaterHeating() As Double
        Get
            ' An electrically powered pump and a PV-powered pump each read their own row; None
            ' gives 0.
            Select Case Me.SolarWaterHeatingPumpType
                Case SolarWaterHeatingPumpType.ElectricallyPowered
                    Return Me.table4f_.lookup(Equipment.SolarWaterHeatingPumpElectricallyPowered, 0)
                Case SolarWaterHeatingPumpType.PvPowered
                    Return Me.table4f_.lookup(Equipment.SolarWaterHeatingPumpPVPowered, 0)
                Case Else
                    Return 0
            End Select
        End Get
    End Property

    Public ReadOnly Property ElectricityForPumpsAndFans(ByVal volume As Double) As Double
        Get
            ' Only the warm-air fans and the mechanical ventilation receive volume; the other four
            ' parts are fixed amounts.
            Return Me.EnergyForCentralHeatingPumps + Me.EnergyForBoilersWithFanAssistedFlue + Me.EnergyForWarmAirHeatingSystemFans(volume) + Me.EnergyForMechanicalVentilation(volume) + Me.EnergyForMaintainingKeepHotFacilityForGasCombiBoiler + Me.EnergyForPumpForSolarWaterHeating
        End Get
    End Property

End Class
