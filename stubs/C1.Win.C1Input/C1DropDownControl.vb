' Stand-in for ComponentOne C1.Win.C1Input drop-downs: C1DropDownControl (a C1TextBox with a drop-down button), DropDownForm, C1DateEdit.

Namespace C1.Win.C1Input

    Public Enum DropDownControlButtonFlags
        DropDown = 1
    End Enum

    Public Enum DropDownFormAlignmentEnum
        Left
        LeftRight
    End Enum

    <Flags>
    Public Enum DropDownFormOptionsFlags
        None = 0
    End Enum

    Public Enum InitialSelectionEnum
        AllText
        CaretAtStart
    End Enum

    ''' <summary>
    ''' A text box whose button (or F4, Alt+Down) opens its DropDownForm below it; the form's class is named by
    ''' DropDownFormClassName. Enter takes typed text as the Value.
    ''' </summary>
    Public Class C1DropDownControl
        Inherits C1TextBox

        Private ReadOnly dropButton As New Button With {.Dock = DockStyle.Right, .Width = 18, .Text = "▼", .Font = New Font("Arial", 6), .Padding = Padding.Empty, .FlatStyle = FlatStyle.Flat, .Cursor = Cursors.Default, .TabStop = False}
        Protected popup As DropDownForm

        Public Property DropDownFormAlign As DropDownFormAlignmentEnum
        Public Property DropDownFormClassName As String
        Public Property InitialSelection As InitialSelectionEnum
        Public Property VisualStyle As VisualStyle

        Public Sub New()
            Controls.Add(dropButton)
            AddHandler dropButton.Click, Sub() OpenDropDown()
        End Sub

        Public ReadOnly Property DropDownForm As DropDownForm
            Get
                If popup Is Nothing AndAlso Not String.IsNullOrEmpty(DropDownFormClassName) Then
                    Dim formType As Type = AppDomain.CurrentDomain.GetAssemblies().Select(Function(a) a.GetType(DropDownFormClassName)).First(Function(t) t IsNot Nothing)
                    popup = CType(Activator.CreateInstance(formType), DropDownForm)
                End If
                Return popup
            End Get
        End Property

        Public Property FormatType As FormatTypeEnum
            Get
                Return EditFormat.FormatType
            End Get
            Set(ByVal value As FormatTypeEnum)
                EditFormat.FormatType = value
            End Set
        End Property

        Public WriteOnly Property VisibleButtons As DropDownControlButtonFlags
            Set(ByVal value As DropDownControlButtonFlags)
                dropButton.Visible = value.HasFlag(DropDownControlButtonFlags.DropDown)
            End Set
        End Property

        Private Sub OpenDropDown()
            If DropDownForm Is Nothing OrElse popup.Visible Then Return
            popup.OwnerControl = Me
            popup.StartPosition = FormStartPosition.Manual
            popup.Location = PointToScreen(New Point(0, Height))
            If DropDownFormAlign = DropDownFormAlignmentEnum.LeftRight Then popup.Width = Width
            popup.Show(FindForm())
        End Sub

        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            MyBase.OnEnter(e)
            If InitialSelection = InitialSelectionEnum.AllText Then SelectAll() Else [Select](0, 0)
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.KeyCode = Keys.F4 OrElse (e.Alt AndAlso e.KeyCode = Keys.Down) Then OpenDropDown()
            If e.KeyCode = Keys.Enter Then TakeText()
        End Sub
    End Class

    ''' <summary>
    ''' The borderless form that drops down below its OwnerControl. Enter closes it posting the changes
    ''' (PostChanges), Escape or clicking elsewhere closes it without.
    ''' </summary>
    Public Class DropDownForm
        Inherits Form

        Public Event PostChanges As EventHandler
        Public Property Options As DropDownFormOptionsFlags
        Public Property OwnerControl As C1DropDownControl

        Public Sub New()
            FormBorderStyle = FormBorderStyle.None
            ShowInTaskbar = False
            KeyPreview = True
        End Sub

        Public Sub CloseDropDown(ByVal doPost As Boolean)
            If Not Visible Then Return
            If doPost Then RaiseEvent PostChanges(Me, EventArgs.Empty)
            Hide()
            OwnerControl.Focus()
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.KeyCode = Keys.Enter Then CloseDropDown(True)
            If e.KeyCode = Keys.Escape Then CloseDropDown(False)
        End Sub

        Protected Overrides Sub OnDeactivate(ByVal e As EventArgs)
            MyBase.OnDeactivate(e)
            CloseDropDown(False)
        End Sub
    End Class

    ''' <summary>
    ''' A date box whose drop-down is a month calendar; picking a day sets Value.
    ''' </summary>
    Public Class C1DateEdit
        Inherits C1DropDownControl

        Private ReadOnly calendar As New MonthCalendar With {.MaxSelectionCount = 1, .Font = New Font(FontFamily.GenericSansSerif, 8)}

        Public Sub New()
            DataType = GetType(Date)
            popup = New DropDownForm With {.AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink}
            popup.Controls.Add(calendar)
            AddHandler popup.VisibleChanged, Sub() If TypeOf Value Is Date Then calendar.SetDate(CDate(Value))
            AddHandler calendar.DateSelected, Sub(sender, e)
                                                  Value = e.Start
                                                  popup.CloseDropDown(True)
                                              End Sub
        End Sub
    End Class

End Namespace
