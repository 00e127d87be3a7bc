' Picks the wrapper for a data row by its runtime typed-row class and returns Nothing for rows of
' any other table, including building, glazing and insulation rows.
Imports CarbonMixerDataEngine.dsCarbonMixerdb

Public Class DbObjectFactory

    Public Shared Function fromDataRow(ByVal rw As DataRow) As Dbobject
        If TypeOf (rw) Is dsCarbonMixerdb.tblFuelTablesRow Then
            Return FuelTable.fromDataRow(CType(rw, dsCarbonMixerdb.tblFuelTablesRow))
        ElseIf TypeOf (rw) Is dsCarbonMixerdb.tblFuelRow Then
            Return FuelData.fromDataRow(CType(rw, dsCarbonMixerdb.tblFuelRow))
        ElseIf TypeOf (rw) Is dsCarbonMixerdb.tblEnergyObjectsRow Then
            Return EnergyObject.fromDataRow(CType(rw, dsCarbonMixerdb.tblEnergyObjectsRow))
        ElseIf TypeOf (rw) Is tblSuppliersRow Then
            Return Supplier.fromDataRow(CType(rw, tblSuppliersRow))
        End If
        Return Nothing
    End Function
End Class
