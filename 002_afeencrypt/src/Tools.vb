Imports System.IO

Module modLoadAlgorithms

#Region "GlobalKeySize"

    'Currently all of the ciphers key sizes are stored as shorts
    Public AES As Short
    Public AESLite As Short
    Public Blowfish As Short
    Public Camellia As Short
    Public CamelliaLite As Short
    Public CAST5 As Short
    Public CAST6 As Short
    Public DES As Short
    Public DESede As Short
    Public GOST As Short
    Public Noekeon As Short
    Public RC2 As Short
    Public RC5 As Short
    Public RC6 As Short
    Public SEED As Short
    Public Serpent As Short
    Public Skipjack As Short
    Public TEA As Short
    Public XTEA As Short
    Public Twofish As Short

    ''' <summary>
    ''' The stream cipher sizes are kept apart because they fill the second list and the stream
    ''' branch of GetSelectedAlgorithmKeysize.
    ''' </summary>
    Public ARC4 As Short
    Public HC128 As Short
    Public HC256 As Short
    Public VMPCKSA3 As Short
    Public VMPC As Short
    Public ISAAC As Short
    Public Salsa20 As Short

#End Region

#Region "Backup"

    'Some objects can undergo change at runtime
    'To Insure a functional program that can allow more loading of versions
    'The Program Will Save some things inorder
    Public AES_BU As Short
    ''' <summary>
    ''' Each _BU field mirrors the key size field of the same name. BackUpKeysizes fills them and
    ''' RestoreKeysizes copies them back, so before any backup has run they hold 0.
    ''' </summary>
    Public AESLite_BU As Short
    Public Blowfish_BU As Short
    Public Camellia_BU As Short
    Public CamelliaLite_BU As Short
    Public CAST5_BU As Short
    Public CAST6_BU As Short
    Public DES_BU As Short
    Public DESede_BU As Short
    Public GOST_BU As Short
    Public Noekeon_BU As Short
    Public RC2_BU As Short
    Public RC5_BU As Short
    Public RC6_BU As Short
    Public SEED_BU As Short
    Public Serpent_BU As Short
    Public Skipjack_BU As Short
    Public TEA_BU As Short
    Public XTEA_BU As Short
    Public Twofish_BU As Short

    Public ARC4_BU As Short
    Public HC128_BU As Short
    Public HC256_BU As Short
    Public VMPCKSA3_BU As Short
    Public VMPC_BU As Short
    Public ISAAC_BU As Short
    Public Salsa20_BU As Short

#End Region

    ''' <summary>
    ''' Rebuilds both cipher lists so their labels show the current key sizes. The order of items
    ''' here is the index contract for GetSelectedAlgorithmKeysize, so an item added or moved here
    ''' needs a matching change to its Case numbers.
    ''' </summary>
    Public Sub LoadAlgorithmscbx()

        ' Each list keeps its selected cipher across the refresh.
        Dim BlockIndex As Integer = frmAdvancedSettings._cbxCSP_v4.SelectedIndex, StreamIndex As Integer = frmAdvancedSettings._cbxOTPCSP.SelectedIndex
        'Load Block Ciphers
        frmAdvancedSettings._cbxCSP_v4.Items.Clear()
        ' Block list positions run from 0 (AES) to 19 (Twofish); for example, index 8 is the 3-DES
        ' label and maps to DESede.
        frmAdvancedSettings._cbxCSP_v4.Items.Add("AES (" & AES.ToString & " bits)")
        frmAdvancedSettings._cbxCSP_v4.Items.Add("AES Lite (" & AESLite.ToString & " bits)")
        frmAdvancedSettings._cbxCSP_v4.Items.Add("Blowfish (" & Blowfish.ToString & " bits)")
        frmAdvancedSettings._cbxCSP_v4.Items.Add("Camellia (" & Camellia.ToString & " bits)")
        frmAdvancedSettings._cbxCSP_v4.Items.Add("Camellia Lite (" & CamelliaLite.ToString & " bits)")
        frmAdvancedSettings._cbxCSP_v4.Items.Add("CAST5 (" & CAST5.ToString & " bits)")
        frmAdvancedSettings._cbxCSP_v4.Items.Add("CAST6 (" & CAST6.ToString & " bits)")
        frmAdvancedSettings._cbxCSP_v4.Items.Add("DES (" & DES.ToString & " bits)")
        frmAdvancedSettings._cbxCSP_v4.Items.Add("3-DES (" & DESede.ToString & " bits)")
        frmAdvancedSettings._cbxCSP_v4.Items.Add("GOST-28147-89 (" & GOST.ToString & " bits)")
        frmAdvancedSettings._cbxCSP_v4.Items.Add("Noekeon (" & Noekeon.ToString & " bits)")
        frmAdvancedSettings._cbxCSP_v4.Items.Add("RC2 (" & RC2.ToString & " bits)")
        frmAdvancedSettings._cbxCSP_v4.Items.Add("RC5-32 (" & RC5.ToString & " bits)")
        frmAdvancedSettings._cbxCSP_v4.Items.Add("RC6 (" & RC6.ToString & " bits)")
        frmAdvancedSettings._cbxCSP_v4.Items.Add("SEED (" & SEED.ToString & " bits)")
        frmAdvancedSettings._cbxCSP_v4.Items.Add("Serpent (" & Serpent.ToString & " bits)")
        frmAdvancedSettings._cbxCSP_v4.Items.Add("Skipjack (" & Skipjack.ToString & " bits)")
        frmAdvancedSettings._cbxCSP_v4.Items.Add("TEA (" & TEA.ToString & " bits)")
        frmAdvancedSettings._cbxCSP_v4.Items.Add("XTEA (" & XTEA.ToString & " bits)")
        frmAdvancedSettings._cbxCSP_v4.Items.Add("Twofish (" & Twofish.ToString & " bits)")

        'LoadStreamCiphers
        frmAdvancedSettings._cbxOTPCSP.Items.Clear()
        ' Stream list positions 0 to 6 match the stream Case numbers. The Vernam item at index 7
        ' has no Case, so GetSelectedAlgorithmKeysize returns 0 for it.
        frmAdvancedSettings._cbxOTPCSP.Items.Add("ARC4 (" & ARC4.ToString & " bits)")
        frmAdvancedSettings._cbxOTPCSP.Items.Add("HC-128 (" & HC128.ToString & " bits)")
        frmAdvancedSettings._cbxOTPCSP.Items.Add("HC-256 (" & HC256.ToString & " bits)")
        frmAdvancedSettings._cbxOTPCSP.Items.Add("VMPC-KSA3 (" & VMPCKSA3.ToString & " bits)")
        frmAdvancedSettings._cbxOTPCSP.Items.Add("VMPC (" & VMPC.ToString & " bits)")
        frmAdvancedSettings._cbxOTPCSP.Items.Add("ISAAC (" & ISAAC.ToString & " bits)")
        frmAdvancedSettings._cbxOTPCSP.Items.Add("Salsa20 (" & Salsa20.ToString & " bits)")
        frmAdvancedSettings._cbxOTPCSP.Items.Add("Vernam Cipher (RND OTP)")
        ' The saved indices are still valid because both lists are refilled with the same number
        ' of items. An index of -1, meaning nothing was selected, leaves the list unselected.
        frmAdvancedSettings._cbxCSP_v4.SelectedIndex = BlockIndex
        frmAdvancedSettings._cbxOTPCSP.SelectedIndex = StreamIndex

    End Sub

    ''' <summary>
    ''' Writes all 27 key sizes to the private settings file under text keys. Each key must match
    ''' the one MatchKeysizes reads back; for example, DESede is stored as "3-DES" and RC5 as
    ''' "RC5-32".
    ''' </summary>
    Public Sub SaveAlgorithmKeysizes()

        Try

            Dim UserSettings As New clsAppSettings(clsAppSettings.Config.PrivateFile)

            UserSettings.SaveSetting("AES", AES)
            UserSettings.SaveSetting("AESLite", AESLite)
            UserSettings.SaveSetting("Blowfish", Blowfish)
            UserSettings.SaveSetting("Camellia", Camellia)
            UserSettings.SaveSetting("CamelliaLite", CamelliaLite)
            UserSettings.SaveSetting("CAST5", CAST5)
            UserSettings.SaveSetting("CAST6", CAST6)
            UserSettings.SaveSetting("DES", DES)
            UserSettings.SaveSetting("3-DES", DESede)
            UserSettings.SaveSetting("GOST-28147", GOST)
            UserSettings.SaveSetting("Noekeon", Noekeon)
            UserSettings.SaveSetting("RC2", RC2)
            UserSettings.SaveSetting("RC5-32", RC5)
            UserSettings.SaveSetting("RC6", RC6)
            UserSettings.SaveSetting("SEED", SEED)
            UserSettings.SaveSetting("Serpent", Serpent)
            UserSettings.SaveSetting("Skipjack", Skipjack)
            UserSettings.SaveSetting("TEA", TEA)
            UserSettings.SaveSetting("XTEA", XTEA)
            UserSettings.SaveSetting("Twofish", Twofish)
            UserSettings.SaveSetting("ARC4", ARC4)
            UserSettings.SaveSetting("HC-128", HC128)
            UserSettings.SaveSetting("HC-256", HC256)
            UserSettings.SaveSetting("VMPC-KSA3", VMPCKSA3)
            UserSettings.SaveSetting("VMPC", VMPC)
            UserSettings.SaveSetting("ISAAC", ISAAC)
            UserSettings.SaveSetting("Salsa20", Salsa20)

        Catch ex As Exception

            ' Any settings error is treated as fatal: the message is shown and End stops the whole
            ' program instead of carrying on.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Encryption Wizard")
            End

        End Try


    End Sub

    ''' <summary>
    ''' Maps a list index to a key size, choosing the block or stream table by
    ''' frmAdvancedSettings.SYK. With no declared return type, the Short comes back boxed as an
    ''' Object. An index with no matching Case, such as stream index 7 or -1, leaves Return_keysize
    ''' at its default of 0.
    ''' </summary>
    Public Function GetSelectedAlgorithmKeysize(ByVal Algorithm As Short)

        Try

            Dim Return_keysize As Short

            ' Only BlockCipher selects the block table; any other SYK value, not just
            ' StreamCipher, falls through to the stream table.
            If (frmAdvancedSettings.SYK = SymetricKeyType.BlockCipher) Then

                Select Case Algorithm


                    ' Case numbers follow the order in which LoadAlgorithmscbx adds block items;
                    ' for example, Case 9 is the GOST-28147-89 entry.
                    Case 0
                        Return_keysize = AES

                    Case 1
                        Return_keysize = AESLite

                    Case 2
                        Return_keysize = Blowfish

                    Case 3
                        Return_keysize = Camellia

                    Case 4
                        Return_keysize = CamelliaLite

                    Case 5
                        Return_keysize = CAST5

                    Case 6
                        Return_keysize = CAST6

                    Case 7
                        Return_keysize = DES

                    Case 8
                        Return_keysize = DESede

                    Case 9
                        Return_keysize = GOST

                    Case 10
                        Return_keysize = Noekeon

                    Case 11
                        Return_keysize = RC2

                    Case 12
                        Return_keysize = RC5

                    Case 13
                        Return_keysize = RC6

                    Case 14
                        Return_keysize = SEED

                    Case 15
                        Return_keysize = Serpent

                    Case 16
                        Return_keysize = Skipjack

                    Case 17
                        Return_keysize = TEA

                    Case 18
                        Return_keysize = XTEA

                    Case 19
                        Return_keysize = Twofish

                End Select

            Else

                Select Case Algorithm


                    ' Stream Case numbers follow the stream list order, and Case 6 (Salsa20) is
                    ' the last one with a size.
                    Case 0
                        Return_keysize = ARC4

                    Case 1
                        Return_keysize = HC128

                    Case 2
                        Return_keysize = HC256

                    Case 3
                        Return_keysize = VMPCKSA3

                    Case 4
                        Return_keysize = VMPC

                    Case 5
                        Return_keysize = ISAAC

                    Case 6
                        Return_keysize = Salsa20

                End Select

            End If

            Return Return_keysize

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "Encryption Wizard")
            End

        End Try


    End Function

    ''' <summary>
    ''' Reports, as a boxed Boolean, whether every key size in memory equals the value stored in the
    ''' private settings file. True means the saved settings already hold the current sizes.
    ''' </summary>
    Public Function MatchKeysizes()


        Try

            Dim UserSettings As New clsAppSettings(clsAppSettings.Config.PrivateFile)
            Dim Match As Boolean

            ' VB's And does not short-circuit, so all 27 settings are read and parsed even after a
            ' mismatch is found. A stored value that is not a valid Short makes Short.Parse throw,
            ' and the Catch below then ends the program.
            If Short.Parse(UserSettings.GetSetting("AES")) = AES And _
               Short.Parse(UserSettings.GetSetting("AESLite")) = AESLite And _
               Short.Parse(UserSettings.GetSetting("Blowfish")) = Blowfish And _
               Short.Parse(UserSettings.GetSetting("Camellia")) = Camellia And _
               Short.Parse(UserSettings.GetSetting("CamelliaLite")) = CamelliaLite And _
               Short.Parse(UserSettings.GetSetting("CAST5")) = CAST5 And _
               Short.Parse(UserSettings.GetSetting("CAST6")) = CAST6 And _
               Short.Parse(UserSettings.GetSetting("DES")) = DES And _
               Short.Parse(UserSettings.GetSetting("3-DES")) = DESede And _
               Short.Parse(UserSettings.GetSetting("GOST-28147")) = GOST And _
               Short.Parse(UserSettings.GetSetting("Noekeon")) = Noekeon And _
               Short.Parse(UserSettings.GetSetting("RC2")) = RC2 And _
               Short.Parse(UserSettings.GetSetting("RC5-32")) = RC5 And _
               Short.Parse(UserSettings.GetSetting("RC6")) = RC6 And _
               Short.Parse(UserSettings.GetSetting("SEED")) = SEED And _
               Short.Parse(UserSettings.GetSetting("Serpent")) = Serpent And _
               Short.Parse(UserSettings.GetSetting("Skipjack")) = Skipjack And _
               Short.Parse(UserSettings.GetSetting("TEA")) = TEA And _
               Short.Parse(UserSettings.GetSetting("XTEA")) = XTEA And _
               Short.Parse(UserSettings.GetSetting("Twofish")) = Twofish And _
               Short.Parse(UserSettings.GetSetting("ARC4")) = ARC4 And _
               Short.Parse(UserSettings.GetSetting("HC-128")) = HC128 And _
               Short.Parse(UserSettings.GetSetting("HC-256")) = HC256 And _
               Short.Parse(UserSettings.GetSetting("VMPC-KSA3")) = VMPCKSA3 And _
               Short.Parse(UserSettings.GetSetting("VMPC")) = VMPC And _
               Short.Parse(UserSettings.GetSetting("ISAAC")) = ISAAC And _
               Short.Parse(UserSettings.GetSetting("Salsa20")) = Salsa20 Then

                Match = True

            Else

                Match = False

            End If

            Return Match

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "Encryption Wizard")
            End

        End Try

    End Function

    ''' <summary>
    ''' Rolls every key size back to the last BackUpKeysizes snapshot, then redraws the lists so
    ''' their labels show the restored sizes. If called before any backup, it sets every size to 0.
    ''' </summary>
    Public Sub RestoreKeysizes()

        AES = AES_BU
        AESLite = AESLite_BU
        Blowfish = Blowfish_BU
        Camellia = Camellia_BU
        CamelliaLite = CamelliaLite_BU
        CAST5 = CAST5_BU
        CAST6 = CAST6_BU
        DES = DES_BU
        DESede = DESede_BU
        GOST = GOST_BU
        Noekeon = Noekeon_BU
        RC2 = RC2_BU
        RC5 = RC5_BU
        RC6 = RC6_BU
        SEED = SEED_BU
        Serpent = Serpent_BU
        Skipjack = Skipjack_BU
        TEA = TEA_BU
        XTEA = XTEA_BU
        Twofish = Twofish_BU

        ARC4 = ARC4_BU
        HC128 = HC128_BU
        HC256 = HC256_BU
        VMPCKSA3 = VMPCKSA3_BU
        VMPC = VMPC_BU
        ISAAC = ISAAC_BU
        Salsa20 = Salsa20_BU

        LoadAlgorithmscbx()

    End Sub

    ''' <summary>
    ''' Copies all 27 current key sizes into the _BU fields, which only RestoreKeysizes reads. Each
    ''' call overwrites the previous snapshot.
    ''' </summary>
    Public Sub BackUpKeysizes()

        AES_BU = AES
        AESLite_BU = AESLite
        Blowfish_BU = Blowfish
        Camellia_BU = Camellia
        CamelliaLite_BU = CamelliaLite
        CAST5_BU = CAST5
        CAST6_BU = CAST6
        DES_BU = DES
        DESede_BU = DESede
        GOST_BU = GOST
        Noekeon_BU = Noekeon
        RC2_BU = RC2
        RC5_BU = RC5
        RC6_BU = RC6
        SEED_BU = SEED
        Serpent_BU = Serpent
        Skipjack_BU = Skipjack
        TEA_BU = TEA
        XTEA_BU = XTEA
        Twofish_BU = Twofish

        ARC4_BU = ARC4
        HC128_BU = HC128
        HC256_BU = HC256
        VMPCKSA3_BU = VMPCKSA3
        VMPC_BU = VMPC
        ISAAC_BU = ISAAC
        Salsa20_BU = Salsa20

    End Sub

End Module

Module modResetUserSettings
    ''' <summary>
    ''' Deletes application.config from the current user's application data folder if it exists. A
    ''' failure is only reported in a message box, whereas the settings routines above end the
    ''' program on error.
    ''' </summary>
    Public Sub RemoveSettings()


        Try

            If File.Exists(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & _
                           "\application.config") = True Then

                File.Delete(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & _
                            "\application.config")

            End If

        Catch ex As Exception
            ComponentFactory.Krypton.Toolkit.KryptonMessageBox.Show(ex.Message, "Encryption Wizard", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


End Module

Module modPRNGMT19937

    ''' <summary>
    ''' Returns the fractional part of a sum of three generators as a digit string. Passing 0
    ''' continues the stored sequence, any nonzero Number reseeds from that number, and the first
    ''' call with 0 seeds from System.Random. The static state persists between calls and is shared
    ''' by every caller of this function.
    ''' </summary>
    Public Function RndM(Optional ByVal Number As Long = 0) As String

        Dim Rnd As New Random

        'A Static Variable Is One That Remains In Memory Only For The Life Of Its Procedure
        Static blnInitialized As Boolean
        Static lngX As Long, lngY As Long, lngZ As Long

        'Autofill Filed Incase Number Is Not Passed And No Seed Is Held Yet
        If Number = 0 And Not blnInitialized Then
            ' Replacing 0 with a random nonzero value on the first call sends it into the seeding
            ' branch below.
            Number = Rnd.Next(1, 1000000000)
        End If

        'Effective Seed Value Is LngX, LngY, LngZ
        If blnInitialized And (Number = 0) Then
            ' Each component takes a multiplicative step under its own prime modulus; for example,
            ' lngX = 1000 becomes 171000 mod 30269 = 19655. Because each multiplier is below its
            ' prime modulus, a nonzero component never becomes 0.
            lngX = 171 * lngX Mod 30269
            lngY = 172 * lngY Mod 30307
            lngZ = 170 * lngZ Mod 30323
        Else
            'Seed was passed in or random seed not yet initialised
            'Randomly choose three from the the Rnd function.
            Dim seed As Long = Rnd.Next(1, 1000000000)
            'Need to retain 3 bytes from seed
            If Number = 0 Then
                Number = seed * &H3C
            Else
                ' Masking with &H7FFFFFFF clears the sign bit and all higher bits, so a negative
                ' seed still yields non-negative residues.
                Number = Number And &H7FFFFFFF
            End If
            ' For example, a seed of 1000 gives lngX = lngY = lngZ = 1000, because 1000 is below
            ' all three moduli.
            lngX = Number Mod 30269
            lngY = Number Mod 30307
            lngZ = Number Mod 30323
            ' A zero component would stay zero under the multiplications above. So a seed that is
            ' an exact multiple of a modulus, such as 30269 for lngX, is replaced by that
            ' generator's multiplier.
            If lngX <= 0 Then lngX = 171
            If lngY <= 0 Then lngY = 172
            If lngZ <= 0 Then lngZ = 170
            blnInitialized = True
        End If
        ' Each term lies between 0 and 1, so bound is below 3 and its fractional part lies in [0,
        ' 1). With all three components at 1000, bound is about 0.0990111.
        Dim bound As Double = lngX / 30269.0 + lngY / 30307.0 + lngZ / 30323.0
        ' Replace strips the leading "0." from the decimal text, so a value of about 0.0990111 is
        ' returned as "0990111" followed by its remaining digits.
        Dim Output As String = (bound - Int(bound)).ToString.Replace("0.", "")

        Return Output

    End Function


End Module

Module modPRNGWichmannHill

    ''' <summary>
    ''' Uses the same generator and seeding as the string version in modPRNGMT19937, but with its
    ''' own static state. It returns the fractional part directly as a Double in [0, 1).
    ''' </summary>
    Public Function RndM(Optional ByVal Number As Long = 0) As Double

        Dim Rnd As New Random

        'A Static Variable Is One That Remains In Memory Only For The Life Of Its Procedure
        Static blnInitialized As Boolean
        Static lngX As Long, lngY As Long, lngZ As Long

        'Autofill Filed Incase Number Is Not Passed And No Seed Is Held Yet
        If Number = 0 And Not blnInitialized Then
            Number = Rnd.Next(1, 1000000000)
        End If

        'Effective Seed Value Is LngX, LngY, LngZ
        If blnInitialized And (Number = 0) Then
            lngX = 171 * lngX Mod 30269
            lngY = 172 * lngY Mod 30307
            lngZ = 170 * lngZ Mod 30323
        Else
            'Seed was passed in or random seed not yet initialised
            'Randomly choose three from the the Rnd function.
            Dim seed As Long = Rnd.Next(1, 1000000000)
            'Need to retain 3 bytes from seed
            If Number = 0 Then
                Number = seed * &H3C
            Else
                Number = Number And &H7FFFFFFF
            End If
            lngX = Number Mod 30269
            lngY = Number Mod 30307
            lngZ = Number Mod 30323
            If lngX <= 0 Then lngX = 171
            If lngY <= 0 Then lngY = 172
            If lngZ <= 0 Then lngZ = 170
            blnInitialized = True
        End If
        Dim bound As Double = lngX / 30269.0 + lngY / 30307.0 + lngZ / 30323.0
        ' With a seed of 1000, the first call returns about 0.0990111 without stepping; later
        ' calls with 0 step all three components first.
        Return (bound - Int(bound))

    End Function

End Module

Module modSearchDir

    ''' <summary>
    ''' Runs SecureRemove on every file directly inside Directory, whatever its name or extension;
    ''' subdirectories are not searched.
    ''' </summary>
    Public Sub Remove_tmpFiles(ByVal Directory As String)

        'Evaluates A Directory for its Temporary Files
        'Removes Any Temp Files
        Dim DirectoryInfo As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(Directory)
        Dim FileInfo As FileInfo

        For Each FileInfo In DirectoryInfo.GetFiles
            SecureRemove(FileInfo.FullName)
        Next

    End Sub

    Public Sub SecureRemove(ByVal Filename As String)

        ' A missing path is skipped without error, so a second call on the same path does nothing.
        If File.Exists(Filename) = False Then Exit Sub

        ' The contents are overwritten with zeros in place, down to the disk, before the file goes.
        Dim objStream As New System.IO.FileStream(Filename, FileMode.Open, FileAccess.Write)
        ' Zeros(65535) declares 65536 elements, so the file is overwritten in 64 KiB blocks.
        Dim Zeros(65535) As Byte
        Do While objStream.Position < objStream.Length
            ' The last write is cut to the bytes that remain, so the file length never grows; for
            ' example, a 100000-byte file gets 65536 bytes and then 34464.
            objStream.Write(Zeros, 0, CInt(Math.Min(Zeros.Length, objStream.Length - objStream.Position)))
        Loop
        objStream.Flush(True)

        objStream.Close()
        File.Delete(Filename)

    End Sub

End Module

Module modString


    Public Function ObfuscateString_MultiLoop(ByVal sInput As String, ByVal Passes As Integer) As String


        For index As Integer = 0 To Passes - 1

            Dim sOutput As String = ""

            Dim iLen As Integer = 0
            Dim iNdx As Integer = 0
            iLen = sInput.Length
            'First read from end, pick up every second char
            For iNdx = iLen To 1 Step -2
                sOutput = sOutput & Mid(sInput, iNdx, 1)
            Next iNdx
            'Then pick up remaining chars
            For iNdx = iLen - 1 To 1 Step -2
                sOutput = sOutput & Mid(sInput, iNdx, 1)
            Next iNdx

            sInput = sOutput

        Next

        Return sInput

    End Function

    ''' <summary>
    ''' Performs one pass: the characters at positions n, n-2 and so on are taken first, then the
    ''' rest in descending order. For example, "abcde" becomes "ecadb" and "abcd" becomes "dbca".
    ''' Only the order changes, and an empty string comes back empty.
    ''' </summary>
    Public Function ObfuscateString(ByVal sInput As String) As String

        Dim sOutput As String = ""

        Dim iLen As Integer = 0
        Dim iNdx As Integer = 0
        iLen = sInput.Length
        'First read from end, pick up every second char
        For iNdx = iLen To 1 Step -2
            sOutput = sOutput & Mid(sInput, iNdx, 1)
        Next iNdx
        'Then pick up remaining chars
        For iNdx = iLen - 1 To 1 Step -2
            sOutput = sOutput & Mid(sInput, iNdx, 1)
        Next iNdx
        Return sOutput

    End Function

    Public Function UnObfuscateString(ByVal sInput As String) As String

        Dim sOutput As String = ""

        Dim iLen As Integer = 0
        Dim iOdd As Integer = 0
        Dim iHalf As Integer = 0
        Dim iNdx As Integer = 0

        iLen = sInput.Length 'Entire string length
        iOdd = iLen Mod 2    '0 if even or 1 if odd
        iHalf = iLen \ 2     'Roughly Half String length
        'Read alternately from both parts of input concatenating output
        For iNdx = (iHalf + iOdd) To 1 Step -1
            ' For even lengths, the second-part character comes before the first-part one at each
            ' step; with "dbca", iNdx = 2 appends "a" (position 4) and then "b".
            If iOdd = 0 Then
                sOutput = sOutput + Mid(sInput, (iNdx + iHalf), 1)
            End If
            sOutput = sOutput + Mid(sInput, iNdx, 1)
            ' For odd lengths, the first part holds one extra character, so the final step at iNdx
            ' = 1 appends no partner; with "ecadb", that last character is "e".
            If iOdd = 1 And iNdx <> 1 Then
                sOutput = sOutput + Mid(sInput, (iNdx + iHalf), 1)
            End If
        Next

        Return sOutput

    End Function

End Module

''' <summary>
''' Values select the table used by GetSelectedAlgorithmKeysize: BlockCipher selects the 20 block
''' sizes and StreamCipher the stream sizes.
''' </summary>
Public Enum SymetricKeyType As Integer
    BlockCipher = 0
    StreamCipher = 1
End Enum
