''' <summary>
''' Groups four comparison charts that share one clsCmData. Initialise stores the data and
''' initialises each chart with defaults of 100 and -100, and RefreshData refreshes all four only
''' after Initialise has supplied data.
''' </summary>
Public Class chtThumbnailComparisons
    Dim cmData As CarbonMixerDataEngine.clsCmData

    Public Sub Initialise(ByRef cmDataPassedIn As CarbonMixerDataEngine.clsCmData)

        cmData = cmDataPassedIn

        ChtCO2Reduction.Initialise(cmData, 100, -100)
        ChtNonRenReduction.Initialise(cmData, 100, -100)
        ChtCapitalCosts.Initialise(cmData, 100, -100)
        ChtRunningCosts.Initialise(cmData, 100, -100)
    End Sub

    Public Sub RefreshData(Optional ByVal siteObjName As String = "")

        ' Before Initialise has run, cmData is Nothing and a refresh does nothing.
        If cmData Is Nothing = False Then
            ChtCO2Reduction.RefreshData(False)
            ChtNonRenReduction.RefreshData(False)
            ChtCapitalCosts.RefreshData(False)
            ChtRunningCosts.RefreshData(False)
        End If
    End Sub

End Class
