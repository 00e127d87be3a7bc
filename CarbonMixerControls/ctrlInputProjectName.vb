' Shows a project's name, description and picture, and raises LoadCmProject with the displayed
' name when the start button is clicked. Initialise fills the labels and picture and sets the
' background colour. setInputStyle can then restyle the control for a tutorial.
Option Strict On
Option Explicit On

Imports System.Windows.Forms
''' -----------------------------------------------------------------------------
''' Project	 : CarbonMixerControls
''' Class	 : ctrlInputProjectName
''' 
''' -----------------------------------------------------------------------------
''' <summary>
''' Control usercontrols for the CarbonMixer Project 
''' </summary>
''' -----------------------------------------------------------------------------
Public Class ctrlInputProjectName

    ''' <summary>
    ''' Raised only from the start button click, passing the label's current text as the project
    ''' name.
    ''' </summary>
    Public Event LoadCmProject(ByVal sProjectName As String)
    Private _projectName As String
    '
    Public ReadOnly Property projectName() As String
        Get
            ' The name is read back from the label on every call, so it always matches the last
            ' Initialise; the field only holds a copy.
            _projectName = lblProjectName.Text
            Return _projectName
        End Get
    End Property

    ''' <summary>
    ''' Initialise resets BackColor, so calling it after setInputStyle undoes the tutorial
    ''' background but keeps the tutorial button colour and text.
    ''' </summary>
    Public Sub Initialise(ByVal projectName As String, ByVal projectDescription As String, ByVal Image As Image)
        lblProjectName.Text = projectName
        lblProjectDescription.Text = projectDescription
        ClientPicture.Image = Image
        'control usercontrols background color can not be chosen in the designer because it borders the rest of the screen.
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(232, Byte), Integer))
    End Sub

    Private Sub UpdateEvent()
        RaiseEvent LoadCmProject(projectName)
    End Sub

    Private Sub btnStartProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartProject.Click
        UpdateEvent()
    End Sub

    Public Sub setInputStyle(ByVal StyleName As String)
        ' Only "Tutorial" is matched; any other style name leaves the control unchanged.
        Select Case StyleName
            Case "Tutorial"
                Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(124, Byte), Integer))
                Me.btnStartProject.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(0, Byte), Integer))
                Me.btnStartProject.Text = "start tutorial"
        End Select
    End Sub

End Class
