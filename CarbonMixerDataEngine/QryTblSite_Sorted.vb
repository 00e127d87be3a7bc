' Copies tblSite into a new result table, ordered by the Order column, with every column typed as
' String.
Imports System.Linq
Imports System.Data

Public Class QryTblSite_Sorted
    Inherits LinqQuery

    Sub New(ByRef dsIn As dsCarbonMixerdb, ByRef dsRes As DataSet)
        MyBase.New(dsIn, dsRes)
    End Sub

    Protected Overrides Sub runQuery()
        ' Create the query.

        Dim result = From row In dsInput.tblSite Order By row.Order

        ' "Manual way" to load a local datatable from a query.

        Dim objDSout As New DataTable("qryTblSite_Sorted")

        ' Columns copy tblSite's names in the same order, so each ItemArray maps by position.
        ' Non-null values are stored as text.
        For i As Integer = 0 To dsInput.tblSite.Columns.Count - 1
            objDSout.Columns.Add(dsInput.tblSite.Columns(i).ColumnName, GetType(String))
        Next

        For Each row In result
            objDSout.Rows.Add(row.ItemArray)
        Next

        SaveResultTable(objDSout)

    End Sub

End Class
