''' <summary>
''' Turns a dwelling's openings, storeys, construction, floor, draught proofing, shelter and an
''' optional 50 Pa permeability test into an effective air change rate for a given volume. The
''' ventilation-type enum selects the final formula. Component infiltration terms add up in
''' InfiltrationRate, and AirPermeability uses either that sum or, when the test value is not
''' negative, the test value over 20 plus the opening term. ShelterFactor then scales the result,
''' and EffectiveAirChangeRate applies the formula for VentilationSystem. VentilationSystem must be
''' set, and on the summed path so must ConstructionType, or those reads throw. totalVolume must be
''' nonzero.
''' </summary>
Public Enum VentilationSystemType
    None
    BalancedMechanicalVentilationWithHeatRecovery
    BalancedMechanicalVentilationWithoutHeatRecovery
    WholeHouseExtractVentilation 'aka Centralised continuous mechanical extract fan
    PositiveInputVentilationFromOutside
    NaturalVentilation
    WholeHousePositiveInputVentilationFromLoft
End Enum


Public Class Ventilation

    Private storeys_ As Integer
    Private chimneys_ As Integer
    Private flues_ As Integer
    Private fansOrVents_ As Integer
    Private fluelessGasFires_ As Integer
    Private noDraughtLobbyInfiltration_ As Double
    Private percentageDoorsWindowsDraughtStripped_ As Integer
    Private airPermeabilityAt50Pa_ As Double _
        = -1 'Default to not set
    Private shelteredSides_ As Integer
    ''' <summary>
    ''' None makes EffectiveAirChangeRate throw until a system type is assigned.
    ''' </summary>
    Private ventilationSystemType_ As VentilationSystemType _
        = VentilationSystemType.None
    ''' <summary>
    ''' None makes StructuralInfiltration throw, and every read of InfiltrationRate reaches it.
    ''' </summary>
    Private constructionType_ As ConstructionType = ConstructionType.None
    Private floorType_ As FloorType = FloorType.None

    Sub New()
        Me.Storeys = 0
        Me.Chimneys = 0
        Me.Flues = 0
        Me.FansOrVents = 0
        Me.FluelessGasFires = 0
        ' A new instance counts 0.05 for the lobby term unless changed. With Storeys left at 0,
        ' AdditionalInfiltration starts at -0.1.
        Me.NoDraughtLobbyInfiltration = 0.05
        Me.PercentageDoorsWindowsDraughtStripped = 0
        ' Assigns 0 over the -1 initializer, so a new instance uses the measured branch of
        ' AirPermeability until a negative value is set.
        Me.AirPermeabilityAt50Pa = 0.00
        Me.ShelteredSides = 0
    End Sub

    Public Property Storeys() As Integer
        Get
            Return Me.storeys_
        End Get
        Set(ByVal value As Integer)
            storeys_ = value
        End Set
    End Property

    Public ReadOnly Property WindowInfiltration() As Double
        Get
            ' VB's / divides as Double, so 50% gives 0.25 - 0.1 = 0.15. 0% gives 0.25 and 100%
            ' gives 0.05, and the percentage is not limited here.
            Return 0.25 - 0.2 * Me.PercentageDoorsWindowsDraughtStripped / 100
        End Get
    End Property

    ''' <summary>
    ''' Default property, so v(250) reads it. Example: volume 250 with one chimney and one flue
    ''' (0.24), two storeys (0.1), masonry (0.35), no suspended floor (0), lobby 0.05 and no
    ''' stripping (0.25) totals 0.99.
    ''' </summary>
    Default Public ReadOnly Property InfiltrationRate(ByVal totalVolume As Double) As Double
        Get
            Return Me.InfiltrationDueToChimneysFluesFans(totalVolume) + _
                    Me.AdditionalInfiltration + _
                    Me.StructuralInfiltration + _
                    Me.SuspendedFloorInfiltration + _
                    Me.NoDraughtLobbyInfiltration + _
                    Me.WindowInfiltration
        End Get
    End Property

    Public ReadOnly Property AirPermeability(ByVal totalVolume As Double) As Double
        Get
            ' A negative test value falls back to the component sum. Otherwise the structural,
            ' storey, floor, lobby and window terms are replaced by the test result, so
            ' ConstructionType is never read. A test value of 10 with openings of 0.24 gives 0.5 +
            ' 0.24 = 0.74.
            If Me.AirPermeabilityAt50Pa < 0 Then
                Return Me.InfiltrationRate(totalVolume)
            Else
                Return (Me.AirPermeabilityAt50Pa / 20) + Me.InfiltrationDueToChimneysFluesFans(totalVolume)
            End If
        End Get
    End Property

    Public Property ShelteredSides() As Integer
        Get
            Return shelteredSides_
        End Get
        Set(ByVal value As Integer)
            shelteredSides_ = value
        End Set
    End Property

    Public ReadOnly Property ShelterFactor() As Single
        Get
            ' Each sheltered side removes 7.5%: two sides give 0.85, four give 0.7.
            Return 1 - (0.075 * ShelteredSides)
        End Get
    End Property

    Public ReadOnly Property AdjustedInfiltrationRate(ByVal totalVolume As Double) As Double
        Get
            ' With 0.74 and two sheltered sides this is about 0.629.
            Return Me.AirPermeability(totalVolume) * Me.ShelterFactor
        End Get
    End Property

#Region "Effective air change rate"

    Public ReadOnly Property AirChangeRateWithHRVS(ByVal totalVolume As Double) As Double
        Get
            ' Adds 0.17 and rounds through Single before widening back to Double.
            Return CSng(Me.AdjustedInfiltrationRate(totalVolume) + 0.17)
        End Get
    End Property

    Public ReadOnly Property AirChangesMechVentNoHeatRecovery(ByVal totalVolume As Double) As Double
        Get
            Return CSng(Me.AdjustedInfiltrationRate(totalVolume) + 0.5)
        End Get
    End Property

    Public ReadOnly Property AirChangesWholeHouseExtract(ByVal totalVolume As Double) As Double
        Get
            Dim v As Double = Me.AdjustedInfiltrationRate(totalVolume)
            ' Rates below 0.25 are raised to 0.5 and others gain 0.25, so the two branches meet at
            ' 0.5. For example, 0.629 becomes 0.879.
            If v < 0.25 Then
                v = 0.5
            Else
                v += 0.25
            End If
            Return v
        End Get
    End Property

    Public ReadOnly Property AirChangesNaturalVentilation(ByVal totalVolume As Double) As Double
        Get
            Dim v As Double = Me.AdjustedInfiltrationRate(totalVolume)
            ' At 1 both branches give 1. Below it, 0.629 becomes 0.5 + 0.5 * 0.396, about 0.698.
            If v >= 1 Then
                Return (v)
            Else
                Return (0.5 + Math.Pow(v, 2) * 0.5)
            End If
        End Get
    End Property

    Public ReadOnly Property EffectiveAirChangeRate(ByVal totalVolume As Double) As Double
        Get
            ' Positive input from outside shares the extract formula, and positive input from the
            ' loft shares the natural formula. None reaches Case Else and throws.
            Select Case Me.VentilationSystem
                Case VentilationSystemType.BalancedMechanicalVentilationWithHeatRecovery
                    Return AirChangeRateWithHRVS(totalVolume) 'Table 4g
                Case VentilationSystemType.BalancedMechanicalVentilationWithoutHeatRecovery
                    Return AirChangesMechVentNoHeatRecovery(totalVolume) 'Table 4g
                Case VentilationSystemType.WholeHouseExtractVentilation, VentilationSystemType.PositiveInputVentilationFromOutside
                    Return AirChangesWholeHouseExtract(totalVolume) 'Table 4g and eqn (22b)
                Case VentilationSystemType.NaturalVentilation, VentilationSystemType.WholeHousePositiveInputVentilationFromLoft
                    Return AirChangesNaturalVentilation(totalVolume) 'Table 4g and eqn (22b)
                Case Else
                    Throw New Exception("Ventilation system type not set")
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Table 4g Ventilation system type
    ''' </summary>
    Public Property VentilationSystem() As VentilationSystemType
        Get
            Return ventilationSystemType_
        End Get
        Set(ByVal value As VentilationSystemType)
            ventilationSystemType_ = value
        End Set
    End Property

#End Region

    Public Property AirPermeabilityAt50Pa() As Double
        Get
            Return airPermeabilityAt50Pa_
        End Get
        Set(ByVal value As Double)
            airPermeabilityAt50Pa_ = value
        End Set
    End Property

    Public ReadOnly Property InfiltrationDueToChimneysFluesFans(ByVal totalVolume As Double) As Double
        Get
            ' Each chimney or flueless gas fire counts 40, each flue 20 and each fan or vent 10,
            ' divided by the volume. A zero volume divides as Double, giving infinity, or NaN with
            ' no openings, instead of an exception.
            Return (Me.Chimneys * 40 + Me.Flues * 20 + _
                    Me.FansOrVents * 10 + _
                    Me.FluelessGasFires * 40) / totalVolume
        End Get
    End Property

    Public ReadOnly Property AdditionalInfiltration() As Double
        Get
            ' One storey adds nothing; three add 0.2.
            Return (Me.Storeys - 1) * 0.1
        End Get
    End Property

#Region "Infiltration loss due to Structural infiltration per unit area of external walls, roof, and floors"

    Public Property ConstructionType() As ConstructionType
        Get
            Return constructionType_
        End Get
        Set(ByVal value As ConstructionType)
            constructionType_ = value
        End Set
    End Property

    Public ReadOnly Property StructuralInfiltration() As Double
        Get
            ' Only Masonry and SteelOrTimberFrame have values; None throws.
            Select Case Me.ConstructionType
                Case ConstructionType.Masonry
                    Return 0.35
                Case ConstructionType.SteelOrTimberFrame
                    Return 0.25
                Case Else
                    Throw New Exception("Unknown construction type")
            End Select
        End Get
    End Property

#End Region

    Public Property FloorType() As FloorType
        Get
            Return floorType_
        End Get
        Set(ByVal value As FloorType)
            floorType_ = value
        End Set
    End Property

    Public ReadOnly Property SuspendedFloorInfiltration() As Double
        Get
            ' None falls to Case Else and adds nothing.
            Select Case Me.FloorType
                Case FloorType.SuspendedWoodenFloorSealed
                    Return 0.1
                Case FloorType.SuspendedWoodenFloorUnsealed
                    Return 0.2
                Case Else
                    Return 0
            End Select
        End Get
    End Property

    Public Property PercentageDoorsWindowsDraughtStripped() As Integer
        Get
            Return percentageDoorsWindowsDraughtStripped_
        End Get
        Set(ByVal value As Integer)
            percentageDoorsWindowsDraughtStripped_ = value
        End Set
    End Property

    Public Property NoDraughtLobbyInfiltration() As Double
        Get
            Return noDraughtLobbyInfiltration_
        End Get
        Set(ByVal value As Double)
            noDraughtLobbyInfiltration_ = value
        End Set
    End Property

#Region "Chimneys/Flues/Fans/Open Flueless Gas Fires"

    Public Property Chimneys() As Integer
        Get
            Return chimneys_
        End Get
        Set(ByVal value As Integer)
            chimneys_ = value
        End Set
    End Property

    Public Property Flues() As Integer
        Get
            Return flues_
        End Get
        Set(ByVal value As Integer)
            flues_ = value
        End Set
    End Property

    Public Property FansOrVents() As Integer
        Get
            Return fansOrVents_
        End Get
        Set(ByVal value As Integer)
            fansOrVents_ = value
        End Set
    End Property

    Public Property FluelessGasFires() As Integer
        Get
            Return fluelessGasFires_
        End Get
        Set(ByVal value As Integer)
            fluelessGasFires_ = value
        End Set
    End Property

#End Region
End Class
