''' <summary>
''' Command that changes no data itself: run raises SwapCmDataIn with the clsCmData it holds, and
''' undo raises ConstructPreviousState, leaving the work to subscribers. The tooltip is whatever
''' text the constructor got.
''' </summary>
Public Class CommandDefault
    Inherits CommandBase
    Implements ICommand

    Private _tooltip As String

    Public Sub New(cmdata As clsCmData, Optional tooltip As String = "")
        MyBase.New(cmdata)
        _tooltip = tooltip
    End Sub

    Public Sub run() Implements ICommand.run
        RaiseEvent SwapCmDataIn(CmData)
    End Sub

    Public Sub undo() Implements ICommand.undo
        RaiseEvent ConstructPreviousState()
    End Sub

    Public Event SwapCmDataIn(ByVal replacement As clsCmData)

    Public Event ConstructPreviousState()

    Public Function tooltip() As String Implements ICommand.tooltip
        Return _tooltip
    End Function
End Class
