' Builds a DataTable of property, value and units rows for a grid, and sorts its DefaultView by
' SortOrder. Rows come from AddRow, or from MakeGridDataForProduct, which goes through each column
' of a product's table. For each column it asks MakeRowForProduct for a row and adds only the rows
' that are not Nothing. Callers read the result through Table and get the sorted order from its
' DefaultView.
Imports System.Data
Imports CarbonMixerDataEngine

Public Class GridData
    Private tbl As DataTable
    Public Sub New()
        tbl = New DataTable()
        tbl.Columns.Add("Property", String.Empty.GetType)
        ' The Value column is typed Object so one column can hold a Double, a string or a
        ' Common.Hyperlink.
        tbl.Columns.Add("Value", New Object().GetType)
        tbl.Columns.Add("Units", String.Empty.GetType)
        tbl.Columns.Add("SortOrder", (New Integer).GetType)
        tbl.Columns.Add("Grouping1", String.Empty.GetType)
        tbl.Columns.Add("Grouping2", String.Empty.GetType)
        tbl.DefaultView.Sort = "SortOrder asc"
    End Sub

    Public Sub AddRow(ByVal name As String, ByVal val As Double, ByVal units As String, Optional ByVal decimalPlaces As Integer = -1, Optional ByVal sortOrder As Integer = 999, Optional ByVal grouping1 As String = "", Optional ByVal grouping2 As String = "")
        Dim r As DataRow = tbl.NewRow()
        r(0) = name
        ' The default of -1 stores the value unrounded, while 3.14159 with 2 places becomes 3.14.
        If decimalPlaces >= 0 Then
            r(1) = System.Math.Round(val, decimalPlaces)
        Else
            r(1) = val
        End If
        r(2) = units
        r(3) = sortOrder
        r(4) = grouping1
        r(5) = grouping2
        tbl.Rows.Add(r)
        tbl.DefaultView.Sort = "SortOrder asc"
    End Sub

    Public ReadOnly Property Table() As DataTable
        Get
            Return tbl
        End Get
    End Property

    ''' <summary>
    ''' Rows are added in column order, and the sorted view then puts Product Name (1) and Supplier
    ''' (2) ahead of the other properties (99).
    ''' </summary>
    Public Shared Function MakeGridDataForProduct(ByRef product As CmProduct, ByRef tblUnits As dsCarbonMixerdb.tblUnitsDataTable) As GridData
        Dim g As New GridData
        With g
            For Each c As DataColumn In product.Table.Columns
                Dim r As DataRow = .MakeRowForProduct(c.ColumnName, product, tblUnits)
                If Not r Is Nothing Then
                    .tbl.Rows.Add(r)
                End If
            Next
        End With
        Return g
    End Function

    ''' <summary>
    ''' Gives Nothing for ID and URL, for a product with no supplier, or when reading the value
    ''' throws any exception, for example StrongTypingException from a null typed column; the caller
    ''' then leaves that row out.
    ''' </summary>
    Private Function MakeRowForProduct(ByVal propertyName As String, ByRef product As CmProduct, ByRef tblUnits As dsCarbonMixerdb.tblUnitsDataTable) As DataRow
        ' Add a row to my table for the property provided
        Dim r As DataRow = tbl.NewRow()
        ' The display name comes from the units table, looked up by table name and column; Name
        ' and SupplierID replace it below.
        r(0) = tblUnits.GetLongName(product.Table.TableName, propertyName)
        Try
            Select Case propertyName
                Case "ID", "URL" ' supppress ID and use name
                    MakeRowForProduct = Nothing
                    GoTo skipThisOne
                Case "Name"
                    r(0) = "Product Name"
                    ' A non-empty URL turns the name into a Hyperlink, which is why the URL column
                    ' gets no row of its own.
                    If product.URL.Length > 0 Then
                        r(1) = New Common.Hyperlink(product.Name.ToString, product.URL.ToString)
                    Else
                        r(1) = product.Name.ToString
                    End If
                    r(3) = 1
                Case "SupplierID"
                    r(0) = "Supplier"
                    Dim supplier As dsCarbonMixerdb.tblSuppliersRow = product.GetSupplier()
                    If Not supplier Is Nothing Then
                        If supplier.Url.Length > 0 Then
                            r(1) = New Common.Hyperlink(supplier.SupplierName, supplier.Url)
                        Else
                            r(1) = supplier.SupplierName
                        End If
                    Else
                        MakeRowForProduct = Nothing
                        GoTo skipThisOne
                    End If
                    r(3) = 2
                Case Else
                    r(1) = product.Item(propertyName)
                    r(3) = 99
            End Select
        Catch ex As StrongTypingException
            MakeRowForProduct = Nothing
            GoTo skipThisOne
        Catch ex As Exception
            MakeRowForProduct = Nothing
            GoTo skipThisOne
        End Try
        ' Units are looked up only for rows that are kept; skipped rows jump past here, and their
        ' new row is never added to the table.
        r(2) = tblUnits.GetUnits(product.Table.TableName, propertyName)
        MakeRowForProduct = r
skipThisOne:
    End Function
End Class
