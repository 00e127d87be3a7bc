''' <summary>
''' Shared base for undoable commands: it holds the clsCmData they act on and supplies an empty
''' default warning, which edit commands override with a confirmation message.
''' </summary>
Public MustInherit Class CommandBase
    Protected _cmData As clsCmData

    Protected Sub New(ByVal cmdata As clsCmData)
        _cmData = cmdata
    End Sub

    Public Property CmData As clsCmData
        Get
            Return _cmData
        End Get
        Set(ByVal value As clsCmData)
            _cmData = value
        End Set
    End Property

    Public Overridable Function warning() As String
        Return String.Empty
    End Function
End Class
