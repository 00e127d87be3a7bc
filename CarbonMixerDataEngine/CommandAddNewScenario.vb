''' <summary>
''' Undoable command that adds a scenario through clsCmData.AddScenario on run and removes it by its
''' SiteID on undo.
''' </summary>
Public Class CommandAddNewScenario
    Inherits CommandBase
    Implements ICommand

    Private _name As String
    Private _desc As String
    Private _isBaseline As Boolean
    Private _baselineName As String
    ''' <summary>
    ''' -1 means run has not happened or undo has already removed the scenario; run stores the
    ''' SiteID of the added row here.
    ''' </summary>
    Private _siteID As Integer = -1

    Public Sub New(cmdata As clsCmData, name As String, desc As String, isBaseline As Boolean, baselineName As String)
        MyBase.New(cmdata)
        _name = name
        _desc = desc
        _isBaseline = isBaseline
        _baselineName = baselineName
    End Sub

    Public Sub run() Implements ICommand.run
        _siteID = CmData.AddScenario(_name, _desc, _isBaseline, _baselineName, True, -1).SiteID
    End Sub

    Public Function tooltip() As String Implements ICommand.tooltip
        Return "Add Scenario " + _name
    End Function

    Public Sub undo() Implements ICommand.undo
        If _
            Not _siteID = -1 Then
            CmData.RemoveScenario(_siteID)
            _siteID = -1
        End If
    End Sub
End Class
