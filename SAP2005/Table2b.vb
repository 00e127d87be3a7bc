''' <summary>
''' Keys 0 to 6 in one column. Keys 0, 1 and 3 share 0.6, keys 4 and 5 share 1.08, and a key above 6
''' throws.
''' </summary>
Public Class Table2b
    Inherits SAPLookupTable

    Public Sub New()
        data_.Add(0, New Double() {0.6})
        data_.Add(1, New Double() {0.6})
        data_.Add(2, New Double() {0.82})
        data_.Add(3, New Double() {0.6})
        data_.Add(4, New Double() {1.08})
        data_.Add(5, New Double() {1.08})
        data_.Add(6, New Double() {1})
    End Sub

End Class
