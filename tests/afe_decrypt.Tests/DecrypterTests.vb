Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' The decrypter's jobs, on outputs that afe_encrypt's own pipeline and modules make.
''' </summary>
Public Class DecrypterTests
    Implements IDisposable

    Private ReadOnly Dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    Private ReadOnly Decrypter As frmDecrypter = Global.afe_decrypt.My.MyProject.Forms.frmDecrypter

    Public Sub New()
        Keyfile = ""
        USBToken = Nothing
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("SECURITY_SYSROOT", Nothing)
        Directory.Delete(Dir, True)
    End Sub

    Private Shared Sub Raise(ByVal Target As Object, ByVal Handler As String, Optional ByVal Args As EventArgs = Nothing)
        Target.GetType().GetMethod(Handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, {Target, If(Args, EventArgs.Empty)})
    End Sub

    ''' <summary>
    ''' A folder dropped on a new wizard, encrypted with Password into Output as the wizard does.
    ''' </summary>
    Private Sub Encrypt(ByVal Output As String, ByVal Password As String)
        Dim Forms As Global.afe_encrypt.My.MyProject.MyForms = Global.afe_encrypt.My.MyProject.Forms
        Forms.frmWizard = Nothing : Forms.frmAdvancedSettings = Nothing
        Dim Wizard As frmWizard = Forms.frmWizard
        Wizard.Apply_UserOptions()
        Directory.CreateDirectory(Path.Combine(Dir, "folder"))
        File.WriteAllText(Path.Combine(Dir, "folder", "a.txt"), "hello")
        Dim Drop As New DataObject(DataFormats.FileDrop, {Path.Combine(Dir, "folder")})
        Raise(Wizard, "_lbFiles_DragDrop", New DragEventArgs(Drop, 0, 0, 0, DragDropEffects.All, DragDropEffects.All))
        Raise(Wizard, "_btnNext_Click")
        Wizard._txtPassword.Text = Password
        Forms.frmAdvancedSettings._numKeyIterations.Value = 2
        ArchiveToCreate = Path.Combine(Dir, "archive.zip")
        strOutputEncrypt = Output
        Wizard.PrepareOutput().Invoke()
    End Sub

    <Fact>
    Public Sub AnAfeDecryptsToTheOriginalFilesOnlyWithItsPassword()
        Dim Input As String = Path.Combine(Dir, "out.afe")
        Encrypt(Input, "pw")
        Assert.Throws(Of Valnofen.CryptoManagement.CryptographyException)(Function() Decrypter.DecryptFile(Input, "wrong"))
        Assert.False(File.Exists(Path.Combine(Dir, "out", "folder", "a.txt")))
        Assert.Equal(Path.Combine(Dir, "out"), Decrypter.DecryptFile(Input, "pw"))
        Assert.Equal("hello", File.ReadAllText(Path.Combine(Dir, "out", "folder", "a.txt")))
    End Sub

    <Fact>
    Public Sub AVernamOutputDecryptsWithItsKeyfile()
        Dim Archive As String = Path.Combine(Dir, "plain.zip")
        Using Zip As New Ionic.Zip.ZipFile()
            Zip.AddEntry("a.txt", "hello")
            Zip.Save(Archive)
        End Using
        Keyfile = Path.Combine(Dir, "pad.key")
        File.WriteAllBytes(Keyfile, Guid.NewGuid().ToByteArray().Concat(New Byte(4096) {}).Select(Function(b, i) CByte((b + i * 7) Mod 256)).ToArray())
        VernamXor(Archive, Keyfile, Path.Combine(Dir, "out.afe"))
        Decrypter.DecryptFile(Path.Combine(Dir, "out.afe"), "")
        Assert.Equal("hello", File.ReadAllText(Path.Combine(Dir, "out", "a.txt")))
    End Sub

    <Fact>
    Public Sub VerifyReportsTrueForASignedFileAndFalseForAChangedOne()
        Dim Signed As String = Path.Combine(Dir, "out.afe")
        File.WriteAllText(Signed, "data")
        File.WriteAllLines(Path.Combine(Dir, "me.afecert"), {"me@example.com", "Me"})
        Global.afe_encrypt.modSign.Sign(Signed, Path.Combine(Dir, "out.sig"), Path.Combine(Dir, "me.afecert"))
        Global.afe_decrypt.modSign.Verify(Signed, Path.Combine(Dir, "out.sig"))
        Assert.Contains("From: Me < me@example.com > Verified: True", Decrypter._txtCertificateResults.Text)
        File.AppendAllText(Signed, "!")
        Global.afe_decrypt.modSign.Verify(Signed, Path.Combine(Dir, "out.sig"))
        Assert.EndsWith("Verified: False", Decrypter._txtCertificateResults.Text)
    End Sub

    <Fact>
    Public Sub TheOnScreenKeyboardFillsThePasswordOnlyWithAnEntry()
        Dim Keyboard As frmOSK = Global.afe_decrypt.My.MyProject.Forms.frmOSK
        Decrypter._txtPassword.Text = "kept"
        Keyboard._txtPassword.Text = ""
        Raise(Keyboard, "_btnOK_Click")
        Assert.Equal("kept", Decrypter._txtPassword.Text)
        Keyboard = Global.afe_decrypt.My.MyProject.Forms.frmOSK
        Keyboard._txtPassword.Text = "typed"
        Raise(Keyboard, "_btnOK_Click")
        Assert.Equal("typed", Decrypter._txtPassword.Text)
    End Sub

    <Fact>
    Public Sub TemporaryFilesAreOverwrittenBeforeTheyAreDeleted()
        Dim Temp As String = Path.Combine(Dir, "tmp", "plain.zip")
        Directory.CreateDirectory(Path.GetDirectoryName(Temp))
        File.WriteAllText(Temp, "secret")
        ' A second name for the same data shows what the removal left on the disk.
        Process.Start("ln", Temp & " " & Path.Combine(Dir, "link")).WaitForExit()
        Global.afe_decrypt.modSearchDir.Remove_tmpFiles(Path.GetDirectoryName(Temp))
        Assert.False(File.Exists(Temp))
        Assert.Equal(New Byte(5) {}, File.ReadAllBytes(Path.Combine(Dir, "link")))
    End Sub

    ''' <summary>
    ''' A made machine: /media/stick mounted from a USB disk, /data from a SATA disk.
    ''' </summary>
    Private Sub MakeDisks()
        Dim Root As String = Path.Combine(Dir, "root")
        Directory.CreateDirectory(Path.Combine(Root, "proc"))
        Directory.CreateDirectory(Path.Combine(Root, "dev", "disk", "by-id"))
        File.WriteAllLines(Path.Combine(Root, "proc", "mounts"), {"/dev/sdz1 /media/stick vfat rw 0 0", "/dev/sdy1 /data ext4 rw 0 0"})
        For Each Link As String() In {({"usb-Acme_Stick_SER123-0:0", "sdz"}), ({"usb-Acme_Stick_SER123-0:0-part1", "sdz1"}), ({"ata-Disk_Model_X1", "sdy"}), ({"ata-Disk_Model_X1-part1", "sdy1"})}
            Process.Start("ln", "-s ../../" & Link(1) & " " & Path.Combine(Root, "dev", "disk", "by-id", Link(0))).WaitForExit()
        Next
        Environment.SetEnvironmentVariable("SECURITY_SYSROOT", Root)
    End Sub

    <Fact>
    Public Sub TheUSBSerialComesFromAUSBDiskAndANonUSBDriveRaises()
        MakeDisks()
        Assert.Equal("SER123", New clsUSBSerial().GetSerialNumber("/media/stick"))
        Dim ex As Exception = Assert.Throws(Of ApplicationException)(Function() New clsUSBSerial().GetSerialNumber("/data"))
        Assert.Contains("does not appear to be USB device", ex.Message)
    End Sub

End Class
