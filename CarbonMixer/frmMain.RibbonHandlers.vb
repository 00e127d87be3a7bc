' Ribbon, menu and dialog event handlers for the main form, each turning a click into calls on the
' shared project, cmData, UIConsole and undoer objects. Many handlers change data and then set
' bProjectDirty or refresh the controls, so the dirty flag and the display follow the data.
' Handlers that swap or alter a database first ask the user and save through okToReloadProject,
' then call forceReload, which saves again and reloads the whole project from its file path. Undo
' buttons are greyed out while the database editor is open, through _undoEnabled and
' updateUndoRedoButtons. Several tool windows are kept as single owned instances and are recreated
' only after they have been disposed.
Imports System.ComponentModel

Imports CarbonMixerDataEngine
Imports CarbonMixerDataEngine.dsCarbonMixerdb

Imports Common.mCommon
Imports CarbonMixerControls
Imports TempCurveControls
Imports System.Data.SqlClient
Imports DbViewer

Partial Public Class frmMain
    Inherits C1.Win.C1Ribbon.C1RibbonForm

#Region "File"

    ''' <summary>
    ''' Opens a project from the examples folder; any failure is shown to the user instead of
    ''' escaping the click handler.
    ''' </summary>
    Private Sub rbOpenExample_Click(ByVal sender As Object, ByVal e As EventArgs) Handles rbOpenExample.Click
        Try
            LoadProjectAndDatabase(FileManager.EXAMPLES_PATH)
        Catch ex As Exception
            DisplayError(ex)
        End Try
    End Sub

    Private Sub rbSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbSave.Click
        saveProject()
    End Sub

    Private Sub rbSaveAs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbSaveAs.Click
        ' GetSaveAsFileName gives Nothing when the user gives up, and then nothing is saved.
        Dim fileName As String = GetSaveAsFileName()
        If fileName Is Nothing Then Return
        saveProject(fileName)
    End Sub

    Private Sub rbClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbClose.Click
        Try
            CloseCMProject()
        Catch ex As Exception
            DisplayError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Does nothing when the project is clean. Otherwise the user must either save or stop the
    ''' operation: answering No throws Common.CancelException, so the caller has to expect that
    ''' exception and abandon what it was doing.
    ''' </summary>
    Private Sub askUserWhetherToSaveUnsavedChangesToProject()
        If bProjectDirty Then
            If MessageBox.Show("The project contains unsaved changes, they must be saved before the database can be changed." & vbNewLine & "Save project now?", "Save project?", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                Throw New Common.CancelException
            End If
            saveProject()
        End If
    End Sub

    Private Sub rbConvertCdb_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbConvertCdb.Click
        Try
            FileUpgradeRoutines.ConvertCDBtoCDBX()
        Catch ex As Exception
            DisplayError(ex)
        End Try
    End Sub


    Private Sub rbConvertCmp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbConvertCmp.Click
        FileUpgradeRoutines.ConvertCMPtoCMPX()
    End Sub
#End Region

#Region " CO2 Reports"

    ''' <summary>
    ''' Builds one ribbon button per report configuration. Each button is inserted at index 0, so
    ''' the buttons appear in the reverse of the order in which availableConfigurations.Values is
    ''' enumerated. Both images are read from the resources of the hidden ReportButtonTemplate, so
    ''' changing the template's images in the designer changes every report button.
    ''' </summary>
    Private Sub createReportButtons()
        '' this control is actually just a template to make showing reports easy
        ReportButtonTemplate.Visible = False

        Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        For Each rbConfig As CarbonMixerReports.ReportConfigOptions In _
            CarbonMixerReports.ReportConfigOptions.availableConfigurations.Values
            Dim reportButton As New C1.Win.C1Ribbon.RibbonButton(rbConfig.title)
            reportButton.ToolTip = rbConfig.description
            reportButton.LargeImage = CType(resources.GetObject("ReportButtonTemplate.LargeImage"), System.Drawing.Image)
            reportButton.SmallImage = CType(resources.GetObject("ReportButtonTemplate.SmallImage"), System.Drawing.Image)
            reportButton.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.ImageBeforeText
            ' The button text is later used as the key into availableConfigurations, so a report
            ' only opens if its title equals its key in that collection.
            AddHandler reportButton.Click, AddressOf reportButton_Click
            Me.ReportButtonsRibbonGroup.Items.Insert(0, reportButton)
        Next
    End Sub

    ''' <summary>
    ''' The sender is always one of the buttons made in createReportButtons, so its Text is a report
    ''' title.
    ''' </summary>
    Private Sub reportButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim button As C1.Win.C1Ribbon.RibbonButton = sender
        Dim reportName As String = button.Text
        showReportConfig(reportName)
    End Sub

    ''' <summary>
    ''' Works on the result of clone rather than on the shared entry in availableConfigurations, so
    ''' the user's choices in the dialog act on this copy.
    ''' </summary>
    Private Sub showReportConfig(ByVal reportLabel As String)
        Dim defaultConfigurationOptions As CarbonMixerReports.ReportConfigOptions = _
 CarbonMixerReports.ReportConfigOptions.availableConfigurations(reportLabel).clone
        Dim config As CarbonMixerReports.ReportConfigurationDialog
        Dim report As New CarbonMixerReports.TheReport(cmData, defaultConfigurationOptions, UIConsole)
        config = New CarbonMixerReports.ReportConfigurationDialog
        ' configure returns False when the user backs out, and then no report is generated.
        If Not config.configure(report) Then Return
        Me.Cursor = Cursors.WaitCursor
        ' DoEvents lets the wait cursor appear before the slow report generation starts.
        Application.DoEvents()

        ' The configuration dialog can change project data, so the project is marked dirty only
        ' when it reports that it did.
        If config.userChangedProjectData Then
            bProjectDirty = True
        End If
        reportViewer.display(report.generateReportDocument())
        Me.Cursor = Cursors.Default

    End Sub

#End Region

#Region "Buildings and Scenarios"

    ''' <summary>
    ''' Handles both the ribbon button and the console's NewScenarioClicked event, so both routes go
    ''' through the same dialog.
    ''' </summary>
    Public Sub rbAddScenario_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbAddScenario.Click, UIConsole.NewScenarioClicked
        Try

            '' Set up form 
            With frmScenario
                .Visible = False
                .Text = "New Scenario"
                .isNewScenario = True
                .cmData = cmData
                ' The dialog edits a temporary dummy scenario with a generated name and SiteID -1;
                ' nothing is added to the project until the command below runs.
                .scenarioTemp = Scenario.makeDummyScenario(cmData)
                .scenarioTemp.SiteName = cmData.GetNewScenarioName
                .scenarioTemp.SiteID = -1
                .Synchronise()

                '' Actually show the form
                .ShowDialog()

                '' Do stuff at the end of the calling routine if this is the new root scenario (first in the project)
                Dim rootScenarioCreated = (cmData.scenarios.Count = 1)

                ' Cancel is read from the dialog after it closes; only a confirmed dialog creates
                ' the scenario.
                If Not .Cancel Then
                    ' The scenario is created through RunCommand with a command object, taking its
                    ' name, description and baseline values from the dialog's temporary scenario.
                    Dim CreateScenario_command As New CommandAddNewScenario(cmData, .scenarioTemp.SiteName, .scenarioTemp.ScenarioDescription, .scenarioTemp.Baseline, .scenarioTemp.BaselineName)
                    RunCommand(CreateScenario_command)

                    ' The new scenario is made current through the SiteID of the temporary
                    ' scenario, read only after the command has run.
                    UIConsole.SetCurrentScenario(frmScenario.scenarioTemp.SiteID)


                End If
            End With
        Catch ex As Exception
            DisplayError(ex)
        End Try
    End Sub
#End Region

#Region " Help"

    ''' <summary>
    ''' One hidden parent form is created the first time and reused by every help handler; each
    ''' handler opens the help file named by HelpSystem.HelpNamespace.
    ''' </summary>
    Private Sub rbHelpMain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbHelpMain.Click
        If Me.dummyHelpParentForm Is Nothing Then
            Me.dummyHelpParentForm = New Form
        End If
        ' Opens the help at its table of contents; the handlers below open a single topic page
        ' instead.
        Help.ShowHelp(Me.dummyHelpParentForm, Me.HelpSystem.HelpNamespace, HelpNavigator.TableOfContents)
    End Sub


    Private Sub rbHelpFamiliarisation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbHelpFamiliarisation.Click
        If Me.dummyHelpParentForm Is Nothing Then
            Me.dummyHelpParentForm = New Form
        End If
        Help.ShowHelp(Me.dummyHelpParentForm, Me.HelpSystem.HelpNamespace, "Familiarisation01.htm")
    End Sub

    Private Sub rbHelpSelfAssessment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbHelpSelfAssessment.Click
        If Me.dummyHelpParentForm Is Nothing Then
            Me.dummyHelpParentForm = New Form
        End If
        Help.ShowHelp(Me.dummyHelpParentForm, Me.HelpSystem.HelpNamespace, "SelfAssessment.htm")
    End Sub

    Private Sub rbHelpDatabases_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbHelpDatabases.Click
        If Me.dummyHelpParentForm Is Nothing Then
            Me.dummyHelpParentForm = New Form
        End If
        Help.ShowHelp(Me.dummyHelpParentForm, Me.HelpSystem.HelpNamespace, "Databases.htm")
    End Sub

    Private Sub rbHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbHelpAbout.Click
        ' The splash screen serves as the About box; its progress bar and loading label are hidden
        ' because nothing is loading.
        Dim splashScreen As New SplashScreen
        With splashScreen
            .ProgressBar1.Visible = False
            .LoadingLabel.Visible = False
            .ShowDialog()
        End With
    End Sub

#End Region

#Region "Diagnostics"

    Private Sub rbEnergyBalance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbEnergyBalance.Click
        ' Only one energy balance window exists at a time; a new one is made and given cmData only
        ' when none exists or the old one has been disposed.
        If Me.frmEnergyBalance Is Nothing OrElse Me.frmEnergyBalance.IsDisposed Then
            Me.frmEnergyBalance = New frmEnergyBalance
            Me.frmEnergyBalance.Initialise(cmData)
            ' As an owned form it stays above the main form and is minimised and closed with it.
            Me.AddOwnedForm(Me.frmEnergyBalance)
        End If
        Me.frmEnergyBalance.Show()

    End Sub

    ''' <summary>
    ''' Clearing the reference on disposal lets the next click build a fresh window.
    ''' </summary>
    Private Sub EnergyBalanceWindow_Disposed() Handles frmEnergyBalance.Disposed
        Me.RemoveOwnedForm(Me.frmEnergyBalance)
        Me.frmEnergyBalance = Nothing
    End Sub

#End Region

#Region "Database editor tab"


    ''' <summary>
    ''' Leaving the database editor brings back the building site tab and turns undo back on.
    ''' </summary>
    Private Sub databaseEditorPanel_CloseMe() Handles databaseEditorPanel.CloseMe
        Me.RibbonTabBuildingSite.Selected = True
        Me._undoEnabled = True
        updateUndoRedoButtons()
    End Sub

    ''' <summary>
    ''' Undo and redo are switched off while the database editor is open, and the ribbon buttons are
    ''' greyed at once.
    ''' </summary>
    Private Sub databaseEditorPanel_OpenMe() Handles databaseEditorPanel.OpenMe
        Me._undoEnabled = False
        updateUndoRedoButtons()
    End Sub


    ''' <summary>
    ''' Sets the left panel to the editor's preferred width plus 50, kept to at least half the form
    ''' and at most the form width less 300; the right dock gets what remains. Example with a
    ''' 1200-wide form: preferred 400 gives 450, raised to the 600 minimum, dock 600; preferred 1000
    ''' gives 1050, cut to the 900 maximum, dock 300. When the form is narrower than 600 the minimum
    ''' exceeds the maximum and the maximum wins, because it is applied last.
    ''' </summary>
    Private Sub databaseEditorPanel_ResizeMe() Handles databaseEditorPanel.ResizeMe
        '' the form has asked to be resized to fit its preferred sized. 
        '' want to resize so nothing important is obscured already

        Dim leftPanel As Integer = UIConsole.PreferredEditorSize.Width + 50

        '' minimum size, half of carbon mixer
        Dim leftPanelMinimum As Integer = Me.Width / 2

        If leftPanel < leftPanelMinimum Then leftPanel = leftPanelMinimum

        '' maximum size, width of carbon mixer form - width of results form
        Dim leftPanelMax As Integer = Me.Width - 300

        If leftPanel > leftPanelMax Then leftPanel = leftPanelMax

        C1CommandDockRight.Width = Me.Width - leftPanel


        Me.UIConsole.ResizeForEditor()
    End Sub
    ''' <summary>
    ''' Any saved change from the editor marks the project dirty and refreshes the mixer controls.
    ''' </summary>
    Private Sub energyObjectUpdated() Handles databaseEditorPanel.EnergyObjectUpdated

        bProjectDirty = True
        Me.RefreshCMControls()
    End Sub
#End Region

#Region " File history"
    ''' <summary>
    ''' The right pane is rebuilt from scratch each time: a heading and separator, then at most ten
    ''' files, newest first, numbered from 1.
    ''' </summary>
    Private Sub populateRecentFiles()
        '' clear out the list of recent files
        Me.RibbonApplicationMenu1.RightPaneItems.ClearAndDisposeItems()
        Dim fileCount As Integer = 1
        addRecentFilesHeading()
        ' The history list is walked from its end, which holds the most recent file; fileCount
        ' passes 10 after the tenth button, which stops the loop.
        For reportingIndex As Integer = Me.fileHistory.FileNames.Count - 1 To 0 Step -1
            Dim fileName As String = Me.fileHistory.FileNames(reportingIndex)
            addRecentFileButton(fileCount, fileName)
            fileCount += 1
            If fileCount > 10 Then Exit For
        Next
    End Sub
    Private Sub addRecentFilesHeading()
        Dim ribbonLabel As New C1.Win.C1Ribbon.RibbonLabel
        ribbonLabel.Text = "Recent Files"
        Dim ribbonLabelListItem As New C1.Win.C1Ribbon.RibbonListItem
        ribbonLabelListItem.Items.Add(ribbonLabel)
        Dim ribbonSeparator As New C1.Win.C1Ribbon.RibbonSeparator
        Dim ribbonSeparatorListItem As New C1.Win.C1Ribbon.RibbonListItem
        ribbonSeparatorListItem.Items.Add(ribbonSeparator)
        Me.RibbonApplicationMenu1.RightPaneItems.Add(ribbonLabelListItem)
        Me.RibbonApplicationMenu1.RightPaneItems.Add(ribbonSeparatorListItem)
    End Sub

    ''' <summary>
    ''' The button shows only "number: file name", while the full path goes into Description and the
    ''' tooltip; the click handler reads the path back from the list item's Description.
    ''' </summary>
    Private Sub addRecentFileButton(ByVal fileNum As Integer, ByVal fileName As String)
        Dim recentFileButton As New C1.Win.C1Ribbon.RibbonButton
        recentFileButton.Text = String.Format("{0}: {1}", fileNum, System.IO.Path.GetFileName(fileName))
        recentFileButton.Description = fileName
        ' IDs are zero-padded to two digits, for example RecentFileButton03 and RecentFileItem03.
        recentFileButton.ID = String.Format("RecentFileButton{0:00}", fileNum)
        recentFileButton.ToolTip = fileName

        Dim recentFileListItem As New C1.Win.C1Ribbon.RibbonListItem
        recentFileListItem.Items.Add(recentFileButton)
        recentFileListItem.ID = String.Format("RecentFileItem{0:00}", fileNum)
        recentFileListItem.Description = fileName

        Me.RibbonApplicationMenu1.RightPaneItems.Add(recentFileListItem)
        ' The click handler sits on the list item, not on the inner button, which is why
        ' recentFile_click casts its sender to RibbonListItem.
        AddHandler recentFileListItem.Click, AddressOf recentFile_click
    End Sub

    Private Sub recentFile_click(ByVal sender As Object, ByVal e As EventArgs)
        Dim f As C1.Win.C1Ribbon.RibbonListItem = sender
        LoadProjectAndDatabase(f.Description)
    End Sub

#End Region

#Region " Mixer "

    ''' <summary>
    ''' Empty handler for the console's RefreshCMControls event; the parameterless RefreshCMControls
    ''' called elsewhere in this file is a separate overload.
    ''' </summary>
    Private Sub RefreshCMControls(ByVal sender As Object, ByVal e As System.EventArgs) Handles UIConsole.RefreshCMControls
    End Sub

    Private Sub AutoSizeCheckbox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoSizeCheckbox.CheckedChanged
        If cmData Is Nothing Then Exit Sub
        ' The flag is stored only when the project has at least one site row, but the data is
        ' refreshed either way.
        If cmData.dsCarbonMixer.tblSite.Count > 0 Then
            project.AutoSize = AutoSizeCheckbox.Checked
        End If
        cmData.Refresh_All(True, True)

    End Sub

    ''' <summary>
    ''' Writes into the first project row, so the project table must hold a row; the column receives
    ''' the opposite of the check box state, and the project is marked dirty.
    ''' </summary>
    Private Sub AutoRefreshMainDatabaseCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoRefreshMainDatabaseCheckBox.CheckedChanged
        If cmData Is Nothing Then Exit Sub
        Dim projectRow As DataRow

        projectRow = cmData.dsCarbonMixer.tblCarbonMixerProject.Rows(0)
        projectRow("AutoRefreshCarbonMixerDatabase") = Not AutoRefreshMainDatabaseCheckBox.Checked
        bProjectDirty = True

    End Sub

#End Region

    ''' <summary>
    ''' With the site layout shown the right dock takes the form width divided by 2.5 (400 of a
    ''' 1000-wide form), otherwise three quarters (750).
    ''' </summary>
    Private Sub viewLayoutState_LayoutChanged() Handles viewLayoutState.LayoutChanged
        If viewLayoutState.DisplaySiteLayout Then
            Me.C1CommandDockRight.Width = Me.Width / 2.5
        Else
            Me.C1CommandDockRight.Width = Me.Width * 0.75
        End If

        If viewLayoutState.DisplayResults = False Then
            Me.C1DockingTabRight.Hide()
        Else
            Me.C1DockingTabRight.Show()
        End If

        ' The site tab caption is refreshed after every layout change.
        UpdateTabText()

    End Sub

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.C1CommandDockRight.Width = Me.Width / 2.5
        Me.C1DockingTabRight.SelectedIndex = 0
        Me.C1CommandDockRight.Show()

        Me.C1CommandDockRight.Width = Me.Width / 2.5

        Me.rbUndo.Enabled = False
        Me.rbRedo.Enabled = False

        ' Assigning the console's editor panel to the databaseEditorPanel field is what connects
        ' its CloseMe, OpenMe, ResizeMe and EnergyObjectUpdated events to the handlers in this
        ' file.
        databaseEditorPanel = UIConsole.DatabaseEditorPanel
        UIConsole.DatabaseEditorPanel.UIConsole = Me.UIConsole
        UIConsole.DatabaseEditorPanel.DataTab = Me.RibbonTabData

        ' The energy system form is given the same editor panel instance as the console.
        frmEnSys.DatabaseEditorPanel = UIConsole.DatabaseEditorPanel
        C1Ribbon1.Minimized = True

        '' If the application is opened with an argument, just ignore the task screen altogether
        If My.Application.CommandLineArgs.Count = 0 Then
            ' The task screen is skipped when the program is started with a command-line argument.
            ShowTaskScreen()
        End If

    End Sub

#Region " refresh databases "

    ''' <summary>
    ''' The project is saved before the overwrite and saved and reloaded from disk afterwards
    ''' through forceReload, so the screen rebuilds from the saved file.
    ''' </summary>
    Private Sub rbRefreshMainDatabase_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles rbRefreshMainDatabase.Click
        If Not okToReloadProject("refreshing database") Then Exit Sub
        Dim oldCursor As Cursor = Me.Cursor
        Me.Cursor = Cursors.WaitCursor
        ' Search and filter refreshing is stopped around the bulk overwrite from the main database
        ' and resumed straight after.
        CarbonMixerControls.SearchAndFilterControl.StopRefreshing()
        project.overwriteWithDataFromMainDatabase()
        CarbonMixerControls.SearchAndFilterControl.ResumeRefreshing()
        bProjectDirty = True
        cmData.Refresh_All(True, True)
        Me.Cursor = oldCursor
        forceReload()

    End Sub

    ''' <summary>
    ''' Same sequence as the main database refresh, but without pausing the search and filter
    ''' refresh.
    ''' </summary>
    Private Sub rbRefreshUserDatabase_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles rbRefreshUserDatabase.Click
        If Not okToReloadProject("refreshing database") Then Exit Sub
        Dim oldCursor As Cursor = Me.Cursor
        Me.Cursor = Cursors.WaitCursor
        project.overwriteWithDataFromUserDatabase()
        bProjectDirty = True
        cmData.Refresh_All(True, True)
        Me.Cursor = oldCursor
        forceReload()
    End Sub

    ''' <summary>
    ''' The attach itself happens in dlgOpenDatabase_FileOk once the user picks a file; clearing
    ''' FileName first stops the last choice from being offered again.
    ''' </summary>
    Private Sub rbSelectUserDatabase_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles rbSelectUserDatabase.Click
        If Not okToReloadProject("attaching database") Then Exit Sub

        dlgOpenDatabase.FileName = ""
        dlgOpenDatabase.ShowDialog()

    End Sub
    ''' <summary>
    ''' Detaching is followed by a save and full reload so nothing still shows data from the
    ''' detached database.
    ''' </summary>
    Private Sub rbDetachUserDatabase_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles rbDetachUserDatabase.Click
        If Not okToReloadProject("detaching database") Then Exit Sub
        project.detachUserDatabase()
        forceReload()
    End Sub

    ''' <summary>
    ''' When the project keeps the user database somewhere other than where it was picked, the user
    ''' is told it will be copied, warned if the copy will overwrite an existing file, and may
    ''' cancel. Cancelling only skips the attach; the dialog itself still closes.
    ''' </summary>
    Private Sub dlgOpenDatabase_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dlgOpenDatabase.FileOk
        Application.DoEvents()
        Dim sourceFile As String = dlgOpenDatabase.FileName
        Dim destinationFile As String = project.getDestinationForUserDatabase(sourceFile)

        If destinationFile <> sourceFile Then
            Dim message As String = "The selected file ({0}) will be copied to your project folder. If you would like it to be available to all projects you should move it to {1}"
            message = String.Format(message, sourceFile, FileManager.USER_DATA_LIBRARY_PATH)

            Dim icon As MessageBoxIcon = MessageBoxIcon.Information

            If IO.File.Exists(destinationFile) Then
                icon = MessageBoxIcon.Warning
                message = message & vbCrLf & String.Format(". The existing file {0} will be overwritten.", destinationFile)
            End If

            Dim userResponse As DialogResult = MessageBox.Show(message, "Database file will be copied to project folder", MessageBoxButtons.OKCancel, icon)
            If userResponse = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
        End If


        Try
            ' The attach uses the file the user picked; a failure while setting or reloading is
            ' reported as an unreadable database.
            project.setUserDatabase(dlgOpenDatabase.FileName)
            forceReload()

        Catch ex As Exception
            failedToReadDatabase(ex, dlgOpenDatabase.FileName)
        End Try
        ' Cleared so the next open dialog starts empty.
        dlgOpenDatabase.FileName = ""

    End Sub

#Region "Import Data"

    ''' <summary>
    ''' The project is saved before the dialog opens; the import runs in dlgImportData_FileOk.
    ''' </summary>
    Private Sub rbImportData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbImportData.Click
        If Not okToReloadProject("importing data") Then Exit Sub
        dlgImportData.FileName = ""
        dlgImportData.ShowDialog()
    End Sub

    Private Sub dlgImportData_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dlgImportData.FileOk
        ' The chosen name is kept in a local before the dialog's FileName is cleared, so the
        ' import and any error message still use it.
        Dim fileName As String = dlgImportData.FileName
        dlgImportData.FileName = ""
        Try
            project.importDataIntoUserDatabase(fileName)
            forceReload()
        Catch ex As Exception
            failedToReadDatabase(ex, fileName)
        End Try


    End Sub
#End Region

    ''' <summary>
    ''' Puts the full exception chain on the clipboard for the user to paste, then shows a short
    ''' message with the file name.
    ''' </summary>
    Private Sub failedToReadDatabase(ByVal e As Exception, ByVal fileName As String)
        dumpExceptionToClipboard(e)
        MessageBox.Show("Failed to open database " & fileName & " - the file may be in an invalid format, missing, or corrupted.")
    End Sub

    Private Sub dumpExceptionToClipboard(ByVal e As Exception)
        Clipboard.Clear()
        Clipboard.SetText(Clipboard.GetText & describeException(e))
    End Sub

    ''' <summary>
    ''' Builds message and stack trace, then recurses into each inner exception with a dashed line
    ''' before it, so an exception with one inner exception gives two blocks split by one dashed
    ''' line.
    ''' </summary>
    Private Function describeException(ByVal e As Exception) As String
        Return e.Message & vbCrLf & e.StackTrace & _
        If(e.InnerException Is Nothing, "", vbCrLf & "----------------------------------------------" & describeException(e.InnerException))
    End Function


    ''' <summary>
    ''' Returns False when the user cancels; otherwise the result is whatever saveProject returns,
    ''' so the caller goes on only after a save that reports success.
    ''' </summary>
    Private Function okToReloadProject(ByVal operationDescription As String) As Boolean
        Dim message As String
        message = "Project will be automatically saved after " & operationDescription
        If MessageBox.Show(message, "Save project", MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.Cancel Then
            Return False
        End If
        Return saveProject()
    End Function

    ''' <summary>
    ''' Saves first, so the reload from ProjectFilePath reads the current state rather than the last
    ''' save.
    ''' </summary>
    Private Sub forceReload()
        saveProject()
        LoadProjectAndDatabase(project.ProjectFilePath)
    End Sub

#End Region

    ''' <summary>
    ''' The save dialog has no filter, so any file name the user types is passed on.
    ''' </summary>
    Private Sub rbSaveDatabaseAs_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles rbSaveDatabaseAs.Click
        Dim saveDialog As SaveFileDialog = New SaveFileDialog
        If saveDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            project.saveDatabaseAs(saveDialog.FileName)
        End If
    End Sub


    Private Sub rbDatabaseViewer_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles rbDatabaseViewer.Click
        ' A single viewer instance is kept, made again only after disposal, and marked as not
        ' standalone because it runs inside this program.
        If Me.frmDbViewer Is Nothing OrElse Me.frmDbViewer.IsDisposed Then
            Me.frmDbViewer = New DbViewer.frmDbViewer()
            Me.AddOwnedForm(Me.frmDbViewer)
            Me.frmDbViewer.IsStandalone = False
        End If
        Me.frmDbViewer.Show()
    End Sub

    Private Sub rbDatabaseViewer1_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles rbDatabaseViewer1.Click

        ' The temperature test window follows the same one-instance, owned-form pattern as the
        ' viewer.
        If Me.frmTempTest Is Nothing OrElse Me.frmTempTest.IsDisposed Then
            Me.frmTempTest = New CarbonMixerControls.frmTempTest()
            Me.AddOwnedForm(Me.frmTempTest)
        End If
        Me.frmTempTest.Show()

    End Sub



    ''' <summary>
    ''' Only read-only projects need handling; for those the user must save a copy, and a save that
    ''' does not succeed sets cancel so the caller stops. For a writable project cancel is left as
    ''' it was.
    ''' </summary>
    Private Sub UIConsole_SavedProjectRequired(ByRef cancel As Boolean) Handles UIConsole.SavedProjectRequired
        If Not project.isReadOnly Then Exit Sub
        MessageBox.Show("You must first save a copy of this readonly file.")
        If Not saveProject() Then
            cancel = True
            Return
        End If
    End Sub

#Region "Ribbon Undo/Redo"

    ''' <summary>
    ''' After the undo step the undoer is paused while queries and controls are refreshed and
    ''' resumed before the buttons are recounted; redo below follows the same order.
    ''' </summary>
    Private Sub rbUndo_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles rbUndo.Click
        undoer.Undo()
        undoer.Pause()
        cmData.UpdateQueries()
        RefreshCMControls()
        undoer.Unpause()
        updateUndoRedoButtons()
    End Sub

    Private Sub rbRedo_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles rbRedo.Click
        undoer.Redo()
        undoer.Pause()
        cmData.UpdateQueries()
        RefreshCMControls()
        undoer.Unpause()
        updateUndoRedoButtons()
    End Sub

    ''' <summary>
    ''' _undoEnabled overrides everything, greying both buttons while the editor is open. With no
    ''' undoer the buttons keep their current state. Otherwise each label shows its stack size, for
    ''' example "Undo (3)", and a button is enabled only when its stack is not empty.
    ''' </summary>
    Private Sub updateUndoRedoButtons()
        If Not _undoEnabled Then
            Me.rbUndo.Enabled = False
            Me.rbRedo.Enabled = False
            Exit Sub
        End If

        If Me.undoer Is Nothing Then Exit Sub
        Me.rbUndo.Text = "Undo (" & undoer.UndoStackSize.ToString & ")"
        Me.rbRedo.Text = "Redo (" & undoer.RedoStackSize.ToString & ")"

        Me.rbUndo.Enabled = undoer.UndoStackSize > 0
        Me.rbRedo.Enabled = undoer.RedoStackSize > 0

        Me.rbUndo.ToolTip = undoer.UndoTooltip()
        Me.rbRedo.ToolTip = undoer.RedoTooltip()

    End Sub

#End Region

    ''' <summary>
    ''' Hands the slider's current value directly to the desktop panel's background fade.
    ''' </summary>
    Private Sub BackgroundFadeSlider_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles BackgroundFadeSlider.Scroll
        UIConsole.DesktopPanel.SetBackgroundFade(BackgroundFadeSlider.Value)
    End Sub

    ''' <summary>
    ''' Returning to the building site tab hides the editor, forces the layout to be applied again
    ''' and turns undo back on.
    ''' </summary>
    Private Sub RibbonTabBuildingSite_Select(ByVal sender As Object, ByVal e As System.EventArgs) Handles RibbonTabBuildingSite.Select
        UIConsole.HideDatabaseEditor()
        viewLayoutState.ForceLayoutChange()
        _undoEnabled = True
        updateUndoRedoButtons()

    End Sub
    Private Sub RibbonTabData_Select(ByVal sender As Object, ByVal e As System.EventArgs) Handles RibbonTabData.Select
        UIConsole.ShowDatabaseEditor()
    End Sub


    ''' <summary>
    ''' Lets the user pick a .cdbx database file and opens it in the editor panel; cancelling the
    ''' dialog does nothing.
    ''' </summary>
    Private Sub rbEditUserDatabase_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim openFileDlg As New OpenFileDialog
        openFileDlg.Filter = "Carbon Mixer database files(*.cdbx )|*.cdbx"
        If openFileDlg.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub

        UIConsole.DatabaseEditorPanel.ShowDatabaseEditor(openFileDlg.FileName)

    End Sub

    ''' <summary>
    ''' Shows the search control's context menu at the current mouse position, converted to
    ''' coordinates on this form.
    ''' </summary>
    Private Sub NewEnergyObjectButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewEnergyObjectButton.Click
        UIConsole.DatabaseEditorPanel.SearchAndFilterControl.ContextMenuStrip.Show(Me, Me.PointToClient(MousePosition))
    End Sub

#Region "Orange bar"
    '
    '   OrangeBar code:
    '
    Private Sub C1DockingTabSiteView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1DockingTabSiteView.DoubleClick
        ' Double-clicking the site view tab toggles the site layout; the other tabs below toggle
        ' the results instead and update the caption.
        viewLayoutState.superToggleSiteLayout()
    End Sub

    Private Sub C1DockingTabSite_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1DockingTabSite.DoubleClick, C1DockingTabComparisons.DoubleClick, C1DockingTabProperties.DoubleClick, C1DockingTabFuel.DoubleClick
        viewLayoutState.superToggleResults()
        UpdateTabText()
    End Sub

    ''' <summary>
    ''' The caption is blank while no data is loaded, otherwise it shows the current scenario's site
    ''' name.
    ''' </summary>
    Private Sub UpdateTabText()
        If cmData Is Nothing Then
            C1DockingTabSiteView.Text = ""
            Exit Sub
        End If
        C1DockingTabSiteView.Text = cmData.CurrentScenario.SiteName

    End Sub
#End Region

#Region "Get quotes"
    Private Sub rbRequestQuotes_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles rbGetQuotes.Click
        Dim quotesDialog As New GetQuotesDialog
        ' The dialog is handed cmData through its ShowDialog overload.
        quotesDialog.ShowDialog(cmData)
    End Sub

#End Region


#Region "Set cursor stuff"
    '
    '   SetCursor stuff
    '
    Private Sub SetOrangeBarCursor(ByVal Cursor As Cursor)
        C1DockingTabSiteView.Cursor = Cursor
        C1DockingTabSite.Cursor = Cursor
        C1DockingTabComparisons.Cursor = Cursor
        C1DockingTabFuel.Cursor = Cursor
        C1DockingTabProperties.Cursor = Cursor
        ' Only when the orange bar shows the move cursor is the console's cursor set back to the
        ' default.
        If Cursor = Cursors.SizeAll Then
            UIConsole.Cursor = Cursors.Default
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Collects product pages for the energy objects placed on sites: each object's own URL, then,
    ''' when a building row matches the object's name, the URLs of its lighting, glazing and
    ''' insulation products. Objects without a URL are skipped entirely, including their building
    ''' products. The HashSet opens each address at most once.
    ''' </summary>
    Private Sub rbProductWebPages_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbProductWebPages.Click
        Dim productWebsites As New HashSet(Of String)
        With cmData.dsCarbonMixer
            For Each siteEnergyObject As dsCarbonMixerdb.tblSiteEnergyObjectsRow In .tblSiteEnergyObjects.Rows
                Dim energyObjectCommon As dsCarbonMixerdb.tblEnergyObjectsRow = siteEnergyObject.tblEnergyObjectsRow

                If energyObjectCommon.IsUrlNull Then
                    Continue For
                End If

                productWebsites.Add(siteEnergyObject.tblEnergyObjectsRow.Url)

                Dim carbonMixerBuilding As dsCarbonMixerdb.tblCmBuildingRow = _
                    .tblCmBuilding.FindByEnergyObjectName(energyObjectCommon.EnergyObjectName)


                If carbonMixerBuilding Is Nothing Then
                    Continue For
                End If

                If Not carbonMixerBuilding.IsPrimaryLightingSystemNull Then
                    ' getProductURL can give Nothing; it may enter the set, but isWebAddress
                    ' rejects it later.
                    productWebsites.Add(getProductURL(carbonMixerBuilding.PrimaryLightingSystem, .tblLighting))
                End If
                If Not carbonMixerBuilding.IsSecondaryLightingSystemNull Then
                    productWebsites.Add(getProductURL(carbonMixerBuilding.SecondaryLightingSystem, .tblLighting))
                End If
                If Not carbonMixerBuilding.IsGlazingTypeNull Then
                    productWebsites.Add(getProductURL(carbonMixerBuilding.GlazingType, .tblGlazing))
                End If
                If Not carbonMixerBuilding.IsRoofInsulationTypeNull Then
                    productWebsites.Add(getProductURL(carbonMixerBuilding.RoofInsulationType, .tblInsulation))
                End If
                If Not carbonMixerBuilding.IsWallsInsulationTypeNull Then
                    productWebsites.Add(getProductURL(carbonMixerBuilding.WallsInsulationType, .tblInsulation))
                End If
                If Not carbonMixerBuilding.IsFloorInsulationTypeNull Then
                    productWebsites.Add(getProductURL(carbonMixerBuilding.FloorInsulationType, .tblInsulation))
                End If

            Next
        End With

        ' Only an empty set gives the message; a set holding just unusable entries ends quietly.
        If productWebsites.Count = 0 Then
            MessageBox.Show("No product web pages were found for your project.")
            Return
        End If

        Dim firstTime As Boolean = True
        ' Only absolute http or https addresses are launched. After the first successful launch
        ' the loop waits three seconds before opening the rest, and a failed launch is ignored.
        For Each website As String In productWebsites
            If Not isWebAddress(website) Then
                Continue For
            End If
            Try
                Process.Start(website)
                If firstTime Then
                    System.Threading.Thread.Sleep(3000)
                    firstTime = False
                End If
            Catch ex As Exception
                '' Do nuffing
            End Try

        Next
    End Sub

    ''' <summary>
    ''' An address without a scheme cannot be parsed as absolute and is rejected, as are parsed
    ''' addresses with other schemes such as file.
    ''' </summary>
    Private Function isWebAddress(ByVal address As String) As Boolean
        Dim parsed As Uri = Nothing
        If Not Uri.TryCreate(address, UriKind.Absolute, parsed) Then Return False
        Return parsed.Scheme = Uri.UriSchemeHttp OrElse parsed.Scheme = Uri.UriSchemeHttps
    End Function

    ''' <summary>
    ''' Single quotes in the name are doubled for the DataTable.Select filter, so Architect's Choice
    ''' becomes Name='Architect''s Choice'. Only the first matching row is used; no match or a null
    ''' URL gives Nothing.
    ''' </summary>
    Private Function getProductURL(ByVal productName As String, ByVal table As DataTable) As String
        Dim rows() As DataRow = table.Select("Name='" & Replace(productName, "'", "''") & "'")
        If rows.Length = 0 Then Return Nothing
        If rows(0).IsNull("URL") Then Return Nothing
        Return rows(0).Field(Of String)("URL")

    End Function

    Private Sub NewVariationBuildingButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NewVariationBuildingButton.Click
        databaseEditorPanel.ShowEnergyObjectEditor("New Variation Building")
    End Sub
    ''' <summary>
    ''' Toggles the undoer, and the button text always names the action the next click will perform.
    ''' </summary>
    Private Sub rbToggleUndo_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles rbToggleUndo.Click
        If undoer.IsEnabled Then
            undoer.Disable()
            rbToggleUndo.Text = "Enable Undo"
        Else
            undoer.Enable()
            rbToggleUndo.Text = "Disable Undo"
        End If
        updateUndoRedoButtons()
    End Sub

End Class
