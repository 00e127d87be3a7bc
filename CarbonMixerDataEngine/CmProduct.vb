''' <summary>
''' Wraps one DataRow of a product table and reads its columns by name, either through the named
''' getters or the default Item property; GetSupplier follows SupplierID into the tblSuppliers table
''' of the same typed dsCarbonMixerdb DataSet.
''' </summary>
Public Class CmProduct
    Private _row As DataRow

    Public Sub New(ByRef row As DataRow)
        Dim name As String = row.Table.TableName
        name = Nothing
        _row = row
    End Sub

    Public Function Name() As String
        Return _row("Name").ToString
    End Function

    Public Function SupplierID() As Integer
        Return _row("SupplierID")
    End Function

    Public Function URL() As String
        Return _row("URL").ToString
    End Function

    Public Function Table() As DataTable
        Return _row.Table
    End Function

    Default Public ReadOnly Property _
            Item(ByVal prop As String) _
            As Object
        Get
            Return _row(prop)
        End Get
    End Property

    Public Function GetSupplier() As dsCarbonMixerdb.tblSuppliersRow
        ' A SupplierID of 0 returns Nothing. Any exception, such as a DBNull cell failing the
        ' Integer conversion or a DataSet that is not a dsCarbonMixerdb, is swallowed and also
        ' gives Nothing.
        Try
            If Not SupplierID() = Nothing Then
                If Not SupplierID().Equals(DBNull.Value) Then
                    Return CType(_row.Table.DataSet, dsCarbonMixerdb).tblSuppliers.FindByID(Me.SupplierID)
                End If
            End If
        Catch ex As Exception

        End Try
        Return Nothing
    End Function

End Class
