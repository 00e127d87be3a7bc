''' <summary>
''' Contract for an action that can be run and undone, with its own tooltip text.
''' </summary>
Public Interface ICommand
    Sub run()
    Sub undo()
    Function tooltip() As String
End Interface
