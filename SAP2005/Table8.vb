''' <summary>
''' Keys step by 0.5 from 1 to 6 and are added in ascending order, which lookup's range check and
''' scan rely on. Key 99999 repeats the key-6 row, so any key from 6 up to 99999 yields 17.78 and
''' 18.44, and a key below 1 throws.
''' </summary>
Public Class Table8
    Inherits SAPLookupTable

    Public Sub New()
        data_.Add(1, New Double() {18.88, 19.32})
        data_.Add(1.5, New Double() {18.88, 19.31})
        data_.Add(2, New Double() {18.85, 19.3})
        data_.Add(2.5, New Double() {18.81, 19.26})
        data_.Add(3, New Double() {18.74, 19.19})
        data_.Add(3.5, New Double() {18.62, 19.1})
        data_.Add(4, New Double() {18.48, 18.99})
        data_.Add(4.5, New Double() {18.33, 18.86})
        data_.Add(5, New Double() {18.16, 18.73})
        data_.Add(5.5, New Double() {17.98, 18.59})
        data_.Add(6, New Double() {17.78, 18.44})
        data_.Add(99999, New Double() {17.78, 18.44})
    End Sub

End Class
