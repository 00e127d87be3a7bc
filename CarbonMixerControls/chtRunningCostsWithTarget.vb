''' <summary>
''' Running-cost chart that also shows a target tick or cross. Initialise stores the two thresholds
''' after the base initialisation, and LabelSingleBarChart draws the indicator after the value
''' label.
''' </summary>
Public Class chtRunningCostsWithTarget
    Inherits chtRunningCosts

    Public Overloads Sub Initialise(ByRef cmDataPassedIn As CarbonMixerDataEngine.clsCmData, ByVal ChtMaxDefault As Double, ByVal ChtMinDefault As Double, ByVal targetSucceedBelow As Double, ByVal targetFailAbove As Double)

        Initialise(cmDataPassedIn, ChtMaxDefault, ChtMinDefault)

        Me.TargetSucceedBelow = targetSucceedBelow
        Me.TargetFailAbove = targetFailAbove
    End Sub

    Protected Overrides Sub LabelSingleBarChart()
        MyBase.LabelSingleBarChart()
        DisplayTargetIndicator()
    End Sub
End Class
