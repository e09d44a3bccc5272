' Collects a name, email address and output path, then passes them to WriteCertificate when OK is
' pressed. Load and the browse command both create the certificates folder under My Documents if
' it is missing. Load then fills in a default output path, and browse can replace it. The three
' TextChanged handlers keep OK enabled only while every box has text. Mouse-down on the header
' area hands a caption drag to Windows, so the borderless top panel can move the form.
Imports ComponentFactory.Krypton.Toolkit

Public Class frmCreateCertificate
#Region " OK Button "
    Private Sub _btnOK_Click(
    ByVal sender As System.Object,
    ByVal e As System.EventArgs) Handles _btnOK.Click

        ' The overwrite question comes before validation, so the user may agree to overwrite and
        ' then still be stopped by invalid input. Answering No returns with the form left open.
        If My.Computer.FileSystem.FileExists(_txtOutput.Text) = True Then
            If KryptonMessageBox.Show("The file specified already exists: " & _txtOutput.Text & ". Would you like to overwrite the file?", "Encryption Wizard", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.No Then Exit Sub
        End If

        ' Or is not short-circuiting, so both checks always run even when the name already fails.
        If ValidateText(_txtName.Text) = False Or EmailAddressCheck(_txtEmail.Text) = False Then
            MessageBox.Show("Please make sure that the the name and email adress are both valid and correctly typed.", "Encryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        WriteCertificate(_txtOutput.Text, _txtEmail.Text, _txtName.Text)

        ' The form closes only after WriteCertificate returns normally. An exception from it is
        ' not handled here.
        Me.Close()
    End Sub
#End Region

#Region " TextChanged Events "
    Private Sub _txtOutput_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _txtOutput.TextChanged
        ' This same rule is repeated in all three handlers because each one fires only for its own
        ' box. For example, with a name and path filled in but the email empty, OK stays disabled.
        If _txtOutput.Text = "" Or _txtEmail.Text = "" Or _txtName.Text = "" Then
            _btnOK.Enabled = False
        Else
            _btnOK.Enabled = True
        End If
    End Sub
    Private Sub _txtEmail_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _txtEmail.TextChanged
        If _txtOutput.Text = "" Or _txtEmail.Text = "" Or _txtName.Text = "" Then
            _btnOK.Enabled = False
        Else
            _btnOK.Enabled = True
        End If
    End Sub

    Private Sub _txtName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _txtName.TextChanged
        If _txtOutput.Text = "" Or _txtEmail.Text = "" Or _txtName.Text = "" Then
            _btnOK.Enabled = False
        Else
            _btnOK.Enabled = True
        End If
    End Sub
#End Region

#Region " Load "
    Private Sub frmCreateCertificate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Certificate will be stored normally in: My Documents\Valnofen Certificates
        'Check if the 'Valnofen Certificates' folder does not exist, if so, create it

        Try
            ' Any failure here is swallowed, so Load still sets the default path even if the
            ' folder could not be created.
            If IO.Directory.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & "Valnofen Certificates") = False Then
                IO.Directory.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & "Valnofen Certificates")
            End If
        Catch
        End Try

        _txtOutput.Text = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & "Valnofen Certificates" & "\My Certificate.afecert"


        ' The name and email start empty, so the TextChanged rule leaves OK disabled until both
        ' are typed.
        _txtEmail.Clear()
        _txtName.Clear()
    End Sub
#End Region

#Region " Active.DeActive "
    Private Sub MyBase_DeActivate(sender As Object, e As EventArgs) Handles MyBase.Deactivate
        ' The header image switches between selected and deselected to show whether the form has
        ' focus.
        _pnlTop.BackgroundImage = My.Resources.deselected
    End Sub

    Private Sub MyBase_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        _pnlTop.BackgroundImage = My.Resources.selected
        Refresh()
    End Sub
#End Region

#Region " Cancel Button "
    Private Sub _btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnCancel.Click
        Me.Close()
    End Sub
#End Region

#Region " Browse "
    Private Sub _cmdBrowse_Execute(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _cmdBrowse.Execute

        'Certificate will be stored normally in: My Documents\Valnofen Certificates
        'Check if the 'Valnofen Certificates' folder does not exist, if so, create it

        Try
            If IO.Directory.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & "Valnofen Certificates") = False Then
                IO.Directory.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & "Valnofen Certificates")
            End If
        Catch
        End Try

        Try
            'Create the SaveFileDialog
            Dim myFileDlg As New SaveFileDialog

            'Set filters and settings for the SaveFileDialog
            With myFileDlg
                ' This dialog asks about overwriting itself, and the OK button asks again before
                ' writing.
                .OverwritePrompt = True
                .FileName = _txtOutput.Text
                .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & "Valnofen Certificates"
                .Filter = "Valnofen Certificate (*.afecert)|*.afecert"
            End With

            'If the user pressed OK Then
            If myFileDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                'Save the selected file into memory
                Dim file As String
                file = myFileDlg.FileName
                'If the file does not end with .afecert, add it as extension
                If Not file.EndsWith(".afecert") Then
                    file = file & ".afecert"
                End If

                ' Setting the path raises _txtOutput_TextChanged, which re-evaluates whether OK is
                ' enabled.
                _txtOutput.Text = file

            End If

        Catch exc As Exception
            ' The message reports the error, and the dialog stays open.
            KryptonMessageBox.Show(exc.Message, "Encryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

    Private Sub _pnlTop_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _lblHeader.MouseDown, _lblDescription.MouseDown, _pnlTop.MouseDown, _pbIcon.MouseDown
        ' Pending messages are processed before the mouse capture is released. Sending
        ' WM_NCLBUTTONDOWN with HT_CAPTION then makes Windows treat the press as a drag on the
        ' title bar.
        Application.DoEvents()
        ReleaseCapture()
        SendMessage(Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
End Class
