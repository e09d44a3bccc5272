' Lets the user pick a key size in bits for one cipher and writes it back to that cipher's shared
' size variable. The caller sets the shared CSP index, and the block-cipher radio button on
' frmWizard decides whether it names a block cipher or a stream cipher. Load turns that index into
' a minimum, maximum and step for _numKeySize and shows the cipher's stored size. Every change of
' the control is copied into Keysize, and OK writes it to the matching variable, resynchronises
' frmAdvancedSettings and decides whether that form's Save button should be enabled. Cancel closes
' without writing anything.
Imports ComponentFactory.Krypton.Toolkit

Public Class frmKeySize
    ''' <summary>
    ''' Index of the chosen cipher, 0 to 19 among block ciphers or 0 to 6 among stream ciphers. Load
    ''' and OK both map it through the same radio button on frmWizard, so they agree only while that
    ''' radio button keeps its state.
    ''' </summary>
    Public Shared CSP As Short
    ''' <summary>
    ''' Step between selectable sizes. It is not set for fixed-size ciphers, where minimum equals
    ''' maximum and the control can hold only one value anyway.
    ''' </summary>
    Dim Increment As Short = 0
    Dim additionalvalue As Short = 0
    ''' <summary>
    ''' Last value shown by the control, kept current by the ValueChanged handler; this is what OK
    ''' stores.
    ''' </summary>
    Dim Keysize As Short = 0
    ''' <summary>
    ''' The cipher's stored size, read by Load and used as the control's starting value.
    ''' </summary>
    Dim initialkeysize As Short = 0

 
    Private Sub frmKeySize_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lengthmin As Short = 0
        Dim lengthmax As Short = 0
        ' In the block branch keyspace equals the number of sizes the control offers, (max - min)
        ' / Increment + 1. Blowfish gives (448 - 8) / 8 + 1 = 56 and AES gives (256 - 128) / 64 +
        ' 1 = 3.
        Dim keyspace As Short = 0
        Dim code As Short = 0
        ' True selects the block-cipher table and False the stream-cipher table, so the same CSP
        ' value means a different cipher in each. Neither Select has a Case Else, so an unmatched
        ' index leaves min and max at 0.
        If frmWizard._kcmrbBlockCipher.Checked = True Then
            Select Case CSP
                Case 0
                    lengthmin = 128
                    lengthmax = 256
                    ' 128 to 256 in steps of 64 offers exactly 128, 192 and 256.
                    Increment = 64
                    code = 1
                    keyspace = 3
                    initialkeysize = AES
                Case 1 'AESLite
                    lengthmin = 128
                    lengthmax = 256
                    Increment = 64
                    code = 1
                    keyspace = 3
                    initialkeysize = AESLite
                Case 2 'Blowfish
                    lengthmin = 8 'Bits
                    lengthmax = 448 'Bits
                    ' Steps of 8 bits keep every choice a whole number of bytes, from 1 byte up to
                    ' 56 bytes.
                    Increment = 8
                    code = 1
                    keyspace = 56
                    initialkeysize = Blowfish
                Case 3 'Camellia
                    lengthmin = 128
                    lengthmax = 256
                    Increment = 64
                    code = 1
                    keyspace = 3
                    initialkeysize = Camellia
                Case 4 'CamelliaLite
                    lengthmin = 128
                    lengthmax = 256
                    Increment = 64
                    code = 1
                    keyspace = 3
                    initialkeysize = CamelliaLite
                Case 5 'CAST5
                    lengthmin = 8
                    lengthmax = 128
                    Increment = 8
                    code = 1
                    keyspace = 16
                    initialkeysize = CAST5
                Case 6 'CAST6
                    lengthmin = 8
                    lengthmax = 256
                    Increment = 8
                    code = 1
                    keyspace = 32
                    initialkeysize = CAST6
                ' A cipher with one key size has the control fixed at that size, so OK stores it
                ' again.
                Case 7 'DES
                    lengthmin = 64
                    lengthmax = 64
                    initialkeysize = 64
                Case 8 'DESede
                    lengthmin = 128
                    ' 128 to 192 in steps of 64 leaves only two choices, 128 and 192.
                    lengthmax = 192
                    Increment = 64
                    code = 1
                    keyspace = 2
                    initialkeysize = DESede
                Case 9 'GOST
                    lengthmin = 256
                    lengthmax = 256
                    initialkeysize = 256
                Case 10 'Noekeon
                    lengthmin = 128
                    lengthmax = 128
                    initialkeysize = 128
                Case 11 'RC2
                    lengthmin = 8
                    lengthmax = 1024
                    Increment = 8
                    code = 1
                    keyspace = 128
                    initialkeysize = RC2
                Case 12 'RC5
                    lengthmin = 8
                    lengthmax = 128
                    Increment = 8
                    code = 1
                    keyspace = 16
                    initialkeysize = RC5
                Case 13 'RC6
                    lengthmin = 8
                    lengthmax = 2048
                    Increment = 8
                    code = 1
                    keyspace = 256
                    initialkeysize = RC6
                Case 14 'SEED
                    lengthmin = 128
                    lengthmax = 128
                    initialkeysize = 128
                Case 15 'Serpent
                    lengthmin = 128
                    lengthmax = 256
                    Increment = 64
                    code = 1
                    keyspace = 3
                    initialkeysize = Serpent
                Case 16 'Skipjack
                    lengthmin = 8
                    lengthmax = 128
                    Increment = 8
                    code = 1
                    keyspace = 16
                    initialkeysize = Skipjack
                Case 17 'TEA
                    lengthmin = 128
                    lengthmax = 128
                    initialkeysize = 128
                Case 18 'XTEA
                    lengthmin = 128
                    lengthmax = 128
                    initialkeysize = 128
                Case 19 'Twofish
                    lengthmin = 128
                    lengthmax = 256
                    Increment = 64
                    code = 1
                    keyspace = 3
                    initialkeysize = Twofish
            End Select
        Else
            Select Case CSP
                Case 0 'ARC4
                    ' Starts at 40 rather than 8, so the choices run 40, 48, 56 and on up to 2048.
                    lengthmin = 40
                    lengthmax = 2048
                    Increment = 8
                    code = 1
                    keyspace = 3
                    initialkeysize = ARC4
                Case 1 'HC128
                    lengthmin = 128
                    lengthmax = 128
                    initialkeysize = 128
                Case 2 'HC256
                    lengthmin = 256
                    lengthmax = 256
                    initialkeysize = 256
                Case 3 'VMPCKSA3
                    lengthmin = 8
                    lengthmax = 6144
                    Increment = 8
                    code = 1
                    keyspace = 3
                    initialkeysize = VMPCKSA3
                Case 4 'VMPC
                    lengthmin = 8
                    lengthmax = 6144
                    Increment = 8
                    code = 1
                    keyspace = 3
                    initialkeysize = VMPC
                Case 5 'ISAAC
                    lengthmin = 32
                    lengthmax = 8192
                    Increment = 8
                    code = 1
                    keyspace = 3
                    initialkeysize = ISAAC
                Case 6 'Salsa20
                    lengthmin = 128
                    lengthmax = 256
                    ' A step of 128 between 128 and 256 leaves only 128 and 256.
                    Increment = 128
                    code = 1
                    keyspace = 3
                    initialkeysize = Salsa20
            End Select
        End If
        additionalvalue = lengthmin - Increment
        ' Minimum and Maximum are set before Value because the NumericUpDown Value setter throws
        ' ArgumentOutOfRangeException for anything outside the current range.
        _numKeySize.Minimum = lengthmin
        _numKeySize.Maximum = lengthmax
        _numKeySize.Increment = Increment
        _numKeySize.Value = lengthmin
        ' The stored size must lie inside the range just set. Keysize picks it up only through the
        ' ValueChanged handler, so what OK later stores is whatever these assignments leave in the
        ' control.
        _numKeySize.Value = initialkeysize
    End Sub
    ''' <summary>
    ''' The background swaps between two images to show whether this window has focus.
    ''' </summary>
    Private Sub MyBase_DeActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Me.BackgroundImage = My.Resources.deselected
    End Sub
    Private Sub MyBase_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Me.BackgroundImage = My.Resources.selected
        ' Repaints at once so the selected image shows without waiting for the next paint cycle.
        Me.Refresh()
    End Sub
    Private Sub _btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnOK.Click
        If frmWizard._kcmrbBlockCipher.Checked = True Then
            ' An index with no matching case stores nothing, but the rest of the handler still
            ' runs.
            Select Case CSP
                Case 0 'AES
                    AES = Keysize
                Case 1 'AESLite
                    AESLite = Keysize
                Case 2 'Blowfish
                    Blowfish = Keysize
                Case 3 'Camellia
                    Camellia = Keysize
                Case 4 'CamelliaLite
                    CamelliaLite = Keysize
                Case 5 'CAST5
                    CAST5 = Keysize
                Case 6 'CAST6
                    CAST6 = Keysize
                Case 7 'DES
                    DES = Keysize
                Case 8 'DESede
                    DESede = Keysize
                Case 9 'GOST
                    GOST = Keysize
                Case 10 'Noekeon
                    Noekeon = Keysize
                Case 11 'RC2
                    RC2 = Keysize
                Case 12 'RC5
                    RC5 = Keysize
                Case 13 'RC6
                    RC6 = Keysize
                Case 14 'SEED
                    SEED = Keysize
                Case 15 'Serpent
                    Serpent = Keysize
                Case 16 'Skipjack
                    Skipjack = Keysize
                Case 17 'TEA
                    TEA = Keysize
                Case 18 'XTEA
                    XTEA = Keysize
                Case 19 'Twofish
                    Twofish = Keysize
            End Select
            ' The size variable is written before LoadAlgorithmscbx and before the settings
            ' comparison below, so anything they read sees the new size. The cipher is then
            ' reselected by index in the advanced block-cipher list.
            LoadAlgorithmscbx()
            frmAdvancedSettings._cbxCSP_v4.SelectedIndex = CSP
        Else
            Select Case CSP
                Case 0 'ARC4
                    ARC4 = Keysize
                Case 1 'HC128
                    HC128 = Keysize
                Case 2 'HC256
                    HC256 = Keysize
                Case 3 'VMPCKSA3
                    VMPCKSA3 = Keysize
                Case 4 'VMPC
                    VMPC = Keysize
                Case 5 'ISAAC
                    ISAAC = Keysize
                Case 6 'Salsa20
                    Salsa20 = Keysize
            End Select
            LoadAlgorithmscbx()
            ' Same resynchronisation for the stream-cipher list on frmAdvancedSettings.
            frmAdvancedSettings._cbxOTPCSP.SelectedIndex = CSP
        End If
        ' Save is disabled only when every saved setting equals its control. VB's And does not
        ' short-circuit, so every setting is read and parsed even after the first mismatch.
        Try
            Dim tmpSetting As New clsAppSettings(clsAppSettings.Config.PrivateFile)
            ' In zip mode only the zip cipher, compression and file-handling settings are
            ' compared. Cipher, iteration and salt settings play no part.
            If frmWizard.ZipArchive = True Then
                If Short.Parse(tmpSetting.GetSetting("ZipCSP")) = frmAdvancedSettings._cbxZCSP.SelectedIndex And _
                   Short.Parse(tmpSetting.GetSetting("CompressionLevel")) = frmAdvancedSettings._cbxCompressionLevel.SelectedIndex And _
                   Short.Parse(tmpSetting.GetSetting("Method")) = frmAdvancedSettings._cbxMethod.SelectedIndex And _
                   Short.Parse(tmpSetting.GetSetting("Split")) = frmAdvancedSettings._cbxSplit.SelectedIndex And _
                   Boolean.Parse(tmpSetting.GetSetting("Delete")) = frmAdvancedSettings._chkDelete.Checked And _
                   Boolean.Parse(tmpSetting.GetSetting("WipeFreeSpace")) = frmAdvancedSettings._chkWipeFreeSpace.Checked And _
                   Boolean.Parse(tmpSetting.GetSetting("Overwrite")) = frmAdvancedSettings._chkOverwrite.Checked Then
                    frmAdvancedSettings._cmdSave.Enabled = False
                Else
                    frmAdvancedSettings._cmdSave.Enabled = True
                End If
            Else
                ' A SYK that is neither block nor stream cipher leaves the Save button as it was.
                If frmAdvancedSettings.SYK = SymetricKeyType.BlockCipher Then ' Compare settings to see if should have save option enabled
                    ' Besides all these control values, MatchKeysizes must also return True for
                    ' Save to stay disabled.
                    If Short.Parse(tmpSetting.GetSetting("CSP_v4")) = frmAdvancedSettings._cbxCSP_v4.SelectedIndex And _
                    Short.Parse(tmpSetting.GetSetting("PaddingScheme_v4")) = frmAdvancedSettings._cbxPaddingScheme_v4.SelectedIndex And _
                    Short.Parse(tmpSetting.GetSetting("HashAlgorithm_v4")) = frmAdvancedSettings._cbxHashAlgorithm_v4.SelectedIndex And _
                    Short.Parse(tmpSetting.GetSetting("CipherMode_v4")) = frmAdvancedSettings._cbxCipherMode_v4.SelectedIndex And _
                    Short.Parse(tmpSetting.GetSetting("CompressionLevel")) = frmAdvancedSettings._cbxCompressionLevel.SelectedIndex And _
                    Short.Parse(tmpSetting.GetSetting("Method")) = frmAdvancedSettings._cbxMethod.SelectedIndex And _
                    Short.Parse(tmpSetting.GetSetting("Split")) = frmAdvancedSettings._cbxSplit.SelectedIndex And _
                    Boolean.Parse(tmpSetting.GetSetting("Delete")) = frmAdvancedSettings._chkDelete.Checked And _
                    Boolean.Parse(tmpSetting.GetSetting("WipeFreeSpace")) = frmAdvancedSettings._chkWipeFreeSpace.Checked And _
                    Boolean.Parse(tmpSetting.GetSetting("Overwrite")) = frmAdvancedSettings._chkOverwrite.Checked And _
                    Short.Parse(tmpSetting.GetSetting("Iterations")) = frmAdvancedSettings._numKeyIterations.Value And _
                    Short.Parse(tmpSetting.GetSetting("Salt_Length")) = frmAdvancedSettings._numSaltLegnth.Value _
                    And MatchKeysizes() = True Then
                        frmAdvancedSettings._cmdSave.Enabled = False
                    Else
                        frmAdvancedSettings._cmdSave.Enabled = True
                    End If
                ElseIf frmAdvancedSettings.SYK = SymetricKeyType.StreamCipher Then
                    ' For stream ciphers the block-cipher lists are skipped. The OTP cipher and
                    ' OTP hash lists are compared instead.
                    If Short.Parse(tmpSetting.GetSetting("CompressionLevel")) = frmAdvancedSettings._cbxCompressionLevel.SelectedIndex And _
                    Short.Parse(tmpSetting.GetSetting("Method")) = frmAdvancedSettings._cbxMethod.SelectedIndex And _
                    Short.Parse(tmpSetting.GetSetting("Split")) = frmAdvancedSettings._cbxSplit.SelectedIndex And _
                    Boolean.Parse(tmpSetting.GetSetting("Delete")) = frmAdvancedSettings._chkDelete.Checked And _
                    Boolean.Parse(tmpSetting.GetSetting("WipeFreeSpace")) = frmAdvancedSettings._chkWipeFreeSpace.Checked And _
                    Boolean.Parse(tmpSetting.GetSetting("Overwrite")) = frmAdvancedSettings._chkOverwrite.Checked And _
                    Short.Parse(tmpSetting.GetSetting("Iterations")) = frmAdvancedSettings._numKeyIterations.Value And _
                    Short.Parse(tmpSetting.GetSetting("Salt_Length")) = frmAdvancedSettings._numSaltLegnth.Value And _
                    Short.Parse(tmpSetting.GetSetting("CSP_OTP")) = frmAdvancedSettings._cbxOTPCSP.SelectedIndex And _
                    Short.Parse(tmpSetting.GetSetting("HashAlgorithm_v4")) = frmAdvancedSettings._cbxHashAlgorithmOTP.SelectedIndex _
                     And MatchKeysizes() = True Then
                        frmAdvancedSettings._cmdSave.Enabled = False
                    Else
                        frmAdvancedSettings._cmdSave.Enabled = True
                    End If
                End If
            End If
        Catch ex As Exception
            ' A missing or malformed setting makes Short.Parse or Boolean.Parse throw. The message
            ' is shown, RemoveSettings runs, and End then stops the whole application, so Me.Close
            ' below is not reached on this path.
            KryptonMessageBox.Show(ex.Message, "Encryption Wizard", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            RemoveSettings()
            End
        End Try
        ' Reached only after the comparison completes without an exception.
        Me.Close()
    End Sub

    Private Sub _btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnHelp.Click
        ' Opens the contact page under the shared Webpage address in the default browser.
        System.Diagnostics.Process.Start(Webpage & "contact/")
    End Sub

    Private Sub _btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnCancel.Click
        ' No cipher variable is written, so the size chosen here is discarded.
        Me.Close()
    End Sub

    Private Sub _numKeySize_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _numKeySize.ValueChanged
        ' Only place Keysize changes. It also runs when Load or the Set Max and Set Min links
        ' assign Value and the value actually changes. The largest maximum, 8192, fits in a Short.
        Keysize = _numKeySize.Value
    End Sub
    Private Sub frmKeySize_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        ' DoEvents flushes pending messages and ReleaseCapture drops the capture the click took.
        ' The WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat the press as one on a title
        ' bar, so dragging the form body moves the window.
        Application.DoEvents()
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
    Private Sub _pnlBottom_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _pnlBottom.MouseDown
        ' Same drag behaviour for the bottom panel, which would otherwise take the mouse press
        ' itself.
        Application.DoEvents()
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
    Private Sub _lblDescription_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _lblDescription.MouseDown
        ' Same drag behaviour when the press lands on the description label.
        Application.DoEvents()
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
    Private Sub _lblCurrentKeySize_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _lblCurrentKeySize.MouseDown
        ' Same drag behaviour when the press lands on the current key size label.
        Application.DoEvents()
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    Private Sub _lblSetMax_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _lblSetMax.LinkClicked
        ' Jumps to the top of the range, for example 8192 for ISAAC, and ValueChanged updates
        ' Keysize.
        _numKeySize.Value = _numKeySize.Maximum
    End Sub

    Private Sub _lblSetMin_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _lblSetMin.LinkClicked
        ' Jumps to the bottom of the range, for example 40 for ARC4, and ValueChanged updates
        ' Keysize.
        _numKeySize.Value = _numKeySize.Minimum
    End Sub
End Class
