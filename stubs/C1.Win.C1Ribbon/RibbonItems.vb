' Stand-in for ComponentOne C1.Win.C1Ribbon items: tabs, groups, buttons, check boxes, track bars, menus, labels, list items, separators.
Namespace C1.Win.C1Ribbon

    Public Class RibbonButton
        Inherits RibbonItem

        Public Sub New()
        End Sub

        Public Sub New(ByVal text As String)
            Me.Text = text
        End Sub

        Public Property Description As String
        Public Property ShortcutKeyDisplayString As String
        Public Property ShortcutKeys As Keys
        Public Property TextImageRelation As TextImageRelation

        Protected Overrides Function CreateView(ByVal menu As Boolean) As ToolStripItem
            Dim view As ToolStripItem = MyBase.CreateView(menu)
            If menu Then DirectCast(view, ToolStripMenuItem).ShortcutKeys = ShortcutKeys
            Return view
        End Function

        ''' <summary>
        ''' Overlay shows the large image above the text; ImageBeforeText the small image before it.
        ''' </summary>
        Protected Overrides Sub RefreshView(ByVal view As ToolStripItem, ByVal large As Boolean)
            MyBase.RefreshView(view, large AndAlso TextImageRelation = TextImageRelation.Overlay)
        End Sub
    End Class

    Public Class RibbonCheckBox
        Inherits RibbonItem

        Private _checked As Boolean

        Public Event CheckedChanged As EventHandler

        Public Property Checked As Boolean
            Get
                Return _checked
            End Get
            Set(ByVal value As Boolean)
                If value = _checked Then Return
                _checked = value
                Refresh()
                RaiseEvent CheckedChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Protected Overrides Function CreateView(ByVal menu As Boolean) As ToolStripItem
            Dim box As New CheckBox With {.AutoSize = True}
            Dim view As New ToolStripControlHost(box)
            AddHandler box.CheckedChanged, Sub(s, e) Checked = box.Checked
            ' The box takes the strip's font when shown; its host is then sized again.
            AddHandler box.FontChanged, Sub(s, e) view.Size = box.PreferredSize
            Return view
        End Function

        Protected Overrides Sub RefreshView(ByVal view As ToolStripItem, ByVal large As Boolean)
            MyBase.RefreshView(view, large)
            DirectCast(DirectCast(view, ToolStripControlHost).Control, CheckBox).Checked = _checked
        End Sub
    End Class

    ''' <summary>
    ''' A slider; Scroll is raised when the user moves it.
    ''' </summary>
    Public Class RibbonTrackBar
        Inherits RibbonItem

        Private _value As Integer

        Public Event Scroll As EventHandler

        Public Property LargeChange As Integer = 5
        Public Property Maximum As Integer = 10
        Public Property SmallChange As Integer = 1

        Public Property Value As Integer
            Get
                Return _value
            End Get
            Set(ByVal value As Integer)
                _value = value
                Refresh()
            End Set
        End Property

        Protected Overrides Function CreateView(ByVal menu As Boolean) As ToolStripItem
            Dim bar As New TrackBar With {.AutoSize = False, .Size = New Size(120, 22), .TickStyle = TickStyle.None,
                .Maximum = Maximum, .SmallChange = SmallChange, .LargeChange = LargeChange}
            AddHandler bar.Scroll,
                Sub(s, e)
                    Value = bar.Value
                    RaiseEvent Scroll(Me, EventArgs.Empty)
                End Sub
            Return New ToolStripControlHost(bar)
        End Function

        Protected Overrides Sub RefreshView(ByVal view As ToolStripItem, ByVal large As Boolean)
            MyBase.RefreshView(view, large)
            DirectCast(DirectCast(view, ToolStripControlHost).Control, TrackBar).Value = _value
        End Sub
    End Class

    Public Class RibbonLabel
        Inherits RibbonItem

        Protected Overrides Function CreateView(ByVal menu As Boolean) As ToolStripItem
            Return New ToolStripLabel
        End Function
    End Class

    Public Class RibbonSeparator
        Inherits RibbonItem

        Protected Overrides Function CreateView(ByVal menu As Boolean) As ToolStripItem
            Return New ToolStripSeparator
        End Function
    End Class

    ''' <summary>
    ''' A row of a list (the application menu's right pane): shows its first item; a click on it is
    ''' also this item's Click.
    ''' </summary>
    Public Class RibbonListItem
        Inherits RibbonItem

        Public Property Description As String
        Public ReadOnly Property Items As New RibbonCollection(Of RibbonItem)

        Friend Overrides Function NewView(ByVal menu As Boolean, ByVal large As Boolean) As ToolStripItem
            Dim view As ToolStripItem = Items(0).NewView(menu, large)
            AddHandler view.Click, Sub(s, e) OnClick(e)
            Return view
        End Function
    End Class

    Public Class RibbonMenu
        Inherits RibbonItem

        Public ReadOnly Property Items As New RibbonCollection(Of RibbonItem)

        Protected Overrides Function CreateView(ByVal menu As Boolean) As ToolStripItem
            Dim view As ToolStripDropDownItem
            If menu Then view = New ToolStripMenuItem Else view = New ToolStripDropDownButton
            Bind(view.DropDown, False, Items)
            Return view
        End Function
    End Class

    ''' <summary>
    ''' The application menu: a drop-down with the left pane's items, then the right pane's (recent files).
    ''' </summary>
    Public Class RibbonApplicationMenu
        Inherits RibbonItem

        Public Sub New()
            Text = "File"
        End Sub

        Public ReadOnly Property LeftPaneItems As New RibbonCollection(Of RibbonItem)
        Public ReadOnly Property RightPaneItems As New RibbonCollection(Of RibbonItem)

        Protected Overrides Function CreateView(ByVal menu As Boolean) As ToolStripItem
            Dim view As New ToolStripDropDownButton
            Bind(view.DropDown, False, LeftPaneItems, RightPaneItems)
            Return view
        End Function
    End Class

    Public Class RibbonQat
        Inherits RibbonItem

        Public ReadOnly Property ItemLinks As New RibbonCollection(Of RibbonItem)
    End Class

    Public Class RibbonConfigToolBar
        Inherits RibbonItem

        Public ReadOnly Property Items As New RibbonCollection(Of RibbonItem)
    End Class

    ''' <summary>
    ''' A group of a tab, shown as a GroupBox with its items on a ToolStrip.
    ''' </summary>
    Public Class RibbonGroup
        Inherits RibbonItem

        Private _box As GroupBox

        Public Property Image As Image
        Public ReadOnly Property Items As New RibbonCollection(Of RibbonItem)

        Friend ReadOnly Property Box As GroupBox
            Get
                If _box Is Nothing Then
                    _box = New GroupBox With {.Text = Text, .Margin = New Padding(2)}
                    Dim strip As New ToolStrip With {.Dock = DockStyle.None, .GripStyle = ToolStripGripStyle.Hidden,
                        .ImageScalingSize = New Size(32, 32), .Location = New Point(3, 16), .MinimumSize = New Size(0, 60)}
                    AddHandler strip.SizeChanged,
                        Sub(s, e) _box.Size = New Size(Math.Max(strip.Right + 3, TextRenderer.MeasureText(Text, _box.Font).Width + 12), strip.Bottom + 3)
                    _box.Controls.Add(strip)
                    Bind(strip, True, Items)
                End If
                Return _box
            End Get
        End Property
    End Class

    ''' <summary>
    ''' A tab: its button in the ribbon's top strip selects it, and the ribbon then shows its groups.
    ''' </summary>
    Public Class RibbonTab
        Inherits RibbonItem

        Friend Owner As C1Ribbon

        Public Event [Select] As EventHandler

        Public ReadOnly Property Groups As New RibbonCollection(Of RibbonGroup)

        Public Property Image As Image
            Get
                Return SmallImage
            End Get
            Set(ByVal value As Image)
                SmallImage = value
            End Set
        End Property

        Public Property Selected As Boolean
            Get
                Return Owner IsNot Nothing AndAlso Owner.SelectedTab Is Me
            End Get
            Set(ByVal value As Boolean)
                If Not value OrElse Selected OrElse Owner Is Nothing Then Return
                Owner.ShowTab(Me)
                RaiseEvent [Select](Me, EventArgs.Empty)
            End Set
        End Property

        Protected Friend Overrides Sub OnClick(ByVal e As EventArgs)
            If Owner IsNot Nothing Then Owner.Minimized = False
            Selected = True
            MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub RefreshView(ByVal view As ToolStripItem, ByVal large As Boolean)
            MyBase.RefreshView(view, large)
            DirectCast(view, ToolStripButton).Checked = Selected
        End Sub
    End Class

End Namespace
