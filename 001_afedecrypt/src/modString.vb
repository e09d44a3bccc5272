Module modString
    Public Function ObfuscateString_MultiLoop(sInput As String, Passes As Integer) As String
        ' Zero or negative Passes returns the input unchanged.
        For I = 0 To Passes - 1
            Dim iPos As Integer
            Dim iLength As Integer
            Dim sOutput As String
            sOutput = ""
            iLength = sInput.Length
            For iPos = iLength To 1 Step -2
                sOutput = sOutput + Mid$(sInput, iPos, 1)
            Next iPos
            For iPos = iLength - 1 To 1 Step -2
                sOutput = sOutput + Mid$(sInput, iPos, 1)
            Next iPos
            sInput = sOutput
        Next I

        ObfuscateString_MultiLoop = sInput
    End Function
    Public Function ObfuscateString(sInput As String) As String
        Dim iPos As Integer
        Dim iLength As Integer
        Dim sOutput As String
        sOutput = ""
        iLength = sInput.Length
        ' For "abcde" this loop picks positions 5, 3 and 1 ("eca") and the next picks 4 and 2
        ' ("db"), giving "ecadb".
        For iPos = iLength To 1 Step -2
            sOutput = sOutput + Mid$(sInput, iPos, 1)
        Next iPos
        For iPos = iLength - 1 To 1 Step -2
            sOutput = sOutput + Mid$(sInput, iPos, 1)
        Next iPos
        ObfuscateString = sOutput
    End Function
    Public Function UnObfuscateString(sInput As String) As String
        Dim iPos As Integer
        Dim iLength As Integer
        Dim iMiddle As Integer
        Dim iMod As Integer
        Dim [cStr] As String
        Dim sOutput As String
        sOutput = ""
        [cStr] = ""
        iLength = sInput.Length
        iMod = iLength Mod 2
        iMiddle = iLength \ 2
        ' For "ecadb" (odd, iMiddle 2) positions 3, 2 and 1 give a, c and e, each but the last
        ' followed by its partner iMiddle further on, rebuilding "abcde"; for even lengths the
        ' partner comes first.
        For iPos = iMiddle + iMod To 1 Step -1
            If iMod = 0 Then
                sOutput = sOutput + Mid$(sInput, iPos + iMiddle, 1)
            End If
            sOutput = sOutput + Mid$(sInput, iPos, 1)
            If iMod = 1 And iPos <> 1 Then
                sOutput = sOutput + Mid$(sInput, iPos + iMiddle, 1)
            End If
        Next iPos
        UnObfuscateString = sOutput
    End Function
End Module
