' Defines a fixed set of building types as an extended enum, each with an integer value, a display
' name and a map of which faces are exposed. Every constructor call registers its instance in the
' shared List, which fromInt searches to turn an integer back into an instance.
Imports SAP2005

Public Class BuildingType
    Inherits Common.ExtendedEnum
    ''' <summary>
    ''' List must stay declared above the instances, because shared initializers run in textual
    ''' order and each constructor adds itself to it.
    ''' </summary>
    Public Shared List As New ArrayList
    Public Shared ReadOnly Detached As New BuildingType(0, "Detached", {True, True, True, True, True, True})
    Public Shared ReadOnly SemiDetachedNorthPartyWall As New BuildingType(1, "Semi-Detached with party wall on north side", {False, True, True, True, True, True})
    Public Shared ReadOnly NorthSouthTerrace As New BuildingType(2, "North/South Terrace", {True, False, True, False, True, True})
    Public Shared ReadOnly EastWestTerrace As New BuildingType(3, "East/West Terrace", {False, True, False, True, True, True})
    Public Shared ReadOnly MidFloorApartmentSouthFacing As New BuildingType(4, "Mid-floor Apartment, South Facing", {False, False, True, False, False, False})
    Public ReadOnly ExposedFaces As Generic.Dictionary(Of Direction, Boolean)

    ''' <summary>
    ''' exposedSides needs at least six entries, read in the order North, East, South, West, Roof,
    ''' Floor; for example, the north party wall instance passes False first, so its North face is
    ''' unexposed.
    ''' </summary>
    Private Sub New(ByVal myValue As Integer, ByVal myName As String, ByRef exposedSides() As Boolean)
        MyBase.New(myValue, myName)
        ExposedFaces = New Generic.Dictionary(Of Direction, Boolean)

        ExposedFaces(Direction.North) = exposedSides(0)
        ExposedFaces(Direction.East) = exposedSides(1)
        ExposedFaces(Direction.South) = exposedSides(2)
        ExposedFaces(Direction.West) = exposedSides(3)
        ExposedFaces(Direction.Roof) = exposedSides(4)
        ExposedFaces(Direction.Floor) = exposedSides(5)

        List.Add(Me)
    End Sub
    Public Shared Function fromInt(ByVal i As Integer) As BuildingType
        Return findValueInList(i, List)
    End Function

End Class
