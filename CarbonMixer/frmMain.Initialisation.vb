' Manages the main window's project lifecycle: preparing the window at program start, switching
' the ribbon and docking panes between the no-project and project-open layouts, binding every
' chart and panel to the shared cmData, and pushing data changes back out to all of them. A
' project is opened through LoadProjectAndDatabase, edited through commands that RunCommand
' executes and records on the undoer stack, and saved or discarded through saveProject and
' resetForm. cmData, bProjectDirty, undoer and pluginButtons are shared by these methods. cmData
' must be set before InitialiseCMControls or InitialiseRibbonEnergyButtons runs, because both use
' it directly.
Imports CarbonMixer.Extensibility
Imports C1.Win.C1Ribbon
Imports CarbonMixerControls
Imports CarbonMixerDataEngine
Imports Common
Imports Common.mCommon


Partial Public Class frmMain
    Inherits C1.Win.C1Ribbon.C1RibbonForm


    ''' <summary>
    ''' Saves to the project's own path, except when the project is read-only; then a new path is
    ''' taken from GetSaveAsFileName. False is returned only when that path comes back as Nothing,
    ''' and in that case nothing is saved.
    ''' </summary>
    Private Function saveProject() As Boolean
        Dim filePath = project.ProjectFilePath
        If project.isReadOnly Then
            filePath = GetSaveAsFileName()
            If filePath Is Nothing Then
                Return False
            End If
        End If
        ' Calls the overload that takes a path. True is returned once that call returns.
        saveProject(filePath)
        Return True
    End Function

    ''' <summary>
    ''' Returns the window to its no-project state. ClearCarbonMixerEnvironment drops cmData, and
    ''' InitFormLayout("") disables the project UI. Because cmData is now Nothing, RefreshCMControls
    ''' returns at its first check. A fresh UndoRedo discards the previous project's history.
    ''' </summary>
    Private Sub resetForm()
        Me.Text = "Carbon Mixer"
        ClearCarbonMixerEnvironment()

        InitFormLayout("")
        RefreshCMControls()
        UIConsole.ClearIcons()
        undoer = New UndoRedo
        updateUndoRedoButtons()
    End Sub

    ''' <summary>
    ''' Stopping the timer makes this run once per start. DoEvents lets the cursor change show
    ''' before any further work.
    ''' </summary>
    Private Sub onWaitCursorTimeout(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.Default
        WaitCursorTimer.Stop()
        Application.DoEvents()
    End Sub

    Friend Sub ClearCarbonMixerEnvironment()
        '------------------------------------------------------------------------------------------
        'PURPOSE:        This resets all of the data in any show Carbon Mixer forms and charts.
        '------------------------------------------------------------------------------------------

        frmScenario.Hide()
        frmEnSys.Hide()
        UIConsole.ClearIcons()

        'Carbon Mixer Building Site Controls
        Try
            ' Any exception from the lookup or the removal is swallowed, so clearing works whether
            ' or not an "Energy Items" group is present.
            RibbonTabBuildingSite.Groups.Remove(RibbonTabBuildingSite.Groups("Energy Items"))
        Catch ex As Exception

        End Try

        ' Handlers that react to data changes, such as RefreshCMControls, check cmData for Nothing
        ' and return when it is cleared.
        If Not (cmData Is Nothing) Then
            cmData = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Runs once at program start. Owning frmScenario and frmEnSys ties them to this window and
    ''' puts them in OwnedForms for closeOwnedForms. Each chart selector is then bound to its sizer
    ''' and given checkbox labels. Some boxes are unchecked, and unused boxes are hidden. For
    ''' example, the annual balance selector is left showing only Energy and CO2.
    ''' </summary>
    Private Sub InitialiseAtProgramStart()

        AddOwnedForm(frmScenario)
        AddOwnedForm(frmEnSys)

        CommandHolderForRightClickMenus = CreateCommandHolderForRightClickMenus()

        chartSelectorCompSummary.sizer = C1SizerCompSummary
        chartSelectorCompSummary.CheckBox1.Text = "CO2"
        chartSelectorCompSummary.CheckBox2.Text = "Non-ren"
        chartSelectorCompSummary.CheckBox3.Text = "Capital £"
        chartSelectorCompSummary.CheckBox4.Text = "Annual £"
        chartSelectorCompSummary.CheckBox5.Text = "Payback"

        chartSelectorCompSummary.CheckBox2.Checked = False
        chartSelectorCompSummary.CheckBox4.Checked = False
        chartSelectorCompSummary.CheckBox5.Checked = False

        ChartSelectorCompBreakdown.sizer = C1SizerCompBreakdown
        ChartSelectorCompBreakdown.CheckBox1.Text = "CO2"
        ChartSelectorCompBreakdown.CheckBox2.Text = "Non-ren"
        ChartSelectorCompBreakdown.CheckBox3.Text = "Capital £"
        ChartSelectorCompBreakdown.CheckBox4.Text = "Annual £"
        ChartSelectorCompBreakdown.CheckBox5.Text = "Overheating"

        ChartSelectorCompBreakdown.CheckBox2.Checked = False
        ChartSelectorCompBreakdown.CheckBox4.Checked = False
        ChartSelectorCompBreakdown.CheckBox5.Checked = False

        ChartSelectorBalanceMonthly.sizer = C1SizerBalanceMonthly
        ChartSelectorBalanceMonthly.HalfHeightChart = 1
        ChartSelectorBalanceMonthly.CheckBox1.Text = "Changes"
        ChartSelectorBalanceMonthly.CheckBox2.Text = "Energy"
        ChartSelectorBalanceMonthly.CheckBox3.Text = "CO2"

        ChartSelectorBalanceMonthly.CheckBox1.Checked = False
        ChartSelectorBalanceMonthly.CheckBox4.Checked = False
        ChartSelectorBalanceMonthly.CheckBox4.Visible = False
        ChartSelectorBalanceMonthly.CheckBox5.Checked = False
        ChartSelectorBalanceMonthly.CheckBox5.Visible = False

        ChartSelectorBalanceAnnual.sizer = C1SizerBalanceAnnual
        ChartSelectorBalanceAnnual.CheckBox1.Text = "Energy"
        ChartSelectorBalanceAnnual.CheckBox2.Text = "CO2"

        ChartSelectorBalanceAnnual.CheckBox3.Checked = False
        ChartSelectorBalanceAnnual.CheckBox4.Checked = False
        ChartSelectorBalanceAnnual.CheckBox3.Visible = False
        ChartSelectorBalanceAnnual.CheckBox4.Visible = False
        ChartSelectorBalanceAnnual.CheckBox5.Checked = False
        ChartSelectorBalanceAnnual.CheckBox5.Visible = False

        ChartSelectorBalanceBreakdown.sizer = C1SizerBalanceBreakdown
        ChartSelectorBalanceBreakdown.CheckBox1.Text = "Energy"
        ChartSelectorBalanceBreakdown.CheckBox2.Text = "CO2"

        ChartSelectorBalanceBreakdown.CheckBox3.Checked = False
        ChartSelectorBalanceBreakdown.CheckBox4.Checked = False
        ChartSelectorBalanceBreakdown.CheckBox3.Visible = False
        ChartSelectorBalanceBreakdown.CheckBox4.Visible = False
        ChartSelectorBalanceBreakdown.CheckBox5.Checked = False
        ChartSelectorBalanceBreakdown.CheckBox5.Visible = False

        ChartSelectorFuel.sizer = C1SizerFuel
        ChartSelectorFuel.CheckBox1.Text = "Summary"
        ChartSelectorFuel.CheckBox2.Text = "Breakdown"
        ChartSelectorFuel.CheckBox3.Text = "Feed-in tariff"

        ChartSelectorFuel.CheckBox4.Checked = False
        ChartSelectorFuel.CheckBox4.Visible = False
        ChartSelectorFuel.CheckBox5.Checked = False
        ChartSelectorFuel.CheckBox5.Visible = False
    End Sub

    'Sets up the command holder that does not change (UI Console adds to this one which gets cleared)
    Private Function CreateCommandHolderForRightClickMenus() As C1.Win.C1Command.C1CommandHolder
        ' If creating a new command holder for this form throws, the holder already associated
        ' with the form is used instead.
        Try
            Return C1.Win.C1Command.C1CommandHolder.CreateCommandHolder(Me)
        Catch ex As Exception
            Return C1.Win.C1Command.C1CommandHolder.CommandHolderByForm(Me)
        End Try
    End Function

    Private Sub closeOwnedForms()
        ' Includes frmScenario and frmEnSys, which were added as owned forms at program start.
        For Each frm In Me.OwnedForms  'OWNED Forms method
            frm.Close()
        Next
    End Sub

    ''' <summary>
    ''' An empty or Nothing file name means no project. In that case the desktop background is
    ''' reset, file-dependent buttons and all ribbon tabs are disabled, the ribbon is minimised, the
    ''' console closes and the right dock is hidden. Any other name enables everything and shows the
    ''' first docking page.
    ''' </summary>
    Friend Sub InitFormLayout(ByVal sFilename As String)
        SetOrangeBarCursor(Cursors.Default)
        If String.IsNullOrEmpty(sFilename) Then
            UIConsole.setDesktopBackgroundImage(defaultBackgroundImagePath)
        End If

        ' VB string comparison treats Nothing as equal to "", so a Nothing name also counts as no
        ' file here, matching the IsNullOrEmpty test above.
        Dim fileExists As Boolean = (sFilename <> "")

        rbClose.Enabled = fileExists
        rbSave.Enabled = fileExists
        rbAppMenu_ImportData.Enabled = fileExists
        rbSaveAs.Enabled = fileExists
        rbEnergyBalance.Enabled = fileExists

        If sFilename = "" Then
            Me.C1Ribbon1.Minimized = True
            For Each tab As C1.Win.C1Ribbon.RibbonTab In C1Ribbon1.Tabs
                tab.Enabled = False
            Next
            viewLayoutState.showOnlySiteLayout()
            UIConsole.Close()
            C1DockingTabRight.Hide()
            For Each dtPage As C1.Win.C1Command.C1DockingTabPage In C1DockingTabRight.TabPages
                dtPage.Enabled = False
            Next
            ' Lets the minimised ribbon and hidden dock repaint before the caller continues.
            Application.DoEvents()

        Else
            For Each tab As C1.Win.C1Ribbon.RibbonTab In C1Ribbon1.Tabs
                tab.Enabled = True
            Next

            C1Ribbon1.Minimized = False
            ' Pumps messages so the ribbon has expanded before the console views are shown.
            Application.DoEvents()

            'Make all the UI Console tabs visible
            viewLayoutState.showAll()

            For Each dtPage As C1.Win.C1Command.C1DockingTabPage In C1DockingTabRight.TabPages
                dtPage.Enabled = True
            Next
            C1DockingTabRight.TabPages.Item(0).Visible = True
            C1DockingTabRight.Show()
            Application.DoEvents()
        End If
        ' Sizes the right dock to 40% of the form width; for example, a 1000-pixel form gives 400.
        ' A fractional result is rounded when it is converted to an integer width.
        C1CommandDockRight.Width = Me.Width / 2.5
    End Sub

    ''' <summary>
    ''' Requires cmData to be loaded. Each annual, monthly and breakdown host chart receives a newly
    ''' created inner chart that has already been initialised with cmData. The comparison charts are
    ''' initialised by chart type with identical extra arguments, and only the fuel and feed-in
    ''' tariff charts pass True. UIConsole is initialised last and receives both owned forms.
    ''' </summary>
    Friend Sub InitialiseCMControls()
        'tells the DatabaseEditorPanel which UserControl to assign its properties to
        frmEnSys.DatabaseEditorPanel = UIConsole.DatabaseEditorPanel
        Dim energyAnnual As CarbonMixerControls.chtEnergyAnnual
        Dim co2Annual As CarbonMixerControls.chtCO2Annual
        Dim energyMonthly As CarbonMixerControls.chtEnergyMonthly
        Dim co2Monthly As CarbonMixerControls.chtCO2Monthly
        Dim energyBreakdown As CarbonMixerControls.chtEnergyAnnualBreakdown
        Dim co2Breakdown As CarbonMixerControls.chtCO2AnnualBreakdown
        cmScenariosDetails.Initialise(cmData)

        With chtEnergyAnnual
            energyAnnual = New CarbonMixerControls.chtEnergyAnnual
            energyAnnual.Initialise(cmData)
            .Initialise(energyAnnual, False)
        End With
        With chtCO2Annual
            co2Annual = New CarbonMixerControls.chtCO2Annual
            co2Annual.Initialise(cmData)
            .Initialise(co2Annual, False)
        End With
        With chtEnergyMonthly
            energyMonthly = New CarbonMixerControls.chtEnergyMonthly
            energyMonthly.Initialise(cmData)
            .Initialise(energyMonthly, False)
        End With
        With chtCO2Monthly
            co2Monthly = New CarbonMixerControls.chtCO2Monthly
            co2Monthly.Initialise(cmData)
            .Initialise(co2Monthly, False)
        End With
        With chtEnergyBreakdown
            energyBreakdown = New CarbonMixerControls.chtEnergyAnnualBreakdown
            energyBreakdown.Initialise(cmData)
            .Initialise(energyBreakdown, False)
        End With
        With chtCO2Breakdown
            co2Breakdown = New CarbonMixerControls.chtCO2AnnualBreakdown
            co2Breakdown.Initialise(cmData)
            .Initialise(co2Breakdown, False)
        End With
        ChtThumbnails.Initialise(cmData)

        ChtCO2Comp.Initialise(cmData, chartType.ChtType.TotalCO2, False, 40, -40)
        ChtFossilComp.Initialise(cmData, chartType.ChtType.TotalFossil, False, 40, -40)
        ChtPayback.Initialise(cmData, chartType.ChtType.Payback, False, 40, -40)
        ChtCosts.Initialise(cmData, chartType.ChtType.Costs, False, 40, -40)
        ChtCapital.Initialise(cmData, chartType.ChtType.CapitalCosts, False, 40, -40)

        ChtCO2CompBreakdown.Initialise(cmData, chartType.ChtType.CO2Breakdown, False, 40, -40)
        ChtFossilCompBreakdown.Initialise(cmData, chartType.ChtType.FossilBreakdown, False, 40, -40)
        ChtOverheatingBreakdown.Initialise(cmData, chartType.ChtType.OverheatingBreakdown, False, 40, -40)
        ChtCostsBreakdown.Initialise(cmData, chartType.ChtType.CostsBreakdown, False, 40, -40)
        ChtCapitalBreakdown.Initialise(cmData, chartType.ChtType.CapitalBreakdown, False, 40, -40)

        ChtCarbonMixerFuelBreakdown.Initialise(cmData, chartType.ChtType.tblFuelOutputs01, True, 40, -40)
        chtCarbonMixerFuel.Initialise(cmData, chartType.ChtType.tblFuelOutputs02, True, 40, -40)
        ChtCarbonMixerFeedInTariff.Initialise(cmData, chartType.ChtType.tblFITOutputs, True, 40, -40)

        cmPropertiesTree.Initialise(cmData)

        Call UIConsole.Initialise(cmData, frmScenario, frmEnSys)

    End Sub

    ''' <summary>
    ''' Clears the button map and both ribbon groups before rebuilding them, so repeated calls do
    ''' not duplicate buttons.
    ''' </summary>
    Private Sub InitialisePlugins()
        pluginButtons.Clear()
        rgPlugins.Items.ClearAndDisposeItems()
        rgBuildingRegs.Items.ClearAndDisposeItems()
        For Each plugin In Plugins.PluginsCollection
            Dim btn As New RibbonButton
            pluginButtons.Add(plugin, btn)
            With btn
                .TextImageRelation = TextImageRelation.Overlay
                .Text = plugin.buttonText
                .ToolTip = plugin.buttonTooltip
                ' Plugins without their own image get the generic plug icon.
                If plugin.buttonImage Is Nothing Then
                    .LargeImage = My.Resources.plug_32x32
                Else
                    .LargeImage = plugin.buttonImage
                End If

                ' Buttons are routed by their text. Any text containing "Building Regs" or "Code
                ' for Sustainable Homes" goes to the Building Regs group; all others go to the
                ' general plugins group.
                If plugin.buttonText.Contains("Building Regs") Or plugin.buttonText.Contains("Code for Sustainable Homes") Then
                    rgBuildingRegs.Items.Add(btn)
                Else
                    rgPlugins.Items.Add(btn)
                End If
                AddHandler btn.Click, AddressOf PluginButton_Click
            End With
        Next
    End Sub


    ''' <summary>
    ''' Finds the plugin whose stored button is the sender, comparing by reference, and runs it on
    ''' the data from CarbonMixerDataInterface.
    ''' </summary>
    Private Sub PluginButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim clickedButton As RibbonButton = sender

        For Each plugin In pluginButtons.Keys
            Dim btn = pluginButtons(plugin)
            If clickedButton Is btn Then
                Dim interrogation As New CarbonMixerDataInterface(Me)
                Dim result As clsCmData = plugin.execute(interrogation.GetCmData)
                ' Cancelled and NoAction change nothing. Success writes the returned data back and
                ' records it for undo, but only when the result is not Nothing. Failure shows the
                ' plugin's message. Any other status does nothing.
                Select Case plugin.status
                    Case PluginStatus.Cancelled, PluginStatus.NoAction 'no action required
                    Case PluginStatus.Success
                        If Not result Is Nothing Then
                            interrogation.PutCmData(result)
                            ' Every successful plugin run is recorded under the "Building Regs
                            ' Analysis" label, whichever plugin ran.
                            Me.addToUndoStack(New CommandDefault(result, "Building Regs Analysis"))
                        End If
                    Case PluginStatus.Failure
                        MsgBox("Plugin status: " & plugin.status.ToString() & vbCrLf _
                            & "Message: " & plugin.message, MsgBoxStyle.OkOnly, "Plugin failure")
                End Select
            End If
        Next

    End Sub

    ' Function to add energy system buttons to the Carbon Mixer ribbon
    Private Sub InitialiseRibbonEnergyButtons()

        ' Buttons to remove are collected first, because removing items while enumerating the same
        ' collection would break the For Each.
        Dim energySystemsButtonsToRemove As New List(Of RibbonItem)

        For Each rb As RibbonItem In rgEnergySystems.Items
            ' Only buttons tagged when they were created here are removed, so designer-placed
            ' items in the group survive.
            If rb.Tag = "EnergySystemButton" Then
                energySystemsButtonsToRemove.Add(rb)
            End If
        Next

        For Each button In energySystemsButtonsToRemove
            rgEnergySystems.Items.Remove(button)
        Next

        EnergySystemsButtonPlaceholder.Visible = False

        ' The hidden placeholder stays in the group as the anchor for inserting the new buttons.
        Dim buttonInsertionIndex = rgEnergySystems.Items.IndexOf(EnergySystemsButtonPlaceholder)

        Dim energyObjectTypes = EnergyObjectType.List
        ' Walks the list backwards and inserts each button at the same index, which keeps the
        ' final order the same as the list. For example, types A, B, C are inserted as C, then B,
        ' then A, giving A, B, C before the placeholder.
        For ii As Integer = (energyObjectTypes.Count - 1) To 0 Step -1
            Dim objectType = energyObjectTypes.Item(ii)
            ' GridExport never gets a button.
            If CType(objectType, ExtendedEnum) = EnergyObjectType.GridExport Then
                Continue For
            End If

            Dim count As Integer
            ' Only types for which this call leaves count above zero get a button.
            cmData.UpdateQryAvailableEnergyObjects(objectType.ToString, count)

            If count > 0 Then
                Dim rb As New RibbonButton
                With rb
                    .Text = objectType.EnergyObjectTypeName
                    .LargeImage = DesktopScenario.getDefaultEnergyObjectIcon(objectType)
                    .TextImageRelation = TextImageRelation.Overlay
                    .ToolTip = "Click to add " + objectType.EnergyObjectTypeName
                    .Tag = "EnergySystemButton"
                    rgEnergySystems.Items.Insert(buttonInsertionIndex, rb)
                    AddHandler .Click, AddressOf EnergySystemBtn_Click
                End With
            End If
        Next
    End Sub

    ''' <summary>
    ''' Maps the button text back to a type, so the button's Text must stay equal to
    ''' EnergyObjectTypeName.
    ''' </summary>
    Private Sub EnergySystemBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim rb As RibbonButton = sender
        Dim typ As EnergyObjectType = EnergyObjectType.fromString(rb.Text)
        UIConsole.frmEnSysNew(typ)
    End Sub

    ''' <summary>
    ''' Adds the system to the current scenario in cmData and sets xPos to -1. The console data is
    ''' refreshed before the new entry is handed to UIConsole.
    ''' </summary>
    Public Function addEnergyObjectToCurrentScenario(energyObjectName As String, Optional quantity As Double = 1, Optional label As String = Nothing) As EnergySystem
        Dim entry As EnergySystem = cmData.AddEnergySystemToCurrentScenario(energyObjectName, quantity, label)
        entry.xPos = -1
        UIConsole.RefreshData()
        UIConsole.addEnergySystem(entry)
        Return entry
    End Function


    Private Sub UIConsole_DataMadeDirty() Handles UIConsole.DataMadeDirty
        bProjectDirty = True
    End Sub

    ''' <summary>
    ''' Both the console and the database editor panel route commands here. Each command is run, the
    ''' tab text is updated, the project is marked dirty, and the command is then pushed onto the
    ''' undo stack.
    ''' </summary>
    Private Sub RunCommand(cmd As ICommand) Handles UIConsole.RunCommand, databaseEditorPanel.RunCommand
        cmd.run()
        Me.UpdateTabText()
        bProjectDirty = True
        addToUndoStack(cmd)

    End Sub

    ''' <summary>
    ''' A Nothing replacement leaves the current data untouched.
    ''' </summary>
    Private Sub RedoCommandDefault(ByVal replacement As clsCmData)
        If Not replacement Is Nothing Then
            Dim mgr As New CarbonMixerDataInterface(Me)
            mgr.PutCmData(replacement)
        End If
    End Sub

    Private Sub UndoCommandDefault()
        ' When GeneratePreviousState returns Nothing there is no earlier state, and the data is
        ' left as it is.
        Dim replacement As clsCmData = undoer.GeneratePreviousState
        If Not replacement Is Nothing Then
            Dim mgr As New CarbonMixerDataInterface(Me)
            mgr.PutCmData(replacement)
        End If
    End Sub

    ''' <summary>
    ''' Raised by both the console and cmData. Any refresh marks the project dirty. The console and
    ''' editor panel are refreshed first, then the tab text, every chart, the property tree and the
    ''' owned forms. The energy-balance form is refreshed only if it is open, and the balance
    ''' indicators are updated last.
    ''' </summary>
    Private Sub RefreshCMControls() Handles UIConsole.RefreshCMControls, cmData.RefreshCMControls
        '-------------------------------------------------------------------------------------------
        'PURPOSE:        To refresh the controls, data and charts in Carbon Mixer
        '-------------------------------------------------------------------------------------------

        If cmData Is Nothing Then Exit Sub

        bProjectDirty = True

        Application.DoEvents() 'forces cm forms and charts to show itself

        UIConsole.RefreshData()
        UIConsole.DatabaseEditorPanel.SearchAndFilterControl.RefreshData()  'ensures database object values table gets updated
        UpdateTabText()
        ChtThumbnails.RefreshData()

        chtEnergyMonthly.RefreshData(False)
        chtEnergyAnnual.RefreshData(False)
        chtEnergyBreakdown.RefreshData(False)
        chtCO2Monthly.RefreshData(False)
        chtCO2Annual.RefreshData(False)
        chtCO2Breakdown.RefreshData(False)

        ChtCO2Comp.RefreshData(False)
        ChtFossilComp.RefreshData(False)
        ChtPayback.RefreshData(False)
        ChtCosts.RefreshData(False)
        ChtCapital.RefreshData(False)

        ChtCO2CompBreakdown.RefreshData(False)
        ChtFossilCompBreakdown.RefreshData(False)
        ChtOverheatingBreakdown.RefreshData(False)
        ChtCostsBreakdown.RefreshData(False)
        ChtCapitalBreakdown.RefreshData(False)

        chtCarbonMixerFuel.RefreshData(False)
        ChtCarbonMixerFuelBreakdown.RefreshData(False)
        ChtCarbonMixerFeedInTariff.RefreshData(False)

        cmPropertiesTree.RefreshData()

        frmScenario.RefreshData()
        frmEnSys.RefreshData()
        If IsOpen(Me.frmEnergyBalance) Then Me.frmEnergyBalance.RefreshData()
        updateForEnergyBalance()
    End Sub

    Private Function IsOpen(ByRef form As Form) As Boolean
        ' A form that is Nothing or disposed counts as not open.
        Return Not (form Is Nothing OrElse form.IsDisposed)
    End Function

    Private Sub updateForEnergyBalance()
        'This method ensures there's consitency between the UI elements and the application state
        'THE UI SHOULD ALWAYS REFLECT THE APPLICATION STATE //

        'update the Show Balance button
        updateEnergyBalanceButtonIcon()

        updateScenarioNameBar()

    End Sub

    Private Sub updateEnergyBalanceButtonIcon()
        With rbEnergyBalance
            ' Dereferences cmData without a check. Here it is reached only through
            ' RefreshCMControls, after that method's Nothing check.
            If cmData.isCurrentScenarioBalanced Then
                .LargeImage = My.Resources.tick_green_32x32
                .SmallImage = My.Resources.tick_green2_small
            Else
                .LargeImage = My.Resources.exclaim_large
                .SmallImage = My.Resources.exclaim_small
            End If
        End With
    End Sub

    Private Sub updateScenarioNameBar()
        With C1DockingTabSiteView
            If Not cmData.isCurrentScenarioBalanced Then
                ' Appends to whatever text the tab already has, so each unbalanced call adds the
                ' warning again. In RefreshCMControls, UpdateTabText runs earlier in the same
                ' pass.
                .Text &= " - WARNING, out of balance"
            End If
        End With
    End Sub

    Private Sub rbNew_Click(sender As Object, e As System.EventArgs) Handles rbNew.Click
        Try
            ' Starts a new project from the FileManager.NEW_PROJECT_FILE path. Errors are shown
            ' through DisplayError instead of propagating.
            LoadProjectAndDatabase(FileManager.NEW_PROJECT_FILE)
        Catch ex As Exception
            DisplayError(ex)
        End Try
    End Sub

    Private Sub rbOpen_Click(sender As Object, e As System.EventArgs) Handles rbOpen.Click
        Try
            ' An empty name is passed to LoadProjectAndDatabase for Open, unlike the new-project
            ' path used by New.
            LoadProjectAndDatabase("")
        Catch ex As Exception
            DisplayError(ex)
        End Try
    End Sub

End Class
