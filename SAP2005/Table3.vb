Public Class Table3
    Inherits SAPLookupTable

    ''' <summary>
    ''' Keys run 0 to 14 with no gaps in one column. Several keys hold 0, and a key above 14 throws. Key 12, the
    ''' notional building's regular gas boiler, has the loss of Appendix R's system (key 3); key 13, a well
    ''' insulated central heating cylinder, that of key 4; key 14, an instantaneous electric shower, none.
    ''' </summary>
    Public Sub New()
        data_.Add(0, New Double() {0})
        data_.Add(1, New Double() {1220})
        data_.Add(2, New Double() {610})
        data_.Add(3, New Double() {610})
        data_.Add(4, New Double() {360})
        data_.Add(5, New Double() {0})
        data_.Add(6, New Double() {0})
        data_.Add(7, New Double() {0})
        data_.Add(8, New Double() {0})
        data_.Add(9, New Double() {470})
        data_.Add(10, New Double() {280})
        data_.Add(11, New Double() {360})
        data_.Add(12, New Double() {610})
        data_.Add(13, New Double() {360})
        data_.Add(14, New Double() {0})
    End Sub

End Class
