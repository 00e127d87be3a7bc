''' <summary>
''' Describes one input line with serialisable defaults. InputControlType stores an
''' InputControlTypes value as a plain Integer and defaults to 2 (TickboxAndOptions). The slider
''' fields default to a 0–100 range with steps of 1 and 5 and a tick every 10.
''' </summary>
Public Class clsInputLineData
    Public InputControlType As Integer = InputControlTypes.TickboxAndOptions
    Public EnergyItem As String = "EnergyItem?"
    Public Option1 As String = ""
    Public Option2 As String = ""
    Public Option3 As String = ""
    Public MeasureLabel As String = ""
    Public UnitLabel As String = ""
    Public Priority As Integer = 0
    Public Required As Boolean = False
    Public Checked As Boolean = False
    Public SliderMin As Integer = 0
    Public SliderMax As Integer = 100
    Public SliderSmallChange As Integer = 1
    Public sliderLargeChange As Integer = 5
    Public SliderTickFrequency As Integer = 10

    Enum InputControlTypes
        TickboxAndRadio = 0
        TickboxAndSlider = 1
        TickboxAndOptions = 2
    End Enum

End Class
