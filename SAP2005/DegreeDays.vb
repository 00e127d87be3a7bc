' Returns the degree-day value from Table10 for a base temperature, column 0, rounded to an
' integer by CInt.
Imports Common.Utils
Imports Common

Public Class DegreeDays

    Private table10_ As Table10

    Public Sub New()
        table10_ = New Table10
    End Sub

    Public ReadOnly Property ForBaseTemperature(ByVal baseTemp As Double) As Integer
        Get
            Return CInt(table10_.lookup(baseTemp, 0))
        End Get
    End Property

End Class
