' Stand-in for ComponentOne C1.Win.C1Sizer: C1Sizer, a Panel that lays its children out on a grid of row and column bands.
Imports System.ComponentModel

Namespace C1.Win.C1Sizer

    Public Enum ImageAlignment
        None
    End Enum

    Public Class Border
        Public Property Color As Color
        Public Property Thickness As Padding
    End Class

    Public Class Gradient
        Public Property BackColor2 As Color
    End Class

    Public Class Grid
        Public ReadOnly Property Rows As New List(Of Band)
        Public ReadOnly Property Columns As New List(Of Band)
    End Class

    ''' <summary>
    ''' A row or column of the grid, Size in pixels. On a resize the bands that are not IsFixedSize share
    ''' the new space in proportion; a splitter band can be dragged at its far edge.
    ''' </summary>
    Public Class Band
        Private ReadOnly owner As C1Sizer
        Friend _size As Integer

        Friend Sub New(ByVal owner As C1Sizer)
            Me.owner = owner
        End Sub

        Public Property IsFixedSize As Boolean
        Public Property IsSplitter As Boolean

        ''' <summary>
        ''' Setting it keeps this band's new size and gives the rest to the other free bands.
        ''' </summary>
        Public Property Size As Integer
            Get
                Return _size
            End Get
            Set(ByVal value As Integer)
                _size = Math.Max(0, value)
                owner.BandChanged(Me)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Each child fills the grid cells it covered when the grid was made (at EndInit) or when it was first
    ''' laid out, inside Border.Thickness and Padding, with SplitterWidth pixels between bands.
    ''' GridDefinition is "size%:IsSplitter:IsFixedSize;..." for the rows, a tab, then the columns,
    ''' sizes in percent of the sizer's size.
    ''' </summary>
    Public Class C1Sizer
        Inherits Panel
        Implements ISupportInitialize

        Private ReadOnly cells As New Dictionary(Of Control, Rectangle)
        Private _gridDefinition As String
        Private _splitterWidth As Integer = 4
        Private initializing As Boolean
        Private justSet As Band
        Private dragBands As List(Of Band)
        Private dragIndex As Integer
        Private dragFrom As Integer

        Public Sub New()
            Padding = New Padding(4)
        End Sub

        Public ReadOnly Property Border As New Border
        Public ReadOnly Property Gradient As New Gradient
        Public ReadOnly Property Grid As New Grid
        Public Property ImageAlignment As ImageAlignment

        Public Property GridDefinition As String
            Get
                Return _gridDefinition
            End Get
            Set(ByVal value As String)
                _gridDefinition = value
                If Not initializing Then MakeGrid()
            End Set
        End Property

        Public Property SplitterWidth As Integer
            Get
                Return _splitterWidth
            End Get
            Set(ByVal value As Integer)
                _splitterWidth = value
                PerformLayout()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            initializing = False
            MakeGrid()
        End Sub

        Private Sub MakeGrid()
            Dim parts() As String = (_gridDefinition & ControlChars.Tab).Split(ControlChars.Tab)
            MakeBands(Grid.Rows, parts(0), Height)
            MakeBands(Grid.Columns, parts(1), Width)
            cells.Clear()
            If Grid.Rows.Count > 0 AndAlso Grid.Columns.Count > 0 Then
                Dim xs = Starts(Grid.Columns, Area.Left), ys = Starts(Grid.Rows, Area.Top)
                For Each child As Control In Controls
                    Place(child, xs, ys)
                Next
            End If
            PerformLayout()
        End Sub

        Private Sub MakeBands(ByVal bands As List(Of Band), ByVal definition As String, ByVal length As Integer)
            bands.Clear()
            For Each band In definition.Split(";"c).Where(Function(b) b <> "")
                Dim f() As String = band.Split(":"c)
                bands.Add(New Band(Me) With {._size = CInt(Val(f(0)) * length / 100), .IsSplitter = CBool(f(1)), .IsFixedSize = CBool(f(2))})
            Next
        End Sub

        Friend Sub BandChanged(ByVal band As Band)
            justSet = band
            PerformLayout()
            justSet = Nothing
        End Sub

        Private ReadOnly Property Area As Rectangle
            Get
                Dim r = ClientRectangle, t = Border.Thickness, p = Padding
                Return Rectangle.FromLTRB(r.Left + t.Left + p.Left, r.Top + t.Top + p.Top, r.Right - t.Right - p.Right, r.Bottom - t.Bottom - p.Bottom)
            End Get
        End Property

        ''' <summary>
        ''' Where each band starts, and after the last one where a further band would start.
        ''' </summary>
        Private Function Starts(ByVal bands As List(Of Band), ByVal start As Integer) As Integer()
            Dim result(bands.Count) As Integer
            result(0) = start
            For i = 0 To bands.Count - 1
                result(i + 1) = result(i) + bands(i)._size + SplitterWidth
            Next
            Return result
        End Function

        ''' <summary>
        ''' Gives the free bands (not fixed, not the one just set) what the others leave of the length, in
        ''' proportion to their sizes (equally when all are 0); the last free band takes what rounding leaves.
        ''' </summary>
        Private Sub Fit(ByVal bands As List(Of Band), ByVal length As Integer)
            Dim free = bands.Where(Function(b) Not b.IsFixedSize AndAlso b IsNot justSet).ToList()
            If free.Count = 0 Then Return
            Dim rest As Integer = length - SplitterWidth * (bands.Count - 1) - bands.Except(free).Sum(Function(b) b._size)
            Dim total As Integer = free.Sum(Function(b) b._size)
            For Each band In free
                band._size = If(total > 0, CInt(band._size * Math.Max(rest, 0) / total), Math.Max(rest, 0) \ free.Count)
            Next
            free.Last()._size = Math.Max(0, free.Last()._size + rest - free.Sum(Function(b) b._size))
        End Sub

        ''' <summary>
        ''' Gives the child the cells from the band nearest its left/top edge to the band nearest its
        ''' right/bottom edge.
        ''' </summary>
        Private Sub Place(ByVal child As Control, ByVal xs() As Integer, ByVal ys() As Integer)
            Dim left = Nearest(xs, child.Left, 0, xs.Length - 2), top = Nearest(ys, child.Top, 0, ys.Length - 2)
            cells(child) = Rectangle.FromLTRB(left, top, Nearest(xs, child.Right + SplitterWidth, left + 1, xs.Length - 1),
                                              Nearest(ys, child.Bottom + SplitterWidth, top + 1, ys.Length - 1))
        End Sub

        Private Shared Function Nearest(ByVal starts() As Integer, ByVal value As Integer, ByVal first As Integer, ByVal last As Integer) As Integer
            Dim best As Integer = first
            For i = first To last
                If Math.Abs(starts(i) - value) < Math.Abs(starts(best) - value) Then best = i
            Next
            Return best
        End Function

        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            If initializing OrElse Grid.Rows.Count = 0 OrElse Grid.Columns.Count = 0 Then Return
            Fit(Grid.Rows, Area.Height)
            Fit(Grid.Columns, Area.Width)
            Dim xs = Starts(Grid.Columns, Area.Left), ys = Starts(Grid.Rows, Area.Top)
            For Each child As Control In Controls
                If child.Dock <> DockStyle.None Then Continue For
                If Not cells.ContainsKey(child) Then Place(child, xs, ys)
                Dim c As Rectangle = cells(child)
                child.SetBounds(xs(c.Left), ys(c.Top), xs(c.Right) - SplitterWidth - xs(c.Left), ys(c.Bottom) - SplitterWidth - ys(c.Top))
            Next
        End Sub

        Protected Overrides Sub OnControlRemoved(ByVal e As ControlEventArgs)
            cells.Remove(e.Control)
            MyBase.OnControlRemoved(e)
        End Sub

        ''' <summary>
        ''' A press in the gap after a splitter band starts a drag that moves space between it and the next band.
        ''' </summary>
        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            dragBands = Grid.Rows
            dragFrom = e.Y
            dragIndex = SplitterAt(Grid.Rows, Area.Top, e.Y)
            If dragIndex < 0 Then
                dragBands = Grid.Columns
                dragFrom = e.X
                dragIndex = SplitterAt(Grid.Columns, Area.Left, e.X)
            End If
            If dragIndex < 0 Then dragBands = Nothing
        End Sub

        ''' <summary>
        ''' The splitter band whose following gap holds the point, or -1.
        ''' </summary>
        Private Function SplitterAt(ByVal bands As List(Of Band), ByVal start As Integer, ByVal at As Integer) As Integer
            Dim pos = Starts(bands, start)
            For i = 0 To bands.Count - 2
                If bands(i).IsSplitter AndAlso at >= pos(i + 1) - SplitterWidth AndAlso at < pos(i + 1) Then Return i
            Next
            Return -1
        End Function

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If dragBands Is Nothing Then Return
            Dim here As Integer = If(dragBands Is Grid.Rows, e.Y, e.X)
            Dim first = dragBands(dragIndex), second = dragBands(dragIndex + 1)
            Dim moved As Integer = Math.Max(-first._size, Math.Min(here - dragFrom, second._size))
            first._size += moved
            second._size -= moved
            dragFrom += moved
            PerformLayout()
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            dragBands = Nothing
        End Sub

        Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
            MyBase.OnPaintBackground(e)
            Dim r As Rectangle = ClientRectangle, t As Padding = Border.Thickness
            If Not Gradient.BackColor2.IsEmpty AndAlso r.Width > 0 AndAlso r.Height > 0 Then
                Using brush As New Drawing2D.LinearGradientBrush(r, BackColor, Gradient.BackColor2, 90.0F)
                    e.Graphics.FillRectangle(brush, r)
                End Using
            End If
            Using brush As New SolidBrush(Border.Color)
                e.Graphics.FillRectangles(brush, {New Rectangle(0, 0, r.Width, t.Top), New Rectangle(0, r.Height - t.Bottom, r.Width, t.Bottom),
                                                  New Rectangle(0, 0, t.Left, r.Height), New Rectangle(r.Width - t.Right, 0, t.Right, r.Height)})
            End Using
        End Sub
    End Class

End Namespace
