Imports System.IO
Module modSearchDir
    ''' <summary>
    ''' Only files directly inside the folder are wiped; subfolders are not visited.
    ''' </summary>
    Public Sub Remove_tmpFiles(Directory As String)
        Dim di As New IO.DirectoryInfo(Directory)
        Dim aryFi As IO.FileInfo() = di.GetFiles()
        Dim fi As IO.FileInfo
        For Each fi In aryFi
            SecureRemove(fi.FullName)
        Next
    End Sub
    Public Sub SecureRemove(Filename As String)
        If (Not IO.File.Exists(Filename)) Then
            Exit Sub
        End If

        ' The contents are overwritten with zeros in place, down to the disk, before the file goes.
        Dim writer As New FileStream(Filename, FileMode.Open, FileAccess.Write)
        ' The buffer holds 65536 zero bytes, since VB array bounds are inclusive.
        Dim Zeros(65535) As Byte
        Do While writer.Position < writer.Length
            ' The last write is clipped to the bytes left, so the length never grows; a 70000-byte
            ' file gets 65536 bytes, then 4464.
            writer.Write(Zeros, 0, CInt(Math.Min(Zeros.Length, writer.Length - writer.Position)))
        Loop
        ' Flush(True) pushes the zeros past the OS cache before the delete.
        writer.Flush(True)
        writer.Close()
        File.Delete(Filename)
    End Sub
End Module
