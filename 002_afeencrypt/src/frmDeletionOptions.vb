' Lets the user pick a wipe mode and a repetition count for deletion, in a form that is hidden
' rather than closed so it can be shown again. Wipe and Reps hold the last accepted pair: Load, OK
' and Save set them, and Cancel or a user close puts them back into the controls. Each change to
' either control updates the shared WipeMode or Repetitions value at once, and enables Save only
' while the pair differs from the private settings file. Any failure to read or write that file
' shows the error, calls RemoveSettings and ends the application.
Imports ComponentFactory.Krypton.Toolkit

Public Class frmDeletionOptions

    ''' <summary>
    ''' Last accepted wipe index and repetition count, used by Cancel to roll the controls back.
    ''' </summary>
    Private Wipe, Reps As Int16

    Private Sub frmDeletionOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles MyBase.Load
        ' Load does not run again while the form is only hidden, so Save and OK take these again.
        ' Cancel restores them.
        Wipe = CShort(_cbxWipeMode.SelectedIndex)
        Reps = Convert.ToInt16(_numRepetitions.Value)
        Try
            Dim filecfg As New clsAppSettings(clsAppSettings.Config.PrivateFile)
            ' And does not short-circuit, so both stored values are parsed every time; a missing
            ' or non-numeric value throws into the Catch. For example, with 2 and 3 stored and the
            ' controls at index 2 and 3, Save is disabled.
            If (Int16.Parse(filecfg.GetSetting("WipeMode")) = _cbxWipeMode.SelectedIndex) _
                And (CDec(Int16.Parse(filecfg.GetSetting("Repetitions"))) = _numRepetitions.Value) Then
                _cmdSave.Enabled = False
            Else
                _cmdSave.Enabled = True
            End If
        Catch ex As Exception
            KryptonMessageBox.Show(ex.Message, "Encryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' End stops the whole application at once, with no further events or closing handlers.
            RemoveSettings()
            End
        End Try
    End Sub

    Private Sub MyBase_DeActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Me._pnlTop.BackgroundImage = My.Resources.deselected
    End Sub

    Private Sub MyBase_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' The header background switches between the selected and deselected images to show
        ' whether the form has focus.
        Me._pnlTop.BackgroundImage = My.Resources.selected
        Me.Refresh()
    End Sub

    Private Sub _btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnCancel.Click
        Me.Hide()
        ' Setting the controls raises their change handlers, so WipeMode, Repetitions and Save's
        ' state are recomputed for the restored values.
        Me._cbxWipeMode.SelectedIndex = Wipe
        Me._numRepetitions.Value = Reps
    End Sub

    Private Sub _cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _cmdSave.Execute
        Try
            Dim fileConfig As New clsAppSettings(clsAppSettings.Config.PrivateFile)
            fileConfig.SaveSetting("WipeMode", CStr(_cbxWipeMode.SelectedIndex))
            ' The value is written as text and read back with Int16.Parse, so a count of 3 is
            ' stored as "3".
            fileConfig.SaveSetting("Repetitions", CStr(_numRepetitions.Value))
            ' Updating the accepted pair here keeps a later Cancel from rolling back past what was
            ' just saved.
            Wipe = CShort(_cbxWipeMode.SelectedIndex)
            Reps = Convert.ToInt16(_numRepetitions.Value)
            _cmdSave.Enabled = False
        Catch ex As Exception
            KryptonMessageBox.Show(ex.Message, "Encryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Error)
            RemoveSettings()
            End
        End Try
    End Sub

    Private Sub frmDeletionOptions_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' A close by the user is cancelled and sent through Cancel, so the form is only hidden and
        ' can be shown again with its values rolled back. Any other close, such as the
        ' application's exit or a shutdown, goes ahead.
        If e.CloseReason <> CloseReason.UserClosing Then Exit Sub
        e.Cancel = True
        _btnCancel.PerformClick()
    End Sub

    Private Sub _btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnOK.Click
        ' OK accepts the values for this session only; nothing is written to the settings file.
        Wipe = CShort(_cbxWipeMode.SelectedIndex)
        Reps = Convert.ToInt16(_numRepetitions.Value)
        Me.Hide()
    End Sub

    Private Sub _btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnHelp.Click
        Process.Start(Webpage & "contact/")
    End Sub

    Private Sub _cbxWipeMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _cbxWipeMode.SelectedIndexChanged
        ' WipeMode changes only while overwriting is checked, and is one more than the index, so
        ' index 0 gives 1.
        If My.Forms.frmAdvancedSettings._chkOverwrite.Checked Then WipeMode = _cbxWipeMode.SelectedIndex + 1
        Try
            Dim filecfg As New clsAppSettings(clsAppSettings.Config.PrivateFile)
            If (Int16.Parse(filecfg.GetSetting("WipeMode")) = _cbxWipeMode.SelectedIndex) _
                And (CDec(Int16.Parse(filecfg.GetSetting("Repetitions"))) = _numRepetitions.Value) Then
                _cmdSave.Enabled = False
            Else
                _cmdSave.Enabled = True
            End If
        Catch ex As Exception
            KryptonMessageBox.Show(ex.Message, "Encryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Error)
            RemoveSettings()
            End
        End Try
    End Sub

    Private Sub _numRepetitions_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _numRepetitions.ValueChanged
        ' Unlike WipeMode, Repetitions is updated whatever the overwrite setting.
        Repetitions = Convert.ToInt32(_numRepetitions.Value)
        Try
            Dim filecfg As New clsAppSettings(clsAppSettings.Config.PrivateFile)
            If (Int16.Parse(filecfg.GetSetting("WipeMode")) = _cbxWipeMode.SelectedIndex) _
                And (CDec(Int16.Parse(filecfg.GetSetting("Repetitions"))) = _numRepetitions.Value) Then
                _cmdSave.Enabled = False
            Else
                _cmdSave.Enabled = True
            End If
        Catch ex As Exception
            KryptonMessageBox.Show(ex.Message, "Encryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Error)
            RemoveSettings()
            End
        End Try
    End Sub

    Private Sub _pnlTop_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _pnlTop.MouseDown, _lblHeader.MouseDown, _lblDescription.MouseDown
        ' Releasing capture and posting a title-bar press lets a drag on the header panel or its
        ' labels move the form.
        Application.DoEvents()
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

End Class
