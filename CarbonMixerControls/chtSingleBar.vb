''' <summary>
''' Base for charts that show one total as a single horizontal bar. Subclasses set MyChartType and
''' MyChartSetName before initialising. RefreshDataSpecial builds ChartSet from cmData as a total
''' series and fills it from the chart set with that name. LabelSingleBarChart writes the first
''' value as text beside the bar, and DisplayTargetIndicator can add a tick or cross for the target.
''' </summary>
Public MustInherit Class chtSingleBar
    Inherits chtCarbonMixer

    Protected MyChartType As Common.chartType.ChtType = Common.chartType.ChtType.None
    Protected MyChartSetName As String = ""
    ''' <summary>
    ''' -999999 marks a threshold as unset, and DisplayTargetIndicator ignores any threshold that
    ''' still holds this value.
    ''' </summary>
    Protected TargetSucceedBelow As Double = -999999
    Protected TargetFailAbove As Double = -999999

    Protected Overrides Sub RefreshDataSpecial()
        ChartSet = New CarbonMixerDataEngine.clsChartData(ChartName, cmData, CarbonMixerDataEngine.DataType.dvTotal, MyChartType, "", "", False, False)
        ChartSet.ReadDataFromChartset(FindChartSet)
    End Sub

    Protected Function FindChartSet() As CarbonMixerDataEngine.clsChartData
        ' The lookup uses MyChartSetName, so that name must be set before data is refreshed;
        ' chtRunningCosts, for example, uses "Costs".
        Return cmData.chartSets(MyChartSetName)
    End Function

    Protected Sub DisplayTargetIndicator()
        Dim tickImage As System.Drawing.Image
        Dim ctLabel As C1.Win.C1Chart.Label
        Dim TickMessage As String
        ' Reads the first y value of the first series, so ChartSet must already be filled.
        Dim chartValue As Double = ChartSet.data(0).yValues(0)

        ' Scaled by 100 so it is compared on the same scale as the percent label: 0.12 becomes 12.
        If Me.ComparisonUnit = CarbonMixerControls.ComparisonUnit.PERCENT Then chartValue = chartValue * 100
        TickMessage = ""
        ' The succeed test runs first, so it wins when both thresholds are met. For example, with
        ' succeed-below 0 and fail-above 50, a value of -10 shows the tick, 60 shows the cross,
        ' and 20 adds no label.
        If TargetSucceedBelow <> -999999 And chartValue < TargetSucceedBelow Then
            tickImage = My.Resources.tick_green2_small
            TickMessage = "Good - " + ChartName + " is ahead of the target"
        ElseIf TargetFailAbove <> -999999 And chartValue > TargetFailAbove Then
            tickImage = My.Resources.cross_red_small
            TickMessage = "Be careful - " + ChartName + " is above the target I've set"
        Else
            Exit Sub
        End If

        ctLabel = C1Chart1.ChartLabels.LabelsCollection.AddNewLabel
        With ctLabel
            .Name = "TargetIndicator"
            .TooltipText = TickMessage
            .Style.Border.BorderStyle = C1.Win.C1Chart.BorderStyleEnum.Empty
            .Style.BackColor = Color.Transparent
            .Compass = C1.Win.C1Chart.LabelCompassEnum.NorthWest
            .Style.ForeColor = Color.Transparent
            .Style.Font = New Font("Arial", 12, FontStyle.Bold)
            .Text = "      ."                                        ' Padded to give abit of margin when image attached
            .Style.ImageAlignment = C1.Win.C1Chart.AlignImageEnum.East
            ' Coordinate attachment places the image in pixels, 20 down and 5 in from the
            ' control's right edge, whatever the bar value.
            .AttachMethod = C1.Win.C1Chart.AttachMethodEnum.Coordinate
            .AttachMethodData.GroupIndex = 0
            .AttachMethodData.SeriesIndex = 1
            .AttachMethodData.PointIndex = 0
            .AttachMethodData.Y = 20
            .AttachMethodData.X = Me.C1Chart1.Width - 5
            .Image = tickImage
            .Size = New Size(20, 20)
            .Visible = True
        End With
    End Sub

    ''' <summary>
    ''' Picks the label side from how far the bar reaches. Past half of AxisY.Max, or half of
    ''' AxisY.Min for negative values, the side flips, and a value beyond the axis limit is clamped
    ''' to that limit. For example, with Max 100, 70 gives West, 30 gives East, and 150 gives West
    ''' with the label pinned at 100.
    ''' </summary>
    Protected Overridable Sub LabelSingleBarChart()
        Dim cmpss As C1.Win.C1Chart.LabelCompassEnum
        Dim ctLabel As C1.Win.C1Chart.Label
        Dim chartValue As Double = ChartSet.data(0).yValues(0)
        Dim lablYValue As Double

        ctLabel = C1Chart1.ChartLabels.LabelsCollection.AddNewLabel
        lablYValue = chartValue
        If chartValue < 0 Then
            If chartValue < (C1Chart1.ChartArea.AxisY.Min / 2) Then
                cmpss = C1.Win.C1Chart.LabelCompassEnum.East
                If (chartValue) < (C1Chart1.ChartArea.AxisY.Min) Then
                    lablYValue = C1Chart1.ChartArea.AxisY.Min
                End If
            Else
                cmpss = C1.Win.C1Chart.LabelCompassEnum.West
            End If
        Else
            If chartValue > (C1Chart1.ChartArea.AxisY.Max / 2) Then
                cmpss = C1.Win.C1Chart.LabelCompassEnum.West
                If chartValue > C1Chart1.ChartArea.AxisY.Max Then
                    lablYValue = C1Chart1.ChartArea.AxisY.Max
                End If
            Else
                cmpss = C1.Win.C1Chart.LabelCompassEnum.East
            End If
        End If
        With ctLabel
            .Name = "Value"
            .Style.Border.BorderStyle = C1.Win.C1Chart.BorderStyleEnum.Empty
            .Style.BackColor = Color.Transparent
            .Compass = cmpss
            .Offset = 2
            ' DataIndexY takes the position along the category from the series and point indexes,
            ' and the value position from AttachMethodData.Y.
            .AttachMethod = C1.Win.C1Chart.AttachMethodEnum.DataIndexY
            .AttachMethodData.GroupIndex = 0
            .AttachMethodData.SeriesIndex = 1
            .AttachMethodData.PointIndex = 0
            .AttachMethodData.Y = lablYValue
            ' Adaptive values are in thousands: 2500 shows as "2.5 £M", 4.2 with one decimal, and
            ' 250 with none, the last two followed by the unit text.
            If Me.ComparisonUnit = ComparisonUnit.KPOUNDS_ADAPTIVE Then
                If System.Math.Abs(chartValue) >= 1000 Then     'adaptive display for £K or £million automatically changed 05/09/11
                    .Text = String.Format("{0:0.0} {1}", chartValue / 1000, "£M")
                ElseIf System.Math.Abs(chartValue) < 10 Then
                    .Text = String.Format("{0:0.0} {1}", chartValue, sComparisonUnit)
                Else
                    .Text = String.Format("{0:0} {1}", chartValue, sComparisonUnit)
                End If
            ElseIf Me.ComparisonUnit = ComparisonUnit.PERCENT Then
                ' Percent values are stored as fractions, so 0.12 is displayed as 12.
                .Text = String.Format("{0:0} {1}", chartValue * 100, sComparisonUnit)
            Else
                .Text = String.Format("{0:0} {1}", chartValue, sComparisonUnit)
            End If
            .Style.ForeColor = Color.Black
            .Style.Font = New Font("Arial", 8, FontStyle.Bold)
            .Visible = True
        End With
    End Sub

    ''' <summary>
    ''' Applies the default setup first, then hides the ticks and labels on both axes, inverts the
    ''' chart area so the bar lies horizontally, and widens the bars in both groups to fill the
    ''' cluster.
    ''' </summary>
    Protected Sub InitialiseChartSingleBar(ByVal sAxisYLabel As String, ByVal sHeader As String, ByVal comparisonUnit As ComparisonUnit, Optional ByVal targetValue As Double = 0)
        InitialiseChartDefault(sAxisYLabel, sHeader, "", False, comparisonUnit)
        With C1Chart1
            .Header.Location = New System.Drawing.Point(5, 0)
            .ChartGroups(0).Bar.ClusterWidth = 100
            .ChartGroups(1).Bar.ClusterWidth = 100
            .ChartArea.Inverted = True
            .ChartArea.AxisX.TickLabels = C1.Win.C1Chart.TickLabelsEnum.None
            .ChartArea.AxisX.TickMajor = C1.Win.C1Chart.TickMarksEnum.None
            .ChartArea.AxisX.TickMinor = C1.Win.C1Chart.TickMarksEnum.None
            .ChartArea.AxisX.Visible = False
            .ChartArea.AxisY.TickLabels = C1.Win.C1Chart.TickLabelsEnum.None
            .ChartArea.AxisY.TickMajor = C1.Win.C1Chart.TickMarksEnum.None
            .ChartArea.AxisY.TickMinor = C1.Win.C1Chart.TickMarksEnum.None
            .ChartArea.AxisY.Thickness = 1
            ' The very large spacing leaves no major gridlines within any realistic axis range.
            .ChartArea.AxisY.GridMajor.Spacing = 999999999
            .ChartArea.AxisY.Visible = True
            .ChartArea.AxisY2.Visible = False
        End With
        autoZoom = False
        showLegend = False
    End Sub

    ''' <summary>
    ''' Fixes the Y range at -1 to 1.
    ''' </summary>
    Protected Sub SetMaxAndMinToOne()
        setYMax(1)
        setYMin(-1)
    End Sub
End Class
