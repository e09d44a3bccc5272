Imports System.IO
Module modSearchDir
    Public Sub Remove_tmpFiles(Directory As String)
        Dim di As New IO.DirectoryInfo(Directory)
        Dim aryFi As IO.FileInfo() = di.GetFiles()
        Dim fi As IO.FileInfo
        For Each fi In aryFi
            SecureRemove(fi.FullName)
        Next
    End Sub
    Public Sub SecureRemove(Filneame As String)
        If (Not IO.File.Exists(Filneame)) Then
            Exit Sub
        End If

        Dim writer As New StreamWriter(Filneame)
        writer.Write("")
        writer.Close()
        File.Delete(Filneame)
    End Sub
End Module
