' Fills the splash form's labels when it loads. The title comes from the assembly info, or from
' the assembly name if that is empty. The version label combines major, minor and a revision read
' from a file under the data engine's root path. The link labels and the licence button open their
' targets through the shell.
Imports System.IO

Public NotInheritable Class SplashScreen

    ''' <summary>
    ''' The first line of this file becomes the third argument when the version text is formatted on
    ''' load.
    ''' </summary>
    Private revisionNumberFile As String = CarbonMixerDataEngine.FileManager.ROOT_PATH & "\revision.txt"
    Private revisionTemplateFile As String = CarbonMixerDataEngine.FileManager.ROOT_PATH & "\revisionTemplate.txt"

    'compulsory initialize on loading splash screen
    Private Sub SplashScreen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Set the title text --------------------------------------
        If My.Application.Info.Title <> "" Then
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            ' Used when the assembly title attribute is empty, so the title label is never left
            ' blank.
            ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

        DevelopedByLabel.Text = ApplicationTitle.Text & " is developed by SelviTec and Associates Ltd"
        TrademarkLabel.Text = ApplicationTitle.Text & " is a registered trade mark No 2482160"

        'Format product version information, 
        Version.Text = System.String.Format(Version.Text, _
            My.Application.Info.Version.Major, _
            My.Application.Info.Version.Minor, _
            readSVNRevisionNumber())
        Copyright.Text = My.Application.Info.Copyright
    End Sub

    Private Sub CarbonMixerLinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles CarbonMixerLinkLabel.LinkClicked
        System.Diagnostics.Process.Start("http://" & Me.CarbonMixerLinkLabel.Text)
    End Sub

    Private Sub HelpdeskLinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles HelpdeskLinkLabel.LinkClicked
        ' Adding "mailto:" makes the shell open the default mail client addressed to the label's
        ' text.
        System.Diagnostics.Process.Start("mailto:" & Me.HelpdeskLinkLabel.Text)
    End Sub

    Private Sub LicenceButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LicenceButton.Click
        Dim licence As String = CarbonMixerDataEngine.FileManager.ROOT_PATH & "\" & "Carbon Mixer License Agreement.rtf"

        Try
            ' The shell opens the file with its associated application, so a missing file or an
            ' absent association goes to the catch.
            System.Diagnostics.Process.Start(licence)
        Catch ex As Exception
            MessageBox.Show("The licence agreement seems to be missing from the installation directory, or has become corrupted.")
        End Try
    End Sub

    Private Function readSVNRevisionNumber() As String
        'grab the SVN revision number from the revision text file
        Dim svnReader As StreamReader
        Dim rev As String
        Try
            svnReader = New StreamReader(revisionNumberFile)
            ' An empty file makes ReadLine return Nothing, which String.Format renders as an empty
            ' revision.
            rev = svnReader.ReadLine()
            svnReader.Close()
            Return rev
        Catch ex As Exception
            ' Any read failure, such as a missing file, yields this placeholder instead.
            Return "[Revision number generated at release time]"
        End Try
    End Function

End Class
