Imports Common.VectorOperations

Public Class HeatLosses

    ''' <summary>
    ''' Every U-value starts at 0, so an element whose value is never set adds no heat loss.
    ''' </summary>
    Private uValues_ As New BuildingElements(Of Double)(0)
    Private exposedAreas_ As ExposedAreas
    ''' <summary>
    ''' Starts True, so ThermalBridges uses the 0.08 factor until PartLCompiant is set to False.
    ''' </summary>
    Private isPartLCompliant_ As Boolean = True

    Private NESW As Direction() = New Direction() _
    {Direction.N, _
     Direction.E, _
     Direction.S, _
     Direction.W}

    ''' <summary>
    ''' The areas given here are the only source for TotalExposedArea and every Through property, so
    ''' reading any of them before areas are supplied fails on Nothing.
    ''' </summary>
    Sub New(ByRef areas As ExposedAreas)
        exposedAreas_ = areas
    End Sub

    ''' <summary>
    ''' Thermal bridging is the total exposed area times 0.08 when compliant, or 0.15 otherwise.
    ''' 200 m² gives 16 or 30.
    ''' </summary>
    Public ReadOnly Property ThermalBridges() As Double
        Get
            If isPartLCompliant_ Then
                Return Me.TotalExposedArea * 0.08
            Else
                Return Me.TotalExposedArea * 0.15
            End If
        End Get
    End Property

    Public ReadOnly Property UValues() As BuildingElements(Of Double)
        Get
            Return uValues_
        End Get
    End Property

    Public ReadOnly Property ExposedAreas() As ExposedAreas
        Get
            Return exposedAreas_
        End Get
    End Property

    Public ReadOnly Property TotalExposedArea() As Double
        Get
            ' ThermalBridges multiplies this total by its factor.
            Return Me.ExposedAreas().TotalArea()
        End Get
    End Property

    ''' <summary>
    ''' Changing this flag affects only the factor in ThermalBridges, not FabricHeatLoss.
    ''' </summary>
    Public Property PartLCompiant() As Boolean
        Get
            Return isPartLCompliant_
        End Get
        Set(ByVal value As Boolean)
            isPartLCompliant_ = value
        End Set
    End Property

    '///////////////////////////////////////////////
    '////////// Heat loss through openings /////////
    '///////////////////////////////////////////////
    Public ReadOnly Property ThroughDoors() As Double
        Get
            ' Door area times its U-value; with the U-value left at 0 the result is 0.
            Return exposedAreas_.Doors * Me.UValues.Doors
        End Get
    End Property

    Public ReadOnly Property ThroughWindows1() As Double
        Get
            ' Adds 0.04 to the window's thermal resistance before inverting. U = 2.0 becomes 1
            ' / (0.5 + 0.04) ≈ 1.85.
            Dim u As Double = 1 / ((1 / Me.UValues.Windows1) + 0.04)
            ' Roof lights are removed from the window area because ThroughRoofLights counts them.
            ' With 20 m² of windows, 2 m² of roof lights and U = 2.0, this gives 18 × 1.85 ≈ 33.3.
            ' With an unset U-value of 0, 1 / 0 is Infinity in Double division, so u becomes 0 and
            ' no loss is added.
            Return (exposedAreas_.AllWindows - exposedAreas_.RoofLights) * u
        End Get
    End Property

    Public ReadOnly Property ThroughRoofLights() As Double
        Get
            ' The same adjustment as for the windows, but the result is stored as a Single before
            ' it is multiplied by the roof-light area.
            Dim u As Single = 1 / ((1 / Me.UValues.Rooflights) + 0.04)
            Return exposedAreas_.RoofLights * u
        End Get
    End Property

    Public ReadOnly Property ThroughGroundFloor() As Double
        Get
            Return exposedAreas_.Ground * Me.UValues.GroundFloor
        End Get
    End Property

    Public ReadOnly Property ThroughWalls1() As Double
        Get
            Return exposedAreas_.AllWalls * Me.UValues.Walls1
        End Get
    End Property

    Public ReadOnly Property ThroughRoof1() As Double
        Get
            Return exposedAreas_.Roof * Me.UValues.Roof1
        End Get
    End Property

    ''' <summary>
    ''' ThermalBridges is not part of this sum.
    ''' </summary>
    Public ReadOnly Property FabricHeatLoss() As Double
        Get
            ' Each term is an area times a U-value, so any element whose U-value is left at 0 adds
            ' nothing to this total.
            Return ThroughDoors + ThroughWindows1 + ThroughRoofLights + ThroughGroundFloor + ThroughWalls1 + ThroughRoof1
        End Get
    End Property

End Class
