Imports Microsoft.Win32
Imports System
Imports System.Runtime
Public Class clsVersionData
    'Remove any and all keys from this list if leaked
    Public BannedKeys(0) As String
    Sub New()
        BannedKeys(0) = "NA9X9-Q218B-QR5BZ-KDLG6-DE3RU"
    End Sub
End Class
