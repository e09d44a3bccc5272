Imports System.IO
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class frmWizard
    Inherits KryptonForm

    ''' <summary>
    ''' The output path as _chkObfuscateFilename last made it; only that path is turned back.
    ''' </summary>
    Private ObfuscatedOutput As String

    ''' <summary>
    ''' Shows the file dialog and returns the file picked, or "" when it is cancelled.
    ''' </summary>
    Private Function Browse(ByVal Dialog As FileDialog) As String
        Using Dialog
            If Dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then Return Dialog.FileName
        End Using
        Return ""
    End Function

#Region " Key "

    ''' <summary>
    ''' The keyfile button is a check button: turned on it asks for the keyfile, and stays on only
    ''' when one is picked; turned off it clears the keyfile.
    ''' </summary>
    Private Sub _cmdKeyfile_Execute(ByVal sender As Object, ByVal e As EventArgs) Handles _cmdKeyfile.Execute
        Keyfile = If(_cmdKeyfile.Checked, Browse(New OpenFileDialog With {.Filter = "All Files (*.*)|*.*", .Title = "Select Keyfile"}), "")
        _cmdKeyfile.Checked = Keyfile <> ""
    End Sub

    ''' <summary>
    ''' A file dropped on the password box becomes the keyfile, while the keyfile option is offered.
    ''' </summary>
    Private Sub _txtPassword_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles _txtPassword.DragDrop
        If Not e.Data.GetDataPresent(DataFormats.FileDrop) Or Not _cmdKeyfile.Enabled Then Exit Sub
        Dim Dropped As String = CType(e.Data.GetData(DataFormats.FileDrop), String())(0)
        If Not File.Exists(Dropped) Then Exit Sub
        Keyfile = Dropped
        _cmdKeyfile.Checked = True
    End Sub

    ''' <summary>
    ''' Turned on, asks which drive holds the USB device and keeps the hash of its serial as USBToken,
    ''' with frmUSBToken's messages for a drive that is not USB or an error; the option stays on only
    ''' with a token.
    ''' </summary>
    Private Sub _cmdUSB_Execute(ByVal sender As Object, ByVal e As EventArgs) Handles _cmdUSB.Execute
        USBToken = Nothing
        If _cmdUSB.Checked Then
            Dim Drives As New List(Of String)
            For Each d As DriveInfo In My.Computer.FileSystem.Drives
                If d.DriveType = DriveType.Removable Or d.DriveType = DriveType.Fixed Then Drives.Add(d.Name.TrimEnd("\"c))
            Next
            Dim Drive As String = InputBox("Which drive holds your USB token device? " & String.Join(", ", Drives), "Encryption Wizard", If(Drives.Count > 0, Drives(Drives.Count - 1), ""))
            If Drive <> "" Then
                Try
                    Dim Serial As String = New clsUSBSerial().GetSerialNumber(Drive)
                    If Serial = "" Then
                        KryptonMessageBox.Show("Please make sure that you have selected a USB device.", "Encryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Else
                        USBToken = SHA512CSP_Text(Serial, False, 0)
                    End If
                Catch ex As Exception
                    If ex.Message.Contains("does not appear to be USB device") Then
                        KryptonMessageBox.Show("Please make sure that you have selected a USB device.", "Encryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Else
                        KryptonMessageBox.Show(ex.Message, "Encryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End Try
            End If
        End If
        _cmdUSB.Checked = USBToken IsNot Nothing
    End Sub

    Private Sub _lnkVirtualKeyboard_LinkClicked(ByVal sender As Object, ByVal e As EventArgs) Handles _lnkVirtualKeyboard.LinkClicked
        Try
            Process.Start("osk.exe")
        Catch ex As Exception
            KryptonMessageBox.Show(ex.Message, "Encryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub _bsaClose1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _bsaClose1.Click, _bsaClose2.Click
        _txtPassword.Clear()
        _txtConfirmPassword.Clear()
    End Sub

#End Region

#Region " Signature "

    Private Sub _lnkCreateCertificate_LinkClicked(ByVal sender As Object, ByVal e As EventArgs) Handles _lnkCreateCertificate.LinkClicked
        frmCreateCertificate.ShowDialog()
    End Sub

    Private Sub _cmdCertificate_Execute(ByVal sender As Object, ByVal e As EventArgs) Handles _cmdCertificate.Execute
        Dim Certificate As String = Browse(New OpenFileDialog With {.Filter = "Valnofen Certificate (*.afecert)|*.afecert", .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Valnofen Certificates"})
        If Certificate <> "" Then _txtCertificate.Text = Certificate
    End Sub

    Private Sub _cmdSigFile_Execute(ByVal sender As Object, ByVal e As EventArgs) Handles _cmdSigFile.Execute
        Dim Signature As String = Browse(New SaveFileDialog With {.Filter = "All Files (*.*)|*.*", .Title = "Save Signature File"})
        If Signature <> "" Then _txtSigFile.Text = Signature
    End Sub

    Private Sub _txtCertificate_DragOver(ByVal sender As Object, ByVal e As DragEventArgs) Handles _txtCertificate.DragOver, _txtEmailBody.DragOver, _txtPassword.DragOver
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.Copy
    End Sub

    ''' <summary>
    ''' The first file dropped on the certificate or email body box fills that box.
    ''' </summary>
    Private Sub _txtCertificate_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles _txtCertificate.DragDrop, _txtEmailBody.DragDrop
        If Not e.Data.GetDataPresent(DataFormats.FileDrop) Then Exit Sub
        Dim Dropped As String = CType(e.Data.GetData(DataFormats.FileDrop), String())(0)
        If File.Exists(Dropped) Then CType(sender, KryptonTextBox).Text = Dropped
    End Sub

    Private Sub _txtCertificate_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _txtCertificate.TextChanged, _txtSigFile.TextChanged
        _btnNext.Enabled = _txtCertificate.Text <> "" And _txtSigFile.Text <> ""
    End Sub

#End Region

#Region " Vernam keyfile "

    ''' <summary>
    ''' Creating a keyfile takes its path; using an existing one takes that keyfile and the path of
    ''' its failsafe copy.
    ''' </summary>
    Private Sub _rbCreateKeyfile_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _rbCreateKeyfile.CheckedChanged
        Dim Create As Boolean = _rbCreateKeyfile.Checked
        _txtCreateKeyfile.Enabled = Create
        _txtExistingKeyfile.Enabled = Not Create
        _txtBackupOTP.Enabled = Not Create
        _lblBackupKeyfileCreation.Enabled = Not Create
        _txtCreateKeyfile_TextChanged(sender, e)
    End Sub

    ''' <summary>
    ''' On the keyfile page, Next follows the page's rules in _btnNext_Click.
    ''' </summary>
    Private Sub _txtCreateKeyfile_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _txtCreateKeyfile.TextChanged, _txtExistingKeyfile.TextChanged
        If Not _pnlOTP.Visible Then Exit Sub
        If _rbCreateKeyfile.Checked Then
            _btnNext.Enabled = _txtCreateKeyfile.Text.Length > 0
        ElseIf _rbExistingKeyfile.Checked Then
            _btnNext.Enabled = _txtExistingKeyfile.Text.Length > 0 And _txtBackupOTP.Text.Length > 0
        End If
    End Sub

    ''' <summary>
    ''' The Browse of both the keyfile to create and the failsafe copy: only one of the two boxes is
    ''' in use at a time, as the radio buttons have it.
    ''' </summary>
    Private Sub _cmdBrowseOTP_Execute(ByVal sender As Object, ByVal e As EventArgs) Handles _cmdBrowseOTP.Execute
        Dim Target As KryptonTextBox = If(_rbCreateKeyfile.Checked, _txtCreateKeyfile, _txtBackupOTP)
        Dim Chosen As String = Browse(New SaveFileDialog With {.Filter = "All Files (*.*)|*.*", .Title = If(_rbCreateKeyfile.Checked, "Create Keyfile", "Failsafe Keyfile")})
        If Chosen <> "" Then Target.Text = Chosen
        _txtCreateKeyfile_TextChanged(sender, e)
    End Sub

    Private Sub _cmdUseOTP_Execute(ByVal sender As Object, ByVal e As EventArgs) Handles _cmdUseOTP.Execute
        Dim Chosen As String = Browse(New OpenFileDialog With {.Filter = "All Files (*.*)|*.*", .Title = "Use Existing Keyfile"})
        If Chosen <> "" Then _txtExistingKeyfile.Text = Chosen
    End Sub

    Private Sub _bsaBackupInformation_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _bsaBackupInformation.Click
        KryptonMessageBox.Show("The failsafe keyfile is a copy of the keyfile, written to the path given here when your files are encrypted. Keep it apart from the keyfile, for example on removable media: without a keyfile your files cannot be recovered.", "Encryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

#End Region

#Region " Output "

    Private Sub _cmdEmailBody_Execute(ByVal sender As Object, ByVal e As EventArgs) Handles _cmdEmailBody.Execute
        Dim Body As String = Browse(New OpenFileDialog With {.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*", .Title = "Select Email Body"})
        If Body <> "" Then _txtEmailBody.Text = Body
    End Sub

    ''' <summary>
    ''' A body file turns its Enabled button on; no file turns it off.
    ''' </summary>
    Private Sub _txtEmailBody_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _txtEmailBody.TextChanged
        _cmdEBEnabled.Enabled = _txtEmailBody.Text <> ""
        _cmdEBEnabled.Checked = _cmdEBEnabled.Enabled
    End Sub

    ''' <summary>
    ''' The output's name, less its extension, goes through ObfuscateString, and back through
    ''' UnObfuscateString when the box is cleared; a path picked since is left as it is.
    ''' </summary>
    Private Sub _chkObfuscateFilename_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _chkObfuscateFilename.CheckedChanged
        Dim Output As String = _txtOutput.Text
        Dim Cut As Integer = Output.LastIndexOfAny({"\"c, "/"c}) + 1
        Dim Dot As Integer = Output.LastIndexOf("."c)
        If Dot < Cut Then Dot = Output.Length
        Dim Name As String = Output.Substring(Cut, Dot - Cut)
        If _chkObfuscateFilename.Checked Then
            _txtOutput.Text = Output.Substring(0, Cut) & ObfuscateString(Name) & Output.Substring(Dot)
            ObfuscatedOutput = _txtOutput.Text
        ElseIf Output = ObfuscatedOutput Then
            _txtOutput.Text = Output.Substring(0, Cut) & UnObfuscateString(Name) & Output.Substring(Dot)
        End If
        strOutputEncrypt = _txtOutput.Text
    End Sub

#End Region

End Class
