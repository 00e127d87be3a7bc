' Wraps one tblFuel row, which holds a fuel's carbon and cost figures within a named fuel table,
' and exposes its columns as properties. CreateCopy adds a duplicate row with a fresh ID. Cascade,
' which ORM calls when a fuel row really changes, marks the owning fuel table row as modified, so
' the change also shows on the table.
Imports CarbonMixerDataEngine.dsCarbonMixerdb

Public Class FuelData : Inherits DbObject : Implements IDbObject(Of tblFuelRow, FuelData)

    Public Function CreateCopy() As FuelData Implements IDbObject(Of tblFuelRow, FuelData).CreateCopy
        Dim rw As tblFuelRow = CType(MyRow.Table, tblFuelDataTable).NewtblFuelRow
        rw.ItemArray = MyRow.ItemArray
        ' Deleted rows are skipped because reading a column of a deleted row throws. The new ID is
        ' one past the highest remaining ID, so IDs 3, 5 and 9 give 10.
        rw.ID = (From row As tblFuelRow In dsCarbonMixer.tblFuel Where row.RowState <> System.Data.DataRowState.Deleted Select row.ID).Max + 1
        rw.FuelTable = "Copy of " & rw.FuelTable
        ' Adding the row raises RowChanged, so if ORM listens to this table the copy is marked
        ' modified at once.
        MyRow.Table.Rows.Add(rw)
        Return FuelData.fromDataRow(rw)
    End Function

    Private Sub New(ByVal row As tblFuelRow)
        MyBase.New(row)
    End Sub

    Public Function MyRow() As tblFuelRow Implements IDbObject(Of tblFuelRow, FuelData).MyRow
        Return CType(_row, tblFuelRow)
    End Function

    Public Overrides Sub Delete()
        _row.Delete()
    End Sub

    Public Shared Function fromDataRow(ByVal row As tblFuelRow) As FuelData
        If row Is Nothing Then Return Nothing
        Return New FuelData(row)
    End Function

    Protected Friend Overrides Sub Cascade()
        ' GetParentRow follows the named relation to the owning tblFuelTables row. With no parent
        ' it returns Nothing, fromDataRow passes that on, and nothing is marked.
        Dim grp As FuelTable = CarbonMixerDataEngine.FuelTable.fromDataRow(CType(_row.GetParentRow("tblFuelTablestblFuel"), dsCarbonMixerdb.tblFuelTablesRow))
        If grp IsNot Nothing Then grp.MarkRow()
    End Sub

#Region "Properties"

    Public Property FuelTable() As String
        Get
            Return MyRow.FuelTable
        End Get
        Set(ByVal value As String)
            MyRow.FuelTable = value
        End Set
    End Property

    Public Property Fuel() As String
        Get
            Return MyRow.Fuel
        End Get
        Set(ByVal value As String)
            MyRow.Fuel = value
        End Set
    End Property

    Public Property kgCO2_kWh() As Double
        Get
            Return MyRow.kgCO2_kWh
        End Get

        Set(ByVal value As Double)
            MyRow.kgCO2_kWh = value
        End Set
    End Property

    Public Property Cost_kWh() As Double
        Get
            Return MyRow.Cost_kWh
        End Get
        Set(ByVal value As Double)
            MyRow.Cost_kWh = value
        End Set
    End Property

    Public Property kWh_Unit() As Double
        Get
            Return MyRow.kWh_Unit
        End Get
        Set(ByVal value As Double)
            MyRow.kWh_Unit = value
        End Set
    End Property

    Public Property Unit() As String
        Get
            Return MyRow.unit
        End Get
        Set(ByVal value As String)
            MyRow.unit = value
        End Set
    End Property

    Public Property Fossil() As Boolean
        Get
            Return MyRow.Fossil
        End Get
        Set(ByVal value As Boolean)
            MyRow.Fossil = value
        End Set
    End Property

    Public Property Cost_kgCO2() As Double
        Get
            Return MyRow.Cost_kgCO2
        End Get
        Set(ByVal value As Double)
            MyRow.Cost_kgCO2 = value
        End Set
    End Property

#End Region

End Class
