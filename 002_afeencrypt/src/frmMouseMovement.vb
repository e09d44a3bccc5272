''' <summary>
''' Builds a random string from mouse movement: every fourth move over the form or its panels
''' appends one character to the shared RNG value and shows it in hex, binary and decimal. The form
''' closes itself once the salt length from frmAdvancedSettings, divided by 8, characters are
''' collected; for example, 64 gives 8 characters, or 32 move events. The bottom panel and progress
''' label also act as drag handles for moving the window.
''' </summary>
Public Class frmMouseMovement
    Dim rNum As New Random(100)
    Dim RandomSelect As New Random(50)
    Dim MouseMovements As Integer
    Dim TotalBits As Integer
    Dim BitCount As Integer

    Private Sub frmMouseMovement_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove, _pnlStep1.MouseMove, _pnlBottom.MouseMove, _pbMouseIcon.MouseMove
        BitCount = BitCount + 1

        ' Only every fourth move event goes on, and the counter is reset to 0 so the cycle
        ' repeats.
        If Not BitCount = 4 Then Exit Sub
        If BitCount = 4 Then BitCount = 0

        If MouseMovements = My.Forms.frmAdvancedSettings._numSaltLegnth.Value / 8 Then
            Me.Close()
        Else
            Dim Randy As String = Nothing
            Randy = TypeAway(1)
            RNG = RNG & Randy

            ' Assigning the string to a Char keeps only its first character, which Convert.ToInt32
            ' turns into its code, for example 'A' gives 65 and binary 1000001.
            Dim charConvert As Char = Randy
            Dim intConvert As Integer = Convert.ToInt32(charConvert)

            Dim BinaryValue As String = Convert.ToString(intConvert, 2)
            Dim HexValue As String = modKeyGenerator.StrToHex(Randy)

            _lblHexRes.Text = "0x" & HexValue
            _lblBinRes.Text = BinaryValue
            _lblDecRes.Text = intConvert

            ' Each character counts as 8 bits whatever its code.
            TotalBits = TotalBits + 8

            _lblBits.Text = "Generated (Bits): " & TotalBits.ToString

            MouseMovements = MouseMovements + 1
            _pbProgress.Value = MouseMovements

            ' For example, 3 of 8 characters gives 0.375, shown as about 37.50 %.
            Dim CompleteProgress As Double = Convert.ToDouble(MouseMovements / (My.Forms.frmAdvancedSettings._numSaltLegnth.Value / 8))
            _lblProgress.Text = "RNG Progress: " & CompleteProgress.ToString("P")
        End If

    End Sub

    Private Sub frmMouseMovement_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The progress maximum uses the same salt length / 8 count that closes the form.
        _pbProgress.Maximum = Convert.ToInt32(My.Forms.frmAdvancedSettings._numSaltLegnth.Value / 8)
    End Sub

    Private Sub MyBase_DeActivate(sender As Object, e As System.EventArgs) Handles MyBase.Deactivate
        _pnlBottom.BackgroundImage = My.Resources.deselected
    End Sub

    Private Sub MyBase_Activated(sender As Object, e As System.EventArgs) Handles MyBase.Activated
        _pnlBottom.BackgroundImage = My.Resources.selected
        MyBase.Refresh()
    End Sub

    ''' <summary>
    ''' Releasing mouse capture and sending a non-client button-down on the caption lets Windows
    ''' drag the form.
    ''' </summary>
    Private Sub _pnlBottom_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles _pnlBottom.MouseDown
        Windows.Forms.Application.DoEvents()
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    Private Sub _lblProgress_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles _lblProgress.MouseDown
        Windows.Forms.Application.DoEvents()
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    Private Sub _pnlStep1_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles _pnlStep1.Paint

    End Sub
End Class
