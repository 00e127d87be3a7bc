''' <summary>
''' An Exception subclass whose only addition is a message-taking constructor.
''' </summary>
Public Class ExcelImporterException
    Inherits Exception

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub

End Class
