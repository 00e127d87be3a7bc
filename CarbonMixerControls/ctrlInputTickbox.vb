Option Strict On
Option Explicit On

Imports System.Windows.Forms

''' -----------------------------------------------------------------------------
''' Project	 : CarbonMixer
''' Class	 : ctrlInputTickbox
''' 
''' -----------------------------------------------------------------------------
Public Class ctrlInputTickbox
    ' internal variables to record states
    Private cmData As CarbonMixerDataEngine.clsCmData
    Private Initialised As Boolean = False
    Private EnergySystemUniqueName As String
    Private priority As Integer
    'internal variables for help system
    Private HelpSystem As HelpProvider = Nothing
    Private HelpTopic As String = ""

    ''' <summary>
    ''' EnergyItem is ticked here before Initialised is set. In a subclass that handles
    ''' CheckedChanged, that tick adds the energy system without triggering a full refresh.
    ''' </summary>
    Public Sub Initialise(ByRef cmDataPassedIn As CarbonMixerDataEngine.clsCmData, ByRef LineData As serialisationDefinitions.clsInputLineData, Optional ByRef HelpSystemPassedIn As HelpProvider = Nothing, Optional ByVal HelpTopicPassedIn As String = "")
        cmData = cmDataPassedIn
        priority = LineData.Priority
        HelpSystem = HelpSystemPassedIn

        'set the infomation necessary to display context sensitive help (from calling module)
        HelpTopic = HelpTopicPassedIn
        EnergyItem.Text = LineData.EnergyItem
        ' This only ever ticks the box. An unchecked line leaves the current state as it is.
        If LineData.Checked Then EnergyItem.Checked = True
        If LineData.Required Then EnergyItem.Enabled = False
        assignContextSensitiveHelpToControl()
        ' Set last, so that changes raised during setup skip Refresh_All.
        Initialised = True
    End Sub

    ''' <summary>
    ''' This replaces rather than accumulates. Any system previously added by this row is removed
    ''' first, then re-added only if the box is ticked. It does nothing until Initialise has
    ''' supplied cmData.
    ''' </summary>
    Public Sub UpdateEnergyItem(ByVal energyObjectname As String, ByVal quantity As Double)
        'updates current energy system data appropriately 
        If cmData Is Nothing Then Return
        With cmData
            ' The stored name is cleared, so a failed add below leaves nothing stale to remove on
            ' the next call.
            If Not EnergySystemUniqueName Is Nothing Then
                'delete existing entry - by reference to its unique name if not nothing
                .RemoveEnergySystem(.enSystems(EnergySystemUniqueName))
                'clear unique name
                EnergySystemUniqueName = Nothing
            End If
            If EnergyItem.Checked Then
                ' When the add returns Nothing, no name is kept and the row owns no system.
                If Not .AddEnergySystemToCurrentScenario(energyObjectname, 1, Nothing, priority, False, 1) Is Nothing Then
                    EnergySystemUniqueName = .CurrentEnSys.SiteEnergyObjectName
                    'update value
                    .enSystems(EnergySystemUniqueName).Quantity = quantity
                    .UpdateEnergySystemInScenario(.enSystems(EnergySystemUniqueName))
                End If

            End If
            ' Skipped during Initialise, so building many rows does not refresh the model once per
            ' row.
            If Initialised Then
                .Refresh_All(True, True)
            End If

        End With
    End Sub

    ''' <summary>
    ''' Does nothing when no help provider was passed in.
    ''' </summary>
    Private Sub assignContextSensitiveHelpToControl()
        'sets the Helpfile Topic, so context sensitive help can be viewed easily
        If HelpSystem IsNot Nothing Then
            HelpSystem.SetShowHelp(Me, True)
            HelpSystem.SetHelpNavigator(Me, HelpNavigator.Topic)
            HelpSystem.SetHelpKeyword(Me, HelpTopic)
        End If
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        If HelpSystem IsNot Nothing Then
            Help.ShowHelp(Me, HelpSystem.HelpNamespace, HelpTopic)
        End If
    End Sub

End Class
