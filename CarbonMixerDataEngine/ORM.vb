' Tracks which rows of the listened-to DataTables have really changed, and which rows belong to
' the loaded project, by storing hash codes from Common.Utils.MakeHashCode in two shared sets that
' DbObject reads. ListenForChanges attaches a RowChanged handler to each table. Reset detaches
' that handler from every recorded table and empties both sets.
Imports System.Runtime.CompilerServices
Imports dscm = CarbonMixerDataEngine.dsCarbonMixerdb

Public Class ORM

    Friend Shared ModifiedHashes As New HashSet(Of Long)
    Friend Shared ProjectDataHashes As New HashSet(Of Long)

    ''' <summary>
    ''' The tables are kept so that Reset can detach the handler from each one. A table passed twice
    ''' is listed twice and gets the handler twice.
    ''' </summary>
    Private Shared tablesHandled As New Collections.ObjectModel.Collection(Of DataTable)

    Public Shared Sub Reset()
        For Each tbl As DataTable In tablesHandled
            RemoveHandler tbl.RowChanged, AddressOf RowChangedHandler
        Next
        tablesHandled.Clear()
        ModifiedHashes.Clear()
        ProjectDataHashes.Clear()
    End Sub

    Public Shared Sub ListenForChanges(ByVal ParamArray tables() As DataTable)
        For Each tbl As DataTable In tables
            AddHandler tbl.RowChanged, AddressOf RowChangedHandler
            tablesHandled.Add(tbl)
        Next
    End Sub

    Private Shared Sub RowChangedHandler(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs)
        ' Only added and changed rows count; deletes, commits and rollbacks are ignored.
        If e.Action <> DataRowAction.Change And e.Action <> DataRowAction.Add Then Exit Sub
        If RowReallyChanged(e.Row) Then
            MarkModified(e.Row)
            Dim dbo As DbObject = DbObjectFactory.fromDataRow(e.Row)
            If dbo IsNot Nothing Then dbo.Cascade()
        End If
    End Sub

    ''' <summary>
    ''' Determine if data row has been modified
    ''' </summary>
    Private Shared Function RowReallyChanged(ByVal row As DataRow) As Boolean
        ' Is this row already marked as modified?
        If ModifiedHashes.Contains(Common.Utils.MakeHashCode(row)) Then Return False

        ' Inserted rows have no original version
        If row.HasVersion(DataRowVersion.Current) Then
            'Modified rows have an original version
            If row.HasVersion(DataRowVersion.Original) Then
                ' An inserted row has no original version and counts as changed at once. A
                ' modified row counts only when some column's original and current values hash
                ' differently, so writing back the same value is not a change.
                For i As Integer = 0 To (row.ItemArray.Count - 1)
                    If row(i, DataRowVersion.Original).GetHashCode <> row(i, DataRowVersion.Current).GetHashCode Then Return True
                Next
            Else
                Return True
            End If
        End If

        Return False
    End Function

    Friend Shared Sub MarkModified(ByVal row As DataRow)
        Dim hash As Long = Common.Utils.MakeHashCode(row)
        ModifiedHashes.Add(hash)
    End Sub

    Public Shared Sub MarkProjectData(ByVal ParamArray tbls() As DataTable)
        For Each tbl As DataTable In tbls
            For Each row As DataRow In tbl.Rows
                ProjectDataHashes.Add(Common.Utils.MakeHashCode(row))
            Next
        Next
    End Sub

End Class
