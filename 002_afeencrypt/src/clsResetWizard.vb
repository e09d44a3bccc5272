''' <summary>
''' Returns the encryption wizard to its starting state. Reset_Global_Variables clears the shared
''' job settings and blanks one FilestoArchive entry for each item still in frmWizard._lbFiles. It
''' therefore has to run before Reset_Wizard, which empties that list, zeroes the progress bars,
''' clears the fields and reapplies the user options.
''' </summary>
Public Class clsResetWizard

#Region " Reset Global Variables "

    Public Shared Sub Reset_Global_Variables()
        WipeMode = 0
        ArchiveToCreate = ""
        strFileToEncrypt = ""
        strOutputEncrypt = ""
        Keyfile = ""
        Zip_Algorithm = 0
        CompressionLevel = 0
        For iX As Integer = 0 To frmWizard._lbFiles.Items.Count - 1
            FilestoArchive(iX) = ""
        Next
    End Sub

#End Region

    Public Shared Sub Reset_Wizard()
        With frmWizard
            ._pbCurrentProgress.Maximum = 100
            ._pbTotalProgress.Maximum = 100
            ._pbCurrentProgress.Value = 0
            ._pbTotalProgress.Value = 0
            ._txtPassword.Text = ""
            ._txtConfirmPassword.Text = ""
            ._txtOutput.Text = ""
            ._lbFiles.Items.Clear()
            ._cmdOutputFile.Enabled = False
            ._btnNext.Enabled = True
        End With
        frmWizard.Apply_UserOptions()
    End Sub

End Class
