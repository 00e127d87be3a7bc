''' <summary>
''' Single-bar chart of annual cost change, shown in adaptive thousands of pounds and read from the
''' "Costs" chart set. ApplySpecialCases makes the Y axis symmetric about zero before the value
''' label is added.
''' </summary>
Public Class chtRunningCosts
    Inherits chtSingleBar

    Public Overloads Sub Initialise(ByRef cmDataPassedIn As CarbonMixerDataEngine.clsCmData, ByVal ChtMaxDefault As Double, ByVal ChtMinDefault As Double)
        MyChartType = Common.chartType.ChtType.OperationalCost
        MyChartSetName = "Costs"
        Initialise(cmDataPassedIn, MyChartType, False, ChtMaxDefault, ChtMinDefault)
    End Sub

    Protected Overrides Sub InitialiseSpecial()
        Me.InitialiseChartSingleBar("", "Annual Cost Change", ComparisonUnit.KPOUNDS_ADAPTIVE)
    End Sub

    Public Overrides ReadOnly Property ChartName() As String
        Get
            Return "RunningCosts"
        End Get
    End Property

    Protected Overrides Sub ApplySpecialCases()
        ChartSet.GetMaxAndMinFromTotalSeries(FindChartSet)

        Dim v As Double
        ' Uses the larger magnitude of the two limits. For example, yMax 30 and yMin -120 give v =
        ' 120 and an axis of -120 to 120, which keeps zero centred.
        v = Math.Max(System.Math.Abs(ChartSet.yMax), System.Math.Abs(ChartSet.yMin))
        setYMax(v)
        setYMin(-v)

        LabelSingleBarChart()
    End Sub

End Class
