' Extends the single-bar CO2 chart with a target marker. Initialise stores the succeed-below and
' fail-above thresholds after base setup. Because chtCO2Emissions.ApplySpecialCases calls
' LabelSingleBarChart, this override draws the indicator after each base labelling.
#Region "Imports"

Imports CarbonMixerDataEngine.clsChartSeries
#End Region

Public Class chtCO2EmissionsWithTarget
    Inherits chtCO2Emissions

    Public Overloads Sub Initialise(ByRef cmDataPassedIn As CarbonMixerDataEngine.clsCmData, ByVal ChtMaxDefault As Double, ByVal ChtMinDefault As Double, ByVal targetSucceedBelow As Double, ByVal targetFailAbove As Double)
        MyBase.Initialise(cmDataPassedIn, ChtMaxDefault, ChtMinDefault)
        Me.TargetSucceedBelow = targetSucceedBelow
        Me.TargetFailAbove = targetFailAbove
    End Sub

    Protected Overrides Sub LabelSingleBarChart()
        MyBase.LabelSingleBarChart()
        DisplayTargetIndicator()

    End Sub
End Class
