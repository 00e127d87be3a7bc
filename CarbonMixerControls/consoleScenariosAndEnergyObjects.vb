' A user control that hosts a scenario desktop, a database editor panel, a tree view and two
' grids, and keeps them in step with one shared clsCmData object. Initialise must run first: it
' stores the data object, wires the editor panel and a new DesktopScenario into the desktop panel,
' and hands the data to the grids and the tree. Selection and edit events from the desktop, tree,
' grids and energy system form become ICommand objects raised through RunCommand, or DataMadeDirty
' notices, and are followed by grid and display refreshes. A sizer grid lays out the panes as
' fractions of its own total size.
Imports CarbonMixerDataEngine
Imports C1.Win.C1TrueDBGrid
Imports System.Drawing

Public Class consoleScenariosAndEnergyObjects

    Private cmdata As clsCmData
    Friend WithEvents frmEnSys_ As CarbonMixerControls.frmEnergySystemInput
    Private bHideEnergyIcons As Boolean = False


#Region " Code for repositioning cmControls when form is resized "
    Public Event RefreshCMControls(ByVal sender As Object, ByVal e As EventArgs)
    Public Event DataMadeDirty()
    Public Event RunCommand(ByVal cmd As ICommand)
    Public Event SavedProjectRequired(ByRef cancel As Boolean)
    Public Event NewScenarioClicked(ByVal sender As Object, ByVal e As EventArgs)


    Const CtrlMask As Byte = &H8


#End Region

    ''' <summary>
    ''' Method to initialise the console controls by passing in the clsCmData class
    ''' </summary>
    ''' <param name="cmDataPassedIn">clsCmData - main object for the application</param>
    Public Sub Initialise(ByRef cmDataPassedIn As clsCmData, ByRef frmScenario As CarbonMixerControls.frmScenarioInput, ByRef frmEnSys As CarbonMixerControls.frmEnergySystemInput)
        ' RefreshData, SetCurrentEnergySystem and both SetCurrentScenario overloads do nothing
        ' until this assignment has run. The handlers in the events region use cmdata without that
        ' check.
        cmdata = cmDataPassedIn

        ' The editor panel comes from the passed energy system form and gets the same data object,
        ' so the editor and the desktop work on one clsCmData.
        DesktopPanel.DatabaseEditorPanel = frmEnSys.DatabaseEditorPanel
        DesktopPanel.DatabaseEditorPanel.CmData = cmDataPassedIn
        desktopScenario = New CarbonMixerControls.DesktopScenario(cmdata, frmEnSys)

        DesktopPanel.setDesktop(desktopScenario)
        DesktopPanel.BringToFront()

        ' frmEnSys_ is declared WithEvents, so this assignment attaches the EnergySystemAdded and
        ' CurrentEnergySystemDeleted handlers. Until then frmEnSysNew and SetCurrentEnergySystem
        ' have no form to use.
        frmEnSys_ = frmEnSys
        cmScenariosIOGrid.Initialise(cmdata, frmScenario)
        cmEnergySytemsIOGrid.Initialise(cmdata, frmEnSys)

        TreeView.CmData = cmDataPassedIn

        ' Called directly so the sizer gets its column and row proportions at startup, not only
        ' when viewLayout raises LayoutChanged.
        viewLayout_LayoutChanged()
    End Sub

    Public Sub Close()
        ' Collapses row 1 of the sizer to zero height. viewLayout_LayoutChanged sets it back to a
        ' third of the total height.
        sizer.Grid.Rows(1).Size = 0
    End Sub

    Public Sub ShowDatabaseEditor()
        Me.DesktopPanel.Visible = False
        DatabaseEditorPanel.ShowEditor()
    End Sub

    Public Sub HideDatabaseEditor()
        Me.DesktopPanel.Visible = True
        DatabaseEditorPanel.HideEditor()
    End Sub


    Public Sub setDesktopBackgroundImage(ByVal backgroundImagePath As String)
        Try

            ' Any failure while loading or applying the image is swallowed, so the current
            ' background stays as it was.
            Dim backgroundImage As Image = DesktopScenario.loadImage(backgroundImagePath, False)
            Me.DesktopPanel.setBackgroundImage(backgroundImage)
        Catch ex As Exception
            'do nothing
        End Try

    End Sub

    ''' <summary>
    ''' Sums the size of every sizer column to give the full width that the layout splits. For
    ''' example, columns of 200 and 600 give 800.
    ''' </summary>
    Private Function viewWidth() As Integer
        Dim result As Integer
        For i As Integer = 0 To sizer.Grid.Columns.Count - 1
            result = result + sizer.Grid.Columns(i).Size
        Next

        Return result
    End Function


    ''' <summary>
    ''' Same as viewWidth, but over rows, giving the total height.
    ''' </summary>
    Private Function viewHeight() As Integer
        Dim result As Integer
        For i As Integer = 0 To sizer.Grid.Rows.Count - 1
            result = result + sizer.Grid.Rows(i).Size
        Next

        Return result
    End Function


    Public Sub RefreshData()
        If cmdata IsNot Nothing Then
            cmScenariosIOGrid.SynchroniseScenario()
            cmEnergySytemsIOGrid.Synchronise()
            DesktopPanel.ForceRefreshDisplay()
            TreeView.RefreshCurrentScenario()
        End If
    End Sub


    Public Sub ClearIcons()
        DesktopPanel.clearIcons()
    End Sub


#Region "Drawing lines between generators"

    ''' <summary>
    ''' Builds a default energy object of the requested type and opens the shared energy system form
    ''' on it. When the form raises EnergySystemAdded, energySystemAdded puts the system on the
    ''' desktop.
    ''' </summary>
    Public Sub frmEnSysNew(ByVal eoType As EnergyObjectType) Handles DesktopPanel.NewEnergySystemFormRequested
        Dim newEO As EnergyObject = cmdata.getDefaultEnergyObject(eoType)
        frmEnSys_.Initialise(newEO, cmdata)
        frmEnSys_.Show()
    End Sub

    ''' <summary>
    ''' Only marks the data dirty. The form-driven path in energySystemAdded also calls RefreshData
    ''' afterwards.
    ''' </summary>
    Public Sub addEnergySystem(ByVal energySystem As EnergySystem)
        DesktopPanel.addEnergySystem(energySystem)
        RaiseEvent DataMadeDirty()
    End Sub

    Private Sub energySystemAdded(ByVal newSys As EnergySystem) Handles frmEnSys_.EnergySystemAdded
        addEnergySystem(newSys)
        RefreshData()
    End Sub

    ''' <summary>
    ''' Both the form and the grid can report deletion of the current system, and either way the
    ''' current icon is removed from the desktop.
    ''' </summary>
    Private Sub CurrentEnergySystemDeleted() Handles frmEnSys_.CurrentEnergySystemDeleted, cmEnergySytemsIOGrid.CurrentEnergySystemDeleted
        DesktopPanel.removeCurrentIcon()
        RaiseEvent DataMadeDirty()
    End Sub

    Public Sub SetCurrentEnergySystem(ByVal siteEnergyObjectName As String) Handles cmEnergySytemsIOGrid.SetCurrentEnergyObject, TreeView.SetCurrentEnergyObject
        If cmdata IsNot Nothing Then
            ' The command carries the previous current object name and the new one. Executing it
            ' is up to whoever handles RunCommand, and the grid, form and desktop are refreshed
            ' right after raising it.
            Dim cmd As ICommand = New CommandChangeCurrentEnergyObject(cmdata, cmdata.CurrentEnSys.SiteEnergyObjectName, siteEnergyObjectName)
            RaiseEvent RunCommand(cmd)
            cmEnergySytemsIOGrid.SelectEnergyObject(siteEnergyObjectName)
            frmEnSys_.RefreshData()
            DesktopPanel.refreshDisplay()
        End If
    End Sub

    Public Sub SetCurrentScenario(ByVal siteName As String)
        If cmdata IsNot Nothing Then
            ' Each scenario whose SiteName matches exactly (case-sensitive) triggers a switch, so
            ' with duplicate names every match is applied in turn and the last one wins. If
            ' nothing matches, nothing changes.
            For Each scen As Scenario In cmdata.scenarios
                If scen.SiteName.Equals(siteName) Then
                    SetCurrentScenario(scen.SiteID)
                End If
            Next
        End If
    End Sub

    Private Sub SetCurrentScenario(ByVal siteID As Integer) Handles TreeView.SetCurrentScenario
        If cmdata IsNot Nothing Then
            Dim cmd As ICommand = New CommandChangeCurrentScenario(cmdata, cmdata.CurrentScenario.SiteID, siteID)
            RaiseEvent RunCommand(cmd)
            cmEnergySytemsIOGrid.Synchronise()
            frmEnSys_.RefreshData()
            DesktopPanel.refreshDisplay()
        End If
    End Sub

    ''' <summary>
    ''' Commands from the tree are forwarded unchanged to the same RunCommand event.
    ''' </summary>
    Private Sub HandleRunCommand(ByVal cmd As ICommand) Handles TreeView.RunCommand
        RaiseEvent RunCommand(cmd)
    End Sub

#End Region

#Region "events"

    Private Sub DesktopPanel_IconAddedByUser() Handles DesktopPanel.IconAddedByUser
        ' Adding or deleting an icon refreshes all data through Refresh_All, while renames and
        ' moves below only update the site energy objects query and the grid.
        cmdata.Refresh_All(True, True)
        RaiseEvent DataMadeDirty()
    End Sub

    Private Sub DesktopPanel_IconDeletedByUser() Handles DesktopPanel.IconDeletedByUser
        cmdata.Refresh_All(True, True)
        RaiseEvent DataMadeDirty()
    End Sub

    Private Sub DesktopPanel_IconRenamedByUser() Handles DesktopPanel.IconRenamedByUser
        cmdata.UpdateQuery("qrySiteEnergyObjects")
        Me.cmEnergySytemsIOGrid.Synchronise()
        RaiseEvent DataMadeDirty()
    End Sub

    Private Sub DesktopPanel_IconsMovedByUser() Handles DesktopPanel.IconsMovedByUser
        cmdata.UpdateQuery("qrySiteEnergyObjects")
        Me.cmEnergySytemsIOGrid.Synchronise()
        RaiseEvent DataMadeDirty()
    End Sub

    Private Sub DesktopPanel_IconMovedByUser(ByVal siteEnObjName As String, ByVal oldLocation As Point, ByVal newLocation As Point) Handles DesktopPanel.IconMovedByUser
        ' A single-icon move is raised as a command that holds both the old and the new location.
        RaiseEvent RunCommand(New CommandIconMoved(cmdata, siteEnObjName, oldLocation, newLocation))
    End Sub

    Private Sub DesktopPanel_NewScenarioClicked(ByVal sender As Object, ByVal e As EventArgs) Handles DesktopPanel.NewScenarioClicked
        RaiseEvent NewScenarioClicked(sender, e)
    End Sub

    Private Sub DesktopPanel_SelectionChangedByUser(ByVal previousCurrentSiteEnergyObjectName As String, ByVal newCurrentSiteEnergyObjectName As String) Handles DesktopPanel.SelectionChangedByUser
        ' The desktop supplies both the previous and the new selection names, which go straight
        ' into the command. Only the grid is resynchronised here.
        RaiseEvent RunCommand(New CommandChangeCurrentEnergyObject(cmdata, previousCurrentSiteEnergyObjectName, newCurrentSiteEnergyObjectName))
        Me.cmEnergySytemsIOGrid.Synchronise()
    End Sub

#End Region


#Region "viewLayout"

    Public ReadOnly Property PreferredEditorSize As Size
        Get
            ' Walks a fixed chain of child controls: the first child, its second child, then that
            ' control's first child. If no child is named "Panel1", panel stays Nothing and
            ' reading AutoScrollMinSize throws. If several match, the last one is used.
            Dim controlB As Control = DatabaseEditorPanel.Controls(0)
            Dim controlD As Control = controlB.Controls(1)
            Dim controlF As Control = controlD.Controls(0)

            Dim panel As Panel = Nothing

            For Each control As Windows.Forms.Control In controlF.Controls
                If control.Name = "Panel1" Then
                    panel = control
                End If
            Next


            Return panel.AutoScrollMinSize
        End Get
    End Property

    Public Sub ResizeForEditor()

        ' The height starts at the preferred height plus 25. It is raised to at least two thirds
        ' of the control's height, then capped at the sizer height minus 60. Example: preferred
        ' 300, Me.Height 900, sizer 800 gives 325, raised to 599, under the 740 cap, so row 0 gets
        ' 599.
        Dim editorHeight As Integer = PreferredEditorSize.Height + 25

        If editorHeight < CInt(Me.Height * 0.666) Then
            editorHeight = CInt(Me.Height * 0.666)
        End If

        Dim maxHeight As Integer = sizer.Height - 60

        If editorHeight > maxHeight Then
            editorHeight = maxHeight
        End If

        sizer.Grid.Rows(0).Size = editorHeight

    End Sub

    Public WithEvents viewLayout As ViewLayoutState

    Private Sub viewLayout_LayoutChanged() Handles viewLayout.LayoutChanged
        'Make the layout leave a fixed footprint in 1 X 3 screen surface 
        Dim totalWidth As Integer = viewWidth()
        ' Splits the summed width one quarter and three quarters. For example, 800 gives columns
        ' of 200 and 600.
        sizer.Grid.Columns(0).Size = totalWidth * (1 / 4)
        sizer.Grid.Columns(1).Size = totalWidth * (3 / 4)

        ' The bottom row takes a third of the summed row heights. For example, 900 gives 300.
        sizer.Grid.Rows(1).Size = viewHeight() / 3

    End Sub

#End Region


    Private WithEvents desktopScenario As DesktopScenario

    ''' <summary>
    ''' cancelled is passed ByRef, so a handler of SavedProjectRequired can set it and
    ''' DesktopScenario sees the new value.
    ''' </summary>
    Private Sub desktopScenario_SavedProjectRequired(ByRef cancelled As Boolean) Handles desktopScenario.SavedProjectRequired
        'while the navigator is running or while a save is being executed, the message loop can not be interrupted. Hence, the following statement is found here instead of inside the navigator
        RaiseEvent SavedProjectRequired(cancelled)
    End Sub

End Class
