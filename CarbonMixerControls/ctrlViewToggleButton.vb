' Wraps one button as a view toggle and reports single and double clicks separately through a
' DoubleClickDetector, raising them again as its own SingleClick and DblClick events. Setting the
' text or the image realigns the button's content, and setting the text also builds a tooltip from
' it. Pressed changes only the stored flag and the background colour, and a click never changes
' it, so the owner has to set it.
Imports System.ComponentModel

Public Class ctrlViewToggleButton


    Public Event SingleClick()
    Public Event DblClick()
    WithEvents doubleClickDetector As DoubleClickDetector

    ''' <summary>
    ''' The detector is created after InitializeComponent because Button1 must already exist to be
    ''' handed to it.
    ''' </summary>
    Public Sub New()
        ' Initializes the form.
        InitializeComponent()

        ' Initializes the double-click detector, passing
        ' it the button.
        Me.doubleClickDetector = New DoubleClickDetector(Me.Button1)
    End Sub ' New

    'Provide a way to read the tooltip setting for here
    Public Property ToolTipText() As String
        Get
            Return ToolTip1.GetToolTip(Me.Button1)
        End Get
        Set(ByVal value As String)
            ToolTip1.SetToolTip(Me.Button1, value)
        End Set
    End Property


    Dim _pressed As Boolean
    ''' <summary>
    ''' True gives a transparent background and False gives white.
    ''' </summary>
    Public Property Pressed() As Boolean
        Get
            Return Me._pressed
        End Get

        Set(ByVal value As Boolean)
            Me._pressed = value
            If value Then
                Me.BackColor = Color.Transparent
            Else
                Me.BackColor = Color.White
            End If
        End Set

    End Property

    Public Property Image() As System.Drawing.Image
        Get
            Return Me.Button1.Image
        End Get

        Set(ByVal value As System.Drawing.Image)
            Me.Button1.Image = value
            ' Can now try aling ment
            Me.AlignTextAndImage()
        End Set

    End Property


    <Browsable(True)> Public Property ButtonText() As String
        Get
            Return Me.Button1.Text
        End Get

        Set(ByVal value As String)
            Me.Button1.Text = value
            Me.AlignTextAndImage()

            ' Null or empty text leaves the previous tooltip in place, while "Results" gives
            ' "Click to view or hide results. Double click to maximise or minimise results".
            If Not String.IsNullOrEmpty(value) Then
                Dim lowerValue As String = value.ToLower()
                Me.ToolTipText = "Click to view or hide " & lowerValue & ". Double click to maximise or minimise " & lowerValue
            End If

        End Set

    End Property

    ''' <summary>
    ''' With no text, only the image is centred. With text and an image, the text goes to the bottom
    ''' and the image to the top. With text alone, the text is centred and ImageAlign is left as it
    ''' was.
    ''' </summary>
    Private Sub AlignTextAndImage()
        If String.IsNullOrEmpty(Me.Button1.Text) Then
            Me.Button1.ImageAlign = ContentAlignment.MiddleCenter
        Else
            If Me.Button1.Image IsNot Nothing Then
                'Both present
                Me.Button1.TextAlign = ContentAlignment.BottomCenter
                Me.Button1.ImageAlign = ContentAlignment.TopCenter
            Else
                'only text present
                Me.Button1.TextAlign = ContentAlignment.MiddleCenter
            End If
        End If
    End Sub

    Private Sub doubleClickDetector_DoubleClick() Handles doubleClickDetector.DoubleClick
        RaiseEvent DblClick()
    End Sub ' DoubleClickDetector_DoubleClick

    Private Sub doubleClickDetector_SingleClick() Handles doubleClickDetector.SingleClick
        RaiseEvent SingleClick()
    End Sub ' DoubleClickDetector_SingleClick


End Class
