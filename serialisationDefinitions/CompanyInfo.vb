' Persists company and user contact details, plus a logo file name, as XML in the user settings
' folder. Load reads that XML back, or creates and saves a default instance when no file exists
' yet; Save writes the current public fields. importLogo copies a chosen image into the settings
' folder and records only its plain file name. The Logo property then loads that image on first
' access and caches it, and importLogo releases the cache before replacing the file.
Imports CarbonMixerDataEngine

<Serializable()> _
Public Class CompanyInfo

    Public CompanyName As String = ""
    Public UserName As String = ""
    Public Email As String = ""
    Public PhoneNumber As String = ""

    Public LogoFileName As String

    ''' <summary>
    ''' XmlSerializer writes only public read/write members, so the private _logo cache and the
    ''' read-only Logo property are not stored in the XML.
    ''' </summary>
    Private Shared Serializer As New System.Xml.Serialization.XmlSerializer(GetType(CompanyInfo))
    Private Shared CompanyDataFileName As String = FileManager.USER_SETTINGS_PATH & "\" & "CompanyInfo.xml"
    Private _logo As System.Drawing.Image

    Public Sub importLogo(ByVal fullLogoImagePath As String)
        'saves a copy of the logo in the USER_SETTINGS folder (which can and should be deleted on a new install or upgrade) and sets LogoFileName to the plain name of that file
        Dim pName As String = System.IO.Path.GetFileName(fullLogoImagePath)
        Dim copyTo As String = FileManager.USER_SETTINGS_PATH & "\" & pName
        ' The cached image holds its file open, so it is released before that file is replaced.
        If _logo IsNot Nothing Then
            _logo.Dispose()
            _logo = Nothing
        End If
        Try
            ' Copying is skipped when the chosen file already is the settings copy, because
            ' deleting the target first would destroy the source itself.
            If String.Compare(System.IO.Path.GetFullPath(fullLogoImagePath), System.IO.Path.GetFullPath(copyTo), StringComparison.OrdinalIgnoreCase) <> 0 Then
                If System.IO.File.Exists(copyTo) = True Then
                    System.IO.File.Delete(copyTo)
                End If
                System.IO.File.Copy(fullLogoImagePath, copyTo)
            End If
        Catch ex As Exception
            ' On any copy failure, LogoFileName keeps its previous value and the cached image
            ' stays cleared.
            Exit Sub
        End Try
        _logo = Nothing
        LogoFileName = pName
    End Sub

    Public ReadOnly Property Logo() As System.Drawing.Image
        Get
            ' If the file is missing or unreadable, Nothing is returned and the load is tried
            ' again on the next access.
            If _logo Is Nothing AndAlso Me.LogoFileName IsNot Nothing Then
                Try
                    _logo = System.Drawing.Image.FromFile(FileManager.USER_SETTINGS_PATH & "\" & Me.LogoFileName)
                Catch ex As Exception
                End Try
            End If

            Return _logo
        End Get
    End Property

    Public Sub Save()
        Dim f As New System.IO.StreamWriter(CompanyDataFileName)
        CompanyInfo.Serializer.Serialize(f, Me)
        f.Close()
    End Sub

    Public Shared Function Load() As CompanyInfo
        ' On first run, defaults are written so that later loads find a file to deserialize.
        If System.IO.File.Exists(CompanyDataFileName) = False Then
            Dim myNew As New CompanyInfo
            myNew.Save()
            Return myNew
        Else
            Dim f As New System.IO.StreamReader(CompanyDataFileName)
            Try
                Dim tmp As CompanyInfo = CompanyInfo.Serializer.Deserialize(f)
                Return tmp
            Finally
                f.Close()
            End Try
        End If
    End Function

End Class
