' On load, hands the public cmData and chtType fields to the chart control, so callers must set
' both before showing the form.
Imports Common

Public Class frmCharacteristic

    Public cmData As CarbonMixerDataEngine.clsCmData
    Public chtType As chartType.ChtType

    Private Sub frmChart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ChtCarbonMixer.Initialise(cmData, chtType, False, 40.0, -40.0)
        Catch ex As Exception
            ' Initialisation errors are reported, not rethrown, so the form still opens.
            Common.mCommon.DisplayError(ex, Nothing)
        End Try
    End Sub

End Class
