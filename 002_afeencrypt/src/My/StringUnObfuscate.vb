Namespace My
Public Class StringUnobfuscate
    Public Shared Function US(ByVal sInput As String) As String
        Return UnObfuscateString(sInput)
    End Function
    Public Shared Function UnObfuscateString(ByVal sInput As String) As String
        'This accepts a scrambled string and returns plaintext

        Dim lStrLength As Integer
        '- length of string to scramble
        Dim lPos As Integer
        '- position to exchange
        Dim lStartPos As Integer
        '- Start of second half of string
        Dim lSingleFlg As Integer
        '- sw for odd length

        Dim bRtnString As String
        Dim s1 As String
        '- used to change seed string
        Dim sAddString As String

        bRtnString = ""
        '- initialize variable here
        s1 = ""
        sAddString = ""

        lStrLength = sInput.Length
        '- get string length
        lSingleFlg = lStrLength Mod 2
        '- if 1, then odd
        lStartPos = lStrLength \ 2
        '- half of string length

        'rebuild starting from the end
        For lPos = lStartPos + lSingleFlg To 1 Step -1
            If lSingleFlg = 0 Then bRtnString = bRtnString & Mid(sInput, lPos + lStartPos, 1)

            'get second part of string 2 of 2
            bRtnString = bRtnString & Mid(sInput, lPos, 1)
            'reverse order for first part

            'add last character of odd string
            If (lSingleFlg = 1) And (lPos <> 1) Then bRtnString = bRtnString & Mid(sInput, lPos + lStartPos, 1)
        Next
        Return bRtnString
    End Function
End Class
End Namespace
