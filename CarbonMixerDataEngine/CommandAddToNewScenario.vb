Imports Common.Utils

Public Class CommandAddToNewScenario
    Inherits CommandBase
    Implements ICommand

    Private _label As String
    Private _name As String
    Private _type As EnergyObjectType
    Private _withReplacement As Boolean
    Private _siteId As Integer

    Public Sub New(cmdata As clsCmData, label As String, energyObjectName As String, type As EnergyObjectType,
                   withReplacement As Boolean)
        MyBase.New(cmdata)
        _label = label
        _name = energyObjectName
        _type = type
        _withReplacement = withReplacement
    End Sub

    ''' <summary>
    ''' Undo removes the scenario by the SiteID that run saved; before run this is 0, the Integer
    ''' default.
    ''' </summary>
    Public Sub undo() Implements ICommand.undo
        CmData.RemoveScenario(_siteId)
        CmData.UpdateQueries()
    End Sub

    ''' <summary>
    ''' Builds the new scenario in order: picks an unused name, adds the scenario, copies the fuel
    ''' table, incentives table and build date from the previously current scenario, optionally
    ''' clears systems of one type, then adds one unit of the energy object.
    ''' </summary>
    Public Sub run() Implements ICommand.run
        With CmData
            ' Captured first because the lines below treat CurrentScenario as the new scenario
            ' once AddScenario returns.
            Dim prevScenario As Scenario = .CurrentScenario
            ' Repeats generateNextNameWithNumberInBrackets until no scenario in tblSite has the
            ' label, so the new name is unique.
            While (.dsCarbonMixer.tblSite.ScenarioExists(_label))
                _label = generateNextNameWithNumberInBrackets(_label)
            End While
            _siteId = .AddScenario(_label, _label + " Scenario", False, "", True, -1).SiteID
            .CurrentScenario.FuelTable = prevScenario.FuelTable
            .CurrentScenario.IncentivesTable = prevScenario.IncentivesTable
            .CurrentScenario.BuildDate = prevScenario.BuildDate
            ' With replacement, every system in the new current scenario whose EnergyObjectType
            ' equals _type is removed before the new object is added.
            If _withReplacement Then
                For Each enSys As EnergySystem In .enSystemsCurrent
                    If (enSys.EnergyObjectType = _type) Then
                        .RemoveEnergySystem(enSys)
                    End If
                Next
            End If
            .AddEnergySystemToCurrentScenario(_name, 1, Nothing, -1, True, 1)
            .UpdateQueries()
        End With
    End Sub

    Public Function tooltip() As String Implements ICommand.tooltip
        Return "Add New Scenario"
    End Function
End Class
