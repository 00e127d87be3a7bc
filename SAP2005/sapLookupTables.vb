''' <summary>
''' Table 10: Degree Days (days). Base temperature 15.5 degC
''' </summary>
Public Class Table10
    Inherits SAPLookupTable
    ''' <summary>
    ''' Forty rows keyed in half steps from 1 to 20.5, each holding one value rising from 0 to 3330.
    ''' A key between steps has no row of its own here.
    ''' </summary>
    Public Sub New()
        data_.Add(1, {0})
        data_.Add(1.5, {30})
        data_.Add(2, {60})
        data_.Add(2.5, {95})
        data_.Add(3, {125})
        data_.Add(3.5, {150})
        data_.Add(4, {185})
        data_.Add(4.5, {220})
        data_.Add(5, {265})
        data_.Add(5.5, {310})
        data_.Add(6, {360})
        data_.Add(6.5, {420})
        data_.Add(7, {480})
        data_.Add(7.5, {550})
        data_.Add(8, {620})
        data_.Add(8.5, {695})
        data_.Add(9, {775})
        data_.Add(9.5, {860})
        data_.Add(10, {950})
        data_.Add(10.5, {1045})
        data_.Add(11, {1140})
        data_.Add(11.5, {1240})
        data_.Add(12, {1345})
        data_.Add(12.5, {1450})
        data_.Add(13, {1560})
        data_.Add(13.5, {1670})
        data_.Add(14, {1780})
        data_.Add(14.5, {1900})
        data_.Add(15, {2015})
        data_.Add(15.5, {2130})
        data_.Add(16, {2250})
        data_.Add(16.5, {2370})
        data_.Add(17, {2490})
        data_.Add(17.5, {2610})
        data_.Add(18, {2730})
        data_.Add(18.5, {2850})
        data_.Add(19, {2970})
        data_.Add(19.5, {3090})
        data_.Add(20, {3210})
        data_.Add(20.5, {3330})
    End Sub
End Class

''' <summary>
''' Table 12a/b: Smoothing Factors
''' </summary>
Public Class Table12
    Inherits SAPLookupTable
    ''' <summary>
    ''' Seven rows keyed 0 to 6, each holding a pair of values. Rows 3 to 5 share the first value
    ''' 0.025, while the second value peaks at 30 on row 6.
    ''' </summary>
    Public Sub New()
        data_.Add(0, {0.194, 1.0})
        data_.Add(1, {0.265, 4.0})
        data_.Add(2, {0.291, 11.0})
        data_.Add(3, {0.025, 20.0})
        data_.Add(4, {0.025, 23.0})
        data_.Add(5, {0.025, 21.0})
        data_.Add(6, {0.422, 30.0})
    End Sub
End Class

''' <summary>
''' U-values per glazing type, one row for each of the nine SapGlazingType members. Hard and soft
''' low-E coatings share a value, all triple-glazed types share 1.3, and None maps to the
''' single-glazed 5.9.
''' </summary>
Public Class WindowsUValuesTable
    Inherits SAPLookupTable
    Public Sub New()
        data_.Add(SapGlazingType.SingleGlazed, {5.9})
        data_.Add(SapGlazingType.DoubleGlazedAirOrArgonFilled, {2.0})
        data_.Add(SapGlazingType.DoubleGlazedLowEHardCoat, {1.8})
        data_.Add(SapGlazingType.DoubleGlazedLowESoftCoat, {1.8})
        data_.Add(SapGlazingType.WindowWithSecondaryGlazing, {4.0})
        data_.Add(SapGlazingType.TripleGlazedAirOrArgonFilled, {1.3})
        data_.Add(SapGlazingType.TripleGlazedLowEHardCoat, {1.3})
        data_.Add(SapGlazingType.TripleGlazedLowESoftCoat, {1.3})
        data_.Add(SapGlazingType.None, {5.9})
    End Sub
End Class

''' <summary>
''' Table 13: Degree Days (days). Base temperature 15.5 degC, and winter months October to March
''' </summary>
Class DegreeDaysTable
    Inherits SAPLookupTable
End Class
