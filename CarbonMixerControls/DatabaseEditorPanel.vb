' Hosts the editors for database entries and energy objects inside MainPanel, with a long-lived
' SearchAndFilterControl list that stays docked underneath them. Setting ProjectFile sets CmData,
' which resets MainPanel and re-adds the list; the private ds property reads its dataset from that
' CmData, so data must be set before any editor is opened. Each Show method selects the data
' ribbon tab, builds an editor, wires its ResizeMe and RefreshExplorer events to be re-raised from
' this panel, and passes it to ShowControl, which disposes the previous editor. When an editor
' reports an edit, a handler pairs the project's object with the editor's copy in a command and
' raises RunCommand, then EnergyObjectUpdated.
Imports CarbonMixerDataEngine
Imports Common

Public Class DatabaseEditorPanel

#Region " Properties "

    ''' <summary>
    ''' Ribbon tab selected by most of the editor-opening methods; it is dereferenced outside their
    ''' Try blocks, so DataTab must be assigned before they are called.
    ''' </summary>
    Private _dataTab As C1.Win.C1Ribbon.RibbonTab
    ''' <summary>
    ''' Supplies the DesktopPanel that is handed to the energy object and domestic building editors.
    ''' </summary>
    Private _UIConsole As consoleScenariosAndEnergyObjects
    Private _projectFile As ProjectFile
    ''' <summary>
    ''' Written only through the CmData setter, which is also reached from the ProjectFile setter;
    ''' it is the source of the ds dataset.
    ''' </summary>
    Private _cmData As clsCmData
    ''' <summary>
    ''' Replaced each time a domestic building is opened; the Handles clauses below follow the
    ''' current instance, so import and delete events come from the latest one.
    ''' </summary>
    Private WithEvents buildingDomestic As buildingDomestic
    ''' <summary>
    ''' A single instance reused for the panel's lifetime; ShowControl never removes or disposes it,
    ''' so it survives editor swaps.
    ''' </summary>
    Public WithEvents SearchAndFilterControl As New SearchAndFilterControl
#End Region 'Properties

    Public Event ResizeMe()
    Public Event CloseMe()
    Public Event OpenMe()
    Public Event RefreshExplorer()
    Public Event EnergyObjectUpdated()

    ''' <summary>
    ''' The most recent EnergyObjectEditor; the import handlers read its LocalCmData, so they rely
    ''' on it still pointing at the editor that raised the event.
    ''' </summary>
    Private editor As EnergyObjectEditor = Nothing
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        SearchAndFilterControl.DatabaseEditorPanel = Me ' Remember parent so call-back methods can be called as completion
        ' Collapses the sizer's second row so only MainPanel shows until ShowDatabaseEditor opens
        ' it.
        HideSecondPanel()
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' The system argument is not used; the result depends only on whether a ProjectFile has been
    ''' set.
    ''' </summary>
    Public Function CanEdit(ByVal system As EnergySystem) As Boolean
        If (ProjectFile Is Nothing) Then Return False
        Return True
    End Function

#Region " Database Wise Objects "

    ''' <summary>
    ''' Loads a separate dataset from an XML file and lists it in BottomPanel; it is not stored in
    ''' _cmData, so the other editors keep working on the project's data.
    ''' </summary>
    Public Sub ShowDatabaseEditor(ByVal fileName As String)


        RaiseEvent OpenMe()
        ' Rows(1) is the row HideSecondPanel sets to zero; giving it half the sizer's height
        ' reveals the bottom panel.
        C1Sizer1.Grid.Rows(1).Size = c1sizer1.height / 2

        Dim searchFilterControl As New SearchAndFilterControl
        Dim ds As New dsCarbonMixerdb
        ds.ReadXml(fileName)
        Dim loadedCmData As New clsCmData(ds)

        searchFilterControl.CmData = loadedCmData
        searchFilterControl.Dock = DockStyle.Fill

        ' Replaces any list loaded by an earlier call, so only one loaded file is shown at a time.
        BottomPanel.Controls.Clear()
        BottomPanel.Controls.Add(searchFilterControl)

    End Sub
#End Region 'database

#Region " Show Lighting, Glazing & Insulation Editors "
    Public Sub ShowLightingEditor(ByVal name As String)
        ' If ds is Nothing, the lookup below throws and the catch shows the message instead of
        ' opening an editor.
        _dataTab.Selected = True

        Try

            Dim lightingRow As dsCarbonMixerdb.tblLightingRow = ds.tblLighting.GetLightingByName(name)
            Dim lightingEditor As New LightingEditor
            AddHandler lightingEditor.ResizeMe, AddressOf RaiseResizeMe
            AddHandler lightingEditor.RefreshExplorer, AddressOf RaiseRefreshExplorer
            lightingEditor.Initialise(lightingRow, CmData)
            ShowControl(lightingEditor)

        Catch ex As Exception
            MessageBox.Show("Could not open " & name)
        End Try

    End Sub

    Public Sub ShowGlazingEditor(ByVal name As String)
        _dataTab.Selected = True

        Try

            Dim glazingRow As dsCarbonMixerdb.tblGlazingRow = ds.tblGlazing.GetGlazingByName(name)
            Dim glazingEditor As New GlazingEditor
            AddHandler glazingEditor.ResizeMe, AddressOf RaiseResizeMe
            AddHandler glazingEditor.RefreshExplorer, AddressOf RaiseRefreshExplorer
            glazingEditor.Initialise(glazingRow, CmData)
            ShowControl(glazingEditor)

        Catch ex As Exception
            MessageBox.Show("Could not open " & name)
        End Try

    End Sub

    Public Sub ShowInsulationEditor(ByVal name As String)
        ' OpenMe is also raised inside ShowControl, so this path raises it twice.
        RaiseEvent OpenMe()
        _dataTab.Selected = True

        Try

            Dim row As dsCarbonMixerdb.tblInsulationRow = ds.tblInsulation.GetInsulationByName(name)
            Dim editor As New InsulationEditor
            AddHandler editor.ResizeMe, AddressOf RaiseResizeMe
            AddHandler editor.RefreshExplorer, AddressOf RaiseRefreshExplorer
            editor.Initialise(row, CmData)
            ShowControl(editor)

        Catch ex As Exception
            MessageBox.Show("Could not open " & name)
        End Try

    End Sub
#End Region

    Public Sub ShowFuelTableEditor(Optional ByVal name As String = "NEW")
        _dataTab.Selected = True

        Dim fte As New FuelTableEditor
        AddHandler fte.ResizeMe, AddressOf RaiseResizeMe
        AddHandler fte.RefreshExplorer, AddressOf RaiseRefreshExplorer

        ' The comparison is case-sensitive, so only the exact default "NEW" stops here; any other
        ' name goes to Initialise.
        If name.Equals("NEW") Then
            MsgBox("NEW not supported yet")
            Exit Sub
        Else
            fte.Initialise(name, CmData)
            ShowControl(fte)
        End If

    End Sub

    Public Sub ShowSupplierEditor(Optional ByVal supplierName As String = "NEW")

        _dataTab.Selected = True

        Dim editor As New SupplierEditor
        AddHandler editor.ResizeMe, AddressOf RaiseResizeMe
        AddHandler editor.RefreshExplorer, AddressOf RaiseRefreshExplorer

        If supplierName.Equals("NEW") Then
            MsgBox("NEW not supported yet")
            Exit Sub
        Else
            editor.Initialise(supplierName, CmData)
            ShowControl(editor)
        End If

    End Sub

    ''' <summary>
    ''' Resolves the name in a fixed order: the variation-building placeholder, the CmBuilding
    ''' table, the SAP building table, then a general energy object whose editor is chosen by
    ''' EditorType or, failing that, by object type.
    ''' </summary>
    Public Sub ShowEnergyObjectEditor(ByVal energyObjectName As String)


        _dataTab.Selected = True ' Adding an event for the tab changing meant that we ended back up here, but without setting editor = Nothing - check some testing would raise this
        ' Cleared so that a leftover editor from an earlier call cannot pass the Nothing check
        ' further down.
        editor = Nothing

        If energyObjectName = "New Variation Building" Then
            Dim variationBuildingDialog As New VariationBuildingDialog
            variationBuildingDialog.Initialise(_projectFile)
            ' On OK the method calls itself with the new building's name, and that call does the
            ' opening; the outer call then returns either way.
            If variationBuildingDialog.ShowDialog = DialogResult.OK Then
                ' If Ok button has been clicked then open the editor for the new variation building
                ShowEnergyObjectEditor(variationBuildingDialog.NewBuildingName)


            End If
            Exit Sub
        End If

        If (ds.tblCmBuilding.BuildingExists(energyObjectName)) Then
            ' Domestic buildings use buildingDomestic rather than an EnergyObjectEditor, so editor
            ' stays Nothing and edits come back through the ImportCmBuilding handler.
            buildingDomestic = New buildingDomestic
            AddHandler buildingDomestic.ResizeMe, AddressOf RaiseResizeMe
            AddHandler buildingDomestic.RefreshExplorer, AddressOf RaiseRefreshExplorer
            buildingDomestic.Initialise(energyObjectName, UIConsole.DesktopPanel)
            ShowControl(buildingDomestic)
            Exit Sub
        End If

        If (ds.tblSAPBuilding.BuildingExists(energyObjectName)) Then
            editor = New SapBuildingEditor
            AddHandler editor.RefreshExplorer, AddressOf RaiseRefreshExplorer
            ' SAP buildings are imported with the SAP-specific handler and return before the
            ' general energy-object handler is attached.
            AddHandler editor.ImportObjectsEvent, AddressOf ImportSapBuildingToMainCmData
            ShowEditor(editor, energyObjectName)
            Exit Sub
        End If


        Dim eom As New EnergyObjectManager(ds)
        Dim eo As EnergyObject = eom.GetEnergyObjectByName(energyObjectName)
        If (eo Is Nothing) Then
            MessageBox.Show("""" & energyObjectName & """ not specified in database")
            Exit Sub
        End If

        ' A null or empty editor type falls back to choosing the editor by object type; types not
        ' listed leave editor Nothing.
        If eo.MyRow.IsEditorTypeNull() Or String.IsNullOrEmpty(eo.EditorType) Then
            Select Case eo.EnergyObjectType
                Case CarbonMixerDataEngine.EnergyObjectType.Building
                    editor = New CustomBuildingEditor
                Case CarbonMixerDataEngine.EnergyObjectType.PV
                    editor = New CustomPVEditor
                Case CarbonMixerDataEngine.EnergyObjectType.Wind
                    editor = New CustomWindEditor
                Case CarbonMixerDataEngine.EnergyObjectType.SHW
                    editor = New CustomSHWEditor
                Case CarbonMixerDataEngine.EnergyObjectType.Boiler
                    editor = New BoilerEditor
                Case CarbonMixerDataEngine.EnergyObjectType.HeatPump
                    editor = New HeatPumpEditor
                Case CarbonMixerDataEngine.EnergyObjectType.CHP
                    editor = New CHPEditor
            End Select
        Else
            ' Names must match exactly; an unrecognised name leaves editor Nothing and ends at the
            ' warning below.
            Select Case eo.EditorType

                Case "Simple Wind Turbine"
                    editor = New dbEdWindSimple

                Case "Simple PV System"
                    editor = New SimplePVEditor

                Case "Custom PV System"
                    editor = New CustomPVEditor

                Case "Simple SHW System"
                    editor = New SimpleSHWEditor

                Case "SAP Import"
                    editor = New SapBuildingEditor

                Case "Domestic Building"
                    ' Handled like the CmBuilding table case above, but only ResizeMe is wired
                    ' here.
                    buildingDomestic = New buildingDomestic
                    AddHandler buildingDomestic.ResizeMe, AddressOf RaiseResizeMe
                    buildingDomestic.Initialise(energyObjectName, UIConsole.DesktopPanel)
                    ShowControl(buildingDomestic)
                    Exit Sub

            End Select
        End If


        If editor Is Nothing Then
            MessageBox.Show("No editor implemented yet for this type of object.", "System Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Every editor reaching this point, including a SapBuildingEditor chosen by the "SAP
        ' Import" type, is wired to the energy-object import handler.
        AddHandler editor.ImportObjectsEvent, AddressOf ImportEnergyObjectToMainCmData
        ShowEditor(editor, energyObjectName)

    End Sub

    ''' <summary>
    ''' Public entry point that opens the editor for a system by its energy object name.
    ''' </summary>
    Public Sub ShowEditor(ByVal system As EnergySystem)

        RaiseEvent OpenMe()
        ShowEnergyObjectEditor(system.EnergyObjectName)

    End Sub

    ''' <summary>
    ''' Initialise and display the editor in the DatabaseEditorPanel
    ''' </summary>
    ''' <param name="editor"></param>
    ''' <param name="energyObjectName"></param>
    ''' <remarks></remarks>
    Private Sub ShowEditor(ByVal editor As EnergyObjectEditor, ByVal energyObjectName As String)

        RaiseEvent OpenMe()
        AddHandler editor.ResizeMe, AddressOf RaiseResizeMe
        AddHandler editor.RefreshExplorer, AddressOf RaiseRefreshExplorer
        ' Initialised with the project file rather than CmData, so the editor's own LocalCmData is
        ' what the import handlers later compare against.
        editor.initialise(_projectFile, energyObjectName, UIConsole.DesktopPanel)
        ShowControl(editor)
    End Sub

    ''' <summary>
    ''' Clear DatabaseEditorPanel and show specified control
    ''' </summary>
    ''' <param name="control"></param>
    ''' <remarks></remarks>
    Private Sub ShowControl(ByVal control As Control)

        RaiseEvent OpenMe()
        ' Hides every child except the list before the removal pass, so nothing stale flashes
        ' while the new control is added.
        For Each child As Control In MainPanel.Controls
            If child IsNot SearchAndFilterControl Then child.Visible = False
        Next
        ' Earlier editors are removed and disposed, so only the list and the shown control stay in
        ' MainPanel. This check stops the same control from being added twice.
        For i As Integer = MainPanel.Controls.Count - 1 To 0 Step -1
            Dim child As Control = MainPanel.Controls(i)
            If child IsNot control AndAlso child IsNot SearchAndFilterControl Then
                MainPanel.Controls.Remove(child)
                child.Dispose()
            End If
        Next
        If Not MainPanel.Controls.Contains(control) Then
            MainPanel.Controls.Add(control)
        End If


        control.Dock = DockStyle.Fill
        control.Visible = True
        ' The list is raised first and the control second, so the control ends on top while the
        ' list remains docked beneath it.
        SearchAndFilterControl.BringToFront()
        control.BringToFront()
        ' Raises the whole panel above its siblings; HideEditor does the reverse.
        Me.BringToFront()
        RaiseResizeMe()
        control.Focus()

    End Sub

    Private Sub RaiseResizeMe()

        RaiseEvent ResizeMe()

    End Sub

    Private Sub RaiseRefreshExplorer()
        RaiseEvent RefreshExplorer()
    End Sub


#Region " Properties "

    Public Property DataTab() As C1.Win.C1Ribbon.RibbonTab
        Get
            Return _dataTab
        End Get
        Set(ByVal value As C1.Win.C1Ribbon.RibbonTab)
            _dataTab = value
        End Set
    End Property

    Public Property UIConsole() As consoleScenariosAndEnergyObjects
        Get
            Return _UIConsole
        End Get
        Set(ByVal value As consoleScenariosAndEnergyObjects)
            _UIConsole = value
        End Set
    End Property

    Public Property ProjectFile() As ProjectFile
        Get
            Return _projectFile
        End Get
        Set(ByVal value As ProjectFile)
            ' Cascades into the CmData setter, which resets MainPanel; assigning Nothing therefore
            ' leaves the panel empty.
            _projectFile = value
            If (value Is Nothing) Then
                CmData = Nothing
            Else
                CmData = value.CmData
            End If
        End Set
    End Property

    ''' <summary>
    ''' But this is usually only temporarily available - cannot click over to view analysis on the 3D view
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property CmData() As clsCmData
        Get
            Return _cmData
        End Get
        Set(ByVal value As clsCmData)
            _cmData = value
            ' Clearing drops editors bound to the previous data along with the list; the list is
            ' re-added below only when there is new data.
            MainPanel.Controls.Clear()
            If (value Is Nothing) Then
                Exit Property

            End If
            SearchAndFilterControl.CmData = value
            SearchAndFilterControl.Dock = DockStyle.Fill
            MainPanel.Controls.Add(SearchAndFilterControl)
        End Set
    End Property

    Private ReadOnly Property ds() As dsCarbonMixerdb
        Get
            ' Returns Nothing when no data is set; callers that dereference it then throw.
            If (_cmData Is Nothing) Then
                Return Nothing
            End If
            Return _cmData.dsCarbonMixer
        End Get
    End Property

#End Region 'Properties

    Public Sub ShowEditor()
        RaiseEvent OpenMe()
        ' The panel is empty only before any data is set or after CmData is set to Nothing;
        ' otherwise the current contents are kept.
        If (MainPanel.Controls.Count = 0) Then
            ' Show the element list
            ShowControl(SearchAndFilterControl)
        End If
        Me.BringToFront()
    End Sub

    Public Sub HideEditor()
        ' Only changes the z-order; the current editor stays loaded and is shown again by
        ' BringToFront.
        Me.SendToBack()
    End Sub

    ''' <summary>
    ''' This control only raises the command; running it is left to whatever handles the event.
    ''' </summary>
    Public Event RunCommand(ByVal cmd As ICommand)

    Private Sub ImportCmBuildingToMainCmData(ByVal buildingName As String) Handles buildingDomestic.ImportCmBuilding
        ' Looks up the same name in the project's data and in the domestic editor's own data, so
        ' the command holds both the current and the edited building.
        Dim CmBuilding As CmBuilding = _projectFile.CmData.GetCmBuilding(buildingName)
        Dim editorCmBuilding As CmBuilding = buildingDomestic.CmData.GetCmBuilding(buildingName)

        Dim cmd As New CommandEditCmBuilding(_projectFile.CmData, CmBuilding, editorCmBuilding)
        RaiseEvent RunCommand(cmd)
        RaiseEvent EnergyObjectUpdated()

    End Sub

    Private Sub ImportEnergyObjectToMainCmData(ByVal enObjName As String)

        Dim energyObject As EnergyObject = _projectFile.CmData.GetEnergyObject(enObjName)
        ' Reads from the editor field, which is the editor opened most recently through
        ' ShowEnergyObjectEditor.
        Dim editorEnergyObject As EnergyObject = editor.LocalCmData.GetEnergyObject(enObjName)

        Dim cmd As New CommandEditEnergyObject(_projectFile.CmData, energyObject, editorEnergyObject)
        RaiseEvent RunCommand(cmd)
        RaiseEvent EnergyObjectUpdated()

    End Sub

    Private Sub ImportSapBuildingToMainCmData(ByVal enObjName As String)

        Dim sapBuilding As SAPBuilding = _projectFile.CmData.GetSAPBuilding(enObjName)
        Dim editorSapBuilding As SAPBuilding = editor.LocalCmData.GetSAPBuilding(enObjName)

        Dim cmd As New CommandEditSapBuilding(_projectFile.CmData, sapBuilding, editorSapBuilding)
        RaiseEvent RunCommand(cmd)
        RaiseEvent EnergyObjectUpdated()
    End Sub

    ''' <summary>
    ''' Unlike the import handlers, this removes the object directly rather than through RunCommand.
    ''' It removes the object from ds first, raises EnergyObjectUpdated, then tells the project data
    ''' it was deleted and rebuilds its queries.
    ''' </summary>
    Private Sub buildingDomestic_DeleteBuilding(ByVal buildingName As String) Handles buildingDomestic.DeleteBuilding
        Dim eom As New EnergyObjectManager(ds)

        eom.RemoveEnergyObject(buildingName)
        RaiseEvent EnergyObjectUpdated()
        _projectFile.CmData.energyObjectDeleted(buildingName)
        _projectFile.CmData.UpdateQueries()
    End Sub

    ''' <summary>
    ''' Forwards the list's close request to the panel's own listeners.
    ''' </summary>
    Private Sub searchAndFilterControl_CloseMe() Handles SearchAndFilterControl.CloseMe
        RaiseEvent CloseMe()
    End Sub

    Private Sub HideSecondPanel()
        c1sizer1.Grid.Rows(1).Size = 0
    End Sub


    Public Sub addToScenario(ByVal enObj As EnergyObject)

        ' Using disposes the dialog on every path, including the early return on Cancel.
        Using form As New frmAddToScenario
            Dim scenario As CarbonMixerDataEngine.Scenario = CmData.CurrentScenario
            ' Builds the plural label by appending "s" to the type name.
            form.DoSubstitutions(scenario.SiteName, enObj.EnergyObjectType.EnergyObjectTypeName + "s")

            If (form.ShowDialog() = DialogResult.Cancel) Then
                Exit Sub
            End If

            Dim cmd As ICommand = Nothing
            If (form.RadioButton1.Checked = True) Then
                cmd = New CommandAddToCurrentScenario(CmData, enObj.EnergyObjectName, 1)
            ElseIf (form.RadioButton2.Checked = True) Then
                ' Both new-scenario options build the same command and differ only in the final
                ' Boolean flag.
                cmd = New CommandAddToNewScenario(CmData, enObj.EnergyObjectName, enObj.EnergyObjectName, enObj.EnergyObjectType, False)
            ElseIf (form.RadioButton3.Checked = True) Then
                cmd = New CommandAddToNewScenario(CmData, enObj.EnergyObjectName, enObj.EnergyObjectName, enObj.EnergyObjectType, True)
            End If

            RaiseEvent RunCommand(cmd)

            ' After the command is raised, the energy systems at the current scenario's site are
            ' rearranged and all data is refreshed before the confirmation is shown.
            EnergyObjectArranger.arrange(CmData.getEnergySystems(CmData.CurrentScenario.SiteID))
            CmData.Refresh_All(True)

            MsgBox(String.Format("One ""{0}"" system has been added to the scenario ""{1}""", enObj.EnergyObjectName, CmData.CurrentScenario.SiteName))
        End Using
    End Sub

    Public Sub ImportInsulation(ByVal name As String)
        ' Reads from the most recently opened domestic building editor, so one must have been
        ' opened first; the item is copied into the panel's own dataset through BuildingManager.
        Dim cmInsulation As CmInsulation = buildingDomestic.CmData.GetInsulation(name)
        Dim bm As New BuildingManager(CmData.dsCarbonMixer)
        bm.ImportInsulation(cmInsulation, True)
    End Sub

    Public Sub ImportGlazing(ByVal name As String)
        Dim cmGlazing As CmGlazing = buildingDomestic.CmData.GetGlazing(name)
        Dim bm As New BuildingManager(CmData.dsCarbonMixer)
        bm.ImportGlazing(cmGlazing, True)
    End Sub

    Public Sub ImportLighting(ByVal name As String)
        Dim cmLighting As CmLighting = buildingDomestic.CmData.GetLighting(name)
        Dim bm As New BuildingManager(CmData.dsCarbonMixer)
        bm.ImportLighting(cmLighting, True)
    End Sub

End Class
