Imports CarbonMixerDataEngine
Imports Common

''' <summary>
''' This class creates a picturebox to display the energy system icon image,
''' and a label giving the name of the icon.This class provides functionality to
''' allow the image to be dragged about.
''' </summary>
''' <remarks></remarks>
Public Class EnergySystemIcon

#Region "Class Variables"

    ''' <summary>
    ''' These are shared by every icon. Both metre conversions assume pixPerMetre is set to a
    ''' non-zero value first. Otherwise the divide gives an infinite or undefined result, which CInt
    ''' cannot convert.
    ''' </summary>
    Public Shared pixPerMetre As Double
    Public Shared pixOrigin As PointF
    Public Event HideEnSysLabels()
    Public Event SetCurrentEnergyObject(ByRef enSys As EnergySystemIcon)

#End Region

#Region "Class Properties & Functions"

#Region "Local"

    Private enSys_ As CarbonMixerDataEngine.EnergySystem
    Private toolTip_ As ToolTip = New ToolTip

    ''' <summary>
    ''' The enSys represented by the icon.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property EnSys() As CarbonMixerDataEngine.EnergySystem
        Get
            EnSys = enSys_
        End Get
    End Property

    Dim mouseOffsetPos_ As Point = New Point
    Dim cmData As clsCmData
    Dim frmEnSys_ As frmEnergySystemInput

    ''' <summary>
    ''' The tooltip that shows the name of the displayed energy system.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ToolTip() As ToolTip
        Get
            ToolTip = toolTip_
        End Get
        Set(ByVal value As ToolTip)
            toolTip_ = value
        End Set
    End Property

    ''' <summary>
    ''' The position of the mouse pointer when the icon is clicked.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property MouseOffsetPos() As Point
        Get
            MouseOffsetPos = mouseOffsetPos_
        End Get
    End Property

#End Region

#Region "Constructor"

    ''' <summary>
    ''' A new picture box to show the given energy system, and allows its image to be dragged 
    ''' from place in a parent display control.
    ''' </summary>
    ''' <param name="frmEnSys">Pass in the frmEnergySystemInput control.</param>
    ''' <param name="myParent">The display control that this picture box will be dragged about in.</param>
    ''' <param name="sys">An CarbonMixerDataEngine.EnergySystem to be represented in the display.</param>
    ''' <param name="position">The required starting position of this picture box in the parent.</param>
    ''' <remarks></remarks>
    Public Sub New(ByRef frmEnSys As frmEnergySystemInput, ByRef cmData As clsCmData, _
    ByVal myParent As Control, _
    ByRef sys As CarbonMixerDataEngine.EnergySystem, ByRef position As Point)

        ' A failure here is reported and swallowed, so the icon may exist with only some of its
        ' handlers and fields set.
        Try

            InitializeComponent()

            'The next line is to get round an unexplained mystery.
            'If the next line is not included then if the picture box is moved more than a 
            'certain distance from its original position, that position will not refresh properly.
            Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            Me.BackColor = System.Drawing.Color.Transparent

            frmEnSys_ = frmEnSys

            Me.cmData = cmData
            ' Parent is set before Location and BringToFront so that the position is in the
            ' parent's coordinates and the z-order applies within that parent.
            Me.Parent = myParent
            enSys_ = sys
            Me.Location = position
            tbName.Text = EnSys.Description
            updateLabelAndToolTip()
            Me.Cursor = Cursors.SizeAll

            Me.BringToFront()

            AddHandler PictureBox.MouseDown, AddressOf pic_MouseDown
            AddHandler PictureBox.MouseUp, AddressOf pic_MouseUp
            AddHandler PictureBox.MouseMove, AddressOf pic_MouseMove
            AddHandler PictureBox.DoubleClick, AddressOf pic_DoubleClick

        Catch ex As Exception

            mCommon.DisplayError(ex, Nothing)

        End Try

        ' This is outside the Try, so the base MouseDown handler is attached even when setup above
        ' failed.
        AddHandler MyBase.MouseDown, AddressOf pic_MouseDown

    End Sub

#End Region

    Private Sub lblName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblName.Click

        ' The text box takes the label's size and place so the edit appears in place of the name.
        tbName.Size = lblName.Size
        tbName.Location = lblName.Location
        lblName.Hide()
        tbName.Show()
        tbName.Focus()
        tbName.SelectionLength = 0
        tbName.SelectionStart = 0

    End Sub

    Private Sub tbName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbName.KeyDown

        ' Enter only moves focus away. The resulting LostFocus is what commits the name.
        If e.KeyCode = Keys.Enter Then Me.Focus()

    End Sub

    ''' <summary>
    ''' Any loss of focus commits the text, including empty text. Nothing here discards an edit.
    ''' </summary>
    Private Sub tbName_LostFocus() Handles tbName.LostFocus

        EnSys.Description = tbName.Text
        cmData.UpdateEnergySystemInScenario(enSys_)
        cmData.Refresh_All(True, True)
        updateLabelAndToolTip()
        lblName.Show()
        tbName.Hide()

    End Sub

    Private Sub pic_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DoubleClick

        ' This opens whatever cmData holds as current, which need not be the system this icon
        ' shows.
        frmEnSys_.Initialise(cmData.CurrentEnSys, cmData)
        frmEnSys_.Show()

    End Sub

    Private Sub pic_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode = Keys.Delete Then

            With cmData

                ' Delete removes cmData's current system, not necessarily enSys_.
                .RemoveEnergySystem(.CurrentEnSys)
                .Refresh_All(True, True)

            End With


        End If

    End Sub

    Private dragBox As Rectangle

    Private Sub pic_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' A press makes this system current and sets the box that the pointer must leave to start a drag.
        mouseOffsetPos_ = e.Location
        dragBox = New Rectangle(e.X - SystemInformation.DragSize.Width \ 2, e.Y - SystemInformation.DragSize.Height \ 2, _
                                SystemInformation.DragSize.Width, SystemInformation.DragSize.Height)
        RaiseEvent SetCurrentEnergyObject(Me)
    End Sub

    Private Sub pic_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        ' An empty box means no drag can start until the next press sets a new one.
        dragBox = Rectangle.Empty
    End Sub

    Private Sub pic_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove

        If startDragDrop(e) Then

            ' need to do dropping ourselves to see what's happening!
            ' analogous to the drop bit in CmDiagrm
            Dim effect As DragDropEffects = Me.DoDragDrop(PictureBox.Image, DragDropEffects.All)

            Console.WriteLine("dragged with effect " + effect.ToString())

        Else

            ' shouldn't be dragging
            If (e.Button And MouseButtons.Left) = MouseButtons.Left Then

                ' very small move - shouldn't be doing anything as could be trying to double click
                Console.WriteLine("Too small a move to bother dragging " + sender.ToString())

            End If

        End If

    End Sub

    Private Function startDragDrop(ByVal e As System.Windows.Forms.MouseEventArgs) As Boolean

        ' can now just use DoDragDrop; need to keep track of dragging anyway (turnign lights off, etc)

        If (e.Button And MouseButtons.Left) = MouseButtons.Left Then

            ' A drag starts only once the pointer leaves dragBox while the left button is down.
            ' This keeps small jitters from breaking a double click. Falling through returns
            ' False, the Function default.
            If dragBox <> Rectangle.Empty And _
                Not dragBox.Contains(e.X, e.Y) Then

                Return True

            End If

            Console.WriteLine(Utils.p2s(e.X, e.Y) + " is within dragbox " + Utils.p2s(dragBox.Left, dragBox.Top) + " to " + Utils.p2s(dragBox.Right, dragBox.Bottom))

        End If

    End Function

    ''' <summary>
    ''' Sets the image for the energy system icon.
    ''' </summary>
    ''' <param name="im">An image.</param>
    ''' <remarks></remarks>
    Public Sub setImage(ByRef im As Image)

        PictureBox.Image = im

    End Sub

    ''' <summary>
    ''' Displays a black border around the icon.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub addBorder()

        BorderStyle = Windows.Forms.BorderStyle.FixedSingle

    End Sub

    ''' <summary>
    ''' Removes any border around the icon.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub removeBorder()

        BorderStyle = Windows.Forms.BorderStyle.None

    End Sub

    ''' <summary>
    ''' Position of the icon, in pixles, from the top left corner of the display control.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property PositionInPixels() As Point

        Get
            PositionInPixels = Me.Location
        End Get

        Set(ByVal value As Point)
            Me.Location = value
        End Set

    End Property

    ''' <summary>
    ''' Position of the icon, in metres, from the centre of gravity.
    ''' </summary>
    ''' <value>x and y, in metres, from the centre of gravity.</value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property PositionInMetres() As Point

        Get

            ' For example, with Location.X 100, pixOrigin.X 20 and pixPerMetre 4, the result is
            ' (100 + 20) / 4 = 30 m. CInt rounds to the nearest whole metre, so sub-metre
            ' positions are lost.
            Dim xInMetres As Double = (Me.Location.X + pixOrigin.X) / pixPerMetre
            Dim yInMetres As Double = (Me.Location.Y + pixOrigin.Y) / pixPerMetre
            PositionInMetres = New Point(CInt(xInMetres), CInt(yInMetres))

        End Get

        Set(ByVal value As Point)
            Me.Location = metresToPixels(value)
        End Set

    End Property

    ''' <summary>
    ''' Converts a position in metres to a position in pixels.
    ''' </summary>
    ''' <param name="posInMetres">x and y, in metres, from the centre of gravity.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function metresToPixels(ByRef posInMetres As Point) As Point

        ' This is the inverse of the PositionInMetres getter. For example, 30 m * 4 - 20 = 100 px.
        Dim newX As Integer = CInt(posInMetres.X * pixPerMetre - pixOrigin.X)
        Dim newY As Integer = CInt(posInMetres.Y * pixPerMetre - pixOrigin.Y)
        metresToPixels = New Point(newX, newY)

    End Function

    Private Sub updateLabelAndToolTip()
        ' The tip is set on each child as well as the control, since the child under the pointer
        ' receives the hover.
        toolTip_.SetToolTip(Me, EnSys.Description)
        toolTip_.SetToolTip(lblName, EnSys.Description)
        toolTip_.SetToolTip(PictureBox, EnSys.Description)
        ' ShowAlways lets the tip appear even when the containing form is not active.
        toolTip_.ShowAlways = True
        toolTip_.Active = True
        ' The label is cut to 15 characters, so the full name is only in the tooltip.
        Dim newName As String = mCommon.shortenName(EnSys.Description, 15)
        lblName.Text = newName
    End Sub

#End Region

End Class
