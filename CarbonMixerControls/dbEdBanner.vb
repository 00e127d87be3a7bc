' Editor banner whose toolbar buttons do no work of their own. Each click moves focus and raises a
' matching Friend event (ClickNew, ClickOpen, ClickSave, ClickSaveAs, ClickAddToScenario,
' ClickClose, ClickResize) for the containing editor to handle. Save focuses the parent control
' instead of the banner. Double-clicking the title goes through the resize handler, so it raises
' ClickResize. The title is rebuilt from the padding, EditorName, " - " and EnergyObjectName
' whenever either name is set, so the order of setting them does not matter. For example, setting
' EditorName "Fuel" first shows padding & "Fuel - ", because the unset name joins as empty text,
' and then setting EnergyObjectName "Coal" shows padding & "Fuel - Coal". AllowSave enables or
' disables Save and SaveAs together but reads back only SaveAs. HideAddToScenarioButton also hides
' the separator next to that button.
Partial Public Class dbEdBanner

#Region "Properties"
	Public Property AllowSave() As Boolean
		Get
			Return Me.SaveAsToolStripButton.Enabled
		End Get
		Set(ByVal Value As Boolean)
			Me.SaveAsToolStripButton.Enabled = Value
			Me.SaveToolStripButton.Enabled = Value
		End Set
	End Property

	Dim titlePadding As String = "                                                "
	Private _energyObjectName As String
	Public Property EnergyObjectName() As String
		Get
			Return _energyObjectName
		End Get
		Set(ByVal Value As String)
			_energyObjectName = Value
			UpdateTitle()
		End Set
	End Property

	Private _editorName As String

	Public Property EditorName() As String
		Get
			Return _editorName
		End Get
		Set(ByVal Value As String)
			_editorName = Value
			UpdateTitle()
		End Set
	End Property

	Private Sub UpdateTitle()
		Title.Text = titlePadding & _editorName & " - " & _energyObjectName
	End Sub
#End Region

	Friend Event ClickNew()
	Friend Event ClickOpen()
	Friend Event ClickSave()
	Friend Event ClickSaveAs()
	Friend Event ClickAddToScenario()
	Friend Event ClickClose()
	Friend Event ClickResize()

	Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
		Me.Focus()
		RaiseEvent ClickNew()
	End Sub

	Private Sub OpenToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripButton.Click
		Me.Focus()
		RaiseEvent ClickOpen()
	End Sub

	Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
		Me.Parent.Focus()
		RaiseEvent ClickSave()
	End Sub

	Private Sub SaveAsToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsToolStripButton.Click
		Me.Focus()
		RaiseEvent ClickSaveAs()
	End Sub

	Private Sub AddToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddToolStripButton.Click
		Me.Focus()
		RaiseEvent ClickAddToScenario()
	End Sub

	Public Sub HideAddToScenarioButton()
		Me.AddToolStripButton.Visible = False
		Me.ToolStripSeparator2.Visible = False
	End Sub

	Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
		Me.Focus()
		RaiseEvent ClickClose()
	End Sub

	Private Sub btnResize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResize.Click
		Me.Focus()
		RaiseEvent ClickResize()
	End Sub

	Private Sub Title_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Title.DoubleClick
		Me.Focus()
		btnResize_Click(sender, e)	' pass on double click from title banner, to resize event of containing control
	End Sub
End Class
