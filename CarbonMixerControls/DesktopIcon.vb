' Shows one desktop energy object as a draggable icon with a picture and a label, and turns mouse,
' keyboard and menu input into changes to that object and events for the owning panel. Data flows
' one way on display: the item holds the description, icon, location in metres and whether it is
' current, and refreshDisplay copies these into the controls, converting location through the
' owner panel's grid. A left press starts a drag in which mouse moves change only the pixel
' location. On release the move is committed to the grid, or a copy is created at the pointer
' while the icon returns home, or the icon snaps back when the panel refuses the drop. Holding
' Ctrl during a drag switches to copying, with a shadow left at the start point, and clicking the
' label opens an inline editor whose text is written back to the item.
Option Explicit On
Option Strict On


Imports CarbonMixerDataEngine
Public Class DesktopIcon
    ''' <summary>
    ''' True while the pointer is over the icon; refreshSelection uses it to pick the hover colour
    ''' when the item is not current.
    ''' </summary>
    Private _active As Boolean = False

    ''' <summary>
    ''' Sums of absolute pointer movement since the last drop, reset in doDrop. For example, moving
    ''' 3 px right then 3 px left gives 6, which exceeds minDragDistance even though the icon ended
    ''' where it started.
    ''' </summary>
    Private distanceDraggedX As Integer = 0
    Private distanceDraggedY As Integer = 0
    Private minDragDistance As Integer = 5

    Private ownerPanel As DesktopPanel
    Private currentIconFile As String
    Private beingDragged As Boolean
    Private beingCopied As Boolean
    Private mousex As Integer
    Private mousey As Integer
    ''' <summary>
    ''' Pixel location at the start of a drag; cancelDrag and completeCopy return the icon here, and
    ''' the copy shadow is placed here.
    ''' </summary>
    Private originalDragLocation As Drawing.Point
    ''' <summary>
    ''' Translucent blue backgrounds with alpha 128, 40 and 20, so a selected icon is the most
    ''' opaque and an idle one the faintest.
    ''' </summary>
    Private selectedBackgroundColor As Color = Color.FromArgb(128, 0, 0, 255)
    Private activeBackgroundColor As Color = Color.FromArgb(40, 0, 0, 255)
    Private inactiveBackgroundColor As Color = Color.FromArgb(20, 0, 0, 255)

    ''' <summary>
    ''' Declared WithEvents so that IconChanged on the displayed object updates the picture.
    ''' </summary>
    Private WithEvents item As DesktopEnergyObject

    Friend Event CopiedByUser()
    Friend Event MovedByUser(ByVal siteEnObjName As String, ByVal oldLocation As Drawing.Point, ByVal newLocation As Drawing.Point)
    Friend Event RenamedByUser()
    Friend Event IconSelectedByUser(ByVal previousCurrentSiteEnergyObjectName As String, ByVal newCurrentEnergySystemName As String)
    Friend Event DeletedByUser()

    ''' <summary>
    ''' Separates single clicks on the label, which open the name editor, from double clicks, which
    ''' open properties.
    ''' </summary>
    Private WithEvents descriptionLabelDoubleClickDetector As DoubleClickDetector

    Dim editorPanel As DatabaseEditorPanel


    Public Sub New(ByVal desktopPanel As DesktopPanel, ByVal controller As DatabaseEditorPanel)
        editorPanel = controller
        ownerPanel = desktopPanel

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        descriptionLabelDoubleClickDetector = New DoubleClickDetector(DescriptionLabel)
    End Sub

    ''' <summary>
    ''' Must be called before the refresh and event members, which dereference item without a null
    ''' check.
    ''' </summary>
    Public Sub display(ByVal item As DesktopEnergyObject)
        Me.item = item
        refreshDisplay()
    End Sub

    Public Function isCurrent() As Boolean
        Return item.Current
    End Function

    ''' <summary>
    ''' Focusing a current icon lets Delete and Ctrl key presses reach this control's KeyDown
    ''' handler. Selection takes priority over hover, so a current item keeps the selected colour
    ''' even while the pointer is over it.
    ''' </summary>
    Public Sub refreshSelection()
        If Visible AndAlso item.Current AndAlso Not Focused Then
            Focus()
        End If
        If item.Current Then
            displayAsSelected()
        ElseIf _active Then
            displayAsActive()
        Else
            displayAsInactive()
        End If
    End Sub

    Public Sub refreshDescription()
        Dim description As String = item.Description

        DescriptionEditor.Text = description
        ' The label shows at most 12 characters; the full text stays in the editor and the
        ' tooltips.
        DescriptionLabel.Text = shortenString(description, 12)
        ToolTip.SetToolTip(IconPictureBox, item.Description)
        ToolTip.SetToolTip(DescriptionLabel, item.Description)
    End Sub
    Public Sub refreshImage()
        ' Compared by reference, so the picture box is reassigned only when the item returns a
        ' different image object.
        If IconPictureBox.Image IsNot item.Icon Then
            IconPictureBox.Image = item.Icon
        End If
    End Sub

    Public Sub refreshDisplay()
        ' If the description cannot be read, the icon takes itself off the owner panel and skips
        ' the remaining refresh steps.
        Try
            refreshDescription()
        Catch ex As Exception
            ownerPanel.remove(Me, False)
            Exit Sub
        End Try
        refreshImage()
        refreshSelection()
        refreshLocation()
    End Sub

#Region "private display methods"
    Private Sub displayAsInactive()
        BackColor = inactiveBackgroundColor
        DescriptionLabel.ForeColor = Color.Black
        DescriptionLabel.BackColor = Color.Transparent
    End Sub

    Private Sub displayAsActive()
        BackColor = activeBackgroundColor
        DescriptionLabel.ForeColor = Color.Black
        DescriptionLabel.BackColor = Color.Transparent
    End Sub

    Private Sub displayAsSelected()
        BackColor = selectedBackgroundColor
        DescriptionLabel.ForeColor = Color.White
        DescriptionLabel.BackColor = Color.Transparent
    End Sub
#End Region

    ''' <summary>
    ''' Derives the pixel position from the item's metres through the grid, which also discards any
    ''' unfinished drag offset.
    ''' </summary>
    Public Sub refreshLocation()
        Dim desktopGrid As Grid = ownerPanel.getGrid

        'Find the EnergyObject's location
        Me.Location = desktopGrid.toPixelLocation(item.LocationInMetres)
    End Sub

    ''' <summary>
    ''' Keeps the result within maxLength by replacing the tail with three dots. For example, a
    ''' 20-character string with maxLength 12 becomes its first 9 characters plus "...", 12 in all.
    ''' maxLength must be at least 3.
    ''' </summary>
    Private Function shortenString(ByVal s As String, ByVal maxLength As Integer) As String
        Dim result As String
        If s.Length <= maxLength Then
            result = s
        Else
            result = s.Substring(0, maxLength - 3) & "..."
        End If
        Return result
    End Function

#Region "name edit function."

    Private Sub showNameEditor()
        ' Refreshing first makes the editor start from the item's stored description rather than
        ' stale text.
        refreshDisplay()

        DescriptionEditor.BringToFront()
        DescriptionEditor.Visible = True

        DescriptionLabel.SendToBack()
        DescriptionLabel.Visible = False

        DescriptionEditor.Focus()
        ' Setting the length and then a start of zero selects the whole text, so typing replaces
        ' the old name.
        DescriptionEditor.SelectionLength = DescriptionEditor.Text.Length
        DescriptionEditor.SelectionStart = 0
    End Sub

    Private Sub hideDescriptionEditor()
        DescriptionEditor.SendToBack()
        DescriptionEditor.Visible = False

        DescriptionLabel.BringToFront()
        DescriptionLabel.Visible = True
    End Sub

    Private Sub commitDescriptionChange()
        item.Description = DescriptionEditor.Text
        refreshDisplay()
        RaiseEvent RenamedByUser()
    End Sub

    ''' <summary>
    ''' The text is restored before the editor hides, so a LostFocus fired by hiding the editor
    ''' finds no change and commits nothing.
    ''' </summary>
    Private Sub rollBackTitleChange()
        DescriptionEditor.Text = item.Description
    End Sub

#End Region

    Private Sub MyMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, IconPictureBox.MouseDown, DescriptionLabel.MouseDown
        ' Taking focus from an open editor fires its LostFocus handler, which commits any changed
        ' name before the selection changes.
        Focus()
        hideDescriptionEditor()

        If Not isCurrent() Then
            ' Stays empty when no energy system on the desktop is current; if several are current,
            ' the last one found wins.
            Dim previousCurrentSiteEnergyObjectName As String = ""

            For Each siteEnObjConfig As EnergySystem In item.getDesktop.getEnergySystems
                If siteEnObjConfig.isCurrent() Then
                    previousCurrentSiteEnergyObjectName = siteEnObjConfig.SiteEnergyObjectName
                End If
            Next
            RaiseEvent IconSelectedByUser(previousCurrentSiteEnergyObjectName, item.getEnergySystem.SiteEnergyObjectName)
            ' Properties are reopened for the newly selected item only when the desktop already
            ' shows an editor.
            If item.getDesktop.isShowingEditor Then
                item.showProperties(False)
            End If
        End If

        If e.Button = Windows.Forms.MouseButtons.Right Then
            showPopUpMenu(CType(sender, System.Windows.Forms.Control), e.Location)
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            startDrag(sender, e)
        End If

    End Sub

    Private Sub DesktopIcon_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, IconPictureBox.MouseMove, DescriptionLabel.MouseMove
        If beingDragged Or beingCopied Then
            ' The delta is measured from the press point in the sender's coordinates, and the
            ' sender moves with the icon, so the icon follows the pointer. The item's grid
            ' location is written only at drop.
            Dim deltaX As Integer = e.X - mousex
            Dim deltaY As Integer = e.Y - mousey

            distanceDraggedX += Math.Abs(deltaX)
            distanceDraggedY += Math.Abs(deltaY)

            Me.Location = New Point(Me.Location.X + deltaX, Me.Location.Y + deltaY)

            If Not ownerPanel.canDrop(Me) Then
                ' The cursor shows No over spots the panel refuses and SizeAll elsewhere.
                Cursor.Current = Cursors.No
            Else
                Cursor.Current = Cursors.SizeAll
            End If

            ' Once movement passes the threshold, the press counts as a drag rather than a click,
            ' so the label's pending click is cancelled.
            If distanceDraggedX > minDragDistance Or distanceDraggedY > minDragDistance Then
                If ownerPanel.canDrop(Me) Then Cursor.Current = Cursors.SizeAll
                descriptionLabelDoubleClickDetector.cancel()
            End If
        End If
    End Sub

    Private Sub DesktopIcon_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp, IconPictureBox.MouseUp, DescriptionLabel.MouseUp
        If beingDragged Or beingCopied Then
            doDrop()
        End If
    End Sub

    Private Sub DesktopIcon_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter, IconPictureBox.MouseEnter, DescriptionLabel.MouseEnter
        ' Hover highlighting is suppressed while dragging, so the dragged icon keeps its look.
        If Not beingDragged Then
            _active = True
            ' Raises the hovered icon above any overlapping neighbours.
            BringToFront()
            If Not item.Current Then
                displayAsActive()
            End If
        End If
    End Sub

    Private Sub DesktopIcon_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave, IconPictureBox.MouseLeave, DescriptionLabel.MouseLeave
        _active = False
        If Not item.Current Then
            displayAsInactive()
        End If
    End Sub


    Private Sub DesktopIcon_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.DoubleClick, IconPictureBox.DoubleClick
        item.showProperties(False)
    End Sub

    Private Sub DesktopIcon_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown, IconPictureBox.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' The Delete key asks for confirmation; the context menu's Delete does not.
            If item.confirmDelete Then
                deleteMe()
            End If
        ElseIf e.KeyCode = Keys.ControlKey AndAlso beingDragged AndAlso Not beingCopied Then
            startCopy()
        End If
    End Sub

    Private Sub DesktopIcon_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp, IconPictureBox.KeyUp
        If e.KeyCode = Keys.ControlKey And beingCopied Then
            cancelCopy()
        End If
    End Sub


    Private Sub PropertiesMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PropertiesMenuItem.Click
        item.showProperties(False)
    End Sub

    Private Sub RenameMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RenameMenuItem.Click
        showNameEditor()
    End Sub

    Private Sub Delete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteMenuItem.Click
        deleteMe()
    End Sub

    Private Sub EditBuildingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditMenuItem.Click
        editorPanel.ShowEditor(item.getEnergySystem)
    End Sub

    Private Sub showPopUpMenu(ByRef targetControl As System.Windows.Forms.Control, ByVal popUpLocation As Point)
        ' Edit is offered only when the editor panel accepts this object's energy system.
        EditMenuItem.Enabled = editorPanel.CanEdit(item.getEnergySystem)
        PopUp.Show(targetControl, popUpLocation)
    End Sub

    Private Sub startDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Stored before startCopy, because startCopy places the copy shadow at this point.
        originalDragLocation = Me.Location
        ' The equality test means Ctrl alone; Ctrl together with Shift or Alt starts a plain move.
        If ModifierKeys = Keys.Control Then
            startCopy()
        End If

        mousex = e.X
        mousey = e.Y
        Me.Invalidate()
        beingDragged = True
    End Sub

#Region "copy functions"

    Private Sub startCopy()
        beingCopied = True
        ownerPanel.createCopyShadow(Me, originalDragLocation)
        ' The prefix disappears when afterCopy's refreshDisplay rewrites the label from the item.
        DescriptionLabel.Text = "Copying: " & DescriptionLabel.Text
        Me.BringToFront()
    End Sub

    Private Sub afterCopy()
        beingCopied = False
        ' Restores the label text and, through refreshLocation, places the icon at its item's
        ' stored location.
        refreshDisplay()
        ownerPanel.removeCopyShadow()
        Me.Invalidate()
    End Sub

    Private Sub completeCopy()
        'current location holds the original shif.  The original icon hasn't been moved yet.
        'So it's the new icon, creted by the copy command, that should be drped at the current
        'pointer, not at the place where the original was created and dragged from.  That is 
        'where the shadow remains.
        Dim child As DesktopEnergyObject = item.createCopy(Me.Location)
        ownerPanel.addIcon(child, Me.Location)
        ' Returns the original icon to the drag start and writes that position back to its grid
        ' location, so only the child lands at the drop point.
        moveToPixelLocation(originalDragLocation)
        afterCopy()
        ' cancelDrag re-applies originalDragLocation and clears the drag flag; afterCopy has
        ' already cleared the copy flag.
        cancelDrag()
        RaiseEvent CopiedByUser()
    End Sub
#End Region

    Private Sub afterDrag()
        beingDragged = False
        ' Resets to the default point; startDrag sets it again on the next drag.
        originalDragLocation = Nothing
        Me.Invalidate()
    End Sub

    Private Sub cancelDrag()
        Me.Location = originalDragLocation
        updateGridLocation()
        afterDrag()
    End Sub


    Private Sub completeDrag()
        Dim desktopGrid As Grid = ownerPanel.getGrid
        Dim oldGridLocation As Drawing.Point

        desktopGrid.snapToGrid(Me)
        ' Read after snapping but before updateGridLocation. Because the drag changed only the
        ' pixel Location, this still holds the grid location from before the drag.
        oldGridLocation = item.LocationInMetres

        updateGridLocation()
        afterDrag()
        ' MovedByUser fires only when the grid location changed, so a drop back onto the same cell
        ' raises nothing.
        If item.LocationInMetres <> oldGridLocation Then
            RaiseEvent MovedByUser(item.getEnergySystem.SiteEnergyObjectName, oldGridLocation, item.LocationInMetres)
        End If
    End Sub

    Public Sub cancelCopy()
        afterCopy()
    End Sub

    Public Sub moveToPixelLocation(ByVal pixelLocation As Drawing.Point)
        Me.Location = pixelLocation
        updateGridLocation()
    End Sub

    Public Sub updateGridLocation()
        ' Converts the pixel location back to grid units and stores it on the item, the reverse of
        ' refreshLocation.
        Dim gridLocation As Point = ownerPanel.getGrid.toGridLocation(Location)

        item.LocationInMetres = gridLocation
    End Sub

    Private Sub doDrop()
        distanceDraggedX = 0
        distanceDraggedY = 0

        ' A refused drop restores the original position first; a pending copy is then abandoned
        ' and its shadow removed.
        If Not ownerPanel.canDrop(Me) Then
            cancelDrag()
            If beingCopied Then
                cancelCopy()
            End If
        Else
            If beingCopied Then
                completeCopy()
            Else
                completeDrag()
            End If
        End If
    End Sub

    Private Sub titleText_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DescriptionEditor.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                rollBackTitleChange()
                hideDescriptionEditor()
            Case Keys.Enter
                ' Enter commits before hiding, so when hiding moves focus, LostFocus finds the
                ' text equal to the item's and commits nothing more.
                commitDescriptionChange()
                hideDescriptionEditor()
        End Select
    End Sub


    Private Sub deleteMe()
        ' Order: removal from the panel, then deletion of the item, then DeletedByUser for
        ' listeners.
        ownerPanel.remove(Me, True)
        item.delete()
        RaiseEvent DeletedByUser()
    End Sub

    Private Sub titleText_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DescriptionEditor.LostFocus
        ' Clicking elsewhere commits only a real change, so RenamedByUser is not raised for an
        ' unchanged name.
        If DescriptionEditor.Text <> item.Description Then commitDescriptionChange()
        hideDescriptionEditor()
    End Sub

#Region "double click detector events"
    Private Sub editorDoubleClickDetector_DoubleClick(ByVal clickedControl As System.Windows.Forms.Control, ByVal e As System.Windows.Forms.MouseEventArgs) Handles descriptionLabelDoubleClickDetector.DoubleClick
        item.showProperties(False)
    End Sub

    Private Sub editorDoubleClickDetector_SingleClick(ByVal clickedControl As System.Windows.Forms.Control, ByVal e As System.Windows.Forms.MouseEventArgs) Handles descriptionLabelDoubleClickDetector.SingleClick
        ' A click that ended a drag does not open the name editor.
        If beingDragged Then
            Exit Sub
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            showNameEditor()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Keeps the picture in step when the item swaps its icon.
    ''' </summary>
    Private Sub item_IconChanged() Handles item.IconChanged
        refreshImage()
    End Sub

End Class
