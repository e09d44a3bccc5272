Imports ComponentFactory.Krypton.Toolkit
Imports System.Text
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Threading
Imports System.Net.NetworkInformation
Imports Microsoft.Win32

''' <summary>
''' The start form of the program. It gathers the paths to open, then either hands control straight
''' to frmWizard for a registered copy or shows a trial screen whose button unlocks after a
''' countdown.
''' </summary>
Public Class frmStart
    Private _clsVersion As clsVersion


    ''' <summary>
    ''' This is the number shown on the trial button. Each timer tick lowers it by one until it
    ''' reaches 1, and the tick after that enables the button.
    ''' </summary>
    Private Countdown As Integer = 5
    ''' <summary>
    ''' This value is stored as the count when none exists yet, and GetUseCount returns it on that
    ''' first run.
    ''' </summary>
    Private MaxUses As Integer = 30
    ' Held for the life of the program, so a second start finds the mutex taken.
    Private Shared oMutex As Mutex


    ''' <summary>
    ''' The call returns the number of characters written, or 0 on failure. If the buffer is too
    ''' small, it returns the size needed, which is at least the capacity.
    ''' </summary>
    <DllImport("kernel32.dll", EntryPoint:="GetLongPathName", CharSet:=CharSet.Auto)> _
    Public Shared Function GetLongPathName(<MarshalAs(UnmanagedType.LPTStr)> ByVal path As String, <MarshalAs(UnmanagedType.LPTStr)> ByVal longPath As StringBuilder, ByVal longPathLength As Integer) As Integer
    End Function

    Private Sub frmStart_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When there are arguments, each one is queued in lstStart in its long form and the
        ' single-instance check is skipped. When there are none, the mutex is checked and then any
        ' queued handler files are read.
        If My.Application.CommandLineArgs.Count <> 0 Then
            Dim i As Long

            Do Until i = My.Application.CommandLineArgs.Count
                Dim sPath As New StringBuilder(255)

                Dim Length As Integer = GetLongPathName(My.Application.CommandLineArgs(CInt(i)).ToString, sPath, sPath.Capacity)
                ' A path that can't be found or is longer than the buffer is taken as given.
                If Length = 0 Or Length >= sPath.Capacity Then sPath = New StringBuilder(My.Application.CommandLineArgs(CInt(i)).ToString)
                modGlobalVariables.lstStart.Add(sPath.ToString)
                i = i + 1
            Loop
        Else
            ' WaitOne(0) returns at once. False means another process already owns the mutex with
            ' this product name, so this instance quits.
            oMutex = New Mutex(False, Application.ProductName)
            Dim bWasRunning As Boolean = Not (oMutex.WaitOne(0, False))

            If bWasRunning Then
                Application.ExitThread()
                Exit Sub
            End If

            Thread.Sleep(1000)
            Call Read_Shit()
        End If


        _clsVersion = New clsVersion()

        ' A registered copy skips the trial screen entirely.
        If _clsVersion.CheckRegistered = True Then
            frmWizard.Show()
            HideMe(sender, Nothing)
        Else
            ' Each GetUseCount call reads the registry and the marker file again. Both an empty
            ' result and "0" are shown as 0.
            If GetUseCount() = vbNullString Or GetUseCount() = "0" Then
                _lblUseCount.Text = "0"
            Else
                _lblUseCount.Text = GetUseCount()
            End If

            _tmrCountdown.Enabled = True

            ' A one-digit count such as "7" is nudged 5 pixels right. A count such as "30" stays
            ' where it is.
            If Convert.ToInt32(_lblUseCount.Text) < 10 Then
                _lblUseCount.Location += New Size(5, 0)
            End If

            Me.WindowState = FormWindowState.Normal
            Me.Opacity = 100
        End If
    End Sub

    ''' <summary>
    ''' Each file in the Handlers folder adds its whole text to lstStart as one entry. The file is
    ''' then deleted, so the same entry is not loaded twice. If the folder is missing, GetFiles
    ''' throws, the outer Catch swallows the error and the list is unchanged.
    ''' </summary>
    Public Sub Read_Shit()
        Dim strHandlerDir As String = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Handlers\"

        Try
            Dim value As String

            For Each value In My.Computer.FileSystem.GetFiles(strHandlerDir)
                ' A file that can't be read or deleted doesn't stop the others from loading.
                Try
                    modGlobalVariables.lstStart.Add(File.ReadAllText(value))
                    File.Delete(value)
                Catch
                End Try
            Next
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Returns the form to a normal, resizable, 680x442 window that shows in the taskbar.
    ''' </summary>
    Public Sub setformproperties()
        Me.Size = New Size(680, 442)
        Me.Opacity = 100
        Me.FormBorderStyle = FormBorderStyle.Sizable
        Me.WindowState = FormWindowState.Normal
        Me.ShowInTaskbar = True
    End Sub

    ''' <summary>
    ''' The count is kept encrypted in the default value of a registry key, alongside a marker file
    ''' in application data. Both names are the Base64 of an MD5 of a fixed text. The count is
    ''' decrypted only when the key and the file both exist. A new count of MaxUses is written only
    ''' when both are absent. Every other case returns vbNullString.
    ''' </summary>
    Public Function GetUseCount() As String
        Dim sCounterFile As String = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\{" & Convert.ToBase64String(GenerateMD5Hash("AFECOUNTFILE")) & "}"
        Dim sKey As String = Nothing

        Try
            Dim sSubkey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\{" & Convert.ToBase64String(GenerateMD5Hash("AFECOUNTREG")) & "}\", False)
            ' If the key is absent, OpenSubKey returns Nothing and GetValue throws. The empty
            ' Catch below then passes control to the creation branch with sKey still Nothing.
            sKey = sSubkey.GetValue("")

            If File.Exists(sCounterFile) Then
                ' The key for the cipher is the MAC address string. If decryption fails, the
                ' result is Nothing.
                Return AES_Decrypt(sKey, getMacAddress())
            Else
                Return vbNullString
            End If
        Catch

        End Try

        ' This point is reached only after the Try above has thrown.
        If Not File.Exists(sCounterFile) Then
            Try
                If sKey = vbNullString Then
                    sKey = AES_Encrypt(MaxUses, getMacAddress())

                    Dim sKeyHolder As RegistryKey = Registry.CurrentUser.OpenSubKey("Software", True)
                    sKeyHolder.CreateSubKey("{" & Convert.ToBase64String(GenerateMD5Hash("AFECOUNTREG")) & "}")
                    sKeyHolder = Registry.CurrentUser.OpenSubKey("Software\{" & Convert.ToBase64String(GenerateMD5Hash("AFECOUNTREG")) & "}\", True)
                    sKeyHolder.SetValue("", sKey)
                    sKeyHolder.Close()

                    Dim _fFile As New StreamWriter(sCounterFile)
                    ' The marker file contains only its own file name.
                    _fFile.WriteLine(Path.GetFileName(sCounterFile))
                    _fFile.Close()

                    ' The Integer is returned as text, so the first run yields "30".
                    Return MaxUses
                End If
            Catch
                Return vbNullString
            End Try
        End If
        Return vbNullString
    End Function

    ''' <summary>
    ''' Returns the first adapter's address as hex digits without separators. Any change in that
    ''' adapter changes the key that AES_Encrypt and AES_Decrypt derive.
    ''' </summary>
    Public Function getMacAddress()
        Dim _colAdapters As NetworkInterface() = NetworkInterface.GetAllNetworkInterfaces()
        Return _colAdapters(0).GetPhysicalAddress().ToString()
    End Function

    Private Sub _btnSerial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnSerial.Click
        Try
            ' The register tool is started with the argument "1", and End then stops this program
            ' at once.
            Call Process.Start(Application.StartupPath & "\afe_register.exe", 1)
            End
        Catch ex As Exception
            ComponentFactory.Krypton.Toolkit.KryptonMessageBox.Show(ex.Message, "Encryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub _tmrCountdown_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _tmrCountdown.Tick
        If Countdown = 1 Then
            _tmrCountdown.Enabled = False

            ' When Countdown is 1, this branch disables the timer and the second If is skipped.
            ' Starting from 5, four ticks show the numbers 4 down to 1, and the fifth tick enables
            ' the button.
            If GetUseCount() = vbNullString Or GetUseCount() = "0" Then
                _btnTrial.Text = "Evaluate"
            Else
                _btnTrial.Text = "Continue Free Trial"
            End If

            _btnTrial.Enabled = True
        End If

        If Countdown <> 1 Then
            Countdown -= 1
            _btnTrial.Text = "Wait... (" & Countdown.ToString & ")"
        End If
    End Sub

    Private Sub _btnTrial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnTrial.Click
        frmWizard.Show()
        HideMe(sender, Nothing)
    End Sub

    ''' <summary>
    ''' The form is hidden rather than closed, so it stays loaded.
    ''' </summary>
    Private Sub HideMe(ByVal sender As Object, ByVal e As EventArgs)
        Me.Visible = False
    End Sub

    Private Sub _btnBuyNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnBuyNow.Click
        Process.Start("http://store.example/products/commercial-use/")
    End Sub

    ''' <summary>
    ''' The 16-byte MD5 of pass is copied into a 32-byte key at offsets 0 and 15. The text is then
    ''' encrypted as ASCII with ECB mode and the default padding. For example, "30" fills one
    ''' 16-byte block and becomes 24 Base64 characters. Any exception returns Nothing.
    ''' </summary>
    Public Shared Function AES_Encrypt(ByVal input As String, ByVal pass As String) As String
        Dim AES As New RijndaelManaged
        Dim Output As String = ""

        Try
            Dim hash(31) As Byte
            Dim temp As Byte() = GenerateMD5Hash(pass)

            Array.Copy(temp, 0, hash, 0, 16)
            Array.Copy(temp, 0, hash, 15, 16)
            AES.Key = hash
            AES.Mode = CipherMode.ECB

            Dim DESEncrypter As ICryptoTransform = AES.CreateEncryptor
            Dim Buffer As Byte() = Encoding.ASCII.GetBytes(input)

            Output = Convert.ToBase64String(DESEncrypter.TransformFinalBlock(Buffer, 0, Buffer.Length))

            Return Output
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' This mirrors AES_Encrypt with the same key layout, so only the same pass recovers the text.
    ''' Malformed Base64, or a padding error from the wrong key, ends in the Catch and returns
    ''' Nothing.
    ''' </summary>
    Public Shared Function AES_Decrypt(ByVal input As String, ByVal pass As String) As String
        Dim AES As New RijndaelManaged
        Dim Output As String = ""

        Try
            Dim hash(31) As Byte
            Dim temp As Byte() = GenerateMD5Hash(pass)

            Array.Copy(temp, 0, hash, 0, 16)
            Array.Copy(temp, 0, hash, 15, 16)
            AES.Key = hash
            AES.Mode = CipherMode.ECB

            Dim DESDecrypter As ICryptoTransform = AES.CreateDecryptor
            Dim Buffer As Byte() = Convert.FromBase64String(input)

            Output = Encoding.ASCII.GetString(DESDecrypter.TransformFinalBlock(Buffer, 0, Buffer.Length))

            Return Output
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The text is hashed as ASCII, so non-ASCII characters become "?" before hashing. The result
    ''' is always 16 bytes.
    ''' </summary>
    Public Shared Function GenerateMD5Hash(ByVal SourceText As String) As Byte()
        Dim Ue As New ASCIIEncoding()
        Dim ByteSourceText As Byte() = Ue.GetBytes(SourceText)
        Dim Md5 As New MD5CryptoServiceProvider()
        Return Md5.ComputeHash(ByteSourceText)
    End Function

    ''' <summary>
    ''' Releasing the mouse capture and posting a non-client button-down on the caption lets Windows
    ''' drag this borderless form.
    ''' </summary>
    Private Sub frmStart_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        Application.DoEvents()
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    ''' <summary>
    ''' The labels repeat the same drag code, so pressing the mouse on them also moves the form.
    ''' </summary>
    Private Sub _lblDescription_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _lblDescription.MouseDown
        Application.DoEvents()
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    Private Sub _lblTitle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _lblTitle.MouseDown
        Application.DoEvents()
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    ''' <summary>
    ''' The background image marks whether the window is active, and Refresh repaints it
    ''' immediately.
    ''' </summary>
    Private Sub frmStart_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.BackgroundImage = My.Resources.selected
        MyBase.Refresh()
    End Sub

    Private Sub frmStart_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        Me.BackgroundImage = My.Resources.deselected
    End Sub
End Class
