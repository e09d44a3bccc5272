' Checks for a newer release by downloading a version string into the user's application-data
' folder and comparing it with the running assembly version. A difference prompts the user to open
' the product page in the browser. An equal version shows a message only on a manual check
' (OnStart False). Any exception is caught and ignored, so failures show nothing.
Imports ComponentFactory.Krypton.Toolkit

Public Class clsUpdateCheck
    Public Shared Sub CheckForUpdates(ByVal OnStart As Boolean)
        Try
            Dim versionOnline As String
            Dim versionCurrent As String

            Dim filename As String = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData + "/afep-cv.txt"

            versionCurrent = My.Application.Info.Version.ToString

            ' Any earlier copy is removed first, because DownloadFile without overwrite throws if
            ' the file already exists.
            If My.Computer.FileSystem.FileExists(filename) Then
                IO.File.Delete(filename)
            End If

            My.Computer.Network.DownloadFile(
 "http://valnofen.example/downloads/afep-cv.txt",
 filename)

            versionOnline = My.Computer.FileSystem.ReadAllText(filename)

            ' The comparison is an exact string match, so any difference counts as an update,
            ' including trailing whitespace or an older online version.
            If versionCurrent = versionOnline Then
                If OnStart = False Then
                    KryptonMessageBox.Show("No update for Valnofen® Advanced File Encryption is available.", "Valnofen® Advanced File Encryption", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                If KryptonMessageBox.Show("A new version of Valnofen® Advanced File Encryption is available. " & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Would you like to visit the website to download?", "Valnofen® Advanced File Encryption", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    System.Diagnostics.Process.Start("http://valnofen.example/products/advanced-file-encryption-pro/")
                End If
            End If

            ' The download is deleted after use; if an earlier step throws, the file is left
            ' behind and cleared by the next run.
            IO.File.Delete(filename)

        Catch ex As Exception
        End Try
    End Sub
End Class
