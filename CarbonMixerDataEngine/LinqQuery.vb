''' <summary>
''' Derived query classes implement runQuery, which execute calls; they read rows from the shared
''' input dataset and write each result as a named table into the results dataset given to the
''' constructor. Every save path first drops any table with the same name, so running a query again
''' replaces its earlier output. Sequences of any type other than String become tables through
''' CopyToDataTable, and string sequences go into a single string column. FieldReference only pairs
''' a table name with a field name.
''' </summary>
Friend Class FieldReference
    Public tableName As String
    Public fieldName As String

    Public Sub New(ByVal tablename As String, ByVal fieldName As String)
        Me.tableName = tablename
        Me.fieldName = fieldName
    End Sub
End Class

Public MustInherit Class LinqQuery
    Protected dsResults As DataSet = Nothing
    Protected dsInput As dsCarbonMixerdb = Nothing
    Protected MustOverride Sub runQuery()

    Public Sub New(ByRef dsIn As dsCarbonMixerdb, ByRef dsRes As DataSet)
        dsInput = dsIn
        dsResults = dsRes
    End Sub

    Public ReadOnly Property QueryName() As String
        Get
            ' Returns the runtime class name, so a QryAvailableLightingSystems instance reports
            ' "QryAvailableLightingSystems".
            Return Me.GetType().Name
        End Get
    End Property

    Public Sub execute()
        runQuery()
    End Sub

    Protected Sub SaveResultTable(ByRef resultTable As DataTable)
        ' The table collection rejects a second table with the same name, so the old table is
        ' removed before the new one is added.
        If Not dsResults.Tables(resultTable.TableName) Is Nothing Then
            dsResults.Tables.Remove(resultTable.TableName)
        End If
        dsResults.Tables.Add(resultTable)
    End Sub

    Protected Sub saveToDataset(Of T)(ByRef query As IEnumerable(Of T), ByVal queryName As String, Optional ByVal PrimaryKeyColumnName As String = "")
        Dim primaryKeyColumn(1) As DataColumn
        If Not dsResults.Tables(queryName) Is Nothing Then
            dsResults.Tables.Remove(queryName)
        End If

        ' Strings are not DataRows, so CopyToDataTable cannot take them. They go into a one-column
        ' table named queryName, with a column called "Value".
        If GetType(T).Equals(GetType(String)) Then
            Me.saveStringsToDataset(query, queryName, "Value")
        Else
            ' CopyToDataTable throws on an empty sequence. The new table is appended last, which
            ' is why the next line renames it by index.
            dsResults.Tables.Add(query.CopyToDataTable())
            dsResults.Tables(dsResults.Tables.Count - 1).TableName = queryName
        End If

        If PrimaryKeyColumnName <> "" Then
            With dsResults.Tables(queryName)
                primaryKeyColumn(0) = .Columns(PrimaryKeyColumnName)
                .PrimaryKey = primaryKeyColumn
            End With
        End If
    End Sub

    Protected Sub saveRowsToDataset(Of T)(ByRef query As EnumerableRowCollection(Of T), ByVal queryName As String, Optional ByVal PrimaryKeyColumnName As String = "")
        Me.saveToDataset(query, queryName, PrimaryKeyColumnName)
    End Sub

    Protected Sub saveOrderedToDataset(Of T)(ByRef query As IOrderedEnumerable(Of T), ByVal queryName As String, Optional ByVal PrimaryKeyColumnName As String = "")
        Me.saveToDataset(query, queryName, PrimaryKeyColumnName)
    End Sub

    Public Sub saveStringsToDataset(ByRef query As IEnumerable(Of String), ByVal queryName As String, ByVal columnName As String)
        If Not dsResults.Tables(queryName) Is Nothing Then
            dsResults.Tables.Remove(queryName)
        End If
        Dim dt As New DataTable
        dt.TableName = queryName
        dt.Columns.Add(columnName, GetType(String))
        For Each myString As String In query
            Dim newRow As DataRow
            newRow = dt.NewRow()
            newRow(0) = myString
            dt.Rows.Add(newRow)
        Next
        dsResults.Tables.Add(dt)
    End Sub
End Class
