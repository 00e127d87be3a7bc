' Wraps one tblFuelTables row, a named set of fuels, and keeps its tblFuel rows in step with it. A
' fuel row belongs to a table by holding the table's name in its FuelTable column, so GetFuelData
' finds fuel rows by that name. CreateCopy, Delete and Rename work on those fuel rows along with
' the table row. Rename also carries the new name into the project's default fuel table setting.
Imports System.Collections.ObjectModel
Imports CarbonMixerDataEngine.dsCarbonMixerdb

Public Class FuelTable : Inherits DbObject : Implements IDbObject(Of tblFuelTablesRow, FuelTable)

    Public Function CreateCopy() As FuelTable Implements IDbObject(Of tblFuelTablesRow, FuelTable).CreateCopy
        ' Copy fuel table
        Dim rw As tblFuelTablesRow = CType(MyRow.Table, tblFuelTablesDataTable).NewtblFuelTablesRow
        rw.ItemArray = MyRow.ItemArray
        rw.FuelTable = "Copy of " & rw.FuelTable
        MyRow.Table.Rows.Add(rw)

        ' Copy fuel data
        For Each fld As FuelData In GetFuelData()
            ' GetFuelData ran once, against the source table's name, before the loop began, so the
            ' new fuel rows, which carry the new name, are not visited by this loop.
            Dim newFld As FuelData = fld.CreateCopy
            newFld.FuelTable = rw.FuelTable
        Next

        Return New FuelTable(rw)
    End Function

    Private Sub New(ByVal row As tblFuelTablesRow)
        MyBase.New(row)
    End Sub

    Public Function MyRow() As tblFuelTablesRow Implements IDbObject(Of tblFuelTablesRow, FuelTable).MyRow
        Return CType(_row, tblFuelTablesRow)
    End Function

    Public Overrides Sub Delete()
        ' When deleting a fuel table, delete its fuel records too
        For Each fld As FuelData In GetFuelData()
            ' Fuel rows are deleted first because, once this table's row is deleted, its FuelTable
            ' value can no longer be read, and GetFuelData needs that value.
            fld.Delete()
        Next
        _row.Delete()
    End Sub

    Public Shared Function fromDataRow(ByVal row As tblFuelTablesRow) As FuelTable
        If row Is Nothing Then Return Nothing
        Return New FuelTable(row)
    End Function

    Public Sub Rename(ByVal newName As String)
        ' Rename fuel data
        For Each fld As FuelData In GetFuelData()
            ' The fuel rows and the default setting are updated before Name changes, since
            ' GetFuelData and IsDefault both look up by the current name.
            fld.FuelTable = newName
        Next
        If IsDefault() Then
            dsCarbonMixer.tblCarbonMixerProject.TheRow.DefaultFuelTable = newName
        End If
        Name = newName
    End Sub


    Private Function IsDefault() As Boolean
        Return dsCarbonMixer.tblCarbonMixerProject.TheRow.DefaultFuelTable.Equals(Name)
    End Function

    Public Function GetFuelData(ByVal fuel As String) As FuelData
        ' Both values are escaped before they go into the filter. Only an exact single match is
        ' returned, so no match or a duplicated fuel name gives Nothing.
        Dim rows As DataRow() = dsCarbonMixer.tblFuel.Select("FuelTable = '" & Common.Utils.escapeString(MyRow.FuelTable) & "' AND Fuel='" & Common.Utils.escapeString(fuel) & "'")
        If rows.Count = 1 Then
            Return FuelData.fromDataRow(CType(rows(0), tblFuelRow))
        Else
            Return Nothing
        End If
    End Function
    Public Function GetFuelData() As FuelData()
        Dim fueldatas As New Collection(Of FuelData)
        Dim rows As DataRow() = dsCarbonMixer.tblFuel.Select("FuelTable = '" & Common.Utils.escapeString(MyRow.FuelTable) & "'")
        For Each row As tblFuelRow In rows
            fueldatas.Add(FuelData.fromDataRow(row))
        Next
        Return fueldatas.ToArray()
    End Function

    Public Function GetFuelDataForDisplay() As DataTable
        ' Filters tblFuel by Name and keeps six columns for display.
        Dim q = From row As tblFuelRow In dsCarbonMixer.tblFuel _
                 Where row.FuelTable = Name _
                 Select row.Fuel, row.kgCO2_kWh, row.Cost_kWh, row.kWh_Unit, _
                 row.Fossil, row.unit
        Return q.CopyToDataTable
    End Function

    Public Overrides Function IsUsedInProject() As Boolean
        ' A fuel table counts as used when any site names it; otherwise the base check against
        ' ORM's project hashes decides.
        Dim numberOfSites = (From rw As tblSiteRow In dsCarbonMixer.tblSite Where rw.FuelTable = Name).Count
        If numberOfSites > 0 Then Return True
        Return MyBase.IsUsedInProject()
    End Function

#Region "Properties"

    Public Property Name() As String
        Get
            Return MyRow.FuelTable
        End Get
        Set(ByVal value As String)
            MyRow.FuelTable = value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return MyRow.Description
        End Get
        Set(ByVal value As String)
            MyRow.Description = value
        End Set
    End Property

    Public Property SupplierID() As Integer
        Get
            Return MyRow.SupplierID
        End Get
        Set(ByVal value As Integer)
            MyRow.SupplierID = value
        End Set
    End Property

    Public Property URL() As String
        Get
            Return MyRow.URL
        End Get
        Set(ByVal value As String)
            MyRow.URL = value
        End Set
    End Property

#End Region

End Class
