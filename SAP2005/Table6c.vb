''' <summary>
''' Keys start at 1, so a key of 0, such as FrameType.None, or one above 4 throws.
''' </summary>
Public Class Table6c
    Inherits SAPLookupTable

    Public Sub New()
        data_.Add(1, New Double() {0.7})
        data_.Add(2, New Double() {0.8})
        data_.Add(3, New Double() {0.8})
        data_.Add(4, New Double() {0.7})
    End Sub

End Class
