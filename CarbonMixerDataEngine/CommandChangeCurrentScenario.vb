''' <summary>
''' Undoable command that sets the current scenario by SiteID, to the new ID on run and the old ID
''' on undo, calling Refresh_All(True, False) after each switch.
''' </summary>
Public Class CommandChangeCurrentScenario
    Inherits CommandBase
    Implements ICommand

    Private _old As Integer
    Private _new As Integer

    Public Sub New(cmdata As clsCmData, oldSiteID As Integer, newSIteID As Integer)
        MyBase.New(cmdata)
        _old = oldSiteID
        _new = newSIteID
    End Sub

    Public Sub run() Implements ICommand.run
        _cmData.SetCurrentScenario(_new)
        _cmData.Refresh_All(True, False)
    End Sub

    Public Sub undo() Implements ICommand.undo
        _cmData.SetCurrentScenario(_old)
        _cmData.Refresh_All(True, False)
    End Sub

    Public Function tooltip() As String Implements ICommand.tooltip
        Return "Change Current Scenario"
    End Function
End Class
