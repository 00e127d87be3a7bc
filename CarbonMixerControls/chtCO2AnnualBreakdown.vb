' Defines the CO2 annual breakdown chart as overrides of chtCarbonMixer's hooks: InitialiseSpecial
' sets a monthly-style layout in tonnes with a legend and no auto-zoom, and RefreshDataSpecial
' rebuilds ChartSet from the annual cross-plot CO2 query as symmetric breakdown data.
#Region "Imports"

Imports CarbonMixerDataEngine.clsChartSeries
#End Region

Public Class chtCO2AnnualBreakdown
    Inherits chtCarbonMixer
    Public Overloads Sub Initialise(ByRef cmdata As CarbonMixerDataEngine.clsCmData)
        ' Fixed +50 and -50 go in the positions where chtCO2Emissions passes its default maximum
        ' and minimum.
        MyBase.Initialise(cmdata, Common.chartType.ChtType.ChtCO2AnnualBreakdown, False, 50, -50)
    End Sub
    Protected Overrides Sub InitialiseSpecial()
        InitialiseChartMonthly("tonnes", "CO2 Emissions", "tblLayoutCO2BreakdownCross.xml", True, ComparisonUnit.TONNES)
        autoZoom = False
        showLegend = True
    End Sub
    Protected Overrides Sub RefreshDataSpecial()
        ChartSet = New CarbonMixerDataEngine.clsChartData("CO2AnnualBreakdown", cmData, CarbonMixerDataEngine.DataType.DtAnnualBreakdown, Common.chartType.ChtType.ChtCO2AnnualBreakdown, "qryEnergyDeliveredCO2CurrentAnnualCrossPlot", "tonnes CO2", False, False)
        ChartSet.isSymmetric = True
        ChartSet.ReadBreakdownData()
    End Sub
End Class
