''' <summary>
''' Two rows of six columns, keyed by the Names values. SolarGains reads only the HeatingSeason row.
''' </summary>
Public Class Table6a
    Inherits SAPLookupTable

    Public Sub New()
        data_.Add(0, New Double() {75, 29, 34, 48, 64, 72})
        data_.Add(1, New Double() {187, 75, 89, 109, 112, 107})
    End Sub

    Public Enum Names
        HeatingSeason = 0
        SummerPeriod = 1
    End Enum

End Class
