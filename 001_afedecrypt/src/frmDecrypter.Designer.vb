<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDecrypter
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDecrypter))
        Me._pnlTop = New System.Windows.Forms.Panel()
        Me._lblHeader = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblDescription = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblInput = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._txtInput = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me._bsaInput = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me._cmdInput = New ComponentFactory.Krypton.Toolkit.KryptonCommand()
        Me._lblPassword = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._txtPassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me._bsaKeyfile = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me._cmdKeyfile = New ComponentFactory.Krypton.Toolkit.KryptonCommand()
        Me._bsaUSBDevice = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me._cmdUSB = New ComponentFactory.Krypton.Toolkit.KryptonCommand()
        Me._lnkVirtualKeyboard = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me._lblSigFile = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._txtSigFile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me._bsaSigFile = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me._cmdSigFile = New ComponentFactory.Krypton.Toolkit.KryptonCommand()
        Me._btnVerify = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._txtCertificateResults = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._pnlBottom = New System.Windows.Forms.Panel()
        Me._btnDecrypt = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnClose = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._pnlTop.SuspendLayout()
        Me._pnlBottom.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_pnlTop
        '
        Me._pnlTop.BackgroundImage = Global.afe_decrypt.My.Resources.Resources.selected
        Me._pnlTop.Controls.Add(Me._lblDescription)
        Me._pnlTop.Controls.Add(Me._lblHeader)
        Me._pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me._pnlTop.Name = "_pnlTop"
        Me._pnlTop.Size = New System.Drawing.Size(460, 60)
        '
        '_lblHeader
        '
        Me._lblHeader.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me._lblHeader.Location = New System.Drawing.Point(12, 6)
        Me._lblHeader.Name = "_lblHeader"
        Me._lblHeader.Size = New System.Drawing.Size(200, 20)
        Me._lblHeader.Values.Text = "Decrypt a File"
        '
        '_lblDescription
        '
        Me._lblDescription.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me._lblDescription.Location = New System.Drawing.Point(30, 30)
        Me._lblDescription.Name = "_lblDescription"
        Me._lblDescription.Size = New System.Drawing.Size(420, 20)
        Me._lblDescription.Values.Text = "Choose the encrypted file, give its password, then decrypt or verify it."
        '
        '_lblInput
        '
        Me._lblInput.Location = New System.Drawing.Point(12, 72)
        Me._lblInput.Name = "_lblInput"
        Me._lblInput.Size = New System.Drawing.Size(200, 20)
        Me._lblInput.Values.Text = "Encrypted file:"
        '
        '_txtInput
        '
        Me._txtInput.AllowDrop = True
        Me._txtInput.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me._bsaInput})
        Me._txtInput.Location = New System.Drawing.Point(12, 94)
        Me._txtInput.Name = "_txtInput"
        Me._txtInput.Size = New System.Drawing.Size(436, 24)
        Me._txtInput.TabIndex = 0
        Me._bsaInput.KryptonCommand = Me._cmdInput
        Me._cmdInput.Text = "Browse"
        '
        '_lblPassword
        '
        Me._lblPassword.Location = New System.Drawing.Point(12, 126)
        Me._lblPassword.Name = "_lblPassword"
        Me._lblPassword.Size = New System.Drawing.Size(200, 20)
        Me._lblPassword.Values.Text = "Password:"
        '
        '_txtPassword
        '
        Me._txtPassword.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me._bsaKeyfile, Me._bsaUSBDevice})
        Me._txtPassword.Location = New System.Drawing.Point(12, 148)
        Me._txtPassword.Name = "_txtPassword"
        Me._txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me._txtPassword.Size = New System.Drawing.Size(436, 24)
        Me._txtPassword.TabIndex = 1
        Me._bsaKeyfile.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked
        Me._bsaKeyfile.KryptonCommand = Me._cmdKeyfile
        Me._cmdKeyfile.Text = "Keyfile"
        Me._bsaUSBDevice.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked
        Me._bsaUSBDevice.KryptonCommand = Me._cmdUSB
        Me._cmdUSB.Text = "USB Device"
        '
        '_lnkVirtualKeyboard
        '
        Me._lnkVirtualKeyboard.Location = New System.Drawing.Point(12, 176)
        Me._lnkVirtualKeyboard.Name = "_lnkVirtualKeyboard"
        Me._lnkVirtualKeyboard.Size = New System.Drawing.Size(160, 20)
        Me._lnkVirtualKeyboard.TabIndex = 2
        Me._lnkVirtualKeyboard.Values.Text = "Use On-Screen Keyboard"
        '
        '_lblSigFile
        '
        Me._lblSigFile.Location = New System.Drawing.Point(12, 206)
        Me._lblSigFile.Name = "_lblSigFile"
        Me._lblSigFile.Size = New System.Drawing.Size(200, 20)
        Me._lblSigFile.Values.Text = "Signature file (optional):"
        '
        '_txtSigFile
        '
        Me._txtSigFile.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me._bsaSigFile})
        Me._txtSigFile.Location = New System.Drawing.Point(12, 228)
        Me._txtSigFile.Name = "_txtSigFile"
        Me._txtSigFile.Size = New System.Drawing.Size(346, 24)
        Me._txtSigFile.TabIndex = 3
        Me._bsaSigFile.KryptonCommand = Me._cmdSigFile
        Me._cmdSigFile.Text = "Browse"
        '
        '_btnVerify
        '
        Me._btnVerify.Location = New System.Drawing.Point(365, 227)
        Me._btnVerify.Name = "_btnVerify"
        Me._btnVerify.Size = New System.Drawing.Size(83, 25)
        Me._btnVerify.TabIndex = 4
        Me._btnVerify.Values.Text = "Verify"
        '
        '_txtCertificateResults
        '
        Me._txtCertificateResults.Location = New System.Drawing.Point(12, 260)
        Me._txtCertificateResults.Multiline = True
        Me._txtCertificateResults.Name = "_txtCertificateResults"
        Me._txtCertificateResults.ReadOnly = True
        Me._txtCertificateResults.Size = New System.Drawing.Size(436, 60)
        Me._txtCertificateResults.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(12, 328)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.Visible = False
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(34, 326)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(414, 20)
        Me.KryptonLabel2.Visible = False
        '
        '_pnlBottom
        '
        Me._pnlBottom.Controls.Add(Me._btnClose)
        Me._pnlBottom.Controls.Add(Me._btnDecrypt)
        Me._pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._pnlBottom.Name = "_pnlBottom"
        Me._pnlBottom.Size = New System.Drawing.Size(460, 47)
        '
        '_btnDecrypt
        '
        Me._btnDecrypt.Location = New System.Drawing.Point(276, 12)
        Me._btnDecrypt.Name = "_btnDecrypt"
        Me._btnDecrypt.Size = New System.Drawing.Size(83, 25)
        Me._btnDecrypt.TabIndex = 5
        Me._btnDecrypt.Values.Text = "Decrypt"
        '
        '_btnClose
        '
        Me._btnClose.Location = New System.Drawing.Point(365, 12)
        Me._btnClose.Name = "_btnClose"
        Me._btnClose.Size = New System.Drawing.Size(83, 25)
        Me._btnClose.TabIndex = 6
        Me._btnClose.Values.Text = "Close"
        '
        'frmDecrypter
        '
        Me.AcceptButton = Me._btnDecrypt
        Me.ClientSize = New System.Drawing.Size(460, 400)
        Me.Controls.Add(Me._pnlTop)
        Me.Controls.Add(Me._lblInput)
        Me.Controls.Add(Me._txtInput)
        Me.Controls.Add(Me._lblPassword)
        Me.Controls.Add(Me._txtPassword)
        Me.Controls.Add(Me._lnkVirtualKeyboard)
        Me.Controls.Add(Me._lblSigFile)
        Me.Controls.Add(Me._txtSigFile)
        Me.Controls.Add(Me._btnVerify)
        Me.Controls.Add(Me._txtCertificateResults)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.KryptonLabel2)
        Me.Controls.Add(Me._pnlBottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmDecrypter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Decryption Wizard"
        Me._pnlTop.ResumeLayout(False)
        Me._pnlBottom.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents _pnlTop As System.Windows.Forms.Panel
    Friend WithEvents _lblHeader As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _lblDescription As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _lblInput As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _txtInput As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents _bsaInput As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents _cmdInput As ComponentFactory.Krypton.Toolkit.KryptonCommand
    Friend WithEvents _lblPassword As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _txtPassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents _bsaKeyfile As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents _cmdKeyfile As ComponentFactory.Krypton.Toolkit.KryptonCommand
    Friend WithEvents _bsaUSBDevice As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents _cmdUSB As ComponentFactory.Krypton.Toolkit.KryptonCommand
    Friend WithEvents _lnkVirtualKeyboard As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents _lblSigFile As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _txtSigFile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents _bsaSigFile As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents _cmdSigFile As ComponentFactory.Krypton.Toolkit.KryptonCommand
    Friend WithEvents _btnVerify As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _txtCertificateResults As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents _btnDecrypt As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnClose As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
