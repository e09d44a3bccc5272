Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports Ionic.Zip
Imports Valnofen.CryptoManagement

''' <summary>
''' The wizard's key, Vernam, signing, email and filename options, through its handlers and pipeline.
''' </summary>
Partial Public Class WizardTests

    Private Function Opens(ByVal Key As String) As Boolean
        Try
            Dim Decrypter As New DecryptionManager(Key)
            Decrypter.Initialize(New FileInfo(strOutputEncrypt))
            Decrypter.RunOperation(New FileInfo(Path.Combine(Dir, "back.zip")))
            Do Until StatusManager.Complete
                Thread.Sleep(10)
            Loop
            Using Archive As ZipFile = ZipFile.Read(Path.Combine(Dir, "back.zip"))
                Return StatusManager.Status = "Complete" And Archive.Count > 0
            End Using
        Catch
            Return False
        End Try
    End Function

    <Fact>
    Public Sub AKeyfileAndTokenOutputOpensOnlyWithPasswordKeyfileAndToken()
        ListItems()
        Dim Pad As String = Path.Combine(Dir, "pad.key")
        File.WriteAllText(Pad, "keyfile")
        Raise(Wizard, "_txtPassword_DragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, {Pad}), 0, 0, 0, DragDropEffects.All, DragDropEffects.All))
        Assert.True(Wizard._cmdKeyfile.Checked)
        Wizard._cmdUSB.Checked = True
        USBToken = SHA512CSP_Text("SER123", False, 0)
        strOutputEncrypt = Path.Combine(Dir, "out.afe")
        Wizard.PrepareOutput().Invoke()

        Assert.False(Opens(ComposeKey("pw", Pad, Nothing)))
        Assert.False(Opens(ComposeKey("pw", Nothing, USBToken)))
        Assert.False(Opens(ComposeKey("px", Pad, USBToken)))
        Assert.True(Opens(ComposeKey("pw", Pad, USBToken)))
    End Sub

    <Fact>
    Public Sub AVernamOutputXorsBackAndTheFailsafeCopyIsTheKeyfile()
        ListItems()
        Wizard._kcmrbBlockCipher.Checked = False
        Wizard._kcmrbStreamCipher.Checked = True
        Forms.frmAdvancedSettings._cbxOTPCSP.SelectedIndex = 7
        Wizard._txtCreateKeyfile.Text = Path.Combine(Dir, "pad.key")
        strOutputEncrypt = Path.Combine(Dir, "out.afe")
        Wizard.PrepareOutput().Invoke()
        VernamXor(strOutputEncrypt, Wizard._txtCreateKeyfile.Text, Path.Combine(Dir, "back.zip"))
        Assert.Equal(File.ReadAllBytes(ArchiveToCreate), File.ReadAllBytes(Path.Combine(Dir, "back.zip")))

        Wizard._rbExistingKeyfile.Checked = True
        Wizard._txtExistingKeyfile.Text = Wizard._txtCreateKeyfile.Text
        Wizard._txtBackupOTP.Text = Path.Combine(Dir, "failsafe.key")
        Wizard.PrepareOutput().Invoke()
        Assert.Equal(File.ReadAllBytes(Wizard._txtCreateKeyfile.Text), File.ReadAllBytes(Wizard._txtBackupOTP.Text))
    End Sub

    <Fact>
    Public Sub ASignedOutputVerifiesAndAChangedOneDoesNot()
        ListItems()
        Wizard.ZipArchive = True
        Wizard._chkSign.Checked = True
        File.WriteAllLines(Path.Combine(Dir, "me.afecert"), {"me@example.com", "Me"})
        Wizard._txtCertificate.Text = Path.Combine(Dir, "me.afecert")
        Wizard._txtSigFile.Text = Path.Combine(Dir, "out.sig")
        Assert.True(Wizard._btnNext.Enabled)
        strOutputEncrypt = Path.Combine(Dir, "out.zip")
        Wizard.PrepareOutput().Invoke()

        Dim Said As New StringWriter()
        Dim Before As TextWriter = Console.Out
        Console.SetOut(Said)
        Try
            modSign.Verify(strOutputEncrypt, Wizard._txtSigFile.Text)
            File.AppendAllText(strOutputEncrypt, "!")
            modSign.Verify(strOutputEncrypt, Wizard._txtSigFile.Text)
        Finally
            Console.SetOut(Before)
        End Try
        Assert.Equal({"verified", "me@example.com", "Me", "Unable to verify"}, Said.ToString().Split({Said.NewLine}, StringSplitOptions.RemoveEmptyEntries))
    End Sub

    <Fact>
    Public Sub ASignedBlockCipherOutputAsksForThePasswordWhenVernamIsTheStreamChoice()
        ListItems()
        Wizard._txtConfirmPassword.Text = "pw"
        Forms.frmAdvancedSettings._cbxOTPCSP.SelectedIndex = 7
        Wizard._chkSign.Checked = True
        Raise(Wizard, "_btnNext_Click")
        Raise(Wizard, "_btnNext_Click")
        ' The password page takes the matching password; the keyfile page would keep Next off for
        ' want of a keyfile.
        Assert.True(Wizard._btnNext.Enabled)
        ' A box of several lines would show the confirmation unmasked.
        Assert.False(Wizard._txtConfirmPassword.Multiline)
    End Sub

    <Fact>
    Public Sub TheKeySizeDialogKeepsBothCipherListsSelectedAndAFixedSize()
        Forms.frmAdvancedSettings.Show()
        frmKeySize.CSP = 0
        Forms.frmKeySize.Show()
        Forms.frmKeySize._numKeySize.Value = 256
        Raise(Forms.frmKeySize, "_btnOK_Click")
        Assert.Equal("AES (256 bits)", Forms.frmAdvancedSettings._cbxCSP_v4.Text)
        Assert.Equal("Salsa20 (256 bits)", Forms.frmAdvancedSettings._cbxOTPCSP.Text)
        frmKeySize.CSP = 14
        Forms.frmKeySize.Show()
        Raise(Forms.frmKeySize, "_btnOK_Click")
        Assert.Equal("SEED (128 bits)", Forms.frmAdvancedSettings._cbxCSP_v4.Text)
        Forms.frmAdvancedSettings.Hide()
    End Sub

    <Fact>
    Public Sub AnEmailOutputCarriesTheBodyAsItsComment()
        ListItems()
        Wizard.ZipArchive = True
        Wizard.GetType().GetField("EmailArchive", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(Wizard, True)
        File.WriteAllText(Path.Combine(Dir, "body.txt"), "Dear reader")
        Wizard._txtEmailBody.Text = Path.Combine(Dir, "body.txt")
        strOutputEncrypt = Path.Combine(Dir, "out.zip")
        Wizard.PrepareOutput().Invoke()
        Using Archive As ZipFile = ZipFile.Read(strOutputEncrypt)
            Assert.Equal("Dear reader", Archive.Comment)
        End Using
    End Sub

    <Fact>
    Public Sub TheObfuscatedNameComesBackWhenTheBoxIsCleared()
        Dim Output As String = Dir & "\report.txt.afe"
        Wizard._txtOutput.Text = Output
        Wizard._chkObfuscateFilename.Checked = True
        Assert.Equal(Dir & "\" & ObfuscateString("report.txt") & ".afe", strOutputEncrypt)
        Assert.NotEqual(Output, Wizard._txtOutput.Text)
        Wizard._chkObfuscateFilename.Checked = False
        Assert.Equal(Output, Wizard._txtOutput.Text)
        Assert.Equal(Output, strOutputEncrypt)
    End Sub

End Class
