Option Strict On
Imports System.Linq

Module clsConvert
    ''Hexandecimal
    Public Function FromHex(ByVal Hex As String) As Long
        ' Digits only, with no "0x" prefix or sign; Long.Parse throws on any other character or a
        ' value beyond 64 bits.
        Return Long.Parse(Hex, System.Globalization.NumberStyles.HexNumber)
    End Function
    Public Function ToHex(ByVal Deci As Long) As String
        ' "X" gives uppercase digits, and a negative value comes out in two's-complement form, so
        ' -1 gives sixteen F's.
        Return Deci.ToString("X")
    End Function
#Region "Base36"
    Public Function FromBase36(ByVal IBase36 As String) As Long
        ' Upper-casing lets lowercase letters match the same digit values.
        IBase36 = IBase36.ToUpper
        Dim Base36() As String = New String() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "A", "B",
                                               "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M",
                                               "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X",
                                               "Y", "Z"}
        Dim System As Long = 0
        Dim XP As Long
        ' Walks from the rightmost character, and each digit's array index is its value. Example
        ' "1Z": Z is 35×1, then 1 is 1×36, total 71.
        For i = IBase36.Length - 1 To 0 Step -1
            XP = CLng(Math.Pow(36, IBase36.Length - 1 - i))
            If Base36.Contains(IBase36.Chars(i).ToString) Then
                System += (Array.LastIndexOf(Base36, IBase36.Chars(i).ToString) * XP)
            Else
                ' Any character outside 0-9 and A-Z aborts the conversion; an empty string returns
                ' 0.
                Throw New InvalidCastException
            End If
        Next
        Return System

    End Function
    Public Function ToBase36(ByVal IBase36 As Double) As String
        Dim Base36() As String = New String() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "A", "B",
                                               "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M",
                                               "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X",
                                               "Y", "Z"}
        Dim tmpStr As String = ""
        Dim tmpDec As Decimal

        Dim remainder As Long

        ' Zero, negative or fractional inputs below 1 return an empty string.
        While Not IBase36 < 1

            ' Fractions are dropped. Example 71: 71 mod 36 = 35 gives "Z", then 71 \ 36 = 1 gives
            ' "1Z".
            tmpDec = CDec(Math.Floor(IBase36) Mod 36)
            tmpStr = Base36(Convert.ToInt32(tmpDec)) & tmpStr
            ' The whole part of IBase36, as an Int64, is divided by 36
            IBase36 = Math.DivRem(CLng(Math.Floor(IBase36)),
                                  36L, remainder)
        End While
        Return tmpStr
    End Function
#End Region
End Module
