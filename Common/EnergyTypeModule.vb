''' <summary>
''' Converts text to EnergyType or EnergyGroup values by enum member name, ignoring case; unknown
''' names make Enum.Parse throw.
''' </summary>
Public Module EnergyTypeModule
    Public Function toEnergyType(ByVal energyTypeString As String) As EnergyType
        Return (CType([Enum].Parse(GetType(EnergyType), energyTypeString, True), EnergyType))
    End Function
    Public Function toEnergyGroup(ByVal energyGroupString As String) As EnergyGroup
        Return (CType([Enum].Parse(GetType(EnergyGroup), energyGroupString, True), EnergyGroup))
    End Function
End Module
