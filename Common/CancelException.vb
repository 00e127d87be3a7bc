''' <summary>
''' Exception subclass with no members of its own; only its type tells it apart.
''' </summary>
Public Class CancelException
    Inherits Exception
End Class
