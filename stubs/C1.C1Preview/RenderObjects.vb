' Stand-in for ComponentOne's print document (C1.C1Preview): the render objects a document is built of.
Namespace C1.C1Preview

    ''' <summary>
    ''' A piece of the document. Its children follow it in document order. Position, size, breaks and
    ''' splitting are held as given: the stand-in lays nothing out.
    ''' </summary>
    Public MustInherit Class RenderObject
        Public ReadOnly Property Children As New List(Of RenderObject)
        Public ReadOnly Property Style As New Style
        Public Property Name As String
        Public Property X As Unit
        Public Property Y As Unit
        Public Property Width As Unit
        Public Property Height As Unit
        Public Property BreakBefore As BreakEnum
        Public Property BreakAfter As BreakEnum
        Public Property KeepTogether As Object
        Public Property SplitVertBehavior As SplitBehaviorEnum
        Public Property Stacking As StackingRulesEnum

        ''' <summary>The object's own text, Nothing for objects that hold none.</summary>
        Friend Overridable Function PlainText() As String
            Return Nothing
        End Function
    End Class

    Public Class RenderArea
        Inherits RenderObject
    End Class

    Public Class RenderText
        Inherits RenderObject
        Friend ReadOnly Text As String
        Public Property Hyperlink As C1Hyperlink

        Public Sub New(ByVal text As String, Optional ByVal style As Style = Nothing)
            Me.Text = text
            Me.Style.Parent = style
        End Sub

        Public Sub New(ByVal text As String, ByVal font As Font)
            Me.Text = text
            Style.Font = font
        End Sub

        Friend Overrides Function PlainText() As String
            Return If(Text, "")
        End Function
    End Class

    ''' <summary>Text made of runs (ParagraphText), each with its own style, position and link.</summary>
    Public Class RenderParagraph
        Inherits RenderObject
        Public ReadOnly Property Content As New ParagraphObjectCollection

        Public Sub New(Optional ByVal style As Style = Nothing)
            Me.Style.Parent = style
        End Sub

        Public Sub New(ByVal font As Font)
            Style.Font = font
        End Sub

        Public Property Text As String
            Get
                Return PlainText()
            End Get
            Set(ByVal value As String)
                Content.Clear()
                Content.AddText(value)
            End Set
        End Property

        Friend Overrides Function PlainText() As String
            Return String.Concat(Content.Select(Function(run) run.Text))
        End Function
    End Class

    Public Class ParagraphObjectCollection
        Inherits List(Of ParagraphText)

        Public Sub AddText(ByVal text As String, Optional ByVal style As Style = Nothing)
            Add(New ParagraphText(text, style))
        End Sub

        Public Sub AddText(ByVal text As String, ByVal position As TextPositionEnum)
            Add(New ParagraphText(text) With {.Position = position})
        End Sub
    End Class

    Public Class ParagraphText
        Friend ReadOnly Text As String
        Friend ReadOnly Style As New Style
        Friend Position As TextPositionEnum
        Public Property Hyperlink As C1Hyperlink

        Public Sub New(ByVal text As String, Optional ByVal style As Style = Nothing)
            Me.Text = text
            Me.Style.Parent = style
        End Sub

        Public Sub New(ByVal text As String, ByVal font As Font)
            Me.Text = text
            Style.Font = font
        End Sub
    End Class

    Public Class RenderImage
        Inherits RenderObject
        Public Property Image As Image

        Public Sub New(Optional ByVal image As Image = Nothing)
            Me.Image = image
        End Sub
    End Class

    ''' <summary>RTF text; the stand-in shows its plain text.</summary>
    Public Class RenderRichText
        Inherits RenderObject
        Private ReadOnly rtf As String

        Public Sub New(ByVal rtf As String)
            Me.rtf = rtf
        End Sub

        Friend Overrides Function PlainText() As String
            Using box As New RichTextBox With {.Rtf = rtf}
                Return box.Text
            End Using
        End Function
    End Class

    Public MustInherit Class C1LinkTarget
        Friend Address As String
    End Class

    Public Class C1LinkTargetFile
        Inherits C1LinkTarget

        Public Sub New(ByVal fileName As String)
            Address = fileName
        End Sub
    End Class

    Public Class C1Hyperlink
        Friend ReadOnly Target As C1LinkTarget

        Public Sub New(ByVal target As C1LinkTarget)
            Me.Target = target
        End Sub
    End Class

    ''' <summary>
    ''' A table whose rows, columns and cells come into being when first reached: Cells(5, 2) makes the table
    ''' at least 6 rows by 3 columns.
    ''' </summary>
    Public Class RenderTable
        Inherits RenderObject
        Public ReadOnly Property Rows As New TableVectorCollection
        Public ReadOnly Property Cols As New TableVectorCollection
        Public ReadOnly Property Cells As New TableCellCollection(Me)
        Public ReadOnly Property RowGroups As New TableVectorGroupCollection
        Public ReadOnly Property CellStyle As New Style
        Public Property ColumnSizingMode As TableSizingModeEnum
        Public Property RowSizingMode As TableSizingModeEnum

        Public Sub New()
        End Sub

        Public Sub New(ByVal document As C1PrintDocument)
        End Sub

        ''' <summary>
        ''' The cells shown, row by row, each with the style it shows with when the table shows with style s:
        ''' hidden rows and columns and the cells under another's span left out.
        ''' </summary>
        Friend Iterator Function Shown(ByVal s As Style) As IEnumerable(Of (Row As Integer, Col As Integer, Cell As TableCell, Style As Style))
            For r As Integer = 0 To Rows.Count - 1
                Dim c As Integer = 0
                While Rows(r).Visible AndAlso c < Cols.Count
                    Dim cell As TableCell = Cells(r, c)
                    If Cols(c).Visible Then Yield (r, c, cell, cell.Style.Over(Cols(c).Style.Over(Rows(r).Style.Over(s))))
                    c += Math.Max(1, cell.SpanCols)
                End While
            Next
        End Function
    End Class

    Public Class TableCellCollection
        Private ReadOnly table As RenderTable
        Private ReadOnly cells As New Dictionary(Of Point, TableCell)

        Friend Sub New(ByVal table As RenderTable)
            Me.table = table
        End Sub

        Default Public ReadOnly Property Item(ByVal row As Integer, ByVal col As Integer) As TableCell
            Get
                Dim key As New Point(col, row)
                If Not cells.ContainsKey(key) Then cells(key) = New TableCell(table.Rows(row), table.Cols(col))
                Return cells(key)
            End Get
        End Property
    End Class

    ''' <summary>A cell holds one render object; Text and Image put a RenderText or RenderImage there.</summary>
    Public Class TableCell
        Private ReadOnly row, col As TableVector
        Public Property RenderObject As RenderObject
        Public Property SpanCols As Integer = 1
        Public ReadOnly Property Style As New Style

        Friend Sub New(ByVal row As TableVector, ByVal col As TableVector)
            Me.row = row
            Me.col = col
        End Sub

        Public Property Text As String
            Get
                Return TryCast(RenderObject, RenderText)?.Text
            End Get
            Set(ByVal value As String)
                RenderObject = New RenderText(value)
            End Set
        End Property

        Public WriteOnly Property Image As Image
            Set(ByVal value As Image)
                RenderObject = New RenderImage(value)
            End Set
        End Property

        Public ReadOnly Property IsVisible As Boolean
            Get
                Return row.Visible AndAlso col.Visible
            End Get
        End Property
    End Class

    ''' <summary>The rows or the columns of a table; Count is one past the highest reached.</summary>
    Public Class TableVectorCollection
        Private ReadOnly items As New List(Of TableVector)

        Default Public ReadOnly Property Item(ByVal index As Integer) As TableVector
            Get
                While items.Count <= index
                    items.Add(New TableVector)
                End While
                Return items(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property
    End Class

    Public Class TableVector
        Public ReadOnly Property Style As New Style
        Public Property Visible As Boolean = True
        Public Property Width As Unit
        Public Property Height As Unit
        Public Property SizingMode As TableSizingModeEnum
    End Class

    Public Class TableVectorGroupCollection
        Private ReadOnly groups As New Dictionary(Of Point, TableVectorGroup)

        ''' <summary>The group of count rows from first on.</summary>
        Default Public ReadOnly Property Item(ByVal first As Integer, ByVal count As Integer) As TableVectorGroup
            Get
                Dim key As New Point(first, count)
                If Not groups.ContainsKey(key) Then groups(key) = New TableVectorGroup
                Return groups(key)
            End Get
        End Property
    End Class

    Public Class TableVectorGroup
        Public Property PageHeader As Boolean
    End Class

End Namespace
