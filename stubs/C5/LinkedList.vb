' Stand-in for the C5 collections library (C5.LinkedList): a linked list kept in System.Collections.Generic.LinkedList.
Namespace C5

    ''' <summary>
    ''' A doubly linked list whose items are also read by position (0 is the first).
    ''' </summary>
    Public Class LinkedList(Of T)
        Private ReadOnly items As New System.Collections.Generic.LinkedList(Of T)

        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property

        Public ReadOnly Property Last As T
            Get
                Return items.Last.Value
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As T
            Get
                Return items.ElementAt(index)
            End Get
        End Property

        Public Sub Clear()
            items.Clear()
        End Sub

        Public Sub InsertLast(ByVal item As T)
            items.AddLast(item)
        End Sub

        Public Function RemoveLast() As T
            Dim item As T = items.Last.Value
            items.RemoveLast()
            Return item
        End Function

        Public Sub RemoveFirst()
            items.RemoveFirst()
        End Sub
    End Class

End Namespace
