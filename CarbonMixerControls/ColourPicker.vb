''' <summary>
''' Maps a data series to a display colour. Subclasses supply getColour: ColourPickerTrivial uses
''' the shared isADemand test to pick red for a series that is all negative or all zero and blue
''' otherwise, while ColourPickerFromScheme looks the colour up from the series label.
''' </summary>
Public MustInherit Class ColourPicker
    MustOverride Function getColour(ByVal ds As CarbonMixerDataEngine.clsDataSeries) As System.Drawing.Color
    Protected Function isADemand(ByRef ds As CarbonMixerDataEngine.clsDataSeries) As Boolean
        ' Or does not short-circuit, so both isAllNegative and isAllZero are evaluated on every
        ' call.
        Return ds.isAllNegative Or ds.isAllZero
    End Function
End Class

Public Class ColourPickerTrivial
    Inherits ColourPicker
    Public Overrides Function getColour(ByVal ds As CarbonMixerDataEngine.clsDataSeries) As System.Drawing.Color
        If isADemand(ds) Then
            Return Color.Red
        Else
            Return Color.Blue
        End If
    End Function
End Class

Public Class ColourPickerFromScheme
    Inherits ColourPicker
    ''' <summary>
    ''' Created once in New, so every getColour call on the same picker reuses one scheme instance.
    ''' </summary>
    Dim scheme As Common.CarbonMixerStandardColourScheme
    Public Sub New()
        MyBase.New
        scheme = New Common.CarbonMixerStandardColourScheme
    End Sub
    Public Overrides Function getColour(ByVal ds As CarbonMixerDataEngine.clsDataSeries) As System.Drawing.Color
        Return scheme.colorShadeByLabel(ds.Label)
    End Function

End Class
