Imports System.IO
Imports System.Text.RegularExpressions


Module modSign

    ''' <summary>
    ''' Reads an email and a name from the first two lines of Certificate and hashes Input with
    ''' SHA-512. It joins the three values with "#" and writes the Blowfish-encrypted result to
    ''' Signature, replacing any existing file.
    ''' </summary>
    Public Sub Sign(ByVal Input As String, ByVal Signature As String, ByVal Certificate As String)

        Try

            Dim Email, Name As String
            Email = Nothing
            Name = Nothing

            Dim Reader As New StreamReader(Certificate)
            Dim line As Int32

            For line = 1 To 2

                If line = 1 Then

                    Email = Reader.ReadLine

                ElseIf line = 2 Then

                    Name = Reader.ReadLine

                End If

            Next

            Reader.Close()

            ' Names containing "#" are refused because "#" separates the fields that Verify
            ' splits. Or evaluates both checks. If the file has fewer than two lines, Name is
            ' Nothing and Contains throws into the outer Catch.
            If ValidateText(Name) = False Or EmailAddressCheck(Email) = False Then

                MsgBox("The program could not successfully read the certificate file. Please make sure you have selected the right certificate.", _
                                         MsgBoxStyle.Critical, "Encryption Wizard")

                Exit Sub

            End If

            Dim CheckSum As String = Nothing

            'Generate
            CheckSum = modHashData.SHA512CSP_File(Input)

            'Now for the signing
            Dim Signed As String = Email & "#" & Name & "#" & CheckSum

            ' Verify must construct Blowfish with the same key string, or decryption will not
            ' recover the Email#Name#hash text.
            Dim EncSignature As New org.jivesoftware.util.Blowfish("YOUR-SIGNATURE-KEY")
            Dim enc = EncSignature.encryptString(Signed)

            ' If the old signature cannot be deleted, the routine stops before writing anything.
            If File.Exists(Signature) = True Then

                Try

                    File.Delete(Signature)

                Catch ex As Exception

                    MsgBox(ex.Message, MsgBoxStyle.Critical, "Encryption Wizard")
                    Exit Sub

                End Try

            End If

            Dim Writer As New StreamWriter(Signature)
            ' Write adds no line break, and Verify reads only the first line of this file.
            Writer.Write(enc)

            Writer.Close()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "Encryption Wizard")
            Exit Sub

        End Try


    End Sub

    'It is here the very last step is erfomed
    Public Sub Verify(ByVal Input As String, ByVal Signature As String)

        'This is where the verification is performed
        Try

            ' Decrypts the first line of Signature and splits it on "#" into email, name and
            ' stored hash. It then reports on the console whether Input's current SHA-512 hash
            ' equals the stored one; errors are also reported only on the console.
            Dim Reader As StreamReader
            Dim Storage As Object = Nothing
            Reader = New StreamReader(Signature)
            Storage = Reader.ReadLine()
            Reader.Close()

            Dim DecSignature As New org.jivesoftware.util.Blowfish("YOUR-SIGNATURE-KEY")
            Dim dec As String = DecSignature.decryptString(CType(Storage, String))

            Dim Email As String = Nothing
            Dim Name As String = Nothing
            Dim Metadata As String = Nothing

            Dim items As String() = dec.Split(New Char() {"#"c})
            Dim item As String
            Dim indx As Int32
            indx = 1

            For Each item In items


                ' Only the first three fields are used. Extra fields are ignored, and missing ones
                ' leave the matching variable as Nothing.
                If indx = 1 Then
                    Email = item
                ElseIf indx = 2 Then
                    Name = item
                ElseIf indx = 3 Then
                    Metadata = item
                End If


                indx = indx + 1


            Next

            'Check Data Integrity
            If modHashData.SHA512CSP_File(Input) = Metadata Then
                Console.WriteLine("verified")
                Console.WriteLine(Email)
                Console.WriteLine(Name)
            Else
                Console.WriteLine("Unable to verify")
            End If

        Catch ex As Exception

            Console.WriteLine(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Writes Email and then Name as two lines, the order in which Sign reads them back,
    ''' overwriting any existing Output.
    ''' </summary>
    Public Sub WriteCertificate(ByVal Output As String, ByVal Email As String, ByVal Name As String)

        Try

            'Security
            If ValidateText(Name) = False Or EmailAddressCheck(Email) = False Then

                Console.WriteLine("File Not Valid")

            End If

            If File.Exists(Output) = True Then File.Delete(Output)

            Dim stream As New StreamWriter(Output)

            stream.WriteLine(Email)
            stream.WriteLine(Name)

            stream.Close()

            MsgBox("Your signing certificate has been successfully created." & vbNewLine & vbNewLine & "Email Adress: " & Email & _
                    vbNewLine & "Name: " & Name, MsgBoxStyle.Information, "Encryption Wizard")

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "Encryption Wizard")

        End Try

    End Sub

    Public Function EmailAddressCheck(ByVal emailAddress As String) As Boolean
        ' In VB, both Nothing and an empty string compare equal to Nothing, so either one returns
        ' True without testing the pattern.
        If emailAddress = Nothing Then

            Return True

        End If

        Dim pattern As String = "^[a-zA-Z][\w\.-]*[a-zA-Z0-9]@[a-zA-Z0-9][\w\.-]*[a-zA-Z0-9]\.[a-zA-Z][a-zA-Z\.]*[a-zA-Z]$"
        Dim EmailAddressMatch As Match = Regex.Match(emailAddress, pattern)

        '' then if success the email address is valid

        If EmailAddressMatch.Success Then
            EmailAddressCheck = True
        Else
            EmailAddressCheck = False
        End If
    End Function

    ''' <summary>
    ''' Rejects any name containing "#", the field separator Sign uses; a Nothing name throws
    ''' instead of returning False.
    ''' </summary>
    Public Function ValidateText(ByVal Name As String) As Boolean


        If Name.Contains("#") Then

            Return False

        Else

            Return True

        End If

    End Function

End Module
