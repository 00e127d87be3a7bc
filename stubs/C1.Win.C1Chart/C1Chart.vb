' Stand-in for ComponentOne C1Chart (C1.Win.C1Chart.C1Chart): a plain chart control that draws what the code puts in it
' (bars, stacked or side by side, high-low lines, or a pie; axes, alarm zones, labels, legend, header), on screen and
' through GetImage.
Namespace C1.Win.C1Chart

    Public Class C1Chart
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Public ReadOnly Property ChartArea As Area
        Public ReadOnly Property ChartGroups As New ChartGroups
        Public ReadOnly Property ChartLabels As New ChartLabels
        Public ReadOnly Property Header As New Title
        Public ReadOnly Property Legend As New Legend
        Public ReadOnly Property Style As New Style
        Public ReadOnly Property ToolTip As New ChartToolTip
        ''' <summary>The designer's saved layout. Held only.</summary>
        Public Property PropBag As String = ""

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.ResizeRedraw Or
                     ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
            ChartArea = New Area(Me)
            ChartLabels.LabelsCollection.Chart = Me
            ChartGroups(0).ChartData.SeriesList.Chart = Me
            ChartGroups(1).ChartData.SeriesList.Chart = Me
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        ''' <summary>The chart drawn on a new bitmap of the given size (the control's size when empty).</summary>
        Public Function GetImage(Optional ByVal size As Size = Nothing) As Image
            If size.IsEmpty Then size = Me.Size
            Dim bmp As New Bitmap(Math.Max(size.Width, 1), Math.Max(size.Height, 1))
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(If(BackColor.A < 255, Color.White, BackColor))
                Render(g, bmp.Size, False)
            End Using
            Return bmp
        End Function

        Public Function GetImage(ByVal format As Imaging.ImageFormat) As Image
            Return GetImage()
        End Function

        ''' <summary>Puts the chart's image on the clipboard.</summary>
        Public Sub SaveImage(ByVal format As Imaging.ImageFormat, ByVal size As Size)
            Clipboard.SetImage(GetImage(size))
        End Sub

        Public Function ChartRegionFromCoord(ByVal x As Integer, ByVal y As Integer) As ChartRegionEnum
            Return If(Legend.Bounds.Contains(x, y), ChartRegionEnum.Legend, ChartRegionEnum.ChartArea)
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Render(e.Graphics, ClientSize, True)
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            ' A handler may have hidden a series or pulled out a slice.
            MyBase.OnMouseUp(e)
            Invalidate()
        End Sub

        ''' <summary>The value range of the shown data (stacks summed), widened to take in 0 and rounded out.</summary>
        Friend Function DataRange() As (Lo As Double, Hi As Double)
            Dim lo, hi As Double
            For gi As Integer = 0 To 1
                Dim grp As ChartGroup = ChartGroups(gi)
                If grp.ChartType = Chart2DTypeEnum.Pie Then Continue For
                Dim sums As New Dictionary(Of Integer, Double)
                For Each s As ChartDataSeries In grp.ChartData.SeriesList
                    If s.Display <> SeriesDisplayEnum.Show Then Continue For
                    For j As Integer = 0 To s.Y.Length - 1
                        Dim v As Double = s.Y.Num(j), v1 As Double = If(j < s.Y1.Length, s.Y1.Num(j), v)
                        If grp.Stacked AndAlso IsBar(grp, s) Then
                            Dim key As Integer = 2 * j + If(v < 0, 1, 0), t As Double
                            sums.TryGetValue(key, t)
                            v += t
                            sums(key) = v
                            v1 = v
                        End If
                        lo = Math.Min(lo, Math.Min(v, v1))
                        hi = Math.Max(hi, Math.Max(v, v1))
                    Next
                Next
            Next
            If hi <= lo Then hi = lo + 1
            Dim stp As Double = NiceStep(hi - lo)
            Return (Math.Floor(lo / stp) * stp, Math.Ceiling(hi / stp) * stp)
        End Function

        Private Shared Function NiceStep(ByVal range As Double) As Double
            Dim raw As Double = range / 5, mag As Double = 10 ^ Math.Floor(Math.Log10(raw)), f As Double = raw / mag
            Return mag * If(f <= 1, 1, If(f <= 2, 2, If(f <= 5, 5, 10)))
        End Function

        Private Shared Function IsBar(ByVal grp As ChartGroup, ByVal s As ChartDataSeries) As Boolean
            Return grp.ChartType = Chart2DTypeEnum.Bar AndAlso s.Y1.Length = 0
        End Function

        ''' <summary>The category span (point index ± half the cluster) of one series' bar at one point.</summary>
        Private Shared Function Slot(ByVal grp As ChartGroup, ByVal si As Integer, ByVal pi As Integer) As (Lo As Double, Hi As Double)
            Dim list As ChartDataSeriesCollection = grp.ChartData.SeriesList
            Dim w As Double = grp.Bar.ClusterWidth / 100.0
            Dim bars As List(Of ChartDataSeries) = list.Where(Function(s) s.Display = SeriesDisplayEnum.Show AndAlso IsBar(grp, s)).ToList()
            Dim q As Integer = If(si >= 0 AndAlso si < list.Count, bars.IndexOf(list(si)), -1)
            If grp.Stacked OrElse q < 0 Then Return (pi - w / 2, pi + w / 2)
            Return (pi - w / 2 + q * w / bars.Count, pi - w / 2 + (q + 1) * w / bars.Count)
        End Function

        Private Sub Render(ByVal g As Graphics, ByVal size As Size, ByVal onScreen As Boolean)
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Dim area As New RectangleF(4, 4, size.Width - 8, size.Height - 8)

            If Header.Text <> "" Then
                Dim h As Single = g.MeasureString(Header.Text, Style.Font).Height
                If Header.Location.IsEmpty Then
                    DrawText(g, Header.Text, Style.Font, Style.ForeColor, New RectangleF(area.X, area.Y, area.Width, h))
                Else
                    DrawText(g, Header.Text, Style.Font, Style.ForeColor, New RectangleF(Header.Location, New SizeF(size.Width, h)), False, StringAlignment.Near)
                End If
                area = RectangleF.FromLTRB(area.Left, area.Top + h + 2, area.Right, area.Bottom)
            End If

            area = DrawLegend(g, area, onScreen)

            Dim anchors As New Dictionary(Of (Integer, Integer, Integer), PointF)
            Dim toPixel As Func(Of Double, Double, PointF) = Nothing
            Dim pie As Integer = Array.FindIndex({0, 1}, Function(i) ChartGroups(i).ChartType = Chart2DTypeEnum.Pie AndAlso ChartGroups(i).ChartData.SeriesList.Count > 0)
            If pie >= 0 Then
                DrawPie(g, pie, area, onScreen, anchors)
            Else
                toPixel = DrawPlot(g, area)
            End If

            For Each lb As Label In ChartLabels.LabelsCollection
                If Not lb.Visible Then Continue For
                Dim d As AttachMethodData = lb.AttachMethodData, a As PointF
                If lb.AttachMethod = AttachMethodEnum.Coordinate Then
                    a = New PointF(CSng(d.X), CSng(d.Y))
                ElseIf Not anchors.TryGetValue((d.GroupIndex, d.SeriesIndex, d.PointIndex), a) Then
                    If toPixel Is Nothing OrElse d.GroupIndex < 0 OrElse d.GroupIndex > 1 Then Continue For
                    Dim sl = Slot(ChartGroups(d.GroupIndex), d.SeriesIndex, d.PointIndex)
                    a = toPixel((sl.Lo + sl.Hi) / 2, d.Y)
                End If
                DrawLabel(g, lb, a)
            Next
        End Sub

        ''' <summary>Draws the legend (series with LegendEntry; hidden ones greyed) and returns the area left over.</summary>
        Private Function DrawLegend(ByVal g As Graphics, ByVal area As RectangleF, ByVal onScreen As Boolean) As RectangleF
            If onScreen Then
                Legend.Bounds = Rectangle.Empty
                Legend.Entries.Clear()
            End If
            Dim entries As New List(Of (Group As Integer, Series As Integer, Data As ChartDataSeries))
            For gi As Integer = 0 To 1
                Dim list As ChartDataSeriesCollection = ChartGroups(gi).ChartData.SeriesList
                For si As Integer = 0 To list.Count - 1
                    If list(si).LegendEntry Then entries.Add((gi, si, list(si)))
                Next
            Next
            If Not Legend.Visible OrElse entries.Count = 0 Then Return area

            Dim f As Font = Legend.Style.Font, lineH As Single = f.GetHeight(g) + 4
            Dim widths As List(Of Single) = entries.Select(Function(e) g.MeasureString(e.Data.Label, f).Width + lineH + 6).ToList()
            Dim east As Boolean = Legend.Compass = CompassEnum.East
            Dim w As Single = If(east, widths.Max(), area.Width)
            ' Entries flow left to right and wrap; to the east each one takes its own row.
            Dim boxes As New List(Of RectangleF), x As Single = 0, y As Single = 0
            For Each ew As Single In widths
                If x > 0 AndAlso x + ew > w Then
                    x = 0
                    y += lineH
                End If
                boxes.Add(New RectangleF(x, y, ew, lineH))
                x += ew
            Next
            Dim h As Single = y + lineH
            Dim origin As PointF = If(east, New PointF(area.Right - w, area.Top + (area.Height - h) / 2), New PointF(area.Left, area.Bottom - h))
            If onScreen Then Legend.Bounds = Rectangle.Round(New RectangleF(origin, New SizeF(w, h)))

            For i As Integer = 0 To entries.Count - 1
                Dim b As RectangleF = boxes(i), s As ChartDataSeries = entries(i).Data
                b.Offset(origin)
                Using br As New SolidBrush(s.LineStyle.Color)
                    g.FillRectangle(br, b.X + 2, b.Y + 2, lineH - 4, lineH - 4)
                End Using
                DrawText(g, s.Label, f, If(s.Display = SeriesDisplayEnum.Show, Legend.Style.ForeColor, Color.Gray),
                         RectangleF.FromLTRB(b.X + lineH, b.Y, b.Right, b.Bottom), False, StringAlignment.Near)
                If onScreen Then Legend.Entries.Add((Rectangle.Round(b), entries(i).Group, entries(i).Series))
            Next
            Return If(east, New RectangleF(area.X, area.Y, area.Width - w - 6, area.Height), New RectangleF(area.X, area.Y, area.Width, area.Height - h - 4))
        End Function

        ''' <summary>One slice per shown data point, from Pie.Start; a series' Offset pulls its slices out.</summary>
        Private Sub DrawPie(ByVal g As Graphics, ByVal gi As Integer, ByVal area As RectangleF, ByVal onScreen As Boolean,
                            ByVal anchors As Dictionary(Of (Integer, Integer, Integer), PointF))
            Dim grp As ChartGroup = ChartGroups(gi), list As ChartDataSeriesCollection = grp.ChartData.SeriesList
            If onScreen Then grp.Slices.Clear()
            Dim slices As New List(Of (Series As Integer, Point As Integer, Value As Double))
            For si As Integer = 0 To list.Count - 1
                If list(si).Display <> SeriesDisplayEnum.Show Then Continue For
                For j As Integer = 0 To list(si).Y.Length - 1
                    If list(si).Y.Num(j) > 0 Then slices.Add((si, j, list(si).Y.Num(j)))
                Next
            Next
            Dim total As Double = slices.Sum(Function(s) s.Value), d As Single = Math.Min(area.Width, area.Height) - 20
            If total <= 0 OrElse d < 2 Then Return
            Dim angle As Single = grp.Pie.Start
            For Each sl In slices
                Dim s As ChartDataSeries = list(sl.Series), sweep As Single = CSng(360 * sl.Value / total)
                Dim mid As Double = (angle + sweep / 2) * Math.PI / 180, cos As Single = CSng(Math.Cos(mid)), sin As Single = CSng(Math.Sin(mid))
                Dim r As New RectangleF(area.X + (area.Width - d) / 2 + cos * s.Offset, area.Y + (area.Height - d) / 2 + sin * s.Offset, d, d)
                Dim shape As New Drawing2D.GraphicsPath
                shape.AddPie(r.X, r.Y, r.Width, r.Height, angle, sweep)
                Using br As New SolidBrush(s.LineStyle.Color)
                    g.FillPath(br, shape)
                End Using
                If grp.ShowOutline Then g.DrawPath(Pens.Black, shape)
                anchors((gi, sl.Series, sl.Point)) = New PointF(r.X + d / 2 + cos * d * 0.3F, r.Y + d / 2 + sin * d * 0.3F)
                If onScreen Then grp.Slices.Add((sl.Series, sl.Point, shape))
                angle += sweep
            Next
        End Sub

        ''' <summary>Axes, alarm zones, grid, bars and high-low lines. Returns the (category, value) to pixel mapping.</summary>
        Private Function DrawPlot(ByVal g As Graphics, ByVal area As RectangleF) As Func(Of Double, Double, PointF)
            Dim ax As Axis = ChartArea.AxisX, ay As Axis = ChartArea.AxisY, inv As Boolean = ChartArea.Inverted
            Dim all As List(Of ChartDataSeries) = {0, 1}.SelectMany(Function(i) ChartGroups(i).ChartData.SeriesList).ToList()
            Dim n As Integer = Math.Max(1, all.Select(Function(s) Math.Max(s.X.Length, s.Y.Length)).DefaultIfEmpty(0).Max())
            Dim named As ChartDataSeries = all.FirstOrDefault(Function(s) s.X.Length > 0)
            Dim cats As String() = Enumerable.Range(0, n).Select(Function(j) If(named IsNot Nothing AndAlso j < named.X.Length, Convert.ToString(named.X(j)), "")).ToArray()
            Dim lo As Double = ay.Min, hi As Double = ay.Max
            If hi <= lo Then hi = lo + 1
            Dim stp As Double = NiceStep(hi - lo)
            Dim annos As New List(Of Double)
            If ay.ShowsLabels Then
                For k As Double = Math.Ceiling(lo / stp) To Math.Floor(hi / stp)
                    annos.Add(Math.Round(k * stp, 10))
                Next
            End If

            ' Room beside the plot for the value annotations, the value axis title and the category labels.
            Dim af As Font = ay.Font, cf As Font = ax.Font, rot As Boolean = ax.AnnotationRotation <> 0 AndAlso Not inv
            Dim yTitle As Single = If(ay.Visible AndAlso ay.Text <> "", af.GetHeight(g) + 2, 0)
            Dim annoW As Single = If(annos.Count > 0, annos.Max(Function(v) g.MeasureString(v.ToString("#,##0.###"), af).Width), 0)
            Dim annoH As Single = If(annos.Count > 0, af.GetHeight(g), 0)
            Dim plot As RectangleF, catH As Single
            If Not inv Then
                Dim left As Single = yTitle + annoW + 4, slotW As Single = (area.Width - left - 8) / n
                If ax.ShowsLabels Then catH = Math.Min(area.Height / 3, cats.Max(Function(c) If(rot, g.MeasureString(c, cf).Width, g.MeasureString(c, cf, CInt(Math.Max(slotW, 1))).Height)))
                plot = New RectangleF(area.X + left, area.Y + 6, area.Width - left - 8, area.Height - catH - 12)
            Else
                Dim left As Single = If(ax.ShowsLabels, Math.Min(area.Width / 3, cats.Max(Function(c) g.MeasureString(c, cf).Width)), 0) + 4
                plot = New RectangleF(area.X + left, area.Y + 6, area.Width - left - 8, area.Height - annoH - yTitle - 12)
            End If
            If plot.Width < 2 OrElse plot.Height < 2 Then Return Nothing

            Dim P As Func(Of Double, Double, PointF) =
                Function(c As Double, v As Double)
                    Dim fc As Single = CSng((c + 0.5) / n), fv As Single = CSng((v - lo) / (hi - lo))
                    Return If(inv, New PointF(plot.Left + fv * plot.Width, plot.Top + fc * plot.Height),
                                   New PointF(plot.Left + fc * plot.Width, plot.Bottom - fv * plot.Height))
                End Function
            Dim Box As Func(Of Double, Double, Double, Double, RectangleF) =
                Function(c0 As Double, v0 As Double, c1 As Double, v1 As Double)
                    Dim a As PointF = P(c0, v0), b As PointF = P(c1, v1)
                    Return RectangleF.FromLTRB(Math.Min(a.X, b.X), Math.Min(a.Y, b.Y), Math.Max(a.X, b.X), Math.Max(a.Y, b.Y))
                End Function

            g.SetClip(plot)
            For Each z As AlarmZone In ChartArea.PlotArea.AlarmZones
                If Not z.Visible Then Continue For
                Dim r As RectangleF = Box(z.NearExtent, z.LowerExtent, z.FarExtent, z.UpperExtent)
                If inv Then r.Inflate(Math.Max(0, z.MinHeight - r.Width) / 2, 0) Else r.Inflate(0, Math.Max(0, z.MinHeight - r.Height) / 2)
                Using br As New SolidBrush(z.BackColor)
                    g.FillRectangle(br, r)
                End Using
            Next
            If ay.GridMajor.Visible Then
                Dim sp As Double = If(IsNumeric(ay.GridMajor.Spacing) AndAlso CDbl(ay.GridMajor.Spacing) > 0, CDbl(ay.GridMajor.Spacing), stp)
                Using pen As New Pen(ay.GridMajor.Color, ay.GridMajor.Thickness)
                    For k As Double = Math.Ceiling(lo / sp) To Math.Floor(hi / sp)
                        g.DrawLine(pen, P(-0.5, k * sp), P(n - 0.5, k * sp))
                    Next
                End Using
            End If

            For gi As Integer = 0 To 1
                Dim grp As ChartGroup = ChartGroups(gi), list As ChartDataSeriesCollection = grp.ChartData.SeriesList
                Dim sums(2 * n - 1) As Double   ' running stack tops: positives at 2j, negatives at 2j+1
                For si As Integer = 0 To list.Count - 1
                    Dim s As ChartDataSeries = list(si)
                    If s.Display <> SeriesDisplayEnum.Show Then Continue For
                    If IsBar(grp, s) Then
                        Using br As New SolidBrush(s.LineStyle.Color)
                            For j As Integer = 0 To Math.Min(n, s.Y.Length) - 1
                                Dim v As Double = s.Y.Num(j), base As Double = 0, sl = Slot(grp, si, j)
                                If grp.Stacked Then
                                    Dim key As Integer = 2 * j + If(v < 0, 1, 0)
                                    base = sums(key)
                                    sums(key) += v
                                End If
                                Dim r As RectangleF = Box(sl.Lo, base, sl.Hi, base + v)
                                g.FillRectangle(br, r)
                                If grp.ShowOutline Then g.DrawRectangle(Pens.Black, r.X, r.Y, r.Width, r.Height)
                            Next
                        End Using
                    Else
                        Using pen As New Pen(s.LineStyle.Color, Math.Max(1, s.LineStyle.Thickness))
                            For j As Integer = 0 To Math.Min(n, Math.Min(s.Y.Length, s.Y1.Length)) - 1
                                g.DrawLine(pen, P(j, s.Y.Num(j)), P(j, s.Y1.Num(j)))
                            Next
                        End Using
                    End If
                Next
            Next
            g.ResetClip()

            If ay.Visible Then
                Using pen As New Pen(ay.ForeColor, ay.Thickness)
                    g.DrawLine(pen, P(If(inv, n - 0.5, -0.5), lo), P(If(inv, n - 0.5, -0.5), hi))
                End Using
                For Each v As Double In annos
                    Dim pt As PointF = P(-0.5, v)
                    DrawText(g, v.ToString("#,##0.###"), af, ay.ForeColor,
                             If(inv, New RectangleF(pt.X - 40, plot.Bottom + 2, 80, annoH), New RectangleF(plot.Left - annoW - 4, pt.Y - annoH / 2, annoW, annoH)),
                             False, If(inv, StringAlignment.Center, StringAlignment.Far))
                Next
                If yTitle > 0 Then
                    DrawText(g, ay.Text, af, ay.ForeColor, If(inv, New RectangleF(plot.Left, plot.Bottom + annoH + 4, plot.Width, yTitle),
                                                               New RectangleF(area.Left, plot.Top, yTitle, plot.Height)), Not inv)
                End If
            End If
            If ax.Visible Then
                Dim origin As Double = Math.Min(Math.Max(0, lo), hi)
                Using pen As New Pen(ax.ForeColor, ax.Thickness)
                    g.DrawLine(pen, P(-0.5, origin), P(n - 0.5, origin))
                End Using
                If ax.ShowsLabels Then
                    For j As Integer = 0 To n - 1
                        Dim a As PointF = P(j - 0.5, lo), b As PointF = P(j + 0.5, lo)
                        DrawText(g, cats(j), cf, ax.ForeColor,
                                 If(inv, RectangleF.FromLTRB(area.Left, a.Y, plot.Left - 4, b.Y), New RectangleF(a.X, plot.Bottom + 2, b.X - a.X, catH)),
                                 rot, If(inv OrElse rot, StringAlignment.Far, StringAlignment.Center))
                    Next
                End If
            End If
            Return P
        End Function

        ''' <summary>A label's box beside its attach point a, as its Compass and Offset say; image and text inside.</summary>
        Private Shared Sub DrawLabel(ByVal g As Graphics, ByVal lb As Label, ByVal a As PointF)
            Dim st As Style = lb.Style
            If lb.Text = "" AndAlso lb.Image Is Nothing AndAlso lb.Size.IsEmpty Then Return
            Dim sz As SizeF = If(lb.Size.IsEmpty, g.MeasureString(lb.Text, st.Font) + New SizeF(4, 2), lb.Size)
            Dim compass As String = lb.Compass.ToString()
            Dim dx As Integer = If(compass.EndsWith("East"), 1, If(compass.EndsWith("West"), -1, 0)), dy As Integer = If(compass.StartsWith("North"), -1, 0)
            Dim r As New RectangleF(a.X + dx * lb.Offset + (dx - 1) * sz.Width / 2, a.Y + dy * lb.Offset + (dy - 1) * sz.Height / 2, sz.Width, sz.Height)
            Using br As New SolidBrush(st.BackColor)
                g.FillRectangle(br, r)
            End Using
            If lb.Image IsNot Nothing Then
                g.DrawImage(lb.Image, If(st.ImageAlignment = AlignImageEnum.Stretch, r, New RectangleF(r.Right - r.Height, r.Top, r.Height, r.Height)))
            End If
            DrawText(g, lb.Text, st.Font, st.ForeColor, r)
            If st.Border.BorderStyle = BorderStyleEnum.Solid Then g.DrawRectangle(Pens.Black, r.X, r.Y, r.Width, r.Height)
            If st.Border.BorderStyle = BorderStyleEnum.Raised Then ControlPaint.DrawBorder3D(g, Rectangle.Round(r), Border3DStyle.Raised)
        End Sub

        Private Shared Sub DrawText(ByVal g As Graphics, ByVal text As String, ByVal font As Font, ByVal color As Color, ByVal r As RectangleF,
                                    Optional ByVal vertical As Boolean = False, Optional ByVal align As StringAlignment = StringAlignment.Center)
            Using br As New SolidBrush(color), sf As New StringFormat With {.Alignment = align, .LineAlignment = StringAlignment.Center}
                If vertical Then
                    Dim state As Drawing2D.GraphicsState = g.Save()
                    g.TranslateTransform(r.X + r.Width / 2, r.Y + r.Height / 2)
                    g.RotateTransform(-90)
                    g.DrawString(text, font, br, New RectangleF(-r.Height / 2, -r.Width / 2, r.Height, r.Width), sf)
                    g.Restore(state)
                Else
                    g.DrawString(text, font, br, r, sf)
                End If
            End Using
        End Sub

    End Class

End Namespace
