''' <summary>
''' Glazing categories that key WindowsUValuesTable, where None shares the single-glazed value.
''' </summary>
Public Enum SapGlazingType
    SingleGlazed
    DoubleGlazedAirOrArgonFilled
    DoubleGlazedLowEHardCoat
    DoubleGlazedLowESoftCoat
    WindowWithSecondaryGlazing
    TripleGlazedAirOrArgonFilled
    TripleGlazedLowEHardCoat
    TripleGlazedLowESoftCoat
    None
End Enum
