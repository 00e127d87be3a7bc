' Sums one numeric column of an earlier result table for each site and energy category, then
' pivots those sums into a grid saved as a new result table. runQuery groups rows through
' getSiteName and getCompType, so those two helpers decide the grid's labels. It then makes one
' pass over the grouped sums to add columns and a second pass to fill cells. The source table must
' already be in dsResults under the name given to the constructor.
Option Strict Off
Option Explicit On

Public Class QryEnergyBreakdownCrossPlot
    Inherits LinqQuery
    Private SourceTableName_ As String
    Private OutputTableName_ As String
    ''' <summary>
    ''' Either the literal "energyType", meaning each row's energyType column supplies the category,
    ''' or a fixed label applied to every row.
    ''' </summary>
    Private CompType_ As String
    Private SumField_ As String
    Private isTransposed_ As Boolean

    Public Sub New(ByRef dsIn As dsCarbonMixerdb, ByRef dsRes As DataSet, ByVal SourceTableName As String, ByVal OutputTableName As String, ByVal CompType As String, ByVal SumField As String, ByVal isTransposed As Boolean)
        MyBase.New(dsIn, dsRes)

        SourceTableName_ = SourceTableName
        OutputTableName_ = OutputTableName
        CompType_ = CompType
        SumField_ = SumField
        isTransposed_ = isTransposed

    End Sub

    ''' <summary>
    ''' Each (site, category) pair forms one group, so every grid cell is written at most once, and
    ''' cells with no matching rows stay DBNull. Field(Of Double) throws on DBNull, so SumField_
    ''' needs a value in every source row.
    ''' </summary>
    Protected Overrides Sub runQuery()

        ' The transposed layout puts sites down the rows and categories across the columns;
        ' otherwise categories are rows and sites are columns.
        If isTransposed_ Then
            Dim result = (From qryEB In dsResults.Tables(SourceTableName_).AsEnumerable _
                             Group By _
                                    SiteName = getSiteName(qryEB), _
                                    EnergyObject = getCompType(qryEB) _
                                    Into data = Group _
                             Select _
                                    SiteName, _
                                    EnergyObject, _
                                    SumOutput = data.Sum(Function(source) _
                                                            source.Field(Of Double)(SumField_)) _
                             Order By SiteName _
                             Select _
                                    EnergyObject, _
                                    SiteName, _
                                    SumOutput)
            ' Make a DataTable.
            Dim table As New DataTable(OutputTableName_)
            ' Add columns.
            table.Columns.Add("EnergyObject", GetType(String))
            For Each SiteEB In result
                If table.Columns(SiteEB.EnergyObject) Is Nothing Then
                    table.Columns.Add(SiteEB.EnergyObject, GetType(String))
                End If
            Next

            ' Set primary key column.
            Dim pk(1) As DataColumn
            ' In this layout the key column holds site names despite its EnergyObject header.
            pk(0) = table.Columns("EnergyObject")
            table.PrimaryKey = pk

            ' Add rows.
            Dim pKeyValues() As String
            For Each SiteEB In result
                ReDim pKeyValues(0)
                pKeyValues(0) = SiteEB.SiteName
                ' The one-element key array finds this site's row; the first group seen for a site
                ' creates the row and later groups for that site reuse it.
                Dim row As DataRow = table.Rows.Find(pKeyValues)
                If row Is Nothing Then
                    row = table.Rows.Add(SiteEB.SiteName)
                End If
                row(SiteEB.EnergyObject) = SiteEB.SumOutput
            Next

            SaveResultTable(table)
        Else
            Dim result = (From qryEB In dsResults.Tables(SourceTableName_).AsEnumerable _
                             Group By _
                                    EnergyType = getCompType(qryEB), _
                                    SiteName = getSiteName(qryEB) _
                                    Into data = Group _
                             Select _
                                    EnergyType, _
                                    SiteName, _
                                    SumOutput = data.Sum(Function(source) _
                                                            source.Field(Of Double)(SumField_)) _
                             Order By SiteName _
                             Select _
                                    EnergyType, _
                                    SiteName, _
                                    SumOutput)

            ' Make a DataTable.
            Dim table As New DataTable(OutputTableName_)
            ' Add columns.
            table.Columns.Add("EnergyType", GetType(String))
            ' Site labels sort by their zero-padded priority prefix, so site columns appear in
            ' priority order, e.g. "002: Office" before "010: Lab".
            For Each SiteEB In result
                If table.Columns(SiteEB.SiteName) Is Nothing Then
                    table.Columns.Add(SiteEB.SiteName, GetType(String))
                End If
            Next

            ' Set primary key column.
            Dim pk(1) As DataColumn
            pk(0) = table.Columns("EnergyType")
            table.PrimaryKey = pk

            ' Add rows.
            Dim pKeyValues() As String
            For Each SiteEB In result
                ReDim pKeyValues(0)
                pKeyValues(0) = SiteEB.EnergyType
                Dim row As DataRow = table.Rows.Find(pKeyValues)
                If row Is Nothing Then
                    row = table.Rows.Add(SiteEB.EnergyType)
                End If
                row(SiteEB.SiteName) = SiteEB.SumOutput
            Next

            SaveResultTable(table)
        End If

    End Sub

    ''' <summary>
    ''' With CompType_ = "energyType", a row whose energyType is "Gas" goes into a Gas category.
    ''' With any other CompType_, such as "Total", all of a site's rows fall into one group, giving
    ''' a single category.
    ''' </summary>
    Private Function getCompType(ByRef source As DataRow) As String

        If CompType_ = "energyType" Then
            Return source.Field(Of String)(CompType_)
        Else
            Return CompType_
        End If

    End Function

    Private Function getSiteName(ByRef source As DataRow) As String

        ' The format pads Priority to three digits and appends a literal ": ", so Priority 7 with
        ' description "Boiler" gives "007: Boiler"; a DBNull Priority throws.
        Return Format(source.Field(Of Integer)("Priority"), "000"": """) & _
                    source.Field(Of String)("MyEnergyObjectDesc")

    End Function
End Class
