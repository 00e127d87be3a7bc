Imports System.Collections.ObjectModel

''' <summary>
''' Lays energy systems out on a diagram grid in which cells are two units apart, so grid row r and
''' column c sit at (2c, 2r).
''' </summary>
Public Class EnergyObjectArranger

    ' ---
    ' --- Constants
    ' ---

    Private Shared maxSystemsPerRow As Integer = 10


    ' ---
    ' --- Public functions
    ' ---

    ''' <summary>
    ''' Find a location for a new system in the list (or return the system's current location) 
    ''' </summary>
    Public Shared Sub findLocationForNewSystem(ByVal newSystem As EnergySystem, ByVal existingSystems As EnergySystemCollection)

        ' A position of -1 marks the system as unplaced, and the arrangement check skips such
        ' systems so the new one cannot make it fail.
        newSystem.xPos = -1
        ' If the current layout still matches the default, the whole set is laid out again, which
        ' places the new system only if existingSystems already holds it. Otherwise the first free
        ' slot is taken and every other system keeps its position.
        If isArranged(existingSystems) Then
            arrange(existingSystems)
        Else
            dumpSystemInFirstAvailableLocation(newSystem, existingSystems)
        End If

    End Sub

    ''' <summary>
    ''' Arrange a set of existing systems in the default manner
    ''' </summary>
    Public Shared Sub arrange(ByVal systems As EnergySystemCollection)

        ' With justCheck left False every system is moved, so the returned True carries no
        ' information and is dropped.
        arrangeOrCheckArrangement(systems)

    End Sub


    ' ---
    ' --- Private position-checking functions
    ' ---

    ''' <summary>
    ''' Puts the system in the first free slot of the 5-column grid, scanning row by row.
    ''' </summary>
    Private Shared Sub dumpSystemInFirstAvailableLocation(ByVal newSystem As EnergySystem, ByVal existingSystems As EnergySystemCollection)

        Dim row As Integer
        Dim col As Integer

        ' Scans row by row across 100 rows of 5 columns, so row 1 column 3 gives (6, 2). If all
        ' 500 slots are taken, xPos stays -1.
        For row = 1 To 100

            For col = 1 To 5

                Dim gridX As Integer = col * 2
                Dim gridY As Integer = row * 2

                If positionIsOccupied(newSystem, existingSystems, gridX, gridY) = False Then

                    newSystem.xPos = gridX
                    newSystem.yPos = gridY
                    Return

                End If

            Next
        Next

    End Sub

    ''' <summary>
    ''' Is there already an existing system at this location?
    ''' </summary>
    Private Shared Function positionIsOccupied(ByVal thisSystem As EnergySystem, _
        ByVal existingSystems As EnergySystemCollection, ByVal gridX As Integer, ByVal gridY As Integer) As Boolean

        ' The system itself is ignored, so its own old position never blocks a slot.
        For Each existingSys As EnergySystem In existingSystems
            If existingSys.xPos = gridX AndAlso _
                existingSys.yPos = gridY And _
                existingSys IsNot thisSystem Then
                Return True
            End If
        Next
        Return False

    End Function


    ' ---
    ' --- Functions to do with arranging things
    ' ---

    ''' <summary>
    ''' Have all systems been arranged (have they all got a grid location)?
    ''' </summary>
    Private Shared Function isArranged(ByVal systems As EnergySystemCollection) As Boolean
        ' An empty collection counts as arranged.
        Return arrangeOrCheckArrangement(systems, True)
    End Function

    ''' <summary>
    ''' Either arrange the systems and return True, or check whether systems are arranged and return True if so
    ''' </summary>
    Private Shared Function arrangeOrCheckArrangement(ByVal energySystems As EnergySystemCollection, _
         Optional ByVal justCheck As Boolean = False) As Boolean

        ' Create collections of building and generators (for PV/Wind/etc) and subsystems (boilers/CHP/etc)
        Dim finalBuilding As New Collection(Of EnergySystem)
        ' Groups are laid out in this order: buildings, generators, subsystems, then grid. Unknown
        ' types go with the grid.
        fill(finalBuilding, energySystems, EnergyObjectType.Building)

        Dim finalGenerators As New Collection(Of EnergySystem)
        fill(finalGenerators, energySystems, EnergyObjectType.PV)
        fill(finalGenerators, energySystems, EnergyObjectType.SHW)
        fill(finalGenerators, energySystems, EnergyObjectType.Wind)

        Dim finalSubsystems As New Collection(Of EnergySystem)
        fill(finalSubsystems, energySystems, EnergyObjectType.Boiler)
        fill(finalSubsystems, energySystems, EnergyObjectType.HeatPump)
        fill(finalSubsystems, energySystems, EnergyObjectType.CHP)

        Dim finalGrid As New Collection(Of EnergySystem)
        fill(finalGrid, energySystems, EnergyObjectType.Grid)
        fill(finalGrid, energySystems, EnergyObjectType.GridExport)
        fill(finalGrid, energySystems, EnergyObjectType.Unknown)

        ' Passed by reference: each group starts on a fresh row below the previous one, so
        ' buildings use row 1 (y = 2).
        Dim currentRow As Integer = 0

        ' Arrange systems (or test for arrangement)
        Return arrangeOrCheckArrangement(finalBuilding, currentRow, justCheck) _
            AndAlso arrangeOrCheckArrangement(finalGenerators, currentRow, justCheck) _
            AndAlso arrangeOrCheckArrangement(finalSubsystems, currentRow, justCheck) _
            AndAlso arrangeOrCheckArrangement(finalGrid, currentRow, justCheck)

    End Function

    ''' <summary>
    ''' Copy all of the systems of a certain EnergyObjectType into a Collection
    ''' </summary>
    Private Shared Sub fill(ByVal toFill As Collection(Of EnergySystem), _
        ByVal systems As EnergySystemCollection, ByVal type As EnergyObjectType)

        Dim aSystem As EnergySystem
        For Each aSystem In systems
            If aSystem.EnergyObjectType = type Then
                toFill.Add(aSystem)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Arrange a set of systems in a grid or test for whether the systems are arranged in a grid
    ''' </summary>
    Private Shared Function arrangeOrCheckArrangement(ByVal systems As Collection(Of EnergySystem), _
            ByRef currentRow As Integer, _
            Optional ByVal justCheckPosition As Boolean = False) As Boolean

        ' Update the current row
        currentRow += 1

        ' Loop through each system
        Dim currentColumn As Integer = 1
        ' The order of the collection decides the column each system gets.
        For Each system As EnergySystem In systems

            ' Skip systems with an uninitialized position
            If system.xPos < 0 And justCheckPosition Then
                ' Skipping here also skips the column increment, so an unplaced system does not
                ' take a column when checking.
                Continue For
            End If

            ' Are we currently just checking the existing positions?
            If justCheckPosition Then

                ' System not in desired location? Return False
                If isInGridLocation(system, currentRow, currentColumn) = False Then
                    ' Stops at the first system that is out of place.
                    Return False
                End If

            Else

                ' Arrange the system into the next grid location
                moveToGridLocation(system, currentRow, currentColumn)

            End If

            ' Update the current column
            currentColumn += 1

            ' If we've gone past the max num systems per row, then update row and column positions
            If currentColumn > maxSystemsPerRow Then
                ' Check and arrange share this wrap rule, so a freshly arranged layout passes the
                ' check.
                currentColumn = 1
                currentRow += 1
            End If

        Next

        Return True

    End Function

    ''' <summary>
    ''' Move a system to a location in the grid
    ''' </summary>
    Private Shared Sub moveToGridLocation(ByVal theSystem As EnergySystem, ByVal row As Integer, ByVal col As Integer)

        ' Example: row 2, column 3 gives xPos 6 and yPos 4.
        theSystem.xPos = col * 2
        theSystem.yPos = row * 2

    End Sub

    ''' <summary>
    ''' Check whether a system is in a location in the grid
    ''' </summary>
    Private Shared Function isInGridLocation(ByVal theSystem As EnergySystem, ByVal row As Integer, ByVal col As Integer) As Boolean

        ' Both coordinates must match exactly.
        If theSystem.xPos <> col * 2 OrElse theSystem.yPos <> row * 2 Then
            Return False
        End If
        Return True

    End Function

End Class
