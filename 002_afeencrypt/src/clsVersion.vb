Imports Microsoft.Win32
Imports System
Imports System.Runtime

Public Class clsVersion
    ''' <summary>
    ''' Path under the Windows folder; CheckFile and CheckRegistered open it as a file, not a
    ''' folder.
    ''' </summary>
    Dim directory As String = Environment.GetFolderPath(Environment.SpecialFolder.Windows) & "\AFEVersion"


    ''' <summary>
    ''' Alphabet of 36 entries. VerifyCode finds each checksum character's position here and uses it
    ''' as an index; a byte not present leaves the position at 36.
    ''' </summary>
    Private _chars As Byte() = {65, 66, 67, 68, 69, 70, 71, 72, 73, 74, 75, 76, 77, 78, 79, 80, 81, 82, 83, 84, 85, 86, 87, 88, 89, 90, 48, 49, 50, 51, 52, 53, 54, 55, 56, 57}
    ''' <summary>
    ''' Four rows of 36 substitution values. VerifyCode mixes with rows 0 to 3, and getSHA1Hash uses
    ''' row 3. Every column index is reduced Mod 36 first.
    ''' </summary>
    Private _sbox As Byte(,) = {
        {84, 71, 86, 89, 51, 87, 54, 66, 65, 81, 77, 83, 73, 50, 70, 78, 57, 75, 68, 80, 88, 72, 52, 82, 55, 85, 53, 90, 48, 49, 69, 67, 79, 56, 76, 74},
        {75, 82, 55, 79, 48, 65, 78, 77, 83, 85, 66, 54, 88, 89, 71, 51, 90, 50, 56, 70, 53, 68, 67, 52, 80, 86, 57, 81, 76, 84, 73, 74, 72, 49, 87, 82},
        {72, 55, 68, 82, 49, 87, 53, 67, 90, 83, 78, 52, 57, 56, 74, 69, 89, 85, 79, 48, 88, 73, 66, 81, 80, 77, 76, 51, 86, 50, 71, 65, 70, 54, 84, 81},
        {72, 55, 68, 82, 49, 87, 53, 67, 90, 83, 78, 52, 57, 56, 74, 69, 89, 85, 79, 48, 88, 73, 66, 81, 80, 77, 76, 51, 86, 50, 71, 65, 70, 54, 84, 81}
        }
    'variable to hold our pre-computed table
    Private table() As UInteger
    ''' <summary>
    ''' Runs the file check, then the registry check, then reads the key file's third line. That key
    ''' must not be banned and must pass VerifyCode. The first failing step returns False.
    ''' </summary>
    Public Function CheckRegistered() As Boolean

        If (CheckFile = False) Then
            Return False
        End If
        If (CheckRegistry() = False) Then
            Return False
        End If

        Dim products As String
        ' Any failure opening or reading the file ends the check with False instead of raising.
        Try
            Using file As New IO.StreamReader(directory)
                'throw away the first two lines
                file.ReadLine()
                file.ReadLine()

                'third line hold the product key
                products = file.ReadLine()

            End Using
        Catch
            Return False
        End Try
        If GetBannedKeys(products) Then
            Return False
        ElseIf VerifyCode(products) = False Then
            Return False
        End If

        Return True


    End Function

    ''' <summary>
    ''' The file is accepted only if it exists and its creation and last-write times match. Both
    ''' times are compared after conversion to strings, so differences finer than the string format
    ''' are ignored.
    ''' </summary>
    Public Function CheckFile() As Boolean
        If System.IO.File.Exists(Me.directory) Then

            Dim day1 As String = System.IO.File.GetCreationTime(Me.directory)
            Dim day2 As String = System.IO.File.GetLastWriteTime(Me.directory)

            If (day1 <> day2) Then
                Return False
            End If
        Else
            Return False
        End If
        Return True
    End Function 'Checks if a registration file exists
    Public Function CheckRegistry() As Boolean
        Try
            'check to see if registry says registered or not
            Dim regKey As RegistryKey
            Dim regKey2 As RegistryKey
            Dim registered As String
            ' The Wow6432Node key's presence picks which registry path holds the registration
            ' value.
            regKey2 = Registry.LocalMachine.OpenSubKey("SOFTWARE\Wow6432Node\", False)
            If regKey2 Is Nothing Then
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\AFEVersion\", False)
                ' Reads the key's default (unnamed) value. A missing AFEVersion key leaves regKey
                ' as Nothing, and the resulting exception is caught below as False.
                registered = regKey.GetValue("")
                regKey.Close()
            Else
                regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Wow6432Node\AFEVersion\", False)
                registered = regKey.GetValue("")
                regKey.Close()
            End If
            ' Only the exact text "True" counts as registered.
            If registered = "True" Then
                Return True
            ElseIf registered <> "True" Then
                Return False
            End If
        Catch
            Return False
        End Try
        Return False
    End Function 'Checks the Registry
    Private Function GetBannedKeys(ByVal _SerialKey As String) As Boolean
        ' True when the given key appears in the BannedKeys collection of a new clsVersionData.
        Dim BannedKeys As New clsVersionData
        If BannedKeys.BannedKeys.Contains(_SerialKey) Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Rebuilds a 25-byte expected serial from the first five bytes and compares it with the whole
    ''' serial. Dashes are removed before the length check, so a dashed key of 29 characters with
    ''' four dashes can qualify.
    ''' </summary>
    Public Function VerifyCode(ByVal Serial As String) As Boolean
        Dim serialCode As Byte() = System.Text.Encoding.ASCII.GetBytes(Serial.Replace("-", Nothing))
        If serialCode.Length <> 25 Then
            Return False
        End If
        Dim dataPart As Byte() = New Byte(4) {}
        Dim i As Integer
        For i = 0 To 4
            dataPart(i) = serialCode(i)
        Next i

        ' Four rounds each append 5 derived bytes, so dataPart grows 5, 10, 15, 20, 25.
        For j As Integer = 0 To 3
            Dim serialPart As Byte() = New Byte(4) {}
            ' Takes the CRC-32 of everything built so far as unpadded hex text. Doubling it lets
            ' index k reach j+4 (at most 7) whenever the hex has at least four digits.
            Dim serialBytes As Byte() = System.Text.Encoding.ASCII.GetBytes(Hex(ComputeChecksum(dataPart)))
            serialBytes = Combine(serialBytes, serialBytes)

            For k As Integer = j To j + 4

                Dim y As Integer = 0
                ' y ends as the character's position in _chars, or 36 if it is absent.
                For Each _char As Byte In _chars
                    If serialBytes(k) = _chars(y) Then
                        Exit For
                    End If
                    y = y + 1
                Next

                ' Mixes the character with rows 0, 2 and 3 and maps it through row 1. (j >> 2) is
                ' 0 for every j from 0 to 3.
                serialPart(k - j) = _sbox(1, (serialBytes(k) Xor (_sbox(0, (y + j) Mod 36) + _sbox(2, ((serialBytes(k) Xor _sbox(3, (y Xor (j >> 2)) Mod 36)) Mod 36)))) Mod 36)
            Next
            dataPart = Combine(dataPart, serialPart)
        Next


        'Verify the checksum
        dataPart = getSHA1Hash(dataPart)


        ' Both arrays hold 25 bytes here, so t stays in range. One mismatch rejects the serial.
        Dim t As Integer = 0
        For Each b As Byte In serialCode
            If b <> dataPart(t) Then
                Return False
            End If
            t = t + 1

        Next b
        Return True
    End Function
    ''' <summary>
    ''' Returns a new array holding b1's bytes followed by b2's.
    ''' </summary>
    Public Function Combine(ByVal b1 As Byte(), ByVal b2 As Byte()) As Byte()
        Dim c As Byte() = New Byte(b1.Length + b2.Length - 1) {}
        Dim u As Integer = 0
        For Each b As Byte In b1
            c(u) = b
            u = u + 1
        Next b
        For Each b As Byte In b2
            c(u) = b
            u = u + 1
        Next b
        Return c
    End Function

    ''' <summary>
    ''' Returns an array as long as the input. Each byte is the row-3 lookup of the input byte XOR
    ''' the matching character of the uppercase hex SHA-1 digest. The first five bytes are then
    ''' copied back unchanged. The 40-character digest limits input to 40 bytes.
    ''' </summary>
    Public Function getSHA1Hash(ByVal bt As Byte()) As Byte()
        Dim intLoop As Integer
        Dim strListEntry As String
        Dim bytOriginal As Byte()
        Dim intTmp As Integer
        Dim bytRet(bt.Length - 1) As Byte

        Dim objSHA As New System.Security.Cryptography.SHA1CryptoServiceProvider

        Dim bt_hash As Byte() = objSHA.ComputeHash(bt)

        strListEntry = ""
        For Each b As Byte In bt_hash
            strListEntry += b.ToString("x2")
        Next

        bytOriginal = System.Text.Encoding.ASCII.GetBytes(strListEntry.ToUpper)

        intTmp = 0
        For Each b As Byte In bt
            bytRet(intTmp) = _sbox(3, (b Xor bytOriginal(intTmp)) Mod 36)
            intTmp += 1
        Next

        For intLoop = 0 To 4
            bytRet(intLoop) = bt(intLoop)
        Next


        Return bytRet

    End Function

    ''' <summary>
    ''' Builds the 256-entry lookup table for reflected CRC-32. Each entry is its index shifted
    ''' right eight times, XORing in the polynomial whenever a 1 bit falls off.
    ''' </summary>
    Sub New()

        'The CRC32 polynomial has special values the generate the required
        'CRC value 0xEDB88320.
        Dim polynomial As UInteger = &HEDB88320UI  'CRC32 Polynomial
        table = New UInteger(255) {}

        Dim entry As UInteger = 0
        Dim t As UInteger
        Dim j As Integer

        For t = 0 To table.Length - 1
            entry = t
            For j = 8 To 1 Step -1
                If (entry And 1) = 1 Then
                    entry = (entry >> 1) Xor polynomial
                Else
                    entry = entry >> 1
                End If
            Next j
            table(t) = entry
        Next
    End Sub 'New

    ''' <summary>
    ''' Starts from all ones and folds in one byte per table lookup, then complements the result. An
    ''' empty array therefore returns Not &amp;HFFFFFFFF, which is 0.
    ''' </summary>
    Public Function ComputeChecksum(ByVal bytes As Byte()) As UInteger
        Dim crc As UInteger = &HFFFFFFFFUI
        For i As Integer = 0 To bytes.Length - 1
            Dim index As Byte = CByte(((crc) And &HFF) Xor bytes(i))
            crc = CUInt(((crc >> 8) And &HFFFFFF) Xor table(index))
        Next i
        Return Not crc
    End Function
End Class
