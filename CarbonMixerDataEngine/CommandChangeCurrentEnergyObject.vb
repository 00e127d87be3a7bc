''' <summary>
''' Undoable command that switches the current energy system by name, to the new name on run and the
''' old one on undo, refreshing only the QrySiteEnergyObjects query after each switch.
''' </summary>
Public Class CommandChangeCurrentEnergyObject
    Inherits CommandBase
    Implements ICommand

    Private _old As String
    Private _new As String

    Public Sub New(cmdata As clsCmData, oldEnSys As String, newEnSys As String)
        MyBase.New(cmdata)
        _old = oldEnSys
        _new = newEnSys
        CmData = cmdata
    End Sub

    Public Sub run() Implements ICommand.run
        CmData.SetCurrentEnergySystem(_new)
        CmData.UpdateQuery("QrySiteEnergyObjects")
    End Sub

    Public Sub undo() Implements ICommand.undo
        CmData.SetCurrentEnergySystem(_old)
        CmData.UpdateQuery("QrySiteEnergyObjects")
    End Sub

    Public Function tooltip() As String Implements ICommand.tooltip
        Return "Change Current Energy System"
    End Function
End Class
