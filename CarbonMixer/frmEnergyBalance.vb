' Shows whether the current scenario's energy supply and demand balance, using an indicator chart,
' annual and monthly grids, and a text box of advice. Initialise must be called with the data
' object before the form loads, because Load builds every chart from cmData. The ChartSelector
' check boxes pick which panes the sizer shows. RefreshData pushes new data into the existing
' charts and rewrites the advice, and ResizeIndicators re-lays out the indicators after selector
' or size changes.
Imports CarbonMixerControls

Public Class frmEnergyBalance

    ''' <summary>
    ''' The single data source shared by the title, all three charts and the diagnostics text.
    ''' </summary>
    Private WithEvents cmData As CarbonMixerDataEngine.clsCmData
    Dim toolTip As New ToolTip

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub Initialise(ByRef cmDataIn As CarbonMixerDataEngine.clsCmData)
        cmData = cmDataIn
        setTitle()
    End Sub

    ''' <summary>
    ''' Rebuilds the charts from scratch with new data, setting the hidden fifth selector box on
    ''' while InitialiseCharts runs and off again afterwards.
    ''' </summary>
    Public Sub ReInitialise(ByRef cmDataIn As CarbonMixerDataEngine.clsCmData)
        Initialise(cmDataIn)
        ChartSelector.CheckBox5.Checked = True
        InitialiseCharts()
        ChartSelector.CheckBox5.Checked = False
    End Sub

    Public Function getCmData() As CarbonMixerDataEngine.clsCmData
        Return cmData
    End Function

    ''' <summary>
    ''' Charts are built before the selector is set up, and both depend on Initialise having already
    ''' set cmData.
    ''' </summary>
    Private Sub frmEnergyBalance_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitialiseCharts()
        InitialiseSelector()

        With toolTip
            .AutoPopDelay = 5000 'up to 5000 mseconds
            .InitialDelay = 250 ' first show immediately
            .ReshowDelay = 250 ' reshow immediately
            .ShowAlways = True
        End With
    End Sub

    Private Sub InitialiseSelector()
        With ChartSelector
            .sizer = C1Sizer1
            .HalfHeightChart = 2
            With .CheckBox1
                .Text = "Chart"
                .Visible = True
                .Checked = True
            End With
            With .CheckBox2
                .Text = "Annual grid"
                .Visible = True
                .Checked = False
            End With
            With .CheckBox3
                .Text = "Monthly grid"
                .Visible = True
                .Checked = False
            End With
            With .CheckBox4
                .Text = "Information"
                .Visible = True
                .Checked = False
            End With
            ' Kept hidden from the user; only ReInitialise changes its state.
            With .CheckBox5
                .Visible = False
                .Checked = False
            End With
        End With
    End Sub

    ''' <summary>
    ''' Creates a fresh chart object for each holder, so ToggleTable always acts on a new instance
    ''' rather than flipping an existing grid back off.
    ''' </summary>
    Private Sub InitialiseCharts()
        Dim chtIndicators As CarbonMixerControls.chtEnergyAnnualBreakdownHorizontalWithIndicators
        Dim chtBreakdown As CarbonMixerControls.chtEnergyAnnualBreakdown
        Dim chtMonthly As CarbonMixerControls.chtEnergyMonthly

        With ChartHolder
            chtIndicators = New CarbonMixerControls.chtEnergyAnnualBreakdownHorizontalWithIndicators
            chtIndicators.Initialise(cmData, False)
            .Initialise(chtIndicators, True)
            .RefreshData(False)
        End With

        With GridBreakdown
            chtBreakdown = New CarbonMixerControls.chtEnergyAnnualBreakdown
            chtBreakdown.Initialise(cmData)
            .Initialise(chtBreakdown, True)
            .cmChart.ToggleTable() 'turn on the grid
        End With

        With GridMonthly
            chtMonthly = New CarbonMixerControls.chtEnergyMonthly
            chtMonthly.Initialise(cmData)
            .Initialise(chtMonthly, True)
            .cmChart.ToggleTable() 'turn on the grid
        End With

        ' add diag text
        PrintDiagnostics()

        ' Done last so the zoom fits the chart after all content and diagnostics are in place.
        ChartHolder.ZoomToFit(True)
    End Sub

    Private Sub setTitle()
        ' The doubled quotes yield literal quotes, e.g. site Oak gives: Energy Balance Information
        ' for "Oak".
        Me.Text = "Energy Balance Information for """ & cmData.CurrentScenario.SiteName & """"
    End Sub

    Public Sub RefreshData()
        ' Calling this before Initialise does nothing instead of failing on a missing data object.
        If cmData Is Nothing Then
            'do nothing
        Else
            setTitle()
            ChartHolder.RefreshData(False)
            GridBreakdown.RefreshData(False)
            GridMonthly.RefreshData(False)
            PrintDiagnostics()
        End If
    End Sub

    ''' <summary>
    ''' Replaces the whole text box contents, then adds one advice section per distinct imbalanced
    ''' energy type, in the order the query rows first name them.
    ''' </summary>
    Private Sub PrintDiagnostics()
        If cmData.isCurrentScenarioBalanced Then
            TextBox1.Text = "The energy supply and demand are balanced in this scenario."
        Else
            TextBox1.Text = "In this scenario the following energy types are not balanced:" & vbNewLine & vbNewLine
            ' table of unique sources
            Dim reportedTypes As New Collections.ObjectModel.Collection(Of Common.EnergyType)
            Dim et As Common.EnergyType
            ' get advice for each unique energy type and print
            For Each drEnergy As DataRow In cmData.dsQueries.Tables("qryCurrentScenarioEnergyImbalance").Rows
                et = Common.EnergyTypeModule.toEnergyType(drEnergy("EnergyType").ToString)
                ' The imbalance query can list a type more than once; rows Heating, Heating,
                ' Cooling give only two sections.
                If reportedTypes.Contains(et) Then
                    'do nothing
                Else
                    reportedTypes.Add(et)
                    ' add this msg step to the list
                    Dim txtAdvice As String = CarbonMixerReports.TheReport.AdviceText(et)

                    With TextBox1
                        ' Types not matched here are still marked as reported but add no text.
                        Select Case et
                            Case Common.EnergyType.Heating
                                AddTextWithBoldHeader(TextBox1, "Heating: ", txtAdvice)
                            Case Common.EnergyType.HotWater
                                AddTextWithBoldHeader(TextBox1, "Hot water: ", txtAdvice)
                            ' These are two separate types, so if both are imbalanced the
                            ' Electrical heading appears twice, once with each type's advice.
                            Case Common.EnergyType.Electricity, Common.EnergyType.ElecAppl
                                AddTextWithBoldHeader(TextBox1, "Electrical: ", txtAdvice)
                            Case Common.EnergyType.Cooling
                                AddTextWithBoldHeader(TextBox1, "Cooling: ", txtAdvice)
                        End Select
                    End With
                End If
            Next
            TextBox1.AppendText(vbNewLine)
            ' The Notes section is added only when the scenario is unbalanced.
            AddTextWithBoldHeader(TextBox1, "Notes", "The graph above shows the energy balance for the different types of energy demand. Enable the annual data grid to see the figures this graph is based on." & _
                                                                "Enable the monthly grid to see how energy balance on a monthly basis. This can be useful when there is an imbalance only in the summer months, usually caused by solar hot water systems.")
        End If
    End Sub

    ''' <summary>
    ''' Styles only the newly appended text by starting the selection at the length recorded before
    ''' each append. The heading is set bold and the body regular.
    ''' </summary>
    Private Sub AddTextWithBoldHeader(ByRef rtb As RichTextBox, ByVal heading As String, ByVal body As String, Optional ByVal NewlineAfterHeader As Boolean = True, Optional ByVal NewlineAfterBody As Boolean = True)
        Dim LengthBefore As Integer = rtb.Text.Length
        rtb.AppendText(heading)
        rtb.Select(LengthBefore, rtb.Text.Length)
        rtb.SelectionFont = New Font("Microsoft Sans Serif", 8.25!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point)

        If NewlineAfterHeader Then rtb.AppendText(vbNewLine)

        LengthBefore = rtb.Text.Length
        rtb.AppendText(body)
        rtb.Select(LengthBefore, rtb.Text.Length)
        rtb.SelectionFont = New Font("Microsoft Sans Serif", 8.25!, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point)

        If NewlineAfterBody Then rtb.AppendText(vbNewLine)

    End Sub

    ''' <summary>
    ''' Fires on selector changes and on sizer resizes; only the indicator chart type has indicators
    ''' to resize.
    ''' </summary>
    Private Sub ResizeIndicators() Handles ChartSelector.CheckChanged, C1Sizer1.SizeChanged, C1Sizer1.Resize
        Try
            ' The cast throws InvalidCastException when the holder's chart is not the indicator
            ' type, and that case is silently ignored.
            Dim chr As chtEnergyAnnualBreakdownHorizontalWithIndicators = ChartHolder.cmChart
            chr.ResizeIndicators()
        Catch ex As InvalidCastException
            ' looks like the chart has removed the indicators.
        End Try
    End Sub

End Class
