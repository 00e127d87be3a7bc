' Base for enum-like classes that pair an integer Value with a display LongName; subclasses keep
' their instances in a list and look them up by value.
Imports System.Collections

Public MustInherit Class ExtendedEnum
	Public ReadOnly LongName As String
	Public ReadOnly Value As Integer

	Protected Sub New(ByVal myValue As Integer, ByVal myName As String)
		Value = myValue
		LongName = myName
	End Sub

	''' <summary>
	''' Linear search that returns the first entry with that value; if none matches, it throws
	''' ArgumentOutOfRangeException.
	''' </summary>
	Protected Shared Function findValueInList(ByVal val As Integer, ByRef list As ArrayList) As ExtendedEnum
		Dim o As Object, i As ExtendedEnum

		For Each o In list
			i = CType(o, ExtendedEnum)
			If i.Value = val Then
				Return (i)
			End If
		Next

		Throw New ArgumentOutOfRangeException(CStr(val) & " is out of range for this ExtendedEnum")
	End Function

	Public Overrides Function ToString() As String
		Return (Me.LongName)
	End Function

	Public ReadOnly Property toInt As Integer
		Get
			Return Value
		End Get
	End Property

	''' <summary>
	''' Equality looks only at Value, so instances with different LongNames but equal values compare
	''' equal.
	''' </summary>
	Public Overloads Shared Operator =(ByVal a As ExtendedEnum, ByVal b As ExtendedEnum) As Boolean
		Return (a.Value = b.Value)
	End Operator

	Public Overloads Shared Operator <>(ByVal a As ExtendedEnum, ByVal b As ExtendedEnum) As Boolean
		Return (a.Value <> b.Value)
	End Operator
End Class
