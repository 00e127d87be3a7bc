' Splits a 0–100 track bar between two lighting systems: the left share is 100 minus the position
' and the right share is the position. Each share of IlluminatedArea is passed, together with lux
' and hours, to LightingAlgorithm, and the number of luminaires it needs is displayed under that
' side. Changing the area, lux, hours or split recalculates both sides, and changing a system
' recalculates only its own side. A side with no system assigned is skipped. Slide is raised only
' when the user scrolls.
Imports CarbonMixerDataEngine
Public Class ctrlSliderBalance

    Private Scaling As Integer = 1
    Protected previousValue As Double = 0.0
    Private stepSize As Double = 1.0
    Private _primary As CmLighting
    Private _secondary As CmLighting
    Private _illuminatedArea As Double
    Private _luxRequired As Double
    Private _hoursPerDay As Double

    Public Sub New()
        InitializeComponent()
        ' Defaults used until callers set their own values.
        _illuminatedArea = 100
        _luxRequired = 100
        _hoursPerDay = 1.32
    End Sub

    Public Property IlluminatedArea() As Double
        Get
            Return _illuminatedArea
        End Get
        Set(ByVal value As Double)
            _illuminatedArea = value
            recalcPrimaryLuminaires()
            recalcSecondaryLuminaires()
        End Set
    End Property

    Public Property LuxRequired() As Double
        Get
            Return _luxRequired
        End Get
        Set(ByVal value As Double)
            _luxRequired = value
            recalcPrimaryLuminaires()
            recalcSecondaryLuminaires()
        End Set
    End Property

    Public Property HoursPerDay() As Double
        Get
            Return _hoursPerDay
        End Get
        Set(ByVal value As Double)
            _hoursPerDay = value
            recalcPrimaryLuminaires()
            recalcSecondaryLuminaires()
        End Set
    End Property

    Public Property PrimarySystem() As CmLighting
        Get
            Return _primary
        End Get
        Set(ByVal value As CmLighting)
            _primary = value
            recalcPrimaryLuminaires()
        End Set
    End Property

    Public Property SecondarySystem() As CmLighting
        Get
            Return _secondary
        End Get
        Set(ByVal value As CmLighting)
            _secondary = value
            recalcSecondaryLuminaires()
        End Set
    End Property

    Public Event Slide()
    Private isLocked As Boolean = False
    Private minValue As Double
    Private maxValue As Double


    ''' <summary>
    ''' The getter returns the integer slider position, so a fractional value set here reads back
    ''' rounded.
    ''' </summary>
    Public Property RightValue() As Double
        Get
            Return slider.Value
        End Get
        Set(ByVal value As Double)
            ' CInt rounds, while the labels show the unrounded figure. For example, 30.6 puts the
            ' slider at 31 but labels it 69.4 and 30.6. The TrackBar throws for values outside its
            ' range.
            slider.Value = CInt(value)

            ' Update labels
            LeftLabel.Text = (100 - value).ToString
            RightLabel.Text = value.ToString

            recalcPrimaryLuminaires()
            recalcSecondaryLuminaires()
        End Set
    End Property

    Public Property LeftValue() As Double
        Get
            Return 100 - slider.Value
        End Get
        Set(ByVal value As Double)
            ' This is the inverse of RightValue: a left share of 30 puts the slider at 70.
            slider.Value = CInt(100 - value)

            ' Update labels
            LeftLabel.Text = value.ToString
            RightLabel.Text = (100 - value).ToString

            recalcPrimaryLuminaires()
            recalcSecondaryLuminaires()
        End Set
    End Property

    ''' <summary>
    ''' Fixing the range to 0–100 lets every Left and Right value be read as a percentage.
    ''' </summary>
    Public Sub initialise()
        slider.Minimum = 0
        slider.Maximum = 100
        slider.Value = 50

        ' default values are in the 0 -> 100 range
        slider.TickStyle = Windows.Forms.TickStyle.BottomRight

        ' The right label is the raw position and the left label is its complement, matching
        ' LeftValue and RightValue.
        RightLabel.Text = slider.Value.ToString
        LeftLabel.Text = (100 - slider.Value).ToString
    End Sub

    ' Add tooltips for all the controls
    Public Sub initialiseTooltip(ByVal tip As String)
        Dim toolTip1 As New Windows.Forms.ToolTip

        toolTip1.AutoPopDelay = 5000
        toolTip1.InitialDelay = 250
        toolTip1.ReshowDelay = 250
        toolTip1.ShowAlways = True

        toolTip1.SetToolTip(slider, tip)
        toolTip1.SetToolTip(LeftLabel, tip)
        toolTip1.SetToolTip(RightLabel, tip)
    End Sub

    Private Sub slider_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles slider.Scroll
        RightLabel.Text = slider.Value.ToString
        LeftLabel.Text = (100 - slider.Value).ToString
        recalcPrimaryLuminaires()
        recalcSecondaryLuminaires()
        ' The counts are updated before Slide is raised, so handlers see current figures.
        RaiseEvent Slide()
    End Sub


    Private Sub recalcPrimaryLuminaires()
        If IsNothing(_primary) Then Exit Sub
        Dim illuminatedArea As Double
        Dim lightingAlgo As LightingAlgorithm

        ' For example, an area of 100 with a LeftValue of 40 gives 40. The secondary side uses
        ' RightValue, so the two areas always add up to the whole.
        illuminatedArea = _illuminatedArea * Me.LeftValue / 100
        lightingAlgo = New LightingAlgorithm(_primary, illuminatedArea, _luxRequired, _hoursPerDay)
        ' "{0:0}" rounds the required count to a whole number for display.
        LeftLabel2.Text = String.Format("{0:0}", lightingAlgo.LuminairesRequired)
    End Sub

    Private Sub recalcSecondaryLuminaires()
        If IsNothing(_secondary) Then Exit Sub
        Dim illuminatedArea As Double
        Dim lightingAlgo As LightingAlgorithm

        illuminatedArea = _illuminatedArea * Me.RightValue / 100
        lightingAlgo = New LightingAlgorithm(_secondary, illuminatedArea, _luxRequired, _hoursPerDay)
        RightLabel2.Text = String.Format("{0:0}", lightingAlgo.LuminairesRequired)
    End Sub

End Class
