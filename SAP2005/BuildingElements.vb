''' <summary>
''' Stores one value of any type for each of nine fixed building elements, such as doors, windows,
''' floor, walls and roof. Each property reads or writes its own string key through getValue and
''' setValue. All keys are created in the constructor with the same starting value.
''' </summary>
Public Class BuildingElements(Of T)

    Private values As Dictionary(Of String, T)

    ''' <summary>
    ''' For a reference type T, all nine keys start out pointing at the same object, so changing
    ''' that object through one property shows through all the others until a property is
    ''' reassigned.
    ''' </summary>
    Public Sub New(ByVal initialValue As T)
        values = New Dictionary(Of String, T)
        values.Add("doors", initialValue)
        values.Add("windows1", initialValue)
        values.Add("windows2", initialValue)
        values.Add("rooflights", initialValue)
        values.Add("groundfloor", initialValue)
        values.Add("walls1", initialValue)
        values.Add("walls2", initialValue)
        values.Add("roof1", initialValue)
        values.Add("roof2", initialValue)
    End Sub

    ''' <summary>
    ''' The key must match a string added in the constructor exactly, or the dictionary throws
    ''' KeyNotFoundException.
    ''' </summary>
    Private Function getValue(ByVal k As String) As T
        Return Me.values(k)
    End Function

    Private Sub setValue(ByVal k As String, ByVal v As T)
        ' Each property passes a key that already exists, so this overwrites a value and the
        ' dictionary keeps its nine entries.
        Me.values(k) = v
    End Sub

    Public Property Doors() As T
        Get
            Return getValue("doors")
        End Get
        Set(ByVal value As T)
            setValue("doors", value)
        End Set
    End Property

    Public Property Windows1() As T
        Get
            Return getValue("windows1")
        End Get
        Set(ByVal value As T)
            setValue("windows1", value)
        End Set
    End Property

    Public Property Windows2() As T
        Get
            Return getValue("windows2")
        End Get
        Set(ByVal value As T)
            setValue("windows2", value)
        End Set
    End Property

    Public Property Rooflights() As T
        Get
            Return getValue("rooflights")
        End Get
        Set(ByVal value As T)
            setValue("rooflights", value)
        End Set
    End Property

    Public Property GroundFloor() As T
        Get
            Return getValue("groundfloor")
        End Get
        Set(ByVal value As T)
            setValue("groundfloor", value)
        End Set
    End Property

    Public Property Walls1() As T
        Get
            Return getValue("walls1")
        End Get
        Set(ByVal value As T)
            setValue("walls1", value)
        End Set
    End Property

    Public Property Walls2() As T
        Get
            Return getValue("walls2")
        End Get
        Set(ByVal value As T)
            setValue("walls2", value)
        End Set
    End Property

    Public Property Roof1() As T
        Get
            Return getValue("roof1")
        End Get
        Set(ByVal value As T)
            setValue("roof1", value)
        End Set
    End Property

    Public Property Roof2() As T
        Get
            Return getValue("roof2")
        End Get
        Set(ByVal value As T)
            setValue("roof2", value)
        End Set
    End Property

End Class
