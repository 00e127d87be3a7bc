''' <summary>
''' Supplies Code for Sustainable Homes factors: an improvement factor for each code level, the
''' number of occupants estimated from floor area, and appliance carbon emissions and energy derived
''' from that occupancy. All members are shared and stateless.
''' </summary>
Public Class CodeForSustainableHomes

    Public Const Level5Improvement As Double = 0.0
    Public Const Level4Improvement As Double = 0.56
    Public Const Level3Improvement As Double = 0.75
    Public Const Level2Improvement As Double = 0.82
    Public Const Level1Improvement As Double = 0.9

    Public Shared ReadOnly Property GridEmissionsFactor() As Double
        Get
            Return 0.422
        End Get
    End Property

    Public Shared ReadOnly Property NumberOfPeople(ByVal TFA As Double) As Double
        Get
            ' Below 43 m² the occupancy is fixed at 1.46. Above that it rises towards 2.844; for
            ' example, TFA = 100 gives 2.844 × (1 − e^−3.91) ≈ 2.787.
            If TFA < 43 Then
                Return 1.46
            Else
                Return 2.844 * (1 - Math.Exp(-0.000391 * (TFA ^ 2)))
            End If
        End Get
    End Property

    Public Shared ReadOnly Property CarbonEmissionsFromAppliances(ByVal TFA As Double) As Double
        Get
            Dim np As Double
            np = NumberOfPeople(TFA)
            Return 99.9 * (TFA * np) ^ 0.4714 - 3.267 * TFA + 32.23 * np + 72.6
        End Get
    End Property

    Public Shared ReadOnly Property EnergyUseForAppliances(ByVal TFA As Double) As Double
        Get
            ' Emissions are divided by the 0.422 grid factor to turn them back into energy use.
            Return CarbonEmissionsFromAppliances(TFA) / GridEmissionsFactor
        End Get
    End Property

    Public Shared Function ImprovementFactor(ByVal CodeLevel As Integer) As Double
        Select Case CodeLevel
            Case 1
                Return Level1Improvement
            Case 2
                Return Level2Improvement
            Case 3
                Return Level3Improvement
            Case 4
                Return Level4Improvement
            ' Levels 5 and 6 share a factor of 0.0, and any level outside 1 to 6 throws.
            Case 5, 6
                Return Level5Improvement
            Case Else
                Throw New System.Exception("Invalid code level: " & CodeLevel)
        End Select
    End Function

End Class
