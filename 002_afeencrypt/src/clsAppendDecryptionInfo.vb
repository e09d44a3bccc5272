Imports System.Security.Cryptography
Imports System.IO

Public Class clsAppendDecryptionInfo
    ''' <summary>
    ''' Joins the five numeric settings, the expiry and the key-generation contents with '#' in that
    ''' order, encrypts the ASCII bytes with Rijndael in ECB mode and Base64-encodes them; any
    ''' exception leaves encrypt as an empty string.
    ''' </summary>
    Public Shared Sub GetValidation(ByVal EA As Short, ByVal KS As Short, ByVal Mode As Short, ByVal PS As Short, ByVal HA As Short, ByVal KeyGenContents As String, ByVal Expiry As String, ByVal OutputFileName As String, ByVal CryptoLIB As String)
        Dim tmp As String
        tmp = EA.ToString & "#" & KS.ToString & "#" & Mode.ToString & "#" & PS.ToString & "#" & HA.ToString & "#" & Expiry & "#" & KeyGenContents
        Dim RijndaelAlg As RijndaelManaged = New RijndaelManaged()
        Dim MD5Alg As MD5CryptoServiceProvider = New MD5CryptoServiceProvider()
        Dim encrypt As String = ""
        Try
            Dim tmparray() As Byte = New Byte(31) {}
            Dim Hash As Byte() = MD5Alg.ComputeHash(System.Text.Encoding.ASCII.GetBytes("1234567812345678"))
            Array.Copy(Hash, 0, tmparray, 0, 16)
            ' The second copy starts at index 15, so the 32-byte key is hash bytes 0–14, then hash
            ' bytes 0–15, then a zero at index 31.
            Array.Copy(Hash, 0, tmparray, 15, 16)
            RijndaelAlg.Key = tmparray
            RijndaelAlg.Mode = CipherMode.ECB
            Dim encryptor As ICryptoTransform = RijndaelAlg.CreateEncryptor()
            Dim plainbyte() As Byte = System.Text.Encoding.ASCII.GetBytes(tmp)
            ' With the default PKCS7 padding the output is rounded up to the next 16-byte
            ' multiple, so 20 bytes of input become 32.
            Dim encBlockByte() As Byte = encryptor.TransformFinalBlock(plainbyte, 0, plainbyte.Length)
            encrypt = Convert.ToBase64String(encBlockByte)
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Opens or creates the file and writes the UTF-8 bytes after any existing content; GetBytes
    ''' adds no byte-order mark.
    ''' </summary>
    Public Shared Sub AppendCBD(ByVal TextToAppend As String, ByVal Filename As String)
        Dim fs As New FileStream(Filename, FileMode.Append)
        Dim byData As Byte() = New System.Text.UTF8Encoding().GetBytes(TextToAppend)
        fs.Write(byData, 0, byData.Length)
        fs.Close()
    End Sub
    ''' <summary>
    ''' Deletes any existing file first, so the file ends up holding only TextToWrite, which
    ''' StreamWriter writes as UTF-8.
    ''' </summary>
    Public Shared Sub WriteCBD(ByVal TextToWrite As String, ByVal Filename As String)
        If File.Exists(Filename) Then File.Delete(Filename)
        Dim sw As New StreamWriter(Filename)
        sw.Write(TextToWrite)
        sw.Close()

    End Sub
End Class
