' Base editor for one energy object that works on a private copy of the project data.
' initialise(projectFile, name, panel) finds the object's row and builds a local copy with
' CmDataUtils.makeLocalCmData. It then binds the banner, reference and costs groups to the local
' object and starts a change watcher on the copied dataset. Banner clicks drive new, open, save,
' save-as and close; a save runs the overridable PrepareForSave and then raises ImportObjectsEvent
' with the object name for a listener to handle. The fields set by InitStandardControls must be
' filled by the time the overridable initialise() returns, because the public initialise uses them
' right after that call.
Imports CarbonMixerDataEngine

Public Class EnergyObjectEditor
    Public Event ResizeMe()
    Public Event RefreshExplorer()
    Public Event ImportObjectsEvent(ByVal enObjName As String)

    ''' <summary>
    ''' Drives the banner title ("X Editor"), the name for New ("New X"), the Open filter and,
    ''' through its "Custom" prefix, IsDefaultEditor.
    ''' </summary>
    Private editorType As String
    Private energyObjectType As String
    Protected cmData As clsCmData
    Protected energyObjectName As String

    Protected projectFile As ProjectFile
    Protected WithEvents banner As dbEdBanner
    Protected costsGroup As dbEdCostsGroup
    Protected referenceGroup As dbEdReferenceGroup
    ''' <summary>
    ''' Rebuilt on every successful initialise; the editor's controls are bound to the object inside
    ''' this copy, not to cmData.
    ''' </summary>
    Protected _localCmData As clsCmData
    Protected localEnergyObject As EnergyObject
    ''' <summary>
    ''' Row from the project dataset (cmData), not from the local copy.
    ''' </summary>
    Dim mainEnergyObjectRow As dsCarbonMixerdb.tblEnergyObjectsRow

    Private desktopPanel As DesktopPanel

    ''' <summary>
    ''' Recreated on each successful initialise, so Changed restarts at false whenever an object is
    ''' loaded.
    ''' </summary>
    Private changeWatcher As DatasetChangeWatcher
    Private sizer As C1.Win.C1Sizer.C1Sizer


    ''' <summary>
    ''' Leaves editorType and energyObjectType unset; only the protected constructor fills them.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public ReadOnly Property LocalCmData() As clsCmData
        Get
            Return _localCmData
        End Get
    End Property

    Protected Sub New(ByVal energyObjectType As String, ByVal editorType As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.editorType = editorType
        Me.energyObjectType = energyObjectType
    End Sub

    Public Sub initialise(ByVal projectFile As ProjectFile, ByVal energyObjectName As String, ByVal desktopPanel As DesktopPanel)
        Me.desktopPanel = desktopPanel
        Me.projectFile = projectFile
        cmData = projectFile.CmData
        Me.energyObjectName = energyObjectName
        ' A missing name shows a message and returns early, so the previously loaded object, local
        ' copy and watcher stay in place.
        mainEnergyObjectRow = cmData.dsCarbonMixer.tblEnergyObjects.FindByEnergyObjectName(energyObjectName)
        If mainEnergyObjectRow Is Nothing Then
            MessageBox.Show("Could not find " & energyObjectName & " in database")
            Return
        End If
        Dim enObj As EnergyObject = EnergyObject.fromDataRow(mainEnergyObjectRow)

        _localCmData = CmDataUtils.makeLocalCmData(cmData, enObj, 1.0)
        ' The edited object is read back from the local copy's row rather than taken from enObj,
        ' which was built from the project row.
        localEnergyObject = EnergyObject.fromDataRow(_localCmData.dsCarbonMixer.tblEnergyObjects.FindByEnergyObjectName(energyObjectName))
        ' Subclass hook; it runs before the groups are bound below.
        initialise()

        ' The supplier list comes from the project data, not the local copy.
        referenceGroup.SuppliersTable = cmData.dsCarbonMixer.tblSuppliers

        referenceGroup.EnergyObject = localEnergyObject
        costsGroup.EnergyObject = localEnergyObject

        banner.EnergyObjectName = localEnergyObject.EnergyObjectName

        changeWatcher = New DatasetChangeWatcher(_localCmData.dsCarbonMixer)

        referenceGroup.Focus()

        ' Templates cannot be saved in place; banner_ClickSave also diverts them to Save As.
        banner.SaveToolStripButton.Enabled = Not enObj.IsTemplate
    End Sub

    ' this method was excised from Initialise() to allow individual editors to change the order of dbEdBanner title buttons
    Protected Sub InitStandardControls(ByVal banner As dbEdBanner, ByVal costsGroup As dbEdCostsGroup, _
                                       ByVal referenceGroup As dbEdReferenceGroup, ByVal sizer As C1.Win.C1Sizer.C1Sizer)
        ' Assigning the WithEvents field hooks up every banner_* handler in this class.
        Me.banner = banner
        Me.costsGroup = costsGroup
        Me.referenceGroup = referenceGroup
        Me.sizer = sizer
        Me.banner.EditorName = editorType & " Editor"
    End Sub

    Protected Overridable Sub initialise()

    End Sub

    ''' <summary>
    ''' Yes saves and then hides, No hides without saving, and Cancel keeps the editor open. The
    ''' control is only hidden, not disposed.
    ''' </summary>
    Private Sub banner_ClickClose() Handles banner.ClickClose
        If changeWatcher.Changed Then
            Dim answer As DialogResult = MessageBox.Show("Would you like to save the changes you have made to " & energyObjectName, "Project Database", MessageBoxButtons.YesNoCancel)
            If answer = DialogResult.Yes Then
                banner_ClickSave()
            ElseIf answer = DialogResult.Cancel Then
                Return
            End If
        End If

        Me.Visible = False
    End Sub

    Private Sub banner_ClickNew() Handles banner.ClickNew
        ' For editorType "Boiler" this loads "New Boiler", which must already exist in
        ' tblEnergyObjects or the not-found message appears.
        initialise(projectFile, "New " & editorType, desktopPanel)
        RaiseEvent RefreshExplorer()
    End Sub

    Private Sub banner_ClickOpen() Handles banner.ClickOpen
        ' For "Custom Boiler" and type "T" the filter becomes "(EditorType = 'Custom Boiler' or
        ' EditorType is null or EditorType = '') and EnergyObjectType = 'T' and not isTemplate".
        ' The parentheses keep the trailing "and" clauses from binding only to the last "or" term.
        Dim criteria As String = ""

        ' if this is the default editor for a particular energy object, filter the list of EOs appropriately
        If IsDefaultEditor() Then
            criteria = criteria & "("
        End If

        criteria = criteria & "EditorType = '" & editorType & "'"

        If IsDefaultEditor() Then
            criteria = criteria & " or EditorType is null or EditorType = '')"
        End If

        criteria = criteria & " and EnergyObjectType = '" & energyObjectType & "' and not isTemplate"

        Dim namesToChooseFrom() As DataRow = cmData.dsCarbonMixer.tblEnergyObjects.Select(criteria)

        Using dialog As New frmSelectEnergyObject(namesToChooseFrom, "EnergyObjectName")

            If dialog.ShowDialog <> DialogResult.OK Then
                Return
            End If

            initialise(projectFile, dialog.SelectedEnergyObjectName, desktopPanel)
        End Using
    End Sub

    Protected Overridable Function IsDefaultEditor() As Boolean
        Return editorType.StartsWith("Custom")
    End Function

    ''' <summary>
    ''' Returns "" to mean the caller should stop. Templates start with an empty suggested name.
    ''' Choosing the current name saves in place instead of renaming.
    ''' </summary>
    Private Function GetNewEnergyObjectNameFromUser(ByVal enObj As EnergyObject) As String
        Dim defaultName As String = If(enObj.IsTemplate, "", enObj.EnergyObjectName)
        Using dialog As New EnergyObjectNameDialog(defaultName, Nothing, "")
            If dialog.ShowDialog <> DialogResult.OK Then
                Return ""
            End If
            If dialog.ChosenName.Equals(energyObjectName) Then
                banner_ClickSave()
                Return ""
            End If
            Return dialog.ChosenName
        End Using
    End Function
    ''' <summary>
    ''' Renames the local object, clears its template flag, prepares and imports it under the new
    ''' name, then reloads it. The reload finds the object only if the name now exists in the
    ''' project data.
    ''' </summary>
    Private Sub banner_ClickSaveAs() Handles banner.ClickSaveAs
        Dim enObj As EnergyObject = localEnergyObject

        Dim newName As String = GetNewEnergyObjectNameFromUser(enObj)
        If newName.Equals("") Then
            Return
        End If

        ' This must run before the import, since energyObjectName is what the event and the reload
        ' use.
        RenameExistingObjects(newName, enObj)

        enObj.IsTemplate = False

        PrepareForSave()
        RaiseEvent ImportObjectsEvent(energyObjectName)

        banner.EnergyObjectName = energyObjectName
        initialise(projectFile, energyObjectName, desktopPanel)
        RaiseEvent RefreshExplorer()
    End Sub

    Protected Overridable Sub RenameExistingObjects(ByVal newName As String, ByVal enObj As EnergyObject)
        energyObjectName = newName
        enObj.Rename(newName)
    End Sub

    ''' <summary>
    ''' Unchanged data is not saved. Changed is cleared only after the import and refresh have run.
    ''' </summary>
    Private Sub banner_ClickSave() Handles banner.ClickSave
        If localEnergyObject.IsTemplate Then
            banner_ClickSaveAs()
            Return
        End If
        If Not changeWatcher.Changed Then
            Return
        End If

        PrepareForSave()
        RaiseEvent ImportObjectsEvent(energyObjectName)
        Me.RefreshGraphs()

        RaiseEvent RefreshExplorer()
        changeWatcher.Changed = False
    End Sub

    ''' <summary>
    ''' Copies only the twelve monthly values; the energy type and group of dest are untouched.
    ''' </summary>
    Private Sub copyProfile(ByVal source As Profile, ByVal dest As Profile)
        dest.Jan = source.Jan
        dest.Feb = source.Feb
        dest.Mar = source.Mar
        dest.Apr = source.Apr
        dest.May = source.May
        dest.Jun = source.Jun
        dest.Jul = source.Jul
        dest.Aug = source.Aug
        dest.Sep = source.Sep
        dest.Oct = source.Oct
        dest.Nov = source.Nov
        dest.Dec = source.Dec
    End Sub

    ''' <summary>
    ''' Compares energy type and group by their string forms; monthly values are ignored.
    ''' </summary>
    Private Function ProfilesMatch(ByVal a As Profile, ByVal b As Profile) As Boolean
        If a.EnergyType().ToString <> b.EnergyType().ToString Then
            Return False
        End If
        If a.EnergyGroup().ToString <> b.EnergyGroup().ToString Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Empty hook, called after a plain save.
    ''' </summary>
    Protected Overridable Sub RefreshGraphs()

    End Sub

    ''' <summary>
    ''' Empty hook, called before every import on Save and Save As.
    ''' </summary>
    Protected Overridable Sub PrepareForSave()
    End Sub

    Private Sub banner_ClickResize() Handles banner.ClickResize
        RaiseEvent ResizeMe()
    End Sub

    Private Sub banner_ClickAddToScenario() Handles banner.ClickAddToScenario
        ' Saves first, which for a template opens the Save As naming dialog, before adding the
        ' local object to the scenario.
        banner_ClickSave()
        desktopPanel.DatabaseEditorPanel.addToScenario(localEnergyObject)
        desktopPanel.ForceRefreshDisplay()
    End Sub

    Protected Sub SetProfileValue(ByVal energyType As Common.EnergyType, ByVal energyGroup As Common.EnergyGroup, _
                    ByVal monthIndex As Integer, ByVal value As Double)
        ' monthIndex is converted implicitly to the month enum.
        Dim monthName As Common.MonthNamesShort = monthIndex
        ' Any failure is swallowed, including an unknown energy type or a missing profile, and the
        ' value is silently dropped.
        Try
            Dim profile As Profile = GetProfile(energyType, energyGroup)
            profile(monthName) = value
        Catch ex As Exception
        End Try
    End Sub

    Protected Function GetProfile(ByVal type As Common.EnergyType, ByVal group As Common.EnergyGroup) As Profile
        ' Maps type and group to a TypeID via tblEnergyTypes, then finds the local object's
        ' profile with that TypeID.
        Return GetProfile(ProfileIndex(type, group))
    End Function

    Private Function ProfileIndex(ByVal type As Common.EnergyType, ByVal group As Common.EnergyGroup) As Integer
        ' Linear scan over the project's energy types; throws when no row matches both type and
        ' group.
        For Each enType As dsCarbonMixerdb.tblEnergyTypesRow In cmData.dsCarbonMixer.tblEnergyTypes
            If enType.EnergyType = type.ToString AndAlso enType.Group = group.ToString Then
                Return enType.TypeID
            End If
        Next
        Throw New Exception(String.Format("Could not find energy type {0} {1}", type, group))
    End Function

    Private Function GetProfile(ByVal typeID As Integer) As Profile
        ' Throws when the local object has no profile for typeID; CreateZeroProfileIfNeeded can
        ' add one beforehand.
        For Each profile As Profile In localEnergyObject.Profiles()
            If profile.TypeID = typeID Then
                Return profile
            End If
        Next
        Throw New Exception("Could not find profile for energy type " & typeID)
    End Function

    ' Wrapper update functions to avoid firing validating events
    ' unnecessarily
    Protected Sub populate(ByVal checkBox As CheckBox, ByVal value As Boolean)
        checkBox.Checked = value
    End Sub

    Protected Sub populate(ByVal upDown As NumericUpDown, ByVal value As Double)
        ' Out-of-range values are ignored and the old value stays. For example, with Maximum 100 a
        ' value of 150 changes nothing, where setting Value directly would throw.
        If value < upDown.Minimum Then
            Return
        End If
        If value > upDown.Maximum Then
            Return
        End If
        If upDown.Value = value Then
            Return
        End If

        upDown.Value = value
    End Sub

    Protected Sub populate(ByVal combo As ComboBox, ByVal selectedIndex As Integer)
        If combo.SelectedIndex = selectedIndex Then
            Return
        End If
        combo.SelectedIndex = selectedIndex
    End Sub

    Protected Sub populate(ByVal combo As ComboBox, ByVal text As String)
        ' Compares the selected item as a string, so a Nothing selection compares equal to "".
        If CStr(combo.SelectedItem) = text Then
            Return
        End If
        combo.SelectedItem = text
    End Sub

    Protected Sub populate(ByVal textBox As TextBox, ByVal value As String)
        If textBox.Text = value Then
            Return
        End If

        textBox.Text = value
    End Sub

    Protected Sub populate(ByVal textBox As TextBox, ByVal value As Double)
        ' Formats to two decimals, e.g. 3.14159 gives "3.14" and 0.5 gives "0.50".
        populate(textBox, value.ToString("#0.00"))

    End Sub

    Protected Sub CreateZeroProfileIfNeeded(ByVal type As Common.EnergyType, ByVal group As Common.EnergyGroup)
        ' A profile is added only when no existing one matches both type and group.
        If HasProfile(type, group) Then
            Return
        End If
        localEnergyObject.CreateProfile(type, group, Nothing)
    End Sub

    Protected Function HasProfile(ByVal type As Common.EnergyType, ByVal group As Common.EnergyGroup) As Boolean
        For Each profile As Profile In localEnergyObject.Profiles()
            ' Compares the enum values directly, unlike ProfilesMatch, which compares their string
            ' forms.
            If profile.EnergyType = type AndAlso profile.EnergyGroup = group Then
                Return True
            End If
        Next
        Return False
    End Function

    Private Sub EnsureFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        ' Taking focus on click raises Enter, which colours the banner as active.
        Me.Focus()
    End Sub

    Private Sub EnergyObjectEditor_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
        ' Navy marks the editor that holds focus; Leave restores gray. Both handlers need banner
        ' and sizer to be set.
        banner.Title.BackColor = Color.Navy
        sizer.BackColor = Color.Navy
    End Sub
    Private Sub EnergyObjectEditor_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        banner.Title.BackColor = Color.Gray
        sizer.BackColor = Color.Gray
    End Sub
End Class
