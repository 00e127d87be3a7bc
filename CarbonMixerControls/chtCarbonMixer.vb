' Shows one comparison or characteristic result either as a C1Chart with two chart groups or as a
' C1FlexGrid table, and switches between the two by flipping the visibility of both controls
' together. Initialise stores the data source, chart type and default axis limits.
' InitialiseSpecial then picks the Y label, header, stacking and unit for that type and sets the
' zoom, percent-label and legend flags. RefreshData, which also runs when the control becomes
' visible, builds or fetches ChartSet through RefreshDataSpecial. For chart types it then draws
' series, baselines and labels and fills a summary table; the three table-only types have their
' grid filled directly from ChartSet.tblData. RefreshData does nothing until Initialise has
' supplied cmData.
Imports C1.Win.C1Chart
Imports CarbonMixerDataEngine
Imports Common
Imports Common.chartType

Public Class chtCarbonMixer

    ''' <summary>
    ''' Data source assigned in Initialise. RefreshData exits while it is Nothing. It is also
    ''' queried for the current energy system, the shared chart sets, the scenarios and the site
    ''' table used for baseline names.
    ''' </summary>
    Protected cmData As clsCmData
    ''' <summary>
    ''' Selects the layout in InitialiseSpecial, the data source in RefreshDataSpecial, the zoom,
    ''' legend and percent flags, and which table-fill method the zoom methods call.
    ''' </summary>
    Private currentChartType As ChtType
    Private showPercentCompare As Boolean      'whether to show "% increase" labels on baselines of the chart.
    Protected showLegend As Boolean
    ''' <summary>
    ''' ZoomIn on the grid adds one place and ZoomOut removes one, stopping at zero. Numeric column
    ''' formats are built as "#,##0." plus that many zeros, so 1 gives "#,##0.0" and 0 gives
    ''' "#,##0.".
    ''' </summary>
    Private nDecimalPlaces As Integer = 1   'number of decimal places to show on the table
    ''' <summary>
    ''' InitialiseChartDefault gives both bar groups this cluster width. The monthly and
    ''' demand-driven layouts widen one or both groups to iChartClusterWidthJoined.
    ''' </summary>
    Const iChartClusterWidthSeparate As Integer = 70
    Protected Const iChartClusterWidthJoined As Integer = 100
    Protected Const iDefaultFontSize As Integer = 8
    ''' <summary>
    ''' ZoomToFit falls back to these two limits when the computed maximum is 0.000001 or less, i.e.
    ''' when the data is all zero or negative.
    ''' </summary>
    Private AxisMaxDefault As Double
    Private AxisMinDefault As Double
    ''' <summary>
    ''' Set at the end of InitialiseChartDefault. Its enum name, read through sComparisonUnit, is
    ''' appended to tooltips and to payback and baseline labels.
    ''' </summary>
    Protected ComparisonUnit As ComparisonUnit

#Region "Public stuff"
    ''' <summary>
    ''' InitialiseCommon sets this True, then SetAutoZoom overrides it for each chart type. ZoomIn,
    ''' ZoomOut and ZoomToFit_User set it False so that RefreshChart keeps the user's axis limits
    ''' instead of refitting.
    ''' </summary>
    Public autoZoom As Boolean  'whether to zoom to full range
    ''' <summary>
    ''' RefreshData ANDs this with ChartSet.showBaselines. Once it becomes False through a chart set
    ''' without baselines, it stays False until ToggleBaselines flips it.
    ''' </summary>
    Public BaselinesShowing As Boolean = True   'show baselines on the chart or not
    ''' <summary>
    ''' Replaced on each RefreshDataSpecial. Characteristic and table types get a new clsChartData;
    ''' comparison types get the shared instance held in cmData.chartSets.
    ''' </summary>
    Public ChartSet As clsChartData
    Public nType1Series As Integer = 0
    Public nType2Series As Integer = 0
#End Region

    ''' <summary>
    ''' Runs the common setup first so that cmData and currentChartType are in place before
    ''' InitialiseSpecial reads them.
    ''' </summary>
    Public Sub Initialise(ByRef cmDataPassedIn As clsCmData, _
                          ByVal iChtType As chartType.ChtType, _
                          ByVal bNoChart As Boolean, _
                          ByVal ChtMaxDefault As Double, ByVal ChtMinDefault As Double)
        InitialiseCommon(cmDataPassedIn, iChtType, ChtMaxDefault, ChtMinDefault)
        InitialiseSpecial()
    End Sub

    Private Sub InitialiseCommon(ByRef cmDataPassedIn As clsCmData, _
                           ByVal iChtType As ChtType, _
                           ByVal ChtMaxDefault As Double, ByVal ChtMinDefault As Double)

        ' Registers the "Unbalanced" and "HeaderNumber" styles, which RefreshTable and
        ' RefreshTableDirect later look up by name.
        InitialiseTableStyles()

        cmData = cmDataPassedIn
        currentChartType = iChtType
        AxisMaxDefault = ChtMaxDefault
        AxisMinDefault = ChtMinDefault

        'Chart
        C1Chart1.Visible = True
        ' The chart starts visible and the grid hidden. ShowTable and ToggleTable flip both
        ' together, so they depend on exactly one of them being visible.
        C1FlexGrid1.Visible = False
        autoZoom = True
        C1Chart1.ToolTip.Enabled = True

    End Sub

    ''' <summary>
    ''' Overridable so a derived control can supply its own layout. Each case picks the Y axis
    ''' label, header, layout file name, stacking and unit. Totals are stacked and breakdowns are
    ''' not.
    ''' </summary>
    Protected Overridable Sub InitialiseSpecial()
        Select Case currentChartType
            Case ChtType.CharacteristicsMonthly
                ' For monthly characteristics the Y label depends on the current energy system:
                ' per panel area for PV and SHW, per swept area for Wind, and plain kWh/m2
                ' otherwise.
                Select Case cmData.CurrentEnSys.EnergyObjectType
                    Case EnergyObjectType.PV, EnergyObjectType.SHW
                        InitialiseChartMonthly("kWh/m2 panel", "Characteristic", "tblCharacteristic.xml", True, ComparisonUnit.KWH_M2)
                    Case EnergyObjectType.Wind
                        InitialiseChartMonthly("kWh/m2 swept area", "Characteristic", "tblCharacteristic.xml", True, ComparisonUnit.KWH_M2)
                    Case Else
                        InitialiseChartMonthly("kWh/m2", "Characteristic", "tblCharacteristic.xml", True, ComparisonUnit.KWH_M2)
                End Select

            Case ChtType.CharacteristicsDemandDriven
                InitialiseChartDemandDriven("MWh", "Characteristic", "tblCharacteristic.xml", True, ComparisonUnit.MWH)

            Case ChtType.Costs
                InitialiseChartDefault("£k", "Annual Running Costs", "tblLayoutCompCost.xml", True, ComparisonUnit.K)
                ' Must follow InitialiseChartDefault, which resets the legend to South.
                C1Chart1.Legend.Compass = CompassEnum.East 'move legend to the east - don't want to move the tables
            Case ChtType.CostsBreakdown
                InitialiseChartDefault("£k", "Annual Running Costs", "tblLayoutCompCost.xml", False, ComparisonUnit.K)
            Case ChtType.CapitalCosts
                InitialiseChartDefault("£k", "Capital Costs", "tblLayoutCompCapital.xml", True, ComparisonUnit.K)
                C1Chart1.Legend.Compass = CompassEnum.East 'move legend to the east - don't want to move the tables
            Case ChtType.CapitalBreakdown
                InitialiseChartDefault("£k", "Capital Costs", "tblLayoutCompCapital.xml", False, ComparisonUnit.K)
            Case ChtType.Payback
                InitialiseChartDefault("Years", "Years to Payback", "tblLayoutCompCost.xml", True, ComparisonUnit.YEARS)

            Case ChtType.TotalFossil
                InitialiseChartDefault("MWh", "Non-renewable Energy", "tblLayoutCompFossil.xml", True, ComparisonUnit.MWH)
                C1Chart1.Legend.Compass = CompassEnum.East 'move legend to the east - don't want to move the tables
            Case ChtType.FossilBreakdown
                InitialiseChartDefault("MWh", "Non-renewable Energy", "tblLayoutCompFossil.xml", False, ComparisonUnit.MWH)

            Case ChtType.TotalCO2
                InitialiseChartDefault("tonnes", "CO2 Emissions", "tblLayoutCompCO2.xml", True, ComparisonUnit.TONNES)
                C1Chart1.Legend.Compass = CompassEnum.East 'move legend to the east - don't want to move the tables
            Case ChtType.CO2Breakdown
                InitialiseChartDefault("tonnes", "CO2 Emissions", "tblLayoutCompCO2.xml", False, ComparisonUnit.TONNES)

            Case ChtType.Overheating
                InitialiseChartDefault("days", "Overheating Days", "tblLayoutCompOverheating.xml", True, ComparisonUnit.DAYS)
            Case ChtType.OverheatingBreakdown
                InitialiseChartDefault("days", "Overheating Days", "tblLayoutCompOverheating.xml", False, ComparisonUnit.DAYS)

            ' Table-only types get an empty header and unit. Their grid is filled in
            ' RefreshDataSpecial, and RefreshData skips chart drawing for them.
            Case ChtType.tblFuelOutputs01, ChtType.tblFuelOutputs02, ChtType.tblFITOutputs
                InitialiseChartDefault("", "", "", False, ComparisonUnit.NONE)

            Case Else
                ' An unknown type gets no chart layout and keeps its previous ComparisonUnit, but
                ' the flag setters below still run.
                MsgBox("No setup available for this type of chart (" & currentChartType.ToString & ")")

        End Select

        ' These run after the layout and override the autoZoom set in InitialiseCommon.
        SetAutoZoom()
        SetShowPercentCompare()
        SetShowLegend()
    End Sub

    Private Sub InitialiseTableStyles()
        'Style for unbalanced cells
        Dim TableHeaderStyle As C1.Win.C1FlexGrid.CellStyle
        ' Bold text on red, applied by RefreshTable to cells whose value breaks the balance check.
        TableHeaderStyle = C1FlexGrid1.Styles.Add("Unbalanced")
        With TableHeaderStyle
            .Font = New Font(Me.Font, FontStyle.Bold)
            .BackColor = Color.Red
        End With
        'Headers for numbers
        TableHeaderStyle = C1FlexGrid1.Styles.Add("HeaderNumber")
        With TableHeaderStyle
            .TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
            .WordWrap = True
        End With
        ' Word wrap in the fixed header row is why RefreshTable and RefreshTableDirect make row 0
        ' three default rows high.
        C1FlexGrid1.Styles("Fixed").WordWrap = True
    End Sub

    ''' <summary>
    ''' Applies the default layout first, then narrows the totals group (0), widens the breakdown
    ''' group (1) and rotates the X labels to vertical.
    ''' </summary>
    Private Sub InitialiseChartDemandDriven(ByVal sAxisYLabel As String, ByVal sHeader As String, ByVal sLayoutFile As String, ByVal bStacked As Boolean, ByVal unit As ComparisonUnit)

        InitialiseChartDefault(sAxisYLabel, sHeader, sLayoutFile, bStacked, unit)
        With C1Chart1
            .ChartGroups(0).Bar.ClusterWidth = iChartClusterWidthSeparate   'smaller bars for the total column
            .ChartGroups(1).Bar.ClusterWidth = iChartClusterWidthJoined     'larger bars for the breakdown columns
            .ChartArea.AxisX.AnnotationRotation = 90
        End With

    End Sub

    ''' <summary>
    ''' Same steps as the demand-driven layout, except that group 0 also uses the joined width.
    ''' </summary>
    Protected Sub InitialiseChartMonthly(ByVal sAxisYLabel As String, ByVal sHeader As String, ByVal sLayoutFile As String, ByVal bStacked As Boolean, ByVal unit As ComparisonUnit)
        'Changes to other chart types:
        'Wider columns
        'X axis labels vertical
        InitialiseChartDefault(sAxisYLabel, sHeader, sLayoutFile, bStacked, unit)
        With C1Chart1

            .ChartGroups(0).Bar.ClusterWidth = iChartClusterWidthJoined 'wider bars for the total column
            .ChartGroups(1).Bar.ClusterWidth = iChartClusterWidthJoined 'larger bars for the breakdown columns
            .ChartArea.AxisX.AnnotationRotation = 90
        End With

    End Sub

    ''' <summary>
    ''' Shared base layout. Both groups get the same stacking, bar width and outline. AxisY2 is
    ''' fixed with auto max and min off, so its range comes only from ZoomToFit, setYMax and
    ''' setYMin. Axis fonts, the label style and the legend font are set here, and the unit is
    ''' recorded last. Callers adjust group widths or the legend position only after this has run.
    ''' </summary>
    Protected Sub InitialiseChartDefault(ByVal sAxisYLabel As String, ByVal sHeader As String, ByVal sLayoutFile As String, ByVal bStacked As Boolean, ByVal unit As ComparisonUnit)
        With C1Chart1

            'General style
            .Style.Font = New Font("trebuchet", 9)

            'Specific Bar Groups
            .ChartGroups(0).Stacked = bStacked
            .ChartGroups(0).Bar.ClusterWidth = iChartClusterWidthSeparate
            .ChartGroups(1).Stacked = bStacked
            .ChartGroups(1).Bar.ClusterWidth = iChartClusterWidthSeparate

            .ChartGroups(0).ShowOutline = True
            .ChartGroups(1).ShowOutline = True

            .Legend.Compass = CompassEnum.South

            With .ChartArea

                'Y axes style
                .AxisY2.AutoMax = False
                .AxisY2.AutoMin = False
                .AxisY2.AutoOrigin = True
                .AxisY2.AnnoFormat = FormatEnum.NumericGeneral
                .AxisY2.Font = New Font("Arial", 8)

                'x&y axes titles
                .AxisY.Text = sAxisYLabel
                .AxisY.Font = .AxisY2.Font
                .AxisX.AnnotationRotation = 0
                .AxisX.Font = .AxisY2.Font

                'Centre the labels on the X axis
                .AxisX.Alignment = StringAlignment.Center

                'Major grid on the y axis
                .AxisY.GridMajor.Visible = True
                ' The spacing is far wider than most axis ranges, so normally the only major
                ' gridline that can appear is the one at zero, drawn as a thin solid black zero
                ' line.
                .AxisY.GridMajor.Spacing = 1000000000
                .AxisY.GridMajor.Thickness = 1

                .AxisY.GridMajor.Color = Color.Black
                .AxisY.GridMajor.Pattern = LinePatternEnum.Solid

                'No tick marks on the x axis. (avoid messing around with spaces between bars)
                .AxisX.TickMajor = TickMarksEnum.None
                .AxisX.TickMinor = TickMarksEnum.None

            End With

            setTitle(sHeader)

            'Default label style
            With .ChartLabels.DefaultLabelStyle
                .ForeColor = Color.Black
                .BackColor = Color.Transparent
                .Border.BorderStyle = BorderStyleEnum.None
                .Font = New Font("Arial", 8, FontStyle.Bold)
            End With

            'Legend
            .Legend.Style.Font = New Font("Arial Narrow", 8)
        End With

        ' sComparisonUnit reads this value when tooltips and labels are built in RefreshChart.
        Me.ComparisonUnit = unit

    End Sub

    ''' <summary>
    ''' Public so a caller can rename the header after initialisation.
    ''' </summary>
    Public Sub setTitle(ByVal title As String)

        C1Chart1.Header.Text = title

    End Sub

    ''' <summary>
    ''' Refreshes each time the control is shown. Any exception is passed to DisplayError instead of
    ''' escaping the event handler.
    ''' </summary>
    Private Sub chtCarbonMixer_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Me.Visible Then Exit Sub ' Only redraw the grid if it is visible
        Try
            RefreshData()
        Catch ex As Exception
            mCommon.DisplayError(ex, Nothing)
        End Try
    End Sub

    ''' <summary>
    ''' bForceRefresh bypasses the visibility check so that ZoomToFitAllScenarios can rebuild the
    ''' data while the control is hidden.
    ''' </summary>
    Public Sub RefreshData(Optional ByVal bForceRefresh As Boolean = False)
        If (Not bForceRefresh) AndAlso (Not Me.Visible) Then Exit Sub    ' Only redraw the grid if it is visible
        If cmData Is Nothing Then Exit Sub

        RefreshDataSpecial()

        ' The three table-only types stop here because RefreshDataSpecial has already filled their
        ' grid.
        If currentChartType <> ChtType.tblFuelOutputs01 And currentChartType <> ChtType.tblFuelOutputs02 And _
            currentChartType <> ChtType.tblFITOutputs Then

            'If eco points not shown, don't show the branchmarks (by setting showBaselines false)
            'If performs worse, don't show points (bBaselinesShowing user-input controls this).
            Me.BaselinesShowing = Me.BaselinesShowing And ChartSet.showBaselines

            ' The group chart types must match the data type before RefreshChart adds series to
            ' them.
            SetChartDisplayType()
            RefreshChart()
            RefreshTable()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the summary grid from ChartSet.data. Row 0 holds the units and the column titles.
    ''' Each visible, non-zero series gets one row keyed by its label, and series sharing a label
    ''' are summed into that row. For example, two "Gas" series with 2 and 3 in the first column
    ''' give 5.
    ''' </summary>
    Private Sub RefreshTable()
        Dim nRow As Integer
        Dim sRowLine() As String = {}

        With C1FlexGrid1
            .Redraw = False
            .Clear()
            ' Four titles (upper bound 3) give five columns: column 0 for row names, and columns 1
            ' to 4 for values.
            .Cols.Count = ChartSet.Titles.GetUpperBound(0) + 2   'one column for names, one for units
            .Rows.Count = 1                     'just enough rows for the column titles
            .Item(0, 0) = ChartSet.units
            ' Three default rows of height leave room for the word-wrapped titles.
            .Rows(0).Height = 3 * .Rows.DefaultSize
            For nCol As Integer = 0 To ChartSet.Titles.GetUpperBound(0)
                .Item(0, nCol + 1) = ChartSet.Titles(nCol)
                .SetCellStyle(0, nCol + 1, .Styles("HeaderNumber"))
                ' With nDecimalPlaces = 2 this becomes "#,##0.00".
                .Cols(nCol + 1).Format = "#,##0."
                For i As Integer = 1 To nDecimalPlaces
                    .Cols(nCol + 1).Format += "0"
                Next
                .Cols(nCol + 1).WidthDisplay = 60
            Next

            For Each ds As clsDataSeries In ChartSet.data
                ' Series hidden from the table, or all zero, get no row.
                If ds.ShowTable And Not ds.isAllZero Then
                    ' Searches column 0 from row 0 for a case-sensitive full match on the label
                    ' without wrapping. It returns -1 when the label is absent, and a new row is
                    ' then appended.
                    nRow = .FindRow(ds.Label, 0, 0, True, True, False)
                    If nRow < 0 Then
                        .Rows.Add()
                        nRow = .Rows.Count - 1
                    End If
                    .Item(nRow, 0) = ds.Label
                    For i As Integer = 0 To ds.yValues.GetUpperBound(0)
                        ' Zero values are skipped, except in the Total series or under a "Total"
                        ' column heading, so empty cells stay blank. A blank cell reads as 0
                        ' through CDbl(Nothing), so the first value simply lands in it.
                        If (ds.yValues(i) <> 0) Or _
                                (ds.Name = "Total") Or _
                                (.Item(0, i + 1).ToString = "Total") Then
                            .Item(nRow, i + 1) = CDbl(.Item(nRow, i + 1)) + ds.yValues(i)
                        End If
                        ' VB's And binds tighter than Or, so the test is (Total series and
                        ' ChartSet.isBalanced) or a "Total" column, and additionally a value
                        ' bigger than 0.000001 in size. Only cells meeting both parts get the red
                        ' "Unbalanced" style.
                        If ((ds.Name = "Total") And ChartSet.isBalanced Or _
                                (.Item(0, i + 1).ToString = "Total")) And _
                                Math.Abs(ds.yValues(i)) > 0.000001 Then
                            C1FlexGrid1.SetCellStyle(nRow, i + 1, C1FlexGrid1.Styles("Unbalanced"))
                        End If
                    Next

                    If ds.Name = "Total" Then
                        ' The Total row is shown in bold.
                        C1FlexGrid1.Rows(nRow).StyleNew.Font = New Font(C1FlexGrid1.Rows(nRow).Style.Font, FontStyle.Bold)
                    End If
                End If
            Next

            ' Painting is suspended during the rebuild and resumes once at the end.
            .Redraw = True
        End With
    End Sub

    ''' <summary>
    ''' Used for the two fuel tables, which end with a summed row.
    ''' </summary>
    Private Sub RefreshTableDirectWithTotals()
        RefreshTableDirect(True)
    End Sub

    ''' <summary>
    ''' Used for the feed-in tariff table, which has no summed row.
    ''' </summary>
    Private Sub RefreshTableDirectWithoutTotals()
        RefreshTableDirect(False)
    End Sub

    ''' <summary>
    ''' Copies ChartSet.tblData straight into the grid. Row 0 is the header, taken from the column
    ''' captions, and data rows start at 1. Grid columns use the same index as table columns, and
    ''' columns in HiddenColumns are skipped. An optional bold "Total" row at the bottom sums every
    ''' Double column.
    ''' </summary>
    Private Sub RefreshTableDirect(ByVal addTotalRow As Boolean)
        Dim nRow As Integer = 0

        With C1FlexGrid1
            .Redraw = False
            .Clear()
            .Cols.Count = ChartSet.tblData.Columns.Count - ChartSet.HiddenColumns.Count
            ' The extra row is the header row 0, so table row k lands in grid row k+1.
            .Rows.Count = ChartSet.tblData.Rows.Count + 1 'just enough rows for the column titles

            For nCol As Integer = 0 To ChartSet.tblData.Columns.Count - 1
                If ChartSet.HiddenColumns.Contains(nCol) Then Continue For
                ' A column caption shows as the text of fixed row 0.
                .Cols(nCol).Caption = ChartSet.ColumnNames(nCol)
            Next nCol

            If addTotalRow Then
                ' The total row is appended after the data rows so it stays last, labelled "Total"
                ' in column 0.
                .Rows.Count += 1
                .Item(.Rows.Count - 1, 0) = "Total"
                .Rows(.Rows.Count - 1).StyleNew.Font = New Font(.Rows(.Rows.Count - 1).Style.Font, FontStyle.Bold)
            End If

            Dim dbl As Double
            For Each dr As DataRow In ChartSet.tblData.Rows
                nRow = nRow + 1
                For nCol As Integer = 0 To ChartSet.tblData.Columns.Count - 1
                    If ChartSet.HiddenColumns.Contains(nCol) Then Continue For
                    ' Non-zero Doubles are written and zero Doubles left blank, but every Double
                    ' is added into the total row. That row's empty cells start from 0 through
                    ' CDbl. Non-Double values are copied as they are.
                    If dr(nCol).GetType Is GetType(Double) Then
                        dbl = CDbl(dr(nCol))
                        If dbl <> 0 Then
                            .Item(nRow, nCol) = dbl
                        End If
                        If addTotalRow Then
                            .Item(.Rows.Count - 1, nCol) = CDbl(.Item(.Rows.Count - 1, nCol)) + dbl
                        End If
                    Else
                        .Item(nRow, nCol) = dr(nCol)
                    End If
                    ' This runs after the raw Boolean has been copied, replacing it with "Yes" or
                    ' "No".
                    If dr(nCol).GetType Is GetType(Boolean) Then
                        If CBool(dr(nCol)) Then
                            .Item(nRow, nCol) = "Yes"
                        Else
                            .Item(nRow, nCol) = "No"
                        End If
                    End If
                Next nCol
            Next dr
            .Rows(0).Height = 3 * .Rows.DefaultSize ' needed because of wordwrap
            .AutoSizeCols()
            'For table formatting adjust all columns
            If ChartSet.tblData.Rows.Count > 0 Then
                For nCol As Integer = 0 To ChartSet.tblData.Columns.Count - 1
                    If ChartSet.HiddenColumns.Contains(nCol) Then Continue For
                    'For numeric columns set the format
                    If ChartSet.tblData.Rows(0)(nCol).GetType Is GetType(Double) Then
                        .SetCellStyle(0, nCol, C1FlexGrid1.Styles("HeaderNumber"))
                        .Cols(nCol).Format = "#,##0."
                        For i As Integer = 1 To nDecimalPlaces
                            .Cols(nCol).Format += "0"
                        Next
                        .Cols(nCol).WidthDisplay = 60
                    End If
                    'For boolean columns
                    If ChartSet.tblData.Rows(0)(nCol).GetType Is GetType(Boolean) Then
                        .Cols(nCol).Format = "#,##0."
                        ' Boolean columns, now holding Yes/No text, are given a narrower width
                        ' than numeric ones.
                        .Cols(nCol).WidthDisplay = 40
                    End If
                Next
            End If
            .Redraw = True
        End With
    End Sub

    ''' <summary>
    ''' Overridable. Characteristic and table types build a fresh clsChartData from a named query.
    ''' Comparison types reuse a chart set already held by cmData. Table types also switch to the
    ''' grid and fill it here.
    ''' </summary>
    Protected Overridable Sub RefreshDataSpecial()
        Select Case currentChartType
            Case ChtType.CharacteristicsMonthly
                ' Passes the first and last month field names to ReadYearStackedData. The
                ' demand-driven variant uses the "Dmd" names instead.
                ChartSet = New clsChartData("Characteristic", cmData, DataType.Table, currentChartType, "qryCharacteristics", "kWh/m2", False, False)
                ChartSet.setCharacteristicObjectName(cmData.CurrentEnSys.SiteEnergyObjectName)
                ChartSet.setCharacteristicObjectDescription(cmData.CurrentEnSys.Description)
                ChartSet.ReadYearStackedData("Jan", "Dec")

            Case ChtType.CharacteristicsDemandDriven
                ChartSet = New clsChartData("CharacteristicDemandDriven", cmData, DataType.Table, currentChartType, "qryCharacteristicsDemandDriven", "kWh", False, False)
                ChartSet.setCharacteristicObjectName(cmData.CurrentEnSys.SiteEnergyObjectName)
                ChartSet.setCharacteristicObjectDescription(cmData.CurrentEnSys.Description)
                ChartSet.ReadYearStackedData("JanDmd", "DecDmd")

            Case ChtType.tblFuelOutputs01
                ChartSet = New clsChartData("Fuel", cmData, DataType.Table, currentChartType, "qryFuelUsage01", "", False, False)
                With ChartSet
                    ' The names are given in query column order. Indexes 11 and 12 are then
                    ' hidden, leaving only the named columns in the grid.
                    .SetColumnNames({"Breakdown", "Type of energy produced", "Fuel", "Is fossil fuel?", "Energy demand (MWh)", _
                                    "Energy delivered (MWh)", "CO2 (tonnes)", "Cost of CO2 (£k)", "Fuel cost (£k)", "Fuel used", "Unit"})
                End With
                With ChartSet
                    .SetHiddenColumns({11, 12})
                End With
                ' Switches to the grid before filling it. ShowTable does nothing if the grid is
                ' already visible.
                ShowTable(True)
                RefreshTableDirectWithTotals()

            Case ChtType.tblFuelOutputs02
                ChartSet = New clsChartData("FuelBreakdown", cmData, DataType.Table, currentChartType, "qryFuelUsage02Summary", "kWh", False, False)
                With ChartSet
                    .SetColumnNames({"Summary", "Is fossil fuel?", "Unit", "Energy demand (MWh)", "Energy delivered (MWh)", _
                                    "CO2 (tonnes)", "Cost of CO2 (£k)", "Fuel cost (£k)", "Fuel used"})
                End With
                ShowTable(True)
                RefreshTableDirectWithTotals()

            Case ChtType.tblFITOutputs
                ChartSet = New clsChartData("FeedInTariff", cmData, DataType.Table, currentChartType, "qryUKFeedInTariffCurrent", "", False, False)
                With ChartSet
                    .SetColumnNames({"Feed-in Tariff", "Power (kW)", "Generation Tariff (£/kWh)", "Energy production (MWh)", "Income (£k)"})
                End With
                ShowTable(True)
                RefreshTableDirectWithoutTotals()

            Case ChtType.TotalCO2, ChtType.TotalFossil, ChtType.CapitalCosts, ChtType.Costs, ChtType.Overheating, _
                    ChtType.Payback, ChtType.CO2Breakdown, ChtType.FossilBreakdown, ChtType.CapitalBreakdown, _
                    ChtType.CostsBreakdown, ChtType.OverheatingBreakdown
                ' Totals and breakdowns share the chart sets kept in cmData.chartSets, not a
                ' private copy.
                ChartSet = FindChartSet(currentChartType)
            Case Else
                ' An unknown type leaves ChartSet as it was before the call.
                MsgBox("RefreshData: Invalid chart type: " & currentChartType.ToString)
        End Select
    End Sub

    ''' <summary>
    ''' Maps each comparison chart type to its key in cmData.chartSets. Any other type, or any
    ''' exception raised during the lookup, yields a new empty clsChartData, so ChartSet is never
    ''' left Nothing by this path.
    ''' </summary>
    Private Function FindChartSet(ByVal requestedType As ChtType) As clsChartData
        Try
            Select Case requestedType
                Case ChtType.TotalCO2
                    Return cmData.chartSets("CO2")
                Case ChtType.TotalFossil
                    Return cmData.chartSets("Fossil")
                Case ChtType.CapitalCosts
                    Return cmData.chartSets("Capital")
                Case ChtType.Costs
                    Return cmData.chartSets("Costs")
                Case ChtType.Payback
                    Return cmData.chartSets("Payback")
                Case ChtType.Overheating
                    Return cmData.chartSets("Overheating")
                Case ChtType.CO2Breakdown
                    Return cmData.chartSets("CO2 Breakdown")
                Case ChtType.FossilBreakdown
                    Return cmData.chartSets("Fossil Breakdown")
                Case ChtType.CapitalBreakdown
                    Return cmData.chartSets("Capital Breakdown")
                Case ChtType.CostsBreakdown
                    Return cmData.chartSets("Costs Breakdown")
                Case ChtType.OverheatingBreakdown
                    Return cmData.chartSets("Overheating Breakdown")
                Case Else
                    Return New clsChartData()
            End Select
        Catch ex As Exception
            Return New clsChartData()
        End Try
    End Function

    ''' <summary>
    ''' Clears everything, adds a hidden dummy series to each group, then adds one series for each
    ''' ChartSet series that is shown and not all zero. If every series is zero, only the first
    ''' series is added, after AddDummyTitles makes sure there is at least one title. Then it zooms
    ''' if autoZoom is set, draws baselines, sets the legend and calls the override hook. The dummy
    ''' is index 0 in each group, so the first real series in a group is SeriesIndex 1, which the
    ''' payback and baseline labels attach to.
    ''' </summary>
    Protected Overridable Sub RefreshChart()
        Dim NewChartDataSeries As C1.Win.C1Chart.ChartDataSeries
        Dim iTitlesAdded As Integer = 0
        Dim bYearStacked As Boolean = False

        Call clearChartData()

        'Add a dummy series to ensure that the chart shows the axes - even when it appears to have no visible data.
        Call addDummyDataSeriesToEnsureAxesAreDrawn()
        ' Checked after clearing, so a missing chart set leaves an empty chart that still shows
        ' its axes.
        If ChartSet Is Nothing Then Exit Sub

        Dim firstDataSeries As Boolean = True
        For Each ds As clsDataSeries In ChartSet.data

            With ds

                'If all data is zero, add dummy titles once
                If ChartSet.isAllZero And firstDataSeries Then
                    firstDataSeries = False
                    AddDummyTitles()
                ElseIf Not .ShowChart Or .isAllZero Then
                    Continue For
                End If

                'Add a new datSeries
                NewChartDataSeries = addSeriesToCorrectCollection(ds)
                NewChartDataSeries.Label = .Label

                'Specify whether it should show in a legend entry
                NewChartDataSeries.LegendEntry = isInLegend(ds)

                'Add
                CopyChartDataIn(NewChartDataSeries, ds, True)
            End With

            With NewChartDataSeries

                'Apply colour scheme to the Series
                .LineStyle.Color = ApplyColourScheme(ds)

                'Tooltiptext
                .TooltipText = "{#TEXT} = {#YVAL:f2} " & Me.sComparisonUnit

                ' Only a series labelled exactly "Payback" gets per-bar text labels.
                If ds.Label = "Payback" Then
                    LabelPaybackChart(ds)
                End If

            End With

        Next ds

        'If desired zoom to max and min
        If autoZoom Then
            ' Skipped after a manual zoom, because the zoom methods set autoZoom to False.
            Call ZoomToFit()
        End If

        'Draw baselines on charts showing comparisons, if desired
        If ChartSet.showBaselines AndAlso BaselinesShowing Then
            ' Baselines need both the chart set's flag and the user's toggle.
            DrawBaseLines(showPercentCompare)
        End If

        C1Chart1.Legend.Visible = showLegend

        ' Runs last so that a derived control can adjust the finished chart.
        ApplySpecialCases()

    End Sub

    Protected Overridable Sub ApplySpecialCases()
    End Sub

    ''' <summary>
    ''' Each group gets one hidden series with no legend entry. Axes are then drawn even when no
    ''' real series is added.
    ''' </summary>
    Private Sub addDummyDataSeriesToEnsureAxesAreDrawn()
        Dim Collection0 As C1.Win.C1Chart.ChartDataSeriesCollection = C1Chart1.ChartGroups(0).ChartData.SeriesList
        Dim collection1 As C1.Win.C1Chart.ChartDataSeriesCollection = C1Chart1.ChartGroups(1).ChartData.SeriesList
        Dim ds As C1.Win.C1Chart.ChartDataSeries

        'The dummy dataSeries shouldn't show
        ds = Collection0.AddNewSeries
        ds.Display = C1.Win.C1Chart.SeriesDisplayEnum.Hide
        ds.LegendEntry = False

        ds = collection1.AddNewSeries
        ds.Display = C1.Win.C1Chart.SeriesDisplayEnum.Hide
        ds.LegendEntry = False
    End Sub

    ''' <summary>
    ''' Monthly data always goes to group 1. Otherwise, shadow series and the "Max Thermal" and "Max
    ''' Electrical" series go to group 1 so they are drawn in front, and everything else goes to
    ''' group 0.
    ''' </summary>
    Private Function addSeriesToCorrectCollection(ByRef ds As clsDataSeries) As C1.Win.C1Chart.ChartDataSeries

        Dim Collection0 As C1.Win.C1Chart.ChartDataSeriesCollection = C1Chart1.ChartGroups(0).ChartData.SeriesList
        Dim collection1 As C1.Win.C1Chart.ChartDataSeriesCollection = C1Chart1.ChartGroups(1).ChartData.SeriesList

        'Add a new datSeries depending on whether 'Shadow' and 'DataType' (linechart/barchart, etc)
        If ChartSet.ChartDataType = DataType.Monthly Then
            'Add to collection(1) - the collection with the Periodize dataset
            addSeriesToCorrectCollection = collection1.AddNewSeries
        ElseIf ds.Shadow Or _
                ds.Name = "Max Thermal" Or _
                ds.Name = "Max Electrical" Then
            'The Shadow data should be 'IN FRONT' of the colums.
            addSeriesToCorrectCollection = collection1.AddNewSeries
        Else
            addSeriesToCorrectCollection = Collection0.AddNewSeries
        End If

        Return addSeriesToCorrectCollection
    End Function

    ''' <summary>
    ''' With removeTotals set and "Total" as the first wrapped title, titles and values shift down
    ''' one place. For example, titles {Total, A, B} give maxD = 2, so X is {A, B} and Y is
    ''' yValues(1) and yValues(2). If only one point would remain, nothing is copied. Because And
    ''' evaluates both sides, TitlesWrapped needs at least one element even when removeTotals is
    ''' False.
    ''' </summary>
    Private Sub CopyChartDataIn(ByRef chtDataSeries As C1.Win.C1Chart.ChartDataSeries, ByRef dataSeries As clsDataSeries, Optional ByVal removeTotals As Boolean = False)
        Dim titlesToEnter() As String
        Dim yValuesToEnter() As Double
        If removeTotals And ChartSet.TitlesWrapped(0) = "Total" Then

            Dim maxD As Integer = ChartSet.TitlesWrapped.GetUpperBound(0)
            ReDim titlesToEnter(maxD - 1)
            ReDim yValuesToEnter(maxD - 1)
            For i As Integer = 0 To maxD - 1
                titlesToEnter(i) = ChartSet.TitlesWrapped(i + 1)
                yValuesToEnter(i) = dataSeries.yValues(i + 1)
            Next
            If maxD > 1 Then 'C1 can fall over with only one data point
                chtDataSeries.X.CopyDataIn(titlesToEnter)
                chtDataSeries.Y.CopyDataIn(yValuesToEnter)
            End If
        Else
            chtDataSeries.X.CopyDataIn(ChartSet.TitlesWrapped)
            chtDataSeries.Y.CopyDataIn(dataSeries.yValues)
        End If
    End Sub

    ''' <summary>
    ''' Percentage labels are used for CO2 and fossil totals and for the fossil, CO2, capital, cost
    ''' and overheating breakdowns. Every other type, the Costs total included, shows the absolute
    ''' difference in its unit.
    ''' </summary>
    Private Sub SetShowPercentCompare()
        Select Case currentChartType
            Case ChtType.FossilBreakdown, ChtType.TotalFossil, ChtType.OverheatingBreakdown, _
                ChtType.CapitalBreakdown, ChtType.CO2Breakdown, ChtType.CostsBreakdown, _
                ChtType.TotalCO2
                showPercentCompare = True
            Case ChtType.CapitalCosts, ChtType.Overheating, ChtType.Payback
                showPercentCompare = False
            Case Else
                showPercentCompare = False
        End Select
    End Sub

    ''' <summary>
    ''' The legend is shown for characteristic charts and for totals and breakdowns apart from
    ''' Overheating and Payback. All other types, including the table-only ones, hide it.
    ''' </summary>
    Private Sub SetShowLegend()
        Select Case currentChartType
            Case ChtType.TotalCO2, ChtType.FossilBreakdown, ChtType.TotalFossil, _
                ChtType.CapitalCosts, ChtType.Costs, ChtType.CostsBreakdown, _
                ChtType.CapitalBreakdown, ChtType.CO2Breakdown, ChtType.OverheatingBreakdown, _
                ChtType.CharacteristicsMonthly, ChtType.CharacteristicsDemandDriven
                showLegend = True
            Case ChtType.Overheating, ChtType.Payback
                showLegend = False
            Case Else
                showLegend = False
        End Select
    End Sub

    Private Sub SetAutoZoom()
        Select Case currentChartType
            'Charts that should't be autozoomed
            'These are graphs
            Case ChtType.CharacteristicsMonthly, ChtType.CharacteristicsDemandDriven, ChtType.CharacteristicsHourly
                ' For these types RefreshChart never calls ZoomToFit, so the Y range stays at
                ' whatever setYMax, setYMin or the zoom methods last set.
                autoZoom = False

            'Charts that should be autozoomed (bar charts)
            Case Else
                autoZoom = True
        End Select
    End Sub

    ''' <summary>
    ''' Removes all series from both groups, all labels and all alarm zones (the baseline bars), so
    ''' each RefreshChart redraws from nothing.
    ''' </summary>
    Private Sub clearChartData()

        Dim al As C1.Win.C1Chart.AlarmZonesCollection = C1Chart1.ChartArea.PlotArea.AlarmZones
        Dim Collection0 As C1.Win.C1Chart.ChartDataSeriesCollection = C1Chart1.ChartGroups(0).ChartData.SeriesList
        Dim collection1 As C1.Win.C1Chart.ChartDataSeriesCollection = C1Chart1.ChartGroups(1).ChartData.SeriesList

        'Collection 1 contains the periodized data. Collection0 the totals
        collection1.Clear()
        Collection0.Clear()

        'Clear the labels collection
        C1Chart1.ChartLabels.LabelsCollection.Clear()

        'Clear the alarm zones
        al.Clear()
    End Sub

    ''' <summary>
    ''' Gives the shared ChartSet one empty title when it has none. The single series added for
    ''' all-zero data then has a point, and CopyChartDataIn can read TitlesWrapped(0).
    ''' </summary>
    Private Sub AddDummyTitles()
        With ChartSet
            If .TitlesWrapped.Length = 0 Then
                ReDim .Titles(0)
                ReDim .TitlesWrapped(0)
                .Titles(0) = ""
                .TitlesWrapped(0) = ""
            End If
        End With
    End Sub

    ''' <summary>
    ''' Monthly data draws group 0 as full-width high-low-open-close and group 1, where monthly
    ''' series are added, as bars. Every other data type draws both groups as bars.
    ''' </summary>
    Private Sub SetChartDisplayType()
        With C1Chart1
            If ChartSet.ChartDataType = DataType.Monthly Then
                'monthly
                .ChartGroups(0).ChartType = C1.Win.C1Chart.Chart2DTypeEnum.HiLoOpenClose
                .ChartGroups(0).HiLoData.FullWidth = True
                .ChartGroups(1).ChartType = C1.Win.C1Chart.Chart2DTypeEnum.Bar
            Else
                'default
                .ChartGroups(0).ChartType = C1.Win.C1Chart.Chart2DTypeEnum.Bar
                .ChartGroups(1).ChartType = C1.Win.C1Chart.Chart2DTypeEnum.Bar
            End If
        End With
    End Sub

    ''' <summary>
    ''' Adds one label per point, attached at the point's own value on series 1 of group 1. Negative
    ''' values read "No Payback", zero reads blank, and values below 1 read "&lt;1" followed
    ''' directly by the unit. Larger values are rounded to a whole number, so 6.4 gives "6 YEARS".
    ''' </summary>
    Private Sub LabelPaybackChart(ByRef dataSeries As clsDataSeries)
        Dim label As C1.Win.C1Chart.Label
        Dim d As Double

        For i As Integer = 0 To dataSeries.yValues.GetUpperBound(0)

            'Get paybackPeriod yValues
            d = dataSeries.yValues(i)

            'Add a new label
            label = C1Chart1.ChartLabels.LabelsCollection.AddNewLabel

            'Attach * Type
            label.AttachMethod = C1.Win.C1Chart.AttachMethodEnum.DataIndex

            'Attach To values
            label.AttachMethodData.GroupIndex = 1 'the second (only) bar group
            ' Index 1 skips the hidden dummy series at index 0.
            label.AttachMethodData.SeriesIndex = 1
            label.AttachMethodData.PointIndex = i
            label.AttachMethodData.Y = d

            If d < 0 Then
                label.Text = "No Payback"
            ElseIf d = 0 Then
                label.Text = ""
            ElseIf d < 1 Then
                label.Text = "<1" & sComparisonUnit
            Else
                label.Text = Format(d, "# " & sComparisonUnit)
            End If

            'Positioning
            label.Compass = LabelCompassEnum.East

            'Font
            label.Style.ForeColor = Color.Black
            label.Style.Font = New Font("Arial", 8, FontStyle.Bold)

            'Show
            label.Visible = True

            ' Only the local reference is released; the label stays in the chart's collection.
            label = Nothing

        Next
    End Sub

    Private Function isInLegend(ByRef ds As clsDataSeries) As Boolean
        'Add this DataSeries to the legend if it is not "Shadow" data
        Return Not ds.Shadow
    End Function

    ''' <summary>
    ''' Overridable. By default it asks ColourPicker, which creates a scheme-based picker on first
    ''' use.
    ''' </summary>
    Protected Overridable Function ApplyColourScheme(ByRef ds As clsDataSeries) As System.Drawing.Color
        Return Me.ColourPicker.getColour(ds)
    End Function

    ''' <summary>
    ''' Adds a label for each title after the first at Y = 0 on point i-1, matching
    ''' CopyChartDataIn's removal of the leading Total column. A label is placed NorthEast when the
    ''' Total value at i is positive and East otherwise; if that lookup throws, it falls back to
    ''' NorthEast. The real X axis is hidden afterwards.
    ''' </summary>
    Private Sub MoveXAxisLabelsNextToBarZeros()
        'Add labels next to the bars on the x axis
        Dim lbl As C1.Win.C1Chart.Label
        For i As Integer = 1 To ChartSet.TitlesWrapped.Length - 1
            lbl = C1Chart1.ChartLabels.LabelsCollection.AddNewLabel

            'Text
            lbl.Text = ChartSet.TitlesWrapped(i)

            'Attach To values
            lbl.AttachMethod = C1.Win.C1Chart.AttachMethodEnum.DataIndex
            lbl.AttachMethodData.GroupIndex = 0
            lbl.AttachMethodData.SeriesIndex = 1
            lbl.AttachMethodData.PointIndex = i - 1
            lbl.AttachMethodData.Y = 0

            'Positioning - depends on whether the "Total" bar is positive
            Try
                If ChartSet.data("Total").yValues(i) > 0 Then
                    lbl.Compass = LabelCompassEnum.NorthEast
                Else
                    lbl.Compass = LabelCompassEnum.East
                End If
            Catch ex As Exception
                lbl.Compass = LabelCompassEnum.NorthEast
            End Try
            lbl.Offset = 2

            'Show
            lbl.Visible = True

            lbl = Nothing

        Next

        'Hide the x axis labels now that they've moved to the zeros
        C1Chart1.ChartArea.AxisX.Visible = False

    End Sub

    Private Sub DrawBaseLines(ByVal bPercentCompare As Boolean)
        ' Needs "BaseLine", "Total" and "dBaseLine" series in ChartSet.data, and site table row i
        ' must match title i. For each title it adds a black baseline bar (except for index 0), a
        ' difference label and, for baseline scenarios, a scenario name label. A black series
        ' holding the baseline and total values is added to group 0 first.
        Const iOffset As Double = 0.1
        Dim Collection0 As C1.Win.C1Chart.ChartDataSeriesCollection = C1Chart1.ChartGroups(0).ChartData.SeriesList
        Dim NewChartDataSeries As C1.Win.C1Chart.ChartDataSeries
        Dim alNewAlarmZone As C1.Win.C1Chart.AlarmZone
        Dim alarmZones As C1.Win.C1Chart.AlarmZonesCollection = C1Chart1.ChartArea.PlotArea.AlarmZones
        Dim label As C1.Win.C1Chart.Label

        Dim lblIncrease As Double 'the increase or decrease of the total bar from the baseline
        Dim lblpcIncrease As Double 'the increase or decrease of the total bar from the baseline as a percentage of the baseline

        'scenarios
        Dim tblSites As DataTable = cmData.dsQueries.Tables("qryTblSite_Sorted")

        'X2 is the name, with two data sources (Baseline and Total) so that baseline and total labels appear only
        'on thier respective bars.
        NewChartDataSeries = Collection0.AddNewSeries
        NewChartDataSeries.X.CopyDataIn(ChartSet.TitlesWrapped)
        NewChartDataSeries.Y.CopyDataIn(ChartSet.data("BaseLine").yValues)
        NewChartDataSeries.Y1.CopyDataIn(ChartSet.data("Total").yValues)
        NewChartDataSeries.Y2.CopyDataIn(ChartSet.data("BaseLine").yValues)
        NewChartDataSeries.Y3.CopyDataIn(ChartSet.data("Total").yValues)

        'Style
        NewChartDataSeries.SymbolStyle.Shape = SymbolShapeEnum.None
        NewChartDataSeries.LegendEntry = False
        NewChartDataSeries.LineStyle.Color = Color.Black
        NewChartDataSeries.LineStyle.Thickness = 1
        NewChartDataSeries.LineStyle.Pattern = LinePatternEnum.Solid

        For i As Integer = 0 To ChartSet.TitlesWrapped.GetUpperBound(0)

            If i > 0 Then 'first bar group doesn't need a baseline

                'Add an alarm zone to represent baseline
                alNewAlarmZone = alarmZones.AddNewZone
                With alNewAlarmZone
                    .Shape = AlarmZoneShapeEnum.Rectangle
                    .BackColor = Color.Black
                    .UpperExtent = ChartSet.data("BaseLine").yValues(i)
                    .LowerExtent = .UpperExtent
                    ' The zone spans from i-1-0.1 to i+0.1, so for i = 2 it runs from 0.9 to 2.1.
                    ' Upper and lower extents are equal, and MinHeight 2 keeps it drawn as a thin
                    ' bar. A zero baseline hides it.
                    .NearExtent = i - 1 - iOffset
                    .FarExtent = i + iOffset
                    .MinHeight = 2
                    If ChartSet.data("BaseLine").yValues(i) <> 0 Then
                        .Visible = True
                    Else
                        .Visible = False
                    End If

                End With

            End If

            'Add a label that shows the per cent difference from baseline
            label = C1Chart1.ChartLabels.LabelsCollection.AddNewLabel

            'Attach to the dummy labelSeries

            label.AttachMethod = C1.Win.C1Chart.AttachMethodEnum.DataIndex
            label.AttachMethodData.GroupIndex = 0
            label.AttachMethodData.SeriesIndex = 1

            label.AttachMethodData.PointIndex = i
            ' Placed halfway between the total and the total minus the difference. For a total of
            ' 120 and a dBaseLine of 20, Y is 110.
            label.AttachMethodData.Y = ChartSet.data("Total").yValues(i) - _
                ChartSet.data("dBaseLine").yValues(i) / 2

            ' For example, 20 / 100 gives 0.2 and the text "20%". A 0/0 result is NaN, which fails
            ' the > 0.01 test below and leaves the label blank.
            lblpcIncrease = Math.Abs(ChartSet.data("dBaseLine").yValues(i) / ChartSet.data("BaseLine").yValues(i))
            lblIncrease = ChartSet.data("dBaseLine").yValues(i)

            If Math.Abs(lblpcIncrease) > 0.01 Then
                If bPercentCompare Then
                    label.Text = Format(lblpcIncrease, "0%")
                Else
                    ' In absolute mode, 0.4 becomes "0.4TONNES" and 1234.6 becomes "1,235TONNES".
                    ' The unit name follows the number with no space.
                    If Math.Abs(lblIncrease) < 1 Then
                        label.Text = Format(Math.Abs(lblIncrease), "#,##0.0") & sComparisonUnit
                    Else
                        label.Text = Format(Math.Abs(lblIncrease), "#,##0") & sComparisonUnit
                    End If
                End If
            Else
                'Hide very small numbers rather than displaying "0%"
                label.Text = ""
            End If

            ' The sign of the difference picks the wording of the tooltip. Zero counts as an
            ' increase.
            If lblIncrease < 0 Then
                label.TooltipText = Format(Math.Abs(lblIncrease), "0.0 ") & _
                                   sComparisonUnit & _
                                   ", a decrease of " & _
                                   Format(lblpcIncrease, "0%") & _
                                   " from baseline"
            Else
                label.TooltipText = Format(Math.Abs(lblIncrease), "0.0 ") & _
                                    sComparisonUnit & _
                                    ", an increase of " & _
                                    Format(lblpcIncrease, "0%") & _
                                    " from baseline"
            End If

            'Positioning
            label.Compass = LabelCompassEnum.NorthWest

            label.Style.ForeColor = Color.Black
            label.Visible = True

            label = Nothing

            '############################ LABEL THE BASELINES CHART ##############################################################

            'BASELINES NAMES.
            'Add a label that just shows the scenario name
            If CBool(tblSites.Rows(i)("Baseline")) Then

                label = C1Chart1.ChartLabels.LabelsCollection.AddNewLabel()

                'Attach to the dummy labelSeries
                label.AttachMethod = C1.Win.C1Chart.AttachMethodEnum.DataIndex
                label.AttachMethodData.GroupIndex = 0
                label.AttachMethodData.SeriesIndex = 1
                label.AttachMethodData.PointIndex = i

                label.AttachMethodData.Y = ChartSet.data("Total").yValues(i)

                'Text
                label.Text = tblSites.Rows(i)("BaselineName").ToString

                'Positioning
                label.Compass = LabelCompassEnum.North
                label.Offset = 2

                'Font
                label.Style.ForeColor = Color.Black
                label.Style.Font = New Font("Arial", 8, FontStyle.Bold)

                'Make Visible
                label.Visible = True

                label = Nothing
            End If
        Next

    End Sub

    ''' <summary>
    ''' For the chart, both Y limits are scaled by 0.8 (max 100 becomes 80, min -50 becomes -40) and
    ''' autoZoom is turned off so that the redraw keeps them. For the grid, one decimal place is
    ''' added and the table is rebuilt with the same fill method RefreshDataSpecial uses for that
    ''' type.
    ''' </summary>
    Public Sub ZoomIn()
        'Zoom in - for the graph or the table
        Const dZoomFactor As Double = 0.8

        If C1Chart1.Visible Then
            autoZoom = False
            setYMax(C1Chart1.ChartArea.AxisY.Max * dZoomFactor)
            setYMin(C1Chart1.ChartArea.AxisY.Min * dZoomFactor)
            RefreshChart()
        End If

        If C1FlexGrid1.Visible Then
            nDecimalPlaces = nDecimalPlaces + 1
            If currentChartType = ChtType.tblFuelOutputs01 Or _
                currentChartType = ChtType.tblFuelOutputs02 Then
                RefreshTableDirectWithTotals()
            ElseIf currentChartType = ChtType.tblFITOutputs Then
                RefreshTableDirectWithoutTotals()
            Else
                RefreshTable()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Scaling by 1.25 undoes ZoomIn's 0.8 (0.8 × 1.25 = 1). The grid loses a decimal place,
    ''' stopping at zero.
    ''' </summary>
    Public Sub ZoomOut()
        'Zooming out
        Const dZoomFactor As Double = 1.25

        If C1Chart1.Visible Then
            autoZoom = False
            setYMax(C1Chart1.ChartArea.AxisY.Max * dZoomFactor)
            setYMin(C1Chart1.ChartArea.AxisY.Min * dZoomFactor)
            RefreshChart()
        End If

        If C1FlexGrid1.Visible Then
            nDecimalPlaces = nDecimalPlaces - 1
            If nDecimalPlaces < 0 Then nDecimalPlaces = 0
            If currentChartType = ChtType.tblFuelOutputs01 Or _
                currentChartType = ChtType.tblFuelOutputs02 Then
                RefreshTableDirectWithTotals()
            ElseIf currentChartType = ChtType.tblFITOutputs Then
                RefreshTableDirectWithoutTotals()
            Else
                RefreshTable()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fits once, then turns autoZoom off so the redraw and later refreshes keep this range.
    ''' </summary>
    Public Sub ZoomToFit_User()
        'Zoom in so that the data fills the graph.
        'called from clicking the zoom icon on the toolbar
        ZoomToFit()
        autoZoom = False

        RefreshChart()

    End Sub

    ''' <summary>
    ''' Example: a Max of 347 gives Fix(log10 347) = 2, a scale of 100 and a new Max of 400. A Min
    ''' of -23 gives a scale of 10 and a new Min of -30. A Max of 0.34 has log10 -0.47, which
    ''' truncates to 0, giving a scale of 1 and a new Max of 1. With symmetric data, yMax 50 and
    ''' yMin -80 become ±80 before rounding.
    ''' </summary>
    Public Sub ZoomToFit(Optional ByVal bForceRefresh As Boolean = False)
        'Zoom to max & min. Doesn't redraw the chart.
        'So can be called from a temporary state to find the max & min.
        If ChartSet Is Nothing Then Exit Sub
        ' bForceRefresh lets limits be computed while the chart is hidden, as
        ' ZoomToFitAllScenarios does.
        If C1Chart1.Visible Or bForceRefresh Then
            Dim dScaleExp As Double

            ' Called before ChartSet.yMax, yMin and isSymmetric are read below.
            ChartSet.GetMaxAndMinFromSeries(Nothing)

            With C1Chart1.ChartArea.AxisY2
                'Symmetric axes - (only if the data is symmetric)
                If ChartSet.isSymmetric Then
                    .Max = Math.Max(ChartSet.yMax, -ChartSet.yMin)
                    .Min = -.Max
                Else
                    .Max = ChartSet.yMax
                    .Min = ChartSet.yMin
                End If

                'If all data is zero (or negative), use the defaults
                If .Max <= 0.000001 Then
                    .Max = AxisMaxDefault
                    .Min = AxisMinDefault
                End If

                'round the maximum number up, making the maximum number whole, and have at most 1 sig. fig.
                dScaleExp = 10 ^ Fix(Math.Log10(Math.Abs(.Max)))
                .Max = dScaleExp * Math.Ceiling(.Max / dScaleExp)

                'round the minimum number down, making the minimum number whole, and have at most 1 sig. fig.
                If .Min <> 0 Then
                    dScaleExp = 10 ^ Fix(Math.Log10(Math.Abs(.Min)))
                    .Min = dScaleExp * Math.Floor(.Min / dScaleExp)
                End If

                ' Written back through the setters so that AxisY and AxisY2 share the same limits.
                setYMax(.Max)
                setYMin(.Min)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Switches cmData to each scenario in turn, rebuilds and fits, and keeps the largest maximum
    ''' and smallest minimum. Both start at 0, so the final range always includes zero. It then
    ''' applies that range, restores the starting scenario and refreshes. cmData's current scenario
    ''' changes during the loop.
    ''' </summary>
    Public Sub ZoomToFitAllScenarios()
        Dim startSiteID As Integer = cmData.CurrentScenario.SiteID
        Dim maxValue As Double = 0
        Dim minValue As Double = 0

        For Each sc As Scenario In cmData.scenarios
            cmData.SetCurrentScenario(sc.SiteID)
            cmData.Refresh_ScenarioChange()
            RefreshData(True)

            ZoomToFit(True)
            Dim cmpVal As Double = getYMax()
            If cmpVal > maxValue Then maxValue = cmpVal

            cmpVal = getYMin()
            If cmpVal < minValue Then minValue = cmpVal
        Next

        setYMax(maxValue)
        setYMin(minValue)

        cmData.SetCurrentScenario(startSiteID)
        cmData.Refresh_ScenarioChange()
        RefreshData(True)

    End Sub

    ''' <summary>
    ''' Reads the primary Y axis, which setYMax keeps equal to AxisY2.
    ''' </summary>
    Public Function getYMax() As Double
        Return C1Chart1.ChartArea.AxisY.Max
    End Function

    ''' <summary>
    ''' AxisY2 has auto-scaling off, so it is set explicitly to stay aligned with AxisY.
    ''' </summary>
    Public Sub setYMax(ByVal value As Double)
        With C1Chart1.ChartArea
            .AxisY.Max = value
            .AxisY2.Max = .AxisY.Max
        End With
    End Sub

    ''' <summary>
    ''' Returns the lower of the two axis minimums in case they differ.
    ''' </summary>
    Public Function getYMin() As Double
        Return Math.Min(C1Chart1.ChartArea.AxisY.Min, C1Chart1.ChartArea.AxisY2.Min)
    End Function

    Public Sub setYMin(ByVal value As Double)
        With C1Chart1.ChartArea
            .AxisY.Min = value
            .AxisY2.Min = .AxisY.Min
        End With
    End Sub

    ''' <summary>
    ''' Redraws only the chart. RefreshData is not called, so the flag is not ANDed with the chart
    ''' set's again here.
    ''' </summary>
    Public Sub ToggleBaselines()
        BaselinesShowing = Not BaselinesShowing
        RefreshChart()
    End Sub

    ''' <summary>
    ''' When the chart is visible, its image is saved twice, as GIF and then as EMF. Otherwise the
    ''' grid is offered for saving to a file.
    ''' </summary>
    Public Sub CopyChartOrTable()
        'Copy the chart to the clipboard, or save the table.
        If C1Chart1.Visible Then
            C1Chart1.SaveImage(Imaging.ImageFormat.Gif, C1Chart1.Size)
            C1Chart1.SaveImage(Imaging.ImageFormat.Emf, C1Chart1.Size)
        Else
            SaveTableToFile()
        End If
    End Sub

    ''' <summary>
    ''' FilterIndex is 1-based. Index 1 writes Excel through SaveExcel, while 2 and 3 both write
    ''' comma-separated text. Both include the fixed header cells. Cancelling the dialog writes
    ''' nothing.
    ''' </summary>
    Friend Sub SaveTableToFile()
        Dim sfd As New SaveFileDialog
        sfd.Filter = _
            "xls files (*.xls)|*.xls|txt files (*.txt)|*.txt|csv files (*.csv)|*.csv"
        sfd.FilterIndex = 1
        If sfd.ShowDialog() = DialogResult.OK Then
            Select Case sfd.FilterIndex
                Case 1  ' *.xls - Excel
                    C1FlexGrid1.SaveExcel(sfd.FileName, C1.Win.C1FlexGrid.FileFlags.IncludeFixedCells)
                Case 2, 3  ' *.txt, *.csv - Comma delimited
                    C1FlexGrid1.SaveGrid(sfd.FileName, C1.Win.C1FlexGrid.FileFormatEnum.TextComma, C1.Win.C1FlexGrid.FileFlags.IncludeFixedCells)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Flips both controls, so exactly one stays visible only if exactly one was visible before.
    ''' </summary>
    Public Sub ToggleTable()
        C1FlexGrid1.Visible = Not C1FlexGrid1.Visible
        C1Chart1.Visible = Not C1Chart1.Visible
    End Sub

    ''' <summary>
    ''' Flips only when the grid's visibility differs from the request, so repeated calls with the
    ''' same value change nothing.
    ''' </summary>
    Public Sub ShowTable(ByVal bShowTable As Boolean)
        If (bShowTable And Not C1FlexGrid1.Visible) Or (C1FlexGrid1.Visible And Not bShowTable) Then
            C1FlexGrid1.Visible = Not C1FlexGrid1.Visible
            C1Chart1.Visible = Not C1Chart1.Visible
        End If
    End Sub


    Public Function GetImage() As System.Drawing.Image
        GetImage = C1Chart1.GetImage

    End Function

    ''' <summary>
    ''' Overridable. The default returns the enum name of the current chart type.
    ''' </summary>
    Public Overridable ReadOnly Property ChartName() As String
        Get
            Return chartType.ToString(currentChartType)
        End Get
    End Property

    Public Function getFlexGrid() As C1.Win.C1FlexGrid.C1FlexGrid
        Return C1FlexGrid1
    End Function

    ''' <summary>
    ''' The enum member name, e.g. ComparisonUnit.TONNES gives "TONNES". Callers append it directly
    ''' after numbers.
    ''' </summary>
    Protected ReadOnly Property sComparisonUnit() As String
        Get
            Return Me.ComparisonUnit.ToString
        End Get
    End Property

    ''' <summary>
    ''' The getter creates a ColourPickerFromScheme on first read when none has been set. Setting
    ''' Nothing means a new default is created on the next read.
    ''' </summary>
    Public Property ColourPicker() As ColourPicker
        Get
            If _colourPicker Is Nothing Then
                _colourPicker = New ColourPickerFromScheme
            End If
            Return _colourPicker
        End Get
        Set(ByVal Value As ColourPicker)
            _colourPicker = Value
        End Set
    End Property
    Private _colourPicker As ColourPicker

End Class
