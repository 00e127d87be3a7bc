' Stand-in for ComponentOne C1.Win.C1TrueDBGrid.C1TrueDBGrid: a DataGridView bound to a DataTable that raises the TrueDBGrid's row, cell-style, edit and delete events.
Namespace C1.Win.C1TrueDBGrid

    Public Enum DirectionAfterEnterEnum
        MoveDown
    End Enum

    Public Enum LineStyleEnum
        None
    End Enum

    Public Enum MultiSelectEnum
        None
    End Enum

    Public Enum VisualStyle
        Office2007Blue
    End Enum

    Public Class RowColChangeEventArgs
        Inherits EventArgs
    End Class

    Public Class ColEventArgs
        Inherits EventArgs
    End Class

    Public Class CancelEventArgs
        Inherits EventArgs
        Public Property Cancel As Boolean
    End Class

    Public Class BeforeColEditEventArgs
        Inherits CancelEventArgs
        Public Property Column As C1DisplayColumn
    End Class

    Public Class FetchCellStyleEventArgs
        Inherits EventArgs
        Public Property CellStyle As Style
        Public Property Column As C1DisplayColumn
        Public Property Row As Integer
    End Class

    Public Class PreviewInfo
        Public Property Location As Point
        Public Property Size As Size
        Public Property ZoomFactor As Double
    End Class

    Public Class PrintInfo
        Public Property PageSettings As Printing.PageSettings
    End Class

    Public Class GridLines
        Public Property Color As Color
        Public Property Style As LineStyleEnum
    End Class

    ''' <summary>
    ''' A DataGridViewCellStyle; the selected style sets its selection colours. BackColor2 is kept only.
    ''' </summary>
    Public Class Style
        Private ReadOnly _style As DataGridViewCellStyle
        Private ReadOnly _selected As Boolean

        Friend Sub New(ByVal style As DataGridViewCellStyle, ByVal selected As Boolean)
            _style = style
            _selected = selected
        End Sub

        Public Property BackColor2 As Color

        Public Property BackColor As Color
            Get
                Return If(_selected, _style.SelectionBackColor, _style.BackColor)
            End Get
            Set(ByVal value As Color)
                If _selected Then _style.SelectionBackColor = value Else _style.BackColor = value
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return If(_selected, _style.SelectionForeColor, _style.ForeColor)
            End Get
            Set(ByVal value As Color)
                If _selected Then _style.SelectionForeColor = value Else _style.ForeColor = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A column's data, read and written in the current row.
    ''' </summary>
    Public Class C1DataColumn
        Private ReadOnly _column As DataGridViewColumn

        Friend Sub New(ByVal column As DataGridViewColumn)
            _column = column
        End Sub

        Public Property NumberFormat As String
            Get
                Return _column.DefaultCellStyle.Format
            End Get
            Set(ByVal value As String)
                _column.DefaultCellStyle.Format = value
            End Set
        End Property

        Public ReadOnly Property Value As Object
            Get
                Return _column.DataGridView.CurrentRow.Cells(_column.Index).Value
            End Get
        End Property

        Public Property Text As String
            Get
                Return Convert.ToString(Value)
            End Get
            Set(ByVal value As String)
                CType(_column.DataGridView.CurrentRow.DataBoundItem, DataRowView).Row(_column.DataPropertyName) = value
            End Set
        End Property
    End Class

    Public Class C1DisplayColumn
        Private ReadOnly _column As DataGridViewColumn

        Friend Sub New(ByVal column As DataGridViewColumn)
            _column = column
        End Sub

        ''' <summary>
        ''' The caption.
        ''' </summary>
        Public ReadOnly Property Name As String
            Get
                Return _column.Name
            End Get
        End Property

        Public ReadOnly Property DataColumn As C1DataColumn
            Get
                Return New C1DataColumn(_column)
            End Get
        End Property
    End Class

    Public Class Split
        Private ReadOnly _grid As DataGridView

        Friend Sub New(ByVal grid As DataGridView)
            _grid = grid
        End Sub

        Public Property ColumnCaptionHeight As Integer
            Get
                Return _grid.ColumnHeadersHeight
            End Get
            Set(ByVal value As Integer)
                _grid.ColumnHeadersHeight = value
            End Set
        End Property

        Public ReadOnly Property DisplayColumns As List(Of C1DisplayColumn)
            Get
                Return _grid.Columns.Cast(Of DataGridViewColumn)().Select(Function(c) New C1DisplayColumn(c)).ToList()
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Binds a DataTable with SetDataBinding. PropBag, when set, lays out the columns as "DataField=Caption"
    ''' entries separated by ";" (fields not listed are not shown); otherwise every table column is shown under its
    ''' name. Row counts the shown rows from 0; RowBookmark gives a row's index in the table.
    ''' </summary>
    Public Class C1TrueDBGrid
        Inherits DataGridView

        ''' <summary>
        ''' Set while SetDataBinding runs, which raises no RowColChange.
        ''' </summary>
        Private _binding As Boolean

        Public Sub New()
            AllowUserToAddRows = False
            AutoGenerateColumns = False
            DefaultCellStyle.SelectionBackColor = Color.LightSteelBlue
            DefaultCellStyle.SelectionForeColor = SystemColors.ControlText
        End Sub

        Public Event RowColChange As EventHandler(Of RowColChangeEventArgs)
        Public Event FetchCellStyle As EventHandler(Of FetchCellStyleEventArgs)
        Public Event BeforeColEdit As EventHandler(Of BeforeColEditEventArgs)
        Public Event AfterColEdit As EventHandler(Of ColEventArgs)
        Public Event BeforeDelete As EventHandler(Of CancelEventArgs)

        Public Property AllowSort As Boolean = True
        Public Property CaptionHeight As Integer
        Public Property DirectionAfterEnter As DirectionAfterEnterEnum
        Public Property EmptyRows As Boolean
        Public Property FetchRowStyles As Boolean
        Public Property GroupByCaption As String
        Public Shadows Property MultiSelect As MultiSelectEnum
        Public Property PropBag As String
        Public Property VisualStyle As VisualStyle
        Public ReadOnly Property Images As New List(Of Image)
        Public ReadOnly Property PreviewInfo As New PreviewInfo
        Public ReadOnly Property PrintInfo As New PrintInfo
        Public ReadOnly Property RowDivider As New GridLines

        Public ReadOnly Property SelectedStyle As Style
            Get
                Return New Style(DefaultCellStyle, True)
            End Get
        End Property

        Public Property RowHeight As Integer
            Get
                Return RowTemplate.Height
            End Get
            Set(ByVal value As Integer)
                RowTemplate.Height = value
            End Set
        End Property

        Public ReadOnly Property Splits(ByVal index As Integer) As Split
            Get
                Return New Split(Me)
            End Get
        End Property

        ''' <summary>
        ''' The column whose caption or data field is name, or Nothing.
        ''' </summary>
        Public Shadows ReadOnly Property Columns(ByVal name As String) As C1DataColumn
            Get
                For Each c As DataGridViewColumn In MyBase.Columns
                    If c.Name = name OrElse c.DataPropertyName = name Then Return New C1DataColumn(c)
                Next
                Return Nothing
            End Get
        End Property

        Public Property Row As Integer
            Get
                Return CurrentCellAddress.Y
            End Get
            Set(ByVal value As Integer)
                If value >= 0 AndAlso value < RowCount AndAlso ColumnCount > 0 Then CurrentCell = Rows(value).Cells(Math.Max(CurrentCellAddress.X, 0))
            End Set
        End Property

        ''' <summary>
        ''' The row's DataRowView.
        ''' </summary>
        Default Public Shadows ReadOnly Property Item(ByVal row As Integer) As Object
            Get
                Return Rows(row).DataBoundItem
            End Get
        End Property

        Default Public Shadows ReadOnly Property Item(ByVal row As Integer, ByVal col As Integer) As Object
            Get
                Return Rows(row).Cells(col).Value
            End Get
        End Property

        Public Function RowBookmark(ByVal row As Integer) As Integer
            Dim view As DataRowView = CType(Rows(row).DataBoundItem, DataRowView)
            Return view.DataView.Table.Rows.IndexOf(view.Row)
        End Function

        Public Sub SetDataBinding(ByVal dataSource As Object, ByVal dataMember As String, ByVal holdFields As Boolean)
            _binding = True
            Me.DataSource = Nothing
            MyBase.Columns.Clear()
            Dim table As DataTable = CType(dataSource, DataTable)
            Dim layout As IEnumerable(Of String) = If(String.IsNullOrWhiteSpace(PropBag), table.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName), PropBag.Split(";"c))
            For Each entry As String In layout
                Dim parts() As String = entry.Split("="c)
                MyBase.Columns.Add(New DataGridViewTextBoxColumn With {
                    .DataPropertyName = parts(0).Trim(),
                    .Name = parts(parts.Length - 1).Trim(),
                    .HeaderText = parts(parts.Length - 1).Trim(),
                    .SortMode = If(AllowSort, DataGridViewColumnSortMode.Automatic, DataGridViewColumnSortMode.NotSortable)})
            Next
            Me.DataSource = table
            Row = 0
            _binding = False
        End Sub

        ''' <summary>
        ''' Commits the current row's pending edits to the data source.
        ''' </summary>
        Public Sub UpdateData()
            EndEdit()
            If DataSource IsNot Nothing Then BindingContext(DataSource).EndCurrentEdit()
        End Sub

        Protected Overrides Sub OnCurrentCellChanged(ByVal e As EventArgs)
            MyBase.OnCurrentCellChanged(e)
            If Not _binding AndAlso CurrentCellAddress.Y >= 0 Then RaiseEvent RowColChange(Me, New RowColChangeEventArgs())
        End Sub

        ''' <summary>
        ''' A click on a row's header makes that row the current one, as a click on one of its cells does.
        ''' </summary>
        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            Dim hit As HitTestInfo = HitTest(e.X, e.Y)
            If hit.Type = DataGridViewHitTestType.RowHeader Then Row = hit.RowIndex
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnCellFormatting(ByVal e As DataGridViewCellFormattingEventArgs)
            MyBase.OnCellFormatting(e)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            RaiseEvent FetchCellStyle(Me, New FetchCellStyleEventArgs With {.CellStyle = New Style(e.CellStyle, False), .Column = New C1DisplayColumn(MyBase.Columns(e.ColumnIndex)), .Row = e.RowIndex})
        End Sub

        Protected Overrides Sub OnCellBeginEdit(ByVal e As DataGridViewCellCancelEventArgs)
            Dim args As New BeforeColEditEventArgs With {.Column = New C1DisplayColumn(MyBase.Columns(e.ColumnIndex))}
            RaiseEvent BeforeColEdit(Me, args)
            e.Cancel = args.Cancel
            MyBase.OnCellBeginEdit(e)
        End Sub

        ''' <summary>
        ''' Raised once the grid has finished ending the edit, so handlers may rebind it.
        ''' </summary>
        Protected Overrides Sub OnCellEndEdit(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellEndEdit(e)
            BeginInvoke(New Action(Sub() RaiseEvent AfterColEdit(Me, New ColEventArgs())))
        End Sub

        Protected Overrides Sub OnUserDeletingRow(ByVal e As DataGridViewRowCancelEventArgs)
            Dim args As New CancelEventArgs()
            RaiseEvent BeforeDelete(Me, args)
            e.Cancel = args.Cancel
            MyBase.OnUserDeletingRow(e)
        End Sub
    End Class

End Namespace
