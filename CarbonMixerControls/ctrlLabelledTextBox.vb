''' <summary>
''' Pairs a caption, a numeric text box and a units label, and raises ValueChanged when the text is
''' cleared or holds an accepted number. Each key press stores the current text, so TextChanged can
''' put it back when the new text is not a number or is a negative that is not allowed. A value
''' above MaxValue is replaced by MaxValue. The Value getter reads empty text as 0 and unparseable
''' text as -1.
''' </summary>
Public Class ctrlLabelledTextBox

    Private _allowNegativeValues As Boolean = False
    Private _previousValue As String
    Public Event ValueChanged()
    Private _max As Double = 99999999

    Public Sub Initialise(ByVal caption As String, ByVal val As Double, ByVal units As String)
        Label1.Text = caption
        TextBox1.Text = val.ToString()
        Label2.Text = units
    End Sub

    Public Property Value() As Double
        Get
            Try
                ' Aways define any invalid values as -1
                If TextBox1.Text.Equals("") Then Return 0
                ' Assigning to Value inside its own getter sets the return value, so the parsed
                ' number is what gets returned.
                Value = Double.Parse(TextBox1.Text)
            Catch ex As Exception
                Return -1
            End Try


        End Get
        Set(ByVal Value As Double)
            ' Update the textbox
            TextBox1.Text = Value.ToString
        End Set
    End Property

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.KeyDown
        ' Store the values prior to editing
        _previousValue = TextBox1.Text
    End Sub

    Protected Overridable Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

        If TextBox1.Text.Equals("") Then
            ' nothing entered - do not update anything ...
            RaiseEvent ValueChanged()
        Else
            Try
                Dim val As Double
                val = Double.Parse(TextBox1.Text)
                If val < 0 And _allowNegativeValues = False Then Throw New Exception
                If val > _max Then
                    ' Setting the text re-enters this handler with the capped text, which raises
                    ' ValueChanged before the line below raises it again. With the default
                    ' maximum, typing 123456789 becomes 99999999.
                    TextBox1.Text = _max.ToString()
                End If
                RaiseEvent ValueChanged()
            Catch ex As Exception
                TextBox1.Text = _previousValue
            End Try
        End If
    End Sub

    Public Property IsReadOnly() As Boolean
        Get
           Return Me.TextBox1.ReadOnly
        End Get
        Set(ByVal Value As Boolean)
            Me.TextBox1.ReadOnly = Value
            If Value = True Then
                ' The control must have a parent before it is made read-only, because the back
                ' colour is copied from that parent.
                TextBox1.BackColor = Me.Parent.BackColor
            Else
                TextBox1.BackColor = System.Drawing.Color.White
            End If
        End Set
    End Property

    Public Sub MoveTextBoxHorizontally(ByVal numPixels As Integer)
        With TextBox1
            .Location = New Point(.Location.X + numPixels, .Location.Y)
        End With
        With Label2
            .Location = New Point(.Location.X + numPixels, .Location.Y)
        End With
    End Sub


    Public Property MaxValue() As Double
        Get
            Return _max
        End Get
        Set(ByVal Value As Double)
            _max = Value
        End Set
    End Property
End Class
