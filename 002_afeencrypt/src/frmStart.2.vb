Imports Microsoft.Win32

Partial Public Class frmStart

    ''' <summary>
    ''' Stores the trial count less one, encrypted the way GetUseCount reads it. The wizard calls it
    ''' after each confirmed encryption, while the count is above 0.
    ''' </summary>
    Public Sub SetUseCount()
        Dim sKeyHolder As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\{" & Convert.ToBase64String(GenerateMD5Hash("AFECOUNTREG")) & "}\", True)
        sKeyHolder.SetValue("", AES_Encrypt(Convert.ToInt32(GetUseCount()) - 1, getMacAddress()))
        sKeyHolder.Close()
    End Sub

End Class
