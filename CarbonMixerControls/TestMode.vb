''' <summary>
''' Holds one global flag, false unless some code sets it true.
''' </summary>
Public Module testMode
    Public isTestMode As Boolean = False
End Module
