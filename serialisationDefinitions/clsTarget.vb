Public Class clsTarget
    'A target to meet, with the range between which it is successful.
    Public TargetName As String = ""
    ''' <summary>
    ''' Both limits default to -999999 until a project sets them.
    ''' </summary>
    Public TargetSucceedBelow As Double = -999999
    Public TargetFailAbove As Double = -999999
End Class
