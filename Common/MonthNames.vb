''' <summary>
''' Gives the MonthNamesShort enum as its first twelve names or as its full value array.
''' </summary>
Public Module MonthNames
	Public Function getShortNames() As String()
		Dim s(11) As String
		For n As Integer = 0 To 11
			s(n) = [Enum].GetNames(GetType(MonthNamesShort))(n)
		Next
		Return s
	End Function
	Public Function getMonths() As Array
		Return ([Enum].GetValues(GetType(MonthNamesShort)))
	End Function
End Module
