' Runs the Next button of a multi-page wizard, using the shared PageCount field as the current
' step and advancing it by one on each successful click. Step 0 stores the selected listbox
' entries, each tagged as a file or a directory, in FilestoArchive and fills _txtOutput,
' ArchiveToCreate and strOutputEncrypt with default paths. Step 1 moves either to the signature
' panel or straight to a password page or keyfile page, chosen from ZipArchive, the _cbxOTPCSP
' selection on frmAdvancedSettings and the block cipher option. The last step (2 without signing,
' 3 with it) runs the trial-use prompts, key warnings and overwrite checks, switches the form to
' the progress panel and calls PerformCompression. The button caption is then adjusted for the
' signing path.
Imports System
Imports System.Security.Cryptography
Imports System.IO
Imports System.Security.AccessControl
Imports System.Net.Mail
Imports System.Threading.Thread
Imports System.Security.Cryptography.X509Certificates
Imports System.Management
Imports Ionic.Zip
Imports afe_encrypt.modSearchDir
Imports ComponentFactory.Krypton.Toolkit


Partial Public Class frmWizard
    Inherits KryptonForm

    Private Sub _btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnNext.Click

        ' The click is ignored entirely while the virtual keyboard link holds focus, so PageCount
        ' and the panels stay as they are.
        If _lnkVirtualKeyboard.Focused = True Then Exit Sub

        ' On the key page the caption is already "&Encrypt", so the form is repainted before the
        ' final-step prompts and checks below run.
        If _btnNext.Text = "&Encrypt" Then Me.Refresh()

        ' Step 0 is the file selection page.
        If PageCount = 0 Then

            Me.Cursor = Cursors.WaitCursor

            ' Each entry's LongText and ShortText are joined with "\" into a full path and tagged
            ' with a trailing "F" for an existing file or "D" for an existing directory. For
            ' example, "C:\Data" and "a.txt" become "C:\Data\a.txtF". An entry that is neither
            ' leaves its FilestoArchive slot unchanged. FilestoArchive must have at least as many
            ' slots as the listbox has items.
            For i = 0 To _lbFiles.Items.Count - 1

                Dim tmpFileDirectory As String = _lbFiles.Items(i).LongText.ToString & "\" & _lbFiles.Items(i).ShortText.ToString
                If File.Exists(tmpFileDirectory) = True Then
                    FilestoArchive(i) = tmpFileDirectory & "F"

                ElseIf Directory.Exists(tmpFileDirectory) = True Then
                    FilestoArchive(i) = tmpFileDirectory & "D"

                End If

            Next
            Me.Cursor = Cursors.Default

            _pnlStep1.Hide()
            _pnlStep2.Location = New Point(18, 109)
            _pnlStep2.Show()
            _pnlBanner.BackgroundImage = My.Resources.Progress2o3
            ' ".afe" is the default, and each later match overwrites an earlier one. For example,
            ' "x.afeea" matches only the last test and gives ".afeea". EndsWith is case-sensitive
            ' here, so "X.ZIP" stays ".afe".
            Dim ExtType As String = ".afe"
            If _txtOutput.Text.EndsWith(".zip") = True Then
                ExtType = ".zip"
            End If
            If _txtOutput.Text.EndsWith(".exe") = True Then
                ExtType = ".exe"
            End If
            If _txtOutput.Text.EndsWith(".afeea") = True Then
                ExtType = ".afeea"
            End If

            _chkObfuscateFilename.Checked = False

            ' With one entry, the output sits beside the source with the extension appended:
            ' "C:\Data\a.txt" gives "C:\Data\a.txt.afe", and the temporary archive goes to the
            ' user's application data "Temporary Files" folder. Any other count, including zero,
            ' uses "Untitled" in Documents\Encrypted Files.
            If _lbFiles.Items.Count = 1 Then
                _txtOutput.Text = _lbFiles.Items(0).LongText.ToString & "\" & _lbFiles.Items(0).ShortText.ToString & ExtType
                ArchiveToCreate = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData + "\Temporary Files\" + _lbFiles.Items(0).ShortText + ExtType
                strOutputEncrypt = _lbFiles.Items(0).LongText.ToString & "\" & _lbFiles.Items(0).ShortText.ToString & ExtType
            Else
                _txtOutput.Text = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Encrypted Files\" & "Untitled" & ExtType
                ArchiveToCreate = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Temporary Files\" & "Untitled" & ExtType
                strOutputEncrypt = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Encrypted Files\" & "Untitled" & ExtType

            End If

            ' The overwrite warning is shown only when the default path already exists; the actual
            ' overwrite question is asked later at the final step.
            If File.Exists(_txtOutput.Text) = True Then
                _pbWarning.Visible = True
                _lblWarning.Visible = True
            Else

                _pbWarning.Visible = False
                _lblWarning.Visible = False
            End If

            PageCount = PageCount + 1

            _btnBack.Enabled = True

            ' Next is enabled only when the output text has at least three characters.
            If _txtOutput.Text.Length >= 3 Then
                _btnNext.Enabled = True
            Else

                _btnNext.Enabled = False
            End If

            _txtOutput.SelectAll()

            _lblHeader.Text = "Encrypted file type and destination"
            _lblDescription.Text = "Specify the output filename and encryption options."
            _lblStep2.Text = "2. Change Destination"
            _btnNext.Select()

        ElseIf PageCount = 1 Then

            ' Step 1 with signing checked shows the signature panel. PageCount becomes 2, so the
            ' key page is reached on the next click. Next is enabled only when both the
            ' certificate box and the signature-file box are non-empty.
            If _chkSign.Checked = True Then
                _pnlStep2.Hide()
                _pnlEmailSettings.Location = New Point(18, 109)
                _pnlEmailSettings.Show()
                _pnlBanner.BackgroundImage = My.Resources.Progress2o3

                _lblHeader.Text = "Sign specified output file"
                _lblDescription.Text = "Create or use an exising certificate to sign the encrypted data."
                _lblStep2.Text = "2. Signature"

                PageCount = PageCount + 1

                If _txtCertificate.Text = "" Or _txtSigFile.Text = "" Then

                    _btnNext.Enabled = False
                Else

                    _btnNext.Enabled = True

                End If

            Else

                If ZipArchive = True Or frmAdvancedSettings._cbxOTPCSP.SelectedIndex <> 7 Or _kcmrbBlockCipher.Checked = True Then

                    ' Next is enabled only for a non-empty password that matches its confirmation
                    ' exactly; the comparison is case-sensitive.
                    If _txtPassword.Text.Length > 0 And _txtPassword.Text = _txtConfirmPassword.Text Then
                        _btnNext.Enabled = True
                    Else
                        _btnNext.Enabled = False
                    End If
                    _pnlStep2.Hide()
                    _pnlStep3.Location = New Point(18, 109)
                    _pnlStep3.Show()
                    _pnlBanner.BackgroundImage = My.Resources.Progress3o3
                    _cmdAdvancedSettings.Enabled = False
                    _lblHeader.Text = "Specify encryption key"
                    _lblDescription.Text = "Create a password/ key to encrypt your files with."

                    PageCount = PageCount + 1
                    _btnNext.Text = "&Encrypt"
                    ' Focus goes to the first field that needs work: an empty password first, then
                    ' an empty confirmation. When both are filled but differ, the whole password
                    ' is selected for retyping.
                    If _txtPassword.Text.Length = 0 Then
                        _txtPassword.Focus()
                    ElseIf _txtConfirmPassword.Text.Length = 0 Then
                        _txtConfirmPassword.Focus()

                    ElseIf _txtConfirmPassword.Text.Length > 0 And _txtPassword.Text.Length > 0 And _txtPassword.Text <> _txtConfirmPassword.Text Then

                        _txtPassword.Focus()

                        _txtPassword.SelectAll()
                    End If
                Else

                    ' The keyfile page chooses its Next state from the radio buttons. Create mode
                    ' needs a keyfile name, and existing mode needs both the keyfile path and the
                    ' backup text. If neither radio button is checked, Next keeps whatever state
                    ' it already had.
                    If _rbCreateKeyfile.Checked = True Then

                        If _txtCreateKeyfile.Text.Length = 0 Then
                            _btnNext.Enabled = False
                        Else
                            _btnNext.Enabled = True
                        End If
                    ElseIf _rbExistingKeyfile.Checked = True Then

                        If _txtExistingKeyfile.Text.Length = 0 Or _txtBackupOTP.Text.Length = 0 Then
                            _btnNext.Enabled = False
                        Else
                            _btnNext.Enabled = True
                        End If
                    End If

                    _pnlStep2.Hide()
                    _pnlOTP.Location = New Point(18, 109)
                    _pnlOTP.Show()
                    _pnlBanner.BackgroundImage = My.Resources.Progress3o3
                    _cmdAdvancedSettings.Enabled = False
                    _lblHeader.Text = "Specify encryption key"
                    _lblDescription.Text = "Create a password/ key to encrypt your files with."

                    PageCount = PageCount + 1
                    _btnNext.Text = "&Encrypt"

                End If
            End If
        ElseIf PageCount = 2 Then

            ' Step 2 with signing leaves the signature panel for the key page. That page is chosen
            ' by the same three-way test used at step 1.
            If _chkSign.Checked = True Then

                ' As in the unsigned path, the password page is used unless this is not a zip
                ' archive, the OTP selection index is 7 and the block cipher is unchecked.
                If ZipArchive = True Or frmAdvancedSettings._cbxOTPCSP.SelectedIndex <> 7 Or _kcmrbBlockCipher.Checked = True Then

                    If _txtPassword.Text.Length > 0 And _txtPassword.Text = _txtConfirmPassword.Text Then
                        _btnNext.Enabled = True
                    Else
                        _btnNext.Enabled = False
                    End If
                    _pnlEmailSettings.Hide()

                    _pnlStep3.Location = New Point(18, 109)
                    _pnlStep3.Show()
                    _pnlBanner.BackgroundImage = My.Resources.Progress3o3
                    _cmdAdvancedSettings.Enabled = False
                    _lblHeader.Text = "Specify encryption key"
                    _lblDescription.Text = "Create a password/ key to encrypt your files with."

                    PageCount = PageCount + 1
                    _btnNext.Text = "&Encrypt"

                    If _txtPassword.Text.Length = 0 Then
                        _txtPassword.Focus()
                    ElseIf _txtConfirmPassword.Text.Length = 0 Then
                        _txtConfirmPassword.Focus()

                    ElseIf _txtConfirmPassword.Text.Length > 0 And _txtPassword.Text.Length > 0 And _txtPassword.Text <> _txtConfirmPassword.Text Then

                        _txtPassword.Focus()

                        _txtPassword.SelectAll()

                    End If
                Else

                    If _rbCreateKeyfile.Checked = True Then

                        If _txtCreateKeyfile.Text.Length = 0 Then
                            _btnNext.Enabled = False
                        Else
                            _btnNext.Enabled = True
                        End If
                    ElseIf _rbExistingKeyfile.Checked = True Then

                        If _txtExistingKeyfile.Text.Length = 0 Or _txtBackupOTP.Text.Length = 0 Then
                            _btnNext.Enabled = False
                        Else
                            _btnNext.Enabled = True
                        End If
                    End If

                    _pnlEmailSettings.Hide()
                    _pnlOTP.Location = New Point(18, 109)
                    _pnlOTP.Show()
                    _pnlBanner.BackgroundImage = My.Resources.Progress3o3
                    ' On this signed keyfile path both cipher radio buttons are disabled and the
                    ' advanced settings button is left as it was, the reverse of the unsigned
                    ' keyfile path.
                    _kcmrbBlockCipher.Enabled = False
                    _kcmrbStreamCipher.Enabled = False

                    _lblHeader.Text = "Specify encryption key"
                    _lblDescription.Text = "Create a password/ key to encrypt your files with."

                    PageCount = PageCount + 1
                    _btnNext.Text = "&Encrypt"

                End If

            Else

                ' Step 2 without signing is the final step. Trial builds read GetUseCount, calling
                ' it up to three times, and treat Nothing or "0" as expired. On the expired
                ' prompt, Yes starts the registration program with argument 1 and stays on this
                ' page, No ends the whole application through End, and Cancel stays on this page.
                If _FullVersion = False Then

                    If GetUseCount() = Nothing Or GetUseCount() = "0" Then

                        Dim msgUseage As String = "Your evaluation period of this software has expired. Would you like to register a free account for non commercial use?"
                        Dim msgTitle As String = "Register Valnofen® Cryptography Suite"
                        Dim msgResult As DialogResult = KryptonMessageBox.Show(msgUseage, msgTitle, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                        If msgResult = Windows.Forms.DialogResult.Yes Then
                            Try

                                System.Diagnostics.Process.Start(Application.StartupPath & "\afe_register.exe", 1)
                            Catch ex As Exception
                                KryptonMessageBox.Show(ex.Message, "Encryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Try

                            Exit Sub
                        ElseIf msgResult = Windows.Forms.DialogResult.No Then

                            End
                        ElseIf msgResult = Windows.Forms.DialogResult.Cancel Then
                            Exit Sub
                        End If

                    Else
                        ' Convert.ToInt32 throws a FormatException if GetUseCount returns
                        ' non-numeric text. A count of "3" shows "You have 3 use(s) remaining".
                        ' Yes continues and No stays on this page.
                        Dim useageCount As Integer = Convert.ToInt32(GetUseCount())

                        Dim msgUseage As String = "You are using the free trial version of this application. You have " & useageCount.ToString & " use(s) remaining. Are you sure you would like to continue?"
                        Dim msgTitle As String = "Register Valnofen® Cryptography Suite"
                        Dim msgResult As DialogResult = KryptonMessageBox.Show(msgUseage, msgTitle, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                        If msgResult = Windows.Forms.DialogResult.Yes Then

                        ElseIf msgResult = Windows.Forms.DialogResult.No Then

                            Exit Sub

                        End If

                    End If

                End If

                ' A password under 20 characters asks for confirmation unless _cbxOTPCSP index 7
                ' is selected. For example, a 12-character password with index 0 prompts, and No
                ' returns with PageCount unchanged. With index 7 the length check is skipped, and
                ' an existing keyfile brings up the reuse warning instead.
                If _txtPassword.Text.Length < 20 And frmAdvancedSettings._cbxOTPCSP.SelectedIndex <> 7 Then
                    If KryptonMessageBox.Show("Are you sure you would like to use a short password? Short passwords can cause the security of your files to be vulnerable to brute force attacks.", "Encryption Wizard", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                        Exit Sub
                    End If
                Else

                    If frmAdvancedSettings._cbxOTPCSP.SelectedIndex = 7 And _rbExistingKeyfile.Checked = True Then
                        If KryptonMessageBox.Show("Please note that if more than one ciphertext is intercepted and encrypted with the same keyfile, it is very easy to read both of the plaintexts. Are you sure you would like to use an exisiting keyfile?", "Encryption Wizard", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                            Exit Sub
                        End If
                    End If
                End If
                ' This only asks whether to overwrite. The file is deleted further down, after the
                ' mouse-movement dialog and SetUseCount have run.
                If My.Computer.FileSystem.FileExists(strOutputEncrypt) Then
                    If KryptonMessageBox.Show("The file specified already exists: " & strOutputEncrypt & ". Would you like to overwrite the file?", "Encryption Wizard", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                        Exit Sub
                    End If
                End If
                ' frmMouseMovement is shown modally only for a non-zip output when index 7 is not
                ' selected. DoEvents lets the changed top panel repaint before the modal dialog
                ' blocks the thread.
                If ZipArchive = False And frmAdvancedSettings._cbxOTPCSP.SelectedIndex <> 7 Then
                    Me._pnlTop.BackgroundImage = My.Resources.deselected
                    Application.DoEvents()
                    frmMouseMovement.ShowDialog()
                End If

                ' SetUseCount runs only after every confirmation has passed, so declining any
                ' earlier prompt leaves it uncalled. A failed delete below returns after it has
                ' already run.
                If _FullVersion = False Then SetUseCount()

                Try
                    ' Any error while creating Documents\Encrypted Files is ignored.
                    If System.IO.Directory.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Encrypted Files") = False Then
                        System.IO.Directory.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Encrypted Files")
                    End If
                Catch
                End Try

                ' If the old output cannot be deleted, the error is shown and the wizard stays on
                ' the key page with PageCount unchanged.
                If My.Computer.FileSystem.FileExists(strOutputEncrypt) Then

                    Try
                        My.Computer.FileSystem.DeleteFile(strOutputEncrypt)
                    Catch ex As Exception

                        KryptonMessageBox.Show(ex.Message, "Encryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Error)

                        Exit Sub

                    End Try

                End If

                ' InProcess is set before the layout switch. The form is resized to the progress
                ' panel plus 16 by 38, so a 500 by 300 panel gives a 516 by 338 form.
                InProcess = True

                _pnlEmailSettings.Hide()

                _pnlStep3.Hide()
                _pnlOTP.Hide()
                _pnlStep4.Location = New Point(0, 0)
                _pnlBottom.Visible = False
                _pnlTop.Visible = False
                _pnlBanner.Visible = False
                _bsaAdvancedSettings.Visible = False
                Me.Size = New Drawing.Size(_pnlStep4.Size.Width + 16, _pnlStep4.Size.Height + 38)
                _pnlStep4.Dock = DockStyle.Fill
                _pbGradient.Visible = False

                _pnlStep4.Show()

                Me.CenterForm()

                _lblHeader.Text = "Encrypting Data. Please Wait..."
                ' The caption becomes "&Stop" but the button is disabled here. Without signing,
                ' PageCount becomes 3, which matches no branch because the step-3 branch requires
                ' signing, so further clicks do not restart the work.
                _btnNext.Text = "&Stop"

                PageCount = PageCount + 1

                _btnNext.Enabled = False
                _btnBack.Enabled = False

                Me.Refresh()

                ' The temporary folder is cleared before PerformCompression starts, and any
                ' failure is ignored.
                Try
                    Remove_tmpFiles(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Temporary Files")
                Catch
                End Try

                ' PerformCompression is reached only after every prompt above has been accepted
                ' and the old output removed.
                PerformCompression()
            End If

        ElseIf PageCount = 3 And _chkSign.Checked = True Then
            ' Step 3 with signing is the final step and repeats the step-2 unsigned sequence:
            ' trial prompts, key warnings, overwrite check, mouse-movement dialog, SetUseCount,
            ' folder creation, deletion, then the progress panel.
            If _FullVersion = False Then

                If GetUseCount() = Nothing Or GetUseCount() = "0" Then

                    Dim msgUseage As String = "Your evaluation period of this software has expired. Would you like to register a free account for non commercial use?"
                    Dim msgTitle As String = "Register Valnofen® Cryptography Suite"
                    Dim msgResult As DialogResult = KryptonMessageBox.Show(msgUseage, msgTitle, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                    If msgResult = Windows.Forms.DialogResult.Yes Then
                        Try

                            System.Diagnostics.Process.Start(Application.StartupPath & "\afe_register.exe", 1)
                        Catch ex As Exception
                            KryptonMessageBox.Show(ex.Message, "Encryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try

                        Exit Sub
                    ElseIf msgResult = Windows.Forms.DialogResult.No Then

                        End
                    ElseIf msgResult = Windows.Forms.DialogResult.Cancel Then
                        Exit Sub
                    End If

                Else
                    Dim useageCount As Integer = Convert.ToInt32(GetUseCount())

                    Dim msgUseage As String = "You are using the free trial version of this application. You have " & useageCount.ToString & " use(s) remaining. Are you sure you would like to continue?"
                    Dim msgTitle As String = "Register Valnofen® Cryptography Suite"
                    Dim msgResult As DialogResult = KryptonMessageBox.Show(msgUseage, msgTitle, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                    If msgResult = Windows.Forms.DialogResult.Yes Then

                    ElseIf msgResult = Windows.Forms.DialogResult.No Then

                        Exit Sub

                    End If

                End If

            End If

            If _txtPassword.Text.Length < 20 And frmAdvancedSettings._cbxOTPCSP.SelectedIndex <> 7 Then
                If KryptonMessageBox.Show("Are you sure you would like to use a short password? Short passwords can cause the security of your files to be vulnerable to brute force attacks.", "Encryption Wizard", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
            Else

                If frmAdvancedSettings._cbxOTPCSP.SelectedIndex = 7 And _rbExistingKeyfile.Checked = True Then
                    If KryptonMessageBox.Show("Please note that if more than one ciphertext is intercepted and encrypted with the same keyfile, it is very easy to read both of the plaintexts. Are you sure you would like to use an exisiting keyfile?", "Encryption Wizard", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            If My.Computer.FileSystem.FileExists(strOutputEncrypt) Then
                If KryptonMessageBox.Show("The file specified already exists: " & strOutputEncrypt & ". Would you like to overwrite the file?", "Encryption Wizard", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
            End If

            If ZipArchive = False And frmAdvancedSettings._cbxOTPCSP.SelectedIndex <> 7 Then
                Me._pnlTop.BackgroundImage = My.Resources.deselected
                Application.DoEvents()
                frmMouseMovement.ShowDialog()
            End If

            If _FullVersion = False Then SetUseCount()

            Try
                If System.IO.Directory.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Encrypted Files") = False Then
                    System.IO.Directory.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Encrypted Files")
                End If
            Catch
            End Try

            If My.Computer.FileSystem.FileExists(strOutputEncrypt) Then

                Try
                    My.Computer.FileSystem.DeleteFile(strOutputEncrypt)
                Catch ex As Exception

                    KryptonMessageBox.Show(ex.Message, "Encryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    Exit Sub

                End Try

            End If

            InProcess = True
            ' This signed path also removes the control box, and unlike the unsigned path it
            ' leaves _pbGradient visible.
            Me.ControlBox = False

            _pnlEmailSettings.Hide()

            _pnlStep3.Hide()
            _pnlOTP.Hide()
            _pnlStep4.Location = New Point(0, 0)
            _pnlBottom.Visible = False
            _pnlTop.Visible = False
            _pnlBanner.Visible = False
            _bsaAdvancedSettings.Visible = False
            Me.Size = New Drawing.Size(_pnlStep4.Size.Width + 16, _pnlStep4.Size.Height + 38)
            _pnlStep4.Dock = DockStyle.Fill

            _pnlStep4.Show()

            Me.CenterForm()

            _lblHeader.Text = "Encrypting Data. Please Wait..."
            _btnNext.Text = "&Stop"

            ' PageCount becomes 4 here, which matches no branch, so later clicks run only the
            ' caption checks below.
            PageCount = PageCount + 1
            _btnNext.Enabled = False
            _btnBack.Enabled = False

            Me.Refresh()

            Try
                Remove_tmpFiles(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Temporary Files")
            Catch
            End Try

            PerformCompression()

        End If

        ' The captions are set after the branches run. With signing, reaching step 1 shows "&Sign
        ' >" and reaching step 2 shows "&Next >". The unsigned step 2 keeps the "&Encrypt" set
        ' above, because signing is off.
        If PageCount = 1 And _chkSign.Checked = True Then
            _btnNext.Text = "&Sign >"
        End If

        If PageCount = 2 And _chkSign.Checked = True Then
            _btnNext.Text = "&Next >"
        End If

    End Sub

End Class
