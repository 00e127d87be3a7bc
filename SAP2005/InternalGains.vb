''' <summary>
''' Gives internal heat gains from lights, appliances, cooking and occupants as a function of total
''' floor area, and a lighting reduction that AppendixL works out from the stored low-energy
''' lighting percentage.
''' </summary>
Public Class InternalGains

    Private lowEnergyLightingPercentage_ As Double
    Private additionalGains_ As Single

    Default Public ReadOnly Property LightsAppliancesCookingAndMetabolic(ByVal TFA As Double) As Double
        Get
            Dim q As Double = 8

            ' Example: TFA 100 gives q = 3.5 − 0.38 = 3.12 and gains 74 + 266 + 235.56 = 575.56.
            ' Above 420, q stays 8, so gains are 824 + 604 = 1428.
            If TFA <= 420 Then q = 0.035 * TFA - 0.000038 * TFA ^ 2
            If TFA <= 282 Then
                Return 74 + 2.66 * TFA + 75.5 * q
            Else
                Return 824 + 75.5 * q
            End If
        End Get
    End Property

    Public ReadOnly Property ReductionOfInternalGainsDueToLowEnergyLighting(ByVal TFA As Double, ByVal glazingType As SapGlazingType, ByVal Aw As Double) As Double
        Get
            Dim appendix As New AppendixL
            Return appendix.deltaGains(TFA, LowEnergyLightingPercentage, glazingType, Aw)
        End Get
    End Property

    Public Property LowEnergyLightingPercentage() As Double
        Get
            Return lowEnergyLightingPercentage_
        End Get
        Set(ByVal value As Double)
            lowEnergyLightingPercentage_ = value
        End Set
    End Property

    Public Property AdditionalGains() As Single
        Get
            Return additionalGains_
        End Get
        Set(ByVal value As Single)
            additionalGains_ = value
        End Set
    End Property

End Class
