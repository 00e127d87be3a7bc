' Stand-in for ComponentOne C1.Win.C1Input.C1TextBox: a TextBox whose Value has the type DataType, shown by its formats and checked by its intervals.
Imports System.ComponentModel

Namespace C1.Win.C1Input

    Public Enum FormatTypeEnum
        DefaultFormat
        CustomFormat
        PercentageEdit
        ShortDate
    End Enum

    <Flags>
    Public Enum FormatInfoInheritFlags
        CustomFormat = 1
        EmptyAsNull = 2
        FormatType = 4
        Mask = 8
        NullText = 16
        SecondaryMask = 32
        TrimEnd = 64
        TrimStart = 128
    End Enum

    <Flags>
    Public Enum PreValidationInheritFlags
        IntervalExcludeMin = 1
        IntervalMode = 2
        Minimum = 4
        Pattern = 8
    End Enum

    <Flags>
    Public Enum PostValidationInheritFlags
        Minimum = 1
    End Enum

    Public Class FormatInfo
        Public Property CustomFormat As String
        Public Property FormatType As FormatTypeEnum
        Public Property Inherit As FormatInfoInheritFlags
    End Class

    Public Class PreValidation
        Public Property ErrorMessage As String
        Public Property Inherit As PreValidationInheritFlags
    End Class

    Public Class PostValidation
        Public Property ErrorMessage As String
        Public Property Inherit As PostValidationInheritFlags
        Public ReadOnly Property Intervals As New List(Of ValueInterval)
    End Class

    ''' <summary>
    ''' A range of allowed values; a bound of Nothing is open.
    ''' </summary>
    Public Class ValueInterval
        Private ReadOnly lower, upper As Object
        Private ReadOnly includeLower, includeUpper As Boolean

        Public Sub New(ByVal lower As Object, ByVal upper As Object, ByVal includeLower As Boolean, ByVal includeUpper As Boolean)
            Me.lower = lower
            Me.upper = upper
            Me.includeLower = includeLower
            Me.includeUpper = includeUpper
        End Sub

        Friend Function Contains(ByVal value As Object) As Boolean
            Return (lower Is Nothing OrElse Compare(value, lower) > If(includeLower, -1, 0)) AndAlso
                   (upper Is Nothing OrElse Compare(value, upper) < If(includeUpper, 1, 0))
        End Function

        Private Shared Function Compare(ByVal value As Object, ByVal bound As Object) As Integer
            Return Comparer.Default.Compare(value, Convert.ChangeType(bound, value.GetType()))
        End Function
    End Class

    Public Class ValidationException
        Inherits Exception

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

    ''' <summary>
    ''' Text that was typed or set becomes Value (of DataType) when ValidateText checks it, when Value is read, or
    ''' when the user leaves the box after typing. Setting Value shows it in the display format (the edit format
    ''' while the box has the focus).
    ''' </summary>
    Public Class C1TextBox
        Inherits TextBox
        Implements ISupportInitialize

        Private mValue As Object
        Private shownText As String = ""
        Public Event ValueChanged As EventHandler

        Public Property DataType As Type = GetType(String)
        Public Property NumericInput As Boolean
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property EditFormat As New FormatInfo
        Public ReadOnly Property PreValidation As New PreValidation
        Public ReadOnly Property PostValidation As New PostValidation

        Public Property Value As Object
            Get
                If Text <> shownText Then TakeText()
                Return mValue
            End Get
            Set(ByVal value As Object)
                Store(value, True)
            End Set
        End Property

        ''' <summary>
        ''' Makes the text the Value; throws ValidationException if it is not of DataType or lies outside the intervals.
        ''' </summary>
        Public Function ValidateText() As Boolean
            Dim v As Object = Text.Trim()
            Try
                If EditFormat.FormatType = FormatTypeEnum.PercentageEdit Then v = CDbl(CStr(v).TrimEnd("%"c)) / 100
                v = Convert.ChangeType(v, DataType)
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
                Throw New ValidationException(PreValidation.ErrorMessage)
            End Try
            Dim intervals = PostValidation.Intervals
            If intervals.Count > 0 AndAlso Not intervals.Any(Function(i) i.Contains(v)) Then Throw New ValidationException(PostValidation.ErrorMessage)
            Store(v, False)
            Return True
        End Function

        ''' <summary>
        ''' ValidateText, keeping the last Value when the text fails.
        ''' </summary>
        Protected Sub TakeText()
            Try
                ValidateText()
            Catch ex As ValidationException
            End Try
        End Sub

        Private Sub Store(ByVal v As Object, ByVal show As Boolean)
            If v IsNot Nothing AndAlso Not IsDBNull(v) Then v = Convert.ChangeType(v, DataType)
            Dim changed As Boolean = Not Object.Equals(v, mValue)
            mValue = v
            If show Then ShowValue(If(Focused, EditFormat, DisplayFormat)) Else shownText = Text
            If changed Then RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub ShowValue(ByVal format As FormatInfo)
            Dim t As String = ""
            If mValue IsNot Nothing AndAlso Not IsDBNull(mValue) Then
                Select Case format.FormatType
                    Case FormatTypeEnum.CustomFormat : t = String.Format("{0:" & format.CustomFormat & "}", mValue)
                    Case FormatTypeEnum.PercentageEdit : t = Math.Round(CDbl(mValue) * 100, 10).ToString()
                    Case FormatTypeEnum.ShortDate : t = CDate(mValue).ToShortDateString()
                    Case Else : t = mValue.ToString()
                End Select
            End If
            If t <> Text Then Text = t
            shownText = t
            Modified = False
        End Sub

        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            If Text = shownText Then ShowValue(EditFormat)
            MyBase.OnEnter(e)
        End Sub

        ''' <summary>
        ''' Typed text is taken (or, failing that, replaced by the last Value); text set by code is left as it is.
        ''' </summary>
        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            If Modified Then TakeText()
            If Modified OrElse Text = shownText Then ShowValue(DisplayFormat)
            MyBase.OnLeave(e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
