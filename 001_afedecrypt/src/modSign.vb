Imports System.IO
Imports System.Text.RegularExpressions
Imports org.jivesoftware.util

Module modSign
    ''' <summary>
    ''' Reads the signer from the certificate, hashes the input file and writes an encrypted block
    ''' of email, name and checksum as the signature; any exception along the way ends in a message
    ''' box.
    ''' </summary>
    Public Sub Sign(Input As String, Signature As String, Certificate As String)
        Try
            Dim Email As String = Nothing
            Dim Fullname As String = Nothing

            Dim sr As New StreamReader(Certificate)
            ' The first line is taken as the email and the second as the full name, the order
            ' WriteCertificate writes them; later lines are never read.
            For I = 1 To 2
                If (I = 1) Then
                    Email = sr.ReadLine
                ElseIf (I = 2) Then
                    Fullname = sr.ReadLine
                End If
            Next
            sr.Close()

            ' A name with '#' is refused because '#' separates the fields in the block and Verify
            ' splits on it.
            If (ValidateText(Fullname) = False Or EmailAddressCheck(Email) = False) Then
                MsgBox("The program could not successfully read the certificate file. Please make sure you have selected the right certificate.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Encryption Wizard")
                Exit Sub
            End If

            Dim ChkSum As String = Nothing
            ChkSum = SHA512CSP_File(Input)

            Dim Block As String = Email & "#" & Fullname & "#" & ChkSum
            ' Verify builds its Blowfish with the same key string, and both must match for the
            ' block to come back intact.
            Dim bf As Blowfish = New Blowfish("YOUR-SIGNATURE-KEY")
            Dim Block_enc As String = bf.encryptString(Block)

            ' An existing signature is removed first; if that fails the user is told and nothing
            ' is written.
            If (File.Exists(Signature)) Then
                Try
                    File.Delete(Signature)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Encryption Wizard")
                    Exit Sub
                End Try
            End If

            Dim sw As New StreamWriter(Signature)
            ' Write adds no line break, and Verify reads the block back with a single ReadLine.
            sw.Write(Block_enc)
            sw.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Encryption Wizard")
        End Try
    End Sub
    ''' <summary>
    ''' Decrypts the signature, splits it on '#' and compares its checksum with a fresh hash of
    ''' Input, reporting the outcome through frmDecrypter's result text, label and picture.
    ''' </summary>
    Public Sub Verify(Input As String, Signature As String)
        Try
            Dim Block_enc As String = Nothing
            Dim sr As New StreamReader(Signature)
            Block_enc = sr.ReadLine
            sr.Close()

            Dim bf As Blowfish = New Blowfish("YOUR-SIGNATURE-KEY")
            Dim Block As String = bf.decryptString(Block_enc)

            Dim Email As String = Nothing
            Dim Fullname As String = Nothing
            Dim Checksum As String = Nothing

            Dim Parts As String() = Block.Split("#")

            Dim count As Integer = 1

            ' Fields are taken by position: email, then name, then checksum; extra parts are
            ' ignored, and any of the three that are absent stay Nothing.
            For Each val As String In Parts
                If count = 1 Then
                    Email = val
                ElseIf count = 2 Then
                    Fullname = val
                ElseIf count = 3 Then
                    Checksum = val
                End If
                count = count + 1
            Next

            ' Only the checksum decides the outcome; email and name are shown as read from the
            ' block and are not checked.
            If SHA512CSP_File(Input) = Checksum Then
                frmDecrypter._txtCertificateResults.Text = "Signature File: " & Signature & vbCrLf & "From: " & Fullname & " < " & Email & " > Verified: True"
                frmDecrypter.KryptonLabel2.Text = "Verified: This file has been verified."
                frmDecrypter.KryptonLabel2.StateCommon.ShortText.Color1 = Drawing.Color.Green
                frmDecrypter.PictureBox1.Image = My.Resources._1380239282_stock_form_checkbox
                frmDecrypter.KryptonLabel2.Visible = True
                frmDecrypter.PictureBox1.Visible = True
            Else
                frmDecrypter._txtCertificateResults.Text = "Signature File: " & Signature & vbCrLf & "Verified: False"
                frmDecrypter.KryptonLabel2.Text = "Invalid: Could not verify data with this checksum."
                frmDecrypter.KryptonLabel2.StateCommon.ShortText.Color1 = Drawing.Color.Red
                frmDecrypter.PictureBox1.Image = My.Resources._pbWarning_Image
                frmDecrypter.KryptonLabel2.Visible = True
                frmDecrypter.PictureBox1.Visible = True
            End If
        Catch ex As Exception
            ' Any exception, such as a missing or unreadable signature file, lands here and is
            ' shown as an error state distinct from a failed match.
            frmDecrypter._txtCertificateResults.Text = "Signature File: " & Signature & vbCrLf & ex.Message
            frmDecrypter.KryptonLabel2.Text = "Error: Unable to read specified file."
            frmDecrypter.KryptonLabel2.StateCommon.ShortText.Color1 = Drawing.Color.Red
            frmDecrypter.PictureBox1.Image = My.Resources._1380239304_gtk_dialog_error
            frmDecrypter.KryptonLabel2.Visible = True
            frmDecrypter.PictureBox1.Visible = True
        End Try
    End Sub
    ''' <summary>
    ''' Writes the email and then the name, one per line, which is the layout Sign reads back.
    ''' </summary>
    Public Sub WriteCertificate(Output As String, Email As String, Name As String)
        Try
            If ValidateText(Name) = False Or EmailAddressCheck(Email) = False Then
                Console.WriteLine("File Not Valid")
            End If
            If (File.Exists(Output)) Then
                File.Delete(Output)
            End If

            Dim sw As New StreamWriter(Output)
            sw.WriteLine(Email)
            sw.WriteLine(Name)
            sw.Close()
            MsgBox("Your signing certificate has been successfully created." & vbCrLf & vbCrLf & "Email Adress: " & Email & vbCrLf & "Name: " & Name, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Encryption Wizard")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Encryption Wizard")
        End Try
    End Sub
    Function EmailAddressCheck(ByVal emailAddress As String) As Boolean
        ' In VB, comparing a string with Nothing is also true for an empty string, so absent and
        ' empty addresses both pass.
        If emailAddress = Nothing Then
            Return True
        Else
            Dim pattern As String = "^[a-zA-Z][\w\.-]*[a-zA-Z0-9]@[a-zA-Z0-9][\w\.-]*[a-zA-Z0-9]\.[a-zA-Z][a-zA-Z\.]*[a-zA-Z]$"
            Dim emailAddressMatch As Match = Regex.Match(emailAddress, pattern)
            If emailAddressMatch.Success Then
                EmailAddressCheck = True
            Else
                EmailAddressCheck = False
            End If
        End If
    End Function
    ''' <summary>
    ''' Only the '#' separator used in signature blocks is rejected.
    ''' </summary>
    Function ValidateText(Name As String) As Boolean
        If Name.Contains("#") = True Then
            Return False
        End If
        Return True
    End Function
End Module
