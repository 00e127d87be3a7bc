' Records the data engine's current scenario and energy system by name so that they can be
' restored later. Call save before reload. reload selects the scenario, refreshes for the scenario
' change, and then reselects the energy system by its stored name.
Option Strict On
Public Class clsScenarioState

  Public CurrentEnSysName As String = ""
  Public CurrentScenarioName As String = ""

  Public Sub New()

  End Sub

  Public Sub save(ByRef cmdata As CarbonMixerDataEngine.clsCmData)
    Me.CurrentScenarioName = cmdata.CurrentScenario.SiteName
    ' With no current energy system, the name is cleared, so reload skips restoring one.
    Me.CurrentEnSysName = ""
    If Not cmdata.CurrentEnSys Is Nothing Then
      Me.CurrentEnSysName = cmdata.CurrentEnSys.SiteEnergyObjectName
    End If
  End Sub

  Public Sub reload(ByRef cmdata As CarbonMixerDataEngine.clsCmData)

    With cmdata
      .SetCurrentScenario(Me.CurrentScenarioName)
      .Refresh_ScenarioChange()

      If Me.CurrentEnSysName <> "" Then .enSystems(Me.CurrentEnSysName).makeCurrent()
    End With
  End Sub

End Class
