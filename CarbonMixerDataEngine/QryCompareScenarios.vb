' Turns an earlier result table into a per-site comparison. Rows are grouped by comparison type,
' and in breakdown mode also by MyEnergyObjectDesc, and the chosen numeric field is summed per
' site. Each distinct site name becomes a column. runQuery walks the grouped query twice, first
' adding site columns and then filling one row per key, before SaveResultTable stores the table.
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports System.Data.DataRowExtensions
Imports System.Data.DataTableExtensions

Public Class QryCompareScenarios
    Inherits LinqQuery

    ''' <summary>
    ''' All five settings come from the constructor. CompType_ is either the literal "energyType",
    ''' meaning each row's energyType column is read, or a fixed label applied to every row.
    ''' </summary>
    Private SourceTableName_ As String
    Private OutputTableName_ As String
    Private CompType_ As String
    Private SumField_ As String
    Private isBreakdown_ As Boolean

    Public Sub New(ByRef dsIn As dsCarbonMixerdb, ByRef dsRes As DataSet, _
                   ByVal SourceTableName As String, ByVal OutputTableName As String, _
                   ByVal CompType As String, ByVal SumField As String, ByVal isBreakown As Boolean)
        MyBase.New(dsIn, dsRes)
        SourceTableName_ = SourceTableName
        OutputTableName_ = OutputTableName
        CompType_ = CompType
        SumField_ = SumField
        isBreakdown_ = isBreakown
    End Sub

    ''' <summary>
    ''' With any value other than "energyType", every source row gets the same type. The pivot then
    ''' collapses to one row per description in breakdown mode, or a single row overall.
    ''' </summary>
    Private Function getCompType(ByRef source As DataRow) As String
        If CompType_ = "energyType" Then
            Return source.Field(Of String)(CompType_)
        Else
            Return CompType_
        End If
    End Function
    Protected Overrides Sub runQuery()

        If isBreakdown_ Then


            'some problem here, the input could be empty, the result will leave out the empty ones. for example,
            'if some rows is empty in the previous query compare scenario, this query will go to next result directly

            Dim result = From source In dsResults.Tables(SourceTableName_).AsEnumerable _
            Order By source.Field(Of String)("MyEnergyObjectDesc") _
            Group By MyEnergyObjectDesc = source.Field(Of String)("MyEnergyObjectDesc"), _
                     Type = getCompType(source), _
                     SiteName = source.Field(Of String)("sitename") _
                Into SumOutput = Sum(source.Field(Of Double)(SumField_)) _
            Select MyEnergyObjectDesc, Type, SiteName, SumOutput

            Dim resultDataTable As New DataTable(OutputTableName_)
            resultDataTable.Columns.Add("MyEnergyObjectDesc", GetType(String))
            resultDataTable.Columns.Add("Type", GetType(String))

            ' The first pass adds a String column per distinct site, so rows can later be added
            ' with only their key values. Each For Each re-executes the deferred query, calling
            ' getCompType again.
            For Each q In result
                If resultDataTable.Columns(q.SiteName) Is Nothing Then resultDataTable.Columns.Add(q.SiteName, GetType(String))
            Next

            Dim PK(2) As DataColumn
            PK(0) = resultDataTable.Columns("MyEnergyObjectDesc")
            PK(1) = resultDataTable.Columns("Type")
            resultDataTable.PrimaryKey = PK

            ' Rows Gas/SiteA summing 10 and 5, plus Elec/SiteB 3, give row Gas with SiteA "15" and
            ' SiteB left DBNull, and row Elec with SiteB "3". The Double sums are stored as
            ' strings because the site columns are String.
            For Each q In result
                Dim RowKey() As String = {q.MyEnergyObjectDesc, q.Type}
                Dim R As DataRow = resultDataTable.Rows.Find(RowKey)
                If R Is Nothing Then R = resultDataTable.Rows.Add(q.MyEnergyObjectDesc, q.Type)
                R(q.SiteName) = q.SumOutput
            Next

            SaveResultTable(resultDataTable)

        Else

            ' Ordering by Type after grouping sorts the output rows by type. A site with no rows
            ' for a type leaves that cell DBNull.
            Dim result = From source In dsResults.Tables(SourceTableName_).AsEnumerable _
            Group By Type = getCompType(source), _
                     SiteName = source.Field(Of String)("sitename") _
                Into SumOutput = Sum(source.Field(Of Double)(SumField_)) _
            Order By Type _
            Select Type, SiteName, SumOutput

            Dim resultDataTable As New DataTable(OutputTableName_)
            resultDataTable.Columns.Add("Type", GetType(String))

            For Each q In result
                If resultDataTable.Columns(q.SiteName) Is Nothing Then resultDataTable.Columns.Add(q.SiteName, GetType(String))
            Next

            Dim PK(2) As DataColumn
            PK(0) = resultDataTable.Columns("Type")
            resultDataTable.PrimaryKey = PK

            For Each q In result
                Dim RowKey() As String = {q.Type}
                Dim R As DataRow = resultDataTable.Rows.Find(RowKey)
                If R Is Nothing Then R = resultDataTable.Rows.Add(q.Type)
                R(q.SiteName) = q.SumOutput
            Next

            SaveResultTable(resultDataTable)
        End If


    End Sub

End Class
