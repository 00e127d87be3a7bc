' Edits a heat pump's settings: its coefficient of performance (stored as efficiency on the energy
' object), its thermal output and duty fraction (stored on a demand-driven data row), and its
' fuel. The initialise method must run first, because it looks up the row that the property
' accessors read and write. Each control handler writes its new value back and then calls
' PopulateControls. PopulateControls redisplays every control, including the derived electrical
' and renewable inputs, and then refreshes the chart.
Imports CarbonMixerDataEngine.dsCarbonMixerdb
Imports Common
Public Class HeatPumpEditor

    Private row As CarbonMixerDataEngine.dsCarbonMixerdb.tblObjectInfoDemandDrivenRow

    Sub New()

        Call MyBase.New("30-HeatPump", "Heat Pump")

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        InitStandardControls(Me.DbEdBanner, Me.DbEdCostsGroup1, Me.DbEdReferenceGroup1, Me.C1Sizer1)
    End Sub

    Protected Overrides Function IsDefaultEditor() As Boolean
        Return True
    End Function
    Protected Overrides Sub initialise()

        Call InitStandardControls(Me.DbEdBanner, Me.DbEdCostsGroup1, Me.DbEdReferenceGroup1, Me.C1Sizer1)
        ' The result is Nothing when the name has no row; the COP and thermal output handlers
        ' ignore changes until a row exists.
        row = _localCmData.dsCarbonMixer.tblObjectInfoDemandDriven.FindByEnergyObjectName(energyObjectName)



        Me.DemandsToMeetTable.EnergyObject = Me.localEnergyObject
        Me.InitialiseFuelCombo()
        Me.C1DockingTab1.SelectedIndex = 0

        Me.banner.EnergyObjectName = Me.energyObjectName
        Me.PopulateControls()

        ' Sets up the chart on this editor's local data, then reloads and zooms it to fit.
        Call chtCarbonMixer.Initialise(_localCmData, Common.chartType.ChtType.CharacteristicsDemandDriven, False, 40.0, -40.0)
        Me.chtCarbonMixer.RefreshData(True)
        Me.chtCarbonMixer.ZoomToFit(True)

    End Sub

    Private Sub PopulateControls()
        Call populate(Me.CoefficientOfPerformanceUpDown, CDbl(Efficiency))
        Call populate(Me.ThermalOutputUpDown, CDbl(ThermalOutput))
        Call populate(Me.ThermalOutputPercentageTextBox, ThermalOutputPercentage)
        Call populate(Me.ElectricalInputTextBox, CDbl(ElectricalInput))
        Call populate(Me.ElectricalInputPercentageTextBox, CDbl(ElectricalInputPercentage))
        Call populate(Me.NetRenewableInputTextBox, CDbl(NetRenewableInput))
        Call populate(Me.NetRenewableInputPercentageTextBox, CDbl(NetRenewableInputPercentage))
        Call populate(Me.RunProfileComboBox, Me.RunProfile)
        ' The spread spinner can only be edited when the duty matches none of the three preset
        ' fractions.
        Me.EnergySpreadUpDown.Enabled = (Me.RunProfileComboBox.Text = "Custom")
        Call populate(Me.EnergySpreadUpDown, CDbl(Me.EnergySpread))

        Call populate(Me.FuelCombo, Me.localEnergyObject.Fuel)
        Call Me.RefreshChart()

    End Sub

    ''' <summary>
    ''' Ambient heat is the output not supplied by electricity; with COP 3 and output 30, electrical
    ''' input is 10 and net renewable input is 20.
    ''' </summary>
    Private ReadOnly Property NetRenewableInput() As Decimal
        Get
            Return Me.ThermalOutput - Me.ElectricalInput
        End Get
    End Property

    Private ReadOnly Property NetRenewableInputPercentage() As Decimal
        Get
            ' With COP 3 this gives 100 - 33.33 = 66.67 percent.
            Return CDec(Me.ThermalOutputPercentage - CDbl(Me.ElectricalInputPercentage))
        End Get
    End Property

    Private ReadOnly Property ElectricalInput() As Decimal
        Get
            ' Decimal division, so an efficiency of zero raises DivideByZeroException.
            Return Me.ThermalOutput / Me.Efficiency
        End Get
    End Property

    Private ReadOnly Property ElectricalInputPercentage() As Decimal
        Get
            Return 100D / Me.Efficiency
        End Get
    End Property

    ''' <summary>
    ''' Runs when the demand table's profile changes and also at the end of every PopulateControls.
    ''' </summary>
    Private Sub RefreshChart() Handles DemandsToMeetTable.ProfileChanged
        row.ThermalOutput = row.ThermalOutput
        Call Me.chtCarbonMixer.RefreshData(True)
    End Sub

    Private Property Efficiency() As Decimal
        Get
            Return CDec(localEnergyObject.Efficiency)
        End Get
        Set(ByVal value As Decimal)

            localEnergyObject.Efficiency = CDbl(value)
        End Set
    End Property

    ''' <summary>
    ''' The COP is stored on the energy object, not on the row.
    ''' </summary>
    Private Sub EfficiencyUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoefficientOfPerformanceUpDown.ValueChanged

        If row Is Nothing Then Exit Sub
        Me.Efficiency = Me.CoefficientOfPerformanceUpDown.Value

        Call PopulateControls()
    End Sub

    Private Property ThermalOutput() As Decimal
        Get
            Return CDec(row.ThermalOutput)
        End Get
        Set(ByVal value As Decimal)
            row.ThermalOutput = CDbl(value)
        End Set
    End Property

    Private Sub ThermalOutputUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ThermalOutputUpDown.ValueChanged
        If row Is Nothing Then Exit Sub
        Me.ThermalOutput = Me.ThermalOutputUpDown.Value
        Call PopulateControls()
    End Sub

    Private ReadOnly Property ThermalOutputPercentage() As Double
        Get
            Return 100
        End Get
    End Property

    Private Property RunProfile() As String
        Get
            ' Exact Double comparison: only 0.15, 0.33 and 0.9 map to named profiles, so 0.34
            ' reads as Custom.
            Select Case row.TypicalFullDuty
                Case 0.15
                    Return "High power"
                Case 0.33
                    Return "Normal"
                Case 0.9
                    Return "Continuous"
                Case Else
                    Return "Custom"

            End Select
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
                    ' Nudges a preset duty so the getter stops matching it; for example, 0.33
                    ' becomes 0.3301 and the profile then reads as Custom. An unrecognised string
                    ' leaves the row unchanged.
                    If Me.RunProfile <> "Custom" Then
                        row.TypicalFullDuty = row.TypicalFullDuty + 0.0001
                    End If
            End Select
        End Set
    End Property


    Private Sub RunProfileComboBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RunProfileComboBox.TextChanged
        ' This handler has no row check, so it relies on initialise having found the row.
        Me.RunProfile = Me.RunProfileComboBox.Text
        Call Me.PopulateControls()
    End Sub


    Private Property EnergySpread() As Decimal
        Get
            ' Shows the duty fraction as a percentage, so 0.33 displays as 33.
            Return CDec(row.TypicalFullDuty) * 100D
        End Get
        Set(ByVal value As Decimal)
            row.TypicalFullDuty = CDbl(value / 100D)
        End Set
    End Property

    Private Sub InitialiseFuelCombo()
        FuelCombo.Items.Clear()
        Dim fuelInfo As CarbonMixerDataEngine.dsCarbonMixerdb.tblFuelTypesRow

        ' Reads fuels from cmData rather than _localCmData, and leaves the four listed non-fuel
        ' entries out of the combo.
        For Each fuelInfo In cmData.dsCarbonMixer.tblFuelTypes.Rows
            Select Case fuelInfo.Fuel
                Case "Unfuelled"
                Case "Gen bonus"
                Case "Demand"
                Case "ElecExport"
                Case Else
                    Me.FuelCombo.Items.Add(fuelInfo.Fuel)
            End Select
        Next
    End Sub

End Class
