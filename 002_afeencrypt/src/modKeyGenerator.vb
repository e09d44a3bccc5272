Imports System.Security.Cryptography
Imports System.Text

Public Module modKeyGenerator

    Private ReadOnly Generator As New RNGCryptoServiceProvider()

    ''' <summary>
    ''' Length random printable characters ("!" to "~"), as if typed at random.
    ''' </summary>
    Public Function TypeAway(ByVal Length As Integer) As String
        Dim Data(Length - 1) As Byte
        Dim Output As New StringBuilder
        Generator.GetBytes(Data)
        For Each b As Byte In Data
            Output.Append(ChrW(33 + b Mod 94))
        Next
        Return Output.ToString
    End Function

    ''' <summary>
    ''' Each character's code as two or more uppercase hex digits, e.g. "Az" gives "417A".
    ''' </summary>
    Public Function StrToHex(ByVal Text As String) As String
        Dim Output As New StringBuilder
        For Each c As Char In Text
            Output.Append(AscW(c).ToString("X2"))
        Next
        Return Output.ToString
    End Function

    ''' <summary>
    ''' The key object both programs hand to the cipher library: the password, followed by the
    ''' keyfile's SHA512CSP_File when a keyfile is given, followed by the USB token when one is
    ''' given. Nothing or "" leaves a factor out.
    ''' </summary>
    Public Function ComposeKey(ByVal Password As String, ByVal KeyfilePath As String, ByVal Token As String) As String
        Dim Key As String = Password
        If Not String.IsNullOrEmpty(KeyfilePath) Then Key &= SHA512CSP_File(KeyfilePath)
        If Not String.IsNullOrEmpty(Token) Then Key &= Token
        Return Key
    End Function

    ''' <summary>
    ''' The Vernam cipher: Output is Input XOR the keyfile, byte by byte; the keyfile must be at
    ''' least as long as Input. The same call encrypts and decrypts.
    ''' </summary>
    Public Sub VernamXor(ByVal Input As String, ByVal KeyfilePath As String, ByVal Output As String)
        Dim Data As Byte() = IO.File.ReadAllBytes(Input)
        Dim Pad As Byte() = IO.File.ReadAllBytes(KeyfilePath)
        If Pad.Length < Data.Length Then Throw New IO.InvalidDataException("The keyfile is shorter than the file.")
        For i As Integer = 0 To Data.Length - 1
            Data(i) = Data(i) Xor Pad(i)
        Next
        IO.File.WriteAllBytes(Output, Data)
    End Sub

End Module
