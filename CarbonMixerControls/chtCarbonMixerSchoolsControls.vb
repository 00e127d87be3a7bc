''' <summary>
''' A user control that hosts a carbon mixer chart beside zoom, copy and table-toggle buttons, and
''' forwards each button click and each public refresh or zoom call to that chart. It can be set up
''' in two ways. One adopts a chart that is already initialised and swaps it into the sizer in place
''' of the designer's chart. The other initialises the existing chart from data and a chart type.
''' Both then hide the table toggle when no chart is wanted and set up the tooltips, whose component
''' is disposed along with the control.
''' </summary>
Public Class chtCarbonMixerSchoolsControls

    Private ctlToolTip As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Ensures the designer's chart is disposed at most once; later calls to the chart-adopting
    ''' overload replace the chart without disposing the previous one.
    ''' </summary>
    Private bDesignerChartReleased As Boolean = False

    Public Sub Initialise(ByRef cmChartInitialised As chtCarbonMixer, _
                        Optional ByVal bNoChart As Boolean = False)
        'using this method the value, chart type and column names are proving difficult if not impossible to pass by reference.
        'thus I am using the following hack - 
        Me.Controls.Remove(cmChart)
        Me.C1Sizer1.Controls.Remove(cmChart)
        ' The designer's own chart is no longer used once replaced, so it is released here.
        If Not bDesignerChartReleased AndAlso cmChart IsNot Nothing AndAlso cmChart IsNot cmChartInitialised Then
            cmChart.Dispose()
        End If
        bDesignerChartReleased = True
        cmChart = cmChartInitialised
        InitialiseCommon(bNoChart)

        'hack complete
        Me.C1Sizer1.SuspendLayout()
        Me.SuspendLayout()
        ' Layout is suspended on both the sizer and the control while the chart gets its fixed
        ' position (60,4) and size (502x238), so layout runs once on resume.
        Me.C1Sizer1.Controls.Add(Me.cmChart)
        Me.cmChart.Location = New System.Drawing.Point(60, 4)
        Me.cmChart.Name = "cmChart"
        Me.cmChart.Size = New System.Drawing.Size(502, 238)
        Me.cmChart.TabIndex = 6
        Me.C1Sizer1.ResumeLayout()
        Me.ResumeLayout()
        Me.Refresh()
    End Sub

    Public Sub Initialise(ByRef cmDataPassedIn As CarbonMixerDataEngine.clsCmData, _
                          ByVal iChtType As Common.chartType.ChtType, _
                          Optional ByVal bNoChart As Boolean = False, _
                          Optional ByVal ChtMaxDefault As Double = 40, _
                          Optional ByVal ChtMinDefault As Double = -40)
        ' This overload keeps the current chart and passes the data, type and axis defaults (40
        ' and -40 unless given) straight to it.
        cmChart.Initialise(cmDataPassedIn, iChtType, bNoChart, ChtMaxDefault, ChtMinDefault)
        InitialiseCommon(bNoChart)
    End Sub

    Private Sub InitialiseCommon(ByVal bNoChart As Boolean)
        If bNoChart Then
            ' The button is only ever hidden here; passing False on a later call does not show it
            ' again.
            btnTableToggle.Visible = False
        End If
        initialiseTooltips()
    End Sub

    Private Sub initialiseTooltips()

        ' Reusing the existing tooltip on repeated initialisation avoids a second component, and
        ' SetToolTip overwrites each button's text.
        If ctlToolTip Is Nothing Then
            ctlToolTip = New System.Windows.Forms.ToolTip()
        End If

        ctlToolTip.AutoPopDelay = 5000
        ctlToolTip.InitialDelay = 250
        ctlToolTip.ReshowDelay = 250
        ctlToolTip.ShowAlways = True

        ctlToolTip.SetToolTip(btnCopy, "Copy chart to clipboard (or file)")
        ctlToolTip.SetToolTip(btnZoomToFit, "Zoom to fit")
        ctlToolTip.SetToolTip(btnTableToggle, "Table view/Chart view")
        ctlToolTip.SetToolTip(btnZoomIn, "Zoom in")
        ctlToolTip.SetToolTip(btnZoomOut, "Zoom out")
    End Sub

    Private Sub chtCarbonMixerSchoolsControls_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        If ctlToolTip IsNot Nothing Then
            ctlToolTip.Dispose()
            ctlToolTip = Nothing
        End If
    End Sub

    Public Sub RefreshData(Optional ByVal bForceRefresh As Boolean = False)
        cmChart.RefreshData(bForceRefresh)
    End Sub

    Public Sub ZoomToFit(Optional ByVal bForceRefresh As Boolean = False)
        cmChart.ZoomToFit(bForceRefresh)
    End Sub

    Private Sub btnZoomIn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZoomIn.Click
        cmChart.ZoomIn()
    End Sub

    Private Sub btnZoomOut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZoomOut.Click
        cmChart.ZoomOut()
    End Sub

    Private Sub btnZoomToFit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZoomToFit.Click
        cmChart.ZoomToFit_User()
    End Sub

    Private Sub btnCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        cmChart.CopyChartOrTable()
    End Sub

    Private Sub btnTableToggle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTableToggle.Click
        cmChart.ToggleTable()
    End Sub
End Class
