' Extends any IEnumerable(Of T) with CopyToDataTable, which hands the sequence to a new
' ObjectShredder(Of T) to build or fill a DataTable.
Imports System.Runtime.CompilerServices

Public Module CustomLINQtoDataSetMethods
    <Extension()> _
    Public Function CopyToDataTable(Of T)(ByVal source As IEnumerable(Of T)) As DataTable
          ' Passing Nothing for table and options leaves both choices to Shred.
          Return New ObjectShredder(Of T)().Shred(source, Nothing, Nothing)
    End Function

    <Extension()> _
    Public Function CopyToDataTable(Of T)( _
     ByVal source As IEnumerable(Of T), _
     ByVal table As DataTable, _
     ByVal options As LoadOption?) _
     As DataTable
        Return New ObjectShredder(Of T)().Shred(source, table, options)
    End Function
End Module
