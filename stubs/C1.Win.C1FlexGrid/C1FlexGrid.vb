' Stand-in for ComponentOne C1.Win.C1FlexGrid.C1FlexGrid: a DataGridView with FlexGrid row numbering, outline tree and DataTable binding.
Namespace C1.Win.C1FlexGrid

    ''' <summary>
    ''' Row 0 is the fixed header row (the column headers); grid row r is DataGridView row r - 1. Columns below
    ''' Cols.Fixed are read-only and painted like the headers. A bound DataTable is copied into the cells in
    ''' DefaultView order, and a changed cell is written back to its DataRow (kept in the row's Tag; node rows
    ''' keep their Node there).
    ''' </summary>
    Public Class C1FlexGrid
        Inherits DataGridView

        Private _dataSource As Object
        Private _extendLastCol As Boolean

        Public Sub New()
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            RowHeadersVisible = False
            EnableHeadersVisualStyles = False
        End Sub

        Public Event BeforeEdit As EventHandler(Of RowColEventArgs)

        Public Property AllowAddNew As Boolean
        Public Property AllowDelete As Boolean
        Public Property AllowDragging As AllowDraggingEnum
        Public Property AllowEditing As Boolean = True
        Public Property AutoClipboard As Boolean
        Public Property ColumnInfo As String
        Public Property Redraw As Boolean = True
        Public Property VisualStyle As VisualStyle
        Public Shadows ReadOnly Property Rows As New RowCollection(Me)
        Public ReadOnly Property Cols As New ColumnCollection(Me)
        Public ReadOnly Property Styles As New CellStyleCollection(Me)
        Public ReadOnly Property Tree As New GridTree(Me)

        Friend ReadOnly Property DgvRows As DataGridViewRowCollection
            Get
                Return MyBase.Rows
            End Get
        End Property

        ''' <summary>
        ''' Row of the current cell (0 when there is none).
        ''' </summary>
        Public ReadOnly Property Row As Integer
            Get
                Return CurrentCellAddress.Y + Rows.Fixed
            End Get
        End Property

        Public ReadOnly Property MouseCol As Integer
            Get
                Dim p As Point = PointToClient(MousePosition)
                Return HitTest(p.X, p.Y).ColumnIndex
            End Get
        End Property

        Public Property ExtendLastCol As Boolean
            Get
                Return _extendLastCol
            End Get
            Set(ByVal value As Boolean)
                _extendLastCol = value
                If ColumnCount > 0 Then Columns(ColumnCount - 1).AutoSizeMode = If(value, DataGridViewAutoSizeColumnMode.Fill, DataGridViewAutoSizeColumnMode.NotSet)
            End Set
        End Property

        Default Public Shadows Property Item(ByVal row As Integer, ByVal col As Integer) As Object
            Get
                If row < Rows.Fixed Then Return Columns(col).HeaderText
                Return MyBase.Rows(row - Rows.Fixed).Cells(col).Value
            End Get
            Set(ByVal value As Object)
                If row < Rows.Fixed Then
                    Columns(col).HeaderText = Convert.ToString(value)
                Else
                    MyBase.Rows(row - Rows.Fixed).Cells(col).Value = value
                End If
            End Set
        End Property

        Default Public Shadows Property Item(ByVal row As Integer, ByVal colName As String) As Object
            Get
                Return Me(row, Cols.IndexOf(colName))
            End Get
            Set(ByVal value As Object)
                Me(row, Cols.IndexOf(colName)) = value
            End Set
        End Property

        ''' <summary>
        ''' A DataTable: one column per table column after the fixed ones, one row per DefaultView row.
        ''' </summary>
        Public Shadows Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(ByVal value As Object)
                _dataSource = value
                Clear()
                Dim table As DataTable = TryCast(value, DataTable)
                If table Is Nothing Then Return
                Cols.Count = Cols.Fixed
                For Each dc As DataColumn In table.Columns
                    Columns.Add(New Column With {.Name = dc.ColumnName, .HeaderText = dc.Caption, .DataPropertyName = dc.ColumnName, .ValueType = dc.DataType})
                Next
                For Each drv As DataRowView In table.DefaultView
                    Dim i As Integer = MyBase.Rows.Add((New Object(Cols.Fixed - 1) {}).Concat(drv.Row.ItemArray).ToArray())
                    MyBase.Rows(i).Tag = drv.Row
                Next
            End Set
        End Property

        Public Sub Clear()
            MyBase.Rows.Clear()
            Columns.Clear()
        End Sub

        Private Function CellAt(ByVal row As Integer, ByVal col As Integer) As DataGridViewCell
            If row < Rows.Fixed Then Return Columns(col).HeaderCell
            Return MyBase.Rows(row - Rows.Fixed).Cells(col)
        End Function

        Public Sub SetCellStyle(ByVal row As Integer, ByVal col As Integer, ByVal style As CellStyle)
            CellAt(row, col).Style = style.Dgv
            CellAt(row, col).Tag = style
        End Sub

        ''' <summary>
        ''' The style given to the cell by SetCellStyle, or Nothing.
        ''' </summary>
        Public Function GetCellStyle(ByVal row As Integer, ByVal col As Integer) As CellStyle
            Return TryCast(CellAt(row, col).Tag, CellStyle)
        End Function

        Public Sub AutoSizeCol(ByVal col As Integer)
            AutoResizeColumn(col)
        End Sub

        Public Sub AutoSizeCols(Optional ByVal col1 As Integer = 0, Optional ByVal col2 As Integer = -1, Optional ByVal extraSpace As Integer = 0)
            For c As Integer = col1 To If(col2 < 0, ColumnCount - 1, col2)
                AutoResizeColumn(c)
                Columns(c).Width += extraSpace
            Next
        End Sub

        ''' <summary>
        ''' First row from rowStart whose text in col equals (or, without fullMatch, starts with) text; -1 if none.
        ''' </summary>
        Public Function FindRow(ByVal text As String, ByVal rowStart As Integer, ByVal col As Integer, ByVal caseSensitive As Boolean, ByVal fullMatch As Boolean, ByVal wrap As Boolean) As Integer
            Dim comparison As StringComparison = If(caseSensitive, StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase)
            For r As Integer = rowStart To Rows.Count - 1
                Dim cell As String = Convert.ToString(Me(r, col))
                If If(fullMatch, cell.Equals(text, comparison), cell.StartsWith(text, comparison)) Then Return r
            Next
            Return -1
        End Function

        ''' <summary>
        ''' Sum of the numeric cells in the range; node rows are left out with ExcludeNodes.
        ''' </summary>
        Public Function Aggregate(ByVal func As AggregateEnum, ByVal row1 As Integer, ByVal col1 As Integer, ByVal row2 As Integer, ByVal col2 As Integer, ByVal flags As AggregateFlags) As Double
            Dim sum As Double = 0
            For r As Integer = row1 To row2
                If flags.HasFlag(AggregateFlags.ExcludeNodes) AndAlso Rows(r).IsNode Then Continue For
                For c As Integer = col1 To col2
                    If IsNumeric(Me(r, c)) Then sum += CDbl(Me(r, c))
                Next
            Next
            Return sum
        End Function

        Public Sub SaveGrid(ByVal fileName As String, ByVal format As FileFormatEnum, ByVal flags As FileFlags)
            SaveText(fileName, ",")
        End Sub

        ''' <summary>
        ''' Writes tab-separated text, which Excel opens.
        ''' </summary>
        Public Sub SaveExcel(ByVal fileName As String, ByVal flags As FileFlags)
            SaveText(fileName, vbTab)
        End Sub

        Private Sub SaveText(ByVal fileName As String, ByVal separator As String)
            Dim quote = Function(s As String) If(s.Contains(separator) OrElse s.Contains(""""), """" & s.Replace("""", """""") & """", s)
            Using writer As New IO.StreamWriter(fileName)
                For r As Integer = 0 To Rows.Count - 1
                    Dim row As Integer = r
                    writer.WriteLine(String.Join(separator, Enumerable.Range(0, ColumnCount).Select(Function(c) quote(Convert.ToString(Me(row, c))))))
                Next
            End Using
        End Sub

        ''' <summary>
        ''' Hides the rows under collapsed nodes (a node's rows run to the next node of the same or a higher level)
        ''' and widens the tree column to its outline.
        ''' </summary>
        Friend Sub ShowNodes()
            Dim hideLevel As Integer = -1
            Dim hasTree As Boolean = Tree.Column >= 0 AndAlso Tree.Column < ColumnCount
            Dim width As Integer = If(hasTree, Columns(Tree.Column).Width, 0)
            For Each r As DataGridViewRow In MyBase.Rows
                Dim node As Node = TryCast(r.Tag, Node)
                If node IsNot Nothing AndAlso node.Level <= hideLevel Then hideLevel = -1
                If hideLevel >= 0 AndAlso r.Index = CurrentCellAddress.Y Then CurrentCell = Nothing
                r.Visible = hideLevel < 0
                If hideLevel < 0 AndAlso node IsNot Nothing AndAlso node.Collapsed Then hideLevel = node.Level
                If r.Visible AndAlso hasTree Then width = Math.Max(width, TextRenderer.MeasureText(TreePrefix(r.Index) & Convert.ToString(r.Cells(Tree.Column).Value), If(r.DefaultCellStyle.Font, Font)).Width + 8)
            Next
            If hasTree Then Columns(Tree.Column).Width = width
        End Sub

        ''' <summary>
        ''' Indent of the row's tree level, then [+] or [-] on node rows.
        ''' </summary>
        Private Function TreePrefix(ByVal index As Integer) As String
            Dim node As Node = TryCast(MyBase.Rows(index).Tag, Node)
            Dim level As Integer = 0
            For i As Integer = index To 0 Step -1
                If TypeOf MyBase.Rows(i).Tag Is Node Then
                    level = CType(MyBase.Rows(i).Tag, Node).Level + If(i = index, 0, 1)
                    Exit For
                End If
            Next
            Return Space(level * Tree.Indent \ 4) & If(node Is Nothing, "", If(node.Collapsed, "[+] ", "[-] "))
        End Function

        Protected Overrides Sub OnCellFormatting(ByVal e As DataGridViewCellFormattingEventArgs)
            MyBase.OnCellFormatting(e)
            If e.RowIndex < 0 Then Return
            If e.ColumnIndex < Cols.Fixed Then e.CellStyle.BackColor = ColumnHeadersDefaultCellStyle.BackColor
            If e.ColumnIndex = Tree.Column Then
                e.Value = TreePrefix(e.RowIndex) & Convert.ToString(e.Value)
                e.FormattingApplied = True
            End If
        End Sub

        ''' <summary>
        ''' A click on a node's [+] or [-] expands or collapses it.
        ''' </summary>
        Protected Overrides Sub OnCellMouseClick(ByVal e As DataGridViewCellMouseEventArgs)
            MyBase.OnCellMouseClick(e)
            If e.RowIndex < 0 OrElse e.ColumnIndex <> Tree.Column Then Return
            Dim node As Node = TryCast(MyBase.Rows(e.RowIndex).Tag, Node)
            If node IsNot Nothing AndAlso e.X < TextRenderer.MeasureText(TreePrefix(e.RowIndex), Font).Width Then node.Collapsed = Not node.Collapsed
        End Sub

        Protected Overrides Sub OnCellBeginEdit(ByVal e As DataGridViewCellCancelEventArgs)
            Dim args As New RowColEventArgs With {.Cancel = Not AllowEditing OrElse e.ColumnIndex < Cols.Fixed}
            If Not args.Cancel Then RaiseEvent BeforeEdit(Me, args)
            e.Cancel = args.Cancel
            MyBase.OnCellBeginEdit(e)
        End Sub

        Protected Overrides Sub OnCellValueChanged(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellValueChanged(e)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim dataRow As DataRow = TryCast(MyBase.Rows(e.RowIndex).Tag, DataRow)
            Dim field As String = Columns(e.ColumnIndex).DataPropertyName
            If dataRow IsNot Nothing AndAlso field <> "" Then dataRow(field) = If(MyBase.Rows(e.RowIndex).Cells(e.ColumnIndex).Value, DBNull.Value)
        End Sub
    End Class

End Namespace
