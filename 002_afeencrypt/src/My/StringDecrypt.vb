Imports System.Text
Imports System.Security.Cryptography



Namespace My
Public Class StringDecrypt


    ''' <summary>
    ''' Decrypts the given string with the specified key
    ''' </summary>
    ''' <param name="input">The string to decrypt</param>
    ''' <param name="pass">The key used in decryption</param>
    ''' <returns>The decrypted string or nothing if password is Not correct.</returns>
    Public Shared Function AES_Decrypt(ByVal input As String, ByVal pass As String) As String

        Dim AES As New System.Security.Cryptography.RijndaelManaged
        Dim Hash_AES As New System.Security.Cryptography.MD5CryptoServiceProvider
        Dim decrypted As String
        decrypted = ""
        Try
            Dim encrypted() As Byte
            Dim hash(31) As Byte
            Dim temp() As Byte = Hash_AES.ComputeHash(System.Text.ASCIIEncoding.ASCII.GetBytes(pass))

            Array.Copy(temp, 0, hash, 0, 16)

            Array.Copy(temp, 0, hash, 15, 16)

            AES.Key = hash

            AES.Mode = Security.Cryptography.CipherMode.ECB

            Dim DESDecrypter As System.Security.Cryptography.ICryptoTransform = AES.CreateDecryptor

            encrypted = Convert.FromBase64String(input)

            decrypted = System.Text.ASCIIEncoding.ASCII.GetString(DESDecrypter.TransformFinalBlock(encrypted, 0, encrypted.Length))

            Return decrypted

        Catch ex As Exception
            Return Nothing
        End Try

    End Function

End Class
End Namespace
