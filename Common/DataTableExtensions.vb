Imports System.Runtime.CompilerServices
Imports System.Windows.Forms
Imports System.IO

Public Module DataTableExtensions

    ''' <summary>
    ''' Checks if 2 datasets are identical
    ''' </summary>
    Public Function Identical(ds1 As DataSet, ds2 As DataSet) As Boolean
        Dim s1 As New MemoryStream()
        Dim s2 As New MemoryStream()
        Dim binFormatter As System.Runtime.Serialization.Formatters.Binary.BinaryFormatter

        ' This permanently switches both datasets to binary remoting. Anything that changes the
        ' serialized bytes counts as a difference, not only cell values.
        ds1.RemotingFormat = SerializationFormat.Binary
        ds2.RemotingFormat = SerializationFormat.Binary

        binFormatter = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()

        binFormatter.Serialize(s1, ds1)
        binFormatter.Serialize(s2, ds2)

        ' Binds to the private MemoryStream overload below, not Object.Equals.
        Return Equals(s1, s2)
    End Function

    Private Function Equals(s1 As MemoryStream, s2 As MemoryStream) As Boolean
        ' Different lengths cannot match, and the check keeps the loop from indexing past the end
        ' of b2.
        If s1.Length <> s2.Length Then
            Return False
        End If
        Dim b1 = s1.ToArray()
        Dim b2 = s2.ToArray()

        For idx As Integer = 0 To b1.Length - 1
            If b1(idx) <> b2(idx) Then
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Check if there are changes in dataset and say that something changed so we can update it in database.
    ''' A full dataset.acceptChanges should be performed when database is not used.
    ''' </summary>
    <Extension()>
    Public Sub AcceptChanges2(dset As DataSet, ByRef depChecker As DependencyChecker)
        For Each Table As DataTable In dset.Tables
            AcceptChanges2(Table, depChecker)
        Next
    End Sub
    ''' <summary>
    ''' Check if there are changes in datatable and say that something changed so we can update it in database.
    ''' </summary>
    <Extension()>
    Public Sub AcceptChanges2(tbl As DataTable, ByRef depChecker As DependencyChecker)
        ' With no depChecker nothing is marked and pending changes are not accepted.
        If Not depChecker Is Nothing Then
            For Each row As DataRow In tbl.Rows
                If row.RowState <> DataRowState.Unchanged Then

                    ' The table is marked before AcceptChanges, because afterwards every row reads
                    ' Unchanged. AcceptChanges commits all rows, so one mark per table is enough.
                    ' A table with no changes is left untouched.
                    depChecker.markAsUpdated(tbl.TableName)

                    tbl.AcceptChanges()
                    Exit Sub
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Check if there are changes in datarow and say that something changed so we can update it in database.
    ''' </summary>
    <Extension()>
    Public Sub AcceptChanges2(row As DataRow, ByRef depChecker As DependencyChecker)
        ' Acts on the whole table, so every pending row in it is accepted, not only this one.
        DataTableExtensions.AcceptChanges2(row.Table, depChecker)
    End Sub
    ''' <summary>
    ''' Formats a <see cref="DateTime"/> object as a timespan
    ''' </summary>
    ''' <param name="dt">Value to be formatted</param>
    ''' <returns>String representation of the value</returns>
    ''' <remarks>HH:mm:ss.mmm</remarks>
    Public Function Time(ByVal dt As DateTime) As String
        ' Milliseconds are padded to three digits, so 9:05:03 and 42 ms gives 09:05:03.042. The
        ' date part is dropped.
        Return String.Format("{0:00}:{1:00}:{2:00}.{3:000}", dt.Hour, dt.Minute, dt.Second, dt.Millisecond)
    End Function

End Module
