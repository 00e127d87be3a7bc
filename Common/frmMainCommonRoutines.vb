''' <summary>
''' Locates the database and project files a session needs, falling back to file dialogs when they
''' are not found. A database is searched for in the project folder, then the data library, under
''' its given name and then with an added "x". A user-chosen file outside the library is copied into
''' the project folder. Cancelling any dialog throws CancelException.
''' </summary>
Public Module frmMainCommonRoutines

    Public Function getDatabaseLocation(ByVal fileNameOnly As String, ByVal sProjectFolder As String, ByVal sDataLibraryFolder As String) As String
        Dim sLocation As String = findDatabase(fileNameOnly, sProjectFolder, sDataLibraryFolder)
        If sLocation Is Nothing Then
            ' For example, "data.cdb" is retried as "data.cdbx".
            sLocation = findDatabase(fileNameOnly & "x", sProjectFolder, sDataLibraryFolder)
        End If
        If sLocation Is Nothing Then
            msgBoxDatabaseNotFound(fileNameOnly, sProjectFolder, sDataLibraryFolder)
            sLocation = askUserToLocateDatabaseFile()

            ' The exact folder string is compared, so a library path written differently counts as
            ' outside and gets copied. The copy's name always ends in .cdbx: "data.cdb" becomes
            ' "data.cdbx" and "data" becomes "data.cdbx". File.Copy throws if that file already
            ' exists.
            If System.IO.Path.GetDirectoryName(sLocation) <> sDataLibraryFolder Then
                Dim newfn As String = sProjectFolder & "\" & fileNameOnly
                If newfn.EndsWith(".cdb") Then
                    newfn &= "x"
                ElseIf Not newfn.EndsWith(".cdbx") Then
                    newfn &= ".cdbx"
                End If
                System.IO.File.Copy(sLocation, newfn)
                sLocation = newfn
            End If
        End If

        Return sLocation
    End Function
    Public Function findDatabase(ByVal fileNameOnly As String, ByVal sProjectFolder As String, ByVal sDataLibraryFolder As String) As String
        ' The project folder wins when both folders hold the file.
        If System.IO.File.Exists(sProjectFolder & "\" & fileNameOnly) Then
            Return sProjectFolder & "\" & fileNameOnly
        ElseIf System.IO.File.Exists(sDataLibraryFolder & "\" & fileNameOnly) Then
            Return sDataLibraryFolder & "\" & fileNameOnly
        Else
            Return Nothing
        End If

    End Function

	Private Sub msgBoxDatabaseNotFound(ByVal sDatabase As String, ByVal sProjectFolder As String, ByVal sDataLibraryFolder As String)



        MsgBox("Couldn't find file [" & sDatabase & "] in: " & vbCrLf & sProjectFolder & vbCrLf & vbCrLf & _
            " or in data library: " & vbCrLf & sDataLibraryFolder & vbCrLf & vbCrLf & "Please select a different database")
    End Sub

    Private Function askUserToLocateDatabaseFile() As String
        Dim dlg As New OpenFileDialog()
        dlg.Filter = "Carbon Mixer database files (*.cdbx)|*.cdbx|Carbon Mixer Classic database files (*.cdb)|*.cdb"
        dlg.FilterIndex = 1
        dlg.RestoreDirectory = True

        If dlg.ShowDialog() = DialogResult.OK Then
            Return dlg.FileName
        Else
            Throw New CancelException()
        End If
    End Function

	''' <summary>
	''' An existing file ending in .cmp or .cmpx is returned unchanged, while a folder path opens
	''' the dialog inside it. The dialog's choice is returned without the extension check.
	''' </summary>
	Public Function getVerifiedProjectFile(ByVal sProjectFile As String) As String
		If Not IO.Directory.Exists(sProjectFile) AndAlso _
		  checkProjectFileExistsAndIsValid(sProjectFile) Then
			Return (sProjectFile)
		End If

		Dim ofd As New OpenFileDialog
		If IO.Directory.Exists(sProjectFile) Then
			ofd.InitialDirectory = sProjectFile
		End If
		ofd.Filter = "Carbon Mixer project (*.cmpx, *.cmp)|*.cmpx;*.cmp"
		ofd.FilterIndex = 1

		If ofd.ShowDialog <> Windows.Forms.DialogResult.OK Then
			Throw New CancelException()
		End If

		Return (ofd.FileName)
	End Function

    Private Function checkProjectFileExistsAndIsValid(ByVal f As String) As Boolean
        If IO.File.Exists(f) And (f.EndsWith(".cmp") Or f.EndsWith(".cmpx")) Then
            Return True
        Else
            ' An empty path fails without a message.
            If f.Length > 0 Then
                MsgBox("The project file " & vbCrLf & vbCrLf & f & vbCrLf & vbCrLf & "does not exist. Please choose " & _
                       "another project.")
            End If
        End If
        Return False
    End Function

End Module
