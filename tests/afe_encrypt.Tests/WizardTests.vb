Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports Ionic.Zip
Imports Microsoft.Win32
Imports Valnofen.CryptoManagement

''' <summary>
''' Each test starts from a first run: new forms and no stored settings.
''' </summary>
Public Class WizardTests
    Implements IDisposable

    Private ReadOnly Dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    Private ReadOnly Forms As Global.afe_encrypt.My.MyProject.MyForms = Global.afe_encrypt.My.MyProject.Forms
    Private ReadOnly Wizard As frmWizard

    Public Sub New()
        Forms.frmWizard = Nothing : Forms.frmAdvancedSettings = Nothing : Forms.frmDeletionOptions = Nothing : Forms.frmStart = Nothing
        Dim Settings As New clsAppSettings(clsAppSettings.Config.PrivateFile)
        File.Delete(clsAppSettings.filePath)
        Wizard = Forms.frmWizard
        Wizard.Apply_UserOptions()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Dir, True)
    End Sub

    Private Shared Sub Raise(ByVal Target As Object, ByVal Handler As String, Optional ByVal Args As EventArgs = Nothing)
        Target.GetType().GetMethod(Handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, {Target, If(Args, EventArgs.Empty)})
    End Sub

    Private Function Setting(ByVal Key As String) As String
        Return New clsAppSettings(clsAppSettings.Config.PrivateFile).GetSetting(Key)
    End Function

    <Fact>
    Public Sub FirstRunWritesEveryDefaultAndTheAdvancedSettingsLoad()
        For Each Pair As String In ("ZipCSP=2 CSP_v4=0 CSP_OTP=6 CipherMode_v4=0 PaddingScheme_v4=0 HashAlgorithm_v4=11 Iterations=4096 Salt_Length=512 CompressionLevel=6 Method=1 Split=0 " &
                "Delete=False Overwrite=False WipeFreeSpace=False WipeMode=0 Repetitions=1 CipherType=True AES=192 AESLite=192 Blowfish=448 Camellia=256 CamelliaLite=256 CAST5=128 " &
                "CAST6=256 DES=64 3-DES=192 GOST-28147=256 Noekeon=128 RC2=128 RC5-32=128 RC6=128 SEED=128 Serpent=256 Skipjack=128 TEA=128 XTEA=128 Twofish=256 ARC4=128 " &
                "HC-128=128 HC-256=256 VMPC-KSA3=256 VMPC=256 ISAAC=256 Salsa20=256").Split(" "c)
            Assert.Equal(Pair.Split("="c)(1), Setting(Pair.Split("="c)(0)))
        Next
        Forms.frmAdvancedSettings.Show()
        Assert.Equal("AES (192 bits)", Forms.frmAdvancedSettings._cbxCSP_v4.Text)
        Assert.False(Forms.frmAdvancedSettings._cmdSave.Enabled)
        Forms.frmAdvancedSettings.Hide()
    End Sub

    <Fact>
    Public Sub SaveStoresAChangedCipherAndCancelRestoresTheSavedOne()
        Dim Settings As frmAdvancedSettings = Forms.frmAdvancedSettings
        Settings.Show()
        Settings._cbxCSP_v4.SelectedIndex = 15
        Assert.True(Settings._cmdSave.Enabled)
        Raise(Settings, "_cmdSave_Execute")
        Assert.Equal("15", Setting("CSP_v4"))
        Settings.Hide()

        ' The next start applies the saved choice; a change then cancelled goes back to it.
        Forms.frmAdvancedSettings = Nothing
        Wizard.Apply_UserOptions()
        Settings = Forms.frmAdvancedSettings
        Settings.Show()
        Settings._cbxCSP_v4.SelectedIndex = 3
        Raise(Settings, "_btnCancel_Click")
        Assert.Equal(15, Settings._cbxCSP_v4.SelectedIndex)
        Assert.Equal("15", Setting("CSP_v4"))
    End Sub

    <Fact>
    Public Sub SetUseCountLowersTheCountAndZeroIsExpired()
        Dim Start As frmStart = Forms.frmStart
        Registry.CurrentUser.DeleteSubKeyTree("Software\{" & Convert.ToBase64String(frmStart.GenerateMD5Hash("AFECOUNTREG")) & "}", False)
        File.Delete(FileIO.SpecialDirectories.CurrentUserApplicationData & "\{" & Convert.ToBase64String(frmStart.GenerateMD5Hash("AFECOUNTFILE")) & "}")
        Assert.Equal("30", Start.GetUseCount())
        Start.SetUseCount()
        Assert.Equal("29", Start.GetUseCount())
        For i As Integer = 1 To 29
            Start.SetUseCount()
        Next
        Assert.Equal("0", Start.GetUseCount())
        For i As Integer = 1 To 5
            Raise(Start, "_tmrCountdown_Tick")
        Next
        Assert.Equal("Evaluate", Start._btnTrial.Text)
    End Sub

    ''' <summary>
    ''' A folder and a file dropped on the list, then the first Next, as the wizard takes them.
    ''' </summary>
    Private Sub ListItems()
        Directory.CreateDirectory(Path.Combine(Dir, "folder", "sub"))
        File.WriteAllText(Path.Combine(Dir, "folder", "a.txt"), "hello")
        File.WriteAllBytes(Path.Combine(Dir, "folder", "sub", "b.bin"), New Byte(70000) {})
        File.WriteAllText(Path.Combine(Dir, "doc.txt"), "single file")
        Dim Drop As New DataObject(DataFormats.FileDrop, {Path.Combine(Dir, "folder"), Path.Combine(Dir, "doc.txt")})
        Raise(Wizard, "_lbFiles_DragDrop", New DragEventArgs(Drop, 0, 0, 0, DragDropEffects.All, DragDropEffects.All))
        Raise(Wizard, "_btnNext_Click")
        Wizard._txtPassword.Text = "pw"
        Forms.frmAdvancedSettings._numKeyIterations.Value = 2
        ArchiveToCreate = Path.Combine(Dir, "archive.zip")
    End Sub

    Private Sub AssertItemsIn(ByVal Folder As String)
        Assert.Equal("hello", File.ReadAllText(Path.Combine(Folder, "folder", "a.txt")))
        Assert.Equal(70001, File.ReadAllBytes(Path.Combine(Folder, "folder", "sub", "b.bin")).Length)
        Assert.Equal("single file", File.ReadAllText(Path.Combine(Folder, "doc.txt")))
    End Sub

    <Theory>
    <InlineData(True), InlineData(False)>
    Public Sub AnAfeDecryptsBackToTheItems(ByVal BlockCipher As Boolean)
        ListItems()
        Wizard._kcmrbBlockCipher.Checked = BlockCipher
        Wizard._kcmrbStreamCipher.Checked = Not BlockCipher
        strOutputEncrypt = Path.Combine(Dir, "out.afe")
        Wizard.PrepareOutput().Invoke()

        Dim Decrypter As New DecryptionManager("pw")
        Decrypter.Initialize(New FileInfo(strOutputEncrypt))
        Decrypter.RunOperation(New FileInfo(Path.Combine(Dir, "back.zip")))
        Do Until StatusManager.Complete
            Thread.Sleep(10)
        Loop
        Assert.Equal("Complete", StatusManager.Status)
        Using Archive As ZipFile = ZipFile.Read(Path.Combine(Dir, "back.zip"))
            Archive.ExtractAll(Path.Combine(Dir, "back"))
        End Using
        AssertItemsIn(Path.Combine(Dir, "back"))
    End Sub

    <Fact>
    Public Sub AZipOpensOnlyWithThePassword()
        ListItems()
        Wizard.ZipArchive = True
        strOutputEncrypt = Path.Combine(Dir, "out.zip")
        Wizard.PrepareOutput().Invoke()

        Using Archive As ZipFile = ZipFile.Read(strOutputEncrypt)
            Assert.Throws(Of BadPasswordException)(Sub() Archive.ExtractAll(Path.Combine(Dir, "nopw")))
            Archive.Password = "pw"
            Archive.ExtractAll(Path.Combine(Dir, "back"), ExtractExistingFileAction.OverwriteSilently)
        End Using
        AssertItemsIn(Path.Combine(Dir, "back"))
    End Sub

    <Fact>
    Public Sub AWipedOriginalIsGone()
        ' Inside a hidden subfolder, which has more attributes than Directory alone.
        Dim Original As String = Path.Combine(Dir, "folder", ".sub", "secret.txt")
        Directory.CreateDirectory(Path.GetDirectoryName(Original))
        File.WriteAllText(Original, "secret")
        WipeMode = 1
        Repetitions = 2
        Wizard.GetType().GetMethod("RecursiveSearch", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Wizard, {Path.Combine(Dir, "folder")})
        Assert.False(File.Exists(Original))
    End Sub

    <Fact>
    Public Sub AShredThatCannotWriteRaisesShredError()
        Dim Target As String = Path.Combine(Dir, "held.txt")
        File.WriteAllText(Target, "secret")
        Dim Shredder As New clsSecureDeletion(Target), Said As String = ""
        AddHandler Shredder.ShredComplete, Sub() Said &= "complete"
        AddHandler Shredder.ShredError, Sub() Said &= "error"
        Using Held As FileStream = File.Open(Target, FileMode.Open, FileAccess.Read, FileShare.Read)
            Shredder.Simple_Overwrite(Target)
        End Using
        Assert.Equal("error", Said)
        Assert.Equal("secret", File.ReadAllText(Target))
    End Sub

    <Fact>
    Public Sub TemporaryFilesAreOverwrittenBeforeTheyAreDeleted()
        Dim Temp As String = Path.Combine(Dir, "tmp", "archive.zip")
        Directory.CreateDirectory(Path.GetDirectoryName(Temp))
        File.WriteAllText(Temp, "secret")
        ' A second name for the same data shows what the removal left on the disk.
        Process.Start("ln", Temp & " " & Path.Combine(Dir, "link")).WaitForExit()
        Remove_tmpFiles(Path.GetDirectoryName(Temp))
        Assert.False(File.Exists(Temp))
        Assert.Equal(New Byte(5) {}, File.ReadAllBytes(Path.Combine(Dir, "link")))
    End Sub

    <Fact>
    Public Sub TheDeletionOptionsCancelGoesBackToTheLastAcceptedValues()
        Dim Options As frmDeletionOptions = Forms.frmDeletionOptions
        Options.Show()
        Options._cbxWipeMode.SelectedIndex = 2
        Raise(Options, "_btnOK_Click")
        Options.Show()
        Options._cbxWipeMode.SelectedIndex = 5
        Raise(Options, "_btnCancel_Click")
        Assert.Equal(2, Options._cbxWipeMode.SelectedIndex)
    End Sub

    <Fact>
    Public Sub ADroppedDriveRootLeavesTheListUsable()
        Raise(Wizard, "_lbFiles_DragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, {"/"}), 0, 0, 0, DragDropEffects.All, DragDropEffects.All))
        Assert.False(CBool(Wizard.GetType().GetMethod("CheckDuplicates", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Wizard, {Path.Combine(Dir, "doc.txt")})))
    End Sub

    <Fact>
    Public Sub TheGeneratorsGoOnFromTheirSeed()
        modPRNGWichmannHill.RndM(5)
        Dim Next1 As Double = modPRNGWichmannHill.RndM()
        modPRNGWichmannHill.RndM(5)
        Assert.Equal(Next1, modPRNGWichmannHill.RndM())
        Assert.NotEqual(Next1, modPRNGWichmannHill.RndM())
        modPRNGMT19937.RndM(5)
        Dim Next2 As String = modPRNGMT19937.RndM()
        modPRNGMT19937.RndM(5)
        Assert.Equal(Next2, modPRNGMT19937.RndM())
        Assert.NotEqual(Next2, modPRNGMT19937.RndM())
    End Sub

    <Fact>
    Public Sub ToBase36TakesTheWholePartOfAValue()
        Assert.Equal("C", ToBase36(12.5))
        Assert.Equal(1000000000000000L, FromBase36(ToBase36(1.0E+15)))
    End Sub

    <Fact>
    Public Sub VerifyCodeRefusesAMalformedKey()
        Assert.False(New clsVersion().VerifyCode("ABCDE-12345-FGHIJ"))
    End Sub

End Class
