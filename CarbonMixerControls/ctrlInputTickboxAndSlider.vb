''' <summary>
''' Adds a slider to the tickbox input line, and the slider sets the energy item's quantity while
''' the tickbox is checked. Initialise copies the labels and slider limits from the line data, then
''' hands over to the base Initialise. A tickbox change or a slider scroll each ends in
''' UpdateEnergyItem. That method passes the item text and the current quantity to the base class,
''' then enables or greys the slider to match the tickbox.
''' </summary>
Public Class ctrlInputTickboxAndSlider
    Inherits ctrlInputTickbox

    Private UnitLabel As String
    Private _energyObjectName As String
    Private _quantity As Double

    Public ReadOnly Property energyObjectName() As String
        Get
            _energyObjectName = EnergyItem.Text
            Return _energyObjectName
        End Get
    End Property

    ''' <summary>
    ''' An unchecked item always reports a quantity of 1, whatever the slider shows, and a checked
    ''' one reports the slider position. The setter is ignored while the box is unchecked. Otherwise
    ''' it rounds through CInt, so setting 2.6 moves the slider to 3 and the getter then returns 3.
    ''' </summary>
    Public Property quantity() As Double
        Get
            If EnergyItem.Checked = True Then
                _quantity = Me.slider.Value
            Else
                _quantity = 1
            End If
            Return _quantity
        End Get
        Set(ByVal value As Double)
            If EnergyItem.Checked = True Then
                _quantity = value
                slider.Value = CInt(_quantity)
                QuantityUpdateEvent()
            Else
                '_quantity not allowed to be changed
            End If
        End Set
    End Property

    Public Overloads Sub Initialise(ByRef cmDataPassedIn As CarbonMixerDataEngine.clsCmData, _
         ByRef LineData As serialisationDefinitions.clsInputLineData, _
    Optional ByRef HelpSystemPassedIn As HelpProvider = Nothing, _
    Optional ByVal HelpTopicPassedIn As String = "")
        ' Initialise repsonds to "Update" by making the dataline passed in as a parameter become the
        ' defined well data
        UnitLabel = LineData.UnitLabel
        Me.EnergyItem.Text = LineData.EnergyItem
        Me.lblMeasure.Text = LineData.MeasureLabel

        ' The label is built before the slider limits below are applied, so it shows the slider's
        ' existing position, or 1 if the box is unchecked.
        Me.lblUnitOfMeasure.Text = quantity.ToString() & UnitLabel
        slider.Minimum = LineData.SliderMin
        slider.Maximum = LineData.SliderMax
        slider.TickFrequency = LineData.SliderTickFrequency
        slider.LargeChange = LineData.sliderLargeChange
        slider.SmallChange = LineData.SliderSmallChange

        ' Enable or disable the buttons
        SetOptionsEnabledStatus()
        MyBase.Initialise(cmDataPassedIn, LineData, HelpSystemPassedIn, HelpTopicPassedIn)
    End Sub

    Public Overloads Sub UpdateEnergyItem()
        MyBase.UpdateEnergyItem(Me.energyObjectName, Me.quantity)
        SetOptionsEnabledStatus()
    End Sub

    Private Sub SetOptionsEnabledStatus()
        ' Ensure disabled buttons are greyed out

        Me.slider.Enabled = EnergyItem.Checked
    End Sub

    Private Sub QuantityUpdateEvent()
        Me.lblUnitOfMeasure.Text = quantity.ToString() & UnitLabel
        UpdateEnergyItem()
    End Sub

    ''' <summary>
    ''' Ticking does not refresh the unit label; only a slider scroll or the quantity setter does
    ''' that.
    ''' </summary>
    Private Sub EnergyItem_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnergyItem.CheckedChanged
        UpdateEnergyItem()
    End Sub

    Private Sub slider_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles slider.Scroll
        QuantityUpdateEvent()
    End Sub

End Class
