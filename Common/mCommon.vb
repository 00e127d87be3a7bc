''' <summary>
''' Small helpers shared by the data engine, the controls and the main program.
''' </summary>
Public Module mCommon
    Public Sub DisplayError(ByVal ex As Exception, Optional ByVal owner As IWin32Window = Nothing)
        MessageBox.Show(owner, ex.Message, "Carbon Mixer", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' Breaks s at spaces so that no line is longer than width, with at most extraLines line breaks.
    ''' </summary>
    Public Function wrapString(ByVal s As String, ByVal extraLines As Integer, ByVal width As Integer) As String
        Dim result As String = ""
        Dim line As String = ""
        For Each word As String In s.Split(" "c)
            If line.Length > 0 AndAlso line.Length + 1 + word.Length > width AndAlso extraLines > 0 Then
                result &= line & vbCrLf
                line = word
                extraLines -= 1
            Else
                line = If(line.Length > 0, line & " " & word, word)
            End If
        Next
        Return result & line
    End Function

    ''' <summary>
    ''' "30-Boiler: X" with separator ": " gives "X"; text without the separator is returned whole.
    ''' </summary>
    Public Function RemovePrefix(ByVal s As String, ByVal separator As String) As String
        Dim i As Integer = s.IndexOf(separator)
        Return If(i < 0, s, s.Substring(i + separator.Length))
    End Function

    ''' <summary>
    ''' The number that the text before the separator starts with ("30-Boiler: X" gives 30), else 0.
    ''' </summary>
    Public Function GetPrefixNumber(ByVal s As String, ByVal separator As String) As Integer
        Dim i As Integer = s.IndexOf(separator)
        If i < 0 Then Return 0
        Dim digits As String = New String(s.Substring(0, i).TakeWhile(Function(c) Char.IsDigit(c)).ToArray())
        Return If(digits.Length = 0, 0, CInt(digits))
    End Function

    ''' <summary>
    ''' Names longer than maxLength are cut and end in "...".
    ''' </summary>
    Public Function shortenName(ByVal s As String, ByVal maxLength As Integer) As String
        If s Is Nothing OrElse s.Length <= maxLength Then Return s
        Return s.Substring(0, Math.Max(maxLength - 3, 0)) & "..."
    End Function
End Module
