' Turns MouseDown events on one control into a single SingleClick or DoubleClick, decided only
' after the system double-click time has passed since the first press. A double click therefore
' never also reports a single click, and both events carry the arguments of the last press.
Imports System.Windows.Forms

Public Class DoubleClickDetector
    Private isFirstClick As Boolean = True
    Private isDoubleClick As Boolean = False
    Private milliseconds As Integer = 0
    WithEvents timer As New Timer()
    WithEvents control As Control
    Private lastMouseDownEvent As MouseEventArgs
    Public Event SingleClick(ByVal sender As Control, ByVal e As MouseEventArgs)
    Public Event DoubleClick(ByVal sender As Control, ByVal e As MouseEventArgs)
    Sub New(ByVal control As Control)
        Me.control = control
    End Sub
    Sub cancel()
        timer.Stop()
        isFirstClick = True
        isDoubleClick = False
        milliseconds = 0
    End Sub
    Private Sub doubleClickTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
        ' Elapsed time is counted at 100 ms per tick, the Windows Forms Timer's default Interval;
        ' with a 500 ms double-click time the decision comes on the fifth tick.
        milliseconds += 100
        If milliseconds >= SystemInformation.DoubleClickTime Then
            If isDoubleClick Then
                RaiseEvent DoubleClick(control, lastMouseDownEvent)
            Else
                RaiseEvent SingleClick(control, lastMouseDownEvent)
            End If
            cancel()
        End If
    End Sub
    Private Sub control_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles control.MouseDown
        lastMouseDownEvent = e
        If isFirstClick Then
            isFirstClick = False
            timer.Start()
        Else
            If milliseconds < SystemInformation.DoubleClickTime Then
                isDoubleClick = True
            End If
        End If
    End Sub
End Class
