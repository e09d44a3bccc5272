<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdvancedSettings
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
    Friend WithEvents _pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents _btnHelp As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdvancedSettings))
        Me._pnlBottom = New System.Windows.Forms.Panel()
        Me._btnHelp = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._ctc = New System.Windows.Forms.CustomTabControl()
        Me._tpCryptography = New System.Windows.Forms.TabPage()
        Me._gbZEncryptionAlgorithm = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me._cbxZCSP = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me._lblZEncryptionAlgorithm = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblZCSP = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._gbOTPEncryptionAlgorithm = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me._lnkChangeKeySize_OTP = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._cbxHashAlgorithmOTP = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me._cbxOTPCSP = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me._lblOTPEncryptionAlgorithm = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblOTPCSP = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._pbCryptography = New System.Windows.Forms.PictureBox()
        Me._gbEncryptionAlgorithm_v4 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me._lnkChangeKeySize_v4 = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me._lbl_v4_EncryptionAlgorithm = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblCipherMode_v4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblPaddingScheme_v4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblCSP_v4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblHashAlgorithm_v4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._cbxHashAlgorithm_v4 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me._cbxPaddingScheme_v4 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me._cbxCipherMode_v4 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me._cbxCSP_v4 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me._tpCompression = New System.Windows.Forms.TabPage()
        Me._gbCompression = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me._lblMethod = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblSplit = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblCompressionLevel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._cbxSplit = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me._cbxMethod = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me._cbxCompressionLevel = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me._pbArchive = New System.Windows.Forms.PictureBox()
        Me._tpDeletion = New System.Windows.Forms.TabPage()
        Me._gbWipeOptions = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me._lnkModDeletionOptions = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me._chkDelete = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me._chkWipeFreeSpace = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me._chkOverwrite = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me._pbDelete = New System.Windows.Forms.PictureBox()
        Me._tpPasswords = New System.Windows.Forms.TabPage()
        Me._gbPasswordOptions = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me._lblSaltLegnth = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._numSaltLegnth = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me._numKeyIterations = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me._lblKeyIterations = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._pbSecurity = New System.Windows.Forms.PictureBox()
        Me._cmdSave = New ComponentFactory.Krypton.Toolkit.KryptonCommand()
        Me._bsaSave = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me._tmrExecuteAnimation = New System.Windows.Forms.Timer(Me.components)
        Me._pnlBottom.SuspendLayout()
        Me._ctc.SuspendLayout()
        Me._tpCryptography.SuspendLayout()
        CType(Me._gbZEncryptionAlgorithm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._gbZEncryptionAlgorithm.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._gbZEncryptionAlgorithm.Panel.SuspendLayout()
        Me._gbZEncryptionAlgorithm.SuspendLayout()
        CType(Me._cbxZCSP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._gbOTPEncryptionAlgorithm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._gbOTPEncryptionAlgorithm.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._gbOTPEncryptionAlgorithm.Panel.SuspendLayout()
        Me._gbOTPEncryptionAlgorithm.SuspendLayout()
        CType(Me._cbxHashAlgorithmOTP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._cbxOTPCSP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._pbCryptography, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._gbEncryptionAlgorithm_v4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._gbEncryptionAlgorithm_v4.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._gbEncryptionAlgorithm_v4.Panel.SuspendLayout()
        Me._gbEncryptionAlgorithm_v4.SuspendLayout()
        CType(Me._cbxHashAlgorithm_v4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._cbxPaddingScheme_v4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._cbxCipherMode_v4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._cbxCSP_v4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._tpCompression.SuspendLayout()
        CType(Me._gbCompression, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._gbCompression.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._gbCompression.Panel.SuspendLayout()
        Me._gbCompression.SuspendLayout()
        CType(Me._cbxSplit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._cbxMethod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._cbxCompressionLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._pbArchive, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._tpDeletion.SuspendLayout()
        CType(Me._gbWipeOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._gbWipeOptions.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._gbWipeOptions.Panel.SuspendLayout()
        Me._gbWipeOptions.SuspendLayout()
        CType(Me._pbDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._tpPasswords.SuspendLayout()
        CType(Me._gbPasswordOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._gbPasswordOptions.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._gbPasswordOptions.Panel.SuspendLayout()
        Me._gbPasswordOptions.SuspendLayout()
        CType(Me._pbSecurity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_pnlBottom
        '
        Me._pnlBottom.BackColor = System.Drawing.Color.GhostWhite
        Me._pnlBottom.BackgroundImage = Global.afe_encrypt.My.Resources.Resources.selected
        Me._pnlBottom.Controls.Add(Me._btnHelp)
        Me._pnlBottom.Controls.Add(Me._btnCancel)
        Me._pnlBottom.Controls.Add(Me._btnOK)
        Me._pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._pnlBottom.Location = New System.Drawing.Point(0, 393)
        Me._pnlBottom.Name = "_pnlBottom"
        Me._pnlBottom.Size = New System.Drawing.Size(420, 47)
        Me._pnlBottom.TabIndex = 3
        '
        '_btnHelp
        '
        Me._btnHelp.Location = New System.Drawing.Point(11, 12)
        Me._btnHelp.Name = "_btnHelp"
        Me._btnHelp.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnHelp.Size = New System.Drawing.Size(83, 25)
        Me._btnHelp.TabIndex = 0
        Me._btnHelp.Values.Image = CType(resources.GetObject("_btnHelp.Values.Image"), System.Drawing.Image)
        Me._btnHelp.Values.Text = "Help"
        '
        '_btnCancel
        '
        Me._btnCancel.Location = New System.Drawing.Point(318, 12)
        Me._btnCancel.Name = "_btnCancel"
        Me._btnCancel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnCancel.Size = New System.Drawing.Size(83, 25)
        Me._btnCancel.TabIndex = 2
        Me._btnCancel.Values.Text = "Cancel"
        '
        '_btnOK
        '
        Me._btnOK.Location = New System.Drawing.Point(229, 12)
        Me._btnOK.Name = "_btnOK"
        Me._btnOK.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnOK.Size = New System.Drawing.Size(83, 25)
        Me._btnOK.TabIndex = 1
        Me._btnOK.Values.Text = "OK"
        '
        '_ctc
        '
        Me._ctc.Controls.Add(Me._tpCryptography)
        Me._ctc.Controls.Add(Me._tpCompression)
        Me._ctc.Controls.Add(Me._tpDeletion)
        Me._ctc.Controls.Add(Me._tpPasswords)
        Me._ctc.DisplayStyle = System.Windows.Forms.TabStyle.VS2010
        Me._ctc.DisplayStyleProvider.BorderColor = System.Drawing.Color.Transparent
        Me._ctc.DisplayStyleProvider.BorderColorHot = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(183, Byte), Integer))
        Me._ctc.DisplayStyleProvider.BorderColorSelected = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me._ctc.DisplayStyleProvider.CloserColor = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(61, Byte), Integer))
        Me._ctc.DisplayStyleProvider.FocusTrack = False
        Me._ctc.DisplayStyleProvider.HotTrack = True
        Me._ctc.DisplayStyleProvider.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._ctc.DisplayStyleProvider.Opacity = 1.0!
        Me._ctc.DisplayStyleProvider.Overlap = 0
        Me._ctc.DisplayStyleProvider.Padding = New System.Drawing.Point(6, 5)
        Me._ctc.DisplayStyleProvider.Radius = 3
        Me._ctc.DisplayStyleProvider.ShowTabCloser = False
        Me._ctc.DisplayStyleProvider.TextColor = System.Drawing.Color.White
        Me._ctc.DisplayStyleProvider.TextColorDisabled = System.Drawing.Color.WhiteSmoke
        Me._ctc.DisplayStyleProvider.TextColorSelected = System.Drawing.SystemColors.ControlText
        Me._ctc.Dock = System.Windows.Forms.DockStyle.Fill
        Me._ctc.HotTrack = True
        Me._ctc.Location = New System.Drawing.Point(0, 0)
        Me._ctc.Name = "_ctc"
        Me._ctc.SelectedIndex = 0
        Me._ctc.Size = New System.Drawing.Size(420, 393)
        Me._ctc.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me._ctc.TabIndex = 0
        Me._ctc.TabStop = False
        '
        '_tpCryptography
        '
        Me._tpCryptography.Controls.Add(Me._gbZEncryptionAlgorithm)
        Me._tpCryptography.Controls.Add(Me._gbOTPEncryptionAlgorithm)
        Me._tpCryptography.Controls.Add(Me._pbCryptography)
        Me._tpCryptography.Controls.Add(Me._gbEncryptionAlgorithm_v4)
        Me._tpCryptography.Location = New System.Drawing.Point(4, 27)
        Me._tpCryptography.Name = "_tpCryptography"
        Me._tpCryptography.Padding = New System.Windows.Forms.Padding(3)
        Me._tpCryptography.Size = New System.Drawing.Size(412, 362)
        Me._tpCryptography.TabIndex = 0
        Me._tpCryptography.Text = "Cryptography"
        Me._tpCryptography.UseVisualStyleBackColor = True
        '
        '_gbZEncryptionAlgorithm
        '
        Me._gbZEncryptionAlgorithm.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicControl
        Me._gbZEncryptionAlgorithm.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ButtonLowProfile
        Me._gbZEncryptionAlgorithm.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ButtonButtonSpec
        Me._gbZEncryptionAlgorithm.Location = New System.Drawing.Point(399, 40)
        Me._gbZEncryptionAlgorithm.Name = "_gbZEncryptionAlgorithm"
        Me._gbZEncryptionAlgorithm.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        '
        '_gbZEncryptionAlgorithm.Panel
        '
        Me._gbZEncryptionAlgorithm.Panel.Controls.Add(Me._cbxZCSP)
        Me._gbZEncryptionAlgorithm.Panel.Controls.Add(Me._lblZEncryptionAlgorithm)
        Me._gbZEncryptionAlgorithm.Panel.Controls.Add(Me._lblZCSP)
        Me._gbZEncryptionAlgorithm.Size = New System.Drawing.Size(344, 170)
        Me._gbZEncryptionAlgorithm.TabIndex = 0
        Me._gbZEncryptionAlgorithm.Text = "Caption"
        Me._gbZEncryptionAlgorithm.Values.Description = "Encryption Algorithm"
        Me._gbZEncryptionAlgorithm.Visible = False
        '
        '_cbxZCSP
        '
        Me._cbxZCSP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cbxZCSP.DropDownWidth = 176
        Me._cbxZCSP.Items.AddRange(New Object() {"Zip 2.0 Compatible", "Zip AES (128 bits)", "Zip AES (256 bits)"})
        Me._cbxZCSP.Location = New System.Drawing.Point(154, 85)
        Me._cbxZCSP.Name = "_cbxZCSP"
        Me._cbxZCSP.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._cbxZCSP.Size = New System.Drawing.Size(156, 21)
        Me._cbxZCSP.TabIndex = 3
        '
        '_lblZEncryptionAlgorithm
        '
        Me._lblZEncryptionAlgorithm.Location = New System.Drawing.Point(7, 10)
        Me._lblZEncryptionAlgorithm.Name = "_lblZEncryptionAlgorithm"
        Me._lblZEncryptionAlgorithm.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lblZEncryptionAlgorithm.Size = New System.Drawing.Size(303, 36)
        Me._lblZEncryptionAlgorithm.TabIndex = 1
        Me._lblZEncryptionAlgorithm.TabStop = False
        Me._lblZEncryptionAlgorithm.Values.Text = "Valnofen® Data Security offeres a wide range of options" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for encrypting your data in this software."
        '
        '_lblZCSP
        '
        Me._lblZCSP.Location = New System.Drawing.Point(7, 86)
        Me._lblZCSP.Name = "_lblZCSP"
        Me._lblZCSP.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lblZCSP.Size = New System.Drawing.Size(141, 20)
        Me._lblZCSP.TabIndex = 2
        Me._lblZCSP.TabStop = False
        Me._lblZCSP.Values.Text = "Crypto Service provider:"
        '
        '_gbOTPEncryptionAlgorithm
        '
        Me._gbOTPEncryptionAlgorithm.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicControl
        Me._gbOTPEncryptionAlgorithm.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ButtonLowProfile
        Me._gbOTPEncryptionAlgorithm.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ButtonButtonSpec
        Me._gbOTPEncryptionAlgorithm.Location = New System.Drawing.Point(399, 217)
        Me._gbOTPEncryptionAlgorithm.Name = "_gbOTPEncryptionAlgorithm"
        Me._gbOTPEncryptionAlgorithm.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        '
        '_gbOTPEncryptionAlgorithm.Panel
        '
        Me._gbOTPEncryptionAlgorithm.Panel.Controls.Add(Me._lnkChangeKeySize_OTP)
        Me._gbOTPEncryptionAlgorithm.Panel.Controls.Add(Me.KryptonLabel1)
        Me._gbOTPEncryptionAlgorithm.Panel.Controls.Add(Me._cbxHashAlgorithmOTP)
        Me._gbOTPEncryptionAlgorithm.Panel.Controls.Add(Me._cbxOTPCSP)
        Me._gbOTPEncryptionAlgorithm.Panel.Controls.Add(Me._lblOTPEncryptionAlgorithm)
        Me._gbOTPEncryptionAlgorithm.Panel.Controls.Add(Me._lblOTPCSP)
        Me._gbOTPEncryptionAlgorithm.Size = New System.Drawing.Size(344, 217)
        Me._gbOTPEncryptionAlgorithm.TabIndex = 0
        Me._gbOTPEncryptionAlgorithm.Text = "Caption"
        Me._gbOTPEncryptionAlgorithm.Values.Description = "Encryption Algorithm"
        Me._gbOTPEncryptionAlgorithm.Visible = False
        '
        '_lnkChangeKeySize_OTP
        '
        Me._lnkChangeKeySize_OTP.Location = New System.Drawing.Point(7, 148)
        Me._lnkChangeKeySize_OTP.Name = "_lnkChangeKeySize_OTP"
        Me._lnkChangeKeySize_OTP.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lnkChangeKeySize_OTP.Size = New System.Drawing.Size(98, 20)
        Me._lnkChangeKeySize_OTP.TabIndex = 12
        Me._lnkChangeKeySize_OTP.Values.Text = "Change key size"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(7, 113)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me.KryptonLabel1.Size = New System.Drawing.Size(91, 20)
        Me.KryptonLabel1.TabIndex = 10
        Me.KryptonLabel1.TabStop = False
        Me.KryptonLabel1.Values.Text = "Key Generator:"
        '
        '_cbxHashAlgorithmOTP
        '
        Me._cbxHashAlgorithmOTP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cbxHashAlgorithmOTP.DropDownWidth = 176
        Me._cbxHashAlgorithmOTP.Items.AddRange(New Object() {"MD2", "MD4", "MD5", "RIPEMD-128", "RIPEMD-160", "RIPEMD-256", "RIPEMD-320", "SHA-1", "SHA-224", "SHA-256", "SHA-384", "SHA-512", "Tiger", "GOST-3411-94", "Whirlpool"})
        Me._cbxHashAlgorithmOTP.Location = New System.Drawing.Point(129, 112)
        Me._cbxHashAlgorithmOTP.Name = "_cbxHashAlgorithmOTP"
        Me._cbxHashAlgorithmOTP.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._cbxHashAlgorithmOTP.Size = New System.Drawing.Size(181, 21)
        Me._cbxHashAlgorithmOTP.TabIndex = 11
        '
        '_cbxOTPCSP
        '
        Me._cbxOTPCSP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cbxOTPCSP.DropDownWidth = 176
        Me._cbxOTPCSP.Items.AddRange(New Object() {"ARC4", "HC-128", "HC-256", "VMPC-KSA3", "VMPC", "ISACC", "Salsa20", "Vernam Cipher (RND OTP)"})
        Me._cbxOTPCSP.Location = New System.Drawing.Point(129, 85)
        Me._cbxOTPCSP.Name = "_cbxOTPCSP"
        Me._cbxOTPCSP.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._cbxOTPCSP.Size = New System.Drawing.Size(181, 21)
        Me._cbxOTPCSP.TabIndex = 2
        '
        '_lblOTPEncryptionAlgorithm
        '
        Me._lblOTPEncryptionAlgorithm.Location = New System.Drawing.Point(7, 10)
        Me._lblOTPEncryptionAlgorithm.Name = "_lblOTPEncryptionAlgorithm"
        Me._lblOTPEncryptionAlgorithm.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lblOTPEncryptionAlgorithm.Size = New System.Drawing.Size(303, 36)
        Me._lblOTPEncryptionAlgorithm.TabIndex = 0
        Me._lblOTPEncryptionAlgorithm.TabStop = False
        Me._lblOTPEncryptionAlgorithm.Values.Text = "Valnofen® Data Security offeres a wide range of options" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for encrypting your data in this software."
        '
        '_lblOTPCSP
        '
        Me._lblOTPCSP.Location = New System.Drawing.Point(7, 86)
        Me._lblOTPCSP.Name = "_lblOTPCSP"
        Me._lblOTPCSP.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lblOTPCSP.Size = New System.Drawing.Size(91, 20)
        Me._lblOTPCSP.TabIndex = 1
        Me._lblOTPCSP.TabStop = False
        Me._lblOTPCSP.Values.Text = "Stream Cipher:"
        '
        '_pbCryptography
        '
        Me._pbCryptography.Image = CType(resources.GetObject("_pbCryptography.Image"), System.Drawing.Image)
        Me._pbCryptography.Location = New System.Drawing.Point(11, 30)
        Me._pbCryptography.Name = "_pbCryptography"
        Me._pbCryptography.Size = New System.Drawing.Size(32, 32)
        Me._pbCryptography.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me._pbCryptography.TabIndex = 26
        Me._pbCryptography.TabStop = False
        '
        '_gbEncryptionAlgorithm_v4
        '
        Me._gbEncryptionAlgorithm_v4.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicControl
        Me._gbEncryptionAlgorithm_v4.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ButtonLowProfile
        Me._gbEncryptionAlgorithm_v4.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ButtonButtonSpec
        Me._gbEncryptionAlgorithm_v4.Location = New System.Drawing.Point(49, 30)
        Me._gbEncryptionAlgorithm_v4.Name = "_gbEncryptionAlgorithm_v4"
        Me._gbEncryptionAlgorithm_v4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        '
        '_gbEncryptionAlgorithm_v4.Panel
        '
        Me._gbEncryptionAlgorithm_v4.Panel.Controls.Add(Me._lnkChangeKeySize_v4)
        Me._gbEncryptionAlgorithm_v4.Panel.Controls.Add(Me._lbl_v4_EncryptionAlgorithm)
        Me._gbEncryptionAlgorithm_v4.Panel.Controls.Add(Me._lblCipherMode_v4)
        Me._gbEncryptionAlgorithm_v4.Panel.Controls.Add(Me._lblPaddingScheme_v4)
        Me._gbEncryptionAlgorithm_v4.Panel.Controls.Add(Me._lblCSP_v4)
        Me._gbEncryptionAlgorithm_v4.Panel.Controls.Add(Me._lblHashAlgorithm_v4)
        Me._gbEncryptionAlgorithm_v4.Panel.Controls.Add(Me._cbxHashAlgorithm_v4)
        Me._gbEncryptionAlgorithm_v4.Panel.Controls.Add(Me._cbxPaddingScheme_v4)
        Me._gbEncryptionAlgorithm_v4.Panel.Controls.Add(Me._cbxCipherMode_v4)
        Me._gbEncryptionAlgorithm_v4.Panel.Controls.Add(Me._cbxCSP_v4)
        Me._gbEncryptionAlgorithm_v4.Size = New System.Drawing.Size(344, 271)
        Me._gbEncryptionAlgorithm_v4.TabIndex = 0
        Me._gbEncryptionAlgorithm_v4.Text = "Caption"
        Me._gbEncryptionAlgorithm_v4.Values.Description = "Encryption Algorithm"
        '
        '_lnkChangeKeySize_v4
        '
        Me._lnkChangeKeySize_v4.Location = New System.Drawing.Point(7, 202)
        Me._lnkChangeKeySize_v4.Name = "_lnkChangeKeySize_v4"
        Me._lnkChangeKeySize_v4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lnkChangeKeySize_v4.Size = New System.Drawing.Size(98, 20)
        Me._lnkChangeKeySize_v4.TabIndex = 10
        Me._lnkChangeKeySize_v4.Values.Text = "Change key size"
        '
        '_lbl_v4_EncryptionAlgorithm
        '
        Me._lbl_v4_EncryptionAlgorithm.Location = New System.Drawing.Point(7, 10)
        Me._lbl_v4_EncryptionAlgorithm.Name = "_lbl_v4_EncryptionAlgorithm"
        Me._lbl_v4_EncryptionAlgorithm.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lbl_v4_EncryptionAlgorithm.Size = New System.Drawing.Size(303, 36)
        Me._lbl_v4_EncryptionAlgorithm.TabIndex = 1
        Me._lbl_v4_EncryptionAlgorithm.TabStop = False
        Me._lbl_v4_EncryptionAlgorithm.Values.Text = "Valnofen® Data Security offeres a wide range of options" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for encrypting your data in this software."
        '
        '_lblCipherMode_v4
        '
        Me._lblCipherMode_v4.Location = New System.Drawing.Point(7, 113)
        Me._lblCipherMode_v4.Name = "_lblCipherMode_v4"
        Me._lblCipherMode_v4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lblCipherMode_v4.Size = New System.Drawing.Size(84, 20)
        Me._lblCipherMode_v4.TabIndex = 4
        Me._lblCipherMode_v4.TabStop = False
        Me._lblCipherMode_v4.Values.Text = "Cipher Mode:"
        '
        '_lblPaddingScheme_v4
        '
        Me._lblPaddingScheme_v4.Location = New System.Drawing.Point(7, 141)
        Me._lblPaddingScheme_v4.Name = "_lblPaddingScheme_v4"
        Me._lblPaddingScheme_v4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lblPaddingScheme_v4.Size = New System.Drawing.Size(104, 20)
        Me._lblPaddingScheme_v4.TabIndex = 6
        Me._lblPaddingScheme_v4.TabStop = False
        Me._lblPaddingScheme_v4.Values.Text = "Padding Scheme:"
        '
        '_lblCSP_v4
        '
        Me._lblCSP_v4.Location = New System.Drawing.Point(7, 86)
        Me._lblCSP_v4.Name = "_lblCSP_v4"
        Me._lblCSP_v4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lblCSP_v4.Size = New System.Drawing.Size(81, 20)
        Me._lblCSP_v4.TabIndex = 2
        Me._lblCSP_v4.TabStop = False
        Me._lblCSP_v4.Values.Text = "Block Cipher:"
        '
        '_lblHashAlgorithm_v4
        '
        Me._lblHashAlgorithm_v4.Location = New System.Drawing.Point(7, 167)
        Me._lblHashAlgorithm_v4.Name = "_lblHashAlgorithm_v4"
        Me._lblHashAlgorithm_v4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lblHashAlgorithm_v4.Size = New System.Drawing.Size(91, 20)
        Me._lblHashAlgorithm_v4.TabIndex = 8
        Me._lblHashAlgorithm_v4.TabStop = False
        Me._lblHashAlgorithm_v4.Values.Text = "Key Generator:"
        '
        '_cbxHashAlgorithm_v4
        '
        Me._cbxHashAlgorithm_v4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cbxHashAlgorithm_v4.DropDownWidth = 176
        Me._cbxHashAlgorithm_v4.Items.AddRange(New Object() {"MD2", "MD4", "MD5", "RIPEMD-128", "RIPEMD-160", "RIPEMD-256", "RIPEMD-320", "SHA-1", "SHA-224", "SHA-256", "SHA-384", "SHA-512", "Tiger", "GOST-3411-94", "Whirlpool"})
        Me._cbxHashAlgorithm_v4.Location = New System.Drawing.Point(129, 166)
        Me._cbxHashAlgorithm_v4.Name = "_cbxHashAlgorithm_v4"
        Me._cbxHashAlgorithm_v4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._cbxHashAlgorithm_v4.Size = New System.Drawing.Size(181, 21)
        Me._cbxHashAlgorithm_v4.TabIndex = 9
        '
        '_cbxPaddingScheme_v4
        '
        Me._cbxPaddingScheme_v4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cbxPaddingScheme_v4.DropDownWidth = 176
        Me._cbxPaddingScheme_v4.Items.AddRange(New Object() {"PKCS7", "ISO 10126-2", "ISO 7816-4", "X9.23", "TBC", "ZeroByte"})
        Me._cbxPaddingScheme_v4.Location = New System.Drawing.Point(129, 139)
        Me._cbxPaddingScheme_v4.Name = "_cbxPaddingScheme_v4"
        Me._cbxPaddingScheme_v4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._cbxPaddingScheme_v4.Size = New System.Drawing.Size(181, 21)
        Me._cbxPaddingScheme_v4.TabIndex = 7
        '
        '_cbxCipherMode_v4
        '
        Me._cbxCipherMode_v4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cbxCipherMode_v4.DropDownWidth = 176
        Me._cbxCipherMode_v4.Items.AddRange(New Object() {"CBC (Cipher Block Chaining)", "CFB (Cipher Feedback)", "OFB (Output Feedback)", "SIC (Counter)", "OpenPGP-CFB", "GOFB (Output Feedback)"})
        Me._cbxCipherMode_v4.Location = New System.Drawing.Point(129, 112)
        Me._cbxCipherMode_v4.Name = "_cbxCipherMode_v4"
        Me._cbxCipherMode_v4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._cbxCipherMode_v4.Size = New System.Drawing.Size(181, 21)
        Me._cbxCipherMode_v4.TabIndex = 5
        '
        '_cbxCSP_v4
        '
        Me._cbxCSP_v4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cbxCSP_v4.DropDownWidth = 176
        Me._cbxCSP_v4.Items.AddRange(New Object() {"AES (192 bits)", "AES Lite (192 bits)", "Blowfish (448 bits)", "Camellia (256 bits)", "Camellia Lite (256 bits)", "CAST5 (128 bits)", "CAST6 (256 bits)", "DES (64 bits)", "3-DES (192 bits)", "GOST-28147-89 (256 bits)", "Noekeon (128 bits)", "RC2 (128 bits)", "RC5-32 (128 bits)", "RC6 (128 bits)", "SEED (128 bits)", "Serpent (256 bits)", "Skipjack (128 bits)", "TEA (128 bits)", "XTEA (128 bits)", "Twofish (256 bits)"})
        Me._cbxCSP_v4.Location = New System.Drawing.Point(129, 85)
        Me._cbxCSP_v4.Name = "_cbxCSP_v4"
        Me._cbxCSP_v4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._cbxCSP_v4.Size = New System.Drawing.Size(181, 21)
        Me._cbxCSP_v4.TabIndex = 3
        '
        '_tpCompression
        '
        Me._tpCompression.Controls.Add(Me._gbCompression)
        Me._tpCompression.Controls.Add(Me._pbArchive)
        Me._tpCompression.Location = New System.Drawing.Point(4, 27)
        Me._tpCompression.Name = "_tpCompression"
        Me._tpCompression.Padding = New System.Windows.Forms.Padding(3)
        Me._tpCompression.Size = New System.Drawing.Size(412, 362)
        Me._tpCompression.TabIndex = 1
        Me._tpCompression.Text = "Compression"
        Me._tpCompression.UseVisualStyleBackColor = True
        '
        '_gbCompression
        '
        Me._gbCompression.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicControl
        Me._gbCompression.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me._gbCompression.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ButtonButtonSpec
        Me._gbCompression.Location = New System.Drawing.Point(49, 30)
        Me._gbCompression.Name = "_gbCompression"
        Me._gbCompression.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        '
        '_gbCompression.Panel
        '
        Me._gbCompression.Panel.Controls.Add(Me._lblMethod)
        Me._gbCompression.Panel.Controls.Add(Me._lblSplit)
        Me._gbCompression.Panel.Controls.Add(Me._lblCompressionLevel)
        Me._gbCompression.Panel.Controls.Add(Me._cbxSplit)
        Me._gbCompression.Panel.Controls.Add(Me._cbxMethod)
        Me._gbCompression.Panel.Controls.Add(Me._cbxCompressionLevel)
        Me._gbCompression.Size = New System.Drawing.Size(344, 133)
        Me._gbCompression.TabIndex = 0
        Me._gbCompression.Text = "Caption"
        Me._gbCompression.Values.Description = "Compression"
        '
        '_lblMethod
        '
        Me._lblMethod.Location = New System.Drawing.Point(14, 36)
        Me._lblMethod.Name = "_lblMethod"
        Me._lblMethod.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lblMethod.Size = New System.Drawing.Size(56, 20)
        Me._lblMethod.TabIndex = 2
        Me._lblMethod.TabStop = False
        Me._lblMethod.Values.Text = "Method:"
        '
        '_lblSplit
        '
        Me._lblSplit.Location = New System.Drawing.Point(14, 62)
        Me._lblSplit.Name = "_lblSplit"
        Me._lblSplit.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lblSplit.Size = New System.Drawing.Size(37, 20)
        Me._lblSplit.TabIndex = 4
        Me._lblSplit.TabStop = False
        Me._lblSplit.Values.Text = "Split:"
        '
        '_lblCompressionLevel
        '
        Me._lblCompressionLevel.Location = New System.Drawing.Point(14, 10)
        Me._lblCompressionLevel.Name = "_lblCompressionLevel"
        Me._lblCompressionLevel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lblCompressionLevel.Size = New System.Drawing.Size(113, 20)
        Me._lblCompressionLevel.TabIndex = 0
        Me._lblCompressionLevel.TabStop = False
        Me._lblCompressionLevel.Values.Text = "Compression level:"
        '
        '_cbxSplit
        '
        Me._cbxSplit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cbxSplit.DropDownWidth = 176
        Me._cbxSplit.Items.AddRange(New Object() {"None", "64 KB", "128 KB", "256 KB", "512 KB", "1 MB", "2 MB", "4 MB", "8 MB", "16 MB", "32 MB", "64 MB", "128 MB", "256 MB", "512 MB", "1 GB"})
        Me._cbxSplit.Location = New System.Drawing.Point(157, 61)
        Me._cbxSplit.Name = "_cbxSplit"
        Me._cbxSplit.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._cbxSplit.Size = New System.Drawing.Size(137, 21)
        Me._cbxSplit.TabIndex = 5
        '
        '_cbxMethod
        '
        Me._cbxMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cbxMethod.DropDownWidth = 176
        Me._cbxMethod.Items.AddRange(New Object() {"None", "Deflate", "BZip2"})
        Me._cbxMethod.Location = New System.Drawing.Point(157, 35)
        Me._cbxMethod.Name = "_cbxMethod"
        Me._cbxMethod.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._cbxMethod.Size = New System.Drawing.Size(137, 21)
        Me._cbxMethod.TabIndex = 3
        '
        '_cbxCompressionLevel
        '
        Me._cbxCompressionLevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cbxCompressionLevel.DropDownWidth = 176
        Me._cbxCompressionLevel.Items.AddRange(New Object() {"Store (None)", "Fastest", "Fast", "Low priority", "Medium lite", "Medium", "Default", "Heavy", "Maximum", "Ultra"})
        Me._cbxCompressionLevel.Location = New System.Drawing.Point(157, 9)
        Me._cbxCompressionLevel.Name = "_cbxCompressionLevel"
        Me._cbxCompressionLevel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._cbxCompressionLevel.Size = New System.Drawing.Size(137, 21)
        Me._cbxCompressionLevel.TabIndex = 1
        '
        '_pbArchive
        '
        Me._pbArchive.Image = CType(resources.GetObject("_pbArchive.Image"), System.Drawing.Image)
        Me._pbArchive.Location = New System.Drawing.Point(11, 30)
        Me._pbArchive.Name = "_pbArchive"
        Me._pbArchive.Size = New System.Drawing.Size(32, 32)
        Me._pbArchive.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me._pbArchive.TabIndex = 19
        Me._pbArchive.TabStop = False
        '
        '_tpDeletion
        '
        Me._tpDeletion.Controls.Add(Me._gbWipeOptions)
        Me._tpDeletion.Controls.Add(Me._pbDelete)
        Me._tpDeletion.Location = New System.Drawing.Point(4, 27)
        Me._tpDeletion.Name = "_tpDeletion"
        Me._tpDeletion.Padding = New System.Windows.Forms.Padding(3)
        Me._tpDeletion.Size = New System.Drawing.Size(412, 362)
        Me._tpDeletion.TabIndex = 2
        Me._tpDeletion.Text = "Deletion"
        Me._tpDeletion.UseVisualStyleBackColor = True
        '
        '_gbWipeOptions
        '
        Me._gbWipeOptions.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicControl
        Me._gbWipeOptions.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me._gbWipeOptions.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ButtonButtonSpec
        Me._gbWipeOptions.Location = New System.Drawing.Point(49, 30)
        Me._gbWipeOptions.Name = "_gbWipeOptions"
        Me._gbWipeOptions.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        '
        '_gbWipeOptions.Panel
        '
        Me._gbWipeOptions.Panel.Controls.Add(Me._lnkModDeletionOptions)
        Me._gbWipeOptions.Panel.Controls.Add(Me._chkDelete)
        Me._gbWipeOptions.Panel.Controls.Add(Me._chkWipeFreeSpace)
        Me._gbWipeOptions.Panel.Controls.Add(Me._chkOverwrite)
        Me._gbWipeOptions.Size = New System.Drawing.Size(344, 165)
        Me._gbWipeOptions.TabIndex = 0
        Me._gbWipeOptions.Text = "Caption"
        Me._gbWipeOptions.Values.Description = "Secure file deletion"
        '
        '_lnkModDeletionOptions
        '
        Me._lnkModDeletionOptions.Location = New System.Drawing.Point(14, 108)
        Me._lnkModDeletionOptions.Name = "_lnkModDeletionOptions"
        Me._lnkModDeletionOptions.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lnkModDeletionOptions.Size = New System.Drawing.Size(145, 20)
        Me._lnkModDeletionOptions.TabIndex = 3
        Me._lnkModDeletionOptions.Values.Text = "Change deletion options"
        '
        '_chkDelete
        '
        Me._chkDelete.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me._chkDelete.Location = New System.Drawing.Point(14, 19)
        Me._chkDelete.Name = "_chkDelete"
        Me._chkDelete.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._chkDelete.Size = New System.Drawing.Size(136, 20)
        Me._chkDelete.TabIndex = 0
        Me._chkDelete.Text = "Delete original file(s)"
        Me._chkDelete.Values.Text = "Delete original file(s)"
        '
        '_chkWipeFreeSpace
        '
        Me._chkWipeFreeSpace.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me._chkWipeFreeSpace.Location = New System.Drawing.Point(14, 71)
        Me._chkWipeFreeSpace.Name = "_chkWipeFreeSpace"
        Me._chkWipeFreeSpace.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._chkWipeFreeSpace.Size = New System.Drawing.Size(163, 20)
        Me._chkWipeFreeSpace.TabIndex = 2
        Me._chkWipeFreeSpace.Text = "Wipe allocated free space"
        Me._chkWipeFreeSpace.Values.Text = "Wipe allocated free space"
        '
        '_chkOverwrite
        '
        Me._chkOverwrite.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me._chkOverwrite.Location = New System.Drawing.Point(14, 45)
        Me._chkOverwrite.Name = "_chkOverwrite"
        Me._chkOverwrite.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._chkOverwrite.Size = New System.Drawing.Size(153, 20)
        Me._chkOverwrite.TabIndex = 1
        Me._chkOverwrite.Text = "Overwrite original file(s)"
        Me._chkOverwrite.Values.Text = "Overwrite original file(s)"
        '
        '_pbDelete
        '
        Me._pbDelete.Image = CType(resources.GetObject("_pbDelete.Image"), System.Drawing.Image)
        Me._pbDelete.Location = New System.Drawing.Point(11, 30)
        Me._pbDelete.Name = "_pbDelete"
        Me._pbDelete.Size = New System.Drawing.Size(32, 32)
        Me._pbDelete.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me._pbDelete.TabIndex = 20
        Me._pbDelete.TabStop = False
        '
        '_tpPasswords
        '
        Me._tpPasswords.Controls.Add(Me._gbPasswordOptions)
        Me._tpPasswords.Controls.Add(Me._pbSecurity)
        Me._tpPasswords.Location = New System.Drawing.Point(4, 27)
        Me._tpPasswords.Name = "_tpPasswords"
        Me._tpPasswords.Padding = New System.Windows.Forms.Padding(3)
        Me._tpPasswords.Size = New System.Drawing.Size(412, 362)
        Me._tpPasswords.TabIndex = 3
        Me._tpPasswords.Text = "Passwords"
        Me._tpPasswords.UseVisualStyleBackColor = True
        '
        '_gbPasswordOptions
        '
        Me._gbPasswordOptions.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicControl
        Me._gbPasswordOptions.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me._gbPasswordOptions.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ButtonButtonSpec
        Me._gbPasswordOptions.Location = New System.Drawing.Point(49, 30)
        Me._gbPasswordOptions.Name = "_gbPasswordOptions"
        Me._gbPasswordOptions.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        '
        '_gbPasswordOptions.Panel
        '
        Me._gbPasswordOptions.Panel.Controls.Add(Me._lblSaltLegnth)
        Me._gbPasswordOptions.Panel.Controls.Add(Me._numSaltLegnth)
        Me._gbPasswordOptions.Panel.Controls.Add(Me._numKeyIterations)
        Me._gbPasswordOptions.Panel.Controls.Add(Me._lblKeyIterations)
        Me._gbPasswordOptions.Size = New System.Drawing.Size(344, 117)
        Me._gbPasswordOptions.TabIndex = 1
        Me._gbPasswordOptions.Text = "Caption"
        Me._gbPasswordOptions.Values.Description = "Password options"
        '
        '_lblSaltLegnth
        '
        Me._lblSaltLegnth.Location = New System.Drawing.Point(14, 47)
        Me._lblSaltLegnth.Name = "_lblSaltLegnth"
        Me._lblSaltLegnth.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lblSaltLegnth.Size = New System.Drawing.Size(102, 20)
        Me._lblSaltLegnth.TabIndex = 2
        Me._lblSaltLegnth.Values.Text = "Salt legnth (bits):"
        '
        '_numSaltLegnth
        '
        Me._numSaltLegnth.Increment = New Decimal(New Integer() {8, 0, 0, 0})
        Me._numSaltLegnth.Location = New System.Drawing.Point(130, 45)
        Me._numSaltLegnth.Maximum = New Decimal(New Integer() {16384, 0, 0, 0})
        Me._numSaltLegnth.Minimum = New Decimal(New Integer() {8, 0, 0, 0})
        Me._numSaltLegnth.Name = "_numSaltLegnth"
        Me._numSaltLegnth.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._numSaltLegnth.Size = New System.Drawing.Size(92, 22)
        Me._numSaltLegnth.TabIndex = 3
        Me._numSaltLegnth.Value = New Decimal(New Integer() {512, 0, 0, 0})
        '
        '_numKeyIterations
        '
        Me._numKeyIterations.Location = New System.Drawing.Point(130, 17)
        Me._numKeyIterations.Maximum = New Decimal(New Integer() {16384, 0, 0, 0})
        Me._numKeyIterations.Name = "_numKeyIterations"
        Me._numKeyIterations.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._numKeyIterations.Size = New System.Drawing.Size(92, 22)
        Me._numKeyIterations.TabIndex = 1
        Me._numKeyIterations.Value = New Decimal(New Integer() {4096, 0, 0, 0})
        '
        '_lblKeyIterations
        '
        Me._lblKeyIterations.Location = New System.Drawing.Point(14, 19)
        Me._lblKeyIterations.Name = "_lblKeyIterations"
        Me._lblKeyIterations.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lblKeyIterations.Size = New System.Drawing.Size(87, 20)
        Me._lblKeyIterations.TabIndex = 0
        Me._lblKeyIterations.Values.Text = "Key iterations:"
        '
        '_pbSecurity
        '
        Me._pbSecurity.Image = CType(resources.GetObject("_pbSecurity.Image"), System.Drawing.Image)
        Me._pbSecurity.Location = New System.Drawing.Point(11, 30)
        Me._pbSecurity.Name = "_pbSecurity"
        Me._pbSecurity.Size = New System.Drawing.Size(32, 32)
        Me._pbSecurity.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me._pbSecurity.TabIndex = 22
        Me._pbSecurity.TabStop = False
        '
        '_cmdSave
        '
        Me._cmdSave.ImageLarge = CType(resources.GetObject("_cmdSave.ImageLarge"), System.Drawing.Image)
        Me._cmdSave.ImageSmall = CType(resources.GetObject("_cmdSave.ImageSmall"), System.Drawing.Image)
        Me._cmdSave.Text = "Save Settings"
        '
        '_bsaSave
        '
        Me._bsaSave.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[True]
        Me._bsaSave.KryptonCommand = Me._cmdSave
        Me._bsaSave.UniqueName = "74DDB6EA6D3F42264C8F5D35F02E5A4A"
        '
        '_tmrExecuteAnimation
        '
        Me._tmrExecuteAnimation.Interval = 1
        '
        'frmAdvancedSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.BackgroundImage = Global.afe_encrypt.My.Resources.Resources.selected
        Me.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me._bsaSave})
        Me.ClientSize = New System.Drawing.Size(420, 440)
        Me.Controls.Add(Me._ctc)
        Me.Controls.Add(Me._pnlBottom)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundCustom1
        Me.HeaderStyle = ComponentFactory.Krypton.Toolkit.HeaderStyle.Form
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmAdvancedSettings"
        Me.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowIcon = False
        Me._pnlBottom.ResumeLayout(False)
        Me._ctc.ResumeLayout(False)
        Me._tpCryptography.ResumeLayout(False)
        CType(Me._gbZEncryptionAlgorithm.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me._gbZEncryptionAlgorithm.Panel.ResumeLayout(False)
        Me._gbZEncryptionAlgorithm.Panel.PerformLayout()
        CType(Me._gbZEncryptionAlgorithm, System.ComponentModel.ISupportInitialize).EndInit()
        Me._gbZEncryptionAlgorithm.ResumeLayout(False)
        CType(Me._cbxZCSP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._gbOTPEncryptionAlgorithm.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me._gbOTPEncryptionAlgorithm.Panel.ResumeLayout(False)
        Me._gbOTPEncryptionAlgorithm.Panel.PerformLayout()
        CType(Me._gbOTPEncryptionAlgorithm, System.ComponentModel.ISupportInitialize).EndInit()
        Me._gbOTPEncryptionAlgorithm.ResumeLayout(False)
        CType(Me._cbxHashAlgorithmOTP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._cbxOTPCSP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._pbCryptography, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._gbEncryptionAlgorithm_v4.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me._gbEncryptionAlgorithm_v4.Panel.ResumeLayout(False)
        Me._gbEncryptionAlgorithm_v4.Panel.PerformLayout()
        CType(Me._gbEncryptionAlgorithm_v4, System.ComponentModel.ISupportInitialize).EndInit()
        Me._gbEncryptionAlgorithm_v4.ResumeLayout(False)
        CType(Me._cbxHashAlgorithm_v4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._cbxPaddingScheme_v4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._cbxCipherMode_v4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._cbxCSP_v4, System.ComponentModel.ISupportInitialize).EndInit()
        Me._tpCompression.ResumeLayout(False)
        CType(Me._gbCompression.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me._gbCompression.Panel.ResumeLayout(False)
        Me._gbCompression.Panel.PerformLayout()
        CType(Me._gbCompression, System.ComponentModel.ISupportInitialize).EndInit()
        Me._gbCompression.ResumeLayout(False)
        CType(Me._cbxSplit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._cbxMethod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._cbxCompressionLevel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._pbArchive, System.ComponentModel.ISupportInitialize).EndInit()
        Me._tpDeletion.ResumeLayout(False)
        CType(Me._gbWipeOptions.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me._gbWipeOptions.Panel.ResumeLayout(False)
        Me._gbWipeOptions.Panel.PerformLayout()
        CType(Me._gbWipeOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me._gbWipeOptions.ResumeLayout(False)
        CType(Me._pbDelete, System.ComponentModel.ISupportInitialize).EndInit()
        Me._tpPasswords.ResumeLayout(False)
        CType(Me._gbPasswordOptions.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me._gbPasswordOptions.Panel.ResumeLayout(False)
        Me._gbPasswordOptions.Panel.PerformLayout()
        CType(Me._gbPasswordOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me._gbPasswordOptions.ResumeLayout(False)
        CType(Me._pbSecurity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents _ctc As System.Windows.Forms.CustomTabControl
    Friend WithEvents _tpCryptography As System.Windows.Forms.TabPage
    Friend WithEvents _pbCryptography As System.Windows.Forms.PictureBox
    Friend WithEvents _gbZEncryptionAlgorithm As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents _cbxZCSP As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents _lblZEncryptionAlgorithm As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _lblZCSP As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _gbEncryptionAlgorithm_v4 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents _lbl_v4_EncryptionAlgorithm As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _lblCipherMode_v4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _lblPaddingScheme_v4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _lblCSP_v4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _lblHashAlgorithm_v4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _cbxHashAlgorithm_v4 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents _cbxPaddingScheme_v4 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents _cbxCipherMode_v4 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents _cbxCSP_v4 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents _tpCompression As System.Windows.Forms.TabPage
    Friend WithEvents _gbCompression As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents _lblMethod As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _lblSplit As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _lblCompressionLevel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _cbxSplit As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents _cbxMethod As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents _cbxCompressionLevel As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents _pbArchive As System.Windows.Forms.PictureBox
    Friend WithEvents _tpDeletion As System.Windows.Forms.TabPage
    Friend WithEvents _gbWipeOptions As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents _chkDelete As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _chkWipeFreeSpace As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _chkOverwrite As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _pbDelete As System.Windows.Forms.PictureBox
    Friend WithEvents _tpPasswords As System.Windows.Forms.TabPage
    Friend WithEvents _gbPasswordOptions As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents _lblSaltLegnth As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _numSaltLegnth As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents _numKeyIterations As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents _lblKeyIterations As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _pbSecurity As System.Windows.Forms.PictureBox
    Friend WithEvents _cmdSave As ComponentFactory.Krypton.Toolkit.KryptonCommand
    Friend WithEvents _bsaSave As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents _tmrExecuteAnimation As System.Windows.Forms.Timer
    Friend WithEvents _lnkModDeletionOptions As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents _lnkChangeKeySize_v4 As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents _gbOTPEncryptionAlgorithm As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents _cbxOTPCSP As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents _lblOTPEncryptionAlgorithm As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _lblOTPCSP As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _lnkChangeKeySize_OTP As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _cbxHashAlgorithmOTP As ComponentFactory.Krypton.Toolkit.KryptonComboBox
End Class
