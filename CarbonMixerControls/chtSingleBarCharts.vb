Imports System

Public Class chtBuildCosts : Inherits chtSingleBar


    Public Overloads Sub Initialise(ByRef cmDataPassedIn As CarbonMixerDataEngine.clsCmData, _
                                     ByVal ChtMaxDefault As Double, _
                                     ByVal ChtMinDefault As Double)
        ' Set up variables for this chart specifically

        MyChartType = Common.chartType.ChtType.BuildCosts
        MyChartSetName = "Capital"
        Call Initialise(cmDataPassedIn, MyChartType, False, ChtMaxDefault, ChtMinDefault)

    End Sub

    Protected Overrides Sub InitialiseSpecial()

        Call InitialiseChartSingleBar("", "Build Cost Change", ComparisonUnit.KPOUNDS_ADAPTIVE, 0)

    End Sub

    Public Overrides ReadOnly Property ChartName() As String
        Get
            Return "BuildCosts"
        End Get
    End Property

    Protected Overrides Sub ApplySpecialCases()

        Dim yMaxAbs As Double

        ' Set the chart maax and min to the total minimum and maximum of the dataset

        ChartSet.GetMaxAndMinFromTotalSeries(FindChartSet())

        ' For the single cost savings bar chart, the maximum and minimum should both
        ' be the absolute of the largest of the two values. 

        yMaxAbs = System.Math.Max(System.Math.Abs(ChartSet.yMax), System.Math.Abs(ChartSet.yMin))

        ' Now set the vertical chart limits to show round numbers for the selected
        ' cash scaling factor

        Call setYMax(yMaxAbs)
        ' Both limits use the larger magnitude so that zero sits mid-axis and gains and losses
        ' share one scale. For example, yMax 30 and yMin -80 give a range of -80 to 80.
        Call setYMin(-yMaxAbs)

        ' Labelling runs only after the limits are set, and chtBuildCostsWithTarget overrides it
        ' to add the target indicator.
        Call LabelSingleBarChart()

    End Sub

End Class

Public Class chtBuildCostsWithTarget : Inherits chtBuildCosts


    Public Overloads Sub Initialise(ByRef cmDataPassedIn As CarbonMixerDataEngine.clsCmData, _
                                     ByVal ChtMaxDefault As Double, _
                                     ByVal ChtMinDefault As Double, _
                                     ByVal targetSucceedBelow As Double, _
                                     ByVal targetFailAbove As Double)
        ' Set up variables for this chart specifically

        Call MyBase.Initialise(cmDataPassedIn, ChtMaxDefault, ChtMinDefault)

        Me.TargetSucceedBelow = targetSucceedBelow
        Me.TargetFailAbove = targetFailAbove


    End Sub

    Protected Overrides Sub LabelSingleBarChart()

        ' The base labels are applied before the target indicator is added.
        Call MyBase.LabelSingleBarChart()

        ' Display target line, excess or surplus
        Call DisplayTargetIndicator()

    End Sub

End Class
