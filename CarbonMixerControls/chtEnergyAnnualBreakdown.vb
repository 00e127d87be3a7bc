#Region "Imports"

Imports CarbonMixerDataEngine.clsChartSeries
#End Region

''' <summary>
''' Sets up the annual energy breakdown chart in MWh. Initialise hands the base fixed axis defaults
''' of 100 and -100, InitialiseSpecial sets titles, the cross layout file and legend with autoZoom
''' off, and every refresh builds a new symmetric breakdown data set from the cross-plot query.
''' </summary>
Public Class chtEnergyAnnualBreakdown
    Inherits chtCarbonMixer
    Public Overloads Sub Initialise(ByRef cmdata As CarbonMixerDataEngine.clsCmData)
        MyBase.Initialise(cmdata, Common.chartType.ChtType.ChtEnergyAnnualBreakdown, False, 100, -100)
    End Sub
    Protected Overrides Sub InitialiseSpecial()
        InitialiseChartMonthly("MWh", "Energy Needs and Energy Supplies", "tblLayoutEnergyBreakdownCross.xml", True, ComparisonUnit.MWH)
        autoZoom = False
        showLegend = True
    End Sub
    Protected Overrides Sub RefreshDataSpecial()
        ' Same shape as the CO2 breakdown, except that the seventh argument is True here and the
        ' units are MWh.
        ChartSet = New CarbonMixerDataEngine.clsChartData("EnergyAnnualBreakdown", cmData, CarbonMixerDataEngine.DataType.DtAnnualBreakdown, Common.chartType.ChtType.ChtEnergyAnnualBreakdown, "qryEnergyBreakdownCurrentAnnualCrossPlot", "MWh", True, False)
        ' The symmetric flag is set before ReadBreakdownData runs, in the same order as the CO2
        ' breakdown.
        ChartSet.isSymmetric = True
        ChartSet.ReadBreakdownData()
    End Sub
End Class
