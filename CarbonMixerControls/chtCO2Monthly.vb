' Monthly CO2 emissions chart in tonnes: InitialiseSpecial applies the monthly layout with a
' legend and fixed zoom, and RefreshDataSpecial rebuilds ChartSet from the current CO2 query as
' symmetric, year-stacked monthly detail.
#Region "Imports"

Imports CarbonMixerDataEngine.clsChartSeries
#End Region

Public Class chtCO2Monthly
    Inherits chtCarbonMixer

    Public Overloads Sub Initialise(ByRef cmdata As CarbonMixerDataEngine.clsCmData)
        MyBase.Initialise(cmdata, Common.chartType.ChtType.ChtCO2Monthly, False, 20, -20)
    End Sub
    Protected Overrides Sub InitialiseSpecial()
        InitialiseChartMonthly("tonnes", "CO2 Emissions", "tblLayoutEnergyDeliveredCO2.xml", True, ComparisonUnit.TONNES)
        autoZoom = False
        showLegend = True
    End Sub

    Protected Overrides Sub RefreshDataSpecial()
        ChartSet = New CarbonMixerDataEngine.clsChartData("CO2Monthly", cmData, CarbonMixerDataEngine.DataType.DtMonthlyDetailed, Common.chartType.ChtType.ChtCO2Monthly, "qryEnergyDeliveredCO2Current", "tonnes CO2", False, False)
        ChartSet.isSymmetric = True
        ' JanCO2 and DecCO2 are passed as the two bounds of the stacked read, where
        ' chtEnergyAnnual passes Annual for both.
        ChartSet.ReadYearStackedData("JanCO2", "DecCO2")
    End Sub

End Class
