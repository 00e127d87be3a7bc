''' <summary>
''' Edits a simple solar hot water energy object and estimates its annual output. Each editable
''' property reads or writes a field of the bound tblObjectInfoSHW row, converting percentages for
''' display into stored fractions. Read-only properties chain into the output estimate: collector
''' area, radiation and efficiency give available solar energy, which is scaled by utilisation,
''' collector performance and storage volume factors. Every control handler writes its value to the
''' row and then calls populateControls, which refreshes all controls, rebuilds the monthly profile
''' and refreshes the chart. initialise must run first, because it binds the row and profile that
''' every property and handler uses.
''' </summary>
Public Class SimpleSHWEditor
  Inherits CarbonMixerControls.EnergyObjectEditor

  Public Sub New()
    MyBase.new("20-SHW", "Simple SHW System")


    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.
    initStandardControls(DbEdBanner, DbEdCostsGroup1, DbEdReferenceGroup1, C1Sizer1)
  End Sub

#Region " properties "
  Private Property GrossArea() As Decimal
    'area occupied by solar hot water collector in m2
    Get
      Return row.Area
    End Get
    Set(ByVal value As Decimal)
      row.Area = value
    End Set
  End Property
  Private Property ApertureProportion() As Decimal
    'proportion of gross collector area that absorbs heat from the sun (%)
    Get
      ' Stored as a fraction and shown as a percent: a stored 0.9 is shown as 90, and entering 85
      ' stores 0.85.
      Return row.ApertureProportion * 100
    End Get
    Set(ByVal value As Decimal)
      row.ApertureProportion = value / 100
    End Set
  End Property
  Private Property ZeroLossEfficiency() As Decimal
    'collector efficiency with no heat losses (ratio)
    Get
      'return value for display
      Return row.ZeroLossEfficiency
    End Get
    Set(ByVal Value As Decimal)
      ' The setter does nothing while no row is bound.
      If row Is Nothing Then Exit Property
      'set row property
      row.ZeroLossEfficiency = Value

    End Set
  End Property
  Private Property HeatLossCoefficient() As Decimal
    'heat loss coefficient from the collector (W/m2K)
    Get
      Return row.HeatLossCoefficient
    End Get
    Set(ByVal value As Decimal)
      row.HeatLossCoefficient = value
    End Set
  End Property
  Private Property TotalStorage() As Decimal
    'total storage volume that can be used for solar hot water
    ' (can also be heated by boiler)
    Get
      Return row.TotalStorage
    End Get
    Set(ByVal value As Decimal)
      row.TotalStorage = value
    End Set
  End Property
  Private Property SolarDedicated() As Decimal
    'proportion of storage that is only heated by the solar system
    ' and not the backup boiler
    Get
      'get for display
      Return row.SolarDedicatedStorageProportion * 100
    End Get
    Set(ByVal Value As Decimal)
      'set in row
      row.SolarDedicatedStorageProportion = Value / 100
    End Set
  End Property
  Private Property Orientation() As SolarUtils.Orientation
    Get
      ' The row holds orientation as a Double, and SolarUtils converts it to and from the enum.
      Return SolarUtils.OrientationFromDouble(row.Orientation)
    End Get
    Set(ByVal Value As SolarUtils.Orientation)
      row.Orientation = SolarUtils.OrientationToDouble(Value)
      ' When lookup is on, changing orientation reloads annual radiation from the table for the
      ' new angle.
      CalculateRadiationIfNeeded()
    End Set
  End Property
  Private Property Inclination() As SolarUtils.Inclination
    Get
      Return SolarUtils.InclinationFromDouble(row.Inclination)
    End Get
    Set(ByVal Value As SolarUtils.Inclination)
      row.Inclination = SolarUtils.InclinationToDouble(Value)
      CalculateRadiationIfNeeded()
    End Set
  End Property
  Private Property AnnualRadiation() As Decimal
    Get
      Return row.AnnualSolarRadiation
    End Get
    Set(ByVal value As Decimal)
      row.AnnualSolarRadiation = value
    End Set
  End Property
  Private Property CalculateRadiation() As Boolean
    Get
      Return row.LookUpRadiation
    End Get
    Set(ByVal value As Boolean)
      row.LookUpRadiation = value
      'either look up radiation based on flag or new orientation/inclination
      CalculateRadiationIfNeeded()
    End Set
  End Property
  Private Property Overshading() As SolarUtils.Overshading
    'fraction of sky hidden by nearby objects
    Get
      Return SolarUtils.OvershadingFromDouble(row.Overshading)
    End Get
    Set(ByVal Value As SolarUtils.Overshading)
      row.Overshading = SolarUtils.OvershadingToDouble(Value)
      ' Setting overshading also overwrites the stored available radiation with the SolarUtils
      ' value, replacing any figure entered directly.
      row.AvailableRadiation = SolarUtils.CalculateAvailableRadiation(Value)
    End Set
  End Property
  Private Property AvailableRadiation() As Decimal
    'share of solar radiation reaching the collector after overshading (%)
    Get
      Return row.AvailableRadiation * 100
    End Get
    Set(ByVal value As Decimal)
      row.AvailableRadiation = value / 100
    End Set
  End Property

  '**************************************************
  'calculated properties


  Private Property UsageType() As String
    Get
      Return row.UsageType
    End Get
    Set(ByVal Value As String)
      row.UsageType = Value
    End Set
  End Property
  Private Property UsageParameter() As Decimal
    Get
      Return row.UsageParameter
    End Get
    Set(ByVal Value As Decimal)
      row.UsageParameter = Value
    End Set
  End Property
  Private ReadOnly Property Usage() As Double
    Get
      ' Litres per day are used as entered; otherwise usage is 25 per person plus 36, so 2 people
      ' give 86.
      If UsageType = "Hot water usage (l/day)" Then
        Return UsageParameter
      Else
        Return 25 * NumberOfPeople + 36
      End If
    End Get
  End Property
  Private ReadOnly Property NumberOfPeople() As Double
    Get
      ' For any usage type other than "Number of people", the count comes from floor area, and
      ' floor area is 0 unless that type is chosen, so an unknown type gives 1 person and 61
      ' l/day.
      If UsageType = "Number of people" Then
        Return UsageParameter
      Else
        If DomesticFloorArea < 13.9 Then
          Return 1
        Else
          ' Example with 100 m2: d = 86.1, exp(-0.000349 × 86.1²) ≈ 0.075, so 1 + 1.76 × 0.925 +
          ' 0.0013 × 86.1 ≈ 2.74 people, or about 104.5 l/day.
          Return 1 + 1.76 * (1 - Math.Exp(-0.000349 * Math.Pow(DomesticFloorArea - 13.9, 2))) + 0.0013 * (DomesticFloorArea - 13.9)
        End If
      End If
    End Get
  End Property
  Private ReadOnly Property DomesticFloorArea() As Double
    Get
      If UsageType = "Domestic floor area (m2)" Then
        Return UsageParameter
      Else
        Return 0
      End If
    End Get
  End Property
  Private ReadOnly Property CollectorArea() As Double
    Get
      ' Reads the stored fraction directly, not the percent property, so a 4 m2 gross area at 0.9
      ' gives 3.6 m2.
      Return row.Area * row.ApertureProportion
    End Get
  End Property
  Private ReadOnly Property Output() As Double
    Get
      ' The annual estimate is the product of available energy and three scaling factors computed
      ' separately below.
      Return SolarEnergyAvailable * UtilisationFactor * CollectorPerformanceFactor * SolarStorageVolumeFactor
    End Get
  End Property
  Private ReadOnly Property OutputPerM2() As Double
    'output per square metre of collector
    Get
      ' The division is done in Double, so a zero gross area gives infinity or NaN rather than an
      ' exception.
      Return Output() / GrossArea
    End Get
  End Property
  Private ReadOnly Property SolarStorageVolumeFactor() As Double
    'ratio of actual storage volume to optimal
    Get
      ' Natural log of the volume ratio: a ratio of 1 gives 1, and 0.5 gives 1 + 0.2 × (-0.693) ≈
      ' 0.861.
      Return 1 + 0.2 * Math.Log(VolumeRatio)
    End Get
  End Property
  Private ReadOnly Property VolumeRatio() As Double
    Get
      Return EffectiveSolarVolume() / Usage()
    End Get
  End Property
  Private ReadOnly Property EffectiveSolarVolume() As Double
    Get
      ' Dedicated storage counts in full and shared storage at 30%, so 200 l that is 50% dedicated
      ' gives 100 + 0.3 × 100 = 130 l.
      Return DedicatedSolarStorageVolume() + 0.3 * (TotalStorage - DedicatedSolarStorageVolume)
    End Get
  End Property
  Private ReadOnly Property DedicatedSolarStorageVolume() As Double
    Get
      ' SolarDedicated already returns a percent, so it is divided back to a fraction here.
      Return TotalStorage * (SolarDedicated / 100)
    End Get
  End Property
  Private ReadOnly Property CollectorPerformanceFactor() As Double
    Get
      ' Quadratic below a ratio of 20 and linear from 20 upward. The two pieces nearly meet at 20
      ' (0.476 and 0.477). For example, 4 W/m2K over 0.8 gives a ratio of 5 and a factor of 0.97 -
      ' 0.1835 + 0.015 = 0.8015.
      If PerformanceRatio < 20 Then
        Return 0.97 - 0.0367 * PerformanceRatio + 0.0006 * Math.Pow(PerformanceRatio, 2)
      Else
        Return 0.693 - 0.0108 * PerformanceRatio
      End If
    End Get
  End Property
  Private ReadOnly Property PerformanceRatio() As Double
    Get
      ' Both operands are Decimal, so a zero efficiency raises a divide-by-zero error instead of
      ' returning infinity.
      Return HeatLossCoefficient / ZeroLossEfficiency
    End Get
  End Property
  Private ReadOnly Property SolarEnergyAvailable() As Double
    Get
      ' Available radiation is read back from its percent form and divided by 100 to give a
      ' fraction.
      Return CollectorArea() * ZeroLossEfficiency * AnnualRadiation * (AvailableRadiation / 100)
    End Get
  End Property
  Private ReadOnly Property UtilisationFactor() As Double
    Get
      If SolarLoadRatio() > 0 Then
        ' A load ratio of 1 gives 1 - e^-1 ≈ 0.632. A ratio of zero or less returns 0, which
        ' avoids dividing by zero.
        Return 1 - Math.Exp(-1 / SolarLoadRatio)
      Else
        Return 0
      End If
    End Get
  End Property
  Private ReadOnly Property SolarLoadRatio() As Double
    Get
      ' Compares available solar energy with the demand; the result feeds UtilisationFactor.
      Return SolarEnergyAvailable() / EnergyContentOfWaterUsed()
    End Get
  End Property
  Private ReadOnly Property EnergyContentOfWaterUsed() As Double
    Get
      ' Scales linearly with daily usage: 104.5 l/day gives 1529.35 × 104.5 × 37 / 3600 ≈ 1642.6.
      Return 1529.3500000000001 * Usage * 37 / 3600
    End Get
  End Property
  Private ReadOnly Property PercentRequirementMet() As Double
    Get
      ' The demand includes a 15% distribution loss, so the denominator is 1.15 times the energy
      ' content of the water.
      Return Output() / (EnergyContentOfWaterUsed() + DistributionLoss()) * 100
    End Get
  End Property
  Private ReadOnly Property DistributionLoss() As Double
    Get
      Return 0.15 * EnergyContentOfWaterUsed()
    End Get
  End Property

  '**************************************************
#End Region

#Region " Methods "
  Private Sub CalculateRadiationIfNeeded()
    'look up annual irradiation if needed
    If Not CalculateRadiation Then Exit Sub

    ' Reads inclination and orientation back from the row, so any values just written by a setter
    ' are used.
    AnnualRadiation = SolarUtils.RadiationTable(Inclination, Orientation)
  End Sub
  Private Sub populateControls()
    ' Fills every control from the current row, including the computed outputs, so any edit
    ' refreshes all results at once.
    Populate(GrossAreaUpDown, GrossArea)
    Populate(ApertureProportionUpDown, ApertureProportion)
    Populate(ZeroLossEfficiencyUpDown, ZeroLossEfficiency)
    Populate(HeatLossCoefficientUpDown, HeatLossCoefficient)
    Populate(TotalStorageUpDown, TotalStorage)
    Populate(SolarDedicatedUpDown, SolarDedicated)
    Populate(OrientationCombo, Orientation)
    Populate(InclinationCombo, Inclination)
    Populate(AnnualRadiationUpDown, AnnualRadiation)
    Populate(CalculateRadiationCheckBox, CalculateRadiation)
    Populate(OvershadingCombo, Overshading)
    Populate(AvailableRadiationTextBox, AvailableRadiation)
    Populate(UsageTypeCombo, UsageType)
    Populate(UsageParameterUpDown, UsageParameter)
    Populate(UsageTextBox, Usage)
    Populate(OutputTextBox, Output)
    Populate(OutputPerM2TextBox, OutputPerM2)
    Populate(PercentRequirementMetTextBox, PercentRequirementMet)

    CalculateRadiationIfNeeded()

    ' The profile is rebuilt from the current Output before the chart refresh, so the chart shows
    ' the new figures.
    populateProfile()
    chtCarbonMixer.RefreshData(True)
  End Sub
  Private Sub populateProfile()
    Dim monthlySolarOutput As Double
    ' Annual output is divided by 1000 and spread evenly over 12 months, then each month is scaled
    ' by GetVariation for that month index (0 to 11) and the inclination. For example, an output
    ' of 1200 gives 0.1 before scaling.
    monthlySolarOutput = (Output() / 1000) / 12

    profile.Jan = monthlySolarOutput * SolarUtils.GetVariation(0, Inclination)
    profile.Feb = monthlySolarOutput * SolarUtils.GetVariation(1, Inclination)
    profile.Mar = monthlySolarOutput * SolarUtils.GetVariation(2, Inclination)
    profile.Apr = monthlySolarOutput * SolarUtils.GetVariation(3, Inclination)
    profile.May = monthlySolarOutput * SolarUtils.GetVariation(4, Inclination)
    profile.Jun = monthlySolarOutput * SolarUtils.GetVariation(5, Inclination)
    profile.Jul = monthlySolarOutput * SolarUtils.GetVariation(6, Inclination)
    profile.Aug = monthlySolarOutput * SolarUtils.GetVariation(7, Inclination)
    profile.Sep = monthlySolarOutput * SolarUtils.GetVariation(8, Inclination)
    profile.Oct = monthlySolarOutput * SolarUtils.GetVariation(9, Inclination)
    profile.Nov = monthlySolarOutput * SolarUtils.GetVariation(10, Inclination)
    profile.Dec = monthlySolarOutput * SolarUtils.GetVariation(11, Inclination)


  End Sub
  ''' <summary>
  ''' Every handler follows the same pattern: write the control value to the row, then repopulate
  ''' all controls.
  ''' </summary>
  Private Sub GrossAreaUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrossAreaUpDown.ValueChanged
    GrossArea = GrossAreaUpDown.Value
    populateControls()
  End Sub
  Private Sub ApertureProportionUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ApertureProportionUpDown.ValueChanged
    ApertureProportion = ApertureProportionUpDown.Value
    populateControls()
  End Sub
  Private Sub ZeroLossEfficiencyUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZeroLossEfficiencyUpDown.ValueChanged
    ' Returns without change while no row is bound.
    If row Is Nothing Then Exit Sub
    ZeroLossEfficiency = ZeroLossEfficiencyUpDown.Value
    populateControls()
  End Sub
  Private Sub HeatLossCoefficientUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HeatLossCoefficientUpDown.ValueChanged
    HeatLossCoefficient = HeatLossCoefficientUpDown.Value
    populateControls()
  End Sub
  Private Sub TotalStorageUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TotalStorageUpDown.ValueChanged
    TotalStorage = TotalStorageUpDown.Value
    populateControls()
  End Sub
  Private Sub SolarDedicatedUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SolarDedicatedUpDown.ValueChanged
    SolarDedicated = SolarDedicatedUpDown.Value
    populateControls()
  End Sub
  Private Sub OrientationCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrientationCombo.SelectedIndexChanged
    ' The selected index is converted directly to the enum, so the combo items must follow the
    ' enum order.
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
    ' Turning lookup on reloads radiation through the property setter, and the manual radiation
    ' box is disabled while lookup is on.
    CalculateRadiation = CalculateRadiationCheckBox.Checked
    'enable this control only if calculation disabled
    AnnualRadiationUpDown.Enabled = Not CalculateRadiation
    populateControls()
  End Sub
  Private Sub OvershadingCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OvershadingCombo.SelectedIndexChanged
    Overshading = OvershadingCombo.SelectedIndex
    populateControls()
  End Sub
  Private Sub UsageTypeCombo_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles UsageTypeCombo.SelectedValueChanged
    ' Stores the combo text itself, which the usage properties compare against exact strings such
    ' as "Number of people", so the item text must match them exactly.
    UsageType = UsageTypeCombo.Text
    populateControls()
  End Sub
  Private Sub UsageParameterUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UsageParameterUpDown.ValueChanged
    UsageParameter = UsageParameterUpDown.Value
    populateControls()
  End Sub

  ''' <summary>
  ''' Binds the row and profile before populateControls, because every property reads from them.
  ''' </summary>
  Protected Overrides Sub initialise()
    initStandardControls(DbEdBanner, DbEdCostsGroup1, DbEdReferenceGroup1, C1Sizer1)

    'populate properties from the energy object
    row = _localCmData.dsCarbonMixer.tblObjectInfoSHW.FindByEnergyObjectName(energyObjectName)
    ' Uses the first profile of the energy object with the same name; populateProfile overwrites
    ' its monthly values.
    profile = _localCmData.EnergyObjectManager.GetEnergyObjectByName(energyObjectName).Profiles(0)

    populateControls()

    Me.chtCarbonMixer.Initialise(_localCmData, Common.chartType.ChtType.CharacteristicsMonthly, False, 40, -40)
    chtCarbonMixer.RefreshData(True)
    ' The chart is initialised, refreshed and then zoomed to fit its data.
    chtCarbonMixer.ZoomToFit(True)
  End Sub

#End Region

#Region " private fields "
  ''' <summary>
  ''' Shared by all properties and handlers. It stays Nothing until initialise finds the row by
  ''' energy object name.
  ''' </summary>
  Private row As CarbonMixerDataEngine.dsCarbonMixerdb.tblObjectInfoSHWRow
  ''' <summary>
  ''' Receives the monthly output figures written by populateProfile.
  ''' </summary>
  Private profile As CarbonMixerDataEngine.Profile
#End Region

End Class
