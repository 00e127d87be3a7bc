' Edits a CHP energy object by binding the fields of its demand-driven info row and its energy
' object to spinners, text boxes and combos. Values stored as fractions are shown as percentages.
' Thermal share, waste and fuel input are derived from efficiency and the two outputs. initialise
' looks up the row, makes sure the generation profiles exist, fills the fuel list, then calls
' PopulateControls. Most change handlers write one value back through its property and call
' PopulateControls again, which redraws every control, rechecks the heat and power balance and
' refreshes the chart.
Imports CarbonMixerDataEngine.dsCarbonMixerdb

Public Class CHPEditor
    Inherits EnergyObjectEditor

    'This performs control initial set up - defining what energy type and group the controls will handle. I like this, as the program will not
    'work until any editor has been correctly initialised
    Sub New()
        MyBase.New("32-CHP", "CHP System") 'This defines the energy sub type that the object must be, in order for this "tailored" editor to be displayed
        InitializeComponent()
        'Initialise the copies of standard controls (notes, references, costs etc)
        InitStandardControls(DbEdBanner, DbEdCostsGroup1, DbEdReferenceGroup1, C1Sizer1)
    End Sub

    ''' <summary>
    ''' The demand-driven row for this object; it is Nothing until initialise runs, which is why the
    ''' efficiency and electrical output handlers test it before use.
    ''' </summary>
    Private row As tblObjectInfoDemandDrivenRow

    'Mandatory function - tells the parent form that this is the only object editor that should be invoked es soon as the parent form is resized
    Protected Overrides Function IsDefaultEditor() As Boolean
        Return True
    End Function

    Protected Overrides Sub initialise()
        InitStandardControls(DbEdBanner, DbEdCostsGroup1, DbEdReferenceGroup1, C1Sizer1)
        ' A typed dataset lookup by the object name; it yields Nothing if no row has that name,
        ' and every property below then dereferences it.
        row = _localCmData.dsCarbonMixer.tblObjectInfoDemandDriven.FindByEnergyObjectName(energyObjectName)

        ' Zero generation profiles are made for heating, electricity, cooling and ElecExp before
        ' the demand table and chart below are set up.
        CreateZeroProfileIfNeeded(Common.EnergyType.Heating, Common.EnergyGroup.Generation)

        CreateZeroProfileIfNeeded(Common.EnergyType.Electricity, Common.EnergyGroup.Generation)
        CreateZeroProfileIfNeeded(Common.EnergyType.Cooling, Common.EnergyGroup.Generation)
        CreateZeroProfileIfNeeded(Common.EnergyType.ElecExp, Common.EnergyGroup.Generation)

        DemandsToMeetTable.EnergyObject = localEnergyObject

        InitialiseFuelCombo()

        C1DockingTab1.SelectedIndex = 0

        banner.EnergyObjectName = energyObjectName

        PopulateControls()

        ' The chart is initialised first, then filled with RefreshData, and only then zoomed to
        ' fit its data.
        chtCarbonMixer.Initialise(_localCmData, Common.chartType.ChtType.CharacteristicsDemandDriven, False, 40, -40)
        chtCarbonMixer.RefreshData(True)
        chtCarbonMixer.ZoomToFit(True)

    End Sub
    Private Sub PopulateControls()
        populate(EfficiencyUpDown, Efficiency)
        populate(ElectricalOutputUpDown, ElectricalOutput)
        populate(ElectricalOutputPercentageTextBox, ElectricalOutputPercentage)
        populate(ThermalOutputUpDown, ThermalOutput)
        populate(ThermalOutputPercentageTextBox, ThermalOutputPercentage)

        populate(WastePercentageTextBox, WastePercentage)
        populate(WasteTextBox, Waste)
        populate(FuelInputTextBox, FuelInput)
        populate(FuelInputPercentageTextBox, FuelInputPercentage)

        populate(AbsorptionChillerEfficiencyUpDown, AbsorptionChillerEfficiency)

        populate(RunProfileComboBox, RunProfile)
        ' The spread spinner is only editable for the Custom run profile, because RunProfile
        ' reports a preset name only for its exact fractions.
        EnergySpreadUpDown.Enabled = (RunProfileComboBox.Text = "Custom")
        populate(EnergySpreadUpDown, EnergySpread)

        populate(FuelCombo, localEnergyObject.Fuel)


        ' The electrical and thermal shares of the fuel must not exceed 100 together; for example,
        ' efficiency 35 with a thermal share of 70 gives 105, so both spinners turn red and saving
        ' is blocked.
        If (ElectricalOutputPercentage + ThermalOutputPercentage > 100) Then
            ElectricalOutputUpDown.ForeColor = Color.Red
            ThermalOutputUpDown.ForeColor = Color.Red
            OutOfBalanceLabel.Visible = True
            banner.AllowSave = False
        Else
            ElectricalOutputUpDown.ForeColor = Color.Black
            ThermalOutputUpDown.ForeColor = Color.Black
            OutOfBalanceLabel.Visible = False
            banner.AllowSave = True
        End If

        ' The waste share is 100 minus the two output shares, so it goes negative in exactly the
        ' out-of-balance case above.
        If (WastePercentage < 0) Then
            WastePercentageTextBox.BackColor = Color.Pink
        Else
            WastePercentageTextBox.BackColor = Nothing

        End If

        RefreshGraph()

    End Sub

    Private Sub RefreshGraph() Handles DemandsToMeetTable.ProfileChanged
        ' Assigning the column its own value leaves the data unchanged; any effect comes from the
        ' change events the DataRow raises on assignment.
        row.ThermalOutput = row.ThermalOutput 'NOT ENTIRELY SURE WHY THIS WORKS
        chtCarbonMixer.RefreshData(True)
    End Sub

    Private Property Efficiency() As Decimal
        Get
            ' The value is stored as a fraction and shown as a percentage: 0.35 is shown as 35,
            ' and 35 entered is stored as 0.35.
            Return CDec(localEnergyObject.Efficiency) * CDec(100)
        End Get
        Set(ByVal value As Decimal)
            localEnergyObject.Efficiency = value / CDec(100)
        End Set
    End Property
    Private Sub EfficiencyUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EfficiencyUpDown.ValueChanged
        'Check that the table is not in the throes of being initialised
        If (row Is Nothing) Then
            Exit Sub
        End If
        Efficiency = EfficiencyUpDown.Value
        PopulateControls()
    End Sub
    ''' <summary>
    ''' Efficiency is read as electrical output per unit of fuel, so the electrical share of the
    ''' fuel input is the efficiency itself.
    ''' </summary>
    Private ReadOnly Property ElectricalOutputPercentage() As Double
        Get
            Return Efficiency
        End Get

    End Property
    Private Property ElectricalOutput() As Decimal
        Get
            Return row.ElectricalOutput
        End Get
        Set(ByVal value As Decimal)
            row.ElectricalOutput = value
        End Set
    End Property
    Private Sub ElecticalOutputUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ElectricalOutputUpDown.ValueChanged
        'Check that the table is not in the throes of being initialised
        If (row Is Nothing) Then
            Exit Sub
        End If
        ElectricalOutput = (ElectricalOutputUpDown.Value)
        PopulateControls()
    End Sub

#Region "Thermal Output"
    Private Property ThermalOutput() As Decimal
        Get
            Return row.ThermalOutput
        End Get
        Set(ByVal value As Decimal)
            row.ThermalOutput = value
        End Set
    End Property
    Private Sub ThermalOutputUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ThermalOutputUpDown.ValueChanged
        ThermalOutput = ThermalOutputUpDown.Value
        PopulateControls()
    End Sub
    Private ReadOnly Property ThermalOutputPercentage() As Double
        Get
            ' The thermal share scales the efficiency by the thermal to electrical ratio: with
            ' efficiency 35, electrical 100 and thermal 150 it gives 52.5.
            Return Efficiency * ThermalOutput / ElectricalOutput
        End Get
    End Property
#End Region

    Private ReadOnly Property Waste() As Double
        Get
            ' The electrical output divided by its fractional share gives the fuel input, and
            ' waste is its share of that: 100 / 0.35 = 285.7, and 12.5% of 285.7 = 35.7.
            Return WastePercentage / 100 * ElectricalOutput / (ElectricalOutputPercentage / 100)
        End Get

    End Property
    Private ReadOnly Property WastePercentage() As Double
        Get
            Return (100 - ThermalOutputPercentage - ElectricalOutputPercentage)

        End Get

    End Property

    Private ReadOnly Property FuelInput() As Double
        Get
            ' The example above gives 100 + 150 + 35.7 = 285.7, the same as electrical output over
            ' electrical share.
            Return ElectricalOutput + ThermalOutput + Waste
        End Get

    End Property
    Private ReadOnly Property FuelInputPercentage() As Double
        Get
            ' The waste share is defined as the remainder, so this sum works out to 100.
            Return ElectricalOutputPercentage + ThermalOutputPercentage + WastePercentage
        End Get

    End Property
    Private Property AbsorptionChillerEfficiency() As Decimal
        Get
            ' HeatPerCooling is the reciprocal of the chiller efficiency as a fraction: 70 is
            ' stored as 1 / 0.7 = 1.4286 and read back as 70. Zero maps to zero in both directions
            ' so that no division by zero occurs.
            If (row.HeatPerCooling = 0) Then
                Return 0
            Else
                Return CDec(1 / row.HeatPerCooling) * CDec(100)
            End If
        End Get
        Set(ByVal value As Decimal)
            If (value = 0) Then
                row.HeatPerCooling = 0
            Else
                row.HeatPerCooling = 1 / (value / 100)
            End If

        End Set
    End Property
    Private Sub AbsorptionChillerEfficiencyUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbsorptionChillerEfficiencyUpDown.ValueChanged
        AbsorptionChillerEfficiency = AbsorptionChillerEfficiencyUpDown.Value
        PopulateControls()
    End Sub
    Private Property RunProfile() As String
        Get
            ' The presets are matched by exact equality, so any other fraction, such as one set
            ' through the spread spinner, is reported as Custom.
            Dim profile As Double = row.TypicalFullDuty
            Dim runProfileText As String
            If profile = 0.15 Then
                runProfileText = "High power"
            ElseIf profile = 0.33 Then
                runProfileText = "Normal"
            ElseIf profile = 0.9 Then
                runProfileText = "Continuous"
            Else
                runProfileText = "Custom"
            End If
            Return runProfileText
        End Get

        Set(ByVal value As String)
            Select Case value
                Case "Continuous"
                    row.TypicalFullDuty = 0.9
                Case "Normal"
                    row.TypicalFullDuty = 0.33
                Case "High power"
                    row.TypicalFullDuty = 0.15
                Case "Custom"
                    ' Choosing Custom while the value still equals a preset moves it by 0.0001
                    ' (for example, 0.33 becomes 0.3301). Without that step the getter would name
                    ' the preset again, and PopulateControls would switch the combo back.
                    If Me.RunProfile <> "Custom" Then
                        row.TypicalFullDuty = row.TypicalFullDuty + 0.0001
                    End If
            End Select
        End Set
    End Property
    Private Sub RunProfileComboBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RunProfileComboBox.TextChanged
        RunProfile = RunProfileComboBox.Text
        PopulateControls()
    End Sub


    Private Property EnergySpread() As Decimal
        Get
            ' The same TypicalFullDuty fraction that RunProfile reads, shown as a percentage: 0.33
            ' is shown as 33.
            Return CDec(row.TypicalFullDuty) * CDec(100)
        End Get
        Set(ByVal value As Decimal)
            row.TypicalFullDuty = value / CDec(100)
        End Set
    End Property

    Private Sub FuelCombo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuelCombo.TextChanged
        ' The fuel is written straight to the energy object, and no other controls are
        ' repopulated.
        localEnergyObject.Fuel = FuelCombo.Text
    End Sub

    Private Sub InitialiseFuelCombo()
        FuelCombo.Items.Clear()
        Dim ftRow As CarbonMixerDataEngine.dsCarbonMixerdb.tblFuelTypesRow

        ' The fuel list comes from the fuel types table in cmData; the four named entries are left
        ' out and every other fuel is added in table order.
        For Each ftRow In cmData.dsCarbonMixer.tblFuelTypes.Rows
            Select Case ftRow.Fuel
                Case "Unfuelled"
                Case "Gen bonus"
                Case "Demand"
                Case "ElecExport"
                Case Else
                    FuelCombo.Items.Add(ftRow.Fuel)
            End Select
        Next

    End Sub
End Class
