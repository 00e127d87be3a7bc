' Runs the main form's project lifecycle: startup, opening a project together with its database,
' showing unsaved changes in the title bar, asking to save on close, and recording undo commands.
' The constructor stops if another instance is running. Otherwise it shows a splash screen while
' it builds the ribbon, layout and recent-files list, then opens any project named on the command
' line. LoadProjectAndDatabase first asks CloseCMProject to release the current project, which
' prompts only when the dirty flag is set. It then builds a new ProjectFile, initialises the
' controls and charts that depend on it, and starts a fresh undo history. The cmData, project and
' fileHistory fields are shared by all of these routines.
Imports System.IO
Imports Common
Imports C1.Win.C1Ribbon
Imports CarbonMixerDataEngine
Imports Common.ProjectZipFile
Imports C1.C1Excel
Imports C1.Win.C1FlexGrid
Imports CarbonMixerDataEngine.clsOrangeBar
Imports DbViewer
Imports CarbonMixerControls
Imports CarbonMixer.Extensibility

Partial Public Class frmMain
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Stays Nothing while no project is open, and several methods test it for exactly that case.
    ''' </summary>
    Public WithEvents cmData As CarbonMixerDataEngine.clsCmData   'the main data repository
    Public WithEvents frmEnSys As New CarbonMixerControls.frmEnergySystemInput
    Friend frmScenario As New CarbonMixerControls.frmScenarioInput
    Private WithEvents frmEnergyBalance As frmEnergyBalance
    Private WithEvents frmDbViewer As DbViewer.frmDbViewer
    Private reportViewer As New CarbonMixerReports.ReportViewer
    Private WithEvents frmTempTest As CarbonMixerControls.frmTempTest
    Private WithEvents databaseEditorPanel As CarbonMixerControls.DatabaseEditorPanel
    Private WithEvents viewLayoutState As New CarbonMixerControls.ViewLayoutState
    ''' <summary>
    ''' Ticks every 500 ms once started; saveProject starts it after a save, and onWaitCursorTimeout
    ''' handles each tick.
    ''' </summary>
    Private WithEvents WaitCursorTimer As New System.Windows.Forms.Timer
    ''' <summary>
    ''' Backing field for bProjectDirty. CloseCMProject writes it directly so that clearing the flag
    ''' does not trigger another title refresh.
    ''' </summary>
    Private _bProjectDirty As Boolean = False
    ''' <summary>
    ''' While True, refreshWindowTitle returns without touching the title.
    ''' InitialiseDatabaseDependentItems clears it once the controls are set up.
    ''' </summary>
    Private ignoreDirtyBecauseInitialisingControls As Boolean = False
    Private fileHistory As New FileHistory
    ''' <summary>
    ''' Set when the constructor exits early, so the Shown handler can close a form whose setup was
    ''' never finished.
    ''' </summary>
    Private alreadyRunning As Boolean = False
    Private defaultBackgroundImagePath As String = FileManager.RESOURCES_PATH & "\background.png"
    Private pluginButtons As New Dictionary(Of CarbonMixer.Extensibility.PluginAPI, RibbonButton)
    Private _undoEnabled As Boolean = True
    Public Sub New()
        WaitCursorTimer.Interval = 500
        AddHandler WaitCursorTimer.Tick, AddressOf onWaitCursorTimeout
        Application.DoEvents()

        ' This call is required by the designer.
        InitializeComponent()
        C1CommandDockRight.Hide()

        ' Add any initialization after the InitializeComponent() call.
        If Utils.CountProcesses > 1 Then
            MessageBox.Show("Another Instance of Carbon Mixer is already running", "Multiple Instances Forbidden", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            alreadyRunning = True
            Return
        End If
        Dim frm As New SplashScreen()
        frm.ControlBox = False
        frm.LicenceButton.Visible = False
        frm.Show()
        Application.DoEvents()
        UIConsole.viewLayout = viewLayoutState
        ' Each progress step is followed by DoEvents so the splash screen repaints between slow
        ' initialisation stages.
        frm.ProgressBar1.Value += 1
        Application.DoEvents()
        frm.ProgressBar1.Value += 1
        Application.DoEvents()
        ' Any startup exception is reported without aborting the constructor, so the dock and
        ' slider settings below still apply.
        Try
            createReportButtons()
            frm.ProgressBar1.Value += 1
            Application.DoEvents()
            RibbonTabDeveloperTestArea.Visible = False
            C1DockingTabProperties.TabVisible = False
            InitRecentFiles()
            frm.ProgressBar1.Value += 1
            Application.DoEvents()
            InitFormLayout("")
            frm.ProgressBar1.Value += 1
            Application.DoEvents()
            InitialiseAtProgramStart()
            frm.ProgressBar1.Value += 1
            Application.DoEvents()

            ' The first command-line argument is opened as a project file immediately.
            If My.Application.CommandLineArgs.Count > 0 Then
                LoadProjectAndDatabase(My.Application.CommandLineArgs(0))
            End If
            frm.ProgressBar1.Value += 1
            Application.DoEvents()
        Catch ex As Exception
            Common.mCommon.DisplayError(ex)
        End Try
        ' The right dock takes a fixed share of the form width; for example, a 1000-pixel-wide
        ' form gives a 400-pixel dock.
        Me.C1CommandDockRight.Width = CInt(Me.Width / 2.5)
        Me.C1DockingTabRight.SelectedIndex = 0
        Me.BackgroundFadeSlider.Value = 192

        Me.BringToFront()
        frm.Dispose()
    End Sub
    Private Sub InitRecentFiles()
        Dim fileHistoryFile As String = FileManager.USER_SETTINGS_PATH & "\FileHistory.xml"
        fileHistory.SetFileName(fileHistoryFile)
        ' If the history file cannot be loaded, it is deleted and loaded again so the list starts
        ' empty. A second failure is not caught here.
        Try
            fileHistory.Load()
        Catch ex As Exception
            MsgBox("The recent files list file may be corrupted or unreadable - the recent files list will be cleared and started again. No project data is affected.")
            File.Delete(fileHistoryFile)
            fileHistory.Load()
        End Try
        populateRecentFiles()
    End Sub
    Private Sub ShowTaskScreen() Handles rbTaskHelp.Click
        Dim tsd As New TaskScreenDialog(fileHistory)
        tsd.ShowDialog()
        tsd.Hide()
        tsd.Dispose()
        Me.BringToFront()
        Application.DoEvents()

        ' Skip does nothing when a project is already open. Otherwise it opens the most recent
        ' file, or the new-project template when the history is empty.
        Select Case tsd.Action
            Case TaskScreenDialog.Actions.Skip
                If cmData IsNot Nothing Then
                    Return
                End If
                If fileHistory.MostRecent.Equals(String.Empty) Then
                    Me.LoadProjectAndDatabase(FileManager.NEW_PROJECT_FILE)
                Else
                    LoadProjectAndDatabase(fileHistory.MostRecent)
                End If
            Case TaskScreenDialog.Actions.OpenProject
                ' A chosen file that no longer exists falls back to the normal open dialog.
                If File.Exists(tsd.ProjectFileName) = False Then
                    Me.rbOpen_Click(Me, Nothing)
                Else
                    Me.LoadProjectAndDatabase(tsd.ProjectFileName)
                End If
            Case TaskScreenDialog.Actions.OpenLink
                If tsd.LinkURL.StartsWith("http://") Then
                    Try
                        System.Diagnostics.Process.Start(tsd.LinkURL)
                    Catch ex As Exception
                        MessageBox.Show("Could not open link " & tsd.LinkURL)
                    End Try
                Else
                    Help.ShowHelp(Me.dummyHelpParentForm, (HelpSystem.HelpNamespace), (tsd.LinkURL))
                End If
                ' After a link or help topic is opened, the most recent project is loaded if none
                ' is open yet.
                If cmData Is Nothing Then
                    Me.LoadProjectAndDatabase(fileHistory.MostRecent)
                End If
        End Select
    End Sub
    Private Sub CloseIfMoreThanOneInstance() Handles Me.Shown
        If alreadyRunning Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Every assignment, even to the same value, refreshes the window title.
    ''' </summary>
    Public Property bProjectDirty() As Boolean
        Get
            Return _bProjectDirty
        End Get
        Set(ByVal value As Boolean)
            _bProjectDirty = value
            refreshWindowTitle()
        End Set
    End Property
    ''' <summary>
    ''' Builds the title from the project file name, the user database and the dirty marker. For
    ''' example, Office.cmpx with user database Extra and unsaved changes gives "Carbon Mixer -
    ''' Office.cmpx + Extra *".
    ''' </summary>
    Private Sub refreshWindowTitle()
        If Me.ignoreDirtyBecauseInitialisingControls Then Return
        Dim sNewWindowTitle As String = "Carbon Mixer"
        If cmData Is Nothing Then
            Me.Text = sNewWindowTitle
        Else
            sNewWindowTitle &= " - " & Path.GetFileName(project.ProjectFilePath)
            If String.IsNullOrEmpty(project.UserDatabase) = False Then
                sNewWindowTitle &= " + " & project.UserDatabase
            End If
            If bProjectDirty Then sNewWindowTitle &= " *"
            ' Assigns Text only when the title actually changed, avoiding a redundant update.
            If Not Me.Text = sNewWindowTitle Then
                Me.Text = sNewWindowTitle
            End If
        End If

    End Sub
    ''' <summary>
    ''' The form closes only if CloseCMProject agrees, so cancelling the save prompt keeps the
    ''' application open. If an exception occurs, e.Cancel keeps its incoming value.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            If CloseCMProject() Then
                closeOwnedForms()
                e.Cancel = False
            Else
                e.Cancel = True
            End If
        Catch ex As Exception
            Common.mCommon.DisplayError(ex)
        End Try

    End Sub
    Public Sub LoadProjectAndDatabase(Optional ByVal sProjectFile As String = "")
        ' If the user cancels the save prompt, the current project stays open and nothing new is
        ' loaded.
        If Not CloseCMProject() Then Return

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()


        Try

            ' The path is resolved by getVerifiedProjectFile before ProjectFile reads it.
            sProjectFile = Common.frmMainCommonRoutines.getVerifiedProjectFile(sProjectFile)
            project = New ProjectFile(sProjectFile)
            cmData = project.CmData
            ' An already-open energy balance window is pointed at the new data rather than left on
            ' the old project.
            If Me.IsOpen(Me.frmEnergyBalance) Then
                Me.frmEnergyBalance.ReInitialise(cmData)
            End If

            refreshWindowTitle()
            Application.DoEvents()

            InitialiseDatabaseDependentItems()
            InitialZoomToFitCharts()
            InitFormLayout(sProjectFile)
            SetOrangeBarCursor(System.Windows.Forms.Cursors.SizeAll)
            cmData.Refresh_All(True, True)
            bProjectDirty = False
            ' Templates are kept out of the recent-files list.
            If Not project.isTemplate Then fileHistory.Add(sProjectFile)
        Catch CANCELEX As CancelException
            CloseCMProject()
        Catch ex As Exception
            CloseCMProject()
            dumpExceptionToClipboard(ex)
            MessageBox.Show("Failed to open project " & sProjectFile & " - the file may be in an invalid format,  or may be corrupted.")
        End Try
        ' Runs whether or not loading succeeded. The undo history restarts from the current data,
        ' so undo can never reach back into a previous project.
        populateRecentFiles()
        undoer = New UndoRedo
        undoer.SetInitialState(New CarbonMixerDataInterface(Me).GetCmData)
        updateUndoRedoButtons()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Handles commands raised by cmData. It ignores them until a project has been opened and the
    ''' undo history exists.
    ''' </summary>
    Private Sub addToUndoStack(ByVal cmd As ICommand) Handles cmData.AddToUndoStack

        'undoer won't exist yet if a project hasn't yet been created or opened.
        If cmd Is Nothing Or undoer Is Nothing Then
            Return
        End If

        If TypeOf (cmd) Is CommandDefault Then

            'If this is a default command, then rather than holding copies of the 
            'complete working data tables in memory for undo, we instead simply hold the previous and new
            'property values which can quickly load it over the current
            'value.  Accordingly, the undoer will request that the InputCommand
            'fill in it's old values for each changed property.
            With DirectCast(cmd, CommandDefault)
                AddHandler .SwapCmDataIn, AddressOf RedoCommandDefault
                AddHandler .ConstructPreviousState, AddressOf UndoCommandDefault
            End With
        End If
        undoer.AddToUndoStack(cmd)

        ' The undo and redo buttons are refreshed after every push so their enabled state matches
        ' the stack.
        updateUndoRedoButtons()
    End Sub

    Private Sub InitialiseDatabaseDependentItems()
        ' The editor panel receives the new project before cmData is refreshed and the controls
        ' are initialised.
        DirectCast(UIConsole.DatabaseEditorPanel, CarbonMixerControls.DatabaseEditorPanel).ProjectFile = project
        cmData.Refresh_All()
        ' The user-database buttons are enabled only when the project has a user database, and
        ' import is also disabled for a CDB user database.
        Me.rbRefreshUserDatabase.Enabled = project.hasUserDatabase
        Me.rbImportData.Enabled = project.hasUserDatabase
        If project.isUserDatabaseCDB Then
            Me.rbImportData.Enabled = False
        End If
        Me.rbDetachUserDatabase.Enabled = project.hasUserDatabase
        ' The checkbox holds the inverse of the project's AutoRefreshCarbonMixerDatabase setting.
        Me.AutoRefreshMainDatabaseCheckBox.Checked = Not project.AutoRefreshCarbonMixerDatabase
        Me.AutoSizeCheckbox.Checked = project.AutoSize

        InitialiseCMControls()
        InitialiseRibbonEnergyButtons()
        InitialisePlugins()

        RefreshCMControls()
        ' Cleared last so that title updates resume only after the controls have been initialised.
        ignoreDirtyBecauseInitialisingControls = False
    End Sub
    Private Sub InitialZoomToFitCharts()
        If cmData Is Nothing Then Return
        ' All six charts reload their data before zooming, so each zoom fits the newly loaded
        ' values.
        chtEnergyMonthly.RefreshData(True)
        chtEnergyAnnual.RefreshData(True)
        chtEnergyBreakdown.RefreshData(True)
        chtCO2Monthly.RefreshData(True)
        chtCO2Annual.RefreshData(True)
        chtCO2Breakdown.RefreshData(True)
        chtEnergyMonthly.ZoomToFit(True)
        chtEnergyAnnual.ZoomToFit(True)
        chtEnergyBreakdown.ZoomToFit(True)
        chtCO2Monthly.ZoomToFit(True)
        chtCO2Annual.ZoomToFit(True)
        chtCO2Breakdown.ZoomToFit(True)
    End Sub
    ''' <summary>
    ''' Returns True when nothing is open or the user answered Yes or No. Returns False on Cancel,
    ''' leaving the project untouched.
    ''' </summary>
    Public Function CloseCMProject() As Boolean
        If cmData Is Nothing Then Return True 'nothing to close

        Me.RibbonTabBuildingSite.Selected = True 'put the focus back on the building site tab, because 
        'in cases where it currently resides elsewhere 

        'closes the current database and lets you select a new one 
        Me.Cursor = Cursors.WaitCursor
        Me.SetOrangeBarCursor(Cursors.WaitCursor)
        Dim retval As Boolean = True
        ' shouldSave answers No without asking when there are no unsaved changes.
        Select Case shouldSave()
            Case MsgBoxResult.Yes
                saveProject()
                resetForm()
            Case MsgBoxResult.Cancel
                retval = False
            Case MsgBoxResult.No
                resetForm()
        End Select

        If retval Then
            Me.C1DockingTabSiteView.Text = ""
            refreshWindowTitle()
            ' The recent-files history is written to disk on each successful close.
            fileHistory.Save()
            _bProjectDirty = False
        End If

        Me.Cursor = Cursors.Default
        Me.SetOrangeBarCursor(Cursors.Default)
        Application.DoEvents()
        Return retval
    End Function
    Private Function shouldSave() As MsgBoxResult
        If bProjectDirty = False Then
            Return MsgBoxResult.No
        End If

        Return MsgBox("Do you want to save changes to the project?", MsgBoxStyle.YesNoCancel)
    End Function

    ''' <summary>
    ''' Saves to the given path and adds it to the recent files. It then clears the dirty flag and
    ''' starts WaitCursorTimer instead of restoring the cursor here.
    ''' </summary>
    Private Sub saveProject(ByVal projectFilePath As String)
        Me.Cursor = Cursors.WaitCursor
        project.saveAs(projectFilePath)
        fileHistory.Add(projectFilePath)
        bProjectDirty = False
        refreshWindowTitle()
        populateRecentFiles()
        WaitCursorTimer.Start()

    End Sub
    ''' <summary>
    ''' Suggests the current project's file name and limits choices to .cmpx. Returns Nothing when
    ''' the dialog is cancelled, so callers must check for it.
    ''' </summary>
    Private Function GetSaveAsFileName() As String
        Dim sfd As New SaveFileDialog
        sfd.FileName = System.IO.Path.GetFileName(cmData.sCurrentProjectFilename)
        sfd.Filter = "Carbon Mixer Project Files (*.cmpx)|*.cmpx"
        If sfd.ShowDialog(Me) = System.Windows.Forms.DialogResult.Cancel Then Return Nothing
        Return sfd.FileName
    End Function
End Class
