''' <summary>
''' Undoable edit of a SAP building that also carries the building's energy object row. Besides
''' importing old and new specs into private datasets, the constructor copies each spec's
''' tblEnergyObjects row values. doImport then writes those values over the energy object
''' regenerated from the building, so its supplier and cost fields survive run and undo.
''' </summary>
Public Class CommandEditSapBuilding
    Inherits CommandBase
    Implements ICommand

    Private _ds1, _ds2 As New dsCarbonMixerdb
    Private _old, _new As SAPBuilding
    Private _oldObject, _newObject As Object()

    Public Sub New(cmdata As clsCmData, previousBuildingSpec As SAPBuilding, newBuildingSpec As SAPBuilding)
        MyBase.New(cmdata)

        _old =
            New BuildingManager(
                _ds1).ImportSAPBuilding(previousBuildingSpec, True)
        _new =
            New BuildingManager(
                _ds2).ImportSAPBuilding(newBuildingSpec, True)
        ' Taken from each spec's own DataSet before any import, so the arrays hold the values as
        ' they stood when the command was built.
        _oldObject = energyObjectFields(previousBuildingSpec)
        _newObject = energyObjectFields(newBuildingSpec)
    End Sub

    ''' <summary>
    ''' The fields (costs, supplier) of the building's energy object beside the SAP row, or Nothing.
    ''' </summary>
    Private Shared Function energyObjectFields(spec As SAPBuilding) As Object()
        If spec Is Nothing Then Return Nothing
        ' Looks up the spec's EnergyObjectName in the spec's DataSet. No row gives Nothing, and
        ' doImport then leaves the generated row as generated. ItemArray returns a fresh array, so
        ' later edits to the row do not reach the snapshot.
        Dim row As DataRow = CType(spec.MyRow.Table.DataSet, dsCarbonMixerdb).tblEnergyObjects.FindByEnergyObjectName(spec.EnergyObjectName)
        Return If(row Is Nothing, Nothing, row.ItemArray)
    End Function

    Public Sub run() Implements ICommand.run
        doImport(_new, _newObject)
    End Sub

    Public Sub undo() Implements ICommand.undo
        ' With no previous spec, undo deletes the building by name and the saved energy object
        ' values go unused.
        If (_old Is Nothing) Then
            Dim bldgMgr As BuildingManager = New BuildingManager(CmData.dsCarbonMixer)
            bldgMgr.RemoveBuilding(_new.EnergyObjectName)
        Else
            doImport(_old, _oldObject)
        End If

    End Sub

    Public Overrides Function warning() As String
        If (_old Is Nothing) Then
            Return _
                String.Format(
                    "This will delete '{0}' from the database. Are you sure you want to continue?",
                    _new.EnergyObjectName)
        Else
            Return _
                String.Format(
                    "This will undo saved changes to '{0}'. Are you sure you want to continue?",
                    _new.EnergyObjectName)
        End If
    End Function

    Private Sub doImport(sapBuilding As SAPBuilding, energyObject As Object())
        If _
            Not _
             sapBuilding Is Nothing Then
            Dim bm As BuildingManager =
                New BuildingManager(
                    CmData.dsCarbonMixer)
            Dim imported As SAPBuilding =
                bm.ImportSAPBuilding(sapBuilding, True)
            Dim generated As EnergyObject = bm.GenerateEnergyObject(imported, True)
            ' Overwrites every column of the generated row, its name included, so the array must
            ' match the live tblEnergyObjects column layout.
            If energyObject IsNot Nothing Then generated.MyRow.ItemArray = energyObject
            CmData.UpdateQueries()
            CmData.energyObjectModified(
                sapBuilding.EnergyObjectName)
        End If
    End Sub

    Public Function tooltip() As String Implements ICommand.tooltip
        Return "Edit Building Definition"
    End Function
End Class
