''' <summary>
''' Undoable command that adds one named energy object, with the given quantity, to the current
''' scenario, and on undo removes the EnergySystem that run returned.
''' </summary>
Public Class CommandAddToCurrentScenario
    Inherits CommandBase
    Implements ICommand

    Private _name As String
    Private _qty As Integer
    Private _new As EnergySystem = Nothing

    Public Sub New(cmdata As clsCmData, enObjName As String, quantity As Integer)
        MyBase.New(cmdata)
        _name = enObjName
        _qty = quantity
    End Sub

    Public Sub run() Implements ICommand.run
        _new = CmData.AddEnergySystemToCurrentScenario(_name, _qty, Nothing, -1, True, 1)
    End Sub

    Public Sub undo() Implements ICommand.undo
        If _
            Not _new Is Nothing Then
            CmData.RemoveEnergySystem(_new)
        End If
    End Sub

    Public Function tooltip() As String Implements ICommand.tooltip
        Return "Add Energy System to Current Scenario"
    End Function
End Class
