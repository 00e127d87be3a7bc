' Stand-in for ComponentOne C1.Win.C1Ribbon items: RibbonItem (shown as ToolStrip items) and the item collections.
Imports System.ComponentModel

Namespace C1.Win.C1Ribbon

    Public Enum TextImageRelation
        Overlay
        ImageBeforeText
    End Enum

    ''' <summary>
    ''' A ribbon item. Each place that shows it holds a ToolStripItem made by CreateView; a change of
    ''' Text, ToolTip, Enabled, Visible or an image is passed on to all of them at once.
    ''' </summary>
    Public MustInherit Class RibbonItem
        Inherits Component

        ' Each view, with True where it stands in a ribbon group (large images allowed).
        Private ReadOnly views As New Dictionary(Of ToolStripItem, Boolean)
        Private _text As String
        Private _toolTip As String
        Private _enabled As Boolean = True
        Private _visible As Boolean = True
        Private _smallImage As Image
        Private _largeImage As Image

        Public Event Click As EventHandler

        Public Property ID As String
        Public Property Tag As Object

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(ByVal value As String)
                _text = value
                Refresh()
            End Set
        End Property

        Public Property ToolTip As String
            Get
                Return _toolTip
            End Get
            Set(ByVal value As String)
                _toolTip = value
                Refresh()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(ByVal value As Boolean)
                _enabled = value
                Refresh()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(ByVal value As Boolean)
                _visible = value
                Refresh()
            End Set
        End Property

        Public Property SmallImage As Image
            Get
                Return _smallImage
            End Get
            Set(ByVal value As Image)
                _smallImage = value
                Refresh()
            End Set
        End Property

        Public Property LargeImage As Image
            Get
                Return _largeImage
            End Get
            Set(ByVal value As Image)
                _largeImage = value
                Refresh()
            End Set
        End Property

        Protected Friend Overridable Sub OnClick(ByVal e As EventArgs)
            RaiseEvent Click(Me, e)
        End Sub

        ''' <summary>
        ''' Makes the item's view for a drop-down menu (menu) or a strip; a derived class may return a
        ''' ToolStripControlHost to show a control.
        ''' </summary>
        Protected Overridable Function CreateView(ByVal menu As Boolean) As ToolStripItem
            If menu Then Return New ToolStripMenuItem
            Return New ToolStripButton
        End Function

        Protected Overridable Sub RefreshView(ByVal view As ToolStripItem, ByVal large As Boolean)
            view.Text = Text
            view.ToolTipText = ToolTip
            view.Enabled = Enabled
            view.Visible = Visible
            If TypeOf view Is ToolStripControlHost Then Return
            Dim big As Boolean = large AndAlso LargeImage IsNot Nothing
            view.Image = If(big, LargeImage, SmallImage)
            view.ImageScaling = If(large And Not big, ToolStripItemImageScaling.None, ToolStripItemImageScaling.SizeToFit)
            view.TextImageRelation = If(big, System.Windows.Forms.TextImageRelation.ImageAboveText, System.Windows.Forms.TextImageRelation.ImageBeforeText)
        End Sub

        Friend Overridable Function NewView(ByVal menu As Boolean, ByVal large As Boolean) As ToolStripItem
            Dim view As ToolStripItem = CreateView(menu)
            AddHandler view.Click, Sub(s, e) OnClick(e)
            AddHandler view.Disposed, Sub(s, e) views.Remove(view)
            views.Add(view, large)
            RefreshView(view, large)
            Return view
        End Function

        Friend Sub Refresh()
            For Each view In views
                RefreshView(view.Key, view.Value)
            Next
        End Sub

        ''' <summary>
        ''' Fills the strip with views of the lists' items (a separator between lists) and fills it again
        ''' whenever a list changes.
        ''' </summary>
        Friend Shared Sub Bind(ByVal strip As ToolStrip, ByVal large As Boolean, ByVal ParamArray lists() As RibbonCollection(Of RibbonItem))
            Dim fill As EventHandler =
                Sub(s, e)
                    If strip.IsDisposed Then Return
                    Dim old = strip.Items.Cast(Of ToolStripItem)().ToList()
                    strip.Items.Clear()
                    old.ForEach(Sub(view) view.Dispose())
                    For Each list In lists
                        If list IsNot lists(0) AndAlso list.Count > 0 Then strip.Items.Add(New ToolStripSeparator)
                        For Each item In list
                            strip.Items.Add(item.NewView(TypeOf strip Is ToolStripDropDown, large))
                        Next
                    Next
                End Sub
            For Each list In lists
                AddHandler list.Changed, fill
            Next
            fill(strip, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>
    ''' The tabs, groups or items of a ribbon part; tells the part when it changes.
    ''' </summary>
    Public Class RibbonCollection(Of T As RibbonItem)
        Inherits ObjectModel.Collection(Of T)

        Friend Event Changed As EventHandler

        Default Public Overloads ReadOnly Property Item(ByVal id As String) As T
            Get
                Return Me.FirstOrDefault(Function(i) i.ID = id)
            End Get
        End Property

        Public Sub ClearAndDisposeItems()
            Dim old = Me.ToList()
            Clear()
            old.ForEach(Sub(i) i.Dispose())
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As T)
            MyBase.InsertItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

End Namespace
