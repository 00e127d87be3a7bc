' Stand-in for ComponentOne's print document (C1.C1Preview): the document, its page layout and outline, and its HTML.
Imports System.Text

Namespace C1.C1Preview

    ''' <summary>
    ''' A document built in code: render objects in Body in document order, an outline pointing at some of
    ''' them, a base style and the page layout. Its pages end only at the page breaks it holds.
    ''' </summary>
    Public Class C1PrintDocument
        Public ReadOnly Property Body As New RenderArea
        Public ReadOnly Property Outlines As New OutlineNodeCollection
        Public ReadOnly Property PageLayout As New PageLayout
        Public ReadOnly Property Style As New Style
        Public Property DefaultUnit As UnitTypeEnum

        Public Sub StartDoc()
            Clear()
        End Sub

        ' EndDoc and Reflow have nothing to do: nothing is laid out in pages.
        Public Sub EndDoc()
        End Sub

        Public Sub Reflow()
        End Sub

        Public Sub Clear()
            Body.Children.Clear()
            Outlines.Clear()
        End Sub

        ''' <summary>
        ''' What is shown, page by page: the page header, the page's objects, the page footer. A page ends at a
        ''' page break, BreakBefore on an object of the body or BreakAfter on one or on the last object in it;
        ''' pages have no size here, so none is split by its length.
        ''' </summary>
        Friend Function Pages() As List(Of RenderObject())
            Dim bodies As New List(Of List(Of RenderObject)) From {New List(Of RenderObject)}
            For Each ro As RenderObject In Body.Children
                If ro.BreakBefore = BreakEnum.Page AndAlso bodies.Last().Count > 0 Then bodies.Add(New List(Of RenderObject))
                bodies.Last().Add(ro)
                If EndsPage(ro) Then bodies.Add(New List(Of RenderObject))
            Next
            If bodies.Count > 1 AndAlso bodies.Last().Count = 0 Then bodies.RemoveAt(bodies.Count - 1)
            Return bodies.Select(Function(b) {PageLayout.PageHeader}.Concat(b).Concat({PageLayout.PageFooter}).Where(Function(ro) ro IsNot Nothing).ToArray()).ToList()
        End Function

        Private Shared Function EndsPage(ByVal ro As RenderObject) As Boolean
            Return ro.BreakAfter = BreakEnum.Page OrElse (ro.Children.Count > 0 AndAlso EndsPage(ro.Children.Last()))
        End Function

        ''' <summary>The text with its page-number tags, [PageNo] and [PageCount], filled in.</summary>
        Friend Shared Function WithPageNumbers(ByVal text As String, ByVal page As Integer, ByVal count As Integer) As String
            Return text?.Replace("[PageNo]", page.ToString()).Replace("[PageCount]", count.ToString())
        End Function

        ''' <summary>
        ''' The document as one HTML page: the outline as a list of links, then the pages one after the other
        ''' with each object's font, colour and alignment, tables as tables and images as PNG data.
        ''' </summary>
        Public Function ToHtml() As String
            Dim html As New StringBuilder("<!DOCTYPE html><html><head><meta charset=""utf-8""></head><body>")
            Dim anchors As New Dictionary(Of RenderObject, String)
            WriteOutline(html, Outlines, anchors)
            Dim pages As List(Of RenderObject()) = Me.Pages()
            For page As Integer = 1 To pages.Count
                For Each ro As RenderObject In pages(page - 1)
                    Write(html, ro, Style.Over(New Style), anchors, page, pages.Count)
                Next
            Next
            Return html.Append("</body></html>").ToString()
        End Function

        Private Shared Sub WriteOutline(ByVal html As StringBuilder, ByVal nodes As OutlineNodeCollection, ByVal anchors As Dictionary(Of RenderObject, String))
            If nodes.Count = 0 Then Return
            html.Append("<ul>")
            For Each node As OutlineNode In nodes
                anchors(node.Target) = "outline" & anchors.Count
                html.AppendFormat("<li><a href=""#{0}"">{1}</a>", anchors(node.Target), Net.WebUtility.HtmlEncode(node.Text))
                WriteOutline(html, node.Children, anchors)
            Next
            html.Append("</ul>")
        End Sub

        Private Shared Sub Write(ByVal html As StringBuilder, ByVal ro As RenderObject, ByVal outer As Style, ByVal anchors As Dictionary(Of RenderObject, String),
                                 ByVal page As Integer, ByVal pageCount As Integer)
            Dim s As Style = ro.Style.Over(outer)
            html.AppendFormat("<div{0} style=""{1}"">", If(anchors.ContainsKey(ro), " id=""" & anchors(ro) & """", ""), s.Css())
            If TypeOf ro Is RenderTable Then
                Dim row As Integer = -1
                html.Append("<table>")
                For Each shown In DirectCast(ro, RenderTable).Shown(s)
                    If shown.Row <> row Then html.Append(If(row < 0, "<tr>", "</tr><tr>"))
                    row = shown.Row
                    html.AppendFormat("<td colspan=""{0}"" style=""{1}"">", shown.Cell.SpanCols, shown.Style.Css())
                    If shown.Cell.RenderObject IsNot Nothing Then Write(html, shown.Cell.RenderObject, shown.Style, anchors, page, pageCount)
                    html.Append("</td>")
                Next
                html.Append(If(row < 0, "</table>", "</tr></table>"))
            ElseIf TypeOf ro Is RenderImage AndAlso DirectCast(ro, RenderImage).Image IsNot Nothing Then
                Using png As New IO.MemoryStream
                    DirectCast(ro, RenderImage).Image.Save(png, Imaging.ImageFormat.Png)
                    html.AppendFormat("<img style=""max-width:100%"" src=""data:image/png;base64,{0}"">", Convert.ToBase64String(png.ToArray()))
                End Using
            ElseIf TypeOf ro Is RenderParagraph Then
                For Each run As ParagraphText In DirectCast(ro, RenderParagraph).Content
                    Dim tag As String = If(run.Position = TextPositionEnum.Subscript, "sub", "span")
                    html.AppendFormat("<{0} style=""{1}"">", tag, run.Style.Over(s).Css())
                    WriteText(html, WithPageNumbers(run.Text, page, pageCount), run.Hyperlink)
                    html.AppendFormat("</{0}>", tag)
                Next
            Else
                WriteText(html, WithPageNumbers(ro.PlainText(), page, pageCount), TryCast(ro, RenderText)?.Hyperlink)
            End If
            For Each child As RenderObject In ro.Children
                Write(html, child, s, anchors, page, pageCount)
            Next
            html.Append("</div>")
        End Sub

        Private Shared Sub WriteText(ByVal html As StringBuilder, ByVal text As String, ByVal link As C1Hyperlink)
            If text Is Nothing Then Return
            text = Net.WebUtility.HtmlEncode(text).Replace(vbCrLf, "<br>").Replace(vbLf, "<br>")
            If link Is Nothing Then html.Append(text) Else html.AppendFormat("<a href=""{0}"">{1}</a>", Net.WebUtility.HtmlEncode(link.Target.Address), text)
        End Sub
    End Class

    Public Class PageLayout
        Public ReadOnly Property PageSettings As New C1PageSettings
        Public Property PageHeader As RenderObject
        Public Property PageFooter As RenderObject
        Public Property Watermark As RenderObject
    End Class

    Public Class C1PageSettings
        Public Property PaperKind As Printing.PaperKind = Printing.PaperKind.A4
        Public Property Landscape As Boolean
        Public Property TopMargin As Unit
        Public Property BottomMargin As Unit
        Public Property LeftMargin As Unit
        Public Property RightMargin As Unit

        ' The project uses A4 paper only.
        Public ReadOnly Property Width As Unit
            Get
                Return New Unit(If(Landscape, 297, 210), UnitTypeEnum.Mm)
            End Get
        End Property

        Public ReadOnly Property Height As Unit
            Get
                Return New Unit(If(Landscape, 210, 297), UnitTypeEnum.Mm)
            End Get
        End Property
    End Class

    Public Class OutlineNodeCollection
        Inherits List(Of OutlineNode)

        ''' <summary>An entry with this text pointing at target.</summary>
        Public Overloads Function Add(ByVal text As String, ByVal target As RenderObject) As OutlineNode
            Dim node As New OutlineNode With {.Text = text, .Target = target}
            Add(node)
            Return node
        End Function
    End Class

    Public Class OutlineNode
        Friend Text As String, Target As RenderObject
        Public ReadOnly Property Children As New OutlineNodeCollection
    End Class

End Namespace

' Imported by the reports (TheReport.vb); nothing in it is used.
Namespace C1.C1Preview.DataEngine
End Namespace
