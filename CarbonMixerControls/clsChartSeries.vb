' Two single-bar percentage charts, CO2 emissions and non-renewable energy, built the same way.
' Initialise sets the chart type and set name and then calls the base. InitialiseSpecial applies a
' percent single-bar layout and calls SetMaxAndMinToOne, and ApplySpecialCases labels the bar.
Option Strict On
Option Explicit On
Imports C1.Win.C1Chart
#Region "Imports"

Imports CarbonMixerDataEngine.clsChartSeries
#End Region

Public Class chtCO2Emissions
    Inherits chtSingleBar

    Public Overloads Sub Initialise(ByRef cmDataPassedIn As CarbonMixerDataEngine.clsCmData, ByVal ChtMaxDefault As Double, ByVal ChtMinDefault As Double)
        Me.MyChartType = Common.chartType.ChtType.ChtCO2Emissions
        Me.MyChartSetName = "CO2"
        ' MyChartType and MyChartSetName are assigned before this call, so they are already set
        ' while it runs.
        MyBase.Initialise(cmDataPassedIn, Me.MyChartType, False, ChtMaxDefault, ChtMinDefault)
    End Sub

    Protected Overrides Sub InitialiseSpecial()
        MyBase.InitialiseChartSingleBar("", "CO2 Emissions", ComparisonUnit.PERCENT, 0)
        Me.SetMaxAndMinToOne()
    End Sub

    Public Overrides ReadOnly Property ChartName() As String
        Get
            Return "CO2Emissions"
        End Get
    End Property

    Protected Overrides Sub ApplySpecialCases()
        ' Called through Me, so a subclass override such as the one in chtCO2EmissionsWithTarget
        ' runs here.
        Me.LabelSingleBarChart()
    End Sub
End Class

Public Class chtFossilFuel
    Inherits chtSingleBar

    Public Overloads Sub Initialise(ByRef cmDataPassedIn As CarbonMixerDataEngine.clsCmData, ByVal ChtMaxDefault As Double, ByVal ChtMinDefault As Double)
        Me.MyChartType = Common.chartType.ChtType.ChtFossilFuel
        Me.MyChartSetName = "Fossil"
        MyBase.Initialise(cmDataPassedIn, Me.MyChartType, False, ChtMaxDefault, ChtMinDefault)
    End Sub

    ''' <summary>
    ''' Visual Basic names are case-insensitive, so this lower-case spelling overrides
    ''' InitialiseSpecial, just as applySpecialCases below overrides ApplySpecialCases.
    ''' </summary>
    Protected Overrides Sub initialiseSpecial()
        MyBase.InitialiseChartSingleBar("", "Non-renewable Energy", ComparisonUnit.PERCENT, 0)
        Me.SetMaxAndMinToOne()
    End Sub

    Public Overrides ReadOnly Property ChartName() As String
        Get
            Return "FossilFuel"
        End Get
    End Property


    Protected Overrides Sub applySpecialCases()
        Me.LabelSingleBarChart()
    End Sub
End Class
