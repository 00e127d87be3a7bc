''' <summary>
''' Simple stack to allow progression of outlining numbers
''' </summary>
Public Class OutlineNumberSequence
    ''' <summary>
    ''' The stack holds one counter per heading level, with the top level at the bottom.
    ''' </summary>
    Private numberStack As New Stack(Of Integer)

    Public Sub New()
        ' The sequence starts at depth 1 with a counter of 0, so the first nextSection returns
        ' "1".
        startSubSection()
    End Sub

    ''' <summary>
    ''' Called when heading moves to new level below bottom 
    ''' </summary>
    Public Sub startSubSection()
        ' Every startSubSection needs a matching endSubSection; popping an empty stack throws.
        numberStack.Push(0)
    End Sub

    ''' <summary>
    ''' Called whenever a new heading is created at a level 
    ''' </summary>
    Public Function nextSection() As String
        ' Update the last number on the stack
        numberStack.Push(numberStack.Pop + 1)
        ' The deepest counter is incremented first; for example, a stack of 2 then 3 gives "2.4".
        Return generateOutlineNumber()
    End Function

    ''' <summary>
    ''' When the heading sequence goes up a level return
    ''' </summary>
    Public Sub endSubSection()
        ' Remove the level below
        numberStack.Pop()
    End Sub

    Public Function getDepth() As Integer
        Return numberStack.Count
    End Function

    Private Function generateOutlineNumber() As String
        Dim number As String = ""

        ' Assemble
        Dim firstValue As Boolean = True
        ' Stack enumeration runs from the top; Reverse puts the outermost level first.
        For Each value In numberStack.Reverse
            If Not firstValue Then
                number += "."
            End If
            firstValue = False

            number &= CStr(value)
        Next

        Return number
    End Function
End Class
