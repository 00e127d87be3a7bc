' Stand-in for ComponentOne C1.Win.C1FlexGrid: the rows, columns, styles, tree nodes, event arguments and enums of C1FlexGrid.
Namespace C1.Win.C1FlexGrid

    Public Enum AggregateEnum
        Sum
    End Enum

    <Flags>
    Public Enum AggregateFlags
        ExcludeNodes = 1
    End Enum

    Public Enum AllowDraggingEnum
        None
    End Enum

    Public Enum BorderStyleEnum
        None
    End Enum

    Public Enum CellStyleEnum
        Subtotal0
        Subtotal1
    End Enum

    <Flags>
    Public Enum FileFlags
        IncludeFixedCells = 1
    End Enum

    Public Enum FileFormatEnum
        TextComma
    End Enum

    Public Enum TextAlignEnum
        LeftCenter = DataGridViewContentAlignment.MiddleLeft
        CenterCenter = DataGridViewContentAlignment.MiddleCenter
    End Enum

    <Flags>
    Public Enum TreeStyleFlags
        Lines = 1
        Symbols = 2
        ButtonBar = 4
        Leaf = 8
        Complete = 15
    End Enum

    Public Enum VisualStyle
        Office2007Blue
    End Enum

    Public Class RowColEventArgs
        Inherits EventArgs
        Public Property Cancel As Boolean
    End Class

    Public Structure CellRange
        Public r1 As Integer
        Public r2 As Integer
    End Structure

    ''' <summary>
    ''' Wraps a DataGridViewCellStyle, so a style given to cells, rows or headers changes them when it changes.
    ''' </summary>
    Public Class CellStyle
        Friend ReadOnly Dgv As DataGridViewCellStyle
        Private ReadOnly _grid As DataGridView

        Friend Sub New(ByVal style As DataGridViewCellStyle, Optional ByVal grid As DataGridView = Nothing)
            Dgv = style
            _grid = grid
        End Sub

        Public Property BackColor As Color
            Get
                Return Dgv.BackColor
            End Get
            Set(ByVal value As Color)
                Dgv.BackColor = value
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return Dgv.ForeColor
            End Get
            Set(ByVal value As Color)
                Dgv.ForeColor = value
            End Set
        End Property

        Public Property Font As Font
            Get
                Return If(Dgv.Font, Control.DefaultFont)
            End Get
            Set(ByVal value As Font)
                Dgv.Font = value
            End Set
        End Property

        Public Property TextAlign As TextAlignEnum
            Get
                Return CType(Dgv.Alignment, TextAlignEnum)
            End Get
            Set(ByVal value As TextAlignEnum)
                Dgv.Alignment = CType(value, DataGridViewContentAlignment)
            End Set
        End Property

        Public Property WordWrap As Boolean
            Get
                Return Dgv.WrapMode = DataGridViewTriState.True
            End Get
            Set(ByVal value As Boolean)
                Dgv.WrapMode = If(value, DataGridViewTriState.True, DataGridViewTriState.False)
            End Set
        End Property

        ''' <summary>
        ''' Borders are the grid's: only the Normal style reaches them.
        ''' </summary>
        Public ReadOnly Property Border As CellBorder
            Get
                Return New CellBorder(_grid)
            End Get
        End Property
    End Class

    Public Class CellBorder
        Private ReadOnly _grid As DataGridView

        Friend Sub New(ByVal grid As DataGridView)
            _grid = grid
        End Sub

        Public WriteOnly Property Style As BorderStyleEnum
            Set(ByVal value As BorderStyleEnum)
                If _grid IsNot Nothing Then _grid.CellBorderStyle = If(value = BorderStyleEnum.None, DataGridViewCellBorderStyle.None, DataGridViewCellBorderStyle.Single)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Styles by name: Normal is the grid's cell style, Fixed the headers' style; other names are made when first asked for.
    ''' </summary>
    Public Class CellStyleCollection
        Private ReadOnly _styles As New Dictionary(Of String, CellStyle)(StringComparer.OrdinalIgnoreCase)

        Friend Sub New(ByVal grid As C1FlexGrid)
            _styles("Normal") = New CellStyle(grid.DefaultCellStyle, grid)
            _styles("Fixed") = New CellStyle(grid.ColumnHeadersDefaultCellStyle)
        End Sub

        Default Public ReadOnly Property Item(ByVal name As String) As CellStyle
            Get
                If Not _styles.ContainsKey(name) Then Add(name)
                Return _styles(name)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal style As CellStyleEnum) As CellStyle
            Get
                Return Item(style.ToString())
            End Get
        End Property

        Public ReadOnly Property Normal As CellStyle
            Get
                Return Item("Normal")
            End Get
        End Property

        Public Function Add(ByVal name As String) As CellStyle
            _styles(name) = New CellStyle(New DataGridViewCellStyle())
            Return _styles(name)
        End Function
    End Class

    Public Class Column
        Inherits DataGridViewTextBoxColumn

        Public Property AllowMerging As Boolean

        Public Property AllowEditing As Boolean
            Get
                Return Not [ReadOnly]
            End Get
            Set(ByVal value As Boolean)
                [ReadOnly] = Not value
            End Set
        End Property

        Public Property AllowSorting As Boolean
            Get
                Return SortMode <> DataGridViewColumnSortMode.NotSortable
            End Get
            Set(ByVal value As Boolean)
                SortMode = If(value, DataGridViewColumnSortMode.Automatic, DataGridViewColumnSortMode.NotSortable)
            End Set
        End Property

        Public Property Caption As String
            Get
                Return HeaderText
            End Get
            Set(ByVal value As String)
                HeaderText = value
            End Set
        End Property

        Public Property Format As String
            Get
                Return DefaultCellStyle.Format
            End Get
            Set(ByVal value As String)
                DefaultCellStyle.Format = value
            End Set
        End Property

        Public Property WidthDisplay As Integer
            Get
                Return Width
            End Get
            Set(ByVal value As Integer)
                Width = value
            End Set
        End Property
    End Class

    Public Class ColumnCollection
        Private ReadOnly _grid As C1FlexGrid

        Friend Sub New(ByVal grid As C1FlexGrid)
            _grid = grid
        End Sub

        Public Property Fixed As Integer = 1

        Default Public ReadOnly Property Item(ByVal index As Integer) As Column
            Get
                Return CType(_grid.Columns(index), Column)
            End Get
        End Property

        Public Property Count As Integer
            Get
                Return _grid.ColumnCount
            End Get
            Set(ByVal value As Integer)
                Do While _grid.ColumnCount > value
                    _grid.Columns.RemoveAt(_grid.ColumnCount - 1)
                Loop
                Do While _grid.ColumnCount < value
                    _grid.Columns.Add(New Column())
                Loop
            End Set
        End Property

        Public Function IndexOf(ByVal name As String) As Integer
            Return If(_grid.Columns.Contains(name), _grid.Columns(name).Index, -1)
        End Function
    End Class

    ''' <summary>
    ''' Grid row: row 0 stands for the column headers, which have no DataGridViewRow.
    ''' </summary>
    Public Class Row
        Private ReadOnly _grid As C1FlexGrid
        Private ReadOnly _index As Integer
        Private ReadOnly _row As DataGridViewRow

        Friend Sub New(ByVal grid As C1FlexGrid, ByVal index As Integer)
            _grid = grid
            _index = index
            If index >= grid.Rows.Fixed Then _row = grid.DgvRows(index - grid.Rows.Fixed)
        End Sub

        Public Property Height As Integer
            Get
                Return If(_row Is Nothing, _grid.ColumnHeadersHeight, _row.Height)
            End Get
            Set(ByVal value As Integer)
                If _row Is Nothing Then _grid.ColumnHeadersHeight = value Else _row.Height = value
            End Set
        End Property

        Public Property IsNode As Boolean
            Get
                Return TypeOf _row.Tag Is Node
            End Get
            Set(ByVal value As Boolean)
                _row.Tag = If(value, New Node(_row), Nothing)
            End Set
        End Property

        Public ReadOnly Property Node As Node
            Get
                Return TryCast(_row.Tag, Node)
            End Get
        End Property

        Public ReadOnly Property Item(ByVal col As Integer) As Object
            Get
                Return _grid(_index, col)
            End Get
        End Property

        Public Property Style As CellStyle
            Get
                Return New CellStyle(_row.DefaultCellStyle)
            End Get
            Set(ByVal value As CellStyle)
                _row.DefaultCellStyle = value.Dgv
            End Set
        End Property

        Public ReadOnly Property StyleNew As CellStyle
            Get
                Return Style
            End Get
        End Property
    End Class

    Public Class RowCollection
        Private ReadOnly _grid As C1FlexGrid

        Friend Sub New(ByVal grid As C1FlexGrid)
            _grid = grid
        End Sub

        ''' <summary>
        ''' The header row.
        ''' </summary>
        Public ReadOnly Property Fixed As Integer = 1

        Default Public ReadOnly Property Item(ByVal index As Integer) As Row
            Get
                Return New Row(_grid, index)
            End Get
        End Property

        Public Property Count As Integer
            Get
                Return _grid.RowCount + Fixed
            End Get
            Set(ByVal value As Integer)
                Do While _grid.RowCount > value - Fixed
                    _grid.DgvRows.RemoveAt(_grid.RowCount - 1)
                Loop
                Do While _grid.RowCount < value - Fixed
                    _grid.DgvRows.Add()
                Loop
            End Set
        End Property

        ''' <summary>
        ''' At least the font's height plus 5 pixels: a DataGridView row lower than that shows no text.
        ''' </summary>
        Public Property DefaultSize As Integer
            Get
                Return _grid.RowTemplate.Height
            End Get
            Set(ByVal value As Integer)
                _grid.RowTemplate.Height = Math.Max(value, _grid.Font.Height + 5)
            End Set
        End Property

        Public Function Add() As Row
            Count += 1
            Return Item(Count - 1)
        End Function

        ''' <summary>
        ''' Inserts a node row at index; the rows from index on move down.
        ''' </summary>
        Public Function InsertNode(ByVal index As Integer, ByVal level As Integer) As Node
            _grid.DgvRows.Insert(index - Fixed, 1)
            Dim r As Row = Item(index)
            r.IsNode = True
            r.Node.Level = level
            Return r.Node
        End Function
    End Class

    Public Class Node
        Private ReadOnly _row As DataGridViewRow
        Private _collapsed As Boolean

        Friend Sub New(ByVal row As DataGridViewRow)
            _row = row
        End Sub

        Public Property Level As Integer

        Public Property Collapsed As Boolean
            Get
                Return _collapsed
            End Get
            Set(ByVal value As Boolean)
                _collapsed = value
                CType(_row.DataGridView, C1FlexGrid).ShowNodes()
            End Set
        End Property

        Friend Sub SetCollapsed(ByVal value As Boolean)
            _collapsed = value
        End Sub

        ''' <summary>
        ''' From the node's row to the last row before the next node of the same or a higher level.
        ''' </summary>
        Public Function GetCellRange() As CellRange
            Dim grid As C1FlexGrid = CType(_row.DataGridView, C1FlexGrid)
            Dim last As Integer = _row.Index
            Do While last + 1 < grid.RowCount
                Dim n As Node = TryCast(grid.DgvRows(last + 1).Tag, Node)
                If n IsNot Nothing AndAlso n.Level <= Level Then Exit Do
                last += 1
            Loop
            Return New CellRange With {.r1 = _row.Index + grid.Rows.Fixed, .r2 = last + grid.Rows.Fixed}
        End Function
    End Class

    ''' <summary>
    ''' The outline: Column shows each row's level indent and the nodes' [+]/[-]; Style and LineColor are kept only.
    ''' </summary>
    Public Class GridTree
        Private ReadOnly _grid As C1FlexGrid

        Friend Sub New(ByVal grid As C1FlexGrid)
            _grid = grid
        End Sub

        Public Property Column As Integer = -1
        Public Property Style As TreeStyleFlags
        Public Property LineColor As Color
        Public Property Indent As Integer = 16

        ''' <summary>
        ''' Expands the nodes above level and collapses those at level and below it.
        ''' </summary>
        Public Sub Show(ByVal level As Integer)
            For Each r As DataGridViewRow In _grid.DgvRows
                If TypeOf r.Tag Is Node Then CType(r.Tag, Node).SetCollapsed(CType(r.Tag, Node).Level >= level)
            Next
            _grid.ShowNodes()
        End Sub
    End Class

End Namespace
