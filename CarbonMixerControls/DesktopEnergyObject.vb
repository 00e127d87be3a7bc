' Wraps one EnergySystem from the data engine so a desktop scenario can show, move, edit, copy and
' delete it. Most properties read straight from the wrapped system, and the setters write only
' when the value differs. The icon comes from an image set looked up by the energy object's name
' and type, and that set's ImageChanged event is passed on as IconChanged. Copying and deleting
' change both the desktop's Items list and the scenario data held by clsCmData.
Imports CarbonMixerDataEngine, DBItemImageCollection

Public Class DesktopEnergyObject
    Private _desktop As DesktopScenario

    Private energySystem As EnergySystem
    ''' <summary>
    ''' WithEvents lets iconSet_ImageChanged handle the ImageChanged event of whichever set is
    ''' assigned here.
    ''' </summary>
    Private WithEvents iconSet As DBItemImageSet

    Public Event IconChanged()

    Public Sub New(ByVal desktop As DesktopScenario, Optional ByVal energySystem As EnergySystem = Nothing)
        ' The image set is looked up from the passed-in system's object name and its type
        ' converted to a string.
        iconSet = DBItemImageManager.Instance.GetEnergyObjectImages(energySystem.EnergyObjectName, energySystem.EnergyObjectType.ToString)

        _desktop = desktop
        Me.energySystem = energySystem
    End Sub

    Public Function getDesktop() As DesktopScenario
        Return _desktop
    End Function

    Public Function isBeingEdited() As Boolean
        Return _desktop.isShowingEditor()
    End Function

    Public Property Description() As String
        Get
            Return energySystem.Description
        End Get
        Set(ByVal value As String)
            If Not value.Equals(energySystem.Description) Then
                energySystem.Description = value
            End If
        End Set
    End Property

    Public ReadOnly Property Icon() As Image
        Get
            Return iconSet.MediumImage
        End Get
    End Property

    Public Property LocationInMetres() As Point
        Get
            Return energySystem.PositionInMetres
        End Get
        Set(ByVal value As Point)
            ' The write is skipped only when both coordinates match, so a change to either one
            ' rewrites both xPos and yPos.
            If value.X = energySystem.xPos And value.Y = energySystem.yPos Then Exit Property
            energySystem.xPos = value.X
            energySystem.yPos = value.Y
        End Set
    End Property

    Public Property Current() As Boolean
        Get
            Return energySystem.isCurrent()
        End Get
        Set(ByVal value As Boolean)
            ' Setting False does nothing, so a system cannot be made non-current here; only a
            ' change from not current to current calls makeCurrent.
            If value = True And energySystem.isCurrent() = False Then
                energySystem.makeCurrent()
            End If
        End Set
    End Property

    Public ReadOnly Property Priority() As Integer
        Get
            Return energySystem.Priority
        End Get
    End Property


    Public Function createCopy(locationInMetres As Point) As DesktopEnergyObject
        Dim cmData As clsCmData = _desktop.getCmData()
        Dim energyObjectName As String = energySystem.EnergyObjectName
        Dim quantity As Double = energySystem.Quantity
        ' The copy keeps the original's object name, quantity and load but gets this initial
        ' priority instead of the original's Priority.
        Dim initialPriority = -1

        Dim newEnergySystem As EnergySystem = cmData.AddEnergySystemToCurrentScenario(energyObjectName, quantity, Nothing, initialPriority, True, energySystem.Load)

        Dim newSystem As DesktopEnergyObject = New DesktopEnergyObject(_desktop, newEnergySystem)
        newSystem.Description = "Copy of " & Description
        newSystem.LocationInMetres = locationInMetres
        ' The new wrapper is listed in the desktop's Items before it is made current.
        _desktop.Items.Add(newSystem)
        newSystem.Current = True
        Return newSystem
    End Function

    Public Sub delete()
        ' The wrapper leaves the desktop first, and then the underlying system is removed from the
        ' scenario data.
        _desktop.Items.Remove(Me)
        Dim cmData As clsCmData = _desktop.getCmData()
        cmData.RemoveEnergySystem(energySystem)
    End Sub
    Public Function hasMoreInformation() As Boolean

        ' This is True only when the energy object's SourceOfData is set and not empty.
        Return Not String.IsNullOrEmpty(getMoreInformation())

    End Function

    Private Function getMoreInformation() As String
        Dim cmData As clsCmData = _desktop.getCmData()
        Dim energyObject As EnergyObject = cmData.EnergyObjectManager.GetEnergyObjectByName(energySystem.EnergyObjectName)
        ' A null SourceOfData in the row gives "", which hasMoreInformation treats as having no
        ' information.
        If energyObject.MyRow().IsSourceOfDataNull() Then
            Return ""
        Else
            Return energyObject.SourceOfData
        End If

    End Function

    Public Sub showProperties(Optional ByVal isCreateNew As Boolean = False)
        ' The desktop supplies the editor form, which is initialised with this system and the
        ' scenario data before it is shown and focused.
        Dim systemEditor As frmEnergySystemInput = _desktop.getEditorForm()
        systemEditor.Initialise(energySystem, _desktop.getCmData())
        systemEditor.Show()
        systemEditor.Focus()

    End Sub

    Public Function confirmDelete() As Boolean
        Dim message = "Are you sure you want to delete " & Description & "?"
        Dim remove As DialogResult = MessageBox.Show(message, "Confirm Deletion", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        Return remove = System.Windows.Forms.DialogResult.Yes
    End Function

    Public Function getEnergySystem() As EnergySystem
        Return energySystem
    End Function

    Private Sub iconSet_ImageChanged() Handles iconSet.ImageChanged
        RaiseEvent IconChanged()
    End Sub
End Class
