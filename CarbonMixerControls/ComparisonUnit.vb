''' <summary>
''' A fixed set of comparison units, each pairing an integer value with a display suffix and adding
''' itself to List when built.
''' </summary>
Public Class ComparisonUnit
    Inherits Common.ExtendedEnum

    ''' <summary>
    ''' Declared first so it exists before the instances' constructors add to it.
    ''' </summary>
    Public Shared List As New ArrayList

    Public Shared ReadOnly KPOUNDS As New ComparisonUnit(0, "£k")
    Public Shared ReadOnly KPOUNDS_ADAPTIVE As New ComparisonUnit(1, "£k")
    Public Shared ReadOnly PERCENT As New ComparisonUnit(2, "%")
    Public Shared ReadOnly NONE As New ComparisonUnit(3, "")
    Public Shared ReadOnly MWH As New ComparisonUnit(4, "MWh")
    Public Shared ReadOnly K As New ComparisonUnit(5, "k")
    Public Shared ReadOnly YEARS As New ComparisonUnit(6, "yrs")
    Public Shared ReadOnly TONNES As New ComparisonUnit(7, "tonnes")
    ''' <summary>
    ''' Listed before DAYS, so List holds 9 ahead of 8.
    ''' </summary>
    Public Shared ReadOnly KWH_M2 As New ComparisonUnit(9, "kWh/m2")
    Public Shared ReadOnly DAYS As New ComparisonUnit(8, "days")

    Private Sub New(ByVal myValue As Integer, ByVal myName As String)
        MyBase.New(myValue, myName)
        List.Add(Me)
    End Sub

End Class
