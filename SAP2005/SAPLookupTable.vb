Imports Common

Public Class SAPLookupTable
    Protected data_ As New Dictionary(Of Double, Double())


    ''' <summary>
    ''' Keys must be added in ascending order, because the range check takes the first and last key
    ''' added and the scan walks them in that order.
    ''' </summary>
    Public Function lookup(ByVal keyVal As Double, Optional ByVal colNum As Integer = 0) As Double
        'Get the keys out and place in a list
        Dim Keys As New List(Of Double)
        Keys.AddRange(data_.Keys)

        'Check the passed value is within the range of the keys
        If (keyVal < Keys(0)) Or _
          (keyVal > Keys(Keys.Count - 1)) Then
            ' There is no extrapolation, and an empty table throws when Keys(0) is read.
            Throw New Exception("Key out of range for lookup table")
        End If

        Dim output As Double

        'cycle through the keys until we reach the next key 
        'up from the value requested and then 
        'interpolate from the previous key to it
        Dim key As Double
        ' -999 marks that no key has been seen yet, so the first key pairs with itself.
        Dim lastKey As Double = -999
        For Each key In data_.Keys
            If lastKey = -999 Then
                lastKey = key
            End If

            If key = keyVal Then
                output = data_(key)(colNum)
                Exit For
            End If

            ' Between two keys the result comes from the neighbouring rows. A colNum past a row's
            ' length throws.
            If key > keyVal Then
                output = _
                  Utils.interpol(lastKey, keyVal, key, _
                  data_(lastKey)(colNum), data_(key)(colNum))
                Exit For
            End If
            lastKey = key
        Next key
        Return output
    End Function

    Public Function GetData() As Dictionary(Of Double, Double())
        Return data_
    End Function
End Class
