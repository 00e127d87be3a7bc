' Shared base for catalogue items that wrap a DataRow, exposing its Name column and deleting that
' row.
Imports CarbonMixerDataEngine.dsCarbonMixerdb

Public MustInherit Class CmConstructionItem
    Inherits DbObject

    Protected Sub New()
        MyBase.New(New System.Data.DataTable().NewRow)
    End Sub

    Protected Sub New(ByVal row As System.Data.DataRow)
        MyBase.New(row)
    End Sub

    Public Property Name() As String
        Get
            Return _row("Name").ToString
        End Get
        Set(ByVal Value As String)
            _row("Name") = Value
        End Set
    End Property

    ''' <summary>
    ''' Two items are equal when both rows hold the same number of columns with equal values at each
    ''' position; other has to be a CmConstructionItem, or the cast throws.
    ''' </summary>
    Public Overrides Function Equals(ByVal other As Object) As Boolean
        Dim row As System.Data.DataRow = CType(other, CmConstructionItem)._row
        If _row.ItemArray.Count <> row.ItemArray.Count Then
            Return False
        End If
        For i = 0 To _row.ItemArray.Count - 1
            If Not _row.Item(i).Equals(row.Item(i)) Then
                Return False
            End If
        Next
        Return True
    End Function

    Public Overrides Sub Delete()
        _row.Delete()
    End Sub

End Class
