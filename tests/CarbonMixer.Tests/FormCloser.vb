''' <summary>
''' Closes every open window while a modal loop (a message box or dialog) runs on the test's thread.
''' </summary>
Public Class FormCloser
    Implements IDisposable

    Private ReadOnly timer As New Timer With {.Interval = 300}
    Public ReadOnly Closed As New List(Of String)

    Public Sub New()
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                       Closed.Add(f.Text)
                                       f.Close()
                                   Next
                               End Sub
        timer.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
End Class
