Imports ComponentFactory.Krypton.Toolkit
Imports System.Environment
Imports System.IO
Imports System.Runtime.InteropServices
Imports Ionic.Zip

Partial Public Class frmWizard
    Inherits KryptonForm

#Region " Variables "
    Private Delegate Sub ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
#End Region

    Private Delegate Sub SaveEntryProgress(ByVal e As SaveProgressEventArgs)

    Private Function RecursiveSearch(ByVal path As String) As Boolean
        Dim ThisDir As New DirectoryInfo(path)
        Dim SubDir As IO.FileSystemInfo
        Try
            For Each SubDir In ThisDir.GetFileSystemInfos
                If clsSecureDeletion.StopShred Then Exit For
                Try
                    If (SubDir.Attributes And FileAttributes.Directory) = FileAttributes.Directory Then
                        RecursiveSearch(SubDir.FullName)
                    Else
                        Dim FName As String
                        FName = SubDir.FullName
                        _lblCurrentProcess.Text = "Overwriting: " & FName
                        Refresh()
                        PerformSecureDeletion(FName)
                    End If
                Catch
                    NumberOfErrors += 1
                End Try
            Next SubDir
        Catch
            NumberOfErrors += 1
            Return False
        End Try
        Return True
    End Function

    Public Shared Sub CancelshredOperation()
        clsSecureDeletion.StopShred = True
    End Sub

    Private Sub Display_Exception()
        If InvokeRequired Then
            Invoke(New MethodInvoker(AddressOf Display_Exception))
        ElseIf CurrentProcess Then
            If Not ExMessage.Length = 0 Then
                KryptonMessageBox.Show("An exception has occured while compressing files. " & ExMessage, "Encryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            If My.Computer.FileSystem.FileExists(strOutputEncrypt) Then
                If KryptonMessageBox.Show("An exception has occured while encrypting your files. " & ExMessage & "Your files may have appeared to be encrypted but not properly. Would you like to delete the output file?", "Encryption Wizard", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Try
                        My.Computer.FileSystem.DeleteFile(strOutputEncrypt)
                    Catch ex As Exception
                        KryptonMessageBox.Show(ex.Message, "Encryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
            Else
                KryptonMessageBox.Show("An exception has occured while encrypting your files. " & ExMessage, "Encryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
        Try
            If My.Computer.FileSystem.FileExists(ArchiveToCreate) Then
                SecureRemove(ArchiveToCreate)
            End If
        Catch
        End Try
        End
    End Sub

    Private Sub Display_Success()
        InProcess = False
        _pbCurrentProgress.Value = _pbCurrentProgress.Maximum
        _pbTotalProgress.Value = _pbTotalProgress.Maximum
        Refresh()
        Try
            If My.Computer.FileSystem.FileExists(ArchiveToCreate) Then
                SecureRemove(ArchiveToCreate)
            End If
        Catch
        End Try
        KryptonMessageBox.Show("The encryption process has completed successfully." & vbNewLine & "Thank you for using Valnofen® Advanced File Encryption.", "Encryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End
    End Sub

    Private Sub Wizard_Reset()
        clsResetWizard.Reset_Global_Variables()
        clsResetWizard.Reset_Wizard()
    End Sub

    Private Sub _pnlTop_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _pnlTop.MouseDown, _lblDescription.MouseDown, _lblHeader.MouseDown, _pbIcon.MouseDown, _pnlTop1.MouseDown, _pbIcon1.MouseDown, _lblStatus.MouseDown, _lblDescription1.MouseDown
        Application.DoEvents()
        ReleaseCapture()
        SendMessage(Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    Private Sub _kcmrbBlockCipher_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _kcmrbBlockCipher.CheckedChanged
        If _kcmrbBlockCipher.Checked Then
            frmAdvancedSettings._gbZEncryptionAlgorithm.Visible = False
            frmAdvancedSettings._gbOTPEncryptionAlgorithm.Visible = False
            frmAdvancedSettings._gbEncryptionAlgorithm_v4.Visible = True
            frmAdvancedSettings._gbEncryptionAlgorithm_v4.Location = New Point(44, 14)
            frmAdvancedSettings.SYK = SymetricKeyType.BlockCipher
            _cmdKeyfile.Enabled = True
            _cmdUSB.Enabled = True
            If Not frmAdvancedSettings._ctc.TabPages.Contains(frmAdvancedSettings._tpPasswords) Then frmAdvancedSettings._ctc.TabPages.Add(frmAdvancedSettings._tpPasswords)
            _ctxtMenu.Close()
        End If
        If Loading Then Exit Sub
        Try
            Dim Settings As New clsAppSettings(clsAppSettings.Config.PrivateFile)
            Settings.SaveSetting("CipherType", _kcmrbBlockCipher.Checked.ToString())
        Catch

        End Try
    End Sub
End Class
