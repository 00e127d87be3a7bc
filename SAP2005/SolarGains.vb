' Computes solar gains through windows in each direction from the areas held in exposedAreas_, a
' heating-season flux from Table6a, a column-0 value from Table6b chosen by glazing type, a fixed
' 0.9 and a frame factor from Table6c. AccessFactor and FrameType must be set before Gains is read
' for any direction with window area, or the result uses a zero factor or throws. TotalGains sums
' nine directions including Roof, while TotalWindowArea sums only the eight compass directions.
Imports Common

Public Class SolarGains

    Dim accessFactor_ As Double
    Dim frameType_ As FrameType = FrameType.None
    Dim table6a_ As New Table6a
    Dim table6b_ As New Table6b
    Dim table6c_ As New Table6c

    Private exposedAreas_ As ExposedAreas

    Public Sub New(ByRef areas As ExposedAreas)
        exposedAreas_ = areas
    End Sub

    Public ReadOnly Property ExposedAreas() As ExposedAreas
        Get
            Return exposedAreas_
        End Get
    End Property

    Public Property AccessFactor() As Double
        Get
            Return accessFactor_
        End Get
        Set(ByVal aAccessFactor As Double)
            accessFactor_ = aAccessFactor
        End Set
    End Property

    Public Property FrameType() As FrameType
        Get
            Return frameType_
        End Get
        Set(ByVal aFrameType As FrameType)
            frameType_ = aFrameType
        End Set
    End Property

    Public Property WindowArea(ByVal dir As Direction) As Double
        Get
            Return ExposedAreas.Windows(dir)
        End Get
        Set(ByVal aArea As Double)
            ' Writes go through to exposedAreas_, so the areas the caller passed in are what Gains
            ' later reads.
            ExposedAreas.setWindowArea(dir, aArea)
        End Set
    End Property

    Public ReadOnly Property UtilisationFactor(ByVal GLR As Double) As Double
        Get
            ' For example, a GLR of 18 gives 1 - e^-1, about 0.632; a larger GLR lowers the
            ' factor, and a GLR of 0 gives Exp(-Infinity) = 0 and so a factor of 1.
            Return 1 - Math.Exp(-18 / GLR)
        End Get
    End Property

    Public ReadOnly Property Gains(ByVal dir As Direction, _
      ByVal glazingType As SapGlazingType) As Double
        Get
            Dim myWindowArea = WindowArea(dir)
            ' Returning early for an empty direction means an unset glazing or frame type only
            ' throws where a window exists.
            If myWindowArea = 0 Then Return 0

            Dim FS = 0.9
            Return AccessFactor * myWindowArea * flux(dir) * _
              FS * gbar(dir, glazingType) * FF(dir)
        End Get
    End Property

    Public ReadOnly Property TotalGains(ByVal glazingType As SapGlazingType) As Double
        Get
            Return Gains(Direction.N, glazingType) + _
            Gains(Direction.NE, glazingType) + _
            Gains(Direction.E, glazingType) + _
            Gains(Direction.SE, glazingType) + _
            Gains(Direction.S, glazingType) + _
            Gains(Direction.SW, glazingType) + _
            Gains(Direction.W, glazingType) + _
            Gains(Direction.NW, glazingType) + _
            Gains(Direction.Roof, glazingType)
        End Get
    End Property

#Region "Private Members"

    Private Function flux(ByVal dir As Direction) As Double
        ' Mirror-image directions share a column, and Roof takes column 0.
        Dim col = 1
        Select Case dir
            Case Direction.N
                col = 1
            Case Direction.NE, Direction.NW
                col = 2
            Case Direction.E, Direction.W
                col = 3
            Case Direction.SE, Direction.SW
                col = 4
            Case Direction.S
                col = 5
            Case Direction.Roof
                col = 0
        End Select
        ' Only the HeatingSeason row (key 0) is read; for example S reads 72, N reads 29 and Roof
        ' reads 75.
        Return table6a_.lookup(Table6a.Names.HeatingSeason, col)
    End Function

    Private Function gbar(ByVal dir As Direction, ByVal myGlazingType As SapGlazingType) As Double
        If myGlazingType = SapGlazingType.None Then
            Throw New Exception("Glazing type not set!")
        End If
        ' The glazing enum's integer value is the table key, so it must fall within Table6b's keys
        ' 0 to 7.
        Dim row As Integer = CInt(myGlazingType)
        Return table6b_.lookup(row, 0)
    End Function

    Private Function FF(ByVal dir As Direction) As Double
        If FrameType = FrameType.None Then
            Throw New Exception("Window frame type not set!")
        End If
        ' Table6c's keys run 1 to 4, so any frame value outside them throws in lookup.
        Return table6c_.lookup(CInt(FrameType))
    End Function

#End Region

    Public ReadOnly Property TotalWindowArea() As Double
        Get
            ' Roof windows are left out, unlike in TotalGains.
            Return WindowArea(Direction.N) + _
              WindowArea(Direction.NE) + _
              WindowArea(Direction.E) + _
              WindowArea(Direction.SE) + _
              WindowArea(Direction.S) + _
              WindowArea(Direction.SW) + _
              WindowArea(Direction.W) + _
              WindowArea(Direction.NW)
        End Get
    End Property

End Class
