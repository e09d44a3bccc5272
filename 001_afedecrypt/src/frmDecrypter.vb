Imports System.IO
Imports ComponentFactory.Krypton.Toolkit
Imports Ionic.Zip
Imports Valnofen.CryptoManagement

''' <summary>
''' The decrypter's main window: the encrypted file, its password with the keyfile and USB token
''' options, the on-screen keyboard, signature verification and decryption.
''' </summary>
Public Class frmDecrypter

    Private Sub MyBase_DeActivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        _pnlTop.BackgroundImage = My.Resources.deselected
    End Sub

    Private Sub MyBase_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        _pnlTop.BackgroundImage = My.Resources.selected
    End Sub

    Private Function Browse(Filter As String) As String
        Using ofd As New OpenFileDialog With {.Filter = Filter}
            If ofd.ShowDialog(Me) = DialogResult.OK Then Return ofd.FileName
        End Using
        Return ""
    End Function

    Private Sub _cmdInput_Execute(sender As Object, e As EventArgs) Handles _cmdInput.Execute
        Dim Input As String = Browse("Encrypted Files (*.afe;*.afeea)|*.afe;*.afeea|All Files (*.*)|*.*")
        If Input <> "" Then _txtInput.Text = Input
    End Sub

    Private Sub _cmdSigFile_Execute(sender As Object, e As EventArgs) Handles _cmdSigFile.Execute
        Dim Signature As String = Browse("All Files (*.*)|*.*")
        If Signature <> "" Then _txtSigFile.Text = Signature
    End Sub

    Private Sub _cmdKeyfile_Execute(sender As Object, e As EventArgs) Handles _cmdKeyfile.Execute
        ' The option's button has already turned it on or off.
        Keyfile = If(_cmdKeyfile.Checked, Browse("All Files (*.*)|*.*"), "")
        _cmdKeyfile.Checked = (Keyfile <> "")
    End Sub

    Private Sub _cmdUSB_Execute(sender As Object, e As EventArgs) Handles _cmdUSB.Execute
        USBToken = Nothing
        ' The option's button has already turned it on or off; frmUSBToken turns it off again when
        ' it closes without a token.
        If _cmdUSB.Checked Then frmUSBToken.ShowDialog(Me)
    End Sub

    Private Sub _lnkVirtualKeyboard_LinkClicked(sender As Object, e As EventArgs) Handles _lnkVirtualKeyboard.LinkClicked
        frmOSK.ShowDialog(Me)
    End Sub

    Private Sub _btnVerify_Click(sender As Object, e As EventArgs) Handles _btnVerify.Click
        Verify(_txtInput.Text, _txtSigFile.Text)
    End Sub

    Private Sub _btnClose_Click(sender As Object, e As EventArgs) Handles _btnClose.Click
        Close()
    End Sub

    Private Sub _btnDecrypt_Click(sender As Object, e As EventArgs) Handles _btnDecrypt.Click
        If Not File.Exists(_txtInput.Text) Then
            KryptonMessageBox.Show("Please select the file you would like to decrypt.", "Decryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        Try
            Dim Folder As String = DecryptFile(_txtInput.Text, _txtPassword.Text)
            KryptonMessageBox.Show("The file has been decrypted into " & Folder & ".", "Decryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            KryptonMessageBox.Show("The file could not be decrypted: " & ex.Message, "Decryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Const WrongKey As String = "The password, keyfile or USB token is wrong."

    ''' <summary>
    ''' Decrypts Input with the password, the keyfile and the USB token, composed as the encryptor
    ''' composes them (or, with a keyfile and no password, XORs it with the keyfile), extracts the
    ''' archive into a folder beside Input named after it, removes the temporary files and returns
    ''' the folder. A wrong key raises an exception.
    ''' </summary>
    Public Function DecryptFile(Input As String, Password As String) As String
        Dim Folder As String = Path.Combine(Path.GetDirectoryName(Input), Path.GetFileNameWithoutExtension(Input))
        Dim TempFolder As String = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Temporary Files"
        Directory.CreateDirectory(TempFolder)
        Dim Archive As String = TempFolder & "\" & Path.GetFileName(Input) & ".zip"
        Try
            If Password = "" AndAlso Keyfile <> "" Then
                VernamXor(Input, Keyfile, Archive)
            Else
                Dim dm As New DecryptionManager(ComposeKey(Password, Keyfile, USBToken))
                Try
                    dm.Initialize(New FileInfo(Input))
                Catch ex As Exception
                    Throw New CryptographyException(WrongKey, ex)
                End Try
                dm.RunOperation(New FileInfo(Archive))
                Do Until StatusManager.Complete
                    Threading.Thread.Sleep(20)
                    Application.DoEvents()
                Loop
                If StatusManager.Status = "Incomplete" Then Throw New CryptographyException(WrongKey)
            End If
            Try
                Using zip As ZipFile = ZipFile.Read(Archive)
                    zip.ExtractAll(Folder, ExtractExistingFileAction.OverwriteSilently)
                End Using
            Catch ex As ZipException
                Throw New CryptographyException(WrongKey, ex)
            End Try
        Finally
            Remove_tmpFiles(TempFolder)
        End Try
        Return Folder
    End Function
End Class
