' Edits a boiler energy object by binding numeric controls to an efficiency held on the energy
' object and to thermal output and duty values held on a demand-driven data row, then deriving
' waste and fuel input figures from them. initialise looks that row up by energy object name,
' fills the fuel list and controls and sets up the chart. Most value-changed handlers write one
' value back, repopulate every control from the stored values and refresh the graphs. The row
' field is shared by nearly every member, so it must be found before they run.
Imports CarbonMixerDataEngine
Imports Common

Public Class BoilerEditor
    Inherits EnergyObjectEditor

#Region " Construction and housekeeping "

    ''' <summary>
    ''' Default constructor.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        MyBase.New(EnergyObjectType.Boiler.ToString, "Boiler")

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        'Always last in the designer >>>>
        InitStandardControls(DbEdBanner, DbEdCostsGroup1, DbEdReferenceGroup1, C1Sizer1)
        ' << <md:annotate>Adds standard functionality to the control</md:annotate>
    End Sub

    Protected Overrides Function IsDefaultEditor() As Boolean
        Return True
    End Function

    Protected Overrides Sub initialise()

        'Always first in the designer >>>>
        InitStandardControls(DbEdBanner, DbEdCostsGroup1, DbEdReferenceGroup1, C1Sizer1)


        ' << <md:annotate>Adds standard functionality to the control</md:annotate>

        row = _localCmData.dsCarbonMixer.tblObjectInfoDemandDriven.FindByEnergyObjectName(energyObjectName)


        DemandsToMeetTable.EnergyObject = localEnergyObject

        banner.EnergyObjectName = energyObjectName
        ' The fuel list is filled before PopulateControls so that the object's stored fuel can be
        ' shown in the combo.
        InitialiseFuelCombo()

        C1DockingTab1.SelectedIndex = 0
        PopulateControls()

        chtCarbonMixer.Initialise(_localCmData, chartType.ChtType.CharacteristicsDemandDriven, False, 40, -40)

        RefreshGraphs()
        ' Zooming comes after RefreshGraphs so the fit is based on the data just loaded.
        chtCarbonMixer.ZoomToFit(True)

    End Sub

#End Region

#Region " Code "

#Region " General "

    Private Sub PopulateControls()

        populate(EfficiencyUpDown, CDbl(Efficiency))
        populate(ThermalOutputUpDown, CDbl(ThermalOutput))
        populate(ThermalOutputPercentageTextBox, ThermalOutputPercentage)
        populate(WastePercentageTextBox, WastePercentage)
        populate(WasteTextBox, Waste)
        populate(FuelInputTextBox, FuelInput)
        populate(FuelInputPercentageTextBox, FuelInputPercentage)
        populate(RunProfileComboBox, RunProfile)
        ' The spread box is editable only under Custom, because each preset profile fixes
        ' TypicalFullDuty to its own value.
        EnergySpreadUpDown.Enabled = RunProfileComboBox.Text = "Custom"
        populate(EnergySpreadUpDown, CDbl(EnergySpread))
        populate(FuelCombo, localEnergyObject.Fuel)

    End Sub

    Private Sub DemandsToMeetTable_ProfileChanged() Handles DemandsToMeetTable.ProfileChanged
        row.ThermalOutput = row.ThermalOutput
        RefreshGraphs()
    End Sub

#End Region

#Region " System parameters "


    Private Property Efficiency() As Decimal
        Get
            ' Efficiency is stored as a fraction and shown as a percentage, so 0.85 appears as 85
            ' and 85 is written back as 0.85.
            Return CDec(localEnergyObject.Efficiency) * 100
        End Get
        Set(ByVal value As Decimal)
            localEnergyObject.Efficiency = value / 100
        End Set
    End Property

    Private Property ThermalOutput() As Decimal
        Get
            Return row.ThermalOutput
        End Get
        Set(ByVal value As Decimal)
            row.ThermalOutput = value
        End Set
    End Property

    Private Sub EfficiencyUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EfficiencyUpDown.ValueChanged
        ' The handler exits while the row is still Nothing, as it is before initialise has looked
        ' it up.
        If row Is Nothing Then Exit Sub
        Efficiency = EfficiencyUpDown.Value
        PopulateControls()
        RefreshGraphs()
    End Sub

    Private Sub ThermalOutputUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ThermalOutputUpDown.ValueChanged
        ThermalOutput = ThermalOutputUpDown.Value
        PopulateControls()
        RefreshGraphs()
    End Sub

#End Region

#Region " Outputs "

    ''' <summary>
    ''' Thermal output is taken as the efficiency share of the fuel input, so its percentage is the
    ''' efficiency itself.
    ''' </summary>
    Private ReadOnly Property ThermalOutputPercentage() As Double
        Get
            Return Efficiency
        End Get
    End Property

    Private ReadOnly Property Waste() As Double
        Get
            ' With efficiency 80 and thermal output 40, waste percentage is 20 and waste is 0.2 *
            ' 40 / 0.8 = 10, giving a fuel input of 50; at zero efficiency the Double division
            ' gives infinity instead of throwing.
            Return WastePercentage / 100 * ThermalOutput / (ThermalOutputPercentage / 100)
        End Get
    End Property

    Private ReadOnly Property WastePercentage() As Double
        Get
            Return 100 - ThermalOutputPercentage
        End Get
    End Property

    Private ReadOnly Property FuelInput() As Double
        Get
            Return ThermalOutput + Waste
        End Get
    End Property

    Private ReadOnly Property FuelInputPercentage() As Double
        Get
            ' Because waste percentage is 100 minus the thermal percentage, this sum comes back to
            ' 100.
            Return ThermalOutputPercentage + WastePercentage
        End Get
    End Property

#End Region

#Region " Run profile "

    Private Property RunProfile() As String
        Get
            ' Only exact matches to the three preset fractions give a named profile; any other
            ' duty value reads as Custom.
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
                    ' Picking Custom while a preset value is stored nudges the duty slightly, for
                    ' example 0.33 to 0.3301, so the getter no longer matches a preset and the
                    ' combo stays on Custom after the controls are repopulated.
                    If Me.RunProfile <> "Custom" Then
                        row.TypicalFullDuty += 0.0001
                    End If
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Repopulating after the write updates the spread value and whether the spread box is enabled.
    ''' </summary>
    Private Sub RunProfileComboBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RunProfileComboBox.TextChanged
        RunProfile = RunProfileComboBox.Text
        PopulateControls()
    End Sub

    Private Property EnergySpread() As Decimal
        Get
            ' Duty is shown as a percentage, so 0.33 appears as 33.
            Return CDec(row.TypicalFullDuty) * 100
        End Get
        Set(ByVal value As Decimal)
            row.TypicalFullDuty = value / 100
        End Set
    End Property

#End Region

    Private Sub FuelCombo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuelCombo.TextChanged
        localEnergyObject.Fuel = FuelCombo.Text
    End Sub

    Private Sub InitialiseFuelCombo()
        FuelCombo.Items.Clear()
        Dim row As dsCarbonMixerdb.tblFuelTypesRow
        ' The local row hides the class field of the same name inside this loop.
        For Each row In cmData.dsCarbonMixer.tblFuelTypes.Rows
            ' These entries are skipped, so they are never offered as a boiler fuel.
            Select Case row.Fuel
                Case "Unfuelled"
                    Continue For
                Case "Gen bonus"
                    Continue For
                Case "Demand"
                    Continue For
                Case "ElecExport"
                    Continue For
                Case Else
                    FuelCombo.Items.Add(row.Fuel)
            End Select
        Next
    End Sub


    Protected Overrides Sub RefreshGraphs()
        MyBase.RefreshGraphs()
        chtCarbonMixer.RefreshData(True)
    End Sub

    Private Sub EnergySpreadUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnergySpreadUpDown.ValueChanged

        ' The duty is written without repopulating, so the run profile combo is not re-read here.
        row.TypicalFullDuty = EnergySpreadUpDown.Value / 100
        RefreshGraphs()
    End Sub

#End Region

    ''' <summary>
    ''' Demand-driven info row for the edited object, holding ThermalOutput and TypicalFullDuty; it
    ''' stays Nothing until initialise finds it.
    ''' </summary>
    Private row As dsCarbonMixerdb.tblObjectInfoDemandDrivenRow


End Class
