''' <summary>
''' Compass directions shared by the SAP 2005 calculation and the buildings that feed it.
''' </summary>
Public Module VectorOperations
    ''' <summary>
    ''' Values are compass bearings in degrees. Roof and Ground are negative so they cannot collide with
    ''' a bearing.
    ''' </summary>
    Public Enum Direction
        N = 0
        NE = 45
        E = 90
        SE = 135
        S = 180
        SW = 225
        W = 270
        NW = 315
        Roof = -1 'Not a compass point, but easier to not have another variable
        Ground = -2 'Ditto
        North = N
        East = E
        South = S
        West = W
        Floor = Ground
        NorthEtc = N
        EastEtc = E
        SouthEtc = S
        WestEtc = W
        GroundFloor = Ground
    End Enum
End Module
