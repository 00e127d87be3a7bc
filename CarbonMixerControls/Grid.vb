' Converts between pixel positions and cells of gridSize pixels, rounding to the nearest cell, so
' icons can be snapped and kept to one icon per cell. arrange moves each icon in turn to the first
' free cell. It scans rows 1 to 100, five columns each, and a cell counts as free when no other
' icon currently rounds to it.
Imports System.Windows.Forms
Imports System.Drawing
Public Class Grid
    Private _gridSize As Integer
    Private halfGrid As Double
    Sub New(ByVal gridSize As Integer)
        setGridSize(gridSize)
    End Sub

    Sub setGridSize(ByVal gridSize As Integer)
        Me._gridSize = gridSize
        ' halfGrid is a Double so odd sizes compare correctly: a size of 15 gives 7.5, so a
        ' remainder of 8 rounds up and 7 does not.
        halfGrid = gridSize / 2
    End Sub

    Function canDrop(ByVal icon As DesktopIcon, ByVal icons As Collections.ObjectModel.Collection(Of DesktopIcon)) As Boolean
        Return canDropControlTo(icon, icon.Location, icons)
    End Function

    Function canDropControlTo(ByVal icon As DesktopIcon, ByVal pixelLocation As Point, ByVal icons As Collections.ObjectModel.Collection(Of DesktopIcon)) As Boolean
        Dim newLoc As Point = toGridLocation(pixelLocation)
        For Each c As Control In icons
            ' The icon being placed never blocks its own cell.
            If c Is icon Then
                Continue For
            End If
            Dim loc As Point = toGridLocation(c.Location)
            If loc.Equals(newLoc) Then
                Return False
            End If
        Next
        Return True
    End Function

    Sub snapToGrid(ByRef control As Control)
        control.Location = snapToGrid(control.Location)
    End Sub

    Sub arrange(ByVal icons As Collections.ObjectModel.Collection(Of DesktopIcon))
        For Each icon As DesktopIcon In icons
            Dim gridLoc As Point = findFreeGridLocationFor(icon, icons)
            Dim pixelLoc As Point = toPixelLocation(gridLoc)
            icon.Location = pixelLoc
        Next
    End Sub

    Function findFreeGridLocationFor(ByVal icon As DesktopIcon, ByVal icons As Collections.ObjectModel.Collection(Of DesktopIcon)) As Point
        For y As Integer = 1 To 100
            For x As Integer = 1 To 5
                Dim gridLoc As New Point(x, y)
                Dim pixelLoc As Point = toPixelLocation(gridLoc)
                If canDropControlTo(icon, pixelLoc, icons) Then
                    Return gridLoc
                End If
            Next
        Next
        ' (0,0) is returned when all 500 cells are taken, so several icons can end up there.
        Return New Point(0, 0)
    End Function
    Function snapToGrid(ByVal pixelLocation As Point) As Point
        Dim gridLoc As Point = toGridLocation(pixelLocation)
        Return toPixelLocation(gridLoc)
    End Function
    Function toPixelLocation(ByVal gridLocation As Point) As Point
        Dim snapped As New Point(gridLocation.X * Me._gridSize, gridLocation.Y * Me._gridSize)
        Return snapped
    End Function

    Function toGridLocation(ByVal pixelLocation As Point) As Point
        Dim p As New Point(toGridCoordinate(pixelLocation.X), toGridCoordinate(pixelLocation.Y))
        Return p
    End Function

    Function toGridCoordinate(ByVal pixelCoordinate As Integer) As Integer
        ' With gridSize 20, pixel 31 gives 1 with remainder 11, which is above 10, so it lands in
        ' cell 2. Pixel 30 has remainder 10 and stays in cell 1, so exact halves round down. A
        ' gridSize of 0 makes this division throw.
        Dim result As Integer = pixelCoordinate \ Me._gridSize
        Dim remainder As Integer = pixelCoordinate Mod Me._gridSize
        If remainder > halfGrid Then
            result += 1
        End If
        Return result
    End Function
End Class
