' Works out the exposed areas of a rectangular building: walls, windows, doors, roof, ground floor
' and rooflights. Each figure is either a value stored through a setter, or one derived from the
' BuildingDimensions, the glazing ratio for each face and the flags for which faces are exposed.
' Derived values build on one another: wall area feeds window and door area, and all three feed
' net wall area.
Imports Common.VectorOperations

Public Class ExposedAreas

    Private walls_ As New Dictionary(Of Common.VectorOperations.Direction, Double)
    Private windows_ As New Dictionary(Of Common.VectorOperations.Direction, Double)

    ''' <summary>
    ''' Zero means unset here, because the Ground, Roof and Doors getters return these only when
    ''' above 0, so storing 0 brings back the derived value.
    ''' </summary>
    Private doors_ As Double = 0.0
    Private ground_ As Double = 0.0
    Private roof_ As Double = 0.0

    Private NESW As Common.VectorOperations.Direction() = New Common.VectorOperations.Direction() _
    {Common.VectorOperations.Direction.N, _
     Common.VectorOperations.Direction.E, _
     Common.VectorOperations.Direction.S, _
     Common.VectorOperations.Direction.W}

    Private dimensions_ As BuildingDimensions
    Private glazingRatio_ As Dictionary(Of Common.VectorOperations.Direction, Double)
    Private exposedElements_ As Dictionary(Of Common.VectorOperations.Direction, Boolean)

    ''' <summary>
    ''' Every compass face and the roof start at -1 (unset), so RoofLights can index the roof key
    ''' without a missing-key error. The dictionaries are shared with the caller, so the caller's
    ''' later edits change derived areas.
    ''' </summary>
    Sub New(ByRef dimensions As BuildingDimensions, _
            ByRef glazingRatio As Dictionary(Of Common.VectorOperations.Direction, Double), _
            ByRef exposedElements As Dictionary(Of Common.VectorOperations.Direction, Boolean))
        For Each d As Direction In NESW
            walls_.Item(d) = -1
            windows_.Item(d) = -1
        Next
        windows_.Item(Common.VectorOperations.Direction.Roof) = -1

        glazingRatio_ = glazingRatio
        dimensions_ = dimensions
        exposedElements_ = exposedElements
    End Sub

    Public Sub setWallArea(ByVal d As Direction, ByVal a As Double)
        walls_(d) = a
    End Sub

    Public Sub setWindowArea(ByVal d As Direction, ByVal a As Double)
        windows_(d) = a
    End Sub

    Public Function Windows(ByVal d As Direction) As Double
        ' A stored window area counts when it is 0 or more, while a wall counts only above 0.
        ' Otherwise the window area is the gross wall area (or the Roof area for Roof) times that
        ' face's glazing ratio, and it is 0 with no ratio.
        If windows_.ContainsKey(d) AndAlso windows_(d) >= 0 Then
            Return windows_(d)
        End If

        If glazingRatio_.ContainsKey(d) Then
            If d = Direction.Roof Then
                Return Me.Roof * glazingRatio_(d)
            End If
            Return Me.WallAreaIncludingOpenings(d) * glazingRatio_(d)
        End If

        Return Nothing
    End Function

    Public Property Ground() As Double
        Get
            If ground_ > 0 Then Return ground_

            If exposedElements_.ContainsKey(Direction.Ground) AndAlso exposedElements_(Direction.Ground) Then
                Return (dimensions_.Length * dimensions_.Width)
            End If
            Return 0
        End Get
        Set(ByVal value As Double)
            ground_ = value
        End Set
    End Property

    Public Property Roof() As Double
        Get
            If roof_ > 0 Then Return roof_

            If exposedElements_.ContainsKey(Direction.Roof) AndAlso exposedElements_(Direction.Roof) Then
                Return (dimensions_.Length * dimensions_.Width)
            End If
            Return 0
        End Get
        Set(ByVal value As Double)
            roof_ = value
        End Set
    End Property

    Public Property Doors() As Double
        Get
            If doors_ > 0 Then Return doors_
            ' With no stored value, doors are 4% of gross wall area. Example: 5 m wide, 8 m long,
            ' 2 storeys of 2.5 m, all faces exposed gives 25+40+25+40 = 130 m², so doors are 5.2
            ' m².
            Return (Me.AllWallsIncludingOpenings * 0.04)
        End Get
        Set(ByVal value As Double)
            doors_ = value
        End Set
    End Property


    Public ReadOnly Property RoofLights() As Double
        Get
            If windows_(Common.VectorOperations.Direction.Roof) >= 0 Then Return windows_(Common.VectorOperations.Direction.Roof)

            If glazingRatio_.ContainsKey(Common.VectorOperations.Direction.Roof) Then
                Return Me.Roof * glazingRatio_(Common.VectorOperations.Direction.Roof)
            End If
            Return 0
        End Get
    End Property

    Private _allWalls As Double = -1
    Public Property AllWalls() As Double
        Get
            If (_allWalls = -1) Then
                ' Net walls are gross walls minus facade windows minus doors, with rooflights
                ' taken back out of AllWindows. Continuing the example with a ratio of 0.2 per
                ' face and no roof ratio: 130 − 26 − 5.2 = 98.8 m².
                Return AllWallsIncludingOpenings() - (AllWindows - Windows(Direction.Roof)) - Doors
            End If
            Return _allWalls
        End Get
        Set(ByVal value As Double)
            _allWalls = value
        End Set
    End Property

    Private Function AllWallsIncludingOpenings() As Double
        Dim a As Double
        For Each d As Direction In NESW
            a += WallAreaIncludingOpenings(d)
        Next
        Return a
    End Function

    Public Function WallAreaIncludingOpenings(ByVal d As Direction) As Double
        ' With no stored area, an exposed face gives width (N, S) or length (E, W) times storey
        ' height times storeys. Unexposed faces give 0, and so do Roof and Ground, which no Case
        ' matches.
        If walls_.ContainsKey(d) AndAlso walls_(d) > 0 Then Return walls_(d)

        If exposedElements_.ContainsKey(d) AndAlso exposedElements_(d) Then
            Select Case d
                Case Common.VectorOperations.Direction.N, Common.VectorOperations.Direction.S
                    Return (dimensions_.Width * dimensions_.StoreyHeight * dimensions_.Storeys)
                Case Common.VectorOperations.Direction.E, Common.VectorOperations.Direction.W
                    Return (dimensions_.Length * dimensions_.StoreyHeight * dimensions_.Storeys)
            End Select
        End If
        Return 0
    End Function

    Public ReadOnly Property AllWindows() As Double
        Get
            Dim a As Double
            For Each d As Direction In NESW
                a += Windows(d)
            Next
            Return a + Windows(Direction.Roof)
        End Get
    End Property

    Public ReadOnly Property TotalArea() As Double
        Get
            Return Me.AllWalls + Me.AllWindows + Me.Roof + Me.Ground + Me.Doors
        End Get
    End Property

End Class
