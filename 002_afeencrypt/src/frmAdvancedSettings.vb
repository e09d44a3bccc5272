' Lets the user adjust cipher, hash, compression, splitting and deletion options and keeps them in
' step with values stored through clsAppSettings. Load copies the controls into private snapshot
' fields, so Cancel or closing the window can put them back, while OK only hides the form. Each
' control change calls EnableDisable_SaveButton, which compares the controls with the stored
' settings and enables Save only when something differs; Save writes the values and disables
' itself. Which controls count depends on frmWizard.ZipArchive and the shared SYK value. Several
' handlers also push the selection straight into outside variables such as Zip_Algorithm,
' CompressionLevel, DCMethod, SplitOption and WipeMode.
Imports ComponentFactory.Krypton.Toolkit

Public Class frmAdvancedSettings

    ''' <summary>
    ''' Shared, so one value serves every instance; Load, Save and EnableDisable_SaveButton branch
    ''' on it to pick the block-cipher or stream-cipher controls.
    ''' </summary>
    Public Shared SYK As SymetricKeyType
    ''' <summary>
    ''' Combo-box snapshot fields, filled on Load and written back to the controls by Cancel.
    ''' </summary>
    Private CSP_v4, CSP_OTP, ZipCSP, KeySize, CipherMode_v3, Ciphermode_v4, PaddingScheme_v3, PaddingScheme_v4, HashAlgorithm_v3, HashAlgorithm_v4, Compression, Method, Split As Int16
    ''' <summary>
    ''' Check-box snapshot fields for the deletion chain, restored by Cancel.
    ''' </summary>
    Private Delete, Overwrite, WipeFreeSpace As Boolean
    ''' <summary>
    ''' Numeric snapshot fields; CShort on Load throws if a control value is outside the Short
    ''' range.
    ''' </summary>
    Private Iterations, SaltLength As Short

    Public KeyStretchingEnabled As Boolean
    Private InternalcdbEnabled As Boolean
    Public Shared Zip As Boolean = False
    Public Shared SKT As Boolean = True


    ''' <summary>
    ''' There are two Deactivate and two Activated handlers; both of each pair run, and between them
    ''' they recolour the form, the bottom panel and the tab control.
    ''' </summary>
    Private Sub frmAdvancedSettings_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        _pnlBottom.BackgroundImage = My.Resources.deselected
        BackgroundImage = My.Resources.deselected
    End Sub

    Private Sub frmAdvancedSettings_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        _pnlBottom.BackgroundImage = My.Resources.selected
        BackgroundImage = My.Resources.selected
        Refresh()
    End Sub

    ''' <summary>
    ''' Load runs only on the first Show, because the form is hidden rather than closed, so this
    ''' snapshot is taken once per form instance.
    ''' </summary>
    Private Sub frmAdvancedSettings_Load(sender As Object, e As EventArgs) Handles Me.Load
        ZipCSP = CShort(_cbxZCSP.SelectedIndex)
        CSP_v4 = CShort(_cbxCSP_v4.SelectedIndex)
        CSP_OTP = CShort(_cbxOTPCSP.SelectedIndex)
        Ciphermode_v4 = CShort(_cbxCipherMode_v4.SelectedIndex)
        PaddingScheme_v4 = CShort(_cbxPaddingScheme_v4.SelectedIndex)
        HashAlgorithm_v4 = CShort(_cbxHashAlgorithm_v4.SelectedIndex)
        Compression = CShort(_cbxCompressionLevel.SelectedIndex)
        Method = CShort(_cbxMethod.SelectedIndex)
        Split = CShort(_cbxSplit.SelectedIndex)
        Delete = _chkDelete.Checked
        Overwrite = _chkOverwrite.Checked
        WipeFreeSpace = _chkWipeFreeSpace.Checked
        Iterations = CShort(_numKeyIterations.Value)
        SaltLength = CShort(_numSaltLegnth.Value)
        ' Paired with RestoreKeysizes in Cancel, so key sizes join the same snapshot-and-restore
        ' cycle as the other controls.
        BackUpKeysizes()

        _ctc.SelectedIndex = 0
        ' The passwords tab is added only if absent, and only for a block cipher outside zip mode;
        ' the OTP handler may later remove or re-add it.
        If _ctc.TabPages.Contains(_tpPasswords) = False And SYK = SymetricKeyType.BlockCipher And frmWizard.ZipArchive = False Then
            _ctc.TabPages.Add(_tpPasswords)
        End If
        ' Sets the initial Save state, so Save starts disabled when the controls already match the
        ' stored settings.
        EnableDisable_SaveButton()
        _btnOK.Select()
    End Sub

    Private Sub MyBase_DeActivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        _ctc.BackgroundImage = My.Resources.deselected
        _pnlBottom.BackgroundImage = My.Resources.deselected
    End Sub

    Private Sub MyBase_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        _ctc.BackgroundImage = My.Resources.selected
        _pnlBottom.BackgroundImage = My.Resources.selected
    End Sub

    ''' <summary>
    ''' Restoring each index fires that control's change handler, so the outside variables and the
    ''' Save button also return to the snapshot state. The CSP box is restored before cipher mode
    ''' because changing the CSP rebuilds the cipher-mode list and would overwrite an earlier
    ''' restore.
    ''' </summary>
    Private Sub _btnCancel_Click(sender As Object, e As EventArgs) Handles _btnCancel.Click
        Hide()
        RestoreKeysizes()
        _cbxZCSP.SelectedIndex = ZipCSP
        _cbxCSP_v4.SelectedIndex = CSP_v4
        _cbxOTPCSP.SelectedIndex = CSP_OTP
        _cbxPaddingScheme_v4.SelectedIndex = PaddingScheme_v4
        _cbxCipherMode_v4.SelectedIndex = Ciphermode_v4
        _cbxHashAlgorithm_v4.SelectedIndex = HashAlgorithm_v4
        ' The OTP hash box takes the v4 snapshot because the two hash boxes mirror each other's
        ' selection.
        _cbxHashAlgorithmOTP.SelectedIndex = HashAlgorithm_v4
        _cbxCompressionLevel.SelectedIndex = Compression
        _cbxMethod.SelectedIndex = Method
        _cbxSplit.SelectedIndex = Split
        _chkDelete.Checked = Delete
        _chkOverwrite.Checked = Overwrite
        _chkWipeFreeSpace.Checked = WipeFreeSpace
        _numKeyIterations.Value = CType(Iterations, Decimal)
        _numSaltLegnth.Value = CType(SaltLength, Decimal)
    End Sub

    Private Sub _btnOK_Click(sender As Object, e As EventArgs) Handles _btnOK.Click
        Hide()
    End Sub

    ''' <summary>
    ''' Closing is cancelled and routed through Cancel, so the form survives hidden and its controls
    ''' and snapshot fields carry over to the next showing.
    ''' </summary>
    Private Sub frmAdvancedSettings_FormClosing(sender As Object, e As Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        e.Cancel = True
        _btnCancel.PerformClick()
    End Sub

    Private Sub _cbxZCSP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _cbxZCSP.SelectedIndexChanged
        EnableDisable_SaveButton()
        Try
            ' If this assignment throws, the catch shows the message, calls RemoveSettings and
            ' then End stops the whole application; the other handlers here handle errors the same
            ' way.
            Zip_Algorithm = CType(_cbxZCSP.SelectedIndex, Short)
        Catch ex As Exception
            KryptonMessageBox.Show(ex.Message, "Encryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Error)
            RemoveSettings()
            End
        End Try
    End Sub

    Private Sub _cmbCSP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _cbxCSP_v4.SelectedIndexChanged
        EnableDisable_SaveButton()
        Try
            Dim LastSetting As New clsAppSettings(clsAppSettings.Config.PrivateFile)
            ' Captured before Items.Clear, because clearing the list resets the selection to -1
            ' and fires the cipher-mode handler.
            Dim LastCipherMode As Short = CType(_cbxCipherMode_v4.SelectedIndex, Short)
            Select Case CType(_cbxCSP_v4.SelectedIndex, Short)
                ' These CSP indexes get five cipher modes; the next group also gets GOFB as a
                ' sixth. An index in neither list leaves the current list untouched.
                Case 0, 1, 3, 4, 6, 10, 13, 14, 15, 19
                    _cbxCipherMode_v4.Items.Clear()
                    _cbxCipherMode_v4.Items.Add("CBC (Cipher Block Chaining)")
                    _cbxCipherMode_v4.Items.Add("CFB (Cipher Feedback)")
                    _cbxCipherMode_v4.Items.Add("OFB (Output Feedback)")
                    _cbxCipherMode_v4.Items.Add("SIC (Counter)")
                    _cbxCipherMode_v4.Items.Add("OpenPGP-CFB")
                Case 2, 5, 7, 8, 9, 11, 12, 16, 17, 18
                    _cbxCipherMode_v4.Items.Clear()
                    _cbxCipherMode_v4.Items.Add("CBC (Cipher Block Chaining)")
                    _cbxCipherMode_v4.Items.Add("CFB (Cipher Feedback)")
                    _cbxCipherMode_v4.Items.Add("OFB (Output Feedback)")
                    _cbxCipherMode_v4.Items.Add("SIC (Counter)")
                    _cbxCipherMode_v4.Items.Add("OpenPGP-CFB")
                    _cbxCipherMode_v4.Items.Add("GOFB (Output Feedback)")
            End Select


            ' Example: with GOFB (index 5) selected, switching to CSP 0 leaves only five items, so
            ' index 5 throws. The code then tries the stored CipherMode_v4, and if that is
            ' missing, unparsable or out of range, falls back to 0.
            Try
                _cbxCipherMode_v4.SelectedIndex = LastCipherMode
            Catch
                Try
                    _cbxCipherMode_v4.SelectedIndex = Short.Parse(LastSetting.GetSetting("CipherMode_v4"))
                Catch
                    _cbxCipherMode_v4.SelectedIndex = 0
                End Try
            End Try

        Catch ex As Exception
            KryptonMessageBox.Show(ex.Message, "Encryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Error)
            RemoveSettings()
            End
        End Try
    End Sub

    Private Sub _cbxPaddingScheme_v4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _cbxPaddingScheme_v4.SelectedIndexChanged
        EnableDisable_SaveButton()
    End Sub

    Private Sub _cbxCipherMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _cbxCipherMode_v4.SelectedIndexChanged
        EnableDisable_SaveButton()
    End Sub
    Private Sub _cbxHashAlgorithm_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _cbxHashAlgorithm_v4.SelectedIndexChanged
        EnableDisable_SaveButton()
        ' Setting the OTP box fires its handler, which sets this box back to the same index;
        ' because the value does not change, no further event fires and the mirroring stops there.
        _cbxHashAlgorithmOTP.SelectedIndex = _cbxHashAlgorithm_v4.SelectedIndex
    End Sub

    Private Sub _cbxCompressionLevel_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _cbxCompressionLevel.SelectedIndexChanged
        EnableDisable_SaveButton()
        Try
            CompressionLevel = CType(_cbxCompressionLevel.SelectedIndex, Short)
        Catch ex As Exception
            KryptonMessageBox.Show(ex.Message, "Encryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Error)
            RemoveSettings()
            End
        End Try
    End Sub

    Private Sub _cbxMethod_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _cbxMethod.SelectedIndexChanged
        EnableDisable_SaveButton()
        Try
            DCMethod = CType(_cbxMethod.SelectedIndex, Short)
        Catch ex As Exception
            KryptonMessageBox.Show(ex.Message, "Encryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Error)
            RemoveSettings()
            End
        End Try
    End Sub

    Private Sub _cbxSplit_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _cbxSplit.SelectedIndexChanged
        EnableDisable_SaveButton()
        Try
            SplitOption = CType(_cbxSplit.SelectedIndex, Short)
        Catch ex As Exception
            KryptonMessageBox.Show(ex.Message, "Encryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Error)
            RemoveSettings()
            End
        End Try
    End Sub

    ''' <summary>
    ''' Delete, Overwrite and WipeFreeSpace form a chain in which each box is enabled only while the
    ''' one above it is checked. Unchecking Delete clears Overwrite, whose handler in turn clears
    ''' WipeFreeSpace.
    ''' </summary>
    Private Sub _chkDelete_CheckedChanged(sender As Object, e As EventArgs) Handles _chkDelete.CheckedChanged
        EnableDisable_SaveButton()
        If _chkDelete.Checked = True Then
            WipeMode = 0
            _chkOverwrite.Enabled = True
        Else
            _chkOverwrite.Checked = False
            _chkOverwrite.Enabled = False
        End If
    End Sub

    Private Sub _chkOverwrite_CheckedChanged(sender As Object, e As EventArgs) Handles _chkOverwrite.CheckedChanged
        EnableDisable_SaveButton()
        If _chkOverwrite.Checked = True Then
            ' The wipe-mode index is shifted by one so that 0 means no overwrite; for example,
            ' deletion-options index 0 gives WipeMode 1.
            WipeMode = frmDeletionOptions._cbxWipeMode.SelectedIndex + 1
        Else
            WipeMode = 0
        End If

        If _chkOverwrite.Checked = True Then
            _chkWipeFreeSpace.Enabled = True
        Else
            _chkWipeFreeSpace.Checked = False
            _chkWipeFreeSpace.Enabled = False
        End If

    End Sub

    Private Sub _chkWipeFreeSpace_CheckedChanged(sender As Object, e As EventArgs) Handles _chkWipeFreeSpace.CheckedChanged
        EnableDisable_SaveButton()
    End Sub

    ''' <summary>
    ''' Writes the current controls to the private settings file in the same keys that
    ''' EnableDisable_SaveButton later reads back.
    ''' </summary>
    Private Sub _cmdSave_Execute(sender As Object, e As EventArgs) Handles _cmdSave.Execute
        Try
            Dim LastSetting As New clsAppSettings(clsAppSettings.Config.PrivateFile)
            ' SYK picks the branch here, as in EnableDisable_SaveButton. Both hash
            ' boxes are stored under the single key HashAlgorithm_v4. Iterations and salt length
            ' are saved only outside zip mode.
            If frmWizard.ZipArchive = True Then
                LastSetting.SaveSetting("ZipCSP", CStr(_cbxZCSP.SelectedIndex))
            Else
                If SYK = SymetricKeyType.BlockCipher Then
                    LastSetting.SaveSetting("CSP_v4", CStr(_cbxCSP_v4.SelectedIndex))
                    LastSetting.SaveSetting("HashAlgorithm_v4", CStr(_cbxHashAlgorithm_v4.SelectedIndex))
                    LastSetting.SaveSetting("CipherMode_v4", CStr(_cbxCipherMode_v4.SelectedIndex))
                    LastSetting.SaveSetting("PaddingScheme_v4", CStr(_cbxPaddingScheme_v4.SelectedIndex))
                Else
                    LastSetting.SaveSetting("CSP_OTP", CStr(_cbxOTPCSP.SelectedIndex))
                    LastSetting.SaveSetting("HashAlgorithm_v4", CStr(_cbxHashAlgorithmOTP.SelectedIndex))
                End If
                LastSetting.SaveSetting("Iterations", CStr(_numKeyIterations.Value))
                LastSetting.SaveSetting("Salt_Length", CStr(_numSaltLegnth.Value))
            End If
            LastSetting.SaveSetting("CompressionLevel", CStr(_cbxCompressionLevel.SelectedIndex))
            LastSetting.SaveSetting("Method", CStr(_cbxMethod.SelectedIndex))
            LastSetting.SaveSetting("Split", CStr(_cbxSplit.SelectedIndex))
            ' The flags are stored as the strings True and False, because EnableDisable_SaveButton
            ' reads them back with Boolean.Parse.
            If _chkDelete.Checked Then
                LastSetting.SaveSetting("Delete", "True")
            Else
                LastSetting.SaveSetting("Delete", "False")
            End If
            If _chkOverwrite.Checked = True Then
                LastSetting.SaveSetting("Overwrite", "True")
            Else
                LastSetting.SaveSetting("Overwrite", "False")
            End If
            If _chkWipeFreeSpace.Checked = True Then
                LastSetting.SaveSetting("WipeFreeSpace", "True")
            Else
                LastSetting.SaveSetting("WipeFreeSpace", "False")
            End If
            SaveAlgorithmKeysizes()

            ' Once saved, the controls match the stored values, so Save stays disabled until the
            ' next change.
            _cmdSave.Enabled = False
        Catch ex As Exception
            KryptonMessageBox.Show(ex.Message, "Encryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Error)
            RemoveSettings()
            End
        End Try

    End Sub

    Private Sub _btnHelp_Click(sender As Object, e As EventArgs) Handles _btnHelp.Click
        ' Opens the contact page built from Webpage with the system's default handler.
        System.Diagnostics.Process.Start(Webpage & "contact/")
    End Sub

    Private Sub _lnkModDeletionOptions_LinkClicked(sender As Object, e As EventArgs) Handles _lnkModDeletionOptions.LinkClicked
        ' The dimmed backgrounds show the form as inactive. DoEvents lets it repaint before the
        ' modal dialog blocks, and the Activated handlers restore the look when focus returns.
        _pnlBottom.BackgroundImage = My.Resources.deselected
        BackgroundImage = My.Resources.deselected
        System.Windows.Forms.Application.DoEvents()
        frmDeletionOptions.ShowDialog()
    End Sub

    Private Sub _lnkChangeKeySize_v4_LinkClicked_1(sender As Object, e As EventArgs) Handles _lnkChangeKeySize_v4.LinkClicked
        ' The key-size dialog opens only for CSPs that offer more than one size; frmKeySize.CSP
        ' must be set before ShowDialog. An index in neither list does nothing.
        Select Case CType(_cbxCSP_v4.SelectedIndex, Short)
            Case 0, 1, 2, 3, 4, 5, 6, 8, 11, 12, 13, 14, 15, 16, 19
                frmKeySize.CSP = CType(_cbxCSP_v4.SelectedIndex, Short)
                _pnlBottom.BackgroundImage = My.Resources.deselected
                BackgroundImage = My.Resources.deselected
                System.Windows.Forms.Application.DoEvents()
                frmKeySize.ShowDialog()
            Case 7, 9, 10, 17, 18
                KryptonMessageBox.Show("The encryption algorithm that you have selected is only " & _
                                    "available in one keysize.", "Encryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Select
    End Sub

    ''' <summary>
    ''' Compares every relevant control with its stored setting, enabling Save on any difference.
    ''' The conditions use And rather than AndAlso, so every setting is read and parsed; a missing
    ''' or malformed value throws and ends the application through the catch. If SYK is neither
    ''' cipher type, the button is left as it is.
    ''' </summary>
    Private Sub EnableDisable_SaveButton()
        Try
            Dim LastSetting As New clsAppSettings(clsAppSettings.Config.PrivateFile)
            If frmWizard.ZipArchive = True Then
                ' Zip mode checks only the zip CSP, compression, method, split and deletion flags;
                ' cipher settings, iterations and salt length are ignored here, just as Save skips
                ' them.
                If Short.Parse(LastSetting.GetSetting("ZipCSP")) = _cbxZCSP.SelectedIndex And Short.Parse(LastSetting.GetSetting("CompressionLevel")) = _cbxCompressionLevel.SelectedIndex And Short.Parse(LastSetting.GetSetting("Method")) = _cbxMethod.SelectedIndex And Short.Parse(LastSetting.GetSetting("Split")) = _cbxSplit.SelectedIndex And Boolean.Parse(LastSetting.GetSetting("Delete")) = _chkDelete.Checked And Boolean.Parse(LastSetting.GetSetting("WipeFreeSpace")) = _chkWipeFreeSpace.Checked And Boolean.Parse(LastSetting.GetSetting("Overwrite")) = _chkOverwrite.Checked Then
                    _cmdSave.Enabled = False
                Else
                    _cmdSave.Enabled = True
                End If
            Else
                If SYK = SymetricKeyType.BlockCipher Then
                    ' The block-cipher case also requires MatchKeysizes to return True. The
                    ' Short-parsed iterations and salt length are compared with the Decimal values
                    ' of the numeric controls.
                    If (Short.Parse(LastSetting.GetSetting("CSP_v4")) = _cbxCSP_v4.SelectedIndex And Short.Parse(LastSetting.GetSetting("PaddingScheme_v4")) = _cbxPaddingScheme_v4.SelectedIndex And Short.Parse(LastSetting.GetSetting("HashAlgorithm_v4")) = _cbxHashAlgorithm_v4.SelectedIndex And Short.Parse(LastSetting.GetSetting("CipherMode_v4")) = _cbxCipherMode_v4.SelectedIndex And Short.Parse(LastSetting.GetSetting("CompressionLevel")) = _cbxCompressionLevel.SelectedIndex And Short.Parse(LastSetting.GetSetting("Method")) = _cbxMethod.SelectedIndex And Short.Parse(LastSetting.GetSetting("Split")) = _cbxSplit.SelectedIndex And Boolean.Parse(LastSetting.GetSetting("Delete")) = _chkDelete.Checked And Boolean.Parse(LastSetting.GetSetting("WipeFreeSpace")) = _chkWipeFreeSpace.Checked And Boolean.Parse(LastSetting.GetSetting("Overwrite")) = _chkOverwrite.Checked And Short.Parse(LastSetting.GetSetting("Iterations")) = _numKeyIterations.Value And Short.Parse(LastSetting.GetSetting("Salt_Length")) = _numSaltLegnth.Value) And MatchKeysizes() = True Then
                        _cmdSave.Enabled = False
                    Else
                        _cmdSave.Enabled = True
                    End If
                ElseIf SYK = SymetricKeyType.StreamCipher Then
                    ' The stream-cipher case checks the OTP CSP and OTP hash box, but not padding
                    ' or cipher mode; it still reads the shared HashAlgorithm_v4 key.
                    If (Short.Parse(LastSetting.GetSetting("CompressionLevel")) = _cbxCompressionLevel.SelectedIndex And Short.Parse(LastSetting.GetSetting("CSP_OTP")) = _cbxOTPCSP.SelectedIndex And Short.Parse(LastSetting.GetSetting("HashAlgorithm_v4")) = _cbxHashAlgorithmOTP.SelectedIndex And Short.Parse(LastSetting.GetSetting("Method")) = _cbxMethod.SelectedIndex And Short.Parse(LastSetting.GetSetting("Split")) = _cbxSplit.SelectedIndex And Boolean.Parse(LastSetting.GetSetting("Delete")) = _chkDelete.Checked And Boolean.Parse(LastSetting.GetSetting("WipeFreeSpace")) = _chkWipeFreeSpace.Checked And Boolean.Parse(LastSetting.GetSetting("Overwrite")) = _chkOverwrite.Checked And Short.Parse(LastSetting.GetSetting("Iterations")) = _numKeyIterations.Value And Short.Parse(LastSetting.GetSetting("Salt_Length")) = _numSaltLegnth.Value) And MatchKeysizes() = True Then
                        _cmdSave.Enabled = False
                    Else
                        _cmdSave.Enabled = True
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Encryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Error)
            RemoveSettings()
            End
        End Try
    End Sub

    Private Sub _numKeyIterations_ValueChanged(sender As Object, e As EventArgs) Handles _numKeyIterations.ValueChanged
        EnableDisable_SaveButton()
    End Sub

    Private Sub _numSaltLegnth_ValueChanged(sender As Object, e As EventArgs) Handles _numSaltLegnth.ValueChanged
        ' Rounds the salt length up to a multiple of 8. Each increment fires this handler again,
        ' so the nested call finishes the rounding. For example, 13 steps through 14 and 15 to 16,
        ' and the outer loop then finds 16 and stops.
        If _numSaltLegnth.Value Mod 8 <> 0 Then
            Do Until _numSaltLegnth.Value Mod 8 = 0
                _numSaltLegnth.Value += 1
            Loop
        End If
        EnableDisable_SaveButton()
    End Sub

    ''' <summary>
    ''' Releasing the mouse capture and sending a caption hit to the window lets the user drag the
    ''' borderless form by its bottom panel.
    ''' </summary>
    Private Sub _pnlBottom_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _pnlBottom.MouseDown
        System.Windows.Forms.Application.DoEvents()
        ReleaseCapture()
        SendMessage(Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    Private Sub _cbxOTPCSP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _cbxOTPCSP.SelectedIndexChanged
        EnableDisable_SaveButton()
        ' OTP index 7 disables the OTP hash box and removes the passwords tab. Any other index
        ' re-enables the box and re-adds the tab at the end of the tab order.
        If _cbxOTPCSP.SelectedIndex = 7 Then
            _cbxHashAlgorithmOTP.Enabled = False
            If _ctc.TabPages.Contains(_tpPasswords) = True Then
                _ctc.TabPages.Remove(_tpPasswords)
            End If
        Else
            _cbxHashAlgorithmOTP.Enabled = True
            If _ctc.TabPages.Contains(_tpPasswords) = False Then
                _ctc.TabPages.Add(_tpPasswords)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the selection into the v4 hash box, whose handler copies it back and stops once the
    ''' values are equal.
    ''' </summary>
    Private Sub _cbxHashAlgorithmOTP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _cbxHashAlgorithmOTP.SelectedIndexChanged
        EnableDisable_SaveButton()
        _cbxHashAlgorithm_v4.SelectedIndex = _cbxHashAlgorithmOTP.SelectedIndex
    End Sub

    Private Sub _lnkChangeKeySize_OTP_LinkClicked(sender As Object, e As EventArgs) Handles _lnkChangeKeySize_OTP.LinkClicked
        ' Indexes 1 and 2 have a single key size, and 7 has a dynamic one, so only 0 and 3 to 6
        ' open the key-size dialog.
        Select Case CType(_cbxOTPCSP.SelectedIndex, Short)
            Case 0, 3, 4, 5, 6
                frmKeySize.CSP = CType(_cbxOTPCSP.SelectedIndex, Short)
                _pnlBottom.BackgroundImage = My.Resources.deselected
                BackgroundImage = My.Resources.deselected
                System.Windows.Forms.Application.DoEvents()
                frmKeySize.ShowDialog()
            Case 1, 2
                KryptonMessageBox.Show("The encryption algorithm that you have selected is only " & _
                                       "available in one keysize.", "Encryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Case 7
                KryptonMessageBox.Show("The encryption algorithm that you have selected has a dynamic keysize.", "Encryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Select
    End Sub
End Class
