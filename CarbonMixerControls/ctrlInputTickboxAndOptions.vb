Option Strict On
Option Explicit On

Imports System.Windows.Forms
''' -----------------------------------------------------------------------------
''' Project	 : CarbonMixerControls
''' Class	 : ctrlInputTickboxAndOptions
''' 
''' -----------------------------------------------------------------------------
''' <summary>
''' Can be used to check boxes which correspond to specific energyobjects which are to be added to the model.
'''    Includes options like Hot water. These can be set by 
'''        supplying the linedata with values for Option 1, 2 and 3.
'''    Options without text are hidden.
''' The primary checkbox (EnergyItem) updates the underlying energy object when amended
''' and enables or disables the option checkboxes.
''' When changed, the option checkboxes update the underlying energy object with the new name.
''' </summary>
''' -----------------------------------------------------------------------------
Public Class ctrlInputTickboxAndOptions
    Inherits ctrlInputTickbox


    Private _energyObjectName As String
    Private _quantity As Double

        '' <summary>
        '' Determines the underlying object that is output for a given selection
        '' in this check box
        '' </summary>
    Public ReadOnly Property energyObjectName() As String
        Get
            ' Option texts are appended in the fixed order 1, 2, 3, whatever order they were
            ' ticked in. Hidden options are left out even if checked. For example, "Heat pump"
            ' with options 1 and 3 ticked gives "Heat pump, Hot water, Opt3".
            _energyObjectName = EnergyItem.Text
            If (Option1.Checked = True) And (Option1.Visible = True) Then
                _energyObjectName = _energyObjectName & ", " & Option1.Text
            End If
            If (Option2.Checked = True) And (Option2.Visible = True) Then
                _energyObjectName = _energyObjectName & ", " & Option2.Text
            End If
            If (Option3.Checked = True) And (Option3.Visible = True) Then
                _energyObjectName = _energyObjectName & ", " & Option3.Text
            End If

            Return _energyObjectName
        End Get
    End Property

    '
    '' <summary>
    '' Determines the quantity of the underlying object: 1 when this check box is ticked, otherwise 0
    '' </summary>
    Public ReadOnly Property quantity() As Double

        Get
            ' The quantity is always 1 or 0; it is never taken from line data.
            If Me.EnergyItem.Checked = True Then
                _quantity = 1
            Else
                _quantity = 0
            End If

            Return _quantity
        End Get
    End Property

    ''' <summary>
    ''' Options are made visible before their text is set, so a re-initialised control shows again
    ''' any option that now has text. The options must be set before the base Initialise runs.
    ''' Ticking EnergyItem there raises CheckedChanged, which builds energyObjectName from the
    ''' option state.
    ''' </summary>
    Public Overloads Sub Initialise(ByRef cmDataPassedIn As CarbonMixerDataEngine.clsCmData, ByRef pbEnergyIconBox As PictureBox, ByRef LineData As serialisationDefinitions.clsInputLineData, Optional ByRef HelpSystemPassedIn As HelpProvider = Nothing, Optional ByVal HelpTopicPassedIn As String = "")
        'Input the options from line data, hiding options without text
        Option1.Visible = True
        Option2.Visible = True
        Option3.Visible = True
        Option1.Text = LineData.Option1
        Option2.Text = LineData.Option2
        Option3.Text = LineData.Option3
        If Option1.Text = "" Then Option1.Visible = False
        If Option2.Text = "" Then Option2.Visible = False
        If Option3.Text = "" Then Option3.Visible = False
        ' Disables the options when the line starts unticked, since the base Initialise only ever
        ' ticks the box.
        SetOptionsEnabledStatus()
        Initialise(cmDataPassedIn, LineData, HelpSystemPassedIn, HelpTopicPassedIn)
    End Sub


    ''' <summary>
    ''' Any tick change removes the previous system and adds one under the newly built name, so a
    ''' row never holds two systems.
    ''' </summary>
    Public Overloads Sub UpdateEnergyItem()
        UpdateEnergyItem(energyObjectName, quantity)
        SetOptionsEnabledStatus()
    End Sub


    Private Sub SetOptionsEnabledStatus()
        'Sets the enabled status for the Option Buttons
        Option1.Enabled = EnergyItem.Checked
        Option2.Enabled = EnergyItem.Checked
        Option3.Enabled = EnergyItem.Checked
    End Sub

    ''' <summary>
    ''' Also fires when Initialise ticks the box, before the row counts as initialised.
    ''' </summary>
    Private Sub EnergyItem_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnergyItem.CheckedChanged
        UpdateEnergyItem()
    End Sub


    Private Sub Option1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option1.CheckedChanged
        UpdateEnergyItem()
    End Sub

    Private Sub Option2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option2.CheckedChanged
        UpdateEnergyItem()
    End Sub

    Private Sub Option3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option3.CheckedChanged
        UpdateEnergyItem()
    End Sub


End Class
