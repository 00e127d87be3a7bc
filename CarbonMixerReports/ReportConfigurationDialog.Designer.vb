<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportConfigurationDialog
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportConfigurationDialog))
        Me.ButtonsLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.CancelButton = New C1.Win.C1Input.C1Button()
        Me.OKButton = New C1.Win.C1Input.C1Button()
        Me.Tabs = New System.Windows.Forms.TabControl()
        Me.ProjectInfoTab = New System.Windows.Forms.TabPage()
        Me.tbAssessor = New C1.Win.C1Input.C1TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tbLocation = New C1.Win.C1Input.C1TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbReference = New C1.Win.C1Input.C1TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbClientName = New C1.Win.C1Input.C1TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbProjectName = New C1.Win.C1Input.C1TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CoverImageTab = New System.Windows.Forms.TabPage()
        Me.btnChangeCoverImage = New C1.Win.C1Input.C1Button()
        Me.pbCoverImage = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.MyInfoTab = New System.Windows.Forms.TabPage()
        Me.btnChangeLogo = New C1.Win.C1Input.C1Button()
        Me.pbCompanyLogo = New System.Windows.Forms.PictureBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnLoadDefaults = New C1.Win.C1Input.C1Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tbMyName = New C1.Win.C1Input.C1TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbMyCompany = New C1.Win.C1Input.C1TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tbMyNumber = New C1.Win.C1Input.C1TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbMyEmail = New C1.Win.C1Input.C1TextBox()
        Me.ReportConfigTab = New System.Windows.Forms.TabPage()
        Me.ConfigTreeView = New System.Windows.Forms.TreeView()
        Me.dlgOpenCoverImage = New System.Windows.Forms.OpenFileDialog()
        Me.dlgOpenCompanyLogo = New System.Windows.Forms.OpenFileDialog()
        Me.ButtonsLayoutPanel.SuspendLayout()
        Me.Tabs.SuspendLayout()
        Me.ProjectInfoTab.SuspendLayout()
        CType(Me.tbAssessor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbReference, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbClientName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbProjectName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CoverImageTab.SuspendLayout()
        CType(Me.pbCoverImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MyInfoTab.SuspendLayout()
        CType(Me.pbCompanyLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMyName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMyCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMyNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMyEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ReportConfigTab.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonsLayoutPanel
        '
        resources.ApplyResources(Me.ButtonsLayoutPanel, "ButtonsLayoutPanel")
        Me.ButtonsLayoutPanel.Controls.Add(Me.CancelButton, 0, 0)
        Me.ButtonsLayoutPanel.Controls.Add(Me.OKButton, 1, 0)
        Me.ButtonsLayoutPanel.Name = "ButtonsLayoutPanel"
        '
        'CancelButton
        '
        resources.ApplyResources(Me.CancelButton, "CancelButton")
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'OKButton
        '
        resources.ApplyResources(Me.OKButton, "OKButton")
        Me.OKButton.Name = "OKButton"
        Me.OKButton.UseVisualStyleBackColor = True
        '
        'Tabs
        '
        Me.Tabs.Controls.Add(Me.ProjectInfoTab)
        Me.Tabs.Controls.Add(Me.CoverImageTab)
        Me.Tabs.Controls.Add(Me.MyInfoTab)
        Me.Tabs.Controls.Add(Me.ReportConfigTab)
        resources.ApplyResources(Me.Tabs, "Tabs")
        Me.Tabs.Name = "Tabs"
        Me.Tabs.SelectedIndex = 0
        '
        'ProjectInfoTab
        '
        Me.ProjectInfoTab.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ProjectInfoTab.Controls.Add(Me.tbAssessor)
        Me.ProjectInfoTab.Controls.Add(Me.Label11)
        Me.ProjectInfoTab.Controls.Add(Me.tbLocation)
        Me.ProjectInfoTab.Controls.Add(Me.Label5)
        Me.ProjectInfoTab.Controls.Add(Me.tbReference)
        Me.ProjectInfoTab.Controls.Add(Me.Label4)
        Me.ProjectInfoTab.Controls.Add(Me.tbClientName)
        Me.ProjectInfoTab.Controls.Add(Me.Label3)
        Me.ProjectInfoTab.Controls.Add(Me.tbProjectName)
        Me.ProjectInfoTab.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.ProjectInfoTab, "ProjectInfoTab")
        Me.ProjectInfoTab.Name = "ProjectInfoTab"
        '
        'tbAssessor
        '
        resources.ApplyResources(Me.tbAssessor, "tbAssessor")
        Me.tbAssessor.Name = "tbAssessor"
        Me.tbAssessor.Tag = Nothing
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'tbLocation
        '
        resources.ApplyResources(Me.tbLocation, "tbLocation")
        Me.tbLocation.Name = "tbLocation"
        Me.tbLocation.Tag = Nothing
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'tbReference
        '
        resources.ApplyResources(Me.tbReference, "tbReference")
        Me.tbReference.Name = "tbReference"
        Me.tbReference.Tag = Nothing
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'tbClientName
        '
        resources.ApplyResources(Me.tbClientName, "tbClientName")
        Me.tbClientName.Name = "tbClientName"
        Me.tbClientName.Tag = Nothing
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'tbProjectName
        '
        resources.ApplyResources(Me.tbProjectName, "tbProjectName")
        Me.tbProjectName.Name = "tbProjectName"
        Me.tbProjectName.Tag = Nothing
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'CoverImageTab
        '
        Me.CoverImageTab.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.CoverImageTab.Controls.Add(Me.btnChangeCoverImage)
        Me.CoverImageTab.Controls.Add(Me.pbCoverImage)
        Me.CoverImageTab.Controls.Add(Me.Label2)
        resources.ApplyResources(Me.CoverImageTab, "CoverImageTab")
        Me.CoverImageTab.Name = "CoverImageTab"
        '
        'btnChangeCoverImage
        '
        resources.ApplyResources(Me.btnChangeCoverImage, "btnChangeCoverImage")
        Me.btnChangeCoverImage.Name = "btnChangeCoverImage"
        Me.btnChangeCoverImage.UseVisualStyleBackColor = True
        '
        'pbCoverImage
        '
        Me.pbCoverImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.pbCoverImage, "pbCoverImage")
        Me.pbCoverImage.Name = "pbCoverImage"
        Me.pbCoverImage.TabStop = False
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'MyInfoTab
        '
        Me.MyInfoTab.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.MyInfoTab.Controls.Add(Me.btnChangeLogo)
        Me.MyInfoTab.Controls.Add(Me.pbCompanyLogo)
        Me.MyInfoTab.Controls.Add(Me.Label10)
        Me.MyInfoTab.Controls.Add(Me.btnLoadDefaults)
        Me.MyInfoTab.Controls.Add(Me.Label9)
        Me.MyInfoTab.Controls.Add(Me.tbMyName)
        Me.MyInfoTab.Controls.Add(Me.Label8)
        Me.MyInfoTab.Controls.Add(Me.tbMyCompany)
        Me.MyInfoTab.Controls.Add(Me.Label7)
        Me.MyInfoTab.Controls.Add(Me.tbMyNumber)
        Me.MyInfoTab.Controls.Add(Me.Label6)
        Me.MyInfoTab.Controls.Add(Me.tbMyEmail)
        resources.ApplyResources(Me.MyInfoTab, "MyInfoTab")
        Me.MyInfoTab.Name = "MyInfoTab"
        '
        'btnChangeLogo
        '
        resources.ApplyResources(Me.btnChangeLogo, "btnChangeLogo")
        Me.btnChangeLogo.Name = "btnChangeLogo"
        Me.btnChangeLogo.UseVisualStyleBackColor = True
        '
        'pbCompanyLogo
        '
        Me.pbCompanyLogo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.pbCompanyLogo, "pbCompanyLogo")
        Me.pbCompanyLogo.Name = "pbCompanyLogo"
        Me.pbCompanyLogo.TabStop = False
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'btnLoadDefaults
        '
        resources.ApplyResources(Me.btnLoadDefaults, "btnLoadDefaults")
        Me.btnLoadDefaults.Name = "btnLoadDefaults"
        Me.btnLoadDefaults.UseVisualStyleBackColor = True
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'tbMyName
        '
        resources.ApplyResources(Me.tbMyName, "tbMyName")
        Me.tbMyName.Name = "tbMyName"
        Me.tbMyName.Tag = Nothing
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'tbMyCompany
        '
        resources.ApplyResources(Me.tbMyCompany, "tbMyCompany")
        Me.tbMyCompany.Name = "tbMyCompany"
        Me.tbMyCompany.Tag = Nothing
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'tbMyNumber
        '
        resources.ApplyResources(Me.tbMyNumber, "tbMyNumber")
        Me.tbMyNumber.Name = "tbMyNumber"
        Me.tbMyNumber.Tag = Nothing
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'tbMyEmail
        '
        resources.ApplyResources(Me.tbMyEmail, "tbMyEmail")
        Me.tbMyEmail.Name = "tbMyEmail"
        Me.tbMyEmail.Tag = Nothing
        '
        'ReportConfigTab
        '
        Me.ReportConfigTab.Controls.Add(Me.ConfigTreeView)
        resources.ApplyResources(Me.ReportConfigTab, "ReportConfigTab")
        Me.ReportConfigTab.Name = "ReportConfigTab"
        Me.ReportConfigTab.UseVisualStyleBackColor = True
        '
        'ConfigTreeView
        '
        Me.ConfigTreeView.CheckBoxes = True
        resources.ApplyResources(Me.ConfigTreeView, "ConfigTreeView")
        Me.ConfigTreeView.Name = "ConfigTreeView"
        '
        'dlgOpenCoverImage
        '
        resources.ApplyResources(Me.dlgOpenCoverImage, "dlgOpenCoverImage")
        '
        'dlgOpenCompanyLogo
        '
        resources.ApplyResources(Me.dlgOpenCompanyLogo, "dlgOpenCompanyLogo")
        '
        'ReportConfigurationDialog
        '
        Me.AcceptButton = Me.OKButton
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ButtonsLayoutPanel)
        Me.Controls.Add(Me.Tabs)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ReportConfigurationDialog"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.ButtonsLayoutPanel.ResumeLayout(False)
        Me.Tabs.ResumeLayout(False)
        Me.ProjectInfoTab.ResumeLayout(False)
        Me.ProjectInfoTab.PerformLayout()
        CType(Me.tbAssessor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbReference, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbClientName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbProjectName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CoverImageTab.ResumeLayout(False)
        Me.CoverImageTab.PerformLayout()
        CType(Me.pbCoverImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MyInfoTab.ResumeLayout(False)
        Me.MyInfoTab.PerformLayout()
        CType(Me.pbCompanyLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMyName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMyCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMyNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMyEmail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ReportConfigTab.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonsLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tabs As System.Windows.Forms.TabControl
    Friend WithEvents ProjectInfoTab As System.Windows.Forms.TabPage
    Friend WithEvents CoverImageTab As System.Windows.Forms.TabPage
    Friend WithEvents MyInfoTab As System.Windows.Forms.TabPage
    Friend WithEvents tbLocation As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbReference As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbClientName As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbProjectName As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnChangeCoverImage As C1.Win.C1Input.C1Button
    Friend WithEvents pbCoverImage As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnLoadDefaults As C1.Win.C1Input.C1Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tbMyName As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbMyCompany As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tbMyNumber As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbMyEmail As C1.Win.C1Input.C1TextBox
    Friend WithEvents dlgOpenCoverImage As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnChangeLogo As C1.Win.C1Input.C1Button
    Friend WithEvents pbCompanyLogo As System.Windows.Forms.PictureBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents dlgOpenCompanyLogo As System.Windows.Forms.OpenFileDialog
    Friend WithEvents CancelButton As C1.Win.C1Input.C1Button
    Friend WithEvents OKButton As C1.Win.C1Input.C1Button
    Friend WithEvents tbAssessor As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ReportConfigTab As System.Windows.Forms.TabPage
    Friend WithEvents ConfigTreeView As System.Windows.Forms.TreeView

End Class
