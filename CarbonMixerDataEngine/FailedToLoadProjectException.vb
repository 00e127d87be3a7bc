''' <summary>
''' A project or database file could not be read; the reason is the inner exception.
''' </summary>
Public Class FailedToLoadProjectException
    Inherits Exception

    Public Sub New(ByVal innerException As Exception)
        MyBase.New("Failed to load the file: " & innerException.Message, innerException)
    End Sub

End Class
