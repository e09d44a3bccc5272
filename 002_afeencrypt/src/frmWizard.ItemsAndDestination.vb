' Runs the wizard's first two steps: choosing the items to encrypt and choosing the output file.
' Items dropped onto the drop area become list entries with the name as ShortText and the parent
' folder as LongText, and CheckDuplicates rebuilds full paths from those two parts. Picking an
' output file sets the shared EmailArchive, ZipArchive, strOutputEncrypt and ArchiveToCreate
' fields and reconfigures frmAdvancedSettings for the chosen format. The Back button later reads
' ZipArchive to decide whether the cipher choices come back. The Next button is toggled by the
' list handlers, the Back handler and the output-name text handler, so whichever runs last decides
' its state.
Imports System.IO
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class frmWizard
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm


    ''' <summary>
    ''' Steps back one page by decrementing PageCount, showing the previous panel at the fixed
    ''' content position and restoring its banner, header and button text. From page 2, the panel
    ''' being left depends on _chkSign: with signing, only the email settings panel is hidden;
    ''' without it, the step 3 and OTP panels are hidden too. From page 3, the email settings panel
    ''' is shown only when signing is checked; otherwise no page branch runs.
    ''' </summary>
    Private Sub _btnBack_Click(sender As Object, e As EventArgs) Handles _btnBack.Click
        ' Going back from page 1 lands on the first page, so Back is disabled there.
        If PageCount = 1 Then

            _pnlStep2.Hide()
            _pnlStep1.Location = New Point(18, 109)
            _pnlStep1.Show()
            _pnlBanner.BackgroundImage = My.Resources.Progress1o3
            PageCount -= 1
            _btnBack.Enabled = False
            _lblHeader.Text = "Select files or folders to encrypt"
            _lblDescription.Text = "Specify the location of each item you would like to encrypt."
            _btnNext.Text = "&Next >"
        ElseIf PageCount = 2 Then
            If _chkSign.Checked Then
                _pnlEmailSettings.Hide()
                _pnlStep2.Location = New Point(18, 109)
                _pnlStep2.Show()
                _pnlBanner.BackgroundImage = My.Resources.Progress2o3
                _lblHeader.Text = "Encrypted file type and destination"
                _lblDescription.Text = "Specify the output filename and encryption options."
                _lblStep2.Text = "2. Change Destination"
                _btnNext.Text = "&Sign >"
                _btnNext.Enabled = True

                PageCount -= 1

            Else

                _pnlEmailSettings.Hide()
                _pnlStep3.Hide()
                _pnlOTP.Hide()
                _pnlStep2.Location = New Point(18, 109)
                _pnlStep2.Show()
                _pnlBanner.BackgroundImage = My.Resources.Progress2o3
                _lblHeader.Text = "Encrypted file type and destination"
                _lblDescription.Text = "Specify the output filename and encryption options."
                _lblStep2.Text = "2. Change Destination"
                _btnNext.Text = "&Next >"
                PageCount -= 1
                _btnNext.Enabled = True
            End If
        ElseIf PageCount = 3 And _chkSign.Checked Then
            _pnlEmailSettings.Hide()
            _pnlStep3.Hide()
            _pnlOTP.Hide()
            _pnlEmailSettings.Location = New Point(18, 109)
            _pnlEmailSettings.Show()
            _pnlBanner.BackgroundImage = My.Resources.Progress2o3
            If _chkSign.Checked Then
                _btnNext.Text = "&Sign >"
            Else
                _btnNext.Text = "&Next >"
            End If
            _lblHeader.Text = "Sign specified output file"
            _lblDescription.Text = "Create or use an exising certificate to sign the encrypted data."
            _lblStep2.Text = "2. Signature"
            PageCount -= 1
            _btnNext.Enabled = True
            _btnNext.Text = "&Next >"

        End If
        ' These run after every branch, including when no page branch matched. The cipher choices
        ' come back only for non-zip output, because choosing a .zip or .exe file disables them.
        _cmdAdvancedSettings.Enabled = True
        If ZipArchive = False Then
            _kcmrbStreamCipher.Enabled = True
            _kcmrbBlockCipher.Enabled = True

        End If
    End Sub

    Private Sub _btnHelp_Click(sender As Object, e As EventArgs) Handles _btnHelp.Click
        ' Opens the contact page, built by appending "contact/" to Webpage, through the shell,
        ' which normally uses the default browser.
        Process.Start(Webpage & "contact/")
    End Sub

    Private Sub _btnCancel_Click(sender As Object, e As EventArgs) Handles _btnCancel.Click
        Me.Close()
    End Sub

    Private Sub _btnCancelProcess_Click(sender As Object, e As EventArgs) Handles _btnCancelProcess.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds a list entry for a file: ShortText is the file name and LongText is its folder.
    ''' CheckDuplicates joins the two with a backslash, so they must stay in this form.
    ''' </summary>
    Private Function CreateFile(ByVal Text As String, ByVal lng As String) As KryptonListItem
        Dim LI As New KryptonListItem
        LI.ShortText = Text
        LI.LongText = lng
        LI.Image = My.Resources.New_16x16
        Return (LI)
    End Function

    ''' <summary>
    ''' Same shape as CreateFile, with a folder icon. Per the drop handler, LongText is the folder's
    ''' parent and is empty for a drive root.
    ''' </summary>
    Private Function CreateFolder(ByVal Text As String, ByVal lng As String) As KryptonListItem
        Dim LI As New KryptonListItem
        LI.ShortText = Text
        LI.LongText = lng
        LI.Image = My.Resources.Folder_16x16
        Return (LI)
    End Function
    ''' <summary>
    ''' Returns True when any entry's LongText &amp; "\" &amp; ShortText equals the given path,
    ''' ignoring case. For example, an entry with LongText "C:\Docs" and ShortText "a.txt" matches a
    ''' drop of "c:\docs\A.TXT". An empty list returns False.
    ''' </summary>
    Private Function CheckDuplicates(ByVal name As String) As Boolean

        Dim i As Integer

        For i = 0 To _lbFiles.Items.Count - 1 Step 1
            If (_lbFiles.Items(i).LongText.ToString & "\" & _lbFiles.Items(i).ShortText.ToString).ToUpper = name.ToUpper Then
                Return (True)
            End If
        Next
        Return (False)

    End Function
    ''' <summary>
    ''' Shared by the list and every control on the drop panel, so a drop anywhere in that area adds
    ''' items.
    ''' </summary>
    Private Sub _lbFiles_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles _lbFiles.DragDrop, _pnlDD.DragDrop, _lblDDDescription.DragDrop, _lblDDHeader.DragDrop, _pbDDImg.DragDrop
        Dim duplicates As Boolean = False
        Try
            If e.Data.GetDataPresent(DataFormats.FileDrop) Then


                ' FileDrop data is an array of full paths, one for each dragged file or folder.
                Dim myfiles() As String = e.Data.GetData(DataFormats.FileDrop)

                ' This iterates through the array and adds each element to the ListBox (the dragged files!).
                Dim Drop As String
                For Each Drop In myfiles
                    ' A path that is neither an existing file nor an existing directory falls
                    ' through both tests and is skipped without notice.
                    If My.Computer.FileSystem.FileExists(Drop) Then
                        If CheckDuplicates(Drop) = False Then
                            _lbFiles.Items.Add(CreateFile(New FileInfo(Drop).Name, New FileInfo(Drop).DirectoryName))
                        Else
                            duplicates = True
                        End If

                    ElseIf My.Computer.FileSystem.DirectoryExists(Drop) Then
                        If CheckDuplicates(Drop) = False Then
                            ' The folder's parent path is stored as LongText, so CheckDuplicates
                            ' can rebuild the folder's full path the same way as for files. A
                            ' drive root has no parent and gets an empty one.
                            _lbFiles.Items.Add(CreateFolder(New DirectoryInfo(Drop).Name, If(New FileInfo(Drop).DirectoryName, "")))
                        Else
                            duplicates = True
                        End If

                    End If
                Next
                ' Duplicates are collected over the whole drop, so the user sees a single warning
                ' however many repeats there were.
                If duplicates = True Then

                    KryptonMessageBox.Show("Some items have been specified more than once and will not be added to the list.", "Encryption Wizard", MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)

                End If
            End If

            ' Once the list has items it fills the drop panel and Next and Clear All become
            ' usable. ClearSelected and ClearItems undo exactly these settings when the list
            ' empties.
            If _lbFiles.Items.Count > 0 Then
                _lbFiles.Dock = System.Windows.Forms.DockStyle.Fill
                _btnNext.Enabled = True

                _btnClearItems.Enabled = True

                _lbFiles.TabStop = True
                _pnlDD.TabStop = True
            End If
        Catch
            ' Any failure in the drop shows a generic message, and End then terminates the whole
            ' application, not just this form.
            KryptonMessageBox.Show("An unknown exception occured.", "Encryption Wizard", MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)

            End
        End Try


    End Sub
    Private Sub _lbFiles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _lbFiles.SelectedIndexChanged
        ' Remove Selected is usable only while an entry is selected.
        If _lbFiles.SelectedItems.Count > 0 Then
            _btnClearSelected.Enabled = True
        Else
            _btnClearSelected.Enabled = False
        End If
    End Sub

    Private Sub _lbFiles_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles _lbFiles.DragOver, _pnlDD.DragOver, _lblDDDescription.DragOver, _lblDDHeader.DragOver, _pbDDImg.DragOver
        ' Only file drops get a drop effect. Any other data leaves the effect unchanged, so the
        ' drop is not accepted.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All

        End If
    End Sub

    Private Sub _btnClearSelected_Click(sender As Object, e As EventArgs) Handles _btnClearSelected.Click
        ' After removing, the last entry is selected. When the list is now empty the index becomes
        ' -1, which clears the selection.
        _lbFiles.Items.Remove(_lbFiles.SelectedItem)
        _lbFiles.SelectedIndex = _lbFiles.Items.Count() - 1
        ' An empty list returns to the drop-area layout and disables everything that needs items,
        ' mirroring what the drop handler enabled.
        If _lbFiles.Items.Count = 0 Then
            _lbFiles.Dock = System.Windows.Forms.DockStyle.Bottom
            _lbFiles.TabStop = False
            _pnlDD.TabStop = False
            _btnClearItems.Enabled = False
            _btnClearSelected.Enabled = False
            _btnNext.Enabled = False
        End If
    End Sub

    Private Sub _btnClearItems_Click(sender As Object, e As EventArgs) Handles _btnClearItems.Click
        ' Any answer other than Yes leaves the list untouched.
        If KryptonMessageBox.Show("This option will clear the list of all items that hae been specified?" & vbCrLf & "Would you like to continue?", "Encryption Wizard", MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
            Return
        End If
        _lbFiles.Items.Clear()
        _lbFiles.Dock = System.Windows.Forms.DockStyle.Bottom
        _lbFiles.TabStop = False
        _pnlDD.TabStop = False
        _btnClearItems.Enabled = False
        _btnClearSelected.Enabled = False
        _btnNext.Enabled = False
    End Sub
    ''' <summary>
    ''' Ensures the default "Encrypted Files" folder exists under My Documents; failure to create it
    ''' is ignored and the dialog still opens.
    ''' </summary>
    Private Sub _cmdOutputFile_Execute(sender As Object, e As EventArgs) Handles _cmdOutputFile.Execute
        Try
            If Directory.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Encrypted Files") = False Then
                Directory.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Encrypted Files")
            End If
        Catch
        End Try
        Try
            Dim cFG As New clsAppSettings(clsAppSettings.Config.PrivateFile)

            Dim SaveFileDialog1 As New SaveFileDialog

            ' The dialog's own overwrite prompt is off because an existing file is reported below
            ' with a warning icon and message instead.
            SaveFileDialog1.OverwritePrompt = False
            SaveFileDialog1.FileName = _txtOutput.Text
            SaveFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Encrypted Files"
            SaveFileDialog1.Filter = "Valnofen Encrypted Archive (*.afe)|*.afe|Valnofen Encrypted Email Archive (*.afeea)|*.afeea|Encrypted Zip (*.zip)|*.zip|Encrypted Email Zip (*.zip)|*.zip|Encrypted Executable (*.exe)|*.exe|Encrypted Email Executable (*.exe)|*.exe"

            If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                ' FilterIndex is 1-based and follows the filter order. Odd indexes are the plain
                ' formats and even indexes the email variants, so EmailArchive is True only for 2,
                ' 4 and 6. A missing extension is appended; for example, "report" saved with index
                ' 2 becomes "report.afeea".
                Dim FilterIndex As Short = SaveFileDialog1.FilterIndex
                Dim Filename As String = SaveFileDialog1.FileName
                Select Case FilterIndex
                    Case 1
                        EmailArchive = False
                        If Filename.EndsWith(".afe") = False Then
                            Filename = Filename & ".afe"
                        End If
                    Case 2
                        EmailArchive = True

                        If Filename.EndsWith(".afeea") = False Then
                            Filename = Filename & ".afeea"
                        End If

                    Case 3
                        EmailArchive = False

                        If Filename.EndsWith(".zip") = False Then
                            Filename = Filename & ".zip"
                        End If

                    Case 4
                        EmailArchive = True

                        If Filename.EndsWith(".zip") = False Then
                            Filename = Filename & ".zip"
                        End If

                    Case 5

                        EmailArchive = False

                        If Filename.EndsWith(".exe") = False Then
                            Filename = Filename & ".exe"
                        End If

                    Case 6

                        EmailArchive = True

                        If Filename.EndsWith(".exe") = False Then
                            Filename = Filename & ".exe"
                        End If
                End Select
                strOutputEncrypt = Filename
                _txtOutput.Text = Filename
                Dim OutputFile As New IO.FileInfo(Filename)

                ' ArchiveToCreate is a working path under the user's application data "Temporary
                ' Files" folder, named after the output file. For .afe and .afeea output the
                ' advanced settings show one algorithm group chosen by the cipher option: block
                ' cipher shows the v4 group, and stream cipher shows the OTP group. For either
                ' format, keyfile, USB and the password tab are removed only when the stream
                ' cipher is paired with item 7 of _cbxOTPCSP.
                If Filename.EndsWith(".afe") Or Filename.EndsWith(".afeea") Then
                    ArchiveToCreate = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Temporary Files\" & OutputFile.Name
                    If _kcmrbBlockCipher.Checked Then
                        frmAdvancedSettings._gbZEncryptionAlgorithm.Visible = False
                        frmAdvancedSettings._gbOTPEncryptionAlgorithm.Visible = False
                        frmAdvancedSettings._gbEncryptionAlgorithm_v4.Visible = True
                        frmAdvancedSettings._gbEncryptionAlgorithm_v4.Location = New Point(44, 14)
                        _cmdKeyfile.Enabled = True
                        _cmdUSB.Enabled = True
                        If frmAdvancedSettings._ctc.TabPages.Contains(frmAdvancedSettings._tpPasswords) = False Then
                            frmAdvancedSettings._ctc.TabPages.Add(frmAdvancedSettings._tpPasswords)
                        End If


                    ElseIf _kcmrbStreamCipher.Checked And frmAdvancedSettings._cbxOTPCSP.SelectedIndex = 7 Then

                        frmAdvancedSettings._gbZEncryptionAlgorithm.Visible = False
                        frmAdvancedSettings._gbEncryptionAlgorithm_v4.Visible = False

                        frmAdvancedSettings._gbOTPEncryptionAlgorithm.Visible = True
                        frmAdvancedSettings._gbOTPEncryptionAlgorithm.Location = New Point(44, 14)
                        _cmdKeyfile.Enabled = False
                        _cmdUSB.Enabled = False
                        If frmAdvancedSettings._ctc.TabPages.Contains(frmAdvancedSettings._tpPasswords) Then
                            frmAdvancedSettings._ctc.TabPages.Remove(frmAdvancedSettings._tpPasswords)
                        End If
                    ElseIf _kcmrbStreamCipher.Checked And Not frmAdvancedSettings._cbxOTPCSP.SelectedIndex = 7 Then

                        frmAdvancedSettings._gbZEncryptionAlgorithm.Visible = False
                        frmAdvancedSettings._gbEncryptionAlgorithm_v4.Visible = False

                        frmAdvancedSettings._gbOTPEncryptionAlgorithm.Visible = True
                        frmAdvancedSettings._gbOTPEncryptionAlgorithm.Location = New Point(44, 14)
                        _cmdKeyfile.Enabled = True
                        _cmdUSB.Enabled = True
                        If frmAdvancedSettings._ctc.TabPages.Contains(frmAdvancedSettings._tpPasswords) = False Then
                            frmAdvancedSettings._ctc.TabPages.Add(frmAdvancedSettings._tpPasswords)
                        End If
                        _kcmrbBlockCipher.Enabled = True
                        _kcmrbStreamCipher.Enabled = True
                    End If
                    _kcmrbBlockCipher.Enabled = True
                    _kcmrbStreamCipher.Enabled = True
                    ' The cipher options are re-enabled on every .afe or .afeea choice, undoing a
                    ' previous zip or exe choice.
                    ZipArchive = False

                ElseIf Filename.EndsWith(".zip") Or Filename.EndsWith(".exe") Then
                    ' Zip and exe output use a separate algorithm group, unchecks and disables
                    ' keyfile and USB, unchecks _cmdEBEnabled, drops the password tab and locks
                    ' the cipher options. ZipArchive records this so the Back button leaves the
                    ' cipher options disabled.
                    KryptonMessageBox.Show("Please Note: When saving information to an encrypted "".zip"" or "".exe"" file, a number of features are not compatible.", "Encryption Wizard", MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)

                    ArchiveToCreate = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Temporary Files\" & OutputFile.Name

                    frmAdvancedSettings._gbEncryptionAlgorithm_v4.Visible = False
                    frmAdvancedSettings._gbOTPEncryptionAlgorithm.Visible = False
                    frmAdvancedSettings._gbZEncryptionAlgorithm.Visible = True
                    frmAdvancedSettings._gbZEncryptionAlgorithm.Location = New Point(44, 14)

                    _cmdKeyfile.Checked = False
                    _cmdKeyfile.Enabled = False
                    _cmdUSB.Checked = False
                    _cmdUSB.Enabled = False
                    _cmdEBEnabled.Checked = False
                    If frmAdvancedSettings._ctc.TabPages.Contains(frmAdvancedSettings._tpPasswords) Then
                        frmAdvancedSettings._ctc.TabPages.Remove(frmAdvancedSettings._tpPasswords)
                    End If
                    _kcmrbBlockCipher.Enabled = False
                    _kcmrbStreamCipher.Enabled = False
                    ZipArchive = True
                End If
                _chkObfuscateFilename.Checked = False
                ' The existence check uses the name after any extension was appended, but the
                ' message shows the name as the dialog returned it.
                If IO.File.Exists(Filename) Then
                    _pbWarning.Visible = True
                    _lblWarning.Visible = True
                    KryptonMessageBox.Show("The file you have specified already exists:" & vbCrLf & vbCrLf & SaveFileDialog1.FileName & vbCrLf & vbCrLf & "This file will be overwritten and will result in loss of data. If would not like to overwrite this file please make sure you have changed the name or location of the specified output file to one that does not currently exist.", "Encryption Wizard", MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
                Else
                    _pbWarning.Visible = False
                    _lblWarning.Visible = False
                End If

            End If
            ' Runs even when the dialog was cancelled, so the layout always matches the current
            ' EmailArchive value.
            ArrangeItems_step2()
        Catch ex As Exception
            ' As in the drop handler, an error is shown and End then terminates the application.
            KryptonMessageBox.Show(ex.Message, "Encryption Wizard", MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)

            End
        End Try
    End Sub

    ''' <summary>
    ''' Lays out the step 2 options for the current EmailArchive value. Email output shows the body
    ''' field at the top and moves the divider and checkboxes down; for example, the divider goes
    ''' from y=35 to y=67 and the sign box from 51 to 83. Plain output hides the body field and
    ''' restores the tighter spacing.
    ''' </summary>
    Private Sub ArrangeItems_step2()
        If EmailArchive Then

            _pnlLine.Location = New Point(0, 67)
            _chkSign.Location = New Point(5, 83)
            _chkObfuscateFilename.Location = New Point(5, 106)
            _chkHideOutput.Location = New Point(5, 129)
            _lblEmailBody.Location = New Point(5, 41)
            _txtEmailBody.Location = New Point(117, 35)
            _lblEmailBody.Visible = True
            _txtEmailBody.Visible = True
        Else
            _lblEmailBody.Visible = False
            _txtEmailBody.Visible = False
            _pnlLine.Location = New Point(0, 35)
            _chkSign.Location = New Point(5, 51)
            _chkObfuscateFilename.Location = New Point(5, 77)
            _chkHideOutput.Location = New Point(5, 103)

        End If

    End Sub

    Private Sub _txtOutput_TextChanged(sender As Object, e As EventArgs) Handles _txtOutput.TextChanged
        ' Next is enabled only for a name of at least three characters, for example "a.b"; typing
        ' over a valid name can disable it again.
        If _txtOutput.Text.Length >= 3 Then
            _btnNext.Enabled = True
        Else
            _btnNext.Enabled = False

        End If
    End Sub


End Class
