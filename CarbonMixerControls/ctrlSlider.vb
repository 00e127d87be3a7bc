' A user control that pairs a track bar with a text box, where the text holds the value in real
' units and the slider holds that value times Scaling as an integer. Dragging the slider writes a
' step-snapped value into the text. Any text change, whether typed or made through Value, is
' parsed back, clamped to the slider range and applied to the slider, and raises Slide unless
' isLocked is set. initialise sets the range, scale and labels, and keeps isLocked on so that its
' own text assignment raises no Slide. previousValue is the fallback restored after bad input and
' across disabling and re-enabling.
Imports Common
Public Class ctrlSlider

    Private Scaling As Integer = 1
    Protected previousValue As Double = 0.0
    Private stepSize As Double = 1.0

    Public Event Slide()
    Private isLocked As Boolean = False
    Private allowNegativeValues As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Property Value() As Double
        Get
            Try
                ' The text is converted to Double implicitly, so non-numeric text throws and the
                ' getter returns 0.
                Return TextBox1.Text
            Catch ex As Exception
                Return 0
            End Try
        End Get
        Set(ByVal value As Double)
            If Double.IsNaN(value) Then
                value = 0
            Else
                ' For example, with scale 10 and value 2.345 the slider gets CInt(23.45) = 23. The
                ' text below still shows "2.35" even when the slider was clamped, and writing it
                ' re-enters TextChanged.
                Dim scaledVal As Integer = CInt(value * Scaling)
                If scaledVal < slider.Minimum Then
                    slider.Value = slider.Minimum
                Else
                    If scaledVal > slider.Maximum Then
                        slider.Value = slider.Maximum
                    Else
                        slider.Value = scaledVal
                    End If
                End If
            End If
            TextBox1.Text = String.Format("{0:0.##}", value)
        End Set
    End Property

    ' Handles disabling and enabling the slider (also changes the Value of the slider)
    Public Overloads Property Enabled() As Boolean
        Get
            Return MyBase.Enabled
        End Get
        Set(ByVal value As Boolean)
            ' Acting only on a real state change keeps a repeated disable from overwriting
            ' previousValue with the 0 it displays.
            If value And Not Enabled Then
                ' Set enabled
                Value = previousValue
            ElseIf Not value And Enabled Then
                ' Set disabled
                previousValue = Value
                Value = 0
            End If
            MyBase.Enabled = value
        End Set
    End Property

    ''' <summary>
    ''' minValue, maxValue and defaultValue go straight to the slider, so they are slider units.
    ''' Me.stepSize is needed because the parameter shadows the field.
    ''' </summary>
    Public Sub initialise(ByVal minValue As Integer, ByVal maxValue As Integer, ByVal defaultValue As Integer, ByVal description As String, ByVal units As String, Optional ByVal scale As Integer = 1, Optional ByVal stepSize As Double = 1)
        isLocked = True
        slider.Minimum = minValue
        slider.Maximum = maxValue
        slider.Value = defaultValue
        Scaling = scale
        Me.stepSize = stepSize
        slider.TickStyle = Windows.Forms.TickStyle.BottomRight
        ' For example, a range of 0–250 gives a SmallChange of CInt(2.5) = 2 and a LargeChange and
        ' TickFrequency of 25. Math.Max keeps each at least 1 for narrow or zero ranges.
        Dim W As Single = slider.Maximum - slider.Minimum
        slider.SmallChange = CInt(Math.Max(W / 100, 1))
        slider.LargeChange = CInt(Math.Max(W / 10, 1))
        slider.TickFrequency = CInt(Math.Max(W / 10, 1))

        Label1.Text = description
        Label2.Text = units
        TextBox1.Text = String.Format("{0:0.##}", defaultValue)
        previousValue = Value
        isLocked = False
    End Sub

    ' Add tooltips for all the controls
    Public Sub initialiseTooltip(ByVal tip As String)
        ' A new ToolTip is created on each call. The delays are in milliseconds.
        Dim toolTip1 As New Windows.Forms.ToolTip

        toolTip1.AutoPopDelay = 5000
        toolTip1.InitialDelay = 250
        toolTip1.ReshowDelay = 250
        toolTip1.ShowAlways = True

        toolTip1.SetToolTip(slider, tip)
        toolTip1.SetToolTip(Label1, tip)
        toolTip1.SetToolTip(Label2, tip)
        toolTip1.SetToolTip(TextBox1, tip)
    End Sub

    Protected Overridable Sub slider_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles slider.Scroll
        ' The integer position is divided by Scaling to return to real units before snapping.
        ' Setting the text runs TextChanged, which moves the slider to the snapped position and
        ' raises Slide.
        TextBox1.Text = String.Format("{0:0.##}", Utils.getValueToNearestStep(slider.Value / Scaling, stepSize / Scaling))
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.KeyDown
        ' Captures the value before the keystroke, so an edit that can't be parsed reverts to it.
        previousValue = Value
    End Sub

    Protected Overridable Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Dim desiredValue As Integer
        Try
            desiredValue = CInt(CDbl(TextBox1.Text) * Scaling)
            ' Reverting through Value rewrites the text, which re-enters this handler with valid
            ' text.
            If CDbl(TextBox1.Text) < 0 And Not allowNegativeValues Then
                Value = previousValue
                Exit Sub
            End If
        Catch ex As Exception
            ' CDbl of empty text throws. Blank is therefore treated as the minimum, while other
            ' unparsable text reverts.
            If TextBox1.Text.Equals("") Then
                ' Before when value was blanked it crashed, this is now stopped
                desiredValue = slider.Minimum
            Else
                Value = previousValue
                Exit Sub
            End If
        End Try

        If desiredValue < slider.Minimum Then
            desiredValue = slider.Minimum
        ElseIf desiredValue > slider.Maximum Then
            desiredValue = slider.Maximum
        End If

        slider.Value = desiredValue

        If Not isLocked Then RaiseEvent Slide()
    End Sub

End Class
