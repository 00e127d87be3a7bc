''' <summary>
''' Extends the base slider with a second text box that shows the slider position as a percentage of
''' IsPercentageOfWhat. The value is recalculated on scroll, on main-text change, and when the
''' reference total changes. The overriding handlers run the base code first, so the slider position
''' is settled before the derived value is computed, and the base Handles clauses dispatch to them.
''' </summary>
Public Class ctrlSlider2
    Inherits ctrlSlider

    Private _IsPercentageOfWhat As Double = 1

    Public Property IsPercentageOfWhat() As Double
        Get
            Return _IsPercentageOfWhat
        End Get
        Set(ByVal value As Double)
            _IsPercentageOfWhat = value
            recalcAltValue()
        End Set
    End Property

    Public Overridable Overloads Sub initialise(ByVal minValue As Integer, ByVal maxValue As Integer, ByVal defaultValue As Integer, ByVal description As String, ByVal units As String, ByVal altUnits As String, Optional ByVal scale As Integer = 1)
        ' stepSize is not passed, so the base default of 1 applies.
        MyBase.initialise(minValue, maxValue, defaultValue, description, units, scale)

        ' Move details to make room for alternative units
        Dim oldpos As Point = slider.Location
        ' The shifts are relative, so a second call moves the controls again.
        slider.Location = New Point(oldpos.X - 25, oldpos.Y)
        slider.Width -= 15

        oldpos = TextBox1.Location
        TextBox1.Location = New Point(oldpos.X - 40, oldpos.Y)
        oldpos = Label2.Location
        Label2.Location = New Point(oldpos.X - 40, oldpos.Y)

        TextBox2.Text = ""
        Label4.Text = altUnits
    End Sub

    Protected Overrides Sub slider_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MyBase.slider_Scroll(sender, e)
        recalcAltValue()
    End Sub

    Protected Overrides Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MyBase.TextBox1_TextChanged(sender, e)
        recalcAltValue()
    End Sub

    Protected Overridable Sub recalcAltValue()
        ' This uses the raw slider position, not divided by Scaling. For example, a position of 25
        ' of 80 gives 20, snapped to 0.1.
        TextBox2.Text = String.Format("{0:0.##}", Common.Utils.getValueToNearestStep(slider.Value / 100 * IsPercentageOfWhat, 0.1))
    End Sub

End Class
