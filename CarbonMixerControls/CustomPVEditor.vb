''' <summary>
''' Edits one custom PV energy object by reading and writing its row in the local data set. Each
''' control handler writes its value through a private property into the row, then PopulateControls
''' fills nulls, reads every property back into the controls and refreshes the chart. Efficiency is
''' stored as a fraction but shown as a percentage. kW peak is not stored: it is derived as
''' efficiency times area, so setting it changes area instead. initialise must run before the
''' handlers do useful work, because it loads the row that every property reads.
''' </summary>
Public Class CustomPVEditor

    Private row As CarbonMixerDataEngine.dsCarbonMixerdb.tblObjectInfoPVRow

    Public Sub New()
        MyBase.New("20-PV", "Custom PV System")

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call. 
        InitStandardControls(DbEdBanner, DbEdCostsGroup1, DbEdReferenceGroup1, C1Sizer1)
        ' The table works on the demand group, the same group that Output reads its totals from.
        ProfileTable.SetEnergyGroup(Common.EnergyGroup.Demand)

    End Sub

#Region "Initialisation"
    Protected Overrides Sub initialise()

        C1DockingTab1.SelectedTab = C1DockingTabPage1
        InitStandardControls(DbEdBanner, DbEdCostsGroup1, DbEdReferenceGroup1, C1Sizer1)
        ' FindBy returns Nothing when no row has this name. The Area and kW peak handlers exit
        ' early in that case.
        row = _localCmData.dsCarbonMixer.tblObjectInfoPV.FindByEnergyObjectName(Me.energyObjectName)
        Dim e As CarbonMixerDataEngine.EnergyObject = _localCmData.EnergyObjectManager.GetEnergyObjectByName(energyObjectName)
        ProfileTable.EnergyObject = e
        banner.EnergyObjectName = energyObjectName

        PopulateControls()


        chtCarbonMixer.Initialise(_localCmData, Common.chartType.ChtType.CharacteristicsMonthly, False, 40, -40)
        chtCarbonMixer.RefreshData(True)
        chtCarbonMixer.ZoomToFit(True)
    End Sub
#End Region

#Region "Populate Controls"

    Private Sub PopulateControls()
        ' Nulls are replaced before any property reads the row. A missing efficiency becomes 1,
        ' which is shown as 100%.
        If row.IsEfficiencyNull Then row.Efficiency = 1
        If row.IsAreaNull Then row.Area = 0
        If row.IsOrientationNull Then row.Orientation = 0
        If row.IsInclinationNull Then row.Inclination = 0
        If row.IsAnnualRadiationNull Then row.AnnualRadiation = 0

        populate(EfficiencyUpDown, CDbl(Efficiency))
        populate(AreaUpDown, CDbl(Area))
        populate(kWPeakUpDown, CDbl(KWPeak))
        populate(OrientationCombo, CInt(Orientation))
        populate(InclinationCombo, CInt(Inclination))
        populate(AnnualRadiationUpDown, CDbl(AnnualRadiation))
        populate(OutputTextBox, Output.ToString("#0"))
        ' Despite the control's name, this box shows output per kW peak, not per square metre.
        populate(OutputPerM2TextBox, OutputPerKWp.ToString("#0"))

        chtCarbonMixer.RefreshData(True)
    End Sub

    ''' <summary>
    ''' An edit to the profile changes only the output figures, so only those boxes and the chart
    ''' are refreshed.
    ''' </summary>
    Private Sub ProfileTable_ProfileChanged() Handles ProfileTable.ProfileChanged
        chtCarbonMixer.RefreshData(True)
        populate(OutputTextBox, Output.ToString("#0"))
        populate(OutputPerM2TextBox, OutputPerKWp.ToString("#0"))
    End Sub

#End Region

#Region "Properties"

    Private Property Efficiency() As Decimal
        Get
            ' The row keeps a fraction, so a stored 0.15 is shown as 15.
            Return (CDec(row.Efficiency) * 100) 'to %
        End Get
        Set(ByVal value As Decimal)
            row.Efficiency = CDbl((value) / 100)
        End Set
    End Property

    Private Property Area() As Decimal
        Get
            Return CDec(row.Area)
        End Get
        Set(ByVal value As Decimal)
            row.Area = CDbl(value)
        End Set
    End Property

    Private Property KWPeak() As Decimal
        Get
            ' For example, efficiency 0.15 and area 20 give 3 kW peak.
            Return CDec(row.Efficiency * CDbl(Area))
        End Get
        Set(ByVal value As Decimal)
            If row.Efficiency = 0 Then row.Efficiency = 0.05 'if efficiency is 0 then results are 0 regardless of area , and changing area will not work. set to some small value.
            ' Area is recovered by dividing by efficiency, so 3 kW peak at 0.15 gives area 20.
            Area = CDec(CDbl(value) / row.Efficiency)
        End Set
    End Property

    Private Property Orientation() As SolarUtils.Orientation
        Get
            Return SolarUtils.OrientationFromDouble(row.Orientation)
        End Get
        Set(ByVal value As SolarUtils.Orientation)
            row.Orientation = SolarUtils.OrientationToDouble(value)
        End Set
    End Property

    Private Property Inclination() As SolarUtils.Inclination
        Get
            Return SolarUtils.InclinationFromDouble(row.Inclination)
        End Get
        Set(ByVal value As SolarUtils.Inclination)
            row.Inclination = SolarUtils.InclinationToDouble(value)
        End Set
    End Property

    Private Property AnnualRadiation() As Decimal
        Get
            Return CDec(row.AnnualRadiation)
        End Get
        Set(ByVal value As Decimal)
            row.AnnualRadiation = CDbl(value)
        End Set
    End Property

    Private ReadOnly Property OutputPerKWp() As Double
        Get
            Return (Output / CDbl(KWPeak))
        End Get
    End Property

    Private ReadOnly Property Output() As Double
        Get
            ' Output is the total of the demand electricity profile multiplied by 1000.
            Return GetProfile(Common.EnergyType.ElecAppl, Common.EnergyGroup.Demand).Total * 1000.0
        End Get
    End Property

#End Region

#Region "Event Handling"

    Private Sub EfficiencyUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EfficiencyUpDown.ValueChanged
        Efficiency = EfficiencyUpDown.Value
        ' A change to efficiency also changes the derived kW peak, so every control is refreshed,
        ' not just this one.
        PopulateControls()
    End Sub

    Private Sub AreaUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AreaUpDown.ValueChanged
        If row Is Nothing Then Exit Sub
        Area = AreaUpDown.Value
        PopulateControls()
        ' Adding 1 to January and then taking it away leaves the profile's values unchanged; the
        ' two writes exist only to touch the profile.
        GetProfile(Common.EnergyType.ElecAppl, Common.EnergyGroup.Demand)(Common.MonthNamesShort.Jan) += 1 'kick it off
        GetProfile(Common.EnergyType.ElecAppl, Common.EnergyGroup.Demand)(Common.MonthNamesShort.Jan) -= 1 'kick it off
        chtCarbonMixer.RefreshData(True)
    End Sub

    Private Sub kWPeakUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles kWPeakUpDown.ValueChanged
        If row Is Nothing Then Exit Sub
        KWPeak = kWPeakUpDown.Value
        PopulateControls()
    End Sub

    Private Sub OrientationCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OrientationCombo.SelectedIndexChanged
        ' The selected index is cast straight to the enum, so the combo's items must be listed in
        ' the same order as the Orientation values.
        Orientation = CType(OrientationCombo.SelectedIndex, SolarUtils.Orientation)
        PopulateControls()
    End Sub

    Private Sub InclinationCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles InclinationCombo.SelectedIndexChanged
        ' As with orientation, the combo's item order must match the order of the Inclination
        ' values.
        Inclination = CType(InclinationCombo.SelectedIndex, SolarUtils.Inclination)
        PopulateControls()
    End Sub

    Private Sub AnnualRadiation_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AnnualRadiationUpDown.ValueChanged
        ' Radiation is stored as entered, with no conversion.
        AnnualRadiation = AnnualRadiationUpDown.Value
        PopulateControls()
    End Sub
#End Region

End Class
