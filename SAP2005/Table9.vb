''' <summary>
''' Keys run from 1 to 6 in steps of 0.5 and are added in ascending order, as lookup's range check
''' needs. Key 99999 copies the key-6 row, so every key from 6 to 99999 gives 2, 2 and 3, and a key
''' below 1 throws.
''' </summary>
Public Class Table9
    Inherits SAPLookupTable

    Public Sub New()
        data_.Add(1, New Double() {0.4, 1.41, 1.75})
        data_.Add(1.5, New Double() {0.6, 1.49, 1.92})
        data_.Add(2, New Double() {0.79, 1.57, 2.08})
        data_.Add(2.5, New Double() {0.97, 1.65, 2.22})
        data_.Add(3, New Double() {1.15, 1.72, 2.35})
        data_.Add(3.5, New Double() {1.32, 1.79, 2.48})
        data_.Add(4, New Double() {1.48, 1.85, 2.61})
        data_.Add(4.5, New Double() {1.63, 1.9, 2.72})
        data_.Add(5, New Double() {1.76, 1.94, 2.83})
        data_.Add(5.5, New Double() {1.89, 1.97, 2.92})
        data_.Add(6, New Double() {2, 2, 3})
        data_.Add(99999, New Double() {2, 2, 3})
    End Sub

End Class
