' Models one site's desktop: its background image and a DesktopEnergyObject for each energy system
' of the current scenario. Background images are stored beside the project file as
' <project>_background.<ext>, with an image from the resources folder as the fallback. Import,
' removal and lookup all try the same list of extensions, and a shared cache keyed by path is
' purged whenever a file is replaced. The shared constructor loads one 32-pixel icon per energy
' object type, which getAvailableNewItemTypes and getDefaultEnergyObjectIcon reuse. Changing the
' background first raises SavedProjectRequired, so a handler can save the project or cancel.
#Region "imports"
Imports CarbonMixerDataEngine
Imports System.Windows.Forms
Imports System.Drawing
Imports System.IO
Imports Common
#End Region

Public Class DesktopScenario
    Private Shared iconBasePath As String = Utils.compactDirectory(FileManager.ENERGY_SYSTEM_IMAGES_PATH)
    ''' <summary>
    ''' The shared constructor fills this once with every type in EnergyObjectType.List, so a lookup
    ''' succeeds for any listed type.
    ''' </summary>
    Private Shared energyObjectIcons As New Dictionary(Of EnergyObjectType, Image)

    Private _items As New Collections.ObjectModel.Collection(Of DesktopEnergyObject)
    Private _backgroundImagePath As String
    ''' <summary>
    ''' One dialog is shared by all desktops, so its filter and its last chosen file carry over
    ''' between them.
    ''' </summary>
    Private Shared fileChooser As New OpenFileDialog()
    Private cmData As clsCmData
    Private editorForm As frmEnergySystemInput
    Private Scenario As Scenario
    ''' <summary>
    ''' Order matters: findImagePath returns the first existing match, and removeDuplicateImages
    ''' deletes a file for every listed extension.
    ''' </summary>
    Private Shared supportedImageFileExtensions() As String = New String() {"gif", "png", "bmp", "jpg", "jpeg"}
    ''' <summary>
    ''' Image.FromFile throws when an icon file is missing, and that makes the whole type fail to
    ''' initialize.
    ''' </summary>
    Shared Sub New()
        fileChooser.Filter = "Image Files |*.jpg;*.jpeg;*.gif;*.bmp;*.png"
        Dim type As EnergyObjectType
        For Each type In EnergyObjectType.List
            addEnergyObjectIcon(type)
        Next
    End Sub

    Sub New(ByVal cmData As clsCmData, ByVal editorForm As frmEnergySystemInput)
        Me.cmData = cmData
        Me.editorForm = editorForm
        Me.Scenario = cmData.CurrentScenario
        ' The project's own background wins and the resources default is the fallback; both can
        ' yield Nothing when no matching file exists.
        _backgroundImagePath = getProjectImagePath("background")
        If _backgroundImagePath Is Nothing Then
            _backgroundImagePath = getDefaultBackgroundImagePath()
        End If

        Dim energySystem As EnergySystem
        For Each energySystem In cmData.enSystemsCurrent
            createItem(energySystem)
        Next
        Me.Scenario = Me.Scenario
    End Sub

    ''' <summary>
    ''' Uses this desktop's site, which may differ from cmData's current scenario; isCurrentDesktop
    ''' tells the two apart.
    ''' </summary>
    Friend Function getEnergySystems() As EnergySystemCollection
        Return cmData.GetEnergySystems(Scenario.SiteID)
    End Function

    Public Function isCurrentDesktop() As Boolean
        Try
            Return cmData.CurrentScenario.SiteID = Me.Scenario.SiteID
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Event SavedProjectRequired(ByRef cancel As Boolean)

    ''' <summary>
    ''' The new desktop keeps this one's SavedProjectRequired listeners (the console's handler).
    ''' </summary>
    Public Function getCurrentDesktop() As DesktopScenario
        Dim current As New DesktopScenario(cmData, editorForm)
        ' SavedProjectRequiredEvent is the backing delegate that VB generates for the event, so
        ' assigning it copies the whole handler list instead of adding handlers one by one.
        current.SavedProjectRequiredEvent = SavedProjectRequiredEvent
        Return current
    End Function

    ''' <summary>
    ''' Shared across desktops and keyed by full path. Entries are dropped only by
    ''' removeDuplicateImages, so a file replaced any other way would keep being served as the old
    ''' bitmap.
    ''' </summary>
    Private Shared imageCache As New Dictionary(Of String, Image)
    Public Shared Function loadImage(ByVal fullPath As String, Optional ByVal forceLoad As Boolean = False) As Image
        If forceLoad Or Not imageCache.ContainsKey(fullPath) Then
            Return forceLoadImage(fullPath)
        Else
            Return imageCache.Item(fullPath)
        End If
    End Function
    ''' <summary>
    ''' The file is read into memory and closed before decoding, so the returned bitmap does not
    ''' hold the file open, and the file can later be deleted or overwritten. FileShare.None makes
    ''' the open fail if the file is already open elsewhere.
    ''' </summary>
    Private Shared Function forceLoadImage(ByVal fullPath As String) As Image
        Dim img As Image = Nothing
        Dim fs As New FileStream(fullPath, FileMode.Open, FileAccess.Read, FileShare.None)
        Dim bin(fs.Length - 1) As Byte
        Dim num As Integer = fs.Read(bin, 0, bin.Length)
        fs.Close()
        Dim ms As MemoryStream = New MemoryStream(bin)
        img = New Bitmap(ms)
        imageCache.Item(fullPath) = img
        Return img
    End Function
    Public Function isShowingEditor() As Boolean
        Return editorForm.Visible
    End Function

    Function canHaveBackgroundImageChanged() As Boolean
        Dim fileName As String = Path.GetFullPath(cmData.sCurrentProjectFilename)
        Return Not FileManager.isReadOnlyFile(fileName)
    End Function

    Function hasCustomBackgroundImage() As Boolean
        If _backgroundImagePath Is Nothing OrElse _backgroundImagePath.Equals(getDefaultBackgroundImagePath()) Then
            Return False
        End If
        Return True
    End Function

    Friend Function showImageChooser() As DialogResult
        Return fileChooser.ShowDialog()
    End Function

    Friend Function getChosenImageFile() As String
        Return fileChooser.FileName
    End Function

#Region "background image"
    Friend Function importProjectImage(ByVal fileName As String, ByVal baseName As String) As String
        Dim baseFullPath As String = getProjectImageBasePath(baseName)
        'first, delete any lingering files of a different type
        removeProjectImage(baseName)
        ' Substring(1) drops the dot. For project farm.cmx, baseName "background" and file
        ' pic.jpg, the copy is farm_background.jpg beside the project. A file without an extension
        ' makes Substring throw.
        Dim extension As String = Path.GetExtension(fileName).Substring(1)
        Dim fullPath As String = baseFullPath & "." & extension
        ' File.Copy does not overwrite, so the removal above is what lets an existing image with
        ' the same extension be replaced.
        File.Copy(fileName, fullPath)
        Return fullPath
    End Function

    Friend Sub removeProjectImage(ByVal baseName As String)
        Dim baseFullPath As String = getProjectImageBasePath(baseName)
        removeDuplicateImages(baseFullPath)
    End Sub

    Private Sub removeDuplicateImages(ByVal pathWithoutExtension As String)
        For Each extension As String In supportedImageFileExtensions
            Dim path As String = pathWithoutExtension & "." & extension
            ' Dropping the cache entry keeps loadImage from returning the bitmap of a deleted
            ' file.
            If imageCache.ContainsKey(path) Then
                imageCache.Remove(path)
            End If
            If File.Exists(path) Then
                File.Delete(path)
            End If
        Next
    End Sub

    Friend Function getProjectImagePath(ByVal baseName As String) As String
        Dim basePath As String = getProjectImageBasePath(baseName)
        Dim imagePath As String = findImagePath(basePath)
        Return imagePath
    End Function

    Friend Function getProjectImageBasePath(ByVal baseName As String) As String
        Dim rawProjectPath As String = Path.GetFullPath(cmData.sCurrentProjectFilename)
        Dim dirName As String = Path.GetDirectoryName(rawProjectPath)
        Dim fileName As String = Path.GetFileNameWithoutExtension(Path.GetFileName(rawProjectPath))
        Return dirName + "\" + fileName + "_" + baseName
    End Function

    ''' <summary>
    ''' Extensions are tried in the order gif, png, bmp, jpg, jpeg, and the first existing file wins.
    ''' Returns Nothing when none exists.
    ''' </summary>
    Friend Function findImagePath(ByVal fullPathWithoutExtension As String) As String
        For Each extension As String In supportedImageFileExtensions
            Dim path As String = fullPathWithoutExtension & "." & extension
            If File.Exists(path) Then
                Return path
            End If
        Next
        Return Nothing
    End Function
#End Region


    Private Shared Sub addEnergyObjectIcon(ByVal type As EnergyObjectType)
        Dim path As String = System.IO.Path.Combine(iconBasePath, type.ToString() & "_32.png")
        energyObjectIcons.Add(type, Image.FromFile(path))
    End Sub
    Public Shared Function getDefaultEnergyObjectIcon(ByVal energyObjectType As EnergyObjectType) As Image
        Return energyObjectIcons.Item(energyObjectType)
    End Function

    Public Function createItem(ByVal energySystem As EnergySystem) As DesktopEnergyObject
        Dim item As New DesktopEnergyObject(Me, energySystem)
        Items.Add(item)
        Return item
    End Function

    Public ReadOnly Property Items() As Collections.ObjectModel.Collection(Of DesktopEnergyObject)
        Get
            Return _items
        End Get
    End Property

    Public ReadOnly Property BackgroundImagePath() As String
        Get
            Return _backgroundImagePath
        End Get
    End Property

    Private Function getDefaultBackgroundImagePath() As String
        ' Looks for background.<ext> under the resources folder and returns Nothing if none
        ' exists.
        Dim partialPath As String = FileManager.RESOURCES_PATH & "\" & "background"
        Dim path As String = findImagePath(partialPath)
        Return path
    End Function

    Public Function getAvailableNewItemTypes() As Dictionary(Of String, Image)
        Dim rows As DataRow() = cmData.dsCarbonMixer.tblEnergyObjectTypes.Select("", "EnergyObjectType")
        Dim result As New Dictionary(Of String, Image)
        With cmData
            Dim eoType As EnergyObjectType
            Dim count As Integer
            For Each eoType In EnergyObjectType.List
                ' count is passed in and read back after each call; only types whose count is
                ' positive are offered, keyed by display name and paired with the shared icon.
                .UpdateQryAvailableEnergyObjects(eoType.ToString(), count)
                If count > 0 Then
                    Dim name As String = eoType.EnergyObjectTypeName()
                    Dim image As Image = energyObjectIcons.Item(eoType)
                    result.Add(name, image)
                End If
            Next
        End With
        Return result
    End Function

    Public Sub changeBackgroundImage()
        Dim cancel As Boolean = False
        ' Raised first because the background path is derived from the project file name; a
        ' handler sets cancel to True to stop here.
        RaiseEvent SavedProjectRequired(cancel)
        If cancel Then
            Exit Sub
        End If
        Dim chooserResult As DialogResult = showImageChooser()
        If chooserResult = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        Dim chosenImage As String = getChosenImageFile()
        ' Re-importing the file already in use would delete it in removeProjectImage before
        ' File.Copy could read it, so that case returns early.
        If chosenImage.Equals(_backgroundImagePath) Then
            Exit Sub
        End If
        Me._backgroundImagePath = importProjectImage(getChosenImageFile(), "background")
    End Sub

    Public Sub removeBackgroundImage()
        removeProjectImage("background")
        ' Once the files are deleted the desktop falls back to the resources background, and
        ' hasCustomBackgroundImage then returns False.
        _backgroundImagePath = getDefaultBackgroundImagePath()
    End Sub

    Friend Function getEditorForm() As frmEnergySystemInput
        Return editorForm
    End Function

    Friend Function getCmData() As clsCmData
        Return cmData
    End Function
End Class
