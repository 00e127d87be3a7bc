''' <summary>
''' Checks that a result DataSet matches a pristine one and throws an Exception describing the first
''' difference it finds; it returns normally only when every check passes. The public entry reads
''' both XML files and passes the DataSets to the private overload, which checks each
''' prefix-matching pristine table and then rejects non-empty result tables that the pristine set
''' lacks. Rows are compared by position first and searched for in the whole result table only on a
''' miss.
''' </summary>
Public Class DataSetComparer

    Public Shared Sub checkDataSetsMatch(pristineDataFile As String, resultDataFile As String, Optional tableNamePrefix As String = "")
        Dim pristineDataSet = New DataSet, resultDataSet = New DataSet
        pristineDataSet.ReadXml(pristineDataFile)
        resultDataSet.ReadXml(resultDataFile)

        checkDataSetsMatch(pristineDataSet, resultDataSet, tableNamePrefix)
    End Sub

    Private Shared Sub checkDataSetsMatch(pristineDataSet As DataSet, resultDataSet As DataSet, Optional tableNamePrefix As String = "")
        For Each pristineTable As DataTable In pristineDataSet.Tables
            Dim tableName As String = pristineTable.TableName
            ' StartsWith with the default empty prefix is True, so every table is checked.
            If Not tableName.StartsWith(tableNamePrefix) Then
                Continue For
            End If
            ' Tables(name) returns Nothing for a missing table, and checkTablesMatch reports it.
            Dim resultTable As DataTable = resultDataSet.Tables(tableName)
            checkTablesMatch(pristineTable, resultTable)
        Next
        For Each resultTable As DataTable In resultDataSet.Tables
            Dim tableName As String = resultTable.TableName
            If Not tableName.StartsWith(tableNamePrefix) Then
                Continue For
            End If
            If resultTable.Rows.Count = 0 Then
                Continue For
            End If
            Dim pristineTable As DataTable = pristineDataSet.Tables(tableName)
            If pristineTable Is Nothing Then
                Throw New Exception("Could not find table " & tableName & " in pristine dataset")
            End If
        Next
    End Sub

    Private Shared Sub checkTablesMatch(pristineTable As DataTable, resultTable As DataTable)
        Dim tableName = pristineTable.TableName
        If resultTable Is Nothing Then
            Throw New Exception("Could not find table named " & tableName & " in result dataset")
        End If
        ' Row counts must agree, so the search below allows reordered rows but not a different
        ' number of rows.
        If pristineTable.Rows.Count <> resultTable.Rows.Count Then
            Throw New Exception(String.Format("Pristine table {0} has {1} rows but result table has {2}", tableName, pristineTable.Rows.Count, resultTable.Rows.Count))
        End If
        For iRow As Integer = 0 To pristineTable.Rows.Count - 1
            Dim pristineRow As DataRow = pristineTable.Rows(iRow)
            Dim resultRow As DataRow = resultTable.Rows(iRow)
            If Not rowsMatch(pristineRow, resultRow) Then
                ' A moved row is accepted if any result row matches it; one result row can satisfy
                ' several pristine rows.
                If matchingRowExists(pristineRow, resultTable) Then
                    Continue For
                End If
                Throw New Exception("Could not find matching row in result table " & tableName & " for row " & RowToString(pristineRow))
            End If
        Next
    End Sub

    Private Shared Function matchingRowExists(pristineRow As DataRow, resultTable As DataTable) As Boolean
        For Each resultRow As DataRow In resultTable.Rows
            If rowsMatch(pristineRow, resultRow) Then
                Return True
            End If
        Next
        Return False
    End Function

    Private Shared Function rowsMatch(ByRef pristineRow As DataRow, ByRef resultRow As DataRow) As Boolean
        ' Columns are paired by position using the pristine table's column count. The result row
        ' needs at least that many columns, and any extra ones are ignored.
        For colIdx = 0 To pristineRow.Table.Columns.Count - 1
            Dim pristineCellValue = pristineRow.Item(colIdx)
            Dim resultCellValue = resultRow.Item(colIdx)
            If pristineCellValue Is Nothing And resultCellValue Is Nothing Then
                Continue For
            End If
            ' Boxed Equals is type-sensitive, so Integer 1 and Double 1.0 fail here and go on to
            ' the numeric check, with a tolerance of 0.001.
            If pristineCellValue.Equals(resultCellValue) Then
                Continue For
            End If
            ' Converting a non-numeric value to Double throws; the exception is swallowed and the
            ' cells count as different.
            Try
                Dim oldVal As Double = pristineCellValue
                Dim newVal As Double = resultCellValue
                If Common.Utils.equalsApproximately(oldVal, newVal, 0.001) Then
                    Continue For
                End If
            Catch ex As Exception
            End Try
            Return False
        Next
        Return True
    End Function

    'Converts a DataRow to a meaningfull string
    Public Shared Function RowToString(ByVal SourceRow As DataRow) As String
        Dim RowString As New System.Text.StringBuilder
        Dim col As DataColumn
        If Not SourceRow Is Nothing Then
            With SourceRow
                For Each col In .Table.Columns
                    Try
                        ' A column whose value fails to convert is left out rather than aborting
                        ' the message.
                        RowString.Append(col.ColumnName & " = " & .Item(col.ColumnName).ToString & " " & System.Environment.NewLine)
                    Catch ex As Exception
                    End Try
                Next col
            End With
        Else
            RowString.Append("SourceRow not available, stacktrace = " & System.Environment.StackTrace)
        End If

        ' For example, a row with Id 3 and Name x gives "{ Id = 3 ", a newline, then "Name = x }";
        ' TrimEnd drops the last space and newline.
        Return "{ " & RowString.ToString.TrimEnd() & " }"
    End Function

End Class
