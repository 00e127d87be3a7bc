''' <summary>
''' Keys 0 to 7 in two columns. SolarGains reads only column 0, keyed by the glazing type's integer
''' value, so those values must stay within 0 to 7.
''' </summary>
Public Class Table6b
    Inherits SAPLookupTable

    Public Sub New()
        data_.Add(0, New Double() {0.85, 0.9})
        data_.Add(1, New Double() {0.76, 0.8})
        data_.Add(2, New Double() {0.72, 0.8})
        data_.Add(3, New Double() {0.63, 0.8})
        data_.Add(4, New Double() {0.76, 0.8})
        data_.Add(5, New Double() {0.68, 0.7})
        data_.Add(6, New Double() {0.64, 0.7})
        data_.Add(7, New Double() {0.57, 0.7})
    End Sub

End Class
