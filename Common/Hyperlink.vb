''' <summary>
''' Holds the display text and target of a link and records whether it has been opened; ToString
''' gives the text, which defaults to the URI host when empty.
''' </summary>
Public Class Hyperlink
	Private _text As String
	Private _link As String
	Private _visited As Boolean

	Public Sub New(ByVal text As String, ByVal link As String)
		Me._text = text
		Me._link = link
		Me._visited = False

		If _text.Equals("") Then
			_text = New Uri(_link).Host
		End If
	End Sub

	Public Sub New(ByVal link As String)
		Dim u As New Uri(link)

		Me._text = u.Host
		Me._link = link
		Me._visited = False
	End Sub

	Public ReadOnly Property Visited() As Boolean
		Get
			Return _visited
		End Get
	End Property

	''' <summary>
	''' The link is marked visited before the process starts, so it stays marked even if the start
	''' fails.
	''' </summary>
	Public Function Activate() As System.Diagnostics.Process
		_visited = True
		Return System.Diagnostics.Process.Start(_link)
	End Function

	Public Overrides Function ToString() As String
		Return _text
	End Function
End Class
