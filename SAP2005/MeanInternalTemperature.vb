''' <summary>
''' Looks up the living-area mean internal temperature in Table8 and the temperature difference
''' between zones in Table9. The heat loss parameter is clamped to 1..6 before either lookup, so 0.5
''' is read as 1 and 7.3 as 6. The second index comes from the heating type's Table4d entry or from
''' the heating control type.
''' </summary>
Public Class MeanInternalTemperature

    Private meanInternalTemperatureOfLivingArea_ As Double
    Private temperatureAdjustment_ As Double
    Private heatingControlType_ As Integer

    Private table4d_ As New Table4d
    Private table8_ As New Table8
    Private table9_ As New Table9

    ''' <summary>
    ''' Defaults are control type 2, which selects Table9 index 1, no temperature adjustment, and
    ''' radiator heating.
    ''' </summary>
    Sub New()
        HeatingControlType = 2
        TemperatureAdjustment = 0
        Me.HeatingType = HeatingType.WithRadiators
    End Sub

    Private heatingType_ As HeatingType
    Public Property HeatingType() As HeatingType
        Get
            Return heatingType_
        End Get
        Set(ByVal value As HeatingType)
            heatingType_ = value
        End Set
    End Property

    Default Public ReadOnly Property MeanInternalTemperatureOfLivingArea(ByVal HLP As Double) As Double
        Get
            ' Table4d index 0, minus one, picks the Table8 index, so that entry must hold whole
            ' numbers from 1 up.
            Dim heatingResponsiveness = table4d_.lookup(Me.HeatingType, 0)
            Dim clampedHLP As Double = HLP
            If clampedHLP < 1 Then
                clampedHLP = 1
            End If
            If clampedHLP > 6 Then
                clampedHLP = 6
            End If
            Return table8_.lookup(clampedHLP, heatingResponsiveness - 1)
        End Get
    End Property

    Public Property TemperatureAdjustment() As Double
        Get
            Return temperatureAdjustment_
        End Get
        Set(ByVal value As Double)
            temperatureAdjustment_ = value
        End Set
    End Property

    Public ReadOnly Property Responsiveness() As Double
        Get
            Dim effectiveHeatingtiming As Double
            effectiveHeatingtiming = table4d_.lookup(Me.HeatingType, 0)
            ' Responsiveness is Table4d index 1 for the current heating type.
            Return table4d_.lookup(Me.HeatingType, 1)
        End Get
    End Property

    Public Property HeatingControlType() As Integer
        Get

            Return heatingControlType_
        End Get
        Set(ByVal value As Integer)
            heatingControlType_ = value
        End Set
    End Property

    Public ReadOnly Property TemperatureDifferenceBetweenZones(ByVal HLP As Double) As Double
        Get
            Dim lookupableHLP As Double = HLP
            If lookupableHLP < 1 Then lookupableHLP = 1
            If lookupableHLP > 6 Then lookupableHLP = 6

            Return table9_.lookup(lookupableHLP, (HeatingControlType - 1))
        End Get
    End Property

End Class
