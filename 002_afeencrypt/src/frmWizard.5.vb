Imports System.IO
Imports System.Threading
Imports ComponentFactory.Krypton.Toolkit
Imports Ionic.Zip
Imports Valnofen.CryptoManagement

Partial Public Class frmWizard
    Inherits KryptonForm

    ''' <summary>
    ''' Every setting the forms parse, with its first-run value.
    ''' </summary>
    Private Const DefaultSettings As String = "ZipCSP=2;CSP_v4=0;CSP_OTP=6;CipherMode_v4=0;PaddingScheme_v4=0;HashAlgorithm_v4=11;Iterations=4096;Salt_Length=512;CompressionLevel=6;Method=1;Split=0;Delete=False;Overwrite=False;WipeFreeSpace=False;WipeMode=0;Repetitions=1;CipherType=True;" &
        "AES=192;AESLite=192;Blowfish=448;Camellia=256;CamelliaLite=256;CAST5=128;CAST6=256;DES=64;3-DES=192;GOST-28147=256;Noekeon=128;RC2=128;RC5-32=128;RC6=128;SEED=128;Serpent=256;Skipjack=128;TEA=128;XTEA=128;Twofish=256;" &
        "ARC4=128;HC-128=128;HC-256=256;VMPC-KSA3=256;VMPC=256;ISAAC=256;Salsa20=256"

    ''' <summary>
    ''' clsSecureDeletion's methods in the order of the deletion options' wipe list; WipeMode n
    ''' picks entry n - 1.
    ''' </summary>
    Private ReadOnly WipeMethods As String() = {"Simple_Overwrite", "British_HMG_IS5_Base_Line", "Russian_GOST_P50739", "US_Air_Force_5020", "British_HMG_IS5_Enhanced", "US_DOD_5220_22_M", "US_Army_AR380_19", "German_VSITR", "Canadian_RCMP_TSSIT_OPS_II", "US_DOD_5220_22_M_E_C_E", "Bruce_Schneier", "Peter_Gutmann_Lite", "Gutmann"}

#Region " Form "

    Private Sub frmWizard_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        _clsVersion = New clsVersion()
        _FullVersion = _clsVersion.CheckRegistered
        Apply_UserOptions()
        ArrangeItems_step2()
        ' From here on a change of cipher type is the user's and is saved.
        Loading = False
        ' The paths frmStart gathered are listed as if they had been dropped on the list.
        If lstStart.Count > 0 Then
            _lbFiles_DragDrop(_lbFiles, New DragEventArgs(New DataObject(DataFormats.FileDrop, lstStart.ToArray()), 0, 0, 0, DragDropEffects.All, DragDropEffects.All))
        End If
        clsUpdateCheck.CheckForUpdates(True)
    End Sub

    Private Sub frmWizard_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        _pnlTop.BackgroundImage = My.Resources.selected
        _pnlTop1.BackgroundImage = My.Resources.selected
        Refresh()
    End Sub

    Private Sub frmWizard_Deactivate(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Deactivate
        _pnlTop.BackgroundImage = My.Resources.deselected
        _pnlTop1.BackgroundImage = My.Resources.deselected
    End Sub

    ''' <summary>
    ''' frmStart is only hidden, so closing the wizard ends the program. While encrypting, the user
    ''' is asked first; stopping removes the temporary archive.
    ''' </summary>
    Private Sub frmWizard_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If InProcess Then
            If KryptonMessageBox.Show("Are you sure you would like to stop encrypting your files?", "Encryption Wizard", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
                Exit Sub
            End If
            ProcessCanceled = True
            CancelshredOperation()
            Try
                Remove_tmpFiles(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Temporary Files")
            Catch
            End Try
        End If
        End
    End Sub

    Public Sub CenterForm()
        CenterToScreen()
    End Sub

    Private Function GetUseCount() As String
        Return frmStart.GetUseCount()
    End Function

    Private Sub SetUseCount()
        frmStart.SetUseCount()
    End Sub

    ''' <summary>
    ''' Writes each setting not yet stored with its default (all of them on a first run), then puts
    ''' the stored settings into the advanced-settings and deletion-options controls, the key sizes
    ''' and the cipher choice.
    ''' </summary>
    Public Sub Apply_UserOptions()
        Dim Settings As New clsAppSettings(clsAppSettings.Config.PrivateFile)
        For Each Pair As String In DefaultSettings.Split(";"c)
            Dim KeyValue As String() = Pair.Split("="c)
            If Settings.GetSetting(KeyValue(0)) Is Nothing Then Settings.SaveSetting(KeyValue(0), KeyValue(1))
        Next
        Dim Value = Function(Name As String) Short.Parse(Settings.GetSetting(Name))

        AES = Value("AES") : AESLite = Value("AESLite") : Blowfish = Value("Blowfish") : Camellia = Value("Camellia") : CamelliaLite = Value("CamelliaLite")
        CAST5 = Value("CAST5") : CAST6 = Value("CAST6") : DES = Value("DES") : DESede = Value("3-DES") : GOST = Value("GOST-28147") : Noekeon = Value("Noekeon")
        RC2 = Value("RC2") : RC5 = Value("RC5-32") : RC6 = Value("RC6") : SEED = Value("SEED") : Serpent = Value("Serpent") : Skipjack = Value("Skipjack")
        TEA = Value("TEA") : XTEA = Value("XTEA") : Twofish = Value("Twofish")
        ARC4 = Value("ARC4") : HC128 = Value("HC-128") : HC256 = Value("HC-256") : VMPCKSA3 = Value("VMPC-KSA3") : VMPC = Value("VMPC") : ISAAC = Value("ISAAC") : Salsa20 = Value("Salsa20")
        LoadAlgorithmscbx()

        frmDeletionOptions._cbxWipeMode.SelectedIndex = Value("WipeMode")
        frmDeletionOptions._numRepetitions.Value = Value("Repetitions")
        With frmAdvancedSettings
            ._cbxZCSP.SelectedIndex = Value("ZipCSP")
            ._cbxCSP_v4.SelectedIndex = Value("CSP_v4")
            ._cbxCipherMode_v4.SelectedIndex = Value("CipherMode_v4")
            ._cbxPaddingScheme_v4.SelectedIndex = Value("PaddingScheme_v4")
            ._cbxHashAlgorithm_v4.SelectedIndex = Value("HashAlgorithm_v4")
            ._cbxOTPCSP.SelectedIndex = Value("CSP_OTP")
            ._numKeyIterations.Value = Value("Iterations")
            ._numSaltLegnth.Value = Value("Salt_Length")
            ._cbxCompressionLevel.SelectedIndex = Value("CompressionLevel")
            ._cbxMethod.SelectedIndex = Value("Method")
            ._cbxSplit.SelectedIndex = Value("Split")
            ._chkDelete.Checked = Boolean.Parse(Settings.GetSetting("Delete"))
            ._chkOverwrite.Checked = Boolean.Parse(Settings.GetSetting("Overwrite"))
            ._chkWipeFreeSpace.Checked = Boolean.Parse(Settings.GetSetting("WipeFreeSpace"))
            ' The controls' handlers set these only when a value changes, so they are set here too.
            Zip_Algorithm = CShort(._cbxZCSP.SelectedIndex) : CompressionLevel = CShort(._cbxCompressionLevel.SelectedIndex)
            DCMethod = CShort(._cbxMethod.SelectedIndex) : SplitOption = CShort(._cbxSplit.SelectedIndex)
            WipeMode = If(._chkOverwrite.Checked, frmDeletionOptions._cbxWipeMode.SelectedIndex + 1, 0)
        End With
        Repetitions = CInt(frmDeletionOptions._numRepetitions.Value)

        Dim BlockCipher As Boolean = Boolean.Parse(Settings.GetSetting("CipherType"))
        _kcmrbBlockCipher.Checked = BlockCipher
        _kcmrbStreamCipher.Checked = Not BlockCipher
    End Sub

#End Region

#Region " Controls "

    Private Sub _cmdAbout_Execute(ByVal sender As Object, ByVal e As EventArgs) Handles _cmdAbout.Execute
        frmAbout.ShowDialog()
    End Sub

    Private Sub _btnAdvancedSettings_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _btnAdvancedSettings.Click, _kcmiModifySettings.Click
        frmAdvancedSettings.ShowDialog()
    End Sub

    ''' <summary>
    ''' The stream twin of _kcmrbBlockCipher_CheckedChanged. Vernam (index 7) takes no password, so
    ''' then the keyfile and USB factors and the Passwords tab go, as the output's Browse has it.
    ''' </summary>
    Private Sub _kcmrbStreamCipher_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _kcmrbStreamCipher.CheckedChanged
        If _kcmrbStreamCipher.Checked Then
            Dim Vernam As Boolean = frmAdvancedSettings._cbxOTPCSP.SelectedIndex = 7
            frmAdvancedSettings._gbZEncryptionAlgorithm.Visible = False
            frmAdvancedSettings._gbEncryptionAlgorithm_v4.Visible = False
            frmAdvancedSettings._gbOTPEncryptionAlgorithm.Visible = True
            frmAdvancedSettings._gbOTPEncryptionAlgorithm.Location = New Point(44, 14)
            frmAdvancedSettings.SYK = SymetricKeyType.StreamCipher
            _cmdKeyfile.Enabled = Not Vernam
            _cmdUSB.Enabled = Not Vernam
            If Vernam And frmAdvancedSettings._ctc.TabPages.Contains(frmAdvancedSettings._tpPasswords) Then frmAdvancedSettings._ctc.TabPages.Remove(frmAdvancedSettings._tpPasswords)
            If Not Vernam And Not frmAdvancedSettings._ctc.TabPages.Contains(frmAdvancedSettings._tpPasswords) Then frmAdvancedSettings._ctc.TabPages.Add(frmAdvancedSettings._tpPasswords)
            _ctxtMenu.Close()
        End If
        If Loading Then Exit Sub
        Try
            Dim Settings As New clsAppSettings(clsAppSettings.Config.PrivateFile)
            Settings.SaveSetting("CipherType", (Not _kcmrbStreamCipher.Checked).ToString())
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Next is enabled only for a non-empty password that matches its confirmation, and the
    ''' strength indicator follows the password.
    ''' </summary>
    Private Sub _txtPassword_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _txtPassword.TextChanged, _txtConfirmPassword.TextChanged, _txtPassword.Leave, _txtConfirmPassword.Leave
        _btnNext.Enabled = _txtPassword.Text.Length > 0 And _txtPassword.Text = _txtConfirmPassword.Text
        _lblPasswordNotify.Text = "Strength Indicator: " & PasswordStrength(_txtPassword.Text)
    End Sub

    ''' <summary>
    ''' Weak below 10 characters or with one kind of character (lower case, upper case, digits,
    ''' others); Strong from 20 characters (the short-password warning's limit) with three kinds.
    ''' </summary>
    Private Function PasswordStrength(ByVal Password As String) As String
        If Password.Length = 0 Then Return "No Password"
        Dim Kinds As Integer = 0
        For Each Pattern As String In {"*[a-z]*", "*[A-Z]*", "*[0-9]*", "*[!a-zA-Z0-9]*"}
            If Password Like Pattern Then Kinds += 1
        Next
        If Password.Length >= 20 And Kinds >= 3 Then Return "Strong"
        If Password.Length >= 10 And Kinds >= 2 Then Return "Medium"
        Return "Weak"
    End Function

    Private Sub _chkSign_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _chkSign.CheckedChanged
        If PageCount = 1 Then _btnNext.Text = If(_chkSign.Checked, "&Sign >", "&Next >")
    End Sub

    ''' <summary>
    ''' A long path is cut in its middle so the line fits the progress page.
    ''' </summary>
    Private Sub _lblCurrentProcess_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _lblCurrentProcess.TextChanged
        Dim Text As String = _lblCurrentProcess.Text
        If Text.Length > 70 Then _lblCurrentProcess.Text = Text.Substring(0, 30) & "..." & Text.Substring(Text.Length - 37)
    End Sub

    Private Sub _lnkWebsite_LinkClicked(ByVal sender As Object, ByVal e As EventArgs) Handles _lnkWebsite.LinkClicked
        Try
            Process.Start(Webpage)
        Catch ex As Exception
            KryptonMessageBox.Show(ex.Message, "Encryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region " Encryption "

    ''' <summary>
    ''' Makes the output in the background, then on this thread removes the originals when Delete is
    ''' on, hides the output when asked, and ends with Display_Success or Display_Exception.
    ''' </summary>
    Private Sub PerformCompression()
        ProcessCanceled = False
        NumberOfErrors = 0
        ExMessage = ""
        TotalProgressBarMax = If(ZipArchive, 100, 50)
        _pbCurrentProgress.Maximum = 100
        _pbTotalProgress.Maximum = 100
        Dim Work As Action = PrepareOutput()
        BGWorker = New ComponentModel.BackgroundWorker()
        AddHandler BGWorker.DoWork, Sub() Work()
        AddHandler BGWorker.RunWorkerCompleted, AddressOf Output_Completed
        BGWorker.RunWorkerAsync()
    End Sub

    Private Sub Output_Completed(ByVal sender As Object, ByVal e As ComponentModel.RunWorkerCompletedEventArgs)
        If e.Error IsNot Nothing Then
            ExMessage = e.Error.Message
            Display_Exception()
        End If
        If _chkHideOutput.Checked Then File.SetAttributes(strOutputEncrypt, File.GetAttributes(strOutputEncrypt) Or FileAttributes.Hidden)
        If frmAdvancedSettings._chkDelete.Checked Then
            ShowStatus("Status: Removing the original items", "")
            clsSecureDeletion.StopShred = False
            For Each Item As String In ListedItems()
                Dim ItemPath As String = Item.Remove(Item.Length - 1)
                If Item.EndsWith("D") Then
                    RecursiveSearch(ItemPath)
                    Try
                        Directory.Delete(ItemPath, True)
                    Catch
                        NumberOfErrors += 1
                    End Try
                Else
                    _lblCurrentProcess.Text = "Overwriting: " & ItemPath
                    PerformSecureDeletion(ItemPath)
                End If
            Next
            If NumberOfErrors > 0 Then KryptonMessageBox.Show(NumberOfErrors & " of the original items could not be removed.", "Encryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        Display_Success()
    End Sub

    ''' <summary>
    ''' The listed items' FilestoArchive entries, in list order.
    ''' </summary>
    Private Function ListedItems() As List(Of String)
        Dim Items As New List(Of String)
        For i As Integer = 0 To _lbFiles.Items.Count - 1
            If FilestoArchive.ContainsKey(i) AndAlso FilestoArchive(i).Length > 1 Then Items.Add(FilestoArchive(i))
        Next
        Return Items
    End Function

    ''' <summary>
    ''' Reads the wizard's choices on the form's thread and returns the work that makes the output:
    ''' the listed items zipped into strOutputEncrypt with the password for .zip and .exe outputs,
    ''' else into ArchiveToCreate, which the chosen cipher then encrypts into strOutputEncrypt. An
    ''' email output's archive carries the body file's text as its comment; when signing, the
    ''' output is then signed.
    ''' </summary>
    Friend Function PrepareOutput() As Action
        Dim Items As List(Of String) = ListedItems()
        Dim Comment As String = If(EmailArchive And _cmdEBEnabled.Checked, File.ReadAllText(_txtEmailBody.Text), Nothing)
        Dim Signed As Boolean = _chkSign.Checked
        Dim Signature As String = _txtSigFile.Text, Certificate As String = _txtCertificate.Text
        Dim Work As Action
        If ZipArchive Then
            Dim Password As String = _txtPassword.Text
            Work = Sub() SaveArchive(Items, strOutputEncrypt, Password, Comment)
        Else
            Dim Encrypt As Action = CreateCipher(ComposeKey(_txtPassword.Text, If(_cmdKeyfile.Checked, Keyfile, Nothing), If(_cmdUSB.Checked, USBToken, Nothing)))
            Work = Sub()
                       SaveArchive(Items, ArchiveToCreate, Nothing, Comment)
                       CurrentProcess = False
                       Encrypt()
                   End Sub
        End If
        Return Sub()
                   Work()
                   If Signed Then
                       ShowStatus("Status: Signing", "Writing: " & Signature)
                       Sign(strOutputEncrypt, Signature, Certificate)
                   End If
               End Sub
    End Function

    ''' <summary>
    ''' Zips the items ("F" files into the root, "D" folders under their names) with the chosen
    ''' compression level and method. A password makes a .zip (split as chosen) or an .exe
    ''' self-extractor that any zip tool opens.
    ''' </summary>
    Private Sub SaveArchive(ByVal Items As List(Of String), ByVal Target As String, ByVal Password As String, ByVal Comment As String)
        CurrentProcess = True
        Directory.CreateDirectory(Path.GetDirectoryName(Target))
        Using Archive As New ZipFile()
            Archive.CompressionLevel = CType(CompressionLevel, Ionic.Zlib.CompressionLevel)
            Archive.CompressionMethod = {CompressionMethod.None, CompressionMethod.Deflate, CompressionMethod.BZip2}(DCMethod)
            Archive.UseZip64WhenSaving = Zip64Option.AsNecessary
            If Comment IsNot Nothing Then Archive.Comment = Comment
            If Password IsNot Nothing Then
                Archive.Password = Password
                Archive.Encryption = {EncryptionAlgorithm.PkzipWeak, EncryptionAlgorithm.WinZipAes128, EncryptionAlgorithm.WinZipAes256}(Zip_Algorithm)
                If SplitOption > 0 Then Archive.MaxOutputSegmentSize = 1 << (15 + SplitOption)
            End If
            For Each Item As String In Items
                Dim ItemPath As String = Item.Remove(Item.Length - 1)
                If Item.EndsWith("D") Then
                    Archive.AddDirectory(ItemPath, Path.GetFileName(ItemPath))
                Else
                    Archive.AddFile(ItemPath, "")
                End If
            Next
            EntriesToZip = Archive.Count
            AddHandler Archive.SaveProgress, AddressOf Archive_SaveProgress
            ShowStatus("Status: Compressing", "")
            If Target.EndsWith(".exe") Then
                Archive.SaveSelfExtractor(Target, SelfExtractorFlavor.WinFormsApplication)
            Else
                Archive.Save(Target)
            End If
        End Using
    End Sub

    Private Sub Archive_SaveProgress(ByVal sender As Object, ByVal e As SaveProgressEventArgs)
        If ProcessCanceled Then e.Cancel = True
        If InvokeRequired Then
            Invoke(New SaveEntryProgress(AddressOf ShowEntryProgress), e)
        Else
            ShowEntryProgress(e)
        End If
    End Sub

    Private Sub ShowEntryProgress(ByVal e As SaveProgressEventArgs)
        If e.EventType = ZipProgressEventType.Saving_BeforeWriteEntry Then
            NumberOfFilesCompleted = e.EntriesSaved
            _lblCurrentProcess.Text = "Writing: " & e.CurrentEntry.FileName
            _pbTotalProgress.Value = CInt(TotalProgressBarMax * e.EntriesSaved / Math.Max(e.EntriesTotal, 1))
        ElseIf e.EventType = ZipProgressEventType.Saving_EntryBytesRead And e.TotalBytesToTransfer > 0 Then
            _pbCurrentProgress.Value = CInt(100 * e.BytesTransferred / e.TotalBytesToTransfer)
        End If
    End Sub

    ''' <summary>
    ''' Sets up 003's block cipher (block cipher chosen) or stream cipher with the advanced settings,
    ''' the list indices being the library's enum values, and returns the work that keys it with Key
    ''' and encrypts ArchiveToCreate into strOutputEncrypt.
    ''' </summary>
    Private Function CreateCipher(ByVal Key As String) As Action
        Dim Iterations As UInteger = CUInt(frmAdvancedSettings._numKeyIterations.Value)
        Dim SaltLength As UInteger = CUInt(frmAdvancedSettings._numSaltLegnth.Value / 8)
        If _kcmrbBlockCipher.Checked Then
            Dim Algorithm As Short = CShort(frmAdvancedSettings._cbxCSP_v4.SelectedIndex)
            Dim KeySize As UShort = CUShort(GetSelectedAlgorithmKeysize(Algorithm))
            Dim Hash As HashAlgorithm = CType(frmAdvancedSettings._cbxHashAlgorithm_v4.SelectedIndex, HashAlgorithm)
            Dim Block As New BC_Management(Key)
            Block.EncryptionAlgorithm = CType(Algorithm, BlockCipherEngine)
            Block.CipherMode = CType(frmAdvancedSettings._cbxCipherMode_v4.SelectedIndex, BlockCipherMode)
            Block.Padding = CType(frmAdvancedSettings._cbxPaddingScheme_v4.SelectedIndex, BlockCipherPadding)
            Return Sub()
                       Block.GenerateKey(Hash, Iterations, SaltLength, KeySize)
                       Block.Initialize()
                       RunLibrary(Sub() Block.RunOperation(New FileInfo(ArchiveToCreate), New FileInfo(strOutputEncrypt)))
                   End Sub
        End If
        Dim StreamAlgorithm As Short = CShort(frmAdvancedSettings._cbxOTPCSP.SelectedIndex)
        If StreamAlgorithm = 7 Then Return CreateVernam()
        Dim StreamKeySize As UShort = CUShort(GetSelectedAlgorithmKeysize(StreamAlgorithm))
        Dim StreamHash As HashAlgorithm = CType(frmAdvancedSettings._cbxHashAlgorithmOTP.SelectedIndex, HashAlgorithm)
        Dim Stream As New SC_Management(Key)
        Stream.EncryptionAlgorithm = CType(StreamAlgorithm, StreamCipherEngine)
        Return Sub()
                   Stream.GenerateKey(StreamHash, Iterations, SaltLength, StreamKeySize)
                   Stream.Initialize()
                   RunLibrary(Sub() Stream.RunOperation(New FileInfo(ArchiveToCreate), New FileInfo(strOutputEncrypt)))
               End Sub
    End Function

    ''' <summary>
    ''' The Vernam cipher (stream list index 7): returns the work that writes a keyfile of random
    ''' bytes as long as ArchiveToCreate (Create Keyfile) or takes the existing one, copies it to the
    ''' failsafe path when one is in use, and XORs the archive with it into strOutputEncrypt.
    ''' </summary>
    Private Function CreateVernam() As Action
        Dim Create As Boolean = _rbCreateKeyfile.Checked
        Dim Pad As String = If(Create, _txtCreateKeyfile.Text, _txtExistingKeyfile.Text)
        Dim Failsafe As String = If(Create, "", _txtBackupOTP.Text)
        Return Sub()
                   ShowStatus("Status: Encrypting", "Writing: " & strOutputEncrypt)
                   If Create Then
                       Dim Data(CInt(New FileInfo(ArchiveToCreate).Length) - 1) As Byte
                       Using Generator As New Security.Cryptography.RNGCryptoServiceProvider()
                           Generator.GetBytes(Data)
                       End Using
                       File.WriteAllBytes(Pad, Data)
                   End If
                   If Failsafe <> "" Then File.Copy(Pad, Failsafe, True)
                   VernamXor(ArchiveToCreate, Pad, strOutputEncrypt)
                   ShowStatus(Nothing, Nothing, 1)
               End Sub
    End Function

    ''' <summary>
    ''' Starts one of the library's operations, which runs on its own thread, and follows its
    ''' StatusManager until it is complete; "Incomplete" is a failure.
    ''' </summary>
    Private Sub RunLibrary(ByVal Operation As Action)
        ShowStatus("Status: Encrypting", "Writing: " & strOutputEncrypt)
        StatusManager.Complete = False
        Operation()
        Do Until StatusManager.Complete
            Thread.Sleep(50)
            ShowStatus(Nothing, Nothing, StatusManager.ProgressValue)
        Loop
        If StatusManager.Status = "Incomplete" Then Throw New IOException("The archive could not be encrypted.")
        ShowStatus(Nothing, Nothing, 1)
    End Sub

    ''' <summary>
    ''' Shows the status lines (Nothing leaves one as it is) and, given Done (0 to 1) of the
    ''' encryption, both progress bars.
    ''' </summary>
    Private Sub ShowStatus(ByVal Status As String, ByVal Current As String, Optional ByVal Done As Double = -1)
        If InvokeRequired Then
            Invoke(New MethodInvoker(Sub() ShowStatus(Status, Current, Done)))
            Exit Sub
        End If
        If Status IsNot Nothing Then _lblOverallStatus.Text = Status
        If Current IsNot Nothing Then _lblCurrentProcess.Text = Current
        If Done >= 0 Then
            _pbCurrentProgress.Value = CInt(100 * Done)
            _pbTotalProgress.Value = CInt(TotalProgressBarMax + (100 - TotalProgressBarMax) * Done)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the file (WipeMode 0), or first overwrites it Repetitions times with the
    ''' clsSecureDeletion method WipeMode picks. A failure is counted in NumberOfErrors.
    ''' </summary>
    Private Sub PerformSecureDeletion(ByVal FName As String)
        Try
            If WipeMode > 0 Then
                _clsSecureDeletion = New clsSecureDeletion(FName)
                AddHandler _clsSecureDeletion.ShredProcess, Sub(Current As Byte) _pbCurrentProgress.Value = Math.Min(CInt(Current), 100)
                AddHandler _clsSecureDeletion.ShredError, Sub() NumberOfErrors += 1
                For Pass As Integer = 1 To Repetitions
                    CallByName(_clsSecureDeletion, WipeMethods(WipeMode - 1), CallType.Method, FName)
                    If clsSecureDeletion.StopShred Then Exit Sub
                Next
            End If
            File.Delete(FName)
        Catch
            NumberOfErrors += 1
        End Try
    End Sub

#End Region

End Class
