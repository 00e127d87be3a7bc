''' <summary>
''' An interface for plugins to implemet.  This interface is used by plugins to get data from the CarbonMixerDataEngine.exe or rutility.exe
''' </summary>
Public Interface PluginInterface

    ''' <summary>
    ''' Gets the cmData object from either the CarbonMixerDataEngine.exe or rutility.exe
    ''' </summary>
    ''' <returns>the cmData object associated with the calling plugin</returns>
    Function GetCmData() As clsCmData

    ''' <summary>
    ''' Sends cmData back to CarbonMixerDataEngine.exe or rutility.exe
    ''' </summary>
    ''' <param name="cmDataIn">cmDataIn is the cmData object associated with the calling plugin</param>
    Sub PutCmData(ByVal cmDataIn As clsCmData)

    ''' <summary>
    ''' Whether otherState holds the same data as the program's current state
    ''' </summary>
    Function EqualsCurrentState(ByVal otherState As clsCmData) As Boolean

End Interface
