''' <summary>
''' Four rows of three columns, keyed 0 to 3. Row 3 holds 1 in every column.
''' </summary>
Public Class Table6d
    Inherits SAPLookupTable

    Public Sub New()
        data_.Add(0, New Double() {0.3, 0.5, 0.5})
        data_.Add(1, New Double() {0.54, 0.7, 0.67})
        data_.Add(2, New Double() {0.77, 0.9, 0.83})
        data_.Add(3, New Double() {1, 1, 1})
    End Sub

End Class
