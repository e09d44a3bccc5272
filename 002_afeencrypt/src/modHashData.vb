Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Public Module modHashData

    ''' <summary>
    ''' The SHA-512 of the text as 128 lowercase hex digits. With Rehash the hex text is hashed
    ''' again, Rounds more times.
    ''' </summary>
    Public Function SHA512CSP_Text(ByVal Text As String, ByVal Rehash As Boolean, ByVal Rounds As Integer) As String
        Dim Hash As String = Sha512Hex(Encoding.UTF8.GetBytes(Text))
        If Rehash Then
            For i As Integer = 1 To Rounds
                Hash = Sha512Hex(Encoding.UTF8.GetBytes(Hash))
            Next
        End If
        Return Hash
    End Function

    ''' <summary>
    ''' The SHA-512 of the file's contents as 128 lowercase hex digits.
    ''' </summary>
    Public Function SHA512CSP_File(ByVal Filename As String) As String
        Using fs As New FileStream(Filename, FileMode.Open, FileAccess.Read)
            Return BitConverter.ToString(New SHA512CryptoServiceProvider().ComputeHash(fs)).Replace("-", "").ToLower()
        End Using
    End Function

    Private Function Sha512Hex(ByVal Data As Byte()) As String
        Return BitConverter.ToString(New SHA512CryptoServiceProvider().ComputeHash(Data)).Replace("-", "").ToLower()
    End Function

End Module
