' Classifies how two files differ: IDENTICAL when their text hashes match, otherwise by loading
' both as XML DataSets and comparing tables, rows and fields in order. Results rank from IDENTICAL
' through ROUNDING_DIFFERENCES to XMLSTRUCTURE or DISCREPANCIES. The scan stops at the first of
' the last two, while rounding only downgrades the result. The shared methods also work on
' DataSets and rows directly.
Imports System.Security.Cryptography
Imports System.IO
Imports System.Text

Public Class FileComparer
	Public Function filesAreIdentical(ByVal FileFullPath1 As String, _
	  ByVal FileFullPath2 As String) As Boolean

		If Not System.IO.File.Exists(FileFullPath1) Then
			Throw (New Exception(FileFullPath1 & " doesn't exist"))
		End If
		If Not System.IO.File.Exists(FileFullPath2) Then
			Throw (New Exception(FileFullPath2 & " doesn't exist"))
		End If

		Return (computeHash(FileFullPath1) = computeHash(FileFullPath2))

	End Function

	''' <summary>
	''' The file is decoded as text and re-encoded as UTF-8 before hashing, so the hash reflects the
	''' decoded characters rather than the raw bytes. FileShare.ReadWrite lets a file still open
	''' elsewhere be read.
	''' </summary>
	Private Function computeHash(ByVal FileFullPath1 As String) As String
		Dim MD5 As New MD5CryptoServiceProvider
		Dim enc As New UTF8Encoding
		Dim reader As StreamReader
		Dim fsFileStream As FileStream
		Dim MD5Hash As String
		Dim bytBuffer() As Byte

		Try
			fsFileStream = New FileStream(FileFullPath1, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
			reader = New StreamReader(fsFileStream)

			bytBuffer = enc.GetBytes(reader.ReadToEnd)

			MD5Hash = Convert.ToBase64String(MD5.ComputeHash(bytBuffer))

			reader.Close()
			fsFileStream.Close()

			reader.Close()
			fsFileStream.Close()

			bytBuffer = Nothing

			Return (MD5Hash)
		Catch exError As Exception
			Throw exError
		End Try
	End Function

	Public Function filesAreIdenticalApartFromRounding(ByVal f1 As String, ByVal f2 As String) As Boolean
		Dim fc As FileComparison = compareFiles(f1, f2)
		Return ((fc = FileComparison.IDENTICAL) Or (fc = FileComparison.ROUNDING_DIFFERENCES))
	End Function

	Public Function compareFiles(ByVal f1 As String, ByVal f2 As String) As FileComparison
		If filesAreIdentical(f1, f2) Then
			Return (FileComparison.IDENTICAL)
		Else
			Dim d1 As New DataSet(), d2 As New DataSet()
			d1.ReadXml(f1)
			d2.ReadXml(f2)
			Return (compareDatasets(d1, d2))
		End If
	End Function

	Public Shared Function compareDatasets(ByVal d1 As DataSet, ByVal d2 As DataSet) As FileComparison
		' A different table count counts as a data discrepancy, while a table missing by name
		' counts as structural.
		If d1.Tables.Count <> d2.Tables.Count Then
			Return (FileComparison.DISCREPANCIES)
		End If
		Dim comp As FileComparison = FileComparison.IDENTICAL

		For Each t1 As DataTable In d1.Tables
			Dim t2 As DataTable = d2.Tables(t1.TableName)
			If t2 Is Nothing Then
				Return (FileComparison.XMLSTRUCTURE)
			End If
			Dim c As FileComparison = compareTables(t1, t2)
			Select Case c
				Case FileComparison.XMLSTRUCTURE, FileComparison.DISCREPANCIES
					Return (c)
				Case FileComparison.ROUNDING_DIFFERENCES
					comp = FileComparison.ROUNDING_DIFFERENCES
			End Select
		Next

		Return comp
	End Function

	Public Shared Function compareTables(ByVal t1 As DataTable, _
	  ByVal t2 As DataTable) As FileComparison

		' Row count is checked before columns, so a table that differs in both reports
		' DISCREPANCIES.
		If t1.Rows.Count <> t2.Rows.Count Then
			Return (FileComparison.DISCREPANCIES)
		End If

		If t1.Columns.Count <> t2.Columns.Count Then
			Return (FileComparison.XMLSTRUCTURE)
		End If

		' Columns must match by name in the same position; rows are then paired by index, not by
		' key.
		For c As Integer = 0 To t1.Columns.Count - 1
			If Not t1.Columns(c).ColumnName.Equals(t2.Columns(c).ColumnName) Then
				Return (FileComparison.XMLSTRUCTURE)
			End If
		Next

		Dim comp As FileComparison = FileComparison.IDENTICAL

		For a As Integer = 0 To t1.Rows.Count - 1
			Dim r1 As DataRow = t1.Rows(a)
			Dim r2 As DataRow = t2.Rows(a)

			Select Case compareRows(r1, r2)
				Case FileComparison.DISCREPANCIES
					Return (FileComparison.DISCREPANCIES)

				Case FileComparison.ROUNDING_DIFFERENCES
					comp = FileComparison.ROUNDING_DIFFERENCES
			End Select
		Next

		Return (comp)
	End Function

	Public Shared Function findRow(ByVal table As DataTable, ByVal pkName As String, ByVal pkValue As Object) As DataRow
		' Builds a DataTable.Select filter. Strings are quoted with embedded quotes doubled, so
		' O'Neil gives pk='O''Neil'. Only the first match is returned.
		Dim x As String = "" & pkValue.ToString()
		If TypeOf (pkValue) Is String Then
			x = "'" & x.Replace("'", "''") & "'"
		End If

		Dim whereClause As String = pkName & "=" & x
		Dim r() As DataRow = table.Select(whereClause)
		If r.Length = 0 Then
			Return Nothing
		Else
			Return (r(0))
		End If
	End Function

	Public Shared Function compareRows(ByVal table1 As DataTable, _
		ByVal table2 As DataTable, _
		ByVal pkFieldName As String, ByVal pkValue As Object) As FileComparison

		Dim r1 As DataRow, r2 As DataRow

		r1 = findRow(table1, pkFieldName, pkValue)
		r2 = findRow(table2, pkFieldName, pkValue)

		Return compareRows(r1, r2)
	End Function

	Public Shared Function compareRows(ByVal r1 As DataRow, ByVal r2 As DataRow) As FileComparison
		Dim c As FileComparison = FileComparison.IDENTICAL

		' Two missing rows count as identical; one missing row is a discrepancy.
		If r1 Is Nothing And Not r2 Is Nothing Then
			Return (FileComparison.DISCREPANCIES)
		End If
		If r2 Is Nothing And Not r1 Is Nothing Then
			Return (FileComparison.DISCREPANCIES)
		End If
		If r1 Is Nothing And r2 Is Nothing Then
			Return (FileComparison.IDENTICAL)
		End If

		For fieldIndex As Integer = 0 To r1.Table.Columns.Count - 1
			Dim v1 As Object = r1.Item(fieldIndex)
			Dim v2 As Object = r2.Item(fieldIndex)

			If v1.Equals(v2) Then
				Continue For
			End If

			' Unequal values get a second chance as numbers: "1.0001" and "1.0002" pass if
			' Utils.equalsApproximately accepts them with tolerance 0.001. Text that CDbl cannot
			' convert falls through to DISCREPANCIES.
			Try
				Dim d1 As Double = CDbl(v1)
				Dim d2 As Double = CDbl(v2)

				If Utils.equalsApproximately(d1, d2, 0.001) Then
					c = FileComparison.ROUNDING_DIFFERENCES
					Continue For
				End If
			Catch ex As Exception
			End Try

			Return (FileComparison.DISCREPANCIES)
		Next

		Return (c)
	End Function
End Class
