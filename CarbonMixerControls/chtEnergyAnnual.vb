' Annual energy balance chart in MWh, using the default rather than the monthly layout.
' RefreshDataSpecial loads monthly-summary data from the current breakdown query, marks it
' symmetric and balanced, and reads the single Annual column as both bounds of the stacked read.
Option Explicit On
Imports C1.Win.C1Chart
#Region "Imports"

Imports CarbonMixerDataEngine.clsChartSeries
#End Region

Partial Public Class chtEnergyAnnual
    Inherits chtCarbonMixer
    Public Overloads Sub Initialise(ByRef cmdata As CarbonMixerDataEngine.clsCmData)
        MyBase.Initialise(cmdata, Common.chartType.ChtType.ChtEnergyAnnual, False, 100, -100)
    End Sub
    Protected Overrides Sub InitialiseSpecial()
        InitialiseChartDefault("MWh", "Energy Balance", "tblLayoutEnergyBreakdown.xml", True, ComparisonUnit.MWH)
        autoZoom = False
        showLegend = True
    End Sub

    Protected Overrides Sub RefreshDataSpecial()
        ChartSet = New CarbonMixerDataEngine.clsChartData("EnergyAnnual", cmData, CarbonMixerDataEngine.DataType.DtMonthlySummary, Common.chartType.ChtType.ChtEnergyAnnual, "qryEnergyBreakdownCurrent", "MWh", False, False)
        ChartSet.isSymmetric = True
        ' isBalanced is the flag the horizontal breakdown chart describes as demand magnitude
        ' equalling supply.
        ChartSet.isBalanced = True
        ChartSet.ReadYearStackedData("Annual", "Annual")
    End Sub

End Class
