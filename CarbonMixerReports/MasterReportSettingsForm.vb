' Lets the user edit the company details and logo used by reports. On Shown the stored details
' fill the text boxes and picture box. OK writes the text back and saves before closing, Cancel
' closes without saving, and the logo button imports a chosen image through CompanyInfo and
' redisplays it.
Imports serialisationDefinitions
Public Class MasterReportSettingsForm
    Dim CompanyInfo As New serialisationDefinitions.CompanyInfo

    Private Sub MasterReportSettingsForm_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' The field is replaced by the loaded object, so OK later saves whatever Load returned
        ' plus the edits.
        CompanyInfo = CompanyInfo.Load

        tbCompanyName.Text = CompanyInfo.CompanyName
        tbUserName.Text = CompanyInfo.UserName
        tbEmail.Text = CompanyInfo.Email
        tbPhoneNumber.Text = CompanyInfo.PhoneNumber
        pbCompanyLogo.Image = CompanyInfo.Logo
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        'Save to the company info class
        CompanyInfo.CompanyName = tbCompanyName.Text
        CompanyInfo.UserName = tbUserName.Text
        CompanyInfo.Email = tbEmail.Text
        CompanyInfo.PhoneNumber = tbPhoneNumber.Text

        'Save the company info to XML
        CompanyInfo.Save()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnChangeLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeLogo.Click
        If dlgOpenCompanyLogo.ShowDialog = Windows.Forms.DialogResult.OK Then
            'Save image file to resources path
            CompanyInfo.importLogo(dlgOpenCompanyLogo.FileName)

            'Save Image to pb
            pbCompanyLogo.Image = CompanyInfo.Logo
        End If
    End Sub

    Private Function ImportImageAsLogo(ByVal ImageFilePath As String) As String
        Dim ImageFileName As String

        'Set variables
        ImageFileName = System.IO.Path.GetFileName(ImageFilePath)
        ' For example, C:\pics\logo.png maps to RESOURCES_PATH\logo.png.
        Dim CopyImageFilePath As String = CarbonMixerDataEngine.FileManager.RESOURCES_PATH & "\" & ImageFileName

        'If file exists then delete and copy
        If System.IO.File.Exists(CopyImageFilePath) Then
            ' Any failure in delete or copy is swallowed, and the bare name is still returned.
            Try
                System.IO.File.Delete(CopyImageFilePath)
                System.IO.File.Copy(ImageFilePath, CopyImageFilePath)
            Catch ex As Exception
            End Try
        End If
        Return ImageFileName
    End Function
End Class
