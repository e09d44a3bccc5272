' Finds the hardware serial of the USB drive behind a drive letter, and hashes strings to SHA-1
' hex. WMI walks from the logical disk to its partitions and then to their physical disk drives.
' Each drive is matched against every Win32_DiskDrive instance to read its PnPDeviceID, and the
' serial is cut out of that ID. The hash helper is shared and stands alone.
Imports System.Management
Imports System.Security.Cryptography
Imports System.Text

Public Class clsUSBSerial
    Public Shared ans As String

    Public Function GetSerialNumber(ByVal DriveLetter As String) As String

        Dim USBDeviceID As String = ""
        Dim raw As String = "Win32_LogicalDisk.DeviceID='"
        Dim elements() As String
        Dim device As String
        Dim props, diskprop As ManagementObject
        ' Trailing backslashes are trimmed so that "E:\" becomes "E:", which is the form
        ' Win32_LogicalDisk uses for DeviceID.
        props = New ManagementObject(raw & DriveLetter.TrimEnd("\"c) & "'")
        For Each partition As ManagementObject In props.GetRelated("Win32_DiskPartition")
            For Each drive As ManagementObject In partition.GetRelated("Win32_DiskDrive")
                Dim diskdrive As New ManagementClass("Win32_DiskDrive")

                For Each diskprop In diskdrive.GetInstances()
                    If diskprop("DeviceID").ToString() = drive("DeviceID").ToString() Then
                        device = diskprop("PnPDeviceID").ToString()

                        If device.StartsWith("USBSTOR") Then
                            ' The ID is split on both '\' and '&' and the second-to-last piece is
                            ' kept. For example, "USBSTOR\A\SER&0" gives {USBSTOR, A, SER, 0}, so
                            ' the result is "SER".
                            elements = device.Split("\&".ToCharArray())
                            USBDeviceID = elements(elements.Length - 2)
                        Else
                            ' Any matched drive that is not USBSTOR aborts the whole lookup.
                            Throw New ApplicationException(DriveLetter & " does not appear to be USB device")
                        End If
                    End If
                Next diskprop
            Next drive
        Next partition
        ' The result stays empty when WMI finds no related drive; if several match, the last one
        ' wins.
        Return USBDeviceID
    End Function

    Public Shared Function getSHA1Hash(strToHash As String) As String
        Dim sha1Obj As New System.Security.Cryptography.SHA1CryptoServiceProvider
        Dim bytesToHash() As Byte

        ' ASCII encoding turns non-ASCII characters into '?' before hashing.
        bytesToHash = System.Text.Encoding.ASCII.GetBytes(strToHash)
        bytesToHash = sha1Obj.ComputeHash(bytesToHash)

        Dim output As String = ""
        For Each b As Byte In bytesToHash
            ' "x2" writes two lowercase hex digits per byte, so the 20-byte digest becomes 40
            ' characters.
            output += b.ToString("x2")
        Next
        Return output
    End Function

End Class
