''' <summary>
''' Estimates a dwelling's yearly hot-water heat requirement from floor area and the configured
''' cylinder and heating system. Floor area enters through N, which feeds the demand and
''' distribution-loss terms. The cylinder properties, HotWaterSystem and WaterStorageType feed the
''' storage loss through three lookup tables owned by each instance, and HotWaterSystem also picks
''' the primary and combi losses. OutputFromWaterHeater adds these terms together. No setter
''' validates, so every input a read draws on must be assigned first, or its type default (zero, or
''' the enum's first member) is used.
''' </summary>
Public Class WaterHeating
    Private table2_ As New Table2
    Private table2b_ As New Table2b
    Private table3_ As New Table3
    Private _cylinderVolume As Double
    Private _cylinderInsulationThickness As Double
    Private _cylinderInsulationType As CylinderInsulationType
    Private _hotWaterSystem As HotWaterSystem
    Private _waterStorageType As WaterStorageType


    ''' <summary>
    ''' Quadratic in floor area up to 420 and fixed at 8 above it. At 100 it gives 3.5 - 0.38 =
    ''' 3.12, and at 420 about 7.997, so the cap meets the curve with almost no step.
    ''' </summary>
    Private Function N(ByVal TFA As Double) As Double
        If TFA <= 420 Then
            Return 0.035 * TFA - 0.000038 * Math.Pow(TFA, 2)
        Else
            Return 8
        End If
    End Function

    ''' <summary>
    ''' Energy required for hot water from water heater
    ''' </summary>
    Default Public ReadOnly Property WaterEnergyDemand(ByVal TFA As Double) As Double
        Get
            ' Takes 85% of the base 61*N+92, times 8.76. For TFA 100 the base is 282.32, giving
            ' about 2102. As the class's default property, it is what an index like wh(100)
            ' returns.
            Return (61 * N(TFA) + 92) * 0.85 * 8.76
        End Get
    End Property

    Public ReadOnly Property DistributionLoss(ByVal TFA As Double) As Double
        Get
            ' Takes the other 15% of the same base, so demand plus loss equals base * 8.76. For
            ' TFA 100 this is about 370.97, rounded through Single.
            Return CSng((61 * N(TFA) + 92) * 0.15 * 8.76)
        End Get
    End Property

    ''' <summary>
    ''' Volume of cylinder in litres
    ''' </summary>
    Public Property CylinderVolume() As Double
        Get
            Return _cylinderVolume
        End Get
        Set(ByVal value As Double)
            _cylinderVolume = value
        End Set
    End Property

    ''' <summary>
    ''' Heat loss factor from table 2 (kWh/litre/year)
    ''' </summary>
    Public ReadOnly Property HotWaterStorageLossFactor() As Double
        Get
            ' The thickness is passed through Common.Utils.limitToRange with bounds 0 and 160
            ' before the table 2 call, which also takes the insulation type and hot-water system.
            Dim limitedCylinderInsulationThickness = _
                Common.Utils.limitToRange(CylinderInsulationThickness, 0, 160)
            Return table2_.calculateHotWaterStorageLossFactor(limitedCylinderInsulationThickness, _
                                                              CylinderInsulationType, HotWaterSystem)
        End Get
    End Property

    Public ReadOnly Property VolumeFactor() As Double
        Get
            ' Equals 1 at 120 litres and about 0.794 at 240. With the default volume of 0, the
            ' Double division yields infinity rather than an exception.
            Return Math.Pow(120 / CylinderVolume, 0.33333)
        End Get
    End Property

    Public ReadOnly Property TemperatureFactor() As Double
        Get
            ' The base factor comes from table2b_, keyed by storage type. Only an indirect
            ' cylinder with separate hot-water time control is cut by 10%, so 0.6 becomes 0.54.
            Dim r As Double = table2b_.lookup(WaterStorageType, 0)
            If WaterStorageType = WaterStorageType.CylinderIndirect AndAlso _
                Me.IsSeparateTimeControlOfDomesticHotWater Then
                r *= 0.9
            End If
            Return (r)
        End Get
    End Property

    ''' <summary>
    ''' Table 2
    ''' </summary>
    Public ReadOnly Property EnergyLostFromWaterStorage() As Double
        Get
            ' Multiplies volume, loss factor, volume factor and temperature factor, then scales by
            ' 365. It reads every cylinder input plus HotWaterSystem and WaterStorageType.
            Return Me.CylinderVolume * Me.HotWaterStorageLossFactor * _
                    Me.VolumeFactor * Me.TemperatureFactor * 365
        End Get
    End Property

#Region "Cylinder insulation"

    Public Property CylinderInsulationThickness() As Double
        Get
            Return _cylinderInsulationThickness
        End Get
        Set(ByVal value As Double)
            _cylinderInsulationThickness = value
        End Set
    End Property

    Public Property CylinderInsulationType() As CylinderInsulationType
        Get
            Return _cylinderInsulationType
        End Get
        Set(ByVal value As CylinderInsulationType)
            _cylinderInsulationType = value
        End Set
    End Property

#End Region

#Region "Primary circuit losses"

    ''' <summary>
    ''' Table 3
    ''' </summary>
    Public ReadOnly Property PrimaryCircuitLosses() As Double
        Get
            Return table3_.lookup(Me.HotWaterSystem, 0)
        End Get
    End Property

#End Region

    Public Property HotWaterSystem() As HotWaterSystem
        Get
            Return _hotWaterSystem
        End Get
        Set(ByVal value As HotWaterSystem)
            _hotWaterSystem = value
        End Set
    End Property

    Public Property WaterStorageType() As WaterStorageType
        Get
            Return _waterStorageType
        End Get
        Set(ByVal value As WaterStorageType)
            _waterStorageType = value
        End Set
    End Property

    Public ReadOnly Property IsWellInsulatedSystem() As Boolean
        Get
            ' Uses And, not AndAlso, so the table 3 lookup runs even when the first test fails.
            ' All three conditions must hold.
            If CylinderInsulationType = CylinderInsulationType.FactoryInsulated And _
                CylinderInsulationThickness >= 80 And PrimaryCircuitLosses <= 400 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property CombiLoss() As Single
        Get
            ' 600 for a combi boiler, 0 for any other system.
            Return If(Me.HotWaterSystem = HotWaterSystem.CombiBoiler, 600, 0)
        End Get
    End Property

    Public ReadOnly Property OutputFromWaterHeater(ByVal TFA As Double) As Double
        Get
            ' Sum of demand, distribution, storage, primary-circuit and combi losses. Only the
            ' first two depend on TFA.
            Return Me.WaterEnergyDemand(TFA) + _
                    Me.DistributionLoss(TFA) + _
                    Me.EnergyLostFromWaterStorage + _
                    Me.PrimaryCircuitLosses + _
                    Me.CombiLoss - _
                    0
        End Get
    End Property

#Region "Solar water heating"

    Private isSeparateTimeControlOfDomesticHotWater_ As Boolean = False

    Public Property IsSeparateTimeControlOfDomesticHotWater() As Boolean
        Get
            Return isSeparateTimeControlOfDomesticHotWater_
        End Get
        Set(ByVal value As Boolean)
            isSeparateTimeControlOfDomesticHotWater_ = value
        End Set
    End Property

#End Region

End Class
