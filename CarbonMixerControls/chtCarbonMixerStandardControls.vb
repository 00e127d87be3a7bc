' Wraps a chtCarbonMixer chart in a control with zoom, copy and table-toggle buttons and a popup
' menu, and every click handler hands its action to that chart. There are two ways to set it up:
' one Initialise overload swaps in a chart built elsewhere, and the other initialises the chart
' the control already holds. Both then run InitialiseCommon, which rebuilds the tooltips. Menu
' captions follow whether the chart's grid or its plot is visible, and they are recomputed when
' the menu opens and after a table toggle. chtCO2Annual is a chart subclass that fixes the CO2
' annual chart type and a ±50 default range, and loads yearly stacked CO2 data on each refresh.
Option Strict On
Option Explicit On

Imports System.Windows.Forms

Public Class chtCarbonMixerStdControls

    Public Sub Initialise(ByRef cmChartInitialised As chtCarbonMixer, Optional ByVal bNoChart As Boolean = False)
        ' The chart this control already holds is taken out of both the control and the sizer and
        ' then disposed, so a disposed control is not left in either Controls collection.
        Me.Controls.Remove(cmChart)
        C1Sizer1.Controls.Remove(cmChart)
        cmChart.Dispose()

        cmChart = cmChartInitialised

        Me.InitialiseCommon(bNoChart)

        ' This overload always hides these two buttons, whatever bNoChart says; the matching popup
        ' menu items stay wired.
        btnCopy.Visible = False
        btnTableToggle.Visible = False

        ' Layout is suspended on both containers, so the add, position, size and tab index settle
        ' in one relayout when resumed.
        C1Sizer1.SuspendLayout()
        Me.SuspendLayout()

        C1Sizer1.Controls.Add(cmChart)
        Me.cmChart.Location = New System.Drawing.Point(60, 4)
        Me.cmChart.Name = "cmChart"
        Me.cmChart.Size = New System.Drawing.Size(502, 238)
        Me.cmChart.TabIndex = 6

        C1Sizer1.ResumeLayout()
        Me.ResumeLayout()

        Me.Refresh()

    End Sub

    Public Sub Initialise(ByRef cmDataPassedIn As CarbonMixerDataEngine.clsCmData, ByVal iChtType As Common.chartType.ChtType, Optional ByVal bNoChart As Boolean = False, Optional ByVal ChtMaxDefault As Double = 40, Optional ByVal ChtMinDefault As Double = -40)
        ' Unless the caller overrides them, the chart gets a default range of -40 to 40.
        Me.cmChart.Initialise(cmDataPassedIn, iChtType, bNoChart, ChtMaxDefault, ChtMinDefault)

        Me.InitialiseCommon(bNoChart)

    End Sub

    Private Sub InitialiseCommon(ByVal bNoChart As Boolean)
        ' This only ever hides the button; when bNoChart is False, any visibility set earlier is
        ' left as it was.
        If bNoChart Then
            btnTableToggle.Visible = False
        End If

        Me.initialiseTooltips()

    End Sub


    Private tooltips As ToolTip

    Private Sub chtCarbonMixerStdControls_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        If tooltips IsNot Nothing Then tooltips.Dispose()
    End Sub

    Private Sub initialiseTooltips()
        ' Any earlier ToolTip is disposed first, so calling Initialise again replaces it rather
        ' than stacking a second one on the same buttons.
        If tooltips IsNot Nothing Then tooltips.Dispose()
        tooltips = New ToolTip()

        ' ShowAlways lets tips appear even when the form is not the active window.
        tooltips.ShowAlways = True

        tooltips.SetToolTip(Me.btnCopy, "Copy chart to clipboard (copy table to file)")
        tooltips.SetToolTip(Me.btnTableToggle, "Table view on/off")
        tooltips.SetToolTip(Me.btnZoomIn, "Zoom in")
        tooltips.SetToolTip(Me.btnZoomOut, "Zoom out")
        tooltips.SetToolTip(Me.btnZoomFit, "Zoom to fit")
    End Sub


    Public Sub RefreshData(Optional ByVal bForceRefresh As Boolean = False)
        'bForceRefresh is a bold option to take in case of context-switch:
        cmChart.RefreshData(bForceRefresh)

    End Sub

    Public Sub ZoomToFit(Optional ByVal bForceRefresh As Boolean = False)
        Me.cmChart.ZoomToFit(bForceRefresh)
    End Sub

#Region "TOOL BAR button click functions"
    Private Sub btnZoomIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomIn.Click, ZoomInMenuItem.Click
        Me.cmChart.ZoomIn()
    End Sub

    Private Sub btnZoomOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomOut.Click, ZoomOutMenuItem.Click
        Me.cmChart.ZoomOut()
    End Sub

    Private Sub btnZoomFit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomFit.Click, ZoomFitMenuItem.Click
        Me.cmChart.ZoomToFit_User()
    End Sub

    Private Sub btnBaselines_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToggleBaselinesMenuItem.Click
        Me.cmChart.ToggleBaselines()
    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyMenuItem.Click
        Me.cmChart.CopyChartOrTable()
    End Sub

    Private Sub btnTableToggle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToggleTableMenuItem.Click
        Me.cmChart.ToggleTable()

        fixMenu()
    End Sub


    Private Sub ZoomFitAllMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoomFitAllMenuItem.Click

        ' DoEvents lets the wait cursor paint before the all-scenario fit blocks the UI thread.
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        Me.cmChart.ZoomToFitAllScenarios()

        Me.Cursor = Cursors.Default
    End Sub

#End Region

    Private Sub PopupMenu_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles PopupMenu.Opening
        fixMenu()
    End Sub

    Private Sub fixMenu()
        ' And evaluates both sides, so ChartSet must already exist; the item is enabled only when
        ' baselines are shown and the plot, not the table, is visible.
        Dim enableItem As Boolean = Me.cmChart.ChartSet.showBaselines And Me.cmChart.C1Chart1.Visible
        Me.ToggleBaselinesMenuItem.Enabled = enableItem

        ' The captions offer the opposite view: with the grid showing, the menu offers the graph
        ' and a file export; otherwise it offers the table and the clipboard.
        If Me.cmChart.C1FlexGrid1.Visible Then
            Me.ToggleTableMenuItem.Text = "Show graph"
            Me.CopyMenuItem.Text = "Copy data to file"
        Else
            Me.ToggleTableMenuItem.Text = "Show table"
            Me.CopyMenuItem.Text = "Copy to clipboard"
        End If
    End Sub

End Class

Public Class chtCO2Annual
    Inherits chtCarbonMixer

    Public Overloads Sub Initialise(ByRef cmdata As CarbonMixerDataEngine.clsCmData)

        ' Passes the fixed chart type, shows the chart, and sets a symmetric default range of 50
        ' to -50.
        Me.Initialise(cmdata, Common.chartType.ChtType.CO2Annual, False, 50, -50)


    End Sub

    Protected Overrides Sub InitialiseSpecial()
        MyBase.InitialiseChartDefault("tonnes", "CO2 Emissions", "tblLayoutEnergyDeliveredCO2.xml", True, CarbonMixerControls.ComparisonUnit.TONNES)
        ' These are assigned after InitialiseChartDefault, so they take precedence over anything
        ' it set.
        Me.autoZoom = False
        Me.showLegend = True
    End Sub


    Protected Overrides Sub RefreshDataSpecial()

        ' Each refresh builds a new chart set that replaces the previous one, and isSymmetric is
        ' set before the year data is read into it.
        Me.ChartSet = New CarbonMixerDataEngine.clsChartData("CO2Annual", Me.cmData, CarbonMixerDataEngine.DataType.energyDeliveredCO2, Common.chartType.ChtType.CO2Annual, "qryEnergyDeliveredCO2Current", "tonnes CO2", False, False)
        Me.ChartSet.isSymmetric = True

        Me.ChartSet.ReadYearStackedData("AnnualCO2", "AnnualCO2")

    End Sub
End Class
