' Keeps a recently used file list, oldest first, persisted as XML through MySerializer to the path
' given by SetFileName.
Imports System.Collections.ObjectModel

Public Class FileHistory
	Private xmlFilename As String
	Public FileNames As New Collection(Of String)

	''' <summary>
	''' A missing file leaves the list empty rather than unchanged.
	''' </summary>
	Public Sub Load()
		Dim loaded As New FileHistory()
		If System.IO.File.Exists(xmlFilename) Then
			MySerializer.deserializeFile(loaded, xmlFilename)
		End If
		Me.FileNames = loaded.FileNames
	End Sub

	Public Sub SetFileName(ByVal fn As String)
		xmlFilename = fn
	End Sub

	Public Sub Save()
		If Not xmlFilename.Equals(String.Empty) Then
			MySerializer.serialize(Me, xmlFilename)
		End If
	End Sub

	Public Function MostRecent() As String
		If FileNames.Count > 0 Then
			Return FileNames(FileNames.Count - 1)
		End If
		Return String.Empty
	End Function

	''' <summary>
	''' Removing the name first moves an existing entry to the end, so it becomes MostRecent without
	''' creating a duplicate.
	''' </summary>
	Public Sub Add(ByVal filename As String)
		Me.Remove(filename)
		FileNames.Add(filename)
	End Sub

	Public Sub Remove(ByVal filename As String)
		If FileNames.Contains(filename) Then
			FileNames.Remove(filename)
		End If
	End Sub

	Public Function Count() As Integer
		Return FileNames.Count
	End Function
End Class
