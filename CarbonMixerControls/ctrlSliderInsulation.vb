Imports CarbonMixerDataEngine

''' <summary>
''' Slider that shows, beside the chosen value, the insulation thickness in millimetres worked out
''' from the linked CmInsulation.
''' </summary>
Public Class ctrlSliderInsulation
    Inherits CarbonMixerControls.ctrlSlider2

    ' Variables for the link to data engine - this will be initialised by the parent control 
    Dim _insulation As CmInsulation

    Dim _repositionedAlready As Boolean = False
    'setup any alt inits before the box is filled
    Public Overrides Sub initialise(ByVal minValue As Integer, ByVal maxValue As Integer, ByVal defaultValue As Integer, ByVal description As String, ByVal units As String, ByVal altUnits As String, Optional ByVal scale As Integer = 1)
        ' altUnits is not passed to the base; it is only shown in Label4 below.
        MyBase.initialise(minValue, maxValue, defaultValue, description, units, scale, 1.0)
        ' initialise can run more than once, so the shift is done only once; otherwise the
        ' controls would creep further left on every call.
        If (_repositionedAlready = False) Then
            ' Shuffle the ctrl a bit to the left
            slider.Location = New System.Drawing.Point(slider.Location.X - 45, slider.Location.Y)
            slider.Width = slider.Width - 20
            TextBox1.Location = New System.Drawing.Point(TextBox1.Location.X - 65, TextBox1.Location.Y)
            Label2.Location = New System.Drawing.Point(Label2.Location.X - 65, Label2.Location.Y)
            _repositionedAlready = True
        End If
        TextBox2.Text = ""
        Label4.Text = altUnits
    End Sub

    Public Property Insulation() As CmInsulation
        Get
            Return Me._insulation
        End Get

        Set(ByVal value As CmInsulation)
            ' Setting the insulation refreshes the thickness display straight away.
            Me._insulation = value

            ' Reinitialise the display
            Me.recalcAltValue()

        End Set

    End Property

    ' Alternative functionality = recalc the value
    Protected Overrides Sub recalcAltValue()
        ' With no insulation linked, the box shows "-" instead of a number.
        If (Me._insulation IsNot Nothing) Then
            ' Use the supplied object to work out the required thickness
            Dim insulationCalc As New CarbonMixerDataEngine.InsulationAlgorithm(Me._insulation, Me.Value, 100.0, 0.0, 0.0)
            ' Get a thickness require in mm insulation
            ' Update the display
            TextBox2.Text = String.Format("{0:0}", insulationCalc.ThicknessRequired() * 1000.0)
        Else
            TextBox2.Text = "-"
        End If
    End Sub

End Class
