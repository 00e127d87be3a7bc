''' <summary>
''' Modeless progress window shown on creation; each nextTask shows a caption, advances the bar one
''' step and pumps window messages.
''' </summary>
Public Class dlgProgress
	Public Sub New(ByVal title As String, ByVal numberOfIncrements As Integer)
		MyBase.New()

		InitializeComponent()

		Me.Text = title

		ProgressBar.Maximum = numberOfIncrements
		ProgressBar.Value = 0

		Me.Show()
	End Sub

	Public Sub nextTask(ByVal taskDescription As String)
		Me.lblTaskDescription.Text = taskDescription
		ProgressBar.Increment(1)
		Application.DoEvents()
	End Sub
End Class
