Imports System.Collections.ObjectModel
Imports CarbonMixerDataEngine
''' <summary>
''' Represents the area of each scenario in which DesktopIcons are placed.
''' Associated with a single DesktopScenario.
''' </summary>
''' <remarks></remarks>
Public Class DesktopPanel
    Inherits UserControl

#Region "Properties"
    'variables
    Private desktop As DesktopScenario
    Private backgroundImagePath As String
    ''' <summary>
    ''' The fade is drawn as a white overlay of this alpha, so a higher value leaves the picture
    ''' fainter and 255 hides it behind solid white.
    ''' </summary>
    Private _backgroundFade As Integer = 192 '16 = most transparent , 255 = fully opaque
    Private _backgroundImage As Image
    Private iconControls As New Collection(Of DesktopIcon)
    Private iconHeightPlusMargins As Integer = 70
    ''' <summary>
    ''' Integer division gives 70 \ 2 = 35, so icons snap to a 35-pixel grid, half an icon's height
    ''' plus margins.
    ''' </summary>
    Private gridSize As Integer = iconHeightPlusMargins \ 2
    Private iconGrid As New Grid(gridSize)
    Private noOverlapGrid As New Grid(iconHeightPlusMargins)
    Private popupClickLocation As Point
    'properties
    Friend ReadOnly Property CmData() As clsCmData
        Get
            ' Throws if setDesktop has not been called yet, because desktop is still Nothing.
            Return desktop.getCmData
        End Get
    End Property
    Public Property DatabaseEditorPanel As DatabaseEditorPanel
#End Region

#Region "Events"
    ''' <summary>
    ''' Raised when another component on the same form must change in response to the user's selecting an Icon.
    ''' Does not require an accept / reject response.
    ''' </summary>
    ''' <param name="previousCurrentSiteEnergyObjectName"></param>
    ''' <param name="newCurrentEnergySystemName"></param>
    ''' <remarks></remarks>
    Public Event SelectionChangedByUser(ByVal previousCurrentSiteEnergyObjectName As String, ByVal newCurrentEnergySystemName As String)
    ''' <summary>
    ''' Raised when the user adds an Icon to the desktop.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Event IconAddedByUser()
    ''' <summary>
    ''' Raised when the user drags an Icon to a new location.
    ''' </summary>
    ''' <param name="siteEnObjName"></param>
    ''' <param name="oldLocation"></param>
    ''' <param name="newLocation"></param>
    ''' <remarks></remarks>
    Friend Event IconMovedByUser(ByVal siteEnObjName As String, ByVal oldLocation As Point, ByVal newLocation As Point)
    ''' <summary>
    ''' Raised when the user uses the menu item to arrange icons
    ''' </summary>
    ''' <remarks></remarks>
    Friend Event IconsMovedByUser()
    ''' <summary>
    ''' Raised when the user renames one of several icons.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Event IconRenamedByUser()
    ''' <summary>
    ''' Raised when the user deletes an Icon from the desktop.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Event IconDeletedByUser()
    ''' <summary>
    ''' Raised when the user opts to add a new scenario, passed up to form level
    ''' </summary>
    ''' <remarks></remarks>
    Friend Event NewScenarioClicked(ByVal sender As Object, ByVal e As System.EventArgs)
    ''' <summary>
    ''' Raised when the user opts add a new energy system, prompting form level to show the new energy system form
    ''' </summary>
    ''' <param name="eoType"></param>
    ''' <remarks></remarks>
    Friend Event NewEnergySystemFormRequested(ByVal eoType As EnergyObjectType)
#End Region


#Region "Public sub handlers"
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        BackgroundPicture.Visible = True
    End Sub
    Public Sub setDesktop(ByVal desktop As DesktopScenario)
        Me.desktop = desktop
        ' The background is loaded before the icons are rebuilt, and layout is suspended so the
        ' icons are not laid out one by one.
        refreshBackgroundImage()
        Invalidate()
        SuspendLayout()
        ' Icons live both in BackgroundPicture.Controls and in iconControls, and clearIcons
        ' empties both.
        clearIcons()
        For Each item As DesktopEnergyObject In desktop.Items
            addIcon(item)
        Next
        Invalidate()
        ResumeLayout()
    End Sub
    Public Sub setBackgroundImage(ByVal backgroundImage As Image)
        ' Nothing only blanks the shown picture; _backgroundImage keeps the last image, so a later
        ' SetBackgroundFade shows it again.
        If backgroundImage Is Nothing Then
            BackgroundPicture.BackgroundImage = Nothing
        Else
            _backgroundImage = backgroundImage
            SetBackgroundFade(_backgroundFade)
        End If
    End Sub
    ''' <summary>
    ''' Needs _backgroundImage to be set. A channel value of 0 under alpha 192 becomes 0 * 63/255 +
    ''' 255 * 192/255 = 192.
    ''' </summary>
    Public Sub SetBackgroundFade(ByVal alpha As Integer)
        _backgroundFade = alpha
        ' The overlay is drawn on a fresh copy, so the stored image stays unfaded and repeated
        ' calls do not stack the fade.
        Dim hi As Image = New Bitmap(_backgroundImage)
        Dim g As Graphics = Graphics.FromImage(hi)
        Dim b As Brush = New SolidBrush(Color.FromArgb(alpha, 255, 255, 255))
        g.FillRectangle(b, 0, 0, hi.Width, hi.Height)
        b.Dispose()
        g.Dispose()

        Dim previous As Image = BackgroundPicture.BackgroundImage
        BackgroundPicture.Size = hi.Size
        BackgroundPicture.BackgroundImage = hi
        If previous IsNot Nothing AndAlso previous IsNot _backgroundImage Then previous.Dispose()
    End Sub
    Public Sub clearIcons()
        BackgroundPicture.Controls.Clear()
        For Each icon As DesktopIcon In iconControls
            icon.Dispose()
        Next
        iconControls.Clear()
    End Sub
    Public Function getGrid() As Grid
        Return iconGrid
    End Function
#End Region

#Region "private handlers and subs"
    ''' <summary>
    ''' updates the background image property of the screen to match the property of the desktop scenario
    ''' </summary>
    Private Sub refreshBackgroundImage()
        Dim fullPath = desktop.BackgroundImagePath
        ' A missing path leaves backgroundImagePath and _backgroundImage as they were.
        If fullPath Is Nothing Then
            BackgroundPicture.BackgroundImage = Nothing
        Else
            backgroundImagePath = fullPath
            Dim loadedImage As Image = DesktopScenario.loadImage(fullPath, False)
            setBackgroundImage(loadedImage)
        End If

    End Sub
    Private Sub showPopup(ByVal sender As Control, ByVal location As Point)
        popupClickLocation = location
        ' The submenu is rebuilt on every right-click, replacing the designer's Wind item, so it
        ' must be cleared first or entries would repeat.
        NewEnergyObjectMenuItem.DropDownItems.Clear()
        For Each e As KeyValuePair(Of String, System.Drawing.Image) In desktop.getAvailableNewItemTypes
            Dim menuItem As New ToolStripMenuItem(e.Key, e.Value)
            AddHandler menuItem.Click, AddressOf NewEnergySystemMenuItem_click
            NewEnergyObjectMenuItem.DropDownItems.Add(menuItem)
        Next

        ' Remove is only offered when the scenario has a custom image.
        RemoveBackgroundImageMenuItem.Enabled = desktop.hasCustomBackgroundImage
        ' The location is relative to sender, which is why the menu is shown against sender rather
        ' than the panel.
        PopUpMenu.Show(sender, location)
    End Sub
    Private Sub ChangeBackgroundImageMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeBackgroundImageMenuItem.Click
        desktop.changeBackgroundImage()
        refreshBackgroundImage()
    End Sub

    Private Sub RemoveBackgroundImageMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveBackgroundImageMenuItem.Click
        desktop.removeBackgroundImage()
        refreshBackgroundImage()
    End Sub


    Private Sub NewScenarioMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewScenarioMenuItem.Click
        RaiseEvent NewScenarioClicked(sender, e)
    End Sub

    Private Sub NewEnergySystemMenuItem_click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The type is looked up from the menu text, so each key from getAvailableNewItemTypes must
        ' be text that fromString accepts.
        Dim itemText As String = CType(sender, ToolStripMenuItem).Text
        Dim eoType As EnergyObjectType = EnergyObjectType.fromString(itemText)
        RaiseEvent NewEnergySystemFormRequested(eoType)
    End Sub

    Private Sub ArrangeItemsMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArrangeItemsMenuItem.Click
        arrange()
        RaiseEvent IconsMovedByUser()
    End Sub

    ''' <summary>
    ''' Adds an icon representing a site energy system to the desktop
    ''' </summary>
    ''' <param name="item"></param>
    ''' <remarks></remarks>
    Public Sub addIcon(ByVal item As DesktopEnergyObject)
        ' Stored positions are in metres; iconGrid converts them to pixels.
        addIcon(item, iconGrid.toPixelLocation(item.LocationInMetres))
    End Sub
    Public Sub addEnergySystem(ByVal energySystem As EnergySystem)
        Dim energysystems As EnergySystemCollection = desktop.getEnergySystems
        ' A location is chosen before createItem, so the new item is made with it.
        EnergyObjectArranger.findLocationForNewSystem(energySystem, energysystems)
        addIcon(desktop.createItem(energySystem))
    End Sub
    Public Sub addIcon(ByVal item As DesktopEnergyObject, ByVal pixelLocation As Point)
        Dim icon As New DesktopIcon(Me, DatabaseEditorPanel)
        AddHandler icon.IconSelectedByUser, AddressOf onIconSelectedByUser
        AddHandler icon.RenamedByUser, AddressOf onIconRenamedByUser
        AddHandler icon.CopiedByUser, AddressOf onIconCopiedByUser
        AddHandler icon.MovedByUser, AddressOf onIconMovedByUser
        AddHandler icon.DeletedByUser, AddressOf onIconDeletedByUser
        ' The icon stays hidden until it is filled, snapped and parented, so it never shows at its
        ' default position.
        icon.Visible = False
        icon.display(item)
        Dim newLocation As Point = iconGrid.snapToGrid(pixelLocation)
        icon.moveToPixelLocation(newLocation)
        icon.Parent = BackgroundPicture
        BackgroundPicture.Controls.Add(icon)

        iconControls.Add(icon)
        icon.BringToFront()
        icon.Visible = True
    End Sub
#End Region

#Region "icon event handlers"
    Public Sub onIconDeletedByUser()
        RaiseEvent IconDeletedByUser()
    End Sub
    Public Sub onIconMovedByUser(ByVal siteEnObjName As String, ByVal oldLocation As Point, ByVal newLocation As Point)
        RaiseEvent IconMovedByUser(siteEnObjName, oldLocation, newLocation)
    End Sub
    Public Sub onIconCopiedByUser()
        RaiseEvent IconAddedByUser()
    End Sub
    Public Sub onIconRenamedByUser()
        RaiseEvent IconRenamedByUser()
    End Sub
    ''' <summary>
    ''' handles the Selected By User event raised by each of the icons
    '''N.B.  this event is immediately further bubbled up to the form level by another event.
    ''' </summary>
    ''' <param name="prevCurrentEnergySystemName"></param>
    ''' <param name="newCurrentEnergySystemName"></param>
    ''' <remarks></remarks>
    Public Sub onIconSelectedByUser(ByVal prevCurrentEnergySystemName As String, ByVal newCurrentEnergySystemName As String)
        ' Listeners hear of the change before every icon redraws its selection state.
        RaiseEvent SelectionChangedByUser(prevCurrentEnergySystemName, newCurrentEnergySystemName)
        For Each icon As DesktopIcon In iconControls
            icon.refreshSelection()
        Next
    End Sub
#End Region

#Region "Functions"
    ''' <summary>
    ''' Creates a bitmap of the desktop view
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function getImage() As Image
        ' Pending paints are processed so the capture shows the current layout.
        Application.DoEvents()
        Try
            ' This only works when the panel sits two levels inside a
            ' consoleScenariosAndEnergyObjects; otherwise the failure is ignored and the capture
            ' goes ahead.
            Dim scenarioConsole As consoleScenariosAndEnergyObjects = Me.Parent.Parent
            scenarioConsole.viewLayout.showAll()
        Catch ex As Exception

        End Try

        ' The bitmap is the control's outer size, including the 3D border.
        Dim x As Integer = Width
        Dim y As Integer = Height

        Dim bmp As New Bitmap(x, y)

        Me.DrawToBitmap(bmp, New Rectangle(0, 0, x, y))
        Return bmp
    End Function
    Public Function createImageOf(ByRef control As Control, Optional ByVal include_borders As Boolean = False) As Bitmap
        Dim x As Integer = control.Width
        Dim y As Integer = control.Height
        Dim bmp As New Bitmap(x, y)

        control.DrawToBitmap(bmp, New Rectangle(0, 0, x, y))

        ' With borders the whole control bitmap is returned; otherwise only the client area is cut
        ' out of it.
        If include_borders Then
            Return bmp
        End If

        x = control.ClientSize.Width
        y = control.ClientSize.Height

        Dim bmp2 As New Bitmap(x, y)
        Dim p As New Point(0, 0)
        p = control.PointToScreen(p)
        Dim origin As Point = If(control.Parent Is Nothing, control.Location, control.Parent.PointToScreen(control.Location))
        Dim offsetX As Integer = p.X - origin.X
        Dim offsetY As Integer = p.Y - origin.Y

        Dim G As Graphics = Graphics.FromImage(bmp2)

        G.DrawImage(bmp, 0, 0, New Rectangle(offsetX, offsetY, x, y), GraphicsUnit.Pixel)
        Return bmp2
    End Function

    ''' <summary>
    ''' checks whether the supplied icon can be dropped at its current location
    ''' </summary>
    ''' <returns>TRUE if the icon can be dropped here</returns>
    ''' <remarks></remarks>
    Public Function canDrop(ByVal icon As DesktopIcon) As Boolean
        ' A drop onto the same grid cell as the visible copy shadow is always refused, whatever
        ' the grid allows.
        If CopyShadow.Visible AndAlso iconGrid.toGridLocation(icon.Location) = iconGrid.toGridLocation(CopyShadow.Location) Then
            Return False
        End If
        Return iconGrid.canDrop(icon, iconControls)
    End Function

#End Region

#Region "internal handlers and structures"
    Public Sub removeCurrentIcon()
        Dim iconToBeDeleted As DesktopIcon = Nothing
        ' Only the first current icon is removed; if none is current, nothing happens.
        For Each icon As DesktopIcon In iconControls
            If icon.isCurrent Then
                iconToBeDeleted = icon
                Exit For
            End If
        Next
        If Not iconToBeDeleted Is Nothing Then
            remove(iconToBeDeleted)
        End If
    End Sub
    Public Sub ForceRefreshDisplay()
        setDesktop(desktop.getCurrentDesktop)
        refreshBackgroundImage()
    End Sub
    Public Sub refreshDisplay()
        ' If this scenario is no longer the current one, the whole panel is rebuilt for the
        ' current scenario instead of refreshing icons.
        If Not desktop.isCurrentDesktop Then
            setDesktop(desktop.getCurrentDesktop)
            refreshBackgroundImage()
        Else
            SuspendLayout()
            ' Counting down means that an icon which takes itself out of iconControls during its
            ' refresh does not shift the indices still to be visited.
            For index As Integer = iconControls.Count - 1 To 0 Step -1
                iconControls(index).refreshDisplay()
            Next
            ResumeLayout()
        End If
    End Sub
    ''' <summary>
    ''' Pass False when removing several icons, so the display refreshes once rather than once per
    ''' icon.
    ''' </summary>
    Public Sub remove(ByVal icon As DesktopIcon, Optional ByVal refresh As Boolean = True)
        BackgroundPicture.Controls.Remove(icon)
        iconControls.Remove(icon)
        If refresh Then refreshDisplay()
    End Sub
    Public Sub createCopyShadow(ByVal icon As DesktopIcon, ByVal location As Point)
        ' True returns the full control bitmap, borders included.
        Dim iconImage As Image = createImageOf(icon, True) 'returns a bitmap rather than an image error, hence copyShadow is declared as a picturebox that takes a bitmap.
        CopyShadow.Location = location
        CopyShadow.Size = iconImage.Size
        CopyShadow.Image = iconImage
        CopyShadow.BringToFront()
        CopyShadow.Visible = True
        icon.BringToFront()
    End Sub
    Public Sub removeCopyShadow()
        CopyShadow.Visible = False
    End Sub
#End Region

#Region "private handlers"
    Private Sub DesktopPanel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BackgroundPicture.MouseDown, Me.MouseDown
        Focus()
        If e.Button = Windows.Forms.MouseButtons.Right Then
            showPopup(CType(sender, Control), e.Location)
        End If
    End Sub

    Private Sub arrange()
        BackgroundPicture.SuspendLayout()
        ' This arranges the systems of every scenario, not just this panel's, then refreshes all
        ' data.
        For Each currentScenario As Scenario In desktop.getCmData.scenarios
            EnergyObjectArranger.arrange(desktop.getCmData.getEnergySystems(currentScenario.SiteID))
        Next
        desktop.getCmData.Refresh_All(True, True)
        BackgroundPicture.ResumeLayout()
    End Sub
#End Region


    Private Sub CopyImageButton_Click(sender As System.Object, e As System.EventArgs) Handles CopyImageToClipboardMenuItem.Click
        ' getImage processes pending events and shows all views before capturing.
        Clipboard.SetImage(getImage)
    End Sub

End Class
