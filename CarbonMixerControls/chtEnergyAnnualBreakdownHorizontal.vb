' Shows annual energy demand and supply per energy type as horizontal stacked bars in MWh.
' Initialise records whether the schools style is wanted. Each refresh installs a ColourDeducer
' before the base refresh, RefreshDataSpecial reloads the transposed cross-plot data, and
' ApplySpecialCases decorates the plot. The schools style adds shaded per-point boxes, supply and
' demand background zones and an orange/purple palette, while every style overlays one boxed title
' per entry of ChartSet.TitlesWrapped.
Option Strict On
#Region "Imports"

Imports CarbonMixerDataEngine.clsChartSeries
#End Region
Public Class chtEnergyAnnualBreakdownHorizontal
    Inherits chtCarbonMixer

    ''' <summary>
    ''' Shared by DrawSupplyOrDemandZone for zone colours and by ApplyColourScheme for series
    ''' shades.
    ''' </summary>
    Private stdColourScheme As New Common.CarbonMixerStandardColourScheme
    ''' <summary>
    ''' False until Initialise sets it; it gates the extra shading and zones in ApplySpecialCases
    ''' and the orange/purple palette in ApplyColourScheme.
    ''' </summary>
    Private isCMSchoolsStyle As Boolean

    Public Overloads Sub Initialise(ByRef cmdata As CarbonMixerDataEngine.clsCmData, useCmSchoolsStyle As Boolean)
        MyBase.Initialise(cmdata, Common.chartType.ChtType.ChtEnergyAnnualBreakdownHorizontal, False, 40, -40)
        isCMSchoolsStyle = useCmSchoolsStyle
    End Sub

    Protected Overrides Sub RefreshChart()
        ' A new ColourDeducer bound to this control replaces ColourPicker on every refresh, before
        ' the base refresh runs.
        Me.ColourPicker = New ColourDeducer(Me)
        MyBase.RefreshChart()
    End Sub

    Protected Overrides Sub InitialiseSpecial()
        ' The run of spaces inside the title places Energy Demand and Energy Supply over the two
        ' halves of the value axis, so a change of font or chart width shifts them.
        InitialiseChartDefault("MWh (megawatt hours)", "          Energy Demand                                      Energy Supply", "tblLayoutEnergyBreakdownCross.xml", True, ComparisonUnit.MWH)
        With C1Chart1
            With .ChartArea
                ' Inverted swaps the axes so the bars run horizontally, with the energy types
                ' along the X axis and the values along Y.
                .Inverted = True
                .AxisX.Visible = True
            End With
            .Legend.Compass = C1.Win.C1Chart.CompassEnum.South
        End With
        autoZoom = False
        showLegend = True
    End Sub

    Protected Overrides Sub RefreshDataSpecial()
        ChartSet = New CarbonMixerDataEngine.clsChartData("EnergyAnnualBreakdownHorizontal", cmData, CarbonMixerDataEngine.DataType.DtAnnualBreakdownTransposed, Common.chartType.ChtType.ChtEnergyAnnualBreakdownHorizontal, "qryEnergyBreakdownCurrentAnnualCrossPlotTransposed", "MWh", False, False)
        ' Column 0 is skipped: with 5 columns the read covers indexes 1 to 4. tblData must already
        ' be filled by the constructor, since its column count is read here.
        ChartSet.ReadStackedData(1, ChartSet.tblData.Columns.Count - 1)
        ChartSet.isSymmetric = True ' E.G. there are both plus & minus columns
        ChartSet.isBalanced = True  ' demand magnitude equals that of supply
    End Sub

    Protected Overrides Sub ApplySpecialCases()
        If isCMSchoolsStyle Then
            ShadeXAxisBackground()
            DrawSupplyOrDemandZone(Common.ColourItem.SupplyBackZone)
            DrawSupplyOrDemandZone(Common.ColourItem.DemandBackZone)
        End If

        OverlayYAxisLabelsWithBoxedLabels()
    End Sub

    Private Sub ShadeXAxisBackground()
        Dim lblBdry As C1.Win.C1Chart.Label
        ' One label is added per wrapped title; with no titles, nothing is added.
        For ptIdx As Integer = 0 To ChartSet.TitlesWrapped.Length - 1
            lblBdry = C1Chart1.ChartLabels.LabelsCollection.AddNewLabel()
            With lblBdry
                ' DataIndexY anchors each label to point ptIdx of series 1 in group 0, while Y is
                ' fixed at the value-axis minimum, so every box lines up at the same end of its
                ' bar row.
                .AttachMethod = C1.Win.C1Chart.AttachMethodEnum.DataIndexY
                .AttachMethodData.GroupIndex = 0
                .AttachMethodData.SeriesIndex = 1
                .AttachMethodData.PointIndex = ptIdx
                .AttachMethodData.Y = C1Chart1.ChartArea.AxisY.Min
                .Compass = C1.Win.C1Chart.LabelCompassEnum.East
                .Offset = 3
                .Style.ForeColor = Color.Black
                ' Blue steps by 10 per point: point 0 gets 102 and point 3 gets 132. It stays
                ' within the 0 to 255 that Color.FromArgb accepts only up to point 15, which gets
                ' 252.
                .Style.BackColor = Color.FromArgb(&HFF, &HCC, 102 + ptIdx * 10)
                .Style.Border.BorderStyle = C1.Win.C1Chart.BorderStyleEnum.Solid
                .Size = New Size(56, 44)
                .Visible = True
            End With
        Next ptIdx

    End Sub

    Private Sub OverlayYAxisLabelsWithBoxedLabels()
        Dim lblBdry As C1.Win.C1Chart.Label
        For ptIdx As Integer = 0 To ChartSet.TitlesWrapped.Length - 1
            lblBdry = C1Chart1.ChartLabels.LabelsCollection.AddNewLabel()
            With lblBdry
                .Text = ChartSet.TitlesWrapped(ptIdx)
                .AttachMethod = C1.Win.C1Chart.AttachMethodEnum.DataIndexY
                .AttachMethodData.GroupIndex = 0
                .AttachMethodData.SeriesIndex = 1
                .AttachMethodData.PointIndex = ptIdx
                .AttachMethodData.Y = C1Chart1.ChartArea.AxisY.Min
                .Compass = C1.Win.C1Chart.LabelCompassEnum.East
                .Offset = 6
                .Style.ForeColor = Color.Black
                .Style.BackColor = Color.White
                .Style.Border.BorderStyle = C1.Win.C1Chart.BorderStyleEnum.Solid
                .Size = New Size(50, 16)
                .Style.Font = New Font("Arial", 7, FontStyle.Bold)
                .Visible = True
            End With
        Next ptIdx

        ' To display a vertical grid line at the y-axis
        C1Chart1.ChartArea.AxisX.Visible = True
        C1Chart1.ChartArea.AxisX.ForeColor = Color.Transparent ' After further thought, I don't think this looks good. 

    End Sub


    ' Draw the meatball for demand (delivered energy) or supply (drawn from energy sources)
    Private Sub DrawSupplyOrDemandZone(ZoneName As Common.ColourItem)
        Dim alarmZones As C1.Win.C1Chart.AlarmZonesCollection = C1Chart1.ChartArea.PlotArea.AlarmZones
        Dim az As C1.Win.C1Chart.AlarmZone = alarmZones.AddNewZone()
        ' Essential to do this to avoid High CPU Load bug !!
        System.Windows.Forms.Application.DoEvents()
        With az
            .Shape = C1.Win.C1Chart.AlarmZoneShapeEnum.Rectangle
            .BackColor = stdColourScheme.colorShade(ZoneName)
            ' Supply covers 0 to the axis maximum and demand covers the minimum to 0, as the title
            ' places them, so zero divides the two zones.
            If ZoneName = Common.ColourItem.SupplyBackZone Then
                .UpperExtent = C1Chart1.ChartArea.AxisY.Max
                .LowerExtent = 0
            Else
                .UpperExtent = 0
                .LowerExtent = C1Chart1.ChartArea.AxisY.Min
            End If
            ' The zones span X from -1 to the title count, one index beyond each end of points 0
            ' to n-1; with 4 titles that is -1 to 4.
            .NearExtent = -1
            .FarExtent = ChartSet.TitlesWrapped.Length
            .ForeColor = Color.Transparent
            .Visible = True
        End With
    End Sub

    ''' <summary>
    ''' In the schools style, series whose values are all negative (the demand side, below zero)
    ''' take orange shades by priority. Other series take purple shades at priority minus
    ''' nType1Series, so priority 5 with nType1Series 3 gives shade 2. Any other style defers to the
    ''' base scheme.
    ''' </summary>
    Protected Overrides Function ApplyColourScheme(ByRef ds As CarbonMixerDataEngine.clsDataSeries) As System.Drawing.Color
        If isCMSchoolsStyle Then
            If ds.isAllNegative Then
                Return stdColourScheme.ColorShadeOrange(ds.priority)
            Else
                Return stdColourScheme.ColorShadePurple(ds.priority - Me.nType1Series)
            End If
        End If
        Return MyBase.ApplyColourScheme(ds)
    End Function
End Class
