''' <summary>
''' Works out annual lighting energy and the change in internal heat gains for a dwelling, using its
''' floor area, its share of low-energy bulbs, its glazing type and its window area. EL multiplies a
''' fixed base rate of 9.3 per unit of floor area by a bulb factor C1 and a daylight factor C2.
''' deltaEL uses 1 − C1 in place of C1 to give the energy saved by low-energy bulbs, and deltaGains
''' reports 15% of that saving. The constructor builds the table6b and table6d lookups once, and
''' every property after that only reads them.
''' </summary>
Public Class AppendixL

    Private table6b As Table6b
    Private table6d As Table6d

    Public Sub New()
        table6b = New Table6b
        table6d = New Table6d
    End Sub

    Private ReadOnly Property EB() As Double
        Get
            Return 9.3
        End Get
    End Property

    Private ReadOnly Property _gL(ByVal glazingType As SapGlazingType) As Double
        Get
            ' An unset glazing type throws here, so EL and deltaGains both fail until a real
            ' glazing type is supplied.
            If glazingType = SapGlazingType.None Then
                Throw New System.Exception("Glazing type not set!")
            End If
            Dim table6bRowIndex As Integer
            ' The enum's integer value is used directly as the table6b row, so reordering
            ' SapGlazingType would read the wrong rows.
            table6bRowIndex = glazingType
            Return table6b.lookup(table6bRowIndex, 0)
        End Get
    End Property

    Private ReadOnly Property GL(ByVal glazingType As SapGlazingType, ByVal TFA As Double, ByVal Aw As Double) As Double
        Get
            Dim fullGl As Double
            fullGl = _gL(glazingType)
            Dim m As Double
            'from table 6d...
            m = table6d.lookup(2.0, 0)
            ' Example with made-up inputs: Aw = 20, TFA = 100, g = 0.7, FF = 0.7 and m = 0.8 give
            ' 0.9 × 20 × 0.7 × 0.7 × 0.8 / 100 = 0.07056.
            Return 0.9 * Aw * fullGl * FF * m / TFA
        End Get
    End Property

    'light access
    Private ReadOnly Property FF() As Double
        Get
            Return 0.7
        End Get
    End Property

    Private ReadOnly Property C2(ByVal glazingType As SapGlazingType, ByVal TFA As Double, ByVal Aw As Double) As Double
        Get
            Dim glDash As Double
            glDash = GL(glazingType, TFA, Aw)
            ' The two branches almost meet: at 0.095 the quadratic gives 0.4711 − 0.9443 + 1.433 ≈
            ' 0.9598. At 0.07 it gives about 0.993, so a smaller daylight factor means more
            ' lighting energy.
            If glDash > 0.095 Then
                'full access to windows
                Return 0.96
            Else
                Return 52.2 * glDash ^ 2 - 9.94 * glDash + 1.433
            End If
        End Get
    End Property

    Private ReadOnly Property C1(ByVal percentageLowEnergyBulbs As Double) As Double
        Get
            ' The result runs from 1.0 at 0% low-energy bulbs down to 0.5 at 100%, and 30% gives
            ' 0.85.
            Return 1.0 - 0.5 * (percentageLowEnergyBulbs / 100.0)
        End Get
    End Property

    Private ReadOnly Property deltaEL(ByVal TFA As Double, ByVal percentageLowEnergyBulbs As Double, ByVal glazingType As SapGlazingType, ByVal Aw As Double) As Double
        Get
            ' Because this uses 1 − C1 and EL uses C1, deltaEL + EL always equals EB × TFA × C2.
            Return EB * TFA * (1 - C1(percentageLowEnergyBulbs)) * C2(glazingType, TFA, Aw)
        End Get
    End Property

    Public ReadOnly Property deltaGains(ByVal TFA As Double, ByVal percentageLowEnergyBulbs As Double, ByVal glazingType As SapGlazingType, ByVal Aw As Double) As Double
        Get
            Return 0.15 * deltaEL(TFA, percentageLowEnergyBulbs, glazingType, Aw)
        End Get
    End Property

    Public ReadOnly Property EL(ByVal TFA As Double, ByVal percentageLowEnergyBulbs As Double, ByVal glazingType As SapGlazingType, ByVal Aw As Double) As Double
        Get
            Return EB * TFA * C1(percentageLowEnergyBulbs) * C2(glazingType, TFA, Aw)
        End Get
    End Property

End Class
