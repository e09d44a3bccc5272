' Shows the license state in the about dialog. The state comes from a text file in the Windows
' folder, but only when the registration check also passes; otherwise the dialog falls back to the
' trial display in NotRegistered. Only the load handler and NotRegistered set the labels, and
' every failed path ends in NotRegistered. The other handlers open links or the registration
' program, run an update check, repaint on focus changes and let the borderless window be dragged.
Imports System.IO
Imports ComponentFactory.Krypton.Toolkit
Public Class frmAbout

    Private Sub Form1_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim lzFile As String = Environment.GetFolderPath(Environment.SpecialFolder.Windows) & "\" & "AFEVersion"
        Dim version As New clsVersion
        ' And evaluates both sides, so CheckRegistered runs even when the file is missing.
        If File.Exists(lzFile) And version.CheckRegistered Then
            Try
                ' Lines are read in order: two display lines, then the license key.
                Using s As New StreamReader(lzFile)
                    _lblLine1.Text = (s.ReadLine)
                    _lblLine2.Text = (s.ReadLine)
                    Dim key As String = s.ReadLine
                    ' Both branches hide the register and account links; they differ only in the
                    ' key label and the license description.
                    If key <> "00000-00000-00000-00000-00000" Then
                        _lblLine3.Text = key
                        _gbSelect.Values.Description = "Commercial License"
                        _lnkRegister.Visible = False
                        _lnkCreateAccount.Visible = False
                    Else
                        _lblLine3.Text = Nothing
                        _gbSelect.Values.Description = "Non-Commercial License"
                        _lnkRegister.Visible = False
                        _lnkCreateAccount.Visible = False
                    End If
                    ' Leaving here disposes the reader and skips the trial fallback below.
                    Exit Sub
                End Using
            Catch
                ' Any exception while reading shows the trial state rather than whatever labels
                ' were already filled.
                NotRegistered()
                Exit Sub
            End Try
        End If
        NotRegistered()
    End Sub
    Private Sub NotRegistered()
        _gbSelect.Values.Description = "Not Registered"
        _lblLine1.Text = "Trial/ Evaluation"
        _lnkRegister.Visible = True
        _lnkCreateAccount.Visible = True
        _lblLine2.Text = Nothing
        _lblLine3.Text = Nothing
    End Sub

    Private Sub KryptonLinkLabel1_LinkClicked(sender As System.Object, e As System.EventArgs) Handles _lblVisualCrap.LinkClicked
        System.Diagnostics.Process.Start("http://www.visualpharm.com/")
    End Sub

    Private Sub _btnOK_Click(sender As System.Object, e As System.EventArgs) Handles _btnOK.Click
        ' The dialog stays open; only Cancel closes it.
        clsUpdateCheck.CheckForUpdates(False)
    End Sub

    Private Sub _btnCancel_Click_1(sender As System.Object, e As System.EventArgs) Handles _btnCancel.Click
        Me.Close()
    End Sub

    Private Sub _lnkRegister_LinkClicked(sender As System.Object, e As System.EventArgs) Handles _lnkRegister.LinkClicked
        Try
            ' End stops the whole application once the registration program has started; a launch
            ' failure is reported and the dialog stays open.
            Process.Start(Application.StartupPath & "\afe_register.exe")
            End
        Catch ex As Exception
            KryptonMessageBox.Show(ex.Message, "Encryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub _lnkCreateAccount_LinkClicked(sender As System.Object, e As System.EventArgs) Handles _lnkCreateAccount.LinkClicked
        System.Diagnostics.Process.Start("http://valnofen.ca/register/")
    End Sub

    Private Sub frmAbout_Deactivate(sender As Object, e As System.EventArgs) Handles Me.Deactivate
        ' Swapping the background marks focus, and Refresh repaints it at once.
        Me.BackgroundImage = My.Resources.deselected
        Me.Refresh()
    End Sub

    Private Sub frmAbout_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Me.BackgroundImage = My.Resources.selected
        Me.Refresh()
    End Sub

    Private Sub frmAbout_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown, _pnlBottom.MouseDown, _pbLogo.MouseDown, _lblProductVersion.MouseDown, _lblProductName.MouseDown, _lblBuildNumber.MouseDown
        ' Releasing mouse capture and sending a caption hit-test button-down makes Windows start a
        ' title-bar drag, so the window moves while the button is held over any listed control.
        Application.DoEvents()
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
End Class
