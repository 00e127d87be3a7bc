''' <summary>
''' Appends the rows of several result tables into one output table.
''' </summary>
Public Class QryUnion
    Inherits LinqQuery

    Private tables_ As String()
    Private SourceTableNames_ As String()
    Private OutputTableName_ As String

    Sub New(ByRef dsIn As dsCarbonMixerdb, ByRef dsRes As DataSet, ByVal SourceTableNames As String(), ByVal OutputTableName As String)
        MyBase.New(dsIn, dsRes)
        SourceTableNames_ = SourceTableNames
        OutputTableName_ = OutputTableName
    End Sub

    Protected Overrides Sub runQuery()
        'now that all results files have been created
        'union (append) them into one or just return the one table?

        'may want to adopt convention that tables are deleted following
        'a union

        Dim qryMain As DataTable = dsResults.Tables(SourceTableNames_(0)).Copy
        ' The table is renamed so the copy is saved under the output name and not the first
        ' source's name.
        qryMain.TableName = OutputTableName_
        Dim i As Integer
        Dim row As DataRow
        ' Starts at 1 because the rows of the first table are already in the copy.
        For i = 1 To SourceTableNames_.GetUpperBound(0)
            For Each row In dsResults.Tables(SourceTableNames_(i)).Rows
                qryMain.ImportRow(row)
            Next
        Next

        SaveResultTable(qryMain)

    End Sub
End Class
