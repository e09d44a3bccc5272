''' <summary>
''' Values the wizard's forms share while a set of items is encrypted, and the Windows API calls
''' that let a form be dragged by its panels. afe_decrypt uses them by name.
''' </summary>
Public Module modGlobalVariables

    ''' <summary>
    ''' Paths given on the command line or left in the Handlers folder; the wizard lists them.
    ''' </summary>
    Public lstStart As New List(Of String)
    ''' <summary>
    ''' SHA512CSP_Text of the USB device's serial while the USB option is on, else Nothing.
    ''' </summary>
    Public USBToken As String
    Public strOutputEncrypt As String
    Public ArchiveToCreate As String
    Public strFileToEncrypt As String
    Public Keyfile As String
    ''' <summary>
    ''' 0 deletes the originals plainly; 1 and up pick clsSecureDeletion's methods in the order of
    ''' the deletion options' wipe list.
    ''' </summary>
    Public WipeMode As Integer
    Public Repetitions As Integer
    Public Zip_Algorithm As Short
    Public CompressionLevel As Short
    Public DCMethod As Short
    Public SplitOption As Short
    ''' <summary>
    ''' Slot i holds list item i's full path followed by "F" (file) or "D" (folder).
    ''' </summary>
    Public FilestoArchive As New Dictionary(Of Integer, String)
    ''' <summary>
    ''' The characters gathered while the mouse moved over frmMouseMovement.
    ''' </summary>
    Public RNG As String
    Public Webpage As String = "http://www.valnofen.example/"

    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    Public Declare Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
    Public Declare Function ReleaseCapture Lib "user32.dll" () As Boolean

End Module
