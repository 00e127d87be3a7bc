' Holds a building's geometry and turns partial input into floor, wall and living-room areas.
' Explicit floor and wall areas live in two dictionaries, and every key is seeded with 0 in the
' constructor. The getters treat a value of 0 or less as "not set" and fall back to a derived
' figure. Those fallbacks are width × length, the area of the floor below, or wall dimensions ×
' storey height × storeys. TotalFloorArea adds the floor areas according to Storeys, so Storeys
' must be set before totals mean anything.
Imports System.Math

Public Class BuildingDimensions

    Private width_ As Double
    Private length_ As Double
    Private explicitFloorAreas_ As Dictionary(Of FloorName, Double)
    Private explicitWallAreas_ As Dictionary(Of Direction, Double)
    Private storeyHeight_ As Double
    Private storeys_ As Integer

    Private livingRoomArea_ As Double

    Sub New()
        Me.explicitFloorAreas_ = New Dictionary(Of FloorName, Double)
        Me.explicitWallAreas_ = New Dictionary(Of Direction, Double)

        ' With Storeys left at 0, TotalFloorArea matches no Case and returns 0.
        Storeys = 0
        Me.LivingRoomArea = 0

        Dim fn As FloorName
        Dim dirn As Direction

        ' Seeding every FloorName key keeps the getters' Item reads from throwing
        ' KeyNotFoundException.
        For Each fn In System.Enum.GetValues(GetType(FloorName))
            explicitFloorAreas_.Add(fn, 0.0)
        Next

        ' The indexer assignment adds each Direction key, so GrossWallArea can read any direction.
        For Each dirn In System.Enum.GetValues(GetType(Direction))
            explicitWallAreas_(dirn) = 0.0
        Next

    End Sub

    Public Property Storeys() As Integer
        Get
            Return Me.storeys_
        End Get
        Set(ByVal value As Integer)
            Me.storeys_ = value
        End Set
    End Property

    Public ReadOnly Property TotalFloorArea() As Double
        Get
            Select Case Me.Storeys
                Case 1
                    Return Me.GroundFloorArea
                Case 2
                    Return Me.GroundFloorArea + Me.FirstFloorArea
                Case 3
                    Return Me.GroundFloorArea + Me.FirstFloorArea + Me.SecondFloorArea
                Case Is > 3
                    ' Every storey above the third reuses ThirdFloorArea; for example, 5 storeys
                    ' give ground + first + second + 2 × third.
                    Return Me.GroundFloorArea + Me.FirstFloorArea + Me.SecondFloorArea + (Me.Storeys - 3) * Me.ThirdFloorArea
            End Select
        End Get
    End Property

    Public Property StoreyHeight() As Double
        Get
            Return Me.storeyHeight_
        End Get
        Set(ByVal value As Double)
            Me.storeyHeight_ = value
        End Set
    End Property

    Public Property Width() As Double
        Get
            Return Me.width_
        End Get
        Set(ByVal value As Double)
            Me.width_ = value
        End Set
    End Property

    Public Property Length() As Double
        Get
            Return Me.length_
        End Get
        Set(ByVal value As Double)
            Me.length_ = value
        End Set
    End Property

    Public Property GroundFloorArea() As Double
        Get
            ' Setting an area to 0 or a negative number brings back the derived value rather than
            ' storing an empty floor.
            If Me.explicitFloorAreas_.Item(FloorName.GroundFloor) > 0 Then
                Return Me.explicitFloorAreas_.Item(FloorName.GroundFloor)
            ElseIf (Me.Width > 0 And Me.Length > 0) Then
                Return Me.Width * Me.Length
            Else
                ' With nothing set, the ground floor reports 1.0 rather than 0, which keeps totals
                ' above zero.
                Return 1.0
            End If
        End Get
        Set(ByVal value As Double)
            Me.explicitFloorAreas_.Item(FloorName.GroundFloor) = value
        End Set
    End Property

    Public Property FirstFloorArea() As Double
        Get
            If Me.explicitFloorAreas_.Item(FloorName.FirstFloor) > 0 Then
                Return Me.explicitFloorAreas_.Item(FloorName.FirstFloor)
            Else
                ' The fallbacks chain upward: if only the ground floor is set to 50, every upper
                ' floor also reports 50, and 3 storeys total 150.
                Return Me.GroundFloorArea
            End If
        End Get
        Set(ByVal value As Double)
            Me.explicitFloorAreas_.Item(FloorName.FirstFloor) = value
        End Set
    End Property

    Public Property SecondFloorArea() As Double
        Get
            If Me.explicitFloorAreas_.Item(FloorName.SecondFloor) > 0 Then
                Return Me.explicitFloorAreas_.Item(FloorName.SecondFloor)
            Else
                Return Me.FirstFloorArea
            End If
        End Get
        Set(ByVal value As Double)
            Me.explicitFloorAreas_.Item(FloorName.SecondFloor) = value
        End Set
    End Property

    Public Property ThirdFloorArea() As Double
        Get
            If Me.explicitFloorAreas_.Item(FloorName.ThirdFloor) > 0 Then
                Return Me.explicitFloorAreas_.Item(FloorName.ThirdFloor)
            Else
                Return Me.SecondFloorArea
            End If
        End Get
        Set(ByVal value As Double)
            Me.explicitFloorAreas_.Item(FloorName.ThirdFloor) = value
        End Set
    End Property

    Public Property LivingRoomArea() As Double
        Get
            If Me.livingRoomArea_ = 0 Then
                ' An unset living room defaults to 20% of the ground floor, rounded through Single
                ' precision; 50 m² gives 10.
                Return CSng(Me.GroundFloorArea * 0.2)
            Else
                Return Me.livingRoomArea_
            End If
        End Get
        Set(ByVal value As Double)
            Me.livingRoomArea_ = value
        End Set
    End Property

    Public Property GrossWallArea(ByVal dirn As Direction) As Double
        Get
            ' North and south walls use Width, east and west use Length, and Ground and Roof reuse
            ' the ground floor area. Any other direction without an explicit value returns 0.
            If Me.explicitWallAreas_.Item(dirn) > 0 Then
                Return Me.explicitWallAreas_.Item(dirn)
            ElseIf dirn = Direction.N Or dirn = Direction.S Then
                Return Me.Width * Me.StoreyHeight * Me.Storeys
            ElseIf dirn = Direction.E Or dirn = Direction.W Then
                Return Me.Length * Me.StoreyHeight * Me.Storeys
            ElseIf dirn = Direction.Ground Or dirn = Direction.Roof Then
                Return Me.GroundFloorArea
            End If
        End Get
        Set(ByVal value As Double)
            Me.explicitWallAreas_.Item(dirn) = value
        End Set
    End Property

    ''' <summary>
    ''' These names are used only as dictionary keys; the order of the members does not matter.
    ''' </summary>
    Private Enum FloorName
        GroundFloor
        FirstFloor
        SecondFloor
        ThirdFloor
    End Enum

End Class
