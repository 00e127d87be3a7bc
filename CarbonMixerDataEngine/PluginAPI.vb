Namespace Global.CarbonMixer.Extensibility
    ''' <summary>
    ''' Busy while a plug-in runs. Completed and Failed are what the plug-in sets; the program reads them
    ''' as Success and Failure.
    ''' </summary>
    Public Enum PluginStatus
        Busy
        Cancelled
        NoAction
        Success
        Failure
        Completed = Success
        Failed = Failure
    End Enum

    ''' <summary>
    ''' What the program asks of a plug-in that it loads from its Plugins folder: a ribbon button, and a run
    ''' on a copy of the project's data that returns the changed copy.
    ''' </summary>
    Public Interface PluginAPI
        Function buttonText() As String
        Function buttonTooltip() As String
        Function buttonImage() As System.Drawing.Image
        Function execute(ByVal cmData As Global.CarbonMixerDataEngine.clsCmData) As Global.CarbonMixerDataEngine.clsCmData
        ReadOnly Property status() As PluginStatus
        ReadOnly Property message() As String
    End Interface

    Public MustInherit Class PluginBase
        Implements PluginAPI

        Protected _status As PluginStatus = PluginStatus.NoAction
        Protected _message As String = ""

        Public MustOverride Function ButtonText() As String Implements PluginAPI.buttonText
        Public MustOverride Function ButtonTooltip() As String Implements PluginAPI.buttonTooltip
        Public MustOverride Function ButtonImage() As System.Drawing.Image Implements PluginAPI.buttonImage
        Public MustOverride Function execute(ByVal cmData As Global.CarbonMixerDataEngine.clsCmData) As Global.CarbonMixerDataEngine.clsCmData Implements PluginAPI.execute

        Public ReadOnly Property status() As PluginStatus Implements PluginAPI.status
            Get
                Return _status
            End Get
        End Property

        Public ReadOnly Property message() As String Implements PluginAPI.message
            Get
                Return _message
            End Get
        End Property
    End Class
End Namespace
