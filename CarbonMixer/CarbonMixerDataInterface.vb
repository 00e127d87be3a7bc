Imports CarbonMixerDataEngine
Imports CarbonMixerControls

''' <summary>
''' Concrete instance of PluginInterface.
''' A hack to provide a maximum amount of access for plug-ins right now.
''' </summary>
Public Class CarbonMixerDataInterface
    Implements PluginInterface

    Private _frmMain As frmMain

    Public Sub New(ByVal frm As frmMain)
        _frmMain = frm
    End Sub
    ''' <summary>
    ''' Gets a deep copy of the current data state.
    ''' </summary>
    Public Function GetCmData() As clsCmData Implements PluginInterface.GetCmData
        If Not _frmMain Is Nothing AndAlso Not _frmMain.cmData Is Nothing Then
            Return _frmMain.cmData.deepClone()
        Else
            Return Nothing
        End If
    End Function
    Public Sub PutCmData(ByVal cmDataIn As clsCmData) Implements PluginInterface.PutCmData
        If Not _frmMain Is Nothing Then
            ' Order matters: the data is copied in, then recalculated, and only then is the
            ' console re-initialised, so it lists the new energy objects.
            _frmMain.cmData.CopyInPlace(cmDataIn)
            _frmMain.cmData.Refresh_All(True, False)
            _frmMain.UIConsole.Initialise(_frmMain.cmData, _frmMain.frmScenario, _frmMain.frmEnSys) ' this makes sure the console's list of energy objects gets updated. Maybe it should be event-driven.
        End If
    End Sub

    ''' <summary>
    ''' This member has no Nothing check, so with a Nothing form it throws NullReferenceException
    ''' instead of returning.
    ''' </summary>
    Public Function EqualsCurrentState(ByVal otherState As clsCmData) As Boolean Implements PluginInterface.EqualsCurrentState
        Return _frmMain.cmData.Equals(otherState)
    End Function

End Class
