' Monthly energy balance chart in MWh that shares the annual chart's layout file, with a ±40
' default pair set in Initialise. RefreshDataSpecial rebuilds ChartSet from monthly detail of the
' current breakdown query and marks it symmetric and balanced.
Option Explicit On
Imports C1.Win.C1Chart
Partial Public Class chtEnergyMonthly
    Inherits chtCarbonMixer
    Public Overloads Sub Initialise(ByRef cmdata As CarbonMixerDataEngine.clsCmData)
        MyBase.Initialise(cmdata, Common.chartType.ChtType.ChtEnergyMonthly, False, 40, -40)
    End Sub
    Protected Overrides Sub InitialiseSpecial()
        InitialiseChartMonthly("MWh", "Energy Balance", "tblLayoutEnergyBreakdown.xml", True, ComparisonUnit.MWH)
        autoZoom = False
        showLegend = True
    End Sub

    Protected Overrides Sub RefreshDataSpecial()
        ChartSet = New CarbonMixerDataEngine.clsChartData("EnergyMonthly", cmData, CarbonMixerDataEngine.DataType.DtMonthlyDetailed, Common.chartType.ChtType.ChtEnergyMonthly, "qryEnergyBreakdownCurrent", "MWh", False, False)
        ChartSet.isSymmetric = True
        ChartSet.isBalanced = True
        ' JanDmd and DecDmd are passed as the two bounds of the stacked read.
        ChartSet.ReadYearStackedData("JanDmd", "DecDmd")
    End Sub

End Class
