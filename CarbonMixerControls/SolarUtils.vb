Public Class SolarUtils

#Region "enumerations"
    Public Enum Inclination
        Horizontal
        ThirtyDegrees
        FortyFiveDegrees
        SixtyDegress
        Vertical
    End Enum

    Public Enum Orientation
        South
        SouthEastSouthWest
        EastWest
        NorthEastNorthWest
        North
    End Enum

    Public Enum Overshading
        Heavy
        Significant
        Modest
        Little
    End Enum


#End Region

#Region "tables for look ups"

    ''' <summary>
    ''' Five rows of five values, one count for each of the Inclination and Orientation members; the
    ''' first row is the same in every column.
    ''' </summary>
    Public Shared ReadOnly RadiationTable(,) As Double = {{961, 961, 961, 961, 961}, _
                         {1073, 1027, 913, 785, 730}, _
                         {1054, 997, 854, 686, 640}, _
                         {989, 927, 776, 597, 500}, _
                         {746, 705, 582, 440, 371}}

    ''' <summary>
    ''' Rows follow the Inclination order and columns run months 0 to 11. Each row sums to about 12
    ''' (row 0: 12.02), so a value scales an average month.
    ''' </summary>
    Public Shared SolarVariationTable(,) As Double = {{0.24, 0.5, 0.86, 1.37, 1.74, 1.84, 1.78, 1.5, 1.06, 0.63, 0.31, 0.19}, _
                        {0.35, 0.63, 0.92, 1.3, 1.58, 1.68, 1.62, 1.39, 1.08, 0.74, 0.43, 0.29}, _
                        {0.39, 0.69, 0.95, 1.27, 1.52, 1.61, 1.55, 1.34, 1.08, 0.79, 0.48, 0.33}, _
                        {0.44, 0.74, 0.97, 1.24, 1.45, 1.54, 1.48, 1.3, 1.09, 0.84, 0.53, 0.37}, _
                        {0.58, 0.92, 1.05, 1.15, 1.25, 1.33, 1.28, 1.15, 1.1, 0.99, 0.69, 0.5}}

#End Region

    Public Shared Function CalculateAvailableRadiation(ByVal o As Overshading) As Double
        Select Case o
            Case Overshading.Heavy
                Return 0.5
            Case Overshading.Significant
                Return 0.65
            Case Overshading.Modest
                Return 0.8
            ' Little, and any value outside the enum, leaves radiation unreduced.
            Case Else
                Return 1
        End Select
    End Function

    Public Shared Function GetVariation(ByVal monthIndex As Integer, ByVal i As Inclination) As Double
        ' The enum's integer value picks the row; a month outside 0 to 11 throws
        ' IndexOutOfRangeException. Horizontal in month 5 gives 1.84.
        Return SolarVariationTable(i, monthIndex)
    End Function

    Public Shared Function OrientationToDouble(ByVal o As Orientation) As Double
        ' Angles run from south; a value outside the enum matches no case, so the function returns
        ' Double's default of 0.
        Select Case o
            Case Orientation.South
                Return 0
            Case Orientation.SouthEastSouthWest
                Return 45
            Case Orientation.EastWest
                Return 90
            Case Orientation.NorthEastNorthWest
                Return 135
            Case Orientation.North
                Return 180
        End Select
    End Function

    Public Shared Function OrientationFromDouble(ByVal d As Double) As Orientation
        If d < 22.5 Then Return Orientation.South
        If d < 67.5 Then Return Orientation.SouthEastSouthWest
        If d < 112.5 Then Return Orientation.EastWest
        If d < 157.5 Then Return Orientation.NorthEastNorthWest
        Return Orientation.North
    End Function

    Public Shared Function InclinationToDouble(ByVal i As Inclination) As Double
        Select Case i
            Case Inclination.Horizontal
                Return 0
            Case Inclination.ThirtyDegrees
                Return 30
            Case Inclination.FortyFiveDegrees
                Return 45
            Case Inclination.SixtyDegress
                Return 60
            Case Inclination.Vertical
                Return 90
        End Select
    End Function

    Public Shared Function InclinationFromDouble(ByVal i As Double) As Inclination
        ' Here the thresholds are the member angles themselves, so values round down: 40 gives
        ' ThirtyDegrees, 89 SixtyDegress, and 90 or more Vertical.
        If i < 30 Then Return Inclination.Horizontal
        If i < 45 Then Return Inclination.ThirtyDegrees
        If i < 60 Then Return Inclination.FortyFiveDegrees
        If i < 90 Then Return Inclination.SixtyDegress
        ' Default case returns Inclination.Vertical
        Return Inclination.Vertical
    End Function

    Public Shared Function OvershadingToDouble(ByVal shading As Overshading) As Double
        ' Heavier shading maps to a larger number, the reverse of the enum order.
        Select Case shading
            Case Overshading.Heavy
                Return 80
            Case Overshading.Significant
                Return 60
            Case Overshading.Modest
                Return 20
            Case Overshading.Little
                Return 0
        End Select
    End Function

    Public Shared Function OvershadingFromDouble(ByVal o As Double) As Overshading
        If o < 20 Then Return Overshading.Little
        If o < 60 Then Return Overshading.Modest
        If o < 80 Then Return Overshading.Significant
        ' Default case returns Overshading.Heavy
        Return Overshading.Heavy
    End Function

End Class
