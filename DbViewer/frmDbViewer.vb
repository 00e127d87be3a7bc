' Shows the tables of a .cdbx or .cmpx database file in an editable C1FlexGrid, and lets the user
' save the file, close it or open another. loadDatabase wraps the file in a DatabaseFile and keeps
' its dataset. openTable binds one table of that dataset to the grid by name, and each toolbar
' button just calls openTable with a fixed table name. The last table shown is remembered, so
' opening another file shows the same table there. Saving sets a flag that the closing handler
' uses to warn a hosting window, and two events pass file changes and the recent-files request to
' whoever owns the form.
Imports C1.Win.C1FlexGrid
Imports CarbonMixerDataEngine
Public Class frmDbViewer

    ''' <summary>
    ''' Stays set after Close clears the dataset, so cmdOpen can still use its fileName as the
    ''' dialog's starting folder.
    ''' </summary>
    Private dbFile As DatabaseFile

    ''' <summary>
    ''' Nothing means no database is open; openTable, Save, Close and Properties test this field
    ''' rather than dbFile.
    ''' </summary>
    Private dsCarbonMixer As dsCarbonMixerdb

    ''' <summary>
    ''' Becomes True only on a save, not on grid edits, and is never reset, so on_Close warns
    ''' whenever any save happened while this form was open.
    ''' </summary>
    Private isDirty As Boolean

    ''' <summary>
    ''' When False, the form is treated as hosted by another window, and on_Close reminds the user
    ''' to refresh the project after a save.
    ''' </summary>
    Public IsStandalone As Boolean = True

    ''' <summary>
    ''' Read only in on_Load, so a host must set it before the form loads; changes after that have
    ''' no effect.
    ''' </summary>
    Public FilePath As String = FileManager.DATA_LIBRARY_PATH & "\CarbonMixerDatabase.cdbx"

    ''' <summary>
    ''' Also the table shown at start; openTable updates it so cmdOpen can reopen the same table in
    ''' a newly loaded file.
    ''' </summary>
    Private _currentTable As String = "tblCmBuilding"


    Private Sub on_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Size = New Size(1200, 600)

        ' There is no Try here, unlike cmdOpen, so a rejected path or a failed load raises its
        ' exception out of the Load handler.
        loadDatabase(FilePath)
        openTable(_currentTable)
        flex.AllowEditing = True
        flex.AutoClipboard = True
    End Sub


    ''' <summary>
    ''' Runs on every close, but the reminder depends on isDirty, which only a save sets.
    ''' </summary>
    Private Sub on_Close() Handles Me.FormClosing
        If isDirty And Not IsStandalone Then
            MsgBox("Data was modified. To reflect these changes in your project you must use the Refresh from Carbon Mixer Database button.")
        End If
    End Sub


    ''' <summary>
    ''' Accepts only paths ending in .cdbx or .cmpx; any other path throws before the current file
    ''' is replaced.
    ''' </summary>
    Protected Sub loadDatabase(ByVal databaseLocation As String)
        ' The check ignores case, like the Open dialog filter: "data.CDBX" is accepted.
        If Not (databaseLocation.EndsWith(".cdbx", StringComparison.OrdinalIgnoreCase) Or databaseLocation.EndsWith(".cmpx", StringComparison.OrdinalIgnoreCase)) Then
            Throw New Exception("Invalid file type")
        End If
        ' If DatabaseFile's constructor throws, dbFile and the dataset still refer to the
        ' previously loaded file.
        dbFile = New DatabaseFile(databaseLocation)
        dsCarbonMixer = dbFile.dsCarbonMixer

        ' The caption names only the file here; openTable adds the table name afterwards.
        setText(System.IO.Path.GetFileName(databaseLocation))
    End Sub


    Private Sub saveDatabase()
        dbFile.save()
        isDirty = True
    End Sub


    Private Sub cmdViewInsulation_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdViewInsulation.Click
        openTable("tblInsulation")
    End Sub


    Private Sub cmdViewLighting_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdViewLighting.Click
        openTable("tblLighting")
    End Sub


    Private Sub cmdViewGlazing_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdViewGlazing.Click
        openTable("tblGlazing")
    End Sub


    Private Sub cmdCmBuilding_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdCmBuilding.Click
        openTable("tblCmBuilding")
    End Sub


    Private Sub cmdSuppliers_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdSuppliers.Click
        openTable("tblSuppliers")
    End Sub


    Private Sub cmdEnergyObjects_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdEnergyObjects.Click
        openTable("tblEnergyObjects")
    End Sub


    Private Sub cmdUnits_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdUnits.Click
        openTable("tblUnits")
    End Sub


    Private Sub cmdProfiles_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdProfiles.Click
        openTable("tblProfiles")
    End Sub


    Private Sub cmdEnergyTypes_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdEnergyTypes.Click
        openTable("tblEnergyTypes")
    End Sub


    Private Sub cmdFuel_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdFuel.Click
        openTable("tblFuel")
    End Sub


    Private Sub cmdSiteEnergyObjects_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdSiteEnergyObjects.Click
        openTable("tblSiteEnergyObjects")
    End Sub


    Private Sub cmdProject_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdProject.Click
        openTable("tblCarbonMixerProject")
    End Sub


    Private Sub cmdSite_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdSite.Click
        openTable("tblSite")
    End Sub


    Private Sub cmdEnergyObjectType_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdEnergyObjectType.Click
        openTable("tblEnergyObjectTypes")
    End Sub


    Private Sub cmdObjectInfoDemandDriven_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdObjectInfoDemandDriven.Click
        openTable("tblObjectInfoDemandDriven")
    End Sub


    Private Sub cmdSapBuilding_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdSapBuilding.Click
        openTable("tblSAPBuilding")
    End Sub


    Private Sub cmdObjectInfoBuilding_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdObjectInfoBuilding.Click
        openTable("tblObjectInfoBuilding")
    End Sub


    Private Sub cmdEnergyProfiles_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdEnergyProfiles.Click
        openTable("tblEnergyProfiles")
    End Sub


    Private Sub cmdCarbonMixerProject_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdCarbonMixerProject.Click
        ' Opens the same table as cmdProject.
        openTable("tblCarbonMixerProject")
    End Sub


    Private Sub cmdFuelTypes_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdFuelTypes.Click
        openTable("tblFuelTypes")
    End Sub


    Private Sub cmdFuelTables_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdFuelTables.Click
        openTable("tblFuelTables")
    End Sub


    Private Sub cmdIncentives_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdIncentives.Click
        openTable("tblIncentives")
    End Sub


    Private Sub cmdObjectInfoPV_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdObjectInfoPV.Click
        openTable("tblObjectInfoPV")
    End Sub

    Private Sub cmdObjectInfoSWH_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdObjectInfoSWH.Click
        openTable("tblObjectInfoSHW")
    End Sub


    Private Sub cmdObjectInfoWind_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdObjectInfoWind.Click
        openTable("tblObjectInfoWind")
    End Sub

    Private Sub cmdBonusCO2_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdBonusCO2.Click
        openTable("tblBonusCO2")
    End Sub


    ''' <summary>
    ''' Binds a table of the open dataset to the grid and updates the caption. It does nothing when
    ''' no database is open. The name is looked up in the dataset's Tables collection, so it must
    ''' match a table name there.
    ''' </summary>
    Private Sub openTable(ByRef tableName As String)
        If dsCarbonMixer Is Nothing Then
            Exit Sub
        End If
        Dim table As DataTable = dsCarbonMixer.Tables(tableName)
        With flex
            .DataSource = table
            .Refresh()
            setText(System.IO.Path.GetFileName(dbFile.fileName), table.TableName)
        End With
        ' Stored after binding, so the name survives a later Close and is reused when cmdOpen
        ' loads another file.
        _currentTable = tableName
    End Sub


    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdSave.Click
        ' Without an open dataset there is nothing bound to write.
        If dsCarbonMixer Is Nothing Then Exit Sub
        Me.saveDatabase()
    End Sub


    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdClose.Click
        ' Cancel leaves the file and grid as they were. No drops the edits by unbinding the
        ' dataset without saving, and Save then has nothing to write.
        If dsCarbonMixer IsNot Nothing AndAlso dsCarbonMixer.HasChanges() Then
            Select Case MsgBox("Database has unsaved changes. Save now? ", MsgBoxStyle.YesNoCancel)
                Case MsgBoxResult.Yes
                    dsCarbonMixer.AcceptChanges()
                    saveDatabase()
                Case MsgBoxResult.No

                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        ' Unbinding the grid and then dropping the dataset makes every dataset check in this form
        ' treat the viewer as closed, while dbFile keeps the old path.
        flex.DataSource = Nothing
        dsCarbonMixer = Nothing
        flex.Refresh()
        ' With both parts empty, the caption is just "DbViewer".
        Me.setText("", "")
    End Sub


    Private Sub cmdProperties_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdProperties.Click
        Dim msg As String = ""
        ' After Close the path is left out even though dbFile still holds it, so the message shows
        ' only the version.
        If Not dsCarbonMixer Is Nothing Then
            msg = msg & "Current database: " & dbFile.fileName & vbNewLine
        End If

        msg = msg & "Version: " & My.Application.Info.Version.ToString

        MsgBox(msg)
    End Sub


    Private Sub cmdOpen_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdOpen.Click
        Dim dlg As New OpenFileDialog()
        dlg.Filter = "Carbon Mixer files (*.cdbx, *.cmpx)|*.cdbx;*.cmpx"
        dlg.FilterIndex = 1
        ' Starts in the folder of the file last loaded. The path is first resolved to a full path,
        ' so a relative fileName still gives a folder.
        dlg.InitialDirectory = System.IO.Path.GetDirectoryName(System.IO.Path.GetFullPath(dbFile.fileName))

        If dlg.ShowDialog() <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If

        Dim filename As String = dlg.FileName
        ' If the file is rejected, a message is shown and FileChanged is not raised.
        Try
            loadDatabase(filename)
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' Raised only after a successful load, and before the grid is rebound.
        RaiseEvent FileChanged(filename)
        ' Shows the table that was open before, so the view stays on the same table in the new
        ' file.
        openTable(_currentTable)

    End Sub

    ''' <summary>
    ''' Handlers receive the path the user chose in the Open dialog.
    ''' </summary>
    Public Delegate Sub FileChangedEventHandler(ByVal filename As String)
    Public Event FileChanged As FileChangedEventHandler

    Public Delegate Sub ShowFrmMainEventHandler()
    ''' <summary>
    ''' Raised by the recent-files button; this form does nothing else in response.
    ''' </summary>
    Public Event ShowFrmMain As ShowFrmMainEventHandler

    Private Sub cmdRecentFiles_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdRecentFiles.Click
        RaiseEvent ShowFrmMain()
    End Sub


    ''' <summary>
    ''' Builds the window caption from up to two parts and skips empty ones: ("a.cdbx", "tblSite")
    ''' gives "DbViewer - a.cdbx - tblSite", and ("", "tblSite") gives "DbViewer - tblSite".
    ''' </summary>
    Private Sub setText(Optional ByVal filename As String = "", Optional ByVal tableName As String = "")
        Dim caption As String = "DbViewer"
        If filename.Length > 0 Then
            caption = caption & " - " & filename
        End If
        If tableName.Length > 0 Then
            caption = caption & " - " & tableName
        End If
        Me.Text = caption

    End Sub

End Class
