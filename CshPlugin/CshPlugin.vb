' Builds Code for Sustainable Homes levels 1 to 5 on top of the shared building-regulations
' workflow. It adds a TER 2006 building and baseline scenario, then derives each level's target
' from the notional TER scaled by the 2006 factor and the level's improvement. Each level is shown
' as passed when the DER is below its target.
Imports System.Windows.Forms
Imports CarbonMixerDataEngine
Imports SAP2005

Public Class CshPlugin
    Inherits BuildingRegsPluginBase

    Private _ter2006Building As EnergyObject
    ''' <summary>
    ''' Maps code level to target rate; it is filled by setTargets and emptied by reset, since Add
    ''' would throw on keys left from a previous run.
    ''' </summary>
    Private _CSHTargets As New Dictionary(Of Integer, Double)
    Private _TERCSH3 As Double = -1

    Public Overrides Function ButtonText() As String
        Return "Code for Sustainable Homes 1-5"
    End Function

    Public Overrides Function ButtonTooltip() As String
        Return "Create a Code for Sustainable Homes Level 3 baseline relevant to the final scenario"
    End Function

    Public Overrides Function ButtonImage() As Global.System.Drawing.Image
        Return My.Resources.CFSH1
    End Function

    Protected Overrides Sub showResult()
        Dim codeLevels = _CSHTargets.Keys.ToArray()
        Array.Sort(codeLevels)
        For Each codeLevel As Integer In codeLevels
            ' Levels are shown in ascending order, each in the result slot with the same number.
            ' The percentage is (1 - improvement factor) × 100; for example, a factor of 0.75
            ' shows 25%.
            Dim achieved = DER < Me(codeLevel)
            Me.setResult(codeLevel, False, achieved, String.Format("Code Level {0} ({1:0}%, {2})", codeLevel, (1 - CodeForSustainableHomes.ImprovementFactor(codeLevel)) * 100, formatRate(_CSHTargets(codeLevel))))
        Next
    End Sub


    ''' <summary>
    ''' DER and TER Notional are scenario CO2 totals from qryCompCO2 divided by the base building's
    ''' floor area. Each level target is TER Notional × 2006 factor × the level's improvement.
    ''' </summary>
    Protected Overrides Sub setTargets()
        Dim tbl = _cmData.dsQueries.Tables("qryCompCO2")
        Dim TFA = getTFA(_baseBuilding.EnergyObjectName)
        DER = getScenarioTotalCO2(tbl, _baseScenario.SiteName) / TFA
        TERNotional = getScenarioTotalCO2(tbl, TER_NOTIONAL_STR) / TFA

        Dim ter2006 = Me.TERNotional * SapYear.Sap2006.ImprovementFactor()
        With _CSHTargets
            .Add(5, ter2006 * CodeForSustainableHomes.Level5Improvement)
            .Add(4, ter2006 * CodeForSustainableHomes.Level4Improvement)
            .Add(3, ter2006 * CodeForSustainableHomes.Level3Improvement)
            .Add(2, ter2006 * CodeForSustainableHomes.Level2Improvement)
            .Add(1, ter2006 * CodeForSustainableHomes.Level1Improvement)
        End With

    End Sub

    Protected Overrides Sub reset()
        MyBase.reset()
        _ter2006Building = Nothing
        _CSHTargets.Clear()
    End Sub

    Protected Overrides Sub createMyBuildings()
        showProgress()
        _ter2006Building = createTerBuilding(SapYear.Sap2006)
    End Sub

    Protected Overrides Sub createMyScenarios()
        showProgress("Creating scenario TER 2006...")
        createScenario(TER_2006_STR, _ter2006Building.EnergyObjectName, True)
    End Sub

    ''' <summary>
    ''' Reading a level that setTargets has not added throws; assigning a value adds or replaces
    ''' that level.
    ''' </summary>
    Default Public Property CodeLevelTarget(ByVal codeLevel As Integer) As Double
        Get
            If _CSHTargets.ContainsKey(codeLevel) Then
                Return _CSHTargets(codeLevel)
            Else
                Throw New Exception("Invalid code level: " & codeLevel)
            End If
        End Get
        Set(ByVal Value As Double)
            _CSHTargets(codeLevel) = Value
        End Set
    End Property

End Class
