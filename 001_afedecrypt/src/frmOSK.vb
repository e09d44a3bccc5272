''' <summary>
''' Provides an on-screen keyboard form for typing a password by clicking buttons instead of using
''' the physical keyboard. Each character key appends its own current label to the password box, so
''' what gets typed always follows whatever Caps or LowerCase last wrote onto the keys. The shift
''' flag is the single switch between those two label sets and stays on until it is clicked again,
''' since typing never resets it. OK copies a non-empty result into the password box of frmDecrypter
''' and closes, while Cancel closes without copying. Clicking the form background or some of its
''' parts drags the borderless window.
''' </summary>
Public Class frmOSK
    ''' <summary>
    ''' Both fonts are created once and shared by the shift buttons, so toggling swaps references
    ''' instead of building a new Font on every click.
    ''' </summary>
    Dim fontbold As New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold) ' Bold font
    Dim fontnormal As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular) ' Normal font
    ''' <summary>
    ''' True while the keys show upper-case and shifted symbols; both shift handlers and the caps
    ''' handler read and flip this one flag, so they must stay in step.
    ''' </summary>
    Dim shift As Boolean = False ' Shift key state 
    ''' <summary>
    ''' Set and cleared together with shift by the caps handler; nothing shown here reads it, so
    ''' shift alone decides the key labels.
    ''' </summary>
    Dim capslock As Boolean = False ' Caps Lock key state
    ''' <summary>
    ''' Toggles the shifted layout and bolds both shift buttons as a visible indicator. The left
    ''' shift button reaches here through PerformClick, so this one handler keeps both buttons'
    ''' fonts matching the flag. Shift is sticky: after a shifted letter is typed, the layout stays
    ''' shifted until shift is clicked again.
    ''' </summary>
    Private Sub _btnKeyShift_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeyRShift.Click

        ' Handles the selection of either shift key 
        If Not shift Then
            Caps() ' Send event to capitalize letters
            _btnKeyRShift.Font = fontbold ' Highlight shift button
            _btnKeyLShift.Font = fontbold ' Highlight shift button
            shift = True ' Update shift tracking knob
        Else
            LowerCase() ' Send event to lowercase letters
            _btnKeyRShift.Font = fontnormal ' Unhighlight shift button
            _btnKeyLShift.Font = fontnormal ' Unhighlight shift button
            shift = False ' Update shift tracking knob
        End If

    End Sub

    ''' <summary>
    ''' Tests the shared shift flag rather than capslock, so if shift is already on, this handler
    ''' lower-cases and re-enables right shift instead of locking caps. While locked, right shift is
    ''' disabled so it cannot flip the flag out from under caps lock.
    ''' </summary>
    Private Sub _btnKeyCaps_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Handles the selection of the caps lock key
        ' Deactivates shift button until disabled
        If Not shift Then
            Caps() ' Send event to capitalize letters
            _btnKeyRShift.Enabled = False ' Disable the shift button
            shift = True : capslock = True ' Update shift and capslock tracking knobs
        Else
            LowerCase() ' Send event to lowercase letters
            _btnKeyRShift.Enabled = True ' Enable the shift button
            shift = False : capslock = False ' Update shift and capslock  tracking knobs
        End If

    End Sub

    ''' <summary>
    ''' Unchecking the display box here runs its CheckedChanged handler if the state changes, which
    ''' puts the mask character back. Clearing the box and focusing OK means pressing Enter right
    ''' away closes with an empty entry, which leaves the parent's password untouched.
    ''' </summary>
    Private Sub frmOSK_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Hides the password and sets focus on the OK button
        _chkDisplayPassword.Checked = False : _txtPassword.Clear() : _btnOK.Focus()

    End Sub

    ''' <summary>
    ''' Deactivate and Activated swap between two background images, so the user can tell whether
    ''' the keyboard window currently has focus.
    ''' </summary>
    Private Sub MyBase_DeActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate

        ' Changes the background of the form when it is not focused
        Me.BackgroundImage = My.Resources.deselected

    End Sub

    ''' <summary>
    ''' Refresh forces an immediate repaint so the selected image appears as soon as the window
    ''' regains focus, not on the next paint cycle.
    ''' </summary>
    Private Sub MyBase_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        ' Changes the background of the form back to its initial image
        Me.BackgroundImage = My.Resources.selected : Refresh()

    End Sub

    ''' <summary>
    ''' Checked shows the typed text in clear; unchecked masks every character with the bullet.
    ''' </summary>
    Private Sub _chkDisplayPassword_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _chkDisplayPassword.CheckedChanged

        ' Handles the selection of the password display
        If _chkDisplayPassword.Checked Then
            _txtPassword.PasswordChar = ""
        Else
            _txtPassword.PasswordChar = "●"
        End If

    End Sub

    ''' <summary>
    ''' The length check means an empty entry never overwrites a password already present in the
    ''' parent's box; for example, with the parent holding "abc" and this box empty, OK closes and
    ''' "abc" remains.
    ''' </summary>
    Private Sub _btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnOK.Click
        ' Handles the selection of the OK button, sends password back to parent form
        If _txtPassword.Text.Length > 0 Then frmDecrypter._txtPassword.Text = _txtPassword.Text

        ' Close form
        Close()

    End Sub

    Private Sub _btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnCancel.Click
        ' Handles the selection of the cancel button
        Close()
    End Sub

    ''' <summary>
    ''' Relabels every key to its upper-case letter or shifted symbol on a US-style layout. Because
    ''' the typing handlers append the button's Text, these labels are exactly what gets typed.
    ''' </summary>
    Private Sub Caps()

        ' Event to capitalize letters
        _btnKeyA.Text = "A" : _btnKeyB.Text = "B" : _btnKeyC.Text = "C" : _btnKeyD.Text = "D" : _btnKeyE.Text = "E" : _btnKeyF.Text = "F" : _btnKeyG.Text = "G" : _btnKeyH.Text = "H" : _btnKeyI.Text = "I" : _btnKeyJ.Text = "J" : _btnKeyK.Text = "K" : _btnKeyL.Text = "L" : _btnKeyM.Text = "M" : _btnKeyN.Text = "N" : _btnKeyO.Text = "O"
        _btnKeyP.Text = "P" : _btnKeyQ.Text = "Q" : _btnKeyR.Text = "R" : _btnKeyS.Text = "S" : _btnKeyT.Text = "T" : _btnKeyU.Text = "U" : _btnKeyV.Text = "V" : _btnKeyW.Text = "W" : _btnKeyX.Text = "X" : _btnKeyY.Text = "Y" : _btnKeyZ.Text = "Z" : _btnKey1.Text = "!" : _btnKey2.Text = "@" : _btnKey3.Text = "#" : _btnKey4.Text = "$"
        ' The 7 key is labelled "&&" because a single ampersand in button text marks a mnemonic
        ' and is not drawn; doubling it displays one literal "&". The 7 key's click handler
        ' compensates for this.
        _btnKey5.Text = "%" : _btnKey6.Text = "^" : _btnKey7.Text = "&&" : _btnKey8.Text = "*" : _btnKey9.Text = "(" : _btnKey0.Text = ")" : _btnKeyDash.Text = "_" : _btnKeyBackSlash.Text = "|" : _btnKeyEquals.Text = "+" : _btnKeySquareBracketR.Text = "}" : _btnKeySquareBracketL.Text = "{" : _btnKeyAcute.Text = "~" : _btnKeySlash.Text = "?" : _btnKeyPeriod.Text = ">"
        _btnKeyComma.Text = "<" : _btnKeySemiColon.Text = ":" : _btnKeyEMark.Text = """"

    End Sub

    ''' <summary>
    ''' Restores the unshifted labels; it must set every key that Caps changes, or a key would keep
    ''' typing its shifted symbol after shift is released.
    ''' </summary>
    Private Sub LowerCase()

        ' Event to lowercase letters
        _btnKeyA.Text = "a" : _btnKeyB.Text = "b" : _btnKeyC.Text = "c" : _btnKeyD.Text = "d" : _btnKeyE.Text = "e" : _btnKeyF.Text = "f" : _btnKeyG.Text = "g" : _btnKeyH.Text = "h" : _btnKeyI.Text = "i" : _btnKeyJ.Text = "j" : _btnKeyK.Text = "k" : _btnKeyL.Text = "l" : _btnKeyM.Text = "m" : _btnKeyN.Text = "n" : _btnKeyO.Text = "o"
        _btnKeyP.Text = "p" : _btnKeyQ.Text = "q" : _btnKeyR.Text = "r" : _btnKeyS.Text = "s" : _btnKeyT.Text = "t" : _btnKeyU.Text = "u" : _btnKeyV.Text = "v" : _btnKeyW.Text = "w" : _btnKeyX.Text = "x" : _btnKeyY.Text = "y" : _btnKeyZ.Text = "z" : _btnKey1.Text = "1" : _btnKey2.Text = "2" : _btnKey3.Text = "3" : _btnKey4.Text = "4"
        _btnKey5.Text = "5" : _btnKey6.Text = "6" : _btnKey7.Text = "7" : _btnKey8.Text = "8" : _btnKey9.Text = "9" : _btnKey0.Text = "0" : _btnKeyDash.Text = "-" : _btnKeyBackSlash.Text = "\" : _btnKeyEquals.Text = "=" : _btnKeySquareBracketR.Text = "]" : _btnKeySquareBracketL.Text = "[" : _btnKeyAcute.Text = "`" : _btnKeySlash.Text = "/" : _btnKeyPeriod.Text = "."
        _btnKeyComma.Text = "," : _btnKeySemiColon.Text = ";" : _btnKeyEMark.Text = "'"

    End Sub

    ''' <summary>
    ''' Substring(0, Length - 1) drops the last character, e.g. "abc" becomes "ab". On an empty box
    ''' the length argument is -1, Substring throws, and the empty Catch swallows it, so the box
    ''' simply stays empty.
    ''' </summary>
    Private Sub _btnKeyBksp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeyBksp.Click
        ' Remove last character if length is greater than 0
        Try : _txtPassword.Text = _txtPassword.Text.Substring(0, _txtPassword.Text.Length - 1) : Catch : End Try
    End Sub


    ''' <summary>
    ''' Same removal as backspace: it drops the last character, not the one at the caret, and an
    ''' empty box is left as is through the swallowed exception.
    ''' </summary>
    Private Sub _btnKeyDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try : _txtPassword.Text = _txtPassword.Text.Substring(0, _txtPassword.Text.Length - 1) : Catch : End Try
    End Sub


    ''' <summary>
    ''' Every letter handler follows this pattern: it appends the button's current label, so after
    ''' Caps it adds "Q" and after LowerCase it adds "q".
    ''' </summary>
    Private Sub _btnKeyQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeyQ.Click
        _txtPassword.Text += _btnKeyQ.Text ' Add Q
    End Sub

    Private Sub _btnKeyW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeyW.Click
        _txtPassword.Text += _btnKeyW.Text ' Add W
    End Sub

    Private Sub _btnKeyE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeyE.Click
        _txtPassword.Text += _btnKeyE.Text ' Add E
    End Sub

    Private Sub _btnKeyR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeyR.Click
        _txtPassword.Text += _btnKeyR.Text ' Add R
    End Sub

    Private Sub _btnKeyT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeyT.Click
        _txtPassword.Text += _btnKeyT.Text ' Add T
    End Sub

    Private Sub _btnKeyY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeyY.Click
        _txtPassword.Text += _btnKeyY.Text ' Add Y
    End Sub

    Private Sub _btnKeyU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeyU.Click
        _txtPassword.Text += _btnKeyU.Text ' Add U
    End Sub

    Private Sub _btnKeyI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeyI.Click
        _txtPassword.Text += _btnKeyI.Text ' Add I
    End Sub

    Private Sub _btnKeyO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeyO.Click
        _txtPassword.Text += _btnKeyO.Text ' Add O
    End Sub

    Private Sub _btnKeyP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeyP.Click
        _txtPassword.Text += _btnKeyP.Text ' Add P
    End Sub

    Private Sub _btnKeyA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeyA.Click
        _txtPassword.Text += _btnKeyA.Text ' Add A
    End Sub

    Private Sub _btnKeyS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeyS.Click
        _txtPassword.Text += _btnKeyS.Text ' Add S
    End Sub

    Private Sub _btnKeyD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeyD.Click
        _txtPassword.Text += _btnKeyD.Text ' Add D
    End Sub

    Private Sub _btnKeyF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeyF.Click
        _txtPassword.Text += _btnKeyF.Text ' Add F
    End Sub

    Private Sub _btnKeyG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeyG.Click
        _txtPassword.Text += _btnKeyG.Text ' Add G
    End Sub

    Private Sub _btnKeyH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeyH.Click
        _txtPassword.Text += _btnKeyH.Text ' Add H
    End Sub

    Private Sub _btnKeyJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeyJ.Click
        _txtPassword.Text += _btnKeyJ.Text ' Add J
    End Sub

    Private Sub _btnKeyK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeyK.Click
        _txtPassword.Text += _btnKeyK.Text ' Add K
    End Sub

    Private Sub _btnKeyL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeyL.Click
        _txtPassword.Text += _btnKeyL.Text ' Add L
    End Sub

    Private Sub _btnKeyZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeyZ.Click
        _txtPassword.Text += _btnKeyZ.Text ' Add Z
    End Sub

    Private Sub _btnKeyX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeyX.Click
        _txtPassword.Text += _btnKeyX.Text ' Add X
    End Sub

    Private Sub _btnKeyC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeyC.Click
        _txtPassword.Text += _btnKeyC.Text ' Add C
    End Sub

    Private Sub _btnKeyV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeyV.Click
        _txtPassword.Text += _btnKeyV.Text ' Add V
    End Sub

    Private Sub _btnKeyB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeyB.Click
        _txtPassword.Text += _btnKeyB.Text ' Add B
    End Sub

    Private Sub _btnKeyN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeyN.Click
        _txtPassword.Text += _btnKeyN.Text ' Add N
    End Sub

    Private Sub _btnKeyM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeyM.Click
        _txtPassword.Text += _btnKeyM.Text ' Add M
    End Sub

    ''' <summary>
    ''' Space appends a literal blank, because its label does not change with shift.
    ''' </summary>
    Private Sub _btnKeySpace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeySpace.Click
        ' Add Space Character
        _txtPassword.Text += " "
    End Sub

    ''' <summary>
    ''' Closes without copying anything to the parent, the same as Cancel.
    ''' </summary>
    Private Sub _btnKeyEsc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Close() ' Close form
    End Sub

    ''' <summary>
    ''' The digit keys append their label as well, so in shifted mode key 1 adds "!" rather than
    ''' "1".
    ''' </summary>
    Private Sub _btnKey1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKey1.Click
        _txtPassword.Text += _btnKey1.Text ' Add 1
    End Sub

    Private Sub _btnKeyDash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeyDash.Click
        _txtPassword.Text += _btnKeyDash.Text ' Add -
    End Sub

    Private Sub _btnKeyEquals_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeyEquals.Click
        _txtPassword.Text += _btnKeyEquals.Text ' Add =
    End Sub

    Private Sub _btnKey2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKey2.Click
        _txtPassword.Text += _btnKey2.Text ' Add 2
    End Sub

    Private Sub _btnKey3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKey3.Click
        _txtPassword.Text += _btnKey3.Text ' Add 3
    End Sub

    Private Sub _btnKey4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKey4.Click
        _txtPassword.Text += _btnKey4.Text ' Add 4
    End Sub

    Private Sub _btnKey5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKey5.Click
        _txtPassword.Text += _btnKey5.Text ' Add 5
    End Sub

    Private Sub _btnKey6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKey6.Click
        _txtPassword.Text += _btnKey6.Text ' Add 6
    End Sub

    Private Sub _btnKey7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKey7.Click
        ' The label cannot be appended blindly here, because in shifted mode it is "&&", which
        ' would add two ampersands. When the label is anything other than "7", the handler appends
        ' a single "&" instead.
        If _btnKey7.Text = "7" Then : _txtPassword.Text += _btnKey7.Text : Else : _txtPassword.Text += "&" : End If
    End Sub

    Private Sub _btnKey8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKey8.Click
        ' Appends "8" or, in shifted mode, "*", following the current label.
        _txtPassword.Text += _btnKey8.Text
    End Sub

    Private Sub _btnKey9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKey9.Click
        _txtPassword.Text += _btnKey9.Text ' Add 9
    End Sub

    Private Sub _btnKey0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKey0.Click
        _txtPassword.Text += _btnKey0.Text ' Add 0
    End Sub

    Private Sub _btnKeyBackSlash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeyBackSlash.Click
        _txtPassword.Text += _btnKeyBackSlash.Text ' Add Backslash
    End Sub

    Private Sub _btnKeySquareBracketR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeySquareBracketR.Click
        _txtPassword.Text += _btnKeySquareBracketR.Text ' Add ]
    End Sub

    ''' <summary>
    ''' Toggles the same shared flag as the main shift handler, but updates only the right shift
    ''' button's font.
    ''' </summary>
    Private Sub _btnKeyShift2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Handles the selection of either shift key 
        If Not shift Then
            Caps() ' Send event to capitalize letters
            _btnKeyRShift.Font = fontbold ' Highlight shift button
            shift = True ' Update shift tracking knob
        Else
            LowerCase() ' Send event to lowercase letters
            _btnKeyRShift.Font = fontnormal ' Unhighlight shift button
            shift = False ' Update shift tracking knob
        End If

    End Sub

    Private Sub _btnKeySquareBracketL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeySquareBracketL.Click
        _txtPassword.Text += _btnKeySquareBracketL.Text ' Add [
    End Sub

    Private Sub _btnKeyAcute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeyAcute.Click
        _txtPassword.Text += _btnKeyAcute.Text ' Add `
    End Sub

    Private Sub _btnKeySlash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeySlash.Click
        _txtPassword.Text += _btnKeySlash.Text ' Add /
    End Sub

    Private Sub _btnKeyPeriod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeyPeriod.Click
        _txtPassword.Text += _btnKeyPeriod.Text ' Add .
    End Sub

    Private Sub _btnKeyComma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeyComma.Click
        _txtPassword.Text += _btnKeyComma.Text ' Add ,
    End Sub

    ''' <summary>
    ''' The button's label switches between an apostrophe and a double quote, so this adds whichever
    ''' is currently shown.
    ''' </summary>
    Private Sub _btnKeyEMark_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeyEMark.Click
        _txtPassword.Text += _btnKeyEMark.Text ' Add apostrophe
    End Sub

    Private Sub _btnKeySemiColon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnKeySemiColon.Click
        _txtPassword.Text += _btnKeySemiColon.Text ' Add ;
    End Sub

    ''' <summary>
    ''' Forwards to the right shift button, so both shift keys share one toggle path and cannot
    ''' disagree about the shift state.
    ''' </summary>
    Private Sub _btnKeyLShift_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _btnKeyLShift.Click
        _btnKeyRShift.PerformClick()
    End Sub

    ''' <summary>
    ''' ReleaseCapture frees the mouse from the control that received the press. Sending
    ''' WM_NCLBUTTONDOWN with HT_CAPTION then tells Windows the press hit the title bar, so Windows
    ''' starts a normal window move. This lets the form be dragged by its body.
    ''' </summary>
    Private Sub MyBase_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        ' Handles the MouseDown action on the form
        Application.DoEvents() : ReleaseCapture() : SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0&)
    End Sub

    ''' <summary>
    ''' The bottom panel receives its own mouse presses instead of the form, so it repeats the same
    ''' drag sequence to make the window movable from there too.
    ''' </summary>
    Private Sub _pnlBottom_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _pnlBottom.MouseDown
        ' Handles the MouseDown action on the panel
        Application.DoEvents() : ReleaseCapture() : SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0&)
    End Sub

    ''' <summary>
    ''' The label also handles its own presses, so it repeats the drag sequence; without this,
    ''' pressing on the label would not move the window.
    ''' </summary>
    Private Sub _lblAbout_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _lblAbout.MouseDown
        ' Handles the MouseDown action on the label
        Application.DoEvents() : ReleaseCapture() : SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0&)
    End Sub

    ''' <summary>
    ''' Process.Start hands the link target to the shell, which opens it in the default handler.
    ''' </summary>
    Private Sub _lnkWebsite_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _lnkWebsite.LinkClicked
        Process.Start("http://www.valnofen.example/")
    End Sub

    ''' <summary>
    ''' Only pumps pending window messages; physical key presses add nothing to the password box.
    ''' </summary>
    Private Sub frmOSK_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Application.DoEvents()
    End Sub

    Private Sub _lblAbout_Paint(sender As Object, e As PaintEventArgs) Handles _lblAbout.Paint

    End Sub
End Class
