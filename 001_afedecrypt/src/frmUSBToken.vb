Imports System.Management
Imports ComponentFactory.Krypton.Toolkit

Public Class frmUSBToken

    Private Sub DoWMI()

        ' ans is shared, so it is cleared first to keep an earlier device's serial from surviving
        ' a failed lookup, and OK waits for this lookup to succeed.
        clsUSBSerial.ans = "" '' clear the serial from memory
        Me._btnOK.Enabled = False

        Dim usbSerial As New clsUSBSerial

        If Me._cbxDriveLetters.Text = "" Then
            KryptonMessageBox.Show("Please select a device that you would like to use as your token.", "Encryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Else
            '' get the device serial
            Try

                clsUSBSerial.ans = usbSerial.GetSerialNumber(Me._cbxDriveLetters.Text)

                ' An empty serial counts as a failure, and leaving here keeps OK disabled.
                If clsUSBSerial.ans = "" Then

                    KryptonMessageBox.Show("Please make sure that you have selected a USB device.", "Encryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                    Exit Sub

                End If

            Catch ex As Exception

                ' Only an exception whose message contains this text gets the friendly prompt; any
                ' other error shows its raw message.
                If ex.Message.Contains("does not appear to be USB device") Then
                    KryptonMessageBox.Show("Please make sure that you have selected a USB device.", "Encryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    KryptonMessageBox.Show(ex.Message, "Encryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

                Exit Sub

            End Try

            ''enable button
            Me._btnOK.Enabled = True

            '' update the serial label
            Me._lblCurrentText.Text = Me._cbxDriveLetters.Text

        End If
    End Sub

    Private Sub frmUSBToken_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        _lblCurrentText.Text = "None"

        Me._cbxDriveLetters.Items.Clear()

        Me._btnOK.Enabled = False

        Me._cbxDriveLetters.Select()

        ''add usb drives to combobox

        For Each d As System.IO.DriveInfo In My.Computer.FileSystem.Drives

            ' Fixed drives are listed too, not only removable ones.
            If d.DriveType = IO.DriveType.Removable Or d.DriveType = IO.DriveType.Fixed Then

                ' "E:\" is listed as "E:", and that form is passed to GetSerialNumber.
                Me._cbxDriveLetters.Items.Add(d.Name.TrimEnd("\"c))

            End If

        Next d

    End Sub

    Private Sub MyBase_DeActivate(sender As Object, e As EventArgs) Handles MyBase.Deactivate

        Me._pnlTop.BackgroundImage = My.Resources.deselected

    End Sub

    Private Sub MyBase_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated

        Me._pnlTop.BackgroundImage = My.Resources.selected
        Me.Refresh()

    End Sub

    Private Sub _cmdDevice_Execute(sender As Object, e As EventArgs) Handles _cmdDevice.Execute


        ''grab the serial
        DoWMI()


    End Sub

    Private Sub _btnOK_Click(sender As Object, e As EventArgs) Handles _btnOK.Click

        ''load the serial number to a usb token
        modGlobalVariables.USBToken = modHashData.SHA512CSP_Text(clsUSBSerial.ans, False, 0)

        Me.Close()

    End Sub

    Private Sub _btnCancel_Click(sender As Object, e As EventArgs) Handles _btnCancel.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' This runs for OK, Cancel and the close box alike, so closing without a token always unchecks
    ''' the option.
    ''' </summary>
    Private Sub frmUSBToken_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        ''If the token is null uncheck the button
        If USBToken = Nothing Then
            frmDecrypter._cmdUSB.Checked = False
        End If


    End Sub

    Private Sub _pnlTop_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _pnlTop.MouseDown

        Application.DoEvents()

        ''Trigger move operation using SendMessage
        ReleaseCapture()
        ' WM_NCLBUTTONDOWN on HT_CAPTION makes a press here drag the window as if on its title bar.
        ' ReleaseCapture must come first or the control keeps the mouse.
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, New IntPtr(HT_CAPTION), New IntPtr(0))

    End Sub

    Private Sub _lblHeader_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _lblHeader.MouseDown

        Application.DoEvents()

        ''Trigger move operation using SendMessage
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, New IntPtr(HT_CAPTION), New IntPtr(0))


    End Sub

    Private Sub _lblDescription_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _lblDescription.MouseDown


        Application.DoEvents()

        ''Trigger move operation using SendMessage
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, New IntPtr(HT_CAPTION), New IntPtr(0))

    End Sub
End Class
