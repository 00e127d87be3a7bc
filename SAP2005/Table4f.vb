''' <summary>
''' Answers keys 3, 6, 7 and 9 from the volume instead of the stored rows, and falls back to the
''' interpolating base lookup for every other key. For example, a volume of 200 gives 341.6 for key
''' 7 (2 × 2.44 × 0.35 × 200) and 195.2 for keys 6 and 9.
''' </summary>
Friend Class Table4f
    Inherits SAPLookupTable

    Public Sub New()
        data_.Add(0, New Double() {130})
        data_.Add(1, New Double() {100})
        data_.Add(2, New Double() {45})
        data_.Add(4, New Double() {600})
        data_.Add(5, New Double() {900})
        data_.Add(8, New Double() {0})
        data_.Add(10, New Double() {75})
        data_.Add(11, New Double() {0})
    End Sub

    Public Overloads Function lookup(ByVal keyVal As Double, ByVal vol As Double, _
      Optional ByVal colNum As Integer = 0) As Double
        Dim extractFanPower, balancedFanPower, airChangeRate As Single
        ' Matches the Double key exactly, so a key such as 6.5 is not caught here and is
        ' interpolated by the base lookup instead.
        Select Case keyVal
            Case 3
                Return CSng(0.6 * vol)
            Case 6, 9
                extractFanPower = 0.8F
                Return CSng(extractFanPower * 1.22 * vol)
            Case 7
                balancedFanPower = 2.0F
                airChangeRate = 0.35F
                Return CSng(balancedFanPower * 2.44 * airChangeRate * vol)
        End Select
        ' A key above 11 or below 0 throws.
        Return MyBase.lookup(keyVal, colNum)
    End Function

End Class
