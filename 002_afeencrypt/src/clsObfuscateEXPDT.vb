Imports System.Security.Cryptography

Public Class clsObfuscateEXPDT
#Region " Obfuscate Functions "
    ''' <summary>
    ''' Builds a 256-bit key from the MD5 of Pass, encrypts the ASCII bytes of EXDT with Rijndael in
    ''' ECB mode and returns Base64 text, or an empty string on any exception. The same EXDT and
    ''' Pass always give the same string.
    ''' </summary>
    Public Shared Function Obfuscate(ByVal EXDT As String, ByVal Pass As String) As String
        Dim RijndaelAlg As RijndaelManaged = New RijndaelManaged()
        Dim MD5Alg As MD5CryptoServiceProvider = New MD5CryptoServiceProvider()

        Dim ExpEncrypt As String = ""
        Try
            Dim ExpKey(31) As Byte, Hash As Byte()
            Hash = MD5Alg.ComputeHash(System.Text.Encoding.ASCII.GetBytes(Pass))
            Array.Copy(Hash, 0, ExpKey, 0, 16)
            ' Index 15 ends up holding hash byte 0, and index 31 stays zero.
            Array.Copy(Hash, 0, ExpKey, 15, 16)
            RijndaelAlg.Key = ExpKey
            RijndaelAlg.Mode = CipherMode.ECB
            Dim encryptor As ICryptoTransform = RijndaelAlg.CreateEncryptor()
            Dim PlainText(), EncryptedBytes() As Byte
            PlainText = System.Text.Encoding.ASCII.GetBytes(EXDT)
            EncryptedBytes = encryptor.TransformFinalBlock(PlainText, 0, PlainText.Length)
            ExpEncrypt = Convert.ToBase64String(EncryptedBytes)
            Obfuscate = ExpEncrypt
        Catch ex As Exception
            Obfuscate = ""
        End Try
    End Function

    Public Shared Function ObfuscateEXPT(ByVal Enabled As Boolean, ByVal FormattedString As String, ByVal Password As String)
        If Enabled Then
            Dim sha1 As New System.Security.Cryptography.SHA1CryptoServiceProvider
            Dim byteshash As Byte()
            byteshash = System.Text.Encoding.ASCII.GetBytes(ObfuscateString(SHA512CSP_Text(Password, True, 5)))
            byteshash = sha1.ComputeHash(byteshash)
            Dim hashheh As String = String.Empty
            For Each b As Byte In byteshash
                hashheh += b.ToString("x2")
            Next
            Return clsObfuscateEXPDT.Obfuscate(FormattedString, hashheh)
        End If
        Dim sha1b As New System.Security.Cryptography.SHA1CryptoServiceProvider
        Dim byteshashb As Byte()
        byteshashb = System.Text.Encoding.ASCII.GetBytes(ObfuscateString(SHA512CSP_Text(Password, True, 5)))
        byteshashb = sha1b.ComputeHash(byteshashb)
        Dim hashhehb As String = String.Empty
        For Each b As Byte In byteshashb
            hashhehb += b.ToString("x2")
        Next
        Return clsObfuscateEXPDT.Obfuscate("00000000", hashhehb)
    End Function
#End Region
End Class
