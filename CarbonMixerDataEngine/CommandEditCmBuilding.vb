''' <summary>
''' Undoable edit of a building definition. The constructor imports the previous and new specs into
''' two private datasets. Run imports the new one into the live dataset and regenerates its energy
''' object; undo restores the previous spec the same way or, when there was none, deletes the
''' building. Warning tells the caller which of those undo will do.
''' </summary>
Public Class CommandEditCmBuilding
    Inherits CommandBase
    Implements ICommand
    ''' <summary>
    ''' Separate datasets hold the snapshots apart from the live CmData.dsCarbonMixer, so run and
    ''' undo import from them rather than from the caller's objects.
    ''' </summary>
    Private _ds1, _ds2 As New dsCarbonMixerdb
    Private _old, _new As CmBuilding

    Public Sub New(cmdata As clsCmData, previousBuildingSpec As CmBuilding, newBuildingSpec As CmBuilding)
        MyBase.New(cmdata)

        _old =
            New BuildingManager(
                _ds1).ImportCmBuilding(previousBuildingSpec, True)
        _new =
            New BuildingManager(
                _ds2).ImportCmBuilding(newBuildingSpec, True)
    End Sub

    Public Sub run() Implements ICommand.run
        doImport(_new)
    End Sub

    Public Sub undo() Implements ICommand.undo
        ' No previous spec means the building was new, so undo removes it by the new spec's name.
        If (_old Is Nothing) Then
            Dim bldgMgr As BuildingManager = New BuildingManager(CmData.dsCarbonMixer)
            bldgMgr.RemoveBuilding(_new.EnergyObjectName)
        Else
            doImport(_old)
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

    ''' <summary>
    ''' Nothing is a no-op. Otherwise the steps run in order: import the spec, regenerate its energy
    ''' object, refresh queries, and finally call energyObjectModified with its name.
    ''' </summary>
    Private Sub doImport(cmb As CmBuilding)
        If _
            Not _
             cmb Is Nothing Then
            Dim bm As BuildingManager =
                New BuildingManager(
                    CmData.dsCarbonMixer)
            Dim imported As CmBuilding =
                bm.ImportCmBuilding(cmb, True)
            bm.GenerateEnergyObject(imported, True, True)
            CmData.UpdateQueries()

            CmData.energyObjectModified(
                cmb.EnergyObjectName)
        End If
    End Sub

    Public Function tooltip() As String Implements ICommand.tooltip
        Return "Edit Building Definition"
    End Function
End Class
