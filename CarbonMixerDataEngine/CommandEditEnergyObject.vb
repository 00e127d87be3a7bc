''' <summary>
''' Undoable save of an energy object. Copies of the old and new versions are imported into two
''' private datasets at construction. Run imports the new copy into the live dataset; undo
''' re-imports the old copy or, if there was no old one, removes the object by name.
''' </summary>
Public Class CommandEditEnergyObject
    Inherits CommandBase
    Implements ICommand
    Private _ds1, _ds2 As New dsCarbonMixerdb
    Private _old, _new As EnergyObject

    Public Sub New(cmdata As clsCmData, oldEo As EnergyObject, newEo As EnergyObject)
        MyBase.New(cmdata)

        _old =
            New EnergyObjectManager(
                _ds1).ImportEnergyObject(oldEo, True)
        _new =
            New EnergyObjectManager(
                _ds2).ImportEnergyObject(newEo, True)
        ' AcceptChanges marks the snapshot rows Unchanged, so the private datasets carry no
        ' pending changes.
        _ds1.AcceptChanges()
        _ds2.AcceptChanges()
    End Sub

    Public Sub run() Implements ICommand.run
        doImport(_new)
    End Sub

    Public Function tooltip() As String Implements ICommand.tooltip
        Return "Save Energy System"
    End Function

    Public Sub undo() Implements ICommand.undo
        If _
            _old _
            Is _
            Nothing Then
            Dim eoMgr As EnergyObjectManager = New EnergyObjectManager(CmData.dsCarbonMixer)
            eoMgr.RemoveEnergyObject(_new.EnergyObjectName)
        Else
            doImport(_old)
        End If

    End Sub

    Private Sub doImport(
        enObj _
            As EnergyObject)
        ' Nothing does nothing. After the import, the queries refresh before energyObjectModified
        ' is called with the object's name.
        If _
            Not _
             enObj Is _
             Nothing Then
            Dim eom As EnergyObjectManager =
                New EnergyObjectManager(
                    CmData.dsCarbonMixer)
            eom.ImportEnergyObject(enObj, True)
            CmData.UpdateQueries()

            CmData.energyObjectModified(
                enObj.EnergyObjectName)
        End If
    End Sub

    ''' <summary>
    ''' The message matches the branch undo takes: deletion when there was no old version, otherwise
    ''' a revert.
    ''' </summary>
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

End Class
