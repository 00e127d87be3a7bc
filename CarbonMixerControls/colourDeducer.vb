' Chooses a chart colour for each data series by classifying it from its values under the chart's
' titles. Demand series get greys, boiler and unmatched series get reds, and electric series get
' yellows. Series classed by isSHW get blues, and heat-pump-only series get a fixed salmon. Each
' family keeps its own counter, so later series of the same family step to another shade and wrap
' after 22 shades. The counters persist for the object's lifetime, so the colours depend on the
' order in which getColour is called.
Option Strict On
Imports CarbonMixerDataEngine
Imports Common


Partial Public Class ColourDeducer
    Inherits ColourPicker

  ''' <summary>
  ''' Counters start at -1 so that the first increment gives shade index 0.
  ''' </summary>
  Dim cntDemands As Integer = -1
  Dim cntElectric As Integer = -1
  Dim cntSHW As Integer = -1
  Dim cntOther As Integer = -1
  Dim cntBoilers As Integer = -1
  Dim cht As chtCarbonMixer

  Public Sub New(ByRef cht As chtCarbonMixer)
    Me.cht = cht
  End Sub

  Public Overrides Function getColour(ByVal ds As CarbonMixerDataEngine.clsDataSeries) As System.Drawing.Color
    If Me.isADemand(ds) Then
      Me.cntDemands += 1
      ' Index 21 gives grey 40+210 = 250, the lightest. The 23rd demand series resets the index to
      ' 0 and returns to grey 40.
      If Me.cntDemands > 21 Then Me.cntDemands = 0
      Return Color.FromArgb(40 + (10 * Me.cntDemands), 40 + (10 * Me.cntDemands), 40 + (10 * Me.cntDemands))
    ElseIf Me.isBoiler(ds) Then
      Me.cntBoilers += 1
      If Me.cntBoilers > 21 Then Me.cntBoilers = 0
      ' Index 0 gives pure red 255 and index 21 gives 45. The wrap keeps every component within
      ' the 0 to 255 range that FromArgb accepts.
      Return Color.FromArgb(255 - (10 * Me.cntBoilers), 0, 0)
    ElseIf Me.isElectric(ds) Then
      Me.cntElectric += 1
      If Me.cntElectric > 21 Then Me.cntElectric = 0
      Return Color.FromArgb(255 - (10 * Me.cntElectric), 255 - (10 * Me.cntElectric), 0)
    ElseIf Me.isSHW(ds) Then
      Me.cntSHW += 1
      If Me.cntSHW > 21 Then Me.cntSHW = 0
      Return Color.FromArgb(0, 0, 255 - (10 * Me.cntSHW))
    ElseIf Me.isAirCon(ds) Then
      Return Color.Salmon
    Else
      Me.cntOther += 1
      If Me.cntOther > 21 Then Me.cntOther = 0
      Return Color.FromArgb(255 - (10 * Me.cntOther), 0, 0)
    End If
  End Function

  Private Function isBoiler(ByRef ds As clsDataSeries) As Boolean
    ' Oil uses >= 0, so a boiler series may also carry oil. getColour tests boiler before the
    ' isSHW check.
    Return Me.getEnergyTypeValue(ds, EnergyType.kBoiler_Gas_Coal_kWh_c) > 0 And _
           Me.getEnergyTypeValue(ds, EnergyType.kBoiler_Oil_kWh_c) >= 0 And _
           Me.getEnergyTypeValue(ds, EnergyType.kHeatPump_kWh_c) = 0 And _
           Me.getEnergyTypeValue(ds, EnergyType.kElectric_kWh_c) = 0
  End Function

  Private Function isSHW(ByRef ds As clsDataSeries) As Boolean
    Return Me.getEnergyTypeValue(ds, EnergyType.kBoiler_Gas_Coal_kWh_c) = 0 And _
           Me.getEnergyTypeValue(ds, EnergyType.kBoiler_Oil_kWh_c) > 0 And _
           Me.getEnergyTypeValue(ds, EnergyType.kHeatPump_kWh_c) = 0 And _
           Me.getEnergyTypeValue(ds, EnergyType.kElectric_kWh_c) = 0
  End Function

  Private Function isElectric(ByRef ds As clsDataSeries) As Boolean
    Return Me.getEnergyTypeValue(ds, EnergyType.kBoiler_Gas_Coal_kWh_c) = 0 And _
           Me.getEnergyTypeValue(ds, EnergyType.kBoiler_Oil_kWh_c) = 0 And _
           Me.getEnergyTypeValue(ds, EnergyType.kHeatPump_kWh_c) = 0 And _
           Me.getEnergyTypeValue(ds, EnergyType.kElectric_kWh_c) > 0
  End Function

  Private Function isAirCon(ByRef ds As clsDataSeries) As Boolean
    Return Me.getEnergyTypeValue(ds, EnergyType.kBoiler_Gas_Coal_kWh_c) = 0 And _
           Me.getEnergyTypeValue(ds, EnergyType.kBoiler_Oil_kWh_c) = 0 And _
           Me.getEnergyTypeValue(ds, EnergyType.kHeatPump_kWh_c) > 0 And _
           Me.getEnergyTypeValue(ds, EnergyType.kElectric_kWh_c) = 0
  End Function

  Private Function getEnergyTypeValue(ByRef ds As clsDataSeries, ByVal enTypeRequested As Common.EnergyType) As Double
    Dim enType As Common.EnergyType

    For i As Integer = 0 To Me.cht.ChartSet.TitlesWrapped.Length - 1
      enType = Common.EnergyTypeModule.toEnergyType(Me.cht.ChartSet.TitlesWrapped(i))
      ' Series values line up with the positions of the chart titles. If no title maps to the
      ' requested type, the loop ends without returning, so the function returns 0 and a missing
      ' type counts as zero.
      If enType = enTypeRequested Then Return ds.yValues(i)
    Next
  End Function

End Class
