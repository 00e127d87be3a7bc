' Provides the editing form for a simple photovoltaic energy object, backed by one tblObjectInfoPV
' row and the object's first monthly profile. Private properties translate between row fields and
' display units, such as fractions shown as percentages, and derive peak power and output. Each
' control handler writes its value through a property and then calls populateControls, which
' refreshes every control, updates the monthly profile and redraws the chart. initialise must run
' before any handler, because it is what sets the row and profile fields.
Imports CarbonMixerDataEngine

Public Class SimplePVEditor

#Region "Declarations"

    ''' <summary>
    ''' Remains Nothing until initialise looks it up by energyObjectName; every property reads and
    ''' writes through it.
    ''' </summary>
    Private row As dsCarbonMixerdb.tblObjectInfoPVRow
    ''' <summary>
    ''' Refers to the energy object's first profile; populateProfile overwrites its twelve monthly
    ''' values.
    ''' </summary>
    Private profile As Profile

#End Region

#Region "Constructor"

    Public Sub New()
        MyBase.New("20-PV", "Simple PV System")
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        InitStandardControls(DbEdBanner, DbEdCostsGroup1, DbEdReferenceGroup1, C1Sizer1)
    End Sub

#End Region

#Region "DbEd stuff"

#Region "Database manipulation"
#Region "Input"

    ''' <summary>
    ''' The row stores efficiency as a fraction and the form shows a percentage, so 15 on screen is
    ''' stored as 0.15.
    ''' </summary>
    Private Property Efficiency() As Decimal
        Get
            Return CDec(row.Efficiency) * 100
        End Get
        Set(ByVal value As Decimal)
            row.Efficiency = value / 100
        End Set
    End Property
    Private Property Area() As Decimal
        Get
            Return row.Area
        End Get
        Set(ByVal value As Decimal)
            row.Area = value
        End Set
    End Property
    ''' <summary>
    ''' Peak power is efficiency times area, so 0.15 × 20 m² gives 3 kWp. Setting it keeps the
    ''' efficiency and solves for area, so 3 kWp at 0.15 gives 20 m².
    ''' </summary>
    Private Property KWPeak() As Decimal
        Get
            Return row.Efficiency * Area
        End Get
        Set(ByVal value As Decimal)
            ' A zero efficiency is first replaced by 0.05 before dividing, so 3 kWp then gives an
            ' area of 60 m².
            If row.Efficiency = 0 Then
                row.Efficiency = 0.05
            End If
            Area = value / row.Efficiency
        End Set
    End Property
    Private Property Orientation() As SolarUtils.Orientation
        Get
            Return SolarUtils.OrientationFromDouble(row.Orientation)
        End Get
        Set(ByVal value As SolarUtils.Orientation)
            row.Orientation = SolarUtils.OrientationToDouble(value)
            ' A new orientation changes the table lookup, so annual radiation is refreshed when it
            ' is being calculated.
            CalculateRadiationIfNeeded()
        End Set
    End Property
    Private Property Inclination() As SolarUtils.Inclination
        Get
            Return SolarUtils.InclinationFromDouble(row.Inclination)
        End Get
        Set(ByVal value As SolarUtils.Inclination)
            row.Inclination = SolarUtils.InclinationToDouble(value)
            CalculateRadiationIfNeeded()
        End Set
    End Property
    Private Property AnnualRadiation() As Decimal
        Get
            Return row.AnnualRadiation
        End Get
        Set(ByVal value As Decimal)
            row.AnnualRadiation = value
        End Set
    End Property
    Private Property CalculateRadiation() As Boolean
        Get
            Return row.CalculateRadiation
        End Get
        Set(ByVal value As Boolean)
            row.CalculateRadiation = value
            ' Turning the flag on fills annual radiation from the table straight away.
            CalculateRadiationIfNeeded()
        End Set
    End Property
    Private Property Overshading() As SolarUtils.Overshading
        Get
            Return SolarUtils.OvershadingFromDouble(row.Overshading)
        End Get
        Set(ByVal value As SolarUtils.Overshading)
            row.Overshading = SolarUtils.OvershadingToDouble(value)
            ' Changing overshading also overwrites the available-radiation fraction with the value
            ' derived from the new setting.
            row.AvailableRadiation = SolarUtils.CalculateAvailableRadiation(value)
        End Set
    End Property
#End Region
#End Region
#Region "Output"

    Private Property AvailableRadiation() As Decimal
        Get
            ' Stored as a fraction and shown as a percentage, so 0.9 in the row displays as 90.
            Return CDec(row.AvailableRadiation) * 100
        End Get
        Set(ByVal value As Decimal)
            row.AvailableRadiation = value / 100
        End Set
    End Property
    Private ReadOnly Property OutputPerKWp() As Double
        Get
            Return Output / KWPeak
        End Get
    End Property
    ''' <summary>
    ''' Annual output is 0.8 × kWp × annual radiation × available fraction, so 3 kWp, 1000 and 0.9
    ''' give 0.8 × 3 × 1000 × 0.9 = 2160.
    ''' </summary>
    Private ReadOnly Property Output() As Double
        Get
            Return 0.8 * KWPeak * row.AnnualRadiation * row.AvailableRadiation
        End Get
    End Property

    ''' <summary>
    ''' When the flag is clear, the manually entered annual radiation is left unchanged. Otherwise
    ''' it is replaced by the table value for the current inclination and orientation.
    ''' </summary>
    Private Sub CalculateRadiationIfNeeded()
        If Not CalculateRadiation Then
            Return
        End If
        AnnualRadiation = SolarUtils.RadiationTable(Inclination, Orientation)
    End Sub

#End Region


    Private Sub populateControls()

        populate(EfficiencyUpDown, Efficiency)
        populate(AreaUpDown, Area)
        populate(kWPeakUpDown, KWPeak)

        populate(OrientationCombo, Orientation)
        populate(InclinationCombo, Inclination)
        populate(AnnualRadiationUpDown, AnnualRadiation)
        populate(CalculateRadiationCheckBox, CalculateRadiation)
        populate(OvershadingCombo, Overshading)


        populate(AvailableRadiationTextBox, AvailableRadiation)

        populate(OutputTextBox, Output)
        populate(OutputPerM2TextBox, OutputPerKWp)
        ' This runs after the controls are filled, so populateProfile below uses the refreshed
        ' annual radiation.
        CalculateRadiationIfNeeded()
        populateProfile()

        chtCarbonMixer.RefreshData(True)

    End Sub

    Private Sub populateProfile()
        ' Annual output is divided by 1000 and spread evenly over 12 months, so 2160 gives 0.18
        ' per month. Each month's share is then scaled by a variation factor for its index (0 to
        ' 11) and the inclination.
        Dim monthlyLoad As Double = Output / 1000 / 12
        profile.Jan = monthlyLoad * SolarUtils.GetVariation(0, Inclination)
        profile.Feb = monthlyLoad * SolarUtils.GetVariation(1, Inclination)
        profile.Mar = monthlyLoad * SolarUtils.GetVariation(2, Inclination)
        profile.Apr = monthlyLoad * SolarUtils.GetVariation(3, Inclination)
        profile.May = monthlyLoad * SolarUtils.GetVariation(4, Inclination)
        profile.Jun = monthlyLoad * SolarUtils.GetVariation(5, Inclination)
        profile.Jul = monthlyLoad * SolarUtils.GetVariation(6, Inclination)
        profile.Aug = monthlyLoad * SolarUtils.GetVariation(7, Inclination)
        profile.Sep = monthlyLoad * SolarUtils.GetVariation(8, Inclination)
        profile.Oct = monthlyLoad * SolarUtils.GetVariation(9, Inclination)
        profile.Nov = monthlyLoad * SolarUtils.GetVariation(10, Inclination)
        profile.Dec = monthlyLoad * SolarUtils.GetVariation(11, Inclination)
    End Sub

    Private Sub EfficiencyUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EfficiencyUpDown.ValueChanged
        Efficiency = EfficiencyUpDown.Value

        populateControls()
    End Sub
    Private Sub AreaUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AreaUpDown.ValueChanged
        Area = AreaUpDown.Value

        populateControls()
    End Sub
    Private Sub kWPeakUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kWPeakUpDown.ValueChanged
        KWPeak = kWPeakUpDown.Value

        populateControls()
    End Sub

    Private Sub OrientationCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrientationCombo.SelectedIndexChanged
        ' The selected index is converted to the enum, so the combo's item order must match the
        ' enum's values.
        Orientation = OrientationCombo.SelectedIndex

        populateControls()
    End Sub
    Private Sub InclinationCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InclinationCombo.SelectedIndexChanged
        Inclination = InclinationCombo.SelectedIndex

        populateControls()
    End Sub
    Private Sub AnnualRadiation_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnnualRadiationUpDown.ValueChanged
        AnnualRadiation = AnnualRadiationUpDown.Value

        populateControls()
    End Sub
    Private Sub CalculateRadiationCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalculateRadiationCheckBox.CheckedChanged
        CalculateRadiation = CalculateRadiationCheckBox.Checked
        ' While radiation is calculated, the manual entry box is disabled so that it cannot
        ' compete with the table value.
        AnnualRadiationUpDown.Enabled = Not CalculateRadiation
        populateControls()
    End Sub
    Private Sub OvershadingCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OvershadingCombo.SelectedIndexChanged
        ' The overshading setter also recomputes available radiation, which the following
        ' populateControls displays.
        Overshading = OvershadingCombo.SelectedIndex

        populateControls()
    End Sub

#End Region

    Protected Overrides Sub initialise()
        InitStandardControls(DbEdBanner, DbEdCostsGroup1, DbEdReferenceGroup1, C1Sizer1)
        ' The row and profile are located by energyObjectName, so that name must be set before
        ' this runs.
        row = _localCmData.dsCarbonMixer.tblObjectInfoPV.FindByEnergyObjectName(energyObjectName)
        profile = _localCmData.EnergyObjectManager.GetEnergyObjectByName(energyObjectName).Profiles(0)

        Me.banner.EnergyObjectName = energyObjectName

        ' Controls are filled from the row before the chart is initialised, refreshed and zoomed
        ' to fit.
        populateControls()
        chtCarbonMixer.Initialise(_localCmData, Common.chartType.ChtType.CharacteristicsMonthly, False, 40, -40)
        chtCarbonMixer.RefreshData(True)
        chtCarbonMixer.ZoomToFit(True)

    End Sub

End Class
