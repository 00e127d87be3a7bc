''' <summary>
''' Keys 0 to 4 in two columns. Only keys 2 and 3 differ from 1 in either column.
''' </summary>
Public Class Table4d
    Inherits SAPLookupTable

    Public Sub New()
        data_.Add(0, New Double() {1, 1})
        data_.Add(1, New Double() {1, 1})
        data_.Add(2, New Double() {2, 0.75})
        data_.Add(3, New Double() {4, 0.25})
        data_.Add(4, New Double() {1, 1})
    End Sub

End Class
