''' <summary>
''' Callback contract that receives incremental progress as a percent-complete value.
''' </summary>
Public Interface BaselineScenarioReorderProgressListener
    Sub incrementalProgress(ByVal percComplete As Double)
End Interface
