''' <summary>
''' Pie chart control built on chtCarbonMixer. Initialise and InitialiseSpecial set the pie type,
''' label style and 3D view, and SetData then rebuilds the whole chart from a PieData table, with
''' one single-point series and one attached label per row. Mouse-up handling works on group 0, the
''' only group SetData fills: a left click on a legend entry hides or shows that series, and a left
''' click on a slice pulls it out or pushes it back. PieData is the row store that callers fill
''' before calling SetData.
''' </summary>
Public Class chtPie
    Inherits chtCarbonMixer
    Protected MyChartType As Common.chartType.ChtType = Common.chartType.ChtType.Pie

    Public Overloads Sub Initialise()
        ' No clsCmData is given here, because this chart gets its values through SetData; the last
        ' two arguments are the max and min defaults, which the single-bar charts pass in the same
        ' positions.
        Dim notNeeded As CarbonMixerDataEngine.clsCmData = Nothing
        Initialise(notNeeded, Common.chartType.ChtType.Pie, False, 360, 0)
    End Sub

    Protected Overrides Sub InitialiseSpecial()
        C1Chart1.ChartLabels.DefaultLabelStyle.BackColor = System.Drawing.SystemColors.Info
        C1Chart1.ChartLabels.DefaultLabelStyle.Border.BorderStyle = C1.Win.C1Chart.BorderStyleEnum.Raised
        ' Keeps the default label font family but fixes its size at 8 points.
        C1Chart1.ChartLabels.DefaultLabelStyle.Font = New System.Drawing.Font(C1Chart1.ChartLabels.DefaultLabelStyle.Font.Name, 8)

        C1Chart1.ChartArea.PlotArea.View3D.Depth = 10
        C1Chart1.ChartArea.PlotArea.View3D.Elevation = 35

        ' The legend must be visible for the legend-click show/hide toggle in MouseUp to be
        ' reachable.
        showLegend = True
    End Sub

    ''' <summary>
    ''' Clears every existing series and every chart label, then turns row i of data into series i
    ''' and label i. For example, three rows give series 0 to 2, each with a label attached to group
    ''' 0, point 0 of the same series index. The series value, colour and text come from the
    ''' matching PieData properties.
    ''' </summary>
    Public Sub SetData(ByRef data As PieData)
        Dim ctGroup As C1.Win.C1Chart.ChartGroup
        Dim ctData As C1.Win.C1Chart.ChartData
        Dim ctDS As C1.Win.C1Chart.ChartDataSeries
        Dim ctLabel As C1.Win.C1Chart.Label
        Dim ctLabelAMD As C1.Win.C1Chart.AttachMethodData
        Dim i As Integer
        ctGroup = C1Chart1.ChartGroups(0)
        ctGroup.Use3D = True
        ctGroup.ChartType = C1.Win.C1Chart.Chart2DTypeEnum.Pie
        ctGroup.Pie.OtherOffset = 0
        ctGroup.Pie.Start = 0
        ctData = ctGroup.ChartData
        ctData.SeriesList.Clear()
        C1Chart1.ChartLabels.LabelsCollection.Clear()
        For i = 0 To data.RowCount - 1
            ctDS = ctData.SeriesList.AddNewSeries
            ' Each series holds exactly one point and only its Y carries the row's value; every
            ' series uses X = 1.
            ctDS.PointData.Length = 1
            ' Value converts the stored Double to Single, so very precise values are narrowed
            ' before plotting.
            ctDS.PointData(0) = New System.Drawing.PointF(1, data.Value(i))
            ctDS.LineStyle.Color = data.Colour(i)
            ctDS.Label = data.Legend(i)
            ctDS.TooltipText = data.Tooltip(i)
            ctDS.TooltipTextLegend = data.Tooltip(i)
            ctLabel = C1Chart1.ChartLabels.LabelsCollection.AddNewLabel
            ' DataIndex attachment binds the label to a specific group, series and point rather
            ' than to fixed coordinates.
            ctLabel.AttachMethod = C1.Win.C1Chart.AttachMethodEnum.DataIndex
            ctLabelAMD = ctLabel.AttachMethodData
            ctLabelAMD.GroupIndex = 0
            ctLabelAMD.PointIndex = 0
            ctLabelAMD.SeriesIndex = i
            ctLabel.Text = data.Caption(i)
            ctLabel.Compass = C1.Win.C1Chart.LabelCompassEnum.Center
            ctLabel.Connected = True
            ctLabel.Offset = 5
            ctLabel.Visible = True
        Next
    End Sub

    ''' <summary>
    ''' Only left clicks are handled. A legend hit toggles the series Display and returns at once;
    ''' any other hit that CoordToDataIndex resolves with zone 0 and non-negative indexes toggles
    ''' that slice's Offset.
    ''' </summary>
    Private Sub c1Chart1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1Chart1.MouseUp

        Dim ct As C1.Win.C1Chart.C1Chart = sender
        Dim group As C1.Win.C1Chart.ChartGroup
        Dim zone As Integer
        Dim grIndex, dsIndex, ptIndex, offset As Integer
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            grIndex = -1
            dsIndex = -1
            ptIndex = -1
            zone = -1
            ' Only group 0 is examined, which matches SetData, since that is the only group it
            ' fills.
            group = ct.ChartGroups(0)

            Dim r As C1.Win.C1Chart.ChartDataSeries
            r = Nothing

            Dim reg As C1.Win.C1Chart.ChartRegionEnum
            reg = ct.ChartRegionFromCoord(e.X, e.Y)

            If reg = C1.Win.C1Chart.ChartRegionEnum.Legend Then
                ' SeriesFromCoord returns False for clicks on the legend area that miss an entry,
                ' and then nothing changes.
                If ct.Legend.SeriesFromCoord(e.X, e.Y, grIndex, dsIndex) Then

                    r = group.ChartData.SeriesList.Item(dsIndex)

                    If r.Display = C1.Win.C1Chart.SeriesDisplayEnum.Show Then
                        r.Display = C1.Win.C1Chart.SeriesDisplayEnum.Hide
                    Else
                        r.Display = C1.Win.C1Chart.SeriesDisplayEnum.Show
                    End If
                    Exit Sub
                End If
            Else
                If group.CoordToDataIndex(e.X, e.Y, C1.Win.C1Chart.CoordinateFocusEnum.YCoord, _
               dsIndex, ptIndex, zone) Then

                    If zone = 0 Then
                        If dsIndex >= 0 AndAlso ptIndex >= 0 Then
                            r = group.ChartData.SeriesList.Item(dsIndex)

                            offset = r.Offset
                            ' An Offset of 0 becomes 40, which explodes the slice; any non-zero
                            ' Offset, for example 40, resets to 0, so repeated clicks alternate.
                            If offset = 0 Then
                                offset = 40
                            Else
                                offset = 0
                            End If
                            r.Offset = offset
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps the pie rows in a DataTable whose columns are in a fixed order: Caption 0, Value 1,
    ''' Colour 2, Legend 3, Tooltip 4. Add and every indexed property address the columns by these
    ''' positions, so the column order in New must not change.
    ''' </summary>
    Public Class PieData
        Private tbl As DataTable

        Public Sub New()
            tbl = New DataTable
            tbl.Columns.Add("Caption", String.Empty.GetType)
            tbl.Columns.Add("Value", New Double().GetType)
            tbl.Columns.Add("Colour", System.Drawing.Color.Red.GetType)
            tbl.Columns.Add("Legend", String.Empty.GetType)
            tbl.Columns.Add("Tooltip", String.Empty.GetType)
        End Sub

        ''' <summary>
        ''' legend and tooltip default to empty strings, so rows added without them show blank
        ''' legend entries and tooltips.
        ''' </summary>
        Public Sub Add(ByVal caption As String, ByVal value As Double, ByVal col As System.Drawing.Color, Optional ByVal legend As String = "", Optional ByVal tooltip As String = "")
            Dim newRow As DataRow
            newRow = tbl.NewRow

            newRow.Item(0) = caption
            newRow.Item(1) = value
            newRow.Item(2) = col
            newRow.Item(3) = legend
            newRow.Item(4) = tooltip
            tbl.Rows.Add(newRow)
        End Sub

        Public Function RowCount() As Integer
            Return tbl.Rows.Count
        End Function

        ''' <summary>
        ''' Default property, so data(i) yields the caption. An index at or beyond RowCount reads as
        ''' an empty string and is ignored on set; only the upper bound is checked.
        ''' </summary>
        Default Public Property Caption(ByVal i As Integer) As String
            Get
                If i < tbl.Rows.Count Then
                    Return tbl.Rows(i).Item(0).ToString
                Else
                    Return ""
                End If
            End Get
            Set(ByVal value As String)
                If i < tbl.Rows.Count Then
                    tbl.Rows(i).Item(0) = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' The column holds Double but the property exposes Single, so a read narrows the value. An
        ''' out-of-range read returns 0.
        ''' </summary>
        Public Property Value(ByVal i As Integer) As Single
            Get
                If i < tbl.Rows.Count Then
                    Return CType(tbl.Rows(i).Item(1), Single)
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Single)
                If i < tbl.Rows.Count Then
                    tbl.Rows(i).Item(1) = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' An out-of-range read returns Transparent rather than raising an error; the stored object
        ''' is converted to Color on return.
        ''' </summary>
        Public Property Colour(ByVal i As Integer) As System.Drawing.Color
            Get
                If i < RowCount() Then
                    Return tbl.Rows(i).Item(2)
                Else
                    Return System.Drawing.Color.Transparent
                End If
            End Get
            Set(ByVal value As System.Drawing.Color)
                If i < RowCount() Then
                    tbl.Rows(i).Item(2) = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same bounds rule as Caption: reads past the end give an empty string and writes are
        ''' dropped.
        ''' </summary>
        Public Property Legend(ByVal i As Integer) As String
            Get
                If i < RowCount() Then
                    Return tbl.Rows(i).Item(3).ToString
                Else
                    Return ""
                End If
            End Get
            Set(ByVal value As String)
                If i < RowCount() Then
                    tbl.Rows(i).Item(3) = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Feeds both the series tooltip and the legend tooltip in SetData, and follows the same
        ''' bounds rule.
        ''' </summary>
        Public Property Tooltip(ByVal i As Integer) As String
            Get
                If i < RowCount() Then
                    Return tbl.Rows(i).Item(4).ToString
                Else
                    Return ""
                End If
            End Get
            Set(ByVal value As String)
                If i < RowCount() Then
                    tbl.Rows(i).Item(4) = value
                End If
            End Set
        End Property

    End Class

End Class
