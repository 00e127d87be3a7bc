' Stand-in for ComponentOne's print preview (C1.Win.C1Preview): shows a C1PrintDocument's content plainly and exports it as HTML.
Imports System.ComponentModel
Imports C1.C1Preview

Namespace C1.Win.C1Preview

    ''' <summary>
    ''' The document's outline on the left, its content in the preview pane, and an Export button above that
    ''' writes the document's HTML (the one format the stand-in produces) when the export options list it.
    ''' </summary>
    Public Class C1PrintPreviewControl
        Inherits Panel
        Implements ISupportInitialize

        Public ReadOnly Property PreviewPane As New C1PreviewPane
        Public ReadOnly Property PreviewOutlineView As New TreeView
        Public ReadOnly Property PreviewThumbnailView As New C1PreviewThumbnailView
        Public ReadOnly Property PreviewTextSearchPanel As New Panel
        Public ReadOnly Property ToolBars As New ToolBarsGroup
        Public Property AvailablePreviewActions As C1PreviewActionFlags
        Private ReadOnly exportButton As New ToolStripButton("Export...") With {.Enabled = False}
        Private shownDocument As C1PrintDocument

        Public Sub New()
            Dim side As New Panel With {.Dock = DockStyle.Left, .Width = 165}
            side.Controls.Add(PreviewOutlineView)
            Dim strip As New ToolStrip
            strip.Items.Add(exportButton)
            Controls.AddRange({PreviewPane, side, strip})
            AddHandler PreviewOutlineView.AfterSelect, Sub(sender, e) PreviewPane.Reveal(e.Node.Tag)
            AddHandler exportButton.Click, AddressOf Export
        End Sub

        ''' <summary>The C1PrintDocument shown.</summary>
        Public Property Document As Object
            Get
                Return shownDocument
            End Get
            Set(ByVal value As Object)
                shownDocument = value
                PreviewPane.Display(shownDocument)
                PreviewOutlineView.Nodes.Clear()
                AddNodes(PreviewOutlineView.Nodes, shownDocument.Outlines)
                PreviewOutlineView.ExpandAll()
                exportButton.Enabled = PreviewPane.ExportOptions.Content.Any(Function(o) o.ProviderName = "HtmlExportProvider")
            End Set
        End Property

        Private Shared Sub AddNodes(ByVal nodes As TreeNodeCollection, ByVal outline As OutlineNodeCollection)
            For Each entry As OutlineNode In outline
                Dim node As TreeNode = nodes.Add(entry.Text)
                node.Tag = entry.Target
                AddNodes(node.Nodes, entry.Children)
            Next
        End Sub

        Private Sub Export(ByVal sender As Object, ByVal e As EventArgs)
            Using dialog As New SaveFileDialog With {.Filter = "HTML page (*.html)|*.html", .FileName = "Report.html"}
                If dialog.ShowDialog(Me) = DialogResult.OK Then IO.File.WriteAllText(dialog.FileName, shownDocument.ToHtml())
            End Using
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' The document's content one object under the other: text as labels, tables as grids of cells, images
    ''' as pictures, areas as stacks of their children.
    ''' </summary>
    Public Class C1PreviewPane
        Inherits FlowLayoutPanel
        Implements ISupportInitialize

        Public ReadOnly Property ExportOptions As New ExportOptionsHolder
        Public Property IntegrateExternalTools As Boolean
        Public Property PageLayout As PageLayoutEnum
        Private ReadOnly views As New Dictionary(Of RenderObject, Control)

        Public Sub New()
            Dock = DockStyle.Fill
            AutoScroll = True
            FlowDirection = FlowDirection.TopDown
            WrapContents = False
            BackColor = Color.White
        End Sub

        Friend Sub Display(ByVal document As C1PrintDocument)
            SuspendLayout()
            While Controls.Count > 0
                Controls(0).Dispose()
            End While
            views.Clear()
            Dim pages As List(Of RenderObject()) = document.Pages()
            For page As Integer = 1 To pages.Count
                For Each ro As RenderObject In pages(page - 1)
                    Controls.Add(View(ro, document.Style.Over(New Style), Math.Max(ClientSize.Width - 40, 300), page, pages.Count))
                Next
            Next
            ResumeLayout()
        End Sub

        ''' <summary>Scrolls to the view of a render object.</summary>
        Friend Sub Reveal(ByVal target As Object)
            Dim v As Control = Nothing
            If target IsNot Nothing AndAlso views.TryGetValue(DirectCast(target, RenderObject), v) Then ScrollControlIntoView(v)
        End Sub

        Private Function View(ByVal ro As RenderObject, ByVal outer As Style, ByVal width As Integer, ByVal page As Integer, ByVal pageCount As Integer) As Control
            Dim s As Style = ro.Style.Over(outer)
            Dim table As RenderTable = TryCast(ro, RenderTable)
            Dim image As Image = TryCast(ro, RenderImage)?.Image
            Dim text As String = C1PrintDocument.WithPageNumbers(ro.PlainText(), page, pageCount)
            Dim v As Control
            If table IsNot Nothing Then
                Dim grid As New TableLayoutPanel With {.AutoSize = True, .ColumnCount = table.Cols.Count, .RowCount = table.Rows.Count, .CellBorderStyle = TableLayoutPanelCellBorderStyle.Single}
                grid.SuspendLayout()
                For Each shown In table.Shown(s)
                    If shown.Cell.RenderObject Is Nothing Then Continue For
                    Dim cell As Control = View(shown.Cell.RenderObject, shown.Style, width \ Math.Max(1, grid.ColumnCount), page, pageCount)
                    grid.Controls.Add(cell, shown.Col, shown.Row)
                    grid.SetColumnSpan(cell, shown.Cell.SpanCols)
                Next
                grid.ResumeLayout()
                v = grid
            ElseIf image IsNot Nothing Then
                Dim w As Integer = Math.Min(image.Width, width)
                v = New PictureBox With {.Image = image, .SizeMode = PictureBoxSizeMode.Zoom, .Size = New Size(w, image.Height * w \ image.Width)}
            ElseIf text IsNot Nothing Then
                Dim align As Integer = If(s.TextAlignHorz, AlignHorzEnum.Left)
                v = New Label With {.Text = text, .AutoSize = True, .MaximumSize = New Size(width, 0), .UseMnemonic = False, .Font = s.FullFont(), .ForeColor = If(s.TextColor, ForeColor),
                    .TextAlign = {ContentAlignment.TopLeft, ContentAlignment.TopCenter, ContentAlignment.TopRight}(align),
                    .Anchor = {AnchorStyles.Left, AnchorStyles.None, AnchorStyles.Right}(align) Or AnchorStyles.Top}
            Else
                v = New FlowLayoutPanel With {.AutoSize = True, .WrapContents = False,
                    .FlowDirection = If(ro.Stacking = StackingRulesEnum.InlineLeftToRight, FlowDirection.LeftToRight, FlowDirection.TopDown)}
            End If
            For Each child As RenderObject In ro.Children
                v.Controls.Add(View(child, s, width, page, pageCount))
            Next
            views(ro) = v
            Return v
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Holds the designer's thumbnail settings; the stand-in has no pages to show as thumbnails.</summary>
    Public Class C1PreviewThumbnailView
        Inherits ListView
        Public Property ThumbnailSize As Size
        Public Property UseImageAsThumbnail As Boolean
    End Class

    ''' <summary>The export formats the designer lists; only HtmlExportProvider is offered.</summary>
    Public Class ExportOptionsHolder
        Public Property Content As ExporterOptions() = {}
    End Class

    Public Class ExporterOptions
        Public ReadOnly Property ProviderName As String

        Public Sub New(ByVal providerName As String, ByVal optionsFormClassName As String, ByVal ParamArray flags As Boolean())
            Me.ProviderName = providerName
        End Sub
    End Class

    ''' <summary>The designer's File buttons (Open, Reflow); the designer hides both, so they are not on the strip.</summary>
    Public Class ToolBarsGroup
        Public ReadOnly Property File As New FileToolBar
    End Class

    Public Class FileToolBar
        Public ReadOnly Property Open As New ToolStripButton
        Public ReadOnly Property Reflow As New ToolStripButton
    End Class

    Public Enum C1PreviewActionFlags
        None
    End Enum

    Public Enum PageLayoutEnum
        [Default]
    End Enum

End Namespace
