' Overwrites a file's contents in place with one or more passes of fixed, cycling or random byte
' patterns, and reports progress, pause and cancellation through events and shared flags. Each
' public method builds a buffer sized from the constructor's FileInfo and fills it byte by byte.
' It then hands the buffer to EscribeBuffer, which opens the file at the given path and writes the
' buffer from offset zero. Random passes go through RandomBuffer, which refills the shared
' ByteArray field with RandomByte values drawn from one shared cryptographic generator and returns
' whether a stop was requested. While filling, every method polls the shared PauseShred and
' StopShred flags and calls Application.DoEvents so window messages keep running on the calling
' thread. A progress counter carried across passes drives ShredProcess, and a run ends by raising
' ShredComplete, ShredError or ShredCancel.
Imports System.IO
Imports System.Threading

''' <summary>
''' Each instance is tied to one file through its constructor. Every public method runs its whole
''' overwrite synchronously on the calling thread and keeps the user interface responsive by pumping
''' messages with Application.DoEvents inside its loops.
''' </summary>
Public Class clsSecureDeletion

    ''' <summary>
    ''' Source of every buffer size and loop bound in the class. FileInfo loads the file's state on
    ''' first access and keeps it until refreshed, and no code here calls Refresh, so the length
    ''' stays as first read for the object's lifetime.
    ''' </summary>
    Private FileInfo As IO.FileInfo
    ''' <summary>
    ''' Stream opened and closed by EscribeBuffer once per pass. It is kept as a field so that
    ''' EscribeBuffer's Catch can still reach and close it.
    ''' </summary>
    Private WriteData As FileStream
    ''' <summary>
    ''' Buffer shared by all passes and by RandomBuffer, which reallocates it on each call. Several
    ''' public methods set it to Nothing when they finish so the file-sized array can be reclaimed.
    ''' </summary>
    Private ByteArray() as Byte
    Private thread As System.Threading.Thread
    Private RepeatShred As Boolean
    Private intRepeat As Integer
    Private str As String
    ''' <summary>
    ''' One cryptographic random generator, created once and shared by all instances, behind every
    ''' value RandomByte returns.
    ''' </summary>
    Private Shared ReadOnly Generador As New System.Security.Cryptography.RNGCryptoServiceProvider()
    ''' <summary>
    ''' Shared by all instances: while it is True, every fill loop in any instance spins in DoEvents
    ''' without advancing to the next byte.
    ''' </summary>
    Public Shared PauseShred As Boolean
    ''' <summary>
    ''' Shared stop request, checked once per byte by every fill loop and by RandomBuffer. No code
    ''' in this class resets it to False.
    ''' </summary>
    Public Shared StopShred As Boolean
    ''' <summary>
    ''' Captures the path as a FileInfo whose Length sizes every buffer. Each shredding method
    ''' writes to the path passed to it, so a caller passes the same path here and there for the
    ''' sizes to match the file being written.
    ''' </summary>
    Sub New(ByVal _FilePath As String)
        Me.FileInfo = New System.IO.FileInfo(_FilePath)
    End Sub
    ''' <summary>
    ''' Raised from a shredding method's Catch when any step of the run throws, whether allocating,
    ''' filling, opening or writing.
    ''' </summary>
    Public Event ShredError()
    Public Event ShredComplete()
    ''' <summary>
    ''' Carries the running progress figure each method computes; every method first raises it with
    ''' 0 before any byte is filled.
    ''' </summary>
    Public Event ShredProcess(ByVal Current As Byte)
    ''' <summary>
    ''' Raised after a stop request ends a run early. Passes written before the stop stay on disk.
    ''' </summary>
    Public Event ShredCancel()
#Region " Shred Files "
    ''' <summary>
    ''' Underwriting the file with a byte of 255 (NSA-style).
    ''' </summary>
    ''' <param name="_FilePath">
    ''' File path to shred
    ''' </param>
    ''' <remarks>
    ''' 1 pass
    ''' </remarks>
    Public Sub Simple_Overwrite(ByVal _FilePath As String)
        ' Everything runs inside one Try. Any failure, from allocating the buffer to opening or
        ' writing the file, skips ShredComplete and raises ShredError instead. A stop request uses
        ' Exit Try to leave the same block without writing.
        Try
            Dim x As Long
            ' Sizes the buffer to the whole file at once, indices 0 to Length - 1. A zero-length
            ' file gives an empty array, the fill loop never runs, and a zero-byte write follows.
            ' If the file is too large to allocate, the exception lands in the Catch below.
            ReDim ByteArray(0 To FileInfo.Length - 1)

            ' Number of the next progress step, held as a Byte. It starts at 1, so the first
            ' threshold lies one hundredth of the way through the file.
            Dim percentComplete As Byte = 1

            ' Reports zero before any byte is filled, then lets pending window messages run so a
            ' listener can redraw before the loop takes over the thread.
            RaiseEvent ShredProcess(0)
            Application.DoEvents()
            ' Pass one
            For x = 0 To FileInfo.Length - 1
                ' Fills with &HFF one byte per iteration. The buffer reaches the disk only after
                ' the loop ends, so a stop mid-loop leaves the file untouched.
                ByteArray(x) = &HFF
                ' Spins while PauseShred is True. DoEvents inside keeps the message loop alive,
                ' and that is the only way this flag or StopShred can change while the method
                ' holds the thread.
                Do While PauseShred
                    Application.DoEvents()
                Loop

                ' Leaves the Try before EscribeBuffer and ShredComplete run, so nothing is
                ' written. Control falls to the StopShred check after End Try, which raises
                ' ShredCancel.
                If StopShred Then Exit Try

                ' Raises a step each time x reaches the next hundredth of the file. For a
                ' 1000-byte file the thresholds are 10, 20, 30 and so on. At x = 10 the counter
                ' goes from 1 to 2 and 2 is reported; at x = 990 it reaches 100, so the last event
                ' carries 100.
                If x = Math.Round(FileInfo.Length / 100 * percentComplete) Then
                    percentComplete += CByte(1)
                    RaiseEvent ShredProcess(percentComplete)
                End If
            Next x
            ' Writes the filled buffer over the file from its first byte in a single call.
            EscribeBuffer(_FilePath, ByteArray)

            ' Raised only when the loop ran to its end and the write returned without an
            ' exception.
            RaiseEvent ShredComplete()

            Application.DoEvents()

        Catch ex As Exception

            ' Any exception in the Try ends here, including one EscribeBuffer rethrows after
            ' closing its stream. The method returns without checking StopShred.
            RaiseEvent ShredError()

            Exit Sub

        End Try

        ' Reached after a completed run or after Exit Try from a stop. StopShred is shared and
        ' never cleared here, so a caller that wants to shred again resets it first; otherwise the
        ' next run stops at its first byte.
        If StopShred Then
            RaiseEvent ShredCancel()
            Application.DoEvents()
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Underwriting file with bit 0 (British HMG IS5 Base-Line).
    ''' </summary>
    ''' <param name="_FilePath">
    ''' File path to shred
    ''' </param>
    ''' <remarks>
    ''' 1 pass
    ''' </remarks>
    Public Sub British_HMG_IS5_Base_Line(ByVal _FilePath As String)
        ' Same single-pass structure as Simple_Overwrite, differing only in the fill value: every
        ' byte of the file is replaced by zero.
        Try
            Dim x As Long
            ' Allocates the whole-file buffer. ReDim hands back an array already filled with
            ' zeros.
            ReDim ByteArray(0 To FileInfo.Length - 1)

            Dim percentComplete As Byte = 1

            ' Initial zero report, followed by one DoEvents so the listener can show it before
            ' filling starts.
            RaiseEvent ShredProcess(0)
            Application.DoEvents()
            ' Pass one
            For x = 0 To FileInfo.Length - 1
                ' Writes an explicit zero even though the fresh array already holds zeros.
                ' Visiting every index is still what runs the pause, stop and progress checks for
                ' each byte.
                ByteArray(x) = 0
                ' Holds this method at the current byte while paused, still pumping messages so
                ' the pause can be lifted.
                Do While PauseShred
                    Application.DoEvents()
                Loop

                ' A stop here discards the partially filled buffer. The file on disk keeps
                ' whatever it held before this call.
                If StopShred Then Exit Try

                ' The threshold Length / 100 * percentComplete is computed in Double and rounded
                ' with Math.Round, whose default rounds halves to the even neighbour. For a
                ' 250-byte file the first threshold is 2.5, which rounds to 2.
                If x = Math.Round(FileInfo.Length / 100 * percentComplete) Then
                    percentComplete += CByte(1)
                    RaiseEvent ShredProcess(percentComplete)
                End If
            Next x

            ' One write of the full buffer; this is the method's only change to the file.
            EscribeBuffer(_FilePath, ByteArray)

            ' Signals success only after the write returned.
            RaiseEvent ShredComplete()

            Application.DoEvents()

        Catch ex As Exception
            ' Raised for any exception in the Try, such as a missing file, a denied write or a
            ' failed allocation.
            RaiseEvent ShredError()
            Exit Sub
        End Try
        ' Distinguishes a stopped run from a finished one, since both leave the Try without an
        ' exception.
        If StopShred Then
            RaiseEvent ShredCancel()
            Application.DoEvents()
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Underwriting the file with random bytes (Russian GOST P50739)
    ''' </summary>
    ''' <param name="_FilePath">
    ''' File path to shred
    ''' </param>
    ''' <remarks>
    ''' 1 pass
    ''' </remarks>
    Public Sub Russian_GOST_P50739(ByVal _FilePath As String)
        ' Single random pass. The buffer is filled inline through RandomByte rather than through
        ' RandomBuffer, with the same hundredths-based progress thresholds as the fixed
        ' single-pass methods.
        Try
            Dim i As Long
            ' File-sized buffer for the random bytes; its length also bounds the loop below.
            ReDim ByteArray(0 To FileInfo.Length - 1)

            Dim percentComplete As Byte = 1

            RaiseEvent ShredProcess(0)
            Application.DoEvents()
            For i = 0 To FileInfo.Length - 1
                ' Each byte comes from RandomByte over the full 0 to 255 range. Every call draws
                ' four bytes from the shared generator.
                ByteArray(i) = RandomByte(0, &HFF)
                ' Pausing freezes the fill between two random draws; no bytes are drawn while
                ' paused.
                Do While PauseShred
                    Application.DoEvents()
                Loop

                ' A stop abandons the random bytes drawn so far without writing any of them.
                If StopShred Then Exit Try

                ' Progress thresholds at every hundredth of the file, as in the other single-pass
                ' methods.
                If i = Math.Round(FileInfo.Length / 100 * percentComplete) Then
                    percentComplete += CByte(1)
                    RaiseEvent ShredProcess(percentComplete)
                End If
            Next i

            ' Writes the random buffer over the file in one call.
            EscribeBuffer(_FilePath, ByteArray)

            ' Drops the reference to the file-sized buffer once written, so it can be reclaimed
            ' while the object lives on.
            ByteArray = Nothing

            RaiseEvent ShredComplete()

            Application.DoEvents()

        Catch ex As Exception
            ' Covers failures both in drawing random bytes and in writing them.
            RaiseEvent ShredError()
            Exit Sub
        End Try
        ' A stop before the write leaves the original file contents intact.
        If StopShred Then
            RaiseEvent ShredCancel()
            Application.DoEvents()
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Underwriting with character 0, then with 1, and then with 10101010 (Air Force 5020)
    ''' </summary>
    ''' <param name="_FilePath">
    ''' File path to shred
    ''' </param>
    ''' <remarks>
    ''' 3 pass
    ''' </remarks>
    Public Sub US_Air_Force_5020(ByVal _FilePath As String)
        ' Three passes run in order: zeros, &HFF and then &HAA. Each pass fills the whole buffer
        ' and writes it before the next starts, so a stop during pass 2 leaves the file holding
        ' pass 1's zeros.
        Try
            Dim x As Long
            Dim i As Long
            ' Allocates the buffer for pass 1; each later pass gets a fresh one from the ReDim at
            ' the end of the previous case.
            ReDim ByteArray(0 To FileInfo.Length - 1)

            ' One counter shared by all three passes, so progress keeps rising instead of
            ' restarting at each pass.
            Dim percentComplete As Byte = 1

            x = 0

            RaiseEvent ShredProcess(0)
            Application.DoEvents()
            ' The Select on i picks the fill value for each pass, and every case ends with a write
            ' and a fresh buffer.
            For i = 1 To 3

                Select Case i

                    Case 1
                        For x = 0 To FileInfo.Length - 1
                            ' Pass 1 writes zero to every byte.
                            ByteArray(x) = 0
                            Do While PauseShred
                                Application.DoEvents()
                            Loop

                            ' Exit Try from inside the nested loops leaves the whole method body
                            ' at once, skipping this pass's write and all later passes.
                            If StopShred Then Exit Try

                            ' Dividing by 33.333... times the pass number lets one counter run
                            ' across three passes. For a 1000-byte file, pass 1 fires at multiples
                            ' of 30 and ends with the counter at 34. Pass 2 fires at multiples of
                            ' 15, first at x = 510, and ends at 67. Pass 3 fires at multiples of
                            ' 10 and ends at 100.
                            If x = Math.Round(FileInfo.Length / (33.333333333333336 * i) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next x

                        ' Writes pass 1 over the whole file before pass 2's pattern is prepared.
                        EscribeBuffer(_FilePath, ByteArray)

                        ' Replaces the buffer with a new zero-filled array of the file's length;
                        ' the next case overwrites every index.
                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                    Case 2
                        For x = 0 To FileInfo.Length - 1
                            ' Pass 2 sets every bit with &HFF.
                            ByteArray(x) = &HFF
                            Do While PauseShred
                                Application.DoEvents()
                            Loop

                            If StopShred Then Exit Try

                            ' In pass 2 the divisor doubles, so the thresholds sit half as far
                            ' apart and the counter resumes roughly a third of the way up.
                            If x = Math.Round(FileInfo.Length / (33.333333333333336 * i) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next x

                        ' Second write; the file now holds &HFF in every byte.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                    Case 3
                        For x = 0 To FileInfo.Length - 1
                            ' Pass 3 writes &HAA to every byte.
                            ByteArray(x) = &HAA
                            Do While PauseShred
                                Application.DoEvents()
                            Loop
                            If StopShred Then Exit Try
                            ' With i = 3 the divisor is about 100, so this pass uses hundredths of
                            ' the file and finishes the count near 100.
                            If x = Math.Round(FileInfo.Length / (33.333333333333336 * i) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next x

                        ' Final write; once it returns, the file holds only &HAA bytes.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                End Select

            Next i

            ' Releases the array left by the last ReDim once all three passes are on disk.
            ByteArray = Nothing

            ' Raised only after all three writes succeeded.
            RaiseEvent ShredComplete()

            Application.DoEvents()

        Catch ex As Exception
            ' A failure in any pass lands here; earlier passes already written stay on disk.
            RaiseEvent ShredError()
            Exit Sub
        End Try
        ' A stop at any pass is reported here after the Try is left.
        If StopShred Then
            RaiseEvent ShredCancel()
            Application.DoEvents()
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Overwrite with NUL, its complement, and a random number (Enhanced HMG IS5 Baseline)
    ''' </summary>
    ''' <param name="_FilePath">
    ''' File path to shred
    ''' </param>
    ''' <remarks>
    ''' 3 pass
    ''' </remarks>
    Public Sub British_HMG_IS5_Enhanced(ByVal _FilePath As String)
        ' Two fixed passes, zeros then &HFF, followed by a random pass built by RandomBuffer. The
        ' same percentComplete variable is passed ByRef so the random pass continues the count.
        Try
            Dim x As Long
            Dim i As Long
            ' Buffer for the two fixed passes; RandomBuffer allocates its own in pass 3.
            ReDim ByteArray(0 To FileInfo.Length - 1)

            Dim percentComplete As Byte = 1

            x = 0

            ' Starting report of zero before pass 1 begins.
            RaiseEvent ShredProcess(0)
            Application.DoEvents()
            ' Three passes; the random one comes last.
            For i = 1 To 3

                Select Case i

                    Case 1
                        For x = 0 To FileInfo.Length - 1
                            ' Zero fill for pass 1.
                            ByteArray(x) = 0
                            Do While PauseShred
                                Application.DoEvents()
                            Loop
                            If StopShred Then Exit Try
                            ' The same 33.333... * i scheme as the other three-pass methods, so
                            ' the fixed passes take the counter to roughly two thirds.
                            If x = Math.Round(FileInfo.Length / (33.333333333333336 * i) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next x

                        ' Pass 1 reaches the disk here.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                    Case 2
                        For x = 0 To FileInfo.Length - 1
                            ' The &HFF fill of pass 2 follows the zeros.
                            ByteArray(x) = &HFF
                            Do While PauseShred
                                Application.DoEvents()
                            Loop
                            If StopShred Then Exit Try

                            If x = Math.Round(FileInfo.Length / (33.333333333333336 * i) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next x

                        ' Pass 2 reaches the disk here.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                    Case 3
                        ' With i = 3, RandomBuffer's divisor is 100 / 3 * 3 = 100, matching the
                        ' last third of the fixed scheme. It reallocates ByteArray itself and
                        ' returns True if StopShred was set while filling.
                        Dim cancel As Boolean = RandomBuffer(3, i, percentComplete)
                        ' A stop during the random fill skips the write, so the file keeps the
                        ' &HFF bytes of pass 2.
                        If cancel Then Exit Try
                        ' Writes the random buffer RandomBuffer left in the ByteArray field.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                End Select

            Next i

            ' Reached only after all three writes succeeded.
            RaiseEvent ShredComplete()

            Application.DoEvents()

        Catch ex As Exception
            ' Reports any failure, from any of the three passes.
            RaiseEvent ShredError()
            Exit Sub
        End Try
        ' Turns a stop in any pass into ShredCancel.
        If StopShred Then
            RaiseEvent ShredCancel()
            Application.DoEvents()
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Overwrite with NUL, its complement, and a fixed character (US DOD 5220.22-M)
    ''' </summary>
    ''' <param name="_FilePath">
    ''' File path to shred
    ''' </param>
    ''' <remarks>
    ''' 3 pass
    ''' Tri-level shredding rewrites the first with zeros or blanks, then a character, then a final over-write with another character (we recommend a final over-write with zeros) (US DOD 5220.22-M)
    ''' </remarks>
    Public Sub US_DOD_5220_22_M(ByVal _FilePath As String)
        ' Three whole-file passes: zeros, &HFF, and then &H97 in every byte. Each pass finishes
        ' writing before the next fill begins.
        Try
            Dim x As Long
            Dim i As Long
            ' Pass 1 buffer, sized from the FileInfo length.
            ReDim ByteArray(0 To FileInfo.Length - 1)

            Dim percentComplete As Byte = 1

            x = 0

            RaiseEvent ShredProcess(0)
            Application.DoEvents()
            ' Passes 1 to 3 in order; the pass number also scales the progress divisor.
            For i = 1 To 3

                Select Case i

                    Case 1
                        For x = 0 To FileInfo.Length - 1
                            ' First pass writes zeros.
                            ByteArray(x) = 0
                            Do While PauseShred
                                Application.DoEvents()
                            Loop
                            ' A stop here leaves the file unchanged, since nothing has been
                            ' written yet.
                            If StopShred Then Exit Try
                            ' A 300-byte file gets thresholds of about 9 * percentComplete in pass
                            ' 1, 4.5 * percentComplete in pass 2 and 3 * percentComplete in pass
                            ' 3, so each pass adds roughly a third to the reported figure.
                            If x = Math.Round(FileInfo.Length / (33.333333333333336 * i) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next x
                        ' Pass 1 written.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                    Case 2
                        For x = 0 To FileInfo.Length - 1
                            ' Second pass writes &HFF.
                            ByteArray(x) = &HFF
                            Do While PauseShred
                                Application.DoEvents()
                            Loop
                            ' A stop here leaves pass 1's zeros on disk.
                            If StopShred Then Exit Try
                            If x = Math.Round(FileInfo.Length / (33.333333333333336 * i) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next x
                        ' Pass 2 written.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                    Case 3
                        For x = 0 To FileInfo.Length - 1
                            ' The third pass fills with the constant &H97 rather than repeating an
                            ' earlier value.
                            ByteArray(x) = &H97
                            Do While PauseShred
                                Application.DoEvents()
                            Loop
                            ' A stop here leaves pass 2's &HFF bytes on disk.
                            If StopShred Then Exit Try
                            If x = Math.Round(FileInfo.Length / (33.333333333333336 * i) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next x
                        ' Final write of &H97 over the whole file.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                End Select

            Next i

            ' Success is reported only after the third write.
            RaiseEvent ShredComplete()

            Application.DoEvents()

        Catch ex As Exception

            ' Any exception from the three passes is turned into this event.
            RaiseEvent ShredError()
            Exit Sub

        End Try
        ' Cancellation is reported after the Try whether the stop came in pass 1, 2 or 3.
        If StopShred Then
            RaiseEvent ShredCancel()
            Application.DoEvents()
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Overwrite with a random number, a character, and its complement (US Army AR380-19)
    ''' </summary>
    ''' <param name="_FilePath">
    ''' File path to shred
    ''' </param>
    ''' <remarks>
    ''' 3 pass
    ''' </remarks>
    Public Sub US_Army_AR380_19(ByVal _FilePath As String)
        ' ByteArray is not allocated before the loop. Pass 1 goes through RandomBuffer, which
        ' sizes and fills the shared buffer, and only then do the fixed passes index it, so the
        ' random pass has to stay first.
        Try
            Dim x As Long
            Dim i As Long

            ' Counter that RandomBuffer advances through its ByRef parameter and the fixed passes
            ' continue.
            Dim percentComplete As Byte = 1

            x = 0

            ' Zero report before the random pass starts.
            RaiseEvent ShredProcess(0)
            Application.DoEvents()
            For i = 1 To 3

                Select Case i

                    Case 1
                        ' Random first pass. RandomBuffer(3, 1, ...) uses the divisor 100 / 3 * 1,
                        ' about 33.33, the same as the fixed passes' 33.333... * i, so progress
                        ' flows into passes 2 and 3.
                        Dim cancel As Boolean = RandomBuffer(3, i, percentComplete)
                        ' A stop during the random fill skips the write; since this is the first
                        ' pass, the file is left as it was.
                        If cancel Then Exit Try
                        ' Writes the random bytes RandomBuffer placed in ByteArray.
                        EscribeBuffer(_FilePath, ByteArray)

                        ' Gives pass 2 a file-sized buffer to index.
                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                    Case 2
                        For x = 0 To FileInfo.Length - 1
                            ' &H4B here and &HB4 in pass 3 are bitwise complements, so every bit
                            ' of every byte flips between the two writes.
                            ByteArray(x) = &H4B
                            Do While PauseShred
                                Application.DoEvents()
                            Loop
                            If StopShred Then Exit Try
                            ' Pass 2 thresholds use twice the divisor, continuing the count from
                            ' where the random pass left it.
                            If x = Math.Round(FileInfo.Length / (33.333333333333336 * i) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next x

                        ' Pass 2 written over the random bytes.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                    Case 3
                        For x = 0 To FileInfo.Length - 1
                            ' Complement of pass 2's byte.
                            ByteArray(x) = &HB4
                            Do While PauseShred
                                Application.DoEvents()
                            Loop
                            If StopShred Then Exit Try
                            ' With i = 3 the thresholds fall at hundredths of the file, ending the
                            ' count near 100.
                            If x = Math.Round(FileInfo.Length / (33.333333333333336 * i) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next x
                        ' Final pass written.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                End Select

            Next i

            ' Releases the file-sized buffer after the last write.
            ByteArray = Nothing

            ' Raised after all three passes are on disk.
            RaiseEvent ShredComplete()

            Application.DoEvents()

        Catch ex As Exception

            ' Covers failures in the random pass as well as the fixed ones.
            RaiseEvent ShredError()
            Exit Sub

        End Try
        ' Reports a stop from any of the three passes.
        If StopShred Then
            RaiseEvent ShredCancel()
            Application.DoEvents()
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Overwrite with NUL, complement, NUL, complement, NUL, complement, and 10101010 (German VSITR)
    ''' </summary>
    ''' <param name="_FilePath">
    ''' File path to shred
    ''' </param>
    ''' <remarks>
    ''' 7 pass
    ''' </remarks>
    Public Sub German_VSITR(ByVal _FilePath As String)
        ' Seven passes alternate zeros and &HFF three times each, then finish with &HAA. Each pass
        ' is written before the next begins, so a stop or failure midway leaves the file holding
        ' the last completed pass.
        Try
            Dim x As Long
            Dim i As Long
            ' First buffer; cases 1 to 6 each replace it with a fresh one after writing.
            ReDim ByteArray(0 To FileInfo.Length - 1)

            Dim percentComplete As Byte = 1

            x = 0

            RaiseEvent ShredProcess(0)
            Application.DoEvents()
            ' Each pass number from 1 to 7 maps to one case. Progress uses 14.2857... times the
            ' pass number, a seventh of 100.
            For i = 1 To 7

                Select Case i

                    Case 1
                        For x = 0 To FileInfo.Length - 1
                            ' Pass 1 writes zeros.
                            ByteArray(x) = 0
                            Do While PauseShred
                                Application.DoEvents()
                            Loop
                            If StopShred Then Exit Try
                            ' For a 700-byte file pass 1 fires at multiples of 49 and ends with
                            ' the counter at 15. Each later pass divides by a larger multiple, so
                            ' the same counter keeps rising until pass 7, which fires at multiples
                            ' of 7 and ends at 100.
                            If x = Math.Round(FileInfo.Length / (14.285714285714286 * i) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next x

                        ' Pass 1 written.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                    Case 2
                        For x = 0 To FileInfo.Length - 1
                            ' Pass 2 writes &HFF.
                            ByteArray(x) = &HFF
                            Do While PauseShred
                                Application.DoEvents()
                            Loop
                            If StopShred Then Exit Try
                            If x = Math.Round(FileInfo.Length / (14.285714285714286 * i) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next x

                        ' Pass 2 written.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                    Case 3
                        For x = 0 To FileInfo.Length - 1
                            ' Pass 3 repeats the zero fill.
                            ByteArray(x) = 0
                            Do While PauseShred
                                Application.DoEvents()
                            Loop
                            If StopShred Then Exit Try
                            If x = Math.Round(FileInfo.Length / (14.285714285714286 * i) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next x
                        ' Pass 3 written.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                    Case 4
                        For x = 0 To FileInfo.Length - 1
                            ' Pass 4 repeats &HFF.
                            ByteArray(x) = &HFF
                            Do While PauseShred
                                Application.DoEvents()
                            Loop
                            If StopShred Then Exit Try
                            If x = Math.Round(FileInfo.Length / (14.285714285714286 * i) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next x
                        ' Pass 4 written.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                    Case 5
                        For x = 0 To FileInfo.Length - 1
                            ' Pass 5 writes zeros for the third time.
                            ByteArray(x) = 0
                            Do While PauseShred
                                Application.DoEvents()
                            Loop
                            If StopShred Then Exit Try
                            If x = Math.Round(FileInfo.Length / (14.285714285714286 * i) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next x
                        ' Pass 5 written.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                    Case 6
                        For x = 0 To FileInfo.Length - 1
                            ' Pass 6 writes &HFF for the third time.
                            ByteArray(x) = &HFF
                            Do While PauseShred
                                Application.DoEvents()
                            Loop
                            If StopShred Then Exit Try
                            If x = Math.Round(FileInfo.Length / (14.285714285714286 * i) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next x
                        ' Pass 6 written.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                    Case 7
                        For x = 0 To FileInfo.Length - 1
                            ' The seventh and last pass writes &HAA.
                            ByteArray(x) = &HAA
                            Do While PauseShred
                                Application.DoEvents()
                            Loop
                            ' A stop here leaves pass 6's &HFF bytes on disk.
                            If StopShred Then Exit Try
                            If x = Math.Round(FileInfo.Length / (14.285714285714286 * i) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next x
                        ' Final write.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                End Select

            Next i

            ' Releases the buffer after the seventh write.
            ByteArray = Nothing

            ' Raised only when all seven passes were written.
            RaiseEvent ShredComplete()

            Application.DoEvents()

        Catch ex As Exception

            ' Reports a failure in any of the seven passes; passes already written are not undone.
            RaiseEvent ShredError()
            Exit Sub

        End Try
        ' Reports a stop from any pass.
        If StopShred Then
            RaiseEvent ShredCancel()
            Application.DoEvents()
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Overwrite with Zeros, complement, Zeros, complement, Zeros, complement, random data (Canadian RCMP TSSIT OPS-II)
    ''' </summary>
    ''' <param name="_FilePath">
    ''' File path to shred
    ''' </param>
    ''' <remarks>
    ''' 7 pass
    ''' </remarks>
    Public Sub Canadian_RCMP_TSSIT_OPS_II(ByVal _FilePath As String)
        ' Six alternating passes of zeros and &HFF are followed by one random pass from
        ' RandomBuffer, and the shared counter runs through all seven.
        Try
            Dim x As Long
            Dim i As Long
            ' Buffer for the fixed passes; the random pass allocates its own inside RandomBuffer.
            ReDim ByteArray(0 To FileInfo.Length - 1)

            Dim percentComplete As Byte = 1

            x = 0

            RaiseEvent ShredProcess(0)
            Application.DoEvents()
            ' Seven passes, fixed until the last.
            For i = 1 To 7

                Select Case i

                    Case 1
                        For x = 0 To FileInfo.Length - 1
                            ' Pass 1 zeros.
                            ByteArray(x) = 0
                            Do While PauseShred
                                Application.DoEvents()
                            Loop
                            If StopShred Then Exit Try
                            ' Thresholds use 14.2857... * i, as in the other seven-pass methods.
                            If x = Math.Round(FileInfo.Length / (14.285714285714286 * i) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next x
                        ' Pass 1 written.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                    Case 2
                        For x = 0 To FileInfo.Length - 1
                            ' Pass 2 sets every bit.
                            ByteArray(x) = &HFF
                            Do While PauseShred
                                Application.DoEvents()
                            Loop
                            If StopShred Then Exit Try
                            If x = Math.Round(FileInfo.Length / (14.285714285714286 * i) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next x
                        ' Pass 2 written.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                    Case 3
                        For x = 0 To FileInfo.Length - 1
                            ' Pass 3 zeros.
                            ByteArray(x) = 0
                            Do While PauseShred
                                Application.DoEvents()
                            Loop
                            If StopShred Then Exit Try
                            If x = Math.Round(FileInfo.Length / (14.285714285714286 * i) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next x
                        ' Pass 3 written.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                    Case 4
                        For x = 0 To FileInfo.Length - 1
                            ' Pass 4 sets every bit.
                            ByteArray(x) = &HFF
                            Do While PauseShred
                                Application.DoEvents()
                            Loop
                            If StopShred Then Exit Try
                            If x = Math.Round(FileInfo.Length / (14.285714285714286 * i) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next x
                        ' Pass 4 written.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                    Case 5
                        For x = 0 To FileInfo.Length - 1
                            ' Pass 5 zeros.
                            ByteArray(x) = 0
                            Do While PauseShred
                                Application.DoEvents()
                            Loop
                            If StopShred Then Exit Try
                            If x = Math.Round(FileInfo.Length / (14.285714285714286 * i) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next x
                        ' Pass 5 written.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                    Case 6
                        For x = 0 To FileInfo.Length - 1
                            ' Pass 6 sets every bit.
                            ByteArray(x) = &HFF
                            Do While PauseShred
                                Application.DoEvents()
                            Loop
                            If StopShred Then Exit Try
                            If x = Math.Round(FileInfo.Length / (14.285714285714286 * i) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next x
                        ' Pass 6 written.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                    Case 7
                        ' Passes the literal values 7 and 7, so the divisor 100 / 7 * 7 equals 100
                        ' and the random pass covers the last seventh of the progress range, just
                        ' as i = 7 would.
                        Dim cancel As Boolean = RandomBuffer(7, 7, percentComplete)
                        ' A stop during the random fill skips this write and leaves the &HFF bytes
                        ' from pass 6 on disk.
                        If cancel Then Exit Try
                        ' Writes the random buffer left in ByteArray by RandomBuffer.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                End Select

            Next i

            ' Raised once the random pass is on disk.
            RaiseEvent ShredComplete()

            Application.DoEvents()

        Catch ex As Exception

            ' Any exception from the seven passes arrives here.
            RaiseEvent ShredError()
            Exit Sub

        End Try
        ' Reports a stop that ended the run at any pass.
        If StopShred Then
            RaiseEvent ShredCancel()
            Application.DoEvents()
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Overwrite with a character, its complement, random data twice, a character, its complement, and random data (US DOD 5220.22-M (ECE))
    ''' </summary>
    ''' <param name="_FilePath">
    ''' File path to shred
    ''' </param>
    ''' <remarks>
    ''' 7 pass
    ''' </remarks>
    Public Sub US_DOD_5220_22_M_E_C_E(ByVal _FilePath As String)
        ' Seven passes: two complementary fixed bytes, two random passes, two more complementary
        ' fixed bytes, and a final random pass. The random passes go through RandomBuffer, which
        ' replaces ByteArray with a newly allocated array each time.
        Try
            Dim x As Long
            Dim i As Long
            ' Buffer for pass 1; RandomBuffer allocates its own for the random passes.
            ReDim ByteArray(0 To FileInfo.Length - 1)

            Dim percentComplete As Byte = 1

            x = 0

            RaiseEvent ShredProcess(0)
            Application.DoEvents()
            ' The order of the cases is the order of the writes on disk.
            For i = 1 To 7

                Select Case i

                    Case 1
                        For x = 0 To FileInfo.Length - 1
                            ' &HD3 here and &H2C in pass 2 are bitwise complements, and so are
                            ' &H95 and &H6A in passes 5 and 6.
                            ByteArray(x) = &HD3
                            Do While PauseShred
                                Application.DoEvents()
                            Loop
                            If StopShred Then Exit Try
                            ' Same 14.2857... * i thresholds as the other seven-pass methods.
                            If x = Math.Round(FileInfo.Length / (14.285714285714286 * i) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next x

                        ' Pass 1 written.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                    Case 2
                        For x = 0 To FileInfo.Length - 1
                            ' Complement of pass 1's byte.
                            ByteArray(x) = &H2C
                            Do While PauseShred
                                Application.DoEvents()
                            Loop
                            If StopShred Then Exit Try
                            If x = Math.Round(FileInfo.Length / (14.285714285714286 * i) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next x

                        ' Pass 2 written.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                    Case 3
                        ' RandomBuffer(7, 3, ...) uses the divisor 100 / 7 * 3, about 42.86, equal
                        ' to 14.2857... * 3, so its thresholds line up with the fixed passes.
                        Dim cancel As Boolean = RandomBuffer(7, i, percentComplete)
                        ' A stop during the random fill leaves pass 2's bytes on disk.
                        If cancel Then Exit Try

                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                    Case 4
                        ' Second random pass in a row: a new draw from the generator, not a copy
                        ' of pass 3's bytes.
                        Dim cancel As Boolean = RandomBuffer(7, i, percentComplete)
                        If cancel Then Exit Try

                        ' Pass 4 written.
                        EscribeBuffer(_FilePath, ByteArray)


                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                    Case 5
                        For x = 0 To FileInfo.Length - 1
                            ' Pass 5 restarts the fixed patterns with a third constant.
                            ByteArray(x) = &H95
                            Do While PauseShred
                                Application.DoEvents()
                            Loop
                            If StopShred Then Exit Try
                            If x = Math.Round(FileInfo.Length / (14.285714285714286 * i) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next x

                        ' Pass 5 written.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                    Case 6
                        For x = 0 To FileInfo.Length - 1
                            ' Complement of pass 5's byte.
                            ByteArray(x) = &H6A
                            Do While PauseShred
                                Application.DoEvents()
                            Loop
                            If StopShred Then Exit Try
                            If x = Math.Round(FileInfo.Length / (14.285714285714286 * i) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next x

                        ' Pass 6 written.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                    Case 7
                        ' Final random pass, with divisor 100 / 7 * 7 = 100.
                        Dim cancel As Boolean = RandomBuffer(7, i, percentComplete)
                        If cancel Then Exit Try

                        ' The last write of the run.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                End Select

            Next i

            percentComplete = 0
            ' Releases the file-sized buffer after the seventh pass.
            ByteArray = Nothing

            ' Raised after all seven writes succeeded.
            RaiseEvent ShredComplete()

            Application.DoEvents()

        Catch ex As Exception

            ' Raised for a failure in any pass, fixed or random.
            RaiseEvent ShredError()
            Exit Sub

        End Try
        ' Reports a stop in any pass.
        If StopShred Then
            RaiseEvent ShredCancel()
            Application.DoEvents()
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Overwrite with NUL, complement, and random data five times (Bruce Schneier)
    ''' </summary>
    ''' <param name="_FilePath">
    ''' File path to shred
    ''' </param>
    ''' <remarks>
    ''' 7 pass
    ''' </remarks>
    Public Sub Bruce_Schneier(ByVal _FilePath As String)
        ' Zeros, then &HFF, then five random passes. Each random pass comes from a separate
        ' RandomBuffer call and is written before the next starts.
        Try
            Dim x As Long
            Dim i As Long
            ' Buffer for the two fixed passes.
            ReDim ByteArray(0 To FileInfo.Length - 1)

            Dim percentComplete As Byte = 1

            x = 0

            RaiseEvent ShredProcess(0)
            Application.DoEvents()
            ' Seven passes; only the first two use fixed bytes.
            For i = 1 To 7

                Select Case i

                    Case 1
                        For x = 0 To FileInfo.Length - 1
                            ' &H0 is the same zero byte other methods write as 0.
                            ByteArray(x) = &H0
                            Do While PauseShred
                                Application.DoEvents()
                            Loop
                            If StopShred Then Exit Try
                            ' Thresholds at 14.2857... * i, continuing across passes.
                            If x = Math.Round(FileInfo.Length / (14.285714285714286 * i) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next x

                        ' Pass 1 written.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                    Case 2
                        For x = 0 To FileInfo.Length - 1
                            ' Pass 2 sets every bit.
                            ByteArray(x) = &HFF
                            Do While PauseShred
                                Application.DoEvents()
                            Loop
                            If StopShred Then Exit Try
                            If x = Math.Round(FileInfo.Length / (14.285714285714286 * i) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next x

                        ' Pass 2 written.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                    Case 3
                        ' Passes 3 to 7 share one pattern: fill through RandomBuffer with divisor
                        ' 100 / 7 * i, abort without writing if a stop came in, and otherwise
                        ' write.
                        Dim cancel As Boolean = RandomBuffer(7, i, percentComplete)
                        If cancel Then Exit Try

                        ' Pass 3 written.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                    Case 4
                        ' A new random buffer, independent of pass 3's.
                        Dim cancel As Boolean = RandomBuffer(7, i, percentComplete)
                        If cancel Then Exit Try

                        ' Pass 4 written.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                    Case 5
                        ' Fifth pass overall, third random one.
                        Dim cancel As Boolean = RandomBuffer(7, i, percentComplete)
                        If cancel Then Exit Try

                        ' Pass 5 written.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                    Case 6
                        ' Sixth pass, again drawn afresh.
                        Dim cancel As Boolean = RandomBuffer(7, i, percentComplete)
                        If cancel Then Exit Try

                        ' Pass 6 written.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                    Case 7
                        ' Last random pass, with divisor 100.
                        Dim cancel As Boolean = RandomBuffer(7, i, percentComplete)
                        If cancel Then Exit Try

                        ' Final write.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        x = 0

                End Select

            Next i

            percentComplete = 0
            ' Releases the file-sized buffer after the last pass.
            ByteArray = Nothing

            ' Raised after the seventh write.
            RaiseEvent ShredComplete()

            Application.DoEvents()

        Catch ex As Exception

            ' Reports a failure in any pass.
            RaiseEvent ShredError()
            Exit Sub

        End Try
        ' Reports a stop in any pass.
        If StopShred Then
            RaiseEvent ShredCancel()
            Application.DoEvents()
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Overwrite with random data, 01010101, 10101010, the three rotations of 10010010 01001001 00100100,
    ''' a character, its complement, zeros and ones (Peter Gutmann (Light))
    ''' </summary>
    ''' <param name="_FilePath">
    ''' File path to shred
    ''' </param>
    ''' <remarks>
    ''' 10 pass
    ''' </remarks>
    Public Sub Peter_Gutmann_Lite(ByVal _FilePath As String)
        ' Ten passes: random; &H55; &HAA; three passes cycling &H92, &H49 and &H24 from different
        ' starting points; &H4B and its complement &HB4; then zeros and &HFF. ByteArray is not
        ' allocated before the loop, so pass 1's RandomBuffer call sizes it.
        Try
            Dim i As Long
            Dim Pase As Integer
            ' Position in the three-byte cycle for passes 4 to 6. The values 1, 2 and 3 select the
            ' first, second and third byte of that pass's sequence, and 3 wraps back to 1.
            Dim PaseActual As Byte = 1
            ' Counter shared by all ten passes and by RandomBuffer through its ByRef parameter.
            Dim percentComplete As Byte = 1

            RaiseEvent ShredProcess(0)
            Application.DoEvents()
            ' Pass numbers 1 to 10, each handled by one case.
            For Pase = 1 To 10

                Select Case Pase

                    Case 1
                        ' RandomBuffer(10, 1, ...) gives the divisor 100 / 10 * 1 = 10, the same
                        ' as the 10 * Pase used by the fixed passes.
                        Dim cancel As Boolean = RandomBuffer(10, 1, percentComplete)
                        If cancel Then Exit Try

                        ' Pass 1 written from the buffer RandomBuffer filled.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                    Case 2
                        For i = 0 To FileInfo.Length - 1
                            ' Pass 2 writes &H55 to every byte.
                            ByteArray(i) = &H55
                            Do While PauseShred
                                Application.DoEvents()
                            Loop
                            If StopShred Then Exit Try
                            ' With 10 * Pase, a 1000-byte file fires at multiples of 100 in pass 1
                            ' and ends it at 10. Pass 2 fires at multiples of 50, first at x =
                            ' 500, and ends at 20, and so on up to 100 after pass 10.
                            If i = Math.Round(FileInfo.Length / (10 * Pase) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next i

                        i = 0

                        ' Pass 2 written.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                    Case 3
                        For i = 0 To FileInfo.Length - 1
                            ' Pass 3 writes &HAA.
                            ByteArray(i) = &HAA
                            Do While PauseShred
                                Application.DoEvents()
                            Loop
                            If StopShred Then Exit Try
                            If i = Math.Round(FileInfo.Length / (10 * Pase) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next i

                        i = 0

                        ' Pass 3 written.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                    Case 4
                        For i = 0 To FileInfo.Length - 1
                            ' Writes the three-byte cycle: byte 0 gets &H92, byte 1 &H49, byte 2
                            ' &H24, byte 3 &H92 again, so byte i holds the entry at i Mod 3.
                            Select Case PaseActual

                                Case 1
                                    ByteArray(i) = &H92
                                    PaseActual = 2

                                Case 2
                                    ByteArray(i) = &H49
                                    PaseActual = 3

                                Case 3
                                    ByteArray(i) = &H24
                                    PaseActual = 1

                            End Select

                            Do While PauseShred
                                Application.DoEvents()
                            Loop

                            ' A stop here leaves pass 3's bytes on disk.
                            If StopShred Then Exit Try

                            If i = Math.Round(FileInfo.Length / (10 * Pase) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next i

                        i = 0

                        ' Resets the cycle so the next rotating pass starts from its own first
                        ' byte. A 999-byte file ends this pass with the counter already at 1, but
                        ' a 1000-byte file ends it at 2.
                        PaseActual = 1

                        ' Pass 4 written.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                    Case 5
                        For i = 0 To FileInfo.Length - 1
                            ' The same cycle shifted by one: byte 0 gets &H49, byte 1 &H24, byte 2
                            ' &H92.
                            Select Case PaseActual

                                Case 1
                                    ByteArray(i) = &H49
                                    PaseActual = 2

                                Case 2
                                    ByteArray(i) = &H24
                                    PaseActual = 3

                                Case 3
                                    ByteArray(i) = &H92
                                    PaseActual = 1

                            End Select

                            Do While PauseShred
                                Application.DoEvents()
                            Loop

                            If StopShred Then Exit Try

                            If i = Math.Round(FileInfo.Length / (10 * Pase) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next i

                        i = 0

                        ' Restart the cycle for pass 6.
                        PaseActual = 1

                        ' Pass 5 written.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                    Case 6
                        For i = 0 To FileInfo.Length - 1
                            ' Shifted by two: &H24, &H92, &H49. Across passes 4 to 6, each byte
                            ' position therefore receives all three values once.
                            Select Case PaseActual

                                Case 1
                                    ByteArray(i) = &H24
                                    PaseActual = 2

                                Case 2
                                    ByteArray(i) = &H92
                                    PaseActual = 3

                                Case 3
                                    ByteArray(i) = &H49
                                    PaseActual = 1

                            End Select

                            Do While PauseShred
                                Application.DoEvents()
                            Loop

                            If StopShred Then Exit Try

                            If i = Math.Round(FileInfo.Length / (10 * Pase) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next i

                        i = 0

                        ' Leaves the cycle counter at 1 after the last rotating pass.
                        PaseActual = 1

                        ' Pass 6 written.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                    Case 7
                        For i = 0 To FileInfo.Length - 1
                            ' &H4B here and &HB4 in pass 8 are bitwise complements.
                            ByteArray(i) = &H4B
                            Do While PauseShred
                                Application.DoEvents()
                            Loop
                            If StopShred Then Exit Try
                            If i = Math.Round(FileInfo.Length / (10 * Pase) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next i

                        i = 0

                        ' Pass 7 written.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                    Case 8
                        For i = 0 To FileInfo.Length - 1
                            ' Complement of pass 7's byte.
                            ByteArray(i) = &HB4
                            Do While PauseShred
                                Application.DoEvents()
                            Loop
                            If StopShred Then Exit Try
                            If i = Math.Round(FileInfo.Length / (10 * Pase) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next i

                        i = 0

                        ' Pass 8 written.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                    Case 9
                        For i = 0 To FileInfo.Length - 1
                            ' Pass 9 writes zeros.
                            ByteArray(i) = &H0
                            Do While PauseShred
                                Application.DoEvents()
                            Loop
                            If StopShred Then Exit Try
                            If i = Math.Round(FileInfo.Length / (10 * Pase) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next i

                        i = 0

                        ' Pass 9 written.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                    Case 10
                        For i = 0 To FileInfo.Length - 1
                            ' Last pass sets every bit.
                            ByteArray(i) = &HFF
                            Do While PauseShred
                                Application.DoEvents()
                            Loop
                            If StopShred Then Exit Try
                            If i = Math.Round(FileInfo.Length / (10 * Pase) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next i

                        i = 0

                        ' Final write of &HFF.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                End Select

            Next Pase

            ' Releases the buffer after the tenth pass.
            ByteArray = Nothing

            ' Raised only when all ten passes are on disk.
            RaiseEvent ShredComplete()

            Application.DoEvents()

        Catch ex As Exception

            ' Any exception in the ten passes ends the run here.
            RaiseEvent ShredError()
            Exit Sub

        End Try
        ' Reports a stop from any of the ten passes.
        If StopShred Then
            RaiseEvent ShredCancel()
            Application.DoEvents()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Overwrite with random data four times, 01010101, 10101010,
    ''' the three rotations of 10010010 01001001 00100100,
    ''' every byte from 00000000 to 11111111 in steps of 00010001,
    ''' the three rotations of 10010010 01001001 00100100 again,
    ''' the three rotations of 01101101 10110110 11011011,
    ''' and random data four times (Peter Gutmann)
    ''' </summary>
    ''' <param name="_FilePath">
    ''' File path to shred
    ''' </param>
    ''' <remarks>
    ''' 35 pass
    ''' </remarks>
    Public Sub Gutmann(ByVal _FilePath As String)
        ' Thirty-five passes: four random; &H55; &HAA; three cycling passes; sixteen constant
        ' passes from 0 up to 255 in steps of 17; the three cycling passes again, replayed from
        ' saved copies; three cycling passes over a second triplet; and four random. The counter
        ' percentComplete is shared by all of them, and ByteArray is first sized by the
        ' RandomBuffer call in pass 1.
        Try
            Dim i As Long
            ' Byte is wide enough for pass numbers 1 to 35.
            Dim Pase As Byte
            Dim PaseActual As Byte = 1
            ' Constant for passes 10 to 25. It starts at 0 so pass 10 writes zeros, and each of
            ' passes 11 to 25 adds 17 before filling.
            Dim XORByte As Byte = 0
            ' Copies of the pass 7, 8 and 9 buffers, kept so passes 26 to 28 can write the same
            ' bytes again without refilling.
            Dim DataArray() As Byte = Nothing
            Dim DataArray1() As Byte = Nothing
            Dim DataArray2() As Byte = Nothing
            Dim percentComplete As Byte = 1

            RaiseEvent ShredProcess(0)
            Application.DoEvents()
            For Pase = 1 To 35

                Select Case Pase

                    ' RandomBuffer(35, Pase, ...) gives the divisor 100 / 35 * Pase, equal to the
                    ' 2.857... * Pase used by the fixed passes.
                    Case 1, 2, 3, 4
                        Dim cancel As Boolean = RandomBuffer(35, Pase, percentComplete)
                        ' A stop during a random fill skips that pass's write.
                        If cancel Then Exit Try

                        ' One random pass written; the case repeats for passes 2 to 4.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                    Case 5
                        For i = 0 To FileInfo.Length - 1
                            ' Pass 5 writes &H55.
                            ByteArray(i) = &H55
                            Do While PauseShred
                                Application.DoEvents()
                            Loop

                            If StopShred Then Exit Try

                            ' A 3500-byte file fires at multiples of 1225 in pass 1 and ends it
                            ' with the counter at 3. Pass 2 fires at multiples of 612.5 and ends
                            ' at 6, so each pass adds about 100 / 35 to the figure.
                            If i = Math.Round(FileInfo.Length / (2.857142857142857 * Pase) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next i

                        i = 0

                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                    Case 6
                        For i = 0 To FileInfo.Length - 1
                            ' Pass 6 writes &HAA.
                            ByteArray(i) = &HAA
                            Do While PauseShred
                                Application.DoEvents()
                            Loop

                            If StopShred Then Exit Try

                            If i = Math.Round(FileInfo.Length / (2.857142857142857 * Pase) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next i

                        i = 0

                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                    Case 7
                        For i = 0 To FileInfo.Length - 1
                            ' Cycles &H92, &H49, &H24 through the bytes, as in the ten-pass
                            ' method's pass 4.
                            Select Case PaseActual

                                Case 1
                                    ByteArray(i) = &H92
                                    PaseActual = 2

                                Case 2
                                    ByteArray(i) = &H49
                                    PaseActual = 3

                                Case 3
                                    ByteArray(i) = &H24
                                    PaseActual = 1

                            End Select

                            Do While PauseShred
                                Application.DoEvents()
                            Loop

                            If StopShred Then Exit Try

                            If i = Math.Round(FileInfo.Length / (2.857142857142857 * Pase) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next i

                        i = 0

                        ' Restarts the cycle so pass 8 begins from its own first byte.
                        PaseActual = 1

                        ' Sizes DataArray to match the buffer before copying this pass's bytes
                        ' into it, for pass 26 to write again.
                        ReDim DataArray(ByteArray.Length - 1)

                        ' Copies the bytes now, before the ReDim below replaces ByteArray with a
                        ' zero-filled array.
                        ByteArray.CopyTo(DataArray, 0)

                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                    Case 8
                        For i = 0 To FileInfo.Length - 1
                            ' The cycle shifted by one, starting at &H49.
                            Select Case PaseActual

                                Case 1
                                    ByteArray(i) = &H49
                                    PaseActual = 2

                                Case 2
                                    ByteArray(i) = &H24
                                    PaseActual = 3

                                Case 3
                                    ByteArray(i) = &H92
                                    PaseActual = 1

                            End Select

                            Do While PauseShred
                                Application.DoEvents()
                            Loop

                            If StopShred Then Exit Try

                            If i = Math.Round(FileInfo.Length / (2.857142857142857 * Pase) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next i

                        i = 0

                        PaseActual = 1

                        ' Saved copy of pass 8 for pass 27.
                        ReDim DataArray1(ByteArray.Length - 1)

                        ByteArray.CopyTo(DataArray1, 0)

                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                    Case 9
                        For i = 0 To FileInfo.Length - 1
                            ' The cycle shifted by two, starting at &H24.
                            Select Case PaseActual

                                Case 1
                                    ByteArray(i) = &H24
                                    PaseActual = 2

                                Case 2
                                    ByteArray(i) = &H92
                                    PaseActual = 3

                                Case 3
                                    ByteArray(i) = &H49
                                    PaseActual = 1

                            End Select

                            Do While PauseShred
                                Application.DoEvents()
                            Loop

                            If StopShred Then Exit Try

                            If i = Math.Round(FileInfo.Length / (2.857142857142857 * Pase) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next i

                        i = 0

                        PaseActual = 1

                        ' Saved copy of pass 9 for pass 28.
                        ReDim DataArray2(ByteArray.Length - 1)

                        ByteArray.CopyTo(DataArray2, 0)

                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                    Case 10
                        For i = 0 To FileInfo.Length - 1
                            ' Pass 10 writes XORByte while it still holds 0.
                            ByteArray(i) = XORByte
                            Do While PauseShred
                                Application.DoEvents()
                            Loop

                            If StopShred Then Exit Try

                            If i = Math.Round(FileInfo.Length / (2.857142857142857 * Pase) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next i

                        i = 0

                        ' Lets window messages run between the fill and the write.
                        Application.DoEvents()

                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        ' Reports a fixed figure after the write; CByte rounds 2.857... * 10 =
                        ' 28.57 to 29.
                        RaiseEvent ShredProcess(CByte(2.857142857142857 * Pase))

                    Case 11, 12, 13, 14, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24
                        ' Adds 17 before filling, so pass 11 writes 17, pass 12 writes 34, and
                        ' pass 25 writes 15 * 17 = 255. The sum never exceeds 255, so CByte does
                        ' not overflow.
                        XORByte = CByte(XORByte + 17)
                        For i = 0 To FileInfo.Length - 1
                            ByteArray(i) = XORByte
                            Do While PauseShred
                                Application.DoEvents()
                            Loop

                            If StopShred Then Exit Try

                            ' Thresholds continue on the same 2.857... * Pase scheme through the
                            ' constant passes.
                            If i = Math.Round(FileInfo.Length / (2.857142857142857 * Pase) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next i

                        i = 0

                        ' One constant pass written per case.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                    Case 25
                        ' Pass 25 is the last step, bringing the constant to 255.
                        XORByte = CByte(XORByte + 17)
                        For i = 0 To FileInfo.Length - 1
                            ByteArray(i) = XORByte
                            Do While PauseShred
                                Application.DoEvents()
                            Loop

                            If StopShred Then Exit Try

                            If i = Math.Round(FileInfo.Length / (2.857142857142857 * Pase) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next i

                        i = 0

                        ' Pass 25 written.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                        XORByte = 0

                    Case 26
                        ' Passes 26 to 28 do no filling and no per-byte checks. This one reports a
                        ' fixed figure, CByte rounding 74.29 to 74, and writes the saved pass 7
                        ' bytes straight to the file.
                        RaiseEvent ShredProcess(CByte(2.857142857142857 * 26))
                        EscribeBuffer(_FilePath, DataArray)
                        ReDim ByteArray(0 To FileInfo.Length - 1)

                    Case 27
                        RaiseEvent ShredProcess(CByte(2.857142857142857 * 27))
                        ' Writes the pass 8 copy; the report is CByte(77.14), which is 77.
                        EscribeBuffer(_FilePath, DataArray1)
                        ReDim ByteArray(0 To FileInfo.Length - 1)

                    Case 28
                        RaiseEvent ShredProcess(CByte(2.857142857142857 * 28))
                        ' Writes the pass 9 copy and reports 80.
                        EscribeBuffer(_FilePath, DataArray2)
                        ReDim ByteArray(0 To FileInfo.Length - 1)

                    Case 29
                        ' Sets the counter to 80 so pass 29's thresholds start from the figure
                        ' pass 28 reported, rather than from the value left by pass 25.
                        percentComplete = 80
                        For i = 0 To FileInfo.Length - 1
                            ' Cycles &H6D, &HB6, &HDB through the bytes; passes 30 and 31 start
                            ' one and two places further along the same cycle.
                            Select Case PaseActual

                                Case 1
                                    ByteArray(i) = &H6D
                                    PaseActual = 2

                                Case 2
                                    ByteArray(i) = &HB6
                                    PaseActual = 3

                                Case 3
                                    ByteArray(i) = &HDB
                                    PaseActual = 1

                            End Select

                            Do While PauseShred
                                Application.DoEvents()
                            Loop

                            If StopShred Then Exit Try

                            If i = Math.Round(FileInfo.Length / (2.857142857142857 * Pase) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next i

                        i = 0

                        ' Restarts the cycle for pass 30.
                        PaseActual = 1

                        ' Pass 29 written.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                    Case 30
                        For i = 0 To FileInfo.Length - 1
                            ' Second triplet shifted by one, starting at &HB6.
                            Select Case PaseActual

                                Case 1
                                    ByteArray(i) = &HB6
                                    PaseActual = 2

                                Case 2
                                    ByteArray(i) = &HDB
                                    PaseActual = 3

                                Case 3
                                    ByteArray(i) = &H6D
                                    PaseActual = 1

                            End Select

                            Do While PauseShred
                                Application.DoEvents()
                            Loop

                            If StopShred Then Exit Try

                            If i = Math.Round(FileInfo.Length / (2.857142857142857 * Pase) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next i

                        i = 0

                        PaseActual = 1

                        ' Pass 30 written.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                    Case 31
                        For i = 0 To FileInfo.Length - 1
                            ' Second triplet shifted by two, starting at &HDB.
                            Select Case PaseActual

                                Case 1
                                    ByteArray(i) = &HDB
                                    PaseActual = 2

                                Case 2
                                    ByteArray(i) = &H6D
                                    PaseActual = 3

                                Case 3
                                    ByteArray(i) = &HB6
                                    PaseActual = 1

                            End Select

                            Do While PauseShred
                                Application.DoEvents()
                            Loop

                            If StopShred Then Exit Try

                            If i = Math.Round(FileInfo.Length / (2.857142857142857 * Pase) * percentComplete) Then
                                percentComplete += CByte(1)
                                RaiseEvent ShredProcess(percentComplete)
                            End If
                        Next i

                        i = 0

                        ' Leaves the cycle counter at 1 after the last rotating pass.
                        PaseActual = 1

                        ' Pass 31 written.
                        EscribeBuffer(_FilePath, ByteArray)

                        ReDim ByteArray(0 To FileInfo.Length - 1)

                    Case 32, 33, 34, 35
                        ' Last four random passes. No ReDim follows because RandomBuffer allocates
                        ' its own buffer on each call, and after pass 35 the field is cleared
                        ' below.
                        Dim cancel As Boolean = RandomBuffer(35, Pase, percentComplete)
                        If cancel Then Exit Try

                        ' One random pass written per case.
                        EscribeBuffer(_FilePath, ByteArray)

                End Select

                ' Lets window messages run once per pass, between a pass's write and the next
                ' fill.
                Application.DoEvents()

            Next Pase

            percentComplete = 0
            ' Releases the main buffer and the three saved copies after the final pass.
            ByteArray = Nothing
            DataArray = Nothing
            DataArray1 = Nothing
            DataArray2 = Nothing

            ' Raised after all 35 passes are on disk.
            RaiseEvent ShredComplete()

            Application.DoEvents()

        Catch ex As Exception

            ' Reports a failure in any of the 35 passes; earlier writes remain.
            RaiseEvent ShredError()
            Exit Sub

        End Try

        ' Reports a stop from any pass.
        If StopShred Then
            RaiseEvent ShredCancel()
            Application.DoEvents()
            Exit Sub
        End If
    End Sub

#End Region

#Region " Private Functions "

    ''' <summary>
    ''' Write the buffer
    ''' </summary>
    ''' <param name="_FilePath">
    ''' File path to shred
    ''' </param>
    ''' <param name="Buffer">
    ''' The buffer for writing
    ''' </param>
    ''' <remarks></remarks>
    Private Sub EscribeBuffer(ByVal _FilePath As String, ByVal Buffer() As Byte)
        ' An IOException closes the stream and goes on to the calling shredding method's Catch,
        ' like any other exception, such as UnauthorizedAccessException, and raises ShredError.
        Try
            ' Resets the file's attributes to Normal, clearing flags such as ReadOnly or Hidden, so
            ' that the file can be opened for writing.
            SetAttr(_FilePath, FileAttribute.Normal)

            ' FileMode.Open requires the file to exist and does not truncate it, so writing a
            ' buffer of the file's length replaces its bytes in place; a shorter buffer leaves the
            ' tail untouched. FileShare.None keeps other handles from opening the file until
            ' Close.
            WriteData = New IO.FileStream(_FilePath, IO.FileMode.Open, IO.FileAccess.Write, IO.FileShare.None)

            ' A new stream already starts at position 0; the explicit seek makes every pass begin
            ' at the first byte.
            WriteData.Seek(0, IO.SeekOrigin.Begin)

            ' Writes the whole buffer in one call, from index 0 through Buffer.Length - 1.
            WriteData.Write(Buffer, 0, Buffer.Length)

            ' Pushes the stream's buffered bytes to the operating system before the stream is
            ' closed.
            WriteData.Flush()

            ' Closing releases the exclusive handle, so the next pass can open the file again.
            WriteData.Close()
        Catch ioe As System.IO.IOException
            ' Closes the stream so the file is not left locked by this handle before the error
            ' goes back to the caller.
            If WriteData IsNot Nothing Then WriteData.Close()
            ' Rethrows the same exception, so the shredding method's Catch receives it and raises
            ' ShredError.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Random buffer for writing
    ''' </summary>
    ''' <param name="Total">
    ''' Total passes
    ''' </param>
    ''' <param name="Current">
    ''' Current pass
    ''' </param>
    ''' <remarks></remarks>
    Private Function RandomBuffer(ByVal Total As Integer, ByVal Current As Integer, ByRef A As Byte) As Boolean
        Dim x As Long
        ' Allocates ByteArray on each call, so callers need not size it first and any previous
        ' contents are discarded.
        ReDim ByteArray(0 To FileInfo.Length - 1)

        For x = 0 To FileInfo.Length - 1
            ' Full-range random byte for each position.
            ByteArray(x) = RandomByte(0, &HFF)
            Do While PauseShred
                Application.DoEvents()
            Loop
            ' Stops filling at the current byte. The caller sees True and exits without writing
            ' the partly filled buffer.
            If StopShred Then Exit For
            ' Total and Current form the divisor 100 / Total * Current, the value the fixed passes
            ' compute as a constant times the pass number. The slash is floating division, so
            ' RandomBuffer(7, 3, ...) gives about 42.86. Because A is ByRef, the caller's counter
            ' advances here and the next pass continues from it.
            If x = Math.Round(FileInfo.Length / (100 / Total * Current) * A) Then
                A += CByte(1)
                RaiseEvent ShredProcess(A)
            End If
        Next x

        ' Returns the flag as it stands after the loop. A stop set by a ShredProcess handler on
        ' the last byte therefore also returns True, even though every byte was filled.
        If StopShred Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Random string of 10 characters
    ''' </summary>
    ''' <remarks></remarks>
    Private Function RandomName() As String
        ' Builds ten characters from codes 65 to 90 inclusive, the uppercase letters A to Z, each
        ' picked by RandomByte.
        Dim sb As New System.Text.StringBuilder
        For i As Integer = 1 To 10
            sb.Append(Chr(RandomByte(65, 90)))
        Next
        Return sb.ToString
    End Function

    ''' <summary>
    ''' Three characters from codes 48 to 57 inclusive, the digits 0 to 9, each picked by
    ''' RandomByte.
    ''' </summary>
    Private Function RandomExtension() As String
        Dim sb As New System.Text.StringBuilder
        For i As Integer = 1 To 3
            sb.Append(Chr(RandomByte(48, 57)))
        Next
        Return sb.ToString
    End Function

    ''' <summary>
    ''' Random byte for shred
    ''' </summary>
    ''' <param name="Minimo">
    ''' Minimum value of the random byte
    ''' </param>
    ''' <param name="Maximo">
    ''' Maximum value of the random byte
    ''' </param>
    ''' <remarks></remarks>
    Private Function RandomByte(Optional ByVal Minimo As Byte = 0, Optional ByVal Maximo As Byte = 255) As Byte
        ' Width of the requested range, computed in Integer so that bounds given in reverse order
        ' yield a negative number instead of failing in Byte arithmetic.
        Dim Rango As Integer = CInt(Maximo) - CInt(Minimo)
        ' Equal bounds, or bounds given in reverse order, return Minimo without drawing from the
        ' generator.
        If Rango <= 0 Then Return Minimo
        ' Four bytes, indices 0 to 3, enough for one UInt32.
        Dim Aleatorio(3) As Byte
        ' Fills the four bytes from the generator shared by all instances.
        Generador.GetBytes(Aleatorio)
        ' The four bytes are read as a UInt32 and reduced Mod (Rango + 1), and the result is added
        ' to Minimo. The remainder is at most Rango, so the sum runs from Minimo to Maximo. For
        ' example, a UInt32 of 1000 with Minimo 65 and Maximo 90 gives Rango 25, 1000 Mod 26 = 12,
        ' and a result of 77.
        Return CType(CInt(Minimo) + CInt(BitConverter.ToUInt32(Aleatorio, 0) Mod CUInt(Rango + 1)), Byte)
    End Function

#End Region

End Class
