Partial Class frmWizard
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWizard))
        Me._pnlEmailSettings = New System.Windows.Forms.Panel()
        Me._lnkCreateCertificate = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me._lblSigFile = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._txtCertificate = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me._bsaCertificate = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me._cmdCertificate = New ComponentFactory.Krypton.Toolkit.KryptonCommand()
        Me._lblCertificate = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._txtSigFile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me._bsaSigFile = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me._cmdSigFile = New ComponentFactory.Krypton.Toolkit.KryptonCommand()
        Me._pbSigInformation = New System.Windows.Forms.PictureBox()
        Me._lblInformationText = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblInformation = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._pnlStep4 = New System.Windows.Forms.Panel()
        Me._pbGradient1 = New System.Windows.Forms.PictureBox()
        Me._pnlTop1 = New System.Windows.Forms.Panel()
        Me._pbIcon1 = New System.Windows.Forms.PictureBox()
        Me._lblStatus = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblDescription1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblOverallStatus = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblCurrentProcess = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._pnlBottomProcess = New System.Windows.Forms.Panel()
        Me._lnkWebsite = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me._lblAbout = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._btnCancelProcess = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._pbTotalProgress = New System.Windows.Forms.ProgressBar()
        Me._pbCurrentProgress = New System.Windows.Forms.ProgressBar()
        Me._pnlStep3 = New System.Windows.Forms.Panel()
        Me._lnkVirtualKeyboard = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me._lblPasswordNotification = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._pbPasswordWarning = New System.Windows.Forms.PictureBox()
        Me._lblPasswordDescription = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblPassword = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblConfirmPassword = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._txtConfirmPassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me._bsaKeyfile1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me._cmdKeyfile = New ComponentFactory.Krypton.Toolkit.KryptonCommand()
        Me._bsaUSBDevice1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me._cmdUSB = New ComponentFactory.Krypton.Toolkit.KryptonCommand()
        Me._bsaClose2 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me._txtPassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me._bsaKeyfile = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me._bsaUSBDevice = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me._bsaClose1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me._lblPasswordNotify = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._pnlStep2 = New System.Windows.Forms.Panel()
        Me._lblWarning = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._btnAdvancedSettings = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me._ctxtMenu = New ComponentFactory.Krypton.Toolkit.KryptonContextMenu()
        Me._kcmhCryptoLib = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuHeading()
        Me._kcmrbBlockCipher = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton()
        Me._kcmrbStreamCipher = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuRadioButton()
        Me._kcmsTools = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuSeparator()
        Me._kcmhModifySettings = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuHeading()
        Me._kcmisModifySettings = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me._kcmiModifySettings = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me._lblEmailBody = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._chkSign = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me._pbWarning = New System.Windows.Forms.PictureBox()
        Me._chkHideOutput = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me._chkObfuscateFilename = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me._txtEmailBody = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me._bsaEmailBody = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me._cmdEmailBody = New ComponentFactory.Krypton.Toolkit.KryptonCommand()
        Me._bsaEBEnabled = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me._cmdEBEnabled = New ComponentFactory.Krypton.Toolkit.KryptonCommand()
        Me._lblOutput = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._txtOutput = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me._bsaOutputFile = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me._cmdOutputFile = New ComponentFactory.Krypton.Toolkit.KryptonCommand()
        Me._pnlLine = New System.Windows.Forms.Panel()
        Me._cmdExpDateEnabled = New ComponentFactory.Krypton.Toolkit.KryptonCommand()
        Me._pnlStep1 = New System.Windows.Forms.Panel()
        Me._pnlDD = New System.Windows.Forms.Panel()
        Me._lbFiles = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me._pbDDImg = New System.Windows.Forms.PictureBox()
        Me._lblDDDescription = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblDDHeader = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._btnClearSelected = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnClearItems = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._bsaAdvancedSettings = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me._cmdAdvancedSettings = New ComponentFactory.Krypton.Toolkit.KryptonCommand()
        Me._pnlOTP = New System.Windows.Forms.Panel()
        Me._lblNOT = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblBackupKeyfileCreation = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._txtBackupOTP = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me._bsaBackupKeyfile = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me._cmdBrowseOTP = New ComponentFactory.Krypton.Toolkit.KryptonCommand()
        Me._bsaBackupInformation = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me._rbExistingKeyfile = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me._rbCreateKeyfile = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me._lblOTPNotification = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._pbOTPWarning = New System.Windows.Forms.PictureBox()
        Me._lblOTPDescription = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._txtExistingKeyfile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me._bsaUseOTP = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me._cmdUseOTP = New ComponentFactory.Krypton.Toolkit.KryptonCommand()
        Me._txtCreateKeyfile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me._bsaBrowseOTP = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me._cmdBackupInformation = New ComponentFactory.Krypton.Toolkit.KryptonCommand()
        Me._bsaAbout = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me._cmdAbout = New ComponentFactory.Krypton.Toolkit.KryptonCommand()
        Me._btnNext = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._pnlBanner = New System.Windows.Forms.Panel()
        Me._lblStep3 = New System.Windows.Forms.Label()
        Me._lblStep2 = New System.Windows.Forms.Label()
        Me._lblStep1 = New System.Windows.Forms.Label()
        Me._pnlBottom = New System.Windows.Forms.Panel()
        Me._btnHelp = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnBack = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._pnlTop = New System.Windows.Forms.Panel()
        Me._pbIcon = New System.Windows.Forms.PictureBox()
        Me._lblDescription = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblHeader = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._pbGradient = New System.Windows.Forms.PictureBox()
        Me._pnlEmailSettings.SuspendLayout()
        CType(Me._pbSigInformation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._pnlStep4.SuspendLayout()
        CType(Me._pbGradient1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._pnlTop1.SuspendLayout()
        CType(Me._pbIcon1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._pnlBottomProcess.SuspendLayout()
        Me._pnlStep3.SuspendLayout()
        CType(Me._pbPasswordWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._pnlStep2.SuspendLayout()
        CType(Me._pbWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._pnlStep1.SuspendLayout()
        Me._pnlDD.SuspendLayout()
        CType(Me._pbDDImg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._pnlOTP.SuspendLayout()
        CType(Me._pbOTPWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._pnlBanner.SuspendLayout()
        Me._pnlBottom.SuspendLayout()
        Me._pnlTop.SuspendLayout()
        CType(Me._pbIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._pbGradient, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_pnlEmailSettings
        '
        Me._pnlEmailSettings.BackColor = System.Drawing.Color.Transparent
        Me._pnlEmailSettings.Controls.Add(Me._lnkCreateCertificate)
        Me._pnlEmailSettings.Controls.Add(Me._lblSigFile)
        Me._pnlEmailSettings.Controls.Add(Me._txtCertificate)
        Me._pnlEmailSettings.Controls.Add(Me._lblCertificate)
        Me._pnlEmailSettings.Controls.Add(Me._txtSigFile)
        Me._pnlEmailSettings.Controls.Add(Me._pbSigInformation)
        Me._pnlEmailSettings.Controls.Add(Me._lblInformationText)
        Me._pnlEmailSettings.Controls.Add(Me._lblInformation)
        Me._pnlEmailSettings.Location = New System.Drawing.Point(15, 381)
        Me._pnlEmailSettings.Name = "_pnlEmailSettings"
        Me._pnlEmailSettings.Size = New System.Drawing.Size(442, 231)
        Me._pnlEmailSettings.TabIndex = 0
        Me._pnlEmailSettings.Visible = False
        '
        '_lnkCreateCertificate
        '
        Me._lnkCreateCertificate.Location = New System.Drawing.Point(290, 208)
        Me._lnkCreateCertificate.Name = "_lnkCreateCertificate"
        Me._lnkCreateCertificate.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._lnkCreateCertificate.Size = New System.Drawing.Size(149, 20)
        Me._lnkCreateCertificate.TabIndex = 6
        Me._lnkCreateCertificate.Values.Text = "Create Signing Certificate"
        '
        '_lblSigFile
        '
        Me._lblSigFile.Location = New System.Drawing.Point(3, 6)
        Me._lblSigFile.Name = "_lblSigFile"
        Me._lblSigFile.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._lblSigFile.Size = New System.Drawing.Size(89, 20)
        Me._lblSigFile.TabIndex = 0
        Me._lblSigFile.TabStop = False
        Me._lblSigFile.Values.Text = "Checksum file:"
        '
        '_txtCertificate
        '
        Me._txtCertificate.AllowDrop = True
        Me._txtCertificate.BackColor = System.Drawing.SystemColors.Window
        Me._txtCertificate.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me._bsaCertificate})
        Me._txtCertificate.Location = New System.Drawing.Point(94, 35)
        Me._txtCertificate.Name = "_txtCertificate"
        Me._txtCertificate.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me._txtCertificate.ReadOnly = True
        Me._txtCertificate.Size = New System.Drawing.Size(345, 26)
        Me._txtCertificate.TabIndex = 3
        Me._txtCertificate.TabStop = False
        '
        '_bsaCertificate
        '
        Me._bsaCertificate.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[True]
        Me._bsaCertificate.KryptonCommand = Me._cmdCertificate
        Me._bsaCertificate.UniqueName = "8F75D04D3DE044706EB9D2C7FFA3F41F"
        '
        '_cmdCertificate
        '
        Me._cmdCertificate.Text = "Browse..."
        '
        '_lblCertificate
        '
        Me._lblCertificate.Location = New System.Drawing.Point(3, 32)
        Me._lblCertificate.Name = "_lblCertificate"
        Me._lblCertificate.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._lblCertificate.Size = New System.Drawing.Size(68, 20)
        Me._lblCertificate.TabIndex = 2
        Me._lblCertificate.TabStop = False
        Me._lblCertificate.Values.Text = "Certificate:"
        '
        '_txtSigFile
        '
        Me._txtSigFile.BackColor = System.Drawing.SystemColors.Window
        Me._txtSigFile.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me._bsaSigFile})
        Me._txtSigFile.Location = New System.Drawing.Point(94, 3)
        Me._txtSigFile.Name = "_txtSigFile"
        Me._txtSigFile.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me._txtSigFile.ReadOnly = True
        Me._txtSigFile.Size = New System.Drawing.Size(345, 26)
        Me._txtSigFile.TabIndex = 1
        Me._txtSigFile.TabStop = False
        '
        '_bsaSigFile
        '
        Me._bsaSigFile.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[True]
        Me._bsaSigFile.KryptonCommand = Me._cmdSigFile
        Me._bsaSigFile.UniqueName = "C92C727478B548D27C9E17ADACE0CCCC"
        '
        '_cmdSigFile
        '
        Me._cmdSigFile.Text = "Browse..."
        '
        '_pbSigInformation
        '
        Me._pbSigInformation.Image = CType(resources.GetObject("_pbSigInformation.Image"), System.Drawing.Image)
        Me._pbSigInformation.Location = New System.Drawing.Point(7, 144)
        Me._pbSigInformation.Name = "_pbSigInformation"
        Me._pbSigInformation.Size = New System.Drawing.Size(16, 16)
        Me._pbSigInformation.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me._pbSigInformation.TabIndex = 14
        Me._pbSigInformation.TabStop = False
        '
        '_lblInformationText
        '
        Me._lblInformationText.Location = New System.Drawing.Point(7, 166)
        Me._lblInformationText.Name = "_lblInformationText"
        Me._lblInformationText.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._lblInformationText.Size = New System.Drawing.Size(432, 36)
        Me._lblInformationText.TabIndex = 5
        Me._lblInformationText.TabStop = False
        Me._lblInformationText.Values.Text = "By signing your file, the recipient will be able to verify that this archive is v" & _
            "alid" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and has not been modified." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        '_lblInformation
        '
        Me._lblInformation.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me._lblInformation.Location = New System.Drawing.Point(29, 142)
        Me._lblInformation.Name = "_lblInformation"
        Me._lblInformation.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._lblInformation.Size = New System.Drawing.Size(80, 20)
        Me._lblInformation.TabIndex = 4
        Me._lblInformation.TabStop = False
        Me._lblInformation.Values.Text = "Information"
        '
        '_pnlStep4
        '
        Me._pnlStep4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me._pnlStep4.Controls.Add(Me._pbGradient1)
        Me._pnlStep4.Controls.Add(Me._pnlTop1)
        Me._pnlStep4.Controls.Add(Me._lblOverallStatus)
        Me._pnlStep4.Controls.Add(Me._lblCurrentProcess)
        Me._pnlStep4.Controls.Add(Me._pnlBottomProcess)
        Me._pnlStep4.Controls.Add(Me._pbTotalProgress)
        Me._pnlStep4.Controls.Add(Me._pbCurrentProgress)
        Me._pnlStep4.Location = New System.Drawing.Point(1062, 109)
        Me._pnlStep4.Name = "_pnlStep4"
        Me._pnlStep4.Size = New System.Drawing.Size(449, 226)
        Me._pnlStep4.TabIndex = 0
        Me._pnlStep4.Visible = False
        '
        '_pbGradient1
        '
        Me._pbGradient1.BackgroundImage = CType(resources.GetObject("_pbGradient1.BackgroundImage"), System.Drawing.Image)
        Me._pbGradient1.Dock = System.Windows.Forms.DockStyle.Top
        Me._pbGradient1.Location = New System.Drawing.Point(0, 60)
        Me._pbGradient1.Name = "_pbGradient1"
        Me._pbGradient1.Size = New System.Drawing.Size(449, 10)
        Me._pbGradient1.TabIndex = 8
        Me._pbGradient1.TabStop = False
        '
        '_pnlTop1
        '
        Me._pnlTop1.BackColor = System.Drawing.SystemColors.Control
        Me._pnlTop1.BackgroundImage = CType(resources.GetObject("_pnlTop1.BackgroundImage"), System.Drawing.Image)
        Me._pnlTop1.Controls.Add(Me._pbIcon1)
        Me._pnlTop1.Controls.Add(Me._lblStatus)
        Me._pnlTop1.Controls.Add(Me._lblDescription1)
        Me._pnlTop1.Dock = System.Windows.Forms.DockStyle.Top
        Me._pnlTop1.Location = New System.Drawing.Point(0, 0)
        Me._pnlTop1.Name = "_pnlTop1"
        Me._pnlTop1.Size = New System.Drawing.Size(449, 60)
        Me._pnlTop1.TabIndex = 7
        '
        '_pbIcon1
        '
        Me._pbIcon1.BackColor = System.Drawing.Color.Transparent
        Me._pbIcon1.BackgroundImage = CType(resources.GetObject("_pbIcon1.BackgroundImage"), System.Drawing.Image)
        Me._pbIcon1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me._pbIcon1.Location = New System.Drawing.Point(5, 0)
        Me._pbIcon1.Name = "_pbIcon1"
        Me._pbIcon1.Size = New System.Drawing.Size(24, 24)
        Me._pbIcon1.TabIndex = 2
        Me._pbIcon1.TabStop = False
        '
        '_lblStatus
        '
        Me._lblStatus.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me._lblStatus.Location = New System.Drawing.Point(39, -5)
        Me._lblStatus.Name = "_lblStatus"
        Me._lblStatus.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._lblStatus.Size = New System.Drawing.Size(154, 20)
        Me._lblStatus.TabIndex = 1
        Me._lblStatus.TabStop = False
        Me._lblStatus.Values.Text = "Creating encrypted file..."
        '
        '_lblDescription1
        '
        Me._lblDescription1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me._lblDescription1.Location = New System.Drawing.Point(60, 11)
        Me._lblDescription1.Name = "_lblDescription1"
        Me._lblDescription1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._lblDescription1.Size = New System.Drawing.Size(391, 20)
        Me._lblDescription1.TabIndex = 1
        Me._lblDescription1.TabStop = False
        Me._lblDescription1.Values.Text = "The program may not respond for short periods during the operation."
        '
        '_lblOverallStatus
        '
        Me._lblOverallStatus.Location = New System.Drawing.Point(13, 76)
        Me._lblOverallStatus.Name = "_lblOverallStatus"
        Me._lblOverallStatus.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._lblOverallStatus.Size = New System.Drawing.Size(47, 20)
        Me._lblOverallStatus.TabIndex = 2
        Me._lblOverallStatus.TabStop = False
        Me._lblOverallStatus.Values.Text = "Status:"
        '
        '_lblCurrentProcess
        '
        Me._lblCurrentProcess.Location = New System.Drawing.Point(13, 92)
        Me._lblCurrentProcess.Name = "_lblCurrentProcess"
        Me._lblCurrentProcess.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._lblCurrentProcess.Size = New System.Drawing.Size(53, 20)
        Me._lblCurrentProcess.TabIndex = 3
        Me._lblCurrentProcess.TabStop = False
        Me._lblCurrentProcess.Values.Text = "Writing:"
        '
        '_pnlBottomProcess
        '
        Me._pnlBottomProcess.BackColor = System.Drawing.SystemColors.Control
        Me._pnlBottomProcess.BackgroundImage = CType(resources.GetObject("_pnlBottomProcess.BackgroundImage"), System.Drawing.Image)
        Me._pnlBottomProcess.Controls.Add(Me._lnkWebsite)
        Me._pnlBottomProcess.Controls.Add(Me._lblAbout)
        Me._pnlBottomProcess.Controls.Add(Me._btnCancelProcess)
        Me._pnlBottomProcess.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._pnlBottomProcess.Location = New System.Drawing.Point(0, 179)
        Me._pnlBottomProcess.Name = "_pnlBottomProcess"
        Me._pnlBottomProcess.Size = New System.Drawing.Size(449, 47)
        Me._pnlBottomProcess.TabIndex = 0
        '
        '_lnkWebsite
        '
        Me._lnkWebsite.Location = New System.Drawing.Point(11, 25)
        Me._lnkWebsite.Name = "_lnkWebsite"
        Me._lnkWebsite.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._lnkWebsite.Size = New System.Drawing.Size(125, 20)
        Me._lnkWebsite.TabIndex = 1
        Me._lnkWebsite.Values.Text = "http://www.valnofen.example/"
        '
        '_lblAbout
        '
        Me._lblAbout.Location = New System.Drawing.Point(11, 8)
        Me._lblAbout.Name = "_lblAbout"
        Me._lblAbout.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._lblAbout.Size = New System.Drawing.Size(300, 20)
        Me._lblAbout.TabIndex = 0
        Me._lblAbout.TabStop = False
        Me._lblAbout.Values.Text = "Valnofen Cryptography Suite @ Valnofen Data Security Inc."
        '
        '_btnCancelProcess
        '
        Me._btnCancelProcess.Location = New System.Drawing.Point(352, 12)
        Me._btnCancelProcess.Name = "_btnCancelProcess"
        Me._btnCancelProcess.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me._btnCancelProcess.Size = New System.Drawing.Size(83, 25)
        Me._btnCancelProcess.TabIndex = 2
        Me._btnCancelProcess.Values.Text = "Cancel"
        '
        '_pbTotalProgress
        '
        Me._pbTotalProgress.Location = New System.Drawing.Point(13, 143)
        Me._pbTotalProgress.Name = "_pbTotalProgress"
        Me._pbTotalProgress.Size = New System.Drawing.Size(422, 17)
        Me._pbTotalProgress.TabIndex = 5
        '
        '_pbCurrentProgress
        '
        Me._pbCurrentProgress.Location = New System.Drawing.Point(13, 118)
        Me._pbCurrentProgress.Name = "_pbCurrentProgress"
        Me._pbCurrentProgress.Size = New System.Drawing.Size(422, 17)
        Me._pbCurrentProgress.TabIndex = 4
        '
        '_pnlStep3
        '
        Me._pnlStep3.BackColor = System.Drawing.Color.Transparent
        Me._pnlStep3.Controls.Add(Me._lnkVirtualKeyboard)
        Me._pnlStep3.Controls.Add(Me._lblPasswordNotification)
        Me._pnlStep3.Controls.Add(Me._pbPasswordWarning)
        Me._pnlStep3.Controls.Add(Me._lblPasswordDescription)
        Me._pnlStep3.Controls.Add(Me._lblPassword)
        Me._pnlStep3.Controls.Add(Me._lblConfirmPassword)
        Me._pnlStep3.Controls.Add(Me._txtConfirmPassword)
        Me._pnlStep3.Controls.Add(Me._txtPassword)
        Me._pnlStep3.Controls.Add(Me._lblPasswordNotify)
        Me._pnlStep3.Location = New System.Drawing.Point(614, 112)
        Me._pnlStep3.Name = "_pnlStep3"
        Me._pnlStep3.Size = New System.Drawing.Size(442, 231)
        Me._pnlStep3.TabIndex = 0
        Me._pnlStep3.Visible = False
        '
        '_lnkVirtualKeyboard
        '
        Me._lnkVirtualKeyboard.Location = New System.Drawing.Point(3, 208)
        Me._lnkVirtualKeyboard.Name = "_lnkVirtualKeyboard"
        Me._lnkVirtualKeyboard.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2007Silver
        Me._lnkVirtualKeyboard.Size = New System.Drawing.Size(147, 20)
        Me._lnkVirtualKeyboard.TabIndex = 7
        Me._lnkVirtualKeyboard.Values.Text = "Use On-Screen Keyboard"
        '
        '_lblPasswordNotification
        '
        Me._lblPasswordNotification.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me._lblPasswordNotification.Location = New System.Drawing.Point(28, 9)
        Me._lblPasswordNotification.Name = "_lblPasswordNotification"
        Me._lblPasswordNotification.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2007Silver
        Me._lblPasswordNotification.Size = New System.Drawing.Size(83, 20)
        Me._lblPasswordNotification.TabIndex = 0
        Me._lblPasswordNotification.TabStop = False
        Me._lblPasswordNotification.Values.Text = "Please Note:"
        '
        '_pbPasswordWarning
        '
        Me._pbPasswordWarning.Image = CType(resources.GetObject("_pbPasswordWarning.Image"), System.Drawing.Image)
        Me._pbPasswordWarning.Location = New System.Drawing.Point(6, 6)
        Me._pbPasswordWarning.Name = "_pbPasswordWarning"
        Me._pbPasswordWarning.Size = New System.Drawing.Size(16, 27)
        Me._pbPasswordWarning.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me._pbPasswordWarning.TabIndex = 9
        Me._pbPasswordWarning.TabStop = False
        '
        '_lblPasswordDescription
        '
        Me._lblPasswordDescription.Location = New System.Drawing.Point(28, 35)
        Me._lblPasswordDescription.Name = "_lblPasswordDescription"
        Me._lblPasswordDescription.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2007Silver
        Me._lblPasswordDescription.Size = New System.Drawing.Size(383, 36)
        Me._lblPasswordDescription.TabIndex = 1
        Me._lblPasswordDescription.TabStop = False
        Me._lblPasswordDescription.Values.Text = "If you forget your password, there is no way of recovering your data." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "No records are kept and no back doo" & _
            "rs are included in this software."
        '
        '_lblPassword
        '
        Me._lblPassword.Location = New System.Drawing.Point(6, 122)
        Me._lblPassword.Name = "_lblPassword"
        Me._lblPassword.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2007Silver
        Me._lblPassword.Size = New System.Drawing.Size(103, 20)
        Me._lblPassword.TabIndex = 3
        Me._lblPassword.TabStop = False
        Me._lblPassword.Values.Text = "Create Password:"
        '
        '_lblConfirmPassword
        '
        Me._lblConfirmPassword.Location = New System.Drawing.Point(6, 154)
        Me._lblConfirmPassword.Name = "_lblConfirmPassword"
        Me._lblConfirmPassword.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2007Silver
        Me._lblConfirmPassword.Size = New System.Drawing.Size(112, 20)
        Me._lblConfirmPassword.TabIndex = 5
        Me._lblConfirmPassword.TabStop = False
        Me._lblConfirmPassword.Values.Text = "Confirm Password:"
        '
        '_txtConfirmPassword
        '
        Me._txtConfirmPassword.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me._bsaKeyfile1, Me._bsaUSBDevice1, Me._bsaClose2})
        Me._txtConfirmPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtConfirmPassword.Location = New System.Drawing.Point(124, 148)
        Me._txtConfirmPassword.Multiline = False
        Me._txtConfirmPassword.Name = "_txtConfirmPassword"
        Me._txtConfirmPassword.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me._txtConfirmPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me._txtConfirmPassword.Size = New System.Drawing.Size(315, 26)
        Me._txtConfirmPassword.TabIndex = 6
        Me._txtConfirmPassword.TabStop = False
        '
        '_bsaKeyfile1
        '
        Me._bsaKeyfile1.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked
        Me._bsaKeyfile1.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[True]
        Me._bsaKeyfile1.KryptonCommand = Me._cmdKeyfile
        Me._bsaKeyfile1.UniqueName = "16BEE72859A94E5FDBA26048823D6A67"
        Me._bsaKeyfile1.Visible = False
        '
        '_cmdKeyfile
        '
        Me._cmdKeyfile.Text = "Keyfile"
        '
        '_bsaUSBDevice1
        '
        Me._bsaUSBDevice1.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked
        Me._bsaUSBDevice1.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[True]
        Me._bsaUSBDevice1.KryptonCommand = Me._cmdUSB
        Me._bsaUSBDevice1.UniqueName = "9CB903B179C84A1A90A7F2A4F68146E5"
        Me._bsaUSBDevice1.Visible = False
        '
        '_cmdUSB
        '
        Me._cmdUSB.Text = "USB Device"
        '
        '_bsaClose2
        '
        Me._bsaClose2.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.Close
        Me._bsaClose2.UniqueName = "BA8E6D51A3554248EDA91B6F8E429BB3"
        '
        '_txtPassword
        '
        Me._txtPassword.AllowDrop = True
        Me._txtPassword.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me._bsaKeyfile, Me._bsaUSBDevice, Me._bsaClose1})
        Me._txtPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtPassword.Location = New System.Drawing.Point(124, 116)
        Me._txtPassword.Margin = New System.Windows.Forms.Padding(30)
        Me._txtPassword.MaxLength = 448
        Me._txtPassword.Name = "_txtPassword"
        Me._txtPassword.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me._txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me._txtPassword.Size = New System.Drawing.Size(315, 26)
        Me._txtPassword.TabIndex = 4
        Me._txtPassword.TabStop = False
        '
        '_bsaKeyfile
        '
        Me._bsaKeyfile.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked
        Me._bsaKeyfile.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[True]
        Me._bsaKeyfile.KryptonCommand = Me._cmdKeyfile
        Me._bsaKeyfile.UniqueName = "2265BC085CAA47297A8390520197F956"
        '
        '_bsaUSBDevice
        '
        Me._bsaUSBDevice.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked
        Me._bsaUSBDevice.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[True]
        Me._bsaUSBDevice.KryptonCommand = Me._cmdUSB
        Me._bsaUSBDevice.UniqueName = "6DA9880E6B2D48D857A2BC022433C655"
        '
        '_bsaClose1
        '
        Me._bsaClose1.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.Close
        Me._bsaClose1.UniqueName = "828D5868892346394697A0FCCA6BCB56"
        '
        '_lblPasswordNotify
        '
        Me._lblPasswordNotify.Location = New System.Drawing.Point(124, 90)
        Me._lblPasswordNotify.Name = "_lblPasswordNotify"
        Me._lblPasswordNotify.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2007Silver
        Me._lblPasswordNotify.Size = New System.Drawing.Size(187, 20)
        Me._lblPasswordNotify.TabIndex = 2
        Me._lblPasswordNotify.TabStop = False
        Me._lblPasswordNotify.Values.Text = "Strength Indicator: No Password"
        '
        '_pnlStep2
        '
        Me._pnlStep2.BackColor = System.Drawing.Color.Transparent
        Me._pnlStep2.Controls.Add(Me._lblWarning)
        Me._pnlStep2.Controls.Add(Me._btnAdvancedSettings)
        Me._pnlStep2.Controls.Add(Me._lblEmailBody)
        Me._pnlStep2.Controls.Add(Me._chkSign)
        Me._pnlStep2.Controls.Add(Me._pbWarning)
        Me._pnlStep2.Controls.Add(Me._chkHideOutput)
        Me._pnlStep2.Controls.Add(Me._chkObfuscateFilename)
        Me._pnlStep2.Controls.Add(Me._txtEmailBody)
        Me._pnlStep2.Controls.Add(Me._lblOutput)
        Me._pnlStep2.Controls.Add(Me._txtOutput)
        Me._pnlStep2.Controls.Add(Me._pnlLine)
        Me._pnlStep2.Location = New System.Drawing.Point(460, 381)
        Me._pnlStep2.Name = "_pnlStep2"
        Me._pnlStep2.Size = New System.Drawing.Size(442, 231)
        Me._pnlStep2.TabIndex = 0
        Me._pnlStep2.Visible = False
        '
        '_lblWarning
        '
        Me._lblWarning.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicControl
        Me._lblWarning.Location = New System.Drawing.Point(27, 209)
        Me._lblWarning.Name = "_lblWarning"
        Me._lblWarning.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._lblWarning.Size = New System.Drawing.Size(196, 20)
        Me._lblWarning.StateCommon.ShortText.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._lblWarning.TabIndex = 59
        Me._lblWarning.TabStop = False
        Me._lblWarning.Values.Text = "Existing file will be OVERWRITTEN."
        Me._lblWarning.Visible = False
        '
        '_btnAdvancedSettings
        '
        Me._btnAdvancedSettings.KryptonContextMenu = Me._ctxtMenu
        Me._btnAdvancedSettings.Location = New System.Drawing.Point(306, 200)
        Me._btnAdvancedSettings.Name = "_btnAdvancedSettings"
        Me._btnAdvancedSettings.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me._btnAdvancedSettings.Size = New System.Drawing.Size(133, 25)
        Me._btnAdvancedSettings.TabIndex = 13
        Me._btnAdvancedSettings.Values.Text = "Advanced Settings..."
        '
        '_ctxtMenu
        '
        Me._ctxtMenu.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me._kcmhCryptoLib, Me._kcmrbBlockCipher, Me._kcmrbStreamCipher, Me._kcmsTools, Me._kcmhModifySettings, Me._kcmisModifySettings})
        '
        '_kcmhCryptoLib
        '
        Me._kcmhCryptoLib.ExtraText = ""
        Me._kcmhCryptoLib.Text = "Symmetric Key Cryptography"
        '
        '_kcmrbBlockCipher
        '
        Me._kcmrbBlockCipher.ExtraText = ""
        Me._kcmrbBlockCipher.Text = "Block Cipher"
        '
        '_kcmrbStreamCipher
        '
        Me._kcmrbStreamCipher.ExtraText = ""
        Me._kcmrbStreamCipher.Text = "Stream Cipher"
        '
        '_kcmhModifySettings
        '
        Me._kcmhModifySettings.ExtraText = ""
        Me._kcmhModifySettings.Text = "Modify Settings"
        '
        '_kcmisModifySettings
        '
        Me._kcmisModifySettings.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me._kcmiModifySettings})
        '
        '_kcmiModifySettings
        '
        Me._kcmiModifySettings.Image = CType(resources.GetObject("_kcmiModifySettings.Image"), System.Drawing.Image)
        Me._kcmiModifySettings.Text = "Advanced Settings..."
        '
        '_lblEmailBody
        '
        Me._lblEmailBody.Location = New System.Drawing.Point(5, 41)
        Me._lblEmailBody.Name = "_lblEmailBody"
        Me._lblEmailBody.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._lblEmailBody.Size = New System.Drawing.Size(73, 20)
        Me._lblEmailBody.TabIndex = 3
        Me._lblEmailBody.TabStop = False
        Me._lblEmailBody.Values.Text = "Email Body:"
        '
        '_chkSign
        '
        Me._chkSign.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me._chkSign.Location = New System.Drawing.Point(5, 83)
        Me._chkSign.Name = "_chkSign"
        Me._chkSign.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._chkSign.Size = New System.Drawing.Size(133, 20)
        Me._chkSign.TabIndex = 8
        Me._chkSign.Text = "Sign encrypted data"
        Me._chkSign.Values.Text = "Sign encrypted data"
        '
        '_pbWarning
        '
        Me._pbWarning.Image = CType(resources.GetObject("_pbWarning.Image"), System.Drawing.Image)
        Me._pbWarning.Location = New System.Drawing.Point(5, 209)
        Me._pbWarning.Name = "_pbWarning"
        Me._pbWarning.Size = New System.Drawing.Size(16, 16)
        Me._pbWarning.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me._pbWarning.TabIndex = 14
        Me._pbWarning.TabStop = False
        Me._pbWarning.Visible = False
        '
        '_chkHideOutput
        '
        Me._chkHideOutput.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me._chkHideOutput.Location = New System.Drawing.Point(5, 135)
        Me._chkHideOutput.Name = "_chkHideOutput"
        Me._chkHideOutput.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._chkHideOutput.Size = New System.Drawing.Size(109, 20)
        Me._chkHideOutput.TabIndex = 10
        Me._chkHideOutput.Text = "Hide output file"
        Me._chkHideOutput.Values.Text = "Hide output file"
        '
        '_chkObfuscateFilename
        '
        Me._chkObfuscateFilename.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me._chkObfuscateFilename.Location = New System.Drawing.Point(5, 109)
        Me._chkObfuscateFilename.Name = "_chkObfuscateFilename"
        Me._chkObfuscateFilename.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._chkObfuscateFilename.Size = New System.Drawing.Size(129, 20)
        Me._chkObfuscateFilename.TabIndex = 9
        Me._chkObfuscateFilename.Text = "Obfuscate filename"
        Me._chkObfuscateFilename.Values.Text = "Obfuscate filename"
        '
        '_txtEmailBody
        '
        Me._txtEmailBody.AllowDrop = True
        Me._txtEmailBody.BackColor = System.Drawing.SystemColors.Window
        Me._txtEmailBody.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me._bsaEmailBody, Me._bsaEBEnabled})
        Me._txtEmailBody.Location = New System.Drawing.Point(117, 35)
        Me._txtEmailBody.Name = "_txtEmailBody"
        Me._txtEmailBody.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me._txtEmailBody.ReadOnly = True
        Me._txtEmailBody.Size = New System.Drawing.Size(322, 26)
        Me._txtEmailBody.TabIndex = 4
        Me._txtEmailBody.TabStop = False
        '
        '_bsaEmailBody
        '
        Me._bsaEmailBody.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[True]
        Me._bsaEmailBody.KryptonCommand = Me._cmdEmailBody
        Me._bsaEmailBody.UniqueName = "95570516B8C14E03F98465D734037234"
        '
        '_cmdEmailBody
        '
        Me._cmdEmailBody.Text = "Browse..."
        '
        '_bsaEBEnabled
        '
        Me._bsaEBEnabled.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked
        Me._bsaEBEnabled.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[False]
        Me._bsaEBEnabled.KryptonCommand = Me._cmdEBEnabled
        Me._bsaEBEnabled.UniqueName = "4105CFDB9EEA405AFDB9006DEEF26BE5"
        '
        '_cmdEBEnabled
        '
        Me._cmdEBEnabled.Enabled = False
        Me._cmdEBEnabled.Text = "Enabled"
        '
        '_lblOutput
        '
        Me._lblOutput.Location = New System.Drawing.Point(5, 9)
        Me._lblOutput.Name = "_lblOutput"
        Me._lblOutput.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._lblOutput.Size = New System.Drawing.Size(74, 20)
        Me._lblOutput.TabIndex = 1
        Me._lblOutput.TabStop = False
        Me._lblOutput.Values.Text = "Output File:"
        '
        '_txtOutput
        '
        Me._txtOutput.BackColor = System.Drawing.SystemColors.Window
        Me._txtOutput.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me._bsaOutputFile})
        Me._txtOutput.Location = New System.Drawing.Point(117, 3)
        Me._txtOutput.Name = "_txtOutput"
        Me._txtOutput.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me._txtOutput.ReadOnly = True
        Me._txtOutput.Size = New System.Drawing.Size(322, 26)
        Me._txtOutput.TabIndex = 2
        Me._txtOutput.TabStop = False
        '
        '_bsaOutputFile
        '
        Me._bsaOutputFile.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[True]
        Me._bsaOutputFile.KryptonCommand = Me._cmdOutputFile
        Me._bsaOutputFile.UniqueName = "A248DF564C8E4C0809A6EE52ECB43D18"
        '
        '_cmdOutputFile
        '
        Me._cmdOutputFile.Text = "Browse..."
        '
        '_pnlLine
        '
        Me._pnlLine.BackgroundImage = CType(resources.GetObject("_pnlLine.BackgroundImage"), System.Drawing.Image)
        Me._pnlLine.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me._pnlLine.Location = New System.Drawing.Point(0, 67)
        Me._pnlLine.Name = "_pnlLine"
        Me._pnlLine.Size = New System.Drawing.Size(442, 10)
        Me._pnlLine.TabIndex = 7
        '
        '_cmdExpDateEnabled
        '
        Me._cmdExpDateEnabled.Text = "Enabled"
        '
        '_pnlStep1
        '
        Me._pnlStep1.BackColor = System.Drawing.Color.Transparent
        Me._pnlStep1.Controls.Add(Me._pnlDD)
        Me._pnlStep1.Controls.Add(Me._btnClearSelected)
        Me._pnlStep1.Controls.Add(Me._btnClearItems)
        Me._pnlStep1.Location = New System.Drawing.Point(18, 109)
        Me._pnlStep1.Name = "_pnlStep1"
        Me._pnlStep1.Size = New System.Drawing.Size(442, 231)
        Me._pnlStep1.TabIndex = 0
        '
        '_pnlDD
        '
        Me._pnlDD.AllowDrop = True
        Me._pnlDD.BackColor = System.Drawing.Color.White
        Me._pnlDD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._pnlDD.Controls.Add(Me._lbFiles)
        Me._pnlDD.Controls.Add(Me._pbDDImg)
        Me._pnlDD.Controls.Add(Me._lblDDDescription)
        Me._pnlDD.Controls.Add(Me._lblDDHeader)
        Me._pnlDD.ForeColor = System.Drawing.SystemColors.ControlText
        Me._pnlDD.Location = New System.Drawing.Point(3, 3)
        Me._pnlDD.Name = "_pnlDD"
        Me._pnlDD.Size = New System.Drawing.Size(436, 191)
        Me._pnlDD.TabIndex = 0
        '
        '_lbFiles
        '
        Me._lbFiles.AllowDrop = True
        Me._lbFiles.BorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.HeaderForm
        Me._lbFiles.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._lbFiles.Location = New System.Drawing.Point(0, 189)
        Me._lbFiles.Name = "_lbFiles"
        Me._lbFiles.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me._lbFiles.Size = New System.Drawing.Size(434, 0)
        Me._lbFiles.TabIndex = 51
        Me._lbFiles.TabStop = False
        '
        '_pbDDImg
        '
        Me._pbDDImg.Image = CType(resources.GetObject("_pbDDImg.Image"), System.Drawing.Image)
        Me._pbDDImg.Location = New System.Drawing.Point(20, 33)
        Me._pbDDImg.Name = "_pbDDImg"
        Me._pbDDImg.Size = New System.Drawing.Size(32, 32)
        Me._pbDDImg.TabIndex = 2
        Me._pbDDImg.TabStop = False
        '
        '_lblDDDescription
        '
        Me._lblDDDescription.AllowDrop = True
        Me._lblDDDescription.Location = New System.Drawing.Point(58, 47)
        Me._lblDDDescription.Name = "_lblDDDescription"
        Me._lblDDDescription.Size = New System.Drawing.Size(326, 36)
        Me._lblDDDescription.TabIndex = 1
        Me._lblDDDescription.TabStop = False
        Me._lblDDDescription.Values.Text = "Use windows explorer to navigate to the files/ folders that" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "you would like to encrypt."
        '
        '_lblDDHeader
        '
        Me._lblDDHeader.AllowDrop = True
        Me._lblDDHeader.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me._lblDDHeader.Location = New System.Drawing.Point(58, 29)
        Me._lblDDHeader.Name = "_lblDDHeader"
        Me._lblDDHeader.Size = New System.Drawing.Size(249, 20)
        Me._lblDDHeader.TabIndex = 0
        Me._lblDDHeader.TabStop = False
        Me._lblDDHeader.Values.Text = "Double Click or Drag and Drop Files Here"
        '
        '_btnClearSelected
        '
        Me._btnClearSelected.Enabled = False
        Me._btnClearSelected.Location = New System.Drawing.Point(326, 200)
        Me._btnClearSelected.Name = "_btnClearSelected"
        Me._btnClearSelected.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me._btnClearSelected.Size = New System.Drawing.Size(113, 25)
        Me._btnClearSelected.TabIndex = 2
        Me._btnClearSelected.Values.Text = "Remove Selection"
        '
        '_btnClearItems
        '
        Me._btnClearItems.Enabled = False
        Me._btnClearItems.Location = New System.Drawing.Point(207, 200)
        Me._btnClearItems.Name = "_btnClearItems"
        Me._btnClearItems.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me._btnClearItems.Size = New System.Drawing.Size(113, 25)
        Me._btnClearItems.TabIndex = 1
        Me._btnClearItems.Values.Text = "Clear Items"
        '
        '_bsaAdvancedSettings
        '
        Me._bsaAdvancedSettings.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[True]
        Me._bsaAdvancedSettings.KryptonCommand = Me._cmdAdvancedSettings
        Me._bsaAdvancedSettings.KryptonContextMenu = Me._ctxtMenu
        Me._bsaAdvancedSettings.UniqueName = "7A5B15D6D2674598549547AA4658528C"
        '
        '_cmdAdvancedSettings
        '
        Me._cmdAdvancedSettings.ImageSmall = CType(resources.GetObject("_cmdAdvancedSettings.ImageSmall"), System.Drawing.Image)
        '
        '_pnlOTP
        '
        Me._pnlOTP.BackColor = System.Drawing.Color.Transparent
        Me._pnlOTP.Controls.Add(Me._lblNOT)
        Me._pnlOTP.Controls.Add(Me._lblBackupKeyfileCreation)
        Me._pnlOTP.Controls.Add(Me._txtBackupOTP)
        Me._pnlOTP.Controls.Add(Me._rbExistingKeyfile)
        Me._pnlOTP.Controls.Add(Me._rbCreateKeyfile)
        Me._pnlOTP.Controls.Add(Me._lblOTPNotification)
        Me._pnlOTP.Controls.Add(Me._pbOTPWarning)
        Me._pnlOTP.Controls.Add(Me._lblOTPDescription)
        Me._pnlOTP.Controls.Add(Me._txtExistingKeyfile)
        Me._pnlOTP.Controls.Add(Me._txtCreateKeyfile)
        Me._pnlOTP.Location = New System.Drawing.Point(908, 381)
        Me._pnlOTP.Name = "_pnlOTP"
        Me._pnlOTP.Size = New System.Drawing.Size(442, 231)
        Me._pnlOTP.TabIndex = 0
        Me._pnlOTP.Visible = False
        '
        '_lblNOT
        '
        Me._lblNOT.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me._lblNOT.Location = New System.Drawing.Point(245, 67)
        Me._lblNOT.Name = "_lblNOT"
        Me._lblNOT.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me._lblNOT.Size = New System.Drawing.Size(37, 20)
        Me._lblNOT.TabIndex = 10
        Me._lblNOT.TabStop = False
        Me._lblNOT.Values.Text = "NOT"
        '
        '_lblBackupKeyfileCreation
        '
        Me._lblBackupKeyfileCreation.Enabled = False
        Me._lblBackupKeyfileCreation.Location = New System.Drawing.Point(6, 186)
        Me._lblBackupKeyfileCreation.Name = "_lblBackupKeyfileCreation"
        Me._lblBackupKeyfileCreation.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._lblBackupKeyfileCreation.Size = New System.Drawing.Size(142, 20)
        Me._lblBackupKeyfileCreation.TabIndex = 6
        Me._lblBackupKeyfileCreation.Values.Text = "Failsafe Keyfile Creation:"
        '
        '_txtBackupOTP
        '
        Me._txtBackupOTP.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me._bsaBackupKeyfile, Me._bsaBackupInformation})
        Me._txtBackupOTP.Enabled = False
        Me._txtBackupOTP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtBackupOTP.Location = New System.Drawing.Point(154, 180)
        Me._txtBackupOTP.MaxLength = 448
        Me._txtBackupOTP.Multiline = True
        Me._txtBackupOTP.Name = "_txtBackupOTP"
        Me._txtBackupOTP.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me._txtBackupOTP.ReadOnly = True
        Me._txtBackupOTP.Size = New System.Drawing.Size(282, 26)
        Me._txtBackupOTP.TabIndex = 7
        '
        '_bsaBackupKeyfile
        '
        Me._bsaBackupKeyfile.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[True]
        Me._bsaBackupKeyfile.KryptonCommand = Me._cmdBrowseOTP
        Me._bsaBackupKeyfile.UniqueName = "1E30EFBAA52B46B42DABAA883214364C"
        '
        '_cmdBrowseOTP
        '
        Me._cmdBrowseOTP.Text = "Browse..."
        '
        '_bsaBackupInformation
        '
        Me._bsaBackupInformation.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Near
        Me._bsaBackupInformation.Image = CType(resources.GetObject("_bsaBackupInformation.Image"), System.Drawing.Image)
        Me._bsaBackupInformation.UniqueName = "45BA77A748964B4C18BEEEDDCBB4C3B1"
        '
        '_rbExistingKeyfile
        '
        Me._rbExistingKeyfile.Location = New System.Drawing.Point(6, 154)
        Me._rbExistingKeyfile.Name = "_rbExistingKeyfile"
        Me._rbExistingKeyfile.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._rbExistingKeyfile.Size = New System.Drawing.Size(130, 20)
        Me._rbExistingKeyfile.TabIndex = 4
        Me._rbExistingKeyfile.Values.Text = "Use Existing Keyfile:"
        '
        '_rbCreateKeyfile
        '
        Me._rbCreateKeyfile.Checked = True
        Me._rbCreateKeyfile.Location = New System.Drawing.Point(6, 122)
        Me._rbCreateKeyfile.Name = "_rbCreateKeyfile"
        Me._rbCreateKeyfile.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._rbCreateKeyfile.Size = New System.Drawing.Size(100, 20)
        Me._rbCreateKeyfile.TabIndex = 2
        Me._rbCreateKeyfile.Values.Text = "Create Keyfile:"
        '
        '_lblOTPNotification
        '
        Me._lblOTPNotification.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me._lblOTPNotification.Location = New System.Drawing.Point(28, 9)
        Me._lblOTPNotification.Name = "_lblOTPNotification"
        Me._lblOTPNotification.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._lblOTPNotification.Size = New System.Drawing.Size(83, 20)
        Me._lblOTPNotification.TabIndex = 0
        Me._lblOTPNotification.TabStop = False
        Me._lblOTPNotification.Values.Text = "Please Note:"
        '
        '_pbOTPWarning
        '
        Me._pbOTPWarning.Image = CType(resources.GetObject("_pbOTPWarning.Image"), System.Drawing.Image)
        Me._pbOTPWarning.Location = New System.Drawing.Point(6, 6)
        Me._pbOTPWarning.Name = "_pbOTPWarning"
        Me._pbOTPWarning.Size = New System.Drawing.Size(16, 27)
        Me._pbOTPWarning.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me._pbOTPWarning.TabIndex = 9
        Me._pbOTPWarning.TabStop = False
        '
        '_lblOTPDescription
        '
        Me._lblOTPDescription.Location = New System.Drawing.Point(28, 35)
        Me._lblOTPDescription.Name = "_lblOTPDescription"
        Me._lblOTPDescription.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._lblOTPDescription.Size = New System.Drawing.Size(396, 52)
        Me._lblOTPDescription.TabIndex = 1
        Me._lblOTPDescription.TabStop = False
        Me._lblOTPDescription.Values.Text = resources.GetString("_lblOTPDescription.Values.Text")
        '
        '_txtExistingKeyfile
        '
        Me._txtExistingKeyfile.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me._bsaUseOTP})
        Me._txtExistingKeyfile.Enabled = False
        Me._txtExistingKeyfile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtExistingKeyfile.Location = New System.Drawing.Point(154, 148)
        Me._txtExistingKeyfile.Multiline = True
        Me._txtExistingKeyfile.Name = "_txtExistingKeyfile"
        Me._txtExistingKeyfile.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me._txtExistingKeyfile.ReadOnly = True
        Me._txtExistingKeyfile.Size = New System.Drawing.Size(282, 26)
        Me._txtExistingKeyfile.TabIndex = 5
        '
        '_bsaUseOTP
        '
        Me._bsaUseOTP.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[True]
        Me._bsaUseOTP.KryptonCommand = Me._cmdUseOTP
        Me._bsaUseOTP.UniqueName = "8ADE63F55E3D418BB28EBF4020A525DE"
        '
        '_cmdUseOTP
        '
        Me._cmdUseOTP.Text = "Browse..."
        '
        '_txtCreateKeyfile
        '
        Me._txtCreateKeyfile.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me._bsaBrowseOTP})
        Me._txtCreateKeyfile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCreateKeyfile.Location = New System.Drawing.Point(154, 116)
        Me._txtCreateKeyfile.MaxLength = 448
        Me._txtCreateKeyfile.Multiline = True
        Me._txtCreateKeyfile.Name = "_txtCreateKeyfile"
        Me._txtCreateKeyfile.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me._txtCreateKeyfile.ReadOnly = True
        Me._txtCreateKeyfile.Size = New System.Drawing.Size(282, 26)
        Me._txtCreateKeyfile.TabIndex = 3
        '
        '_bsaBrowseOTP
        '
        Me._bsaBrowseOTP.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[True]
        Me._bsaBrowseOTP.KryptonCommand = Me._cmdBrowseOTP
        Me._bsaBrowseOTP.UniqueName = "1E30EFBAA52B46B42DABAA883214364C"
        '
        '_cmdBackupInformation
        '
        Me._cmdBackupInformation.Text = "Browse..."
        '
        '_bsaAbout
        '
        Me._bsaAbout.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[True]
        Me._bsaAbout.KryptonCommand = Me._cmdAbout
        Me._bsaAbout.UniqueName = "1102074601E14D10D68696B33151D16C"
        '
        '_cmdAbout
        '
        Me._cmdAbout.ImageSmall = CType(resources.GetObject("_cmdAbout.ImageSmall"), System.Drawing.Image)
        '
        '_btnNext
        '
        Me._btnNext.Enabled = False
        Me._btnNext.Location = New System.Drawing.Point(282, 12)
        Me._btnNext.Name = "_btnNext"
        Me._btnNext.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me._btnNext.Size = New System.Drawing.Size(84, 25)
        Me._btnNext.TabIndex = 2
        Me._btnNext.Values.Text = "&Next"
        '
        '_pnlBanner
        '
        Me._pnlBanner.BackgroundImage = Global.afe_encrypt.My.Resources.Resources.Progress1o3
        Me._pnlBanner.Controls.Add(Me._lblStep3)
        Me._pnlBanner.Controls.Add(Me._lblStep2)
        Me._pnlBanner.Controls.Add(Me._lblStep1)
        Me._pnlBanner.Dock = System.Windows.Forms.DockStyle.Top
        Me._pnlBanner.Location = New System.Drawing.Point(0, 60)
        Me._pnlBanner.Name = "_pnlBanner"
        Me._pnlBanner.Size = New System.Drawing.Size(480, 24)
        Me._pnlBanner.TabIndex = 10
        '
        '_lblStep3
        '
        Me._lblStep3.AutoSize = True
        Me._lblStep3.BackColor = System.Drawing.Color.Transparent
        Me._lblStep3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblStep3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me._lblStep3.Location = New System.Drawing.Point(335, 5)
        Me._lblStep3.Name = "_lblStep3"
        Me._lblStep3.Size = New System.Drawing.Size(73, 14)
        Me._lblStep3.TabIndex = 13
        Me._lblStep3.Text = "3. Create Key"
        '
        '_lblStep2
        '
        Me._lblStep2.AutoSize = True
        Me._lblStep2.BackColor = System.Drawing.Color.Transparent
        Me._lblStep2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblStep2.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me._lblStep2.Location = New System.Drawing.Point(182, 5)
        Me._lblStep2.Name = "_lblStep2"
        Me._lblStep2.Size = New System.Drawing.Size(112, 14)
        Me._lblStep2.TabIndex = 12
        Me._lblStep2.Text = "2. Change Destination"
        '
        '_lblStep1
        '
        Me._lblStep1.AutoSize = True
        Me._lblStep1.BackColor = System.Drawing.Color.Transparent
        Me._lblStep1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblStep1.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me._lblStep1.Location = New System.Drawing.Point(23, 5)
        Me._lblStep1.Name = "_lblStep1"
        Me._lblStep1.Size = New System.Drawing.Size(74, 14)
        Me._lblStep1.TabIndex = 11
        Me._lblStep1.Text = "1. Select Files"
        '
        '_pnlBottom
        '
        Me._pnlBottom.BackColor = System.Drawing.SystemColors.Control
        Me._pnlBottom.BackgroundImage = CType(resources.GetObject("_pnlBottom.BackgroundImage"), System.Drawing.Image)
        Me._pnlBottom.Controls.Add(Me._btnHelp)
        Me._pnlBottom.Controls.Add(Me._btnCancel)
        Me._pnlBottom.Controls.Add(Me._btnNext)
        Me._pnlBottom.Controls.Add(Me._btnBack)
        Me._pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._pnlBottom.Location = New System.Drawing.Point(0, 358)
        Me._pnlBottom.Name = "_pnlBottom"
        Me._pnlBottom.Size = New System.Drawing.Size(480, 47)
        Me._pnlBottom.TabIndex = 9
        '
        '_btnHelp
        '
        Me._btnHelp.Location = New System.Drawing.Point(12, 12)
        Me._btnHelp.Name = "_btnHelp"
        Me._btnHelp.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me._btnHelp.Size = New System.Drawing.Size(84, 25)
        Me._btnHelp.TabIndex = 0
        Me._btnHelp.Values.Image = CType(resources.GetObject("_btnHelp.Values.Image"), System.Drawing.Image)
        Me._btnHelp.Values.Text = "Help"
        '
        '_btnCancel
        '
        Me._btnCancel.Location = New System.Drawing.Point(384, 12)
        Me._btnCancel.Name = "_btnCancel"
        Me._btnCancel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me._btnCancel.Size = New System.Drawing.Size(84, 25)
        Me._btnCancel.TabIndex = 3
        Me._btnCancel.Values.Text = "Cancel"
        '
        '_btnBack
        '
        Me._btnBack.Enabled = False
        Me._btnBack.Location = New System.Drawing.Point(192, 12)
        Me._btnBack.Name = "_btnBack"
        Me._btnBack.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me._btnBack.Size = New System.Drawing.Size(84, 25)
        Me._btnBack.TabIndex = 1
        Me._btnBack.Values.Text = "&Back"
        '
        '_pnlTop
        '
        Me._pnlTop.BackColor = System.Drawing.SystemColors.Control
        Me._pnlTop.BackgroundImage = CType(resources.GetObject("_pnlTop.BackgroundImage"), System.Drawing.Image)
        Me._pnlTop.Controls.Add(Me._pbIcon)
        Me._pnlTop.Controls.Add(Me._lblDescription)
        Me._pnlTop.Controls.Add(Me._lblHeader)
        Me._pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me._pnlTop.Location = New System.Drawing.Point(0, 0)
        Me._pnlTop.Name = "_pnlTop"
        Me._pnlTop.Size = New System.Drawing.Size(480, 60)
        Me._pnlTop.TabIndex = 0
        '
        '_pbIcon
        '
        Me._pbIcon.BackColor = System.Drawing.Color.Transparent
        Me._pbIcon.BackgroundImage = CType(resources.GetObject("_pbIcon.BackgroundImage"), System.Drawing.Image)
        Me._pbIcon.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me._pbIcon.Location = New System.Drawing.Point(5, 0)
        Me._pbIcon.Name = "_pbIcon"
        Me._pbIcon.Size = New System.Drawing.Size(24, 24)
        Me._pbIcon.TabIndex = 2
        Me._pbIcon.TabStop = False
        '
        '_lblDescription
        '
        Me._lblDescription.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me._lblDescription.Location = New System.Drawing.Point(60, 11)
        Me._lblDescription.Name = "_lblDescription"
        Me._lblDescription.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._lblDescription.Size = New System.Drawing.Size(333, 20)
        Me._lblDescription.TabIndex = 1
        Me._lblDescription.TabStop = False
        Me._lblDescription.Values.Text = "Specify the location of each item you would like to encrypt."
        '
        '_lblHeader
        '
        Me._lblHeader.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me._lblHeader.Location = New System.Drawing.Point(39, -5)
        Me._lblHeader.Name = "_lblHeader"
        Me._lblHeader.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._lblHeader.Size = New System.Drawing.Size(195, 20)
        Me._lblHeader.TabIndex = 0
        Me._lblHeader.TabStop = False
        Me._lblHeader.Values.Text = "Select files or folders to encrypt"
        '
        '_pbGradient
        '
        Me._pbGradient.BackgroundImage = CType(resources.GetObject("_pbGradient.BackgroundImage"), System.Drawing.Image)
        Me._pbGradient.Dock = System.Windows.Forms.DockStyle.Top
        Me._pbGradient.Location = New System.Drawing.Point(0, 84)
        Me._pbGradient.Name = "_pbGradient"
        Me._pbGradient.Size = New System.Drawing.Size(480, 10)
        Me._pbGradient.TabIndex = 11
        Me._pbGradient.TabStop = False
        '
        'frmWizard
        '
        Me.AcceptButton = Me._btnNext
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me._bsaAbout, Me._bsaAdvancedSettings})
        Me.ClientSize = New System.Drawing.Size(480, 405)
        Me.Controls.Add(Me._pbGradient)
        Me.Controls.Add(Me._pnlOTP)
        Me.Controls.Add(Me._pnlBanner)
        Me.Controls.Add(Me._pnlBottom)
        Me.Controls.Add(Me._pnlEmailSettings)
        Me.Controls.Add(Me._pnlStep4)
        Me.Controls.Add(Me._pnlStep3)
        Me.Controls.Add(Me._pnlStep2)
        Me.Controls.Add(Me._pnlStep1)
        Me.Controls.Add(Me._pnlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.HeaderStyle = ComponentFactory.Krypton.Toolkit.HeaderStyle.Calendar
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmWizard"
        Me.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me.ShowIcon = False
        Me.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.StateCommon.Header.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.TextExtra = ""
        Me._pnlEmailSettings.ResumeLayout(False)
        Me._pnlEmailSettings.PerformLayout()
        CType(Me._pbSigInformation, System.ComponentModel.ISupportInitialize).EndInit()
        Me._pnlStep4.ResumeLayout(False)
        Me._pnlStep4.PerformLayout()
        CType(Me._pbGradient1, System.ComponentModel.ISupportInitialize).EndInit()
        Me._pnlTop1.ResumeLayout(False)
        Me._pnlTop1.PerformLayout()
        CType(Me._pbIcon1, System.ComponentModel.ISupportInitialize).EndInit()
        Me._pnlBottomProcess.ResumeLayout(False)
        Me._pnlBottomProcess.PerformLayout()
        Me._pnlStep3.ResumeLayout(False)
        Me._pnlStep3.PerformLayout()
        CType(Me._pbPasswordWarning, System.ComponentModel.ISupportInitialize).EndInit()
        Me._pnlStep2.ResumeLayout(False)
        Me._pnlStep2.PerformLayout()
        CType(Me._pbWarning, System.ComponentModel.ISupportInitialize).EndInit()
        Me._pnlStep1.ResumeLayout(False)
        Me._pnlDD.ResumeLayout(False)
        Me._pnlDD.PerformLayout()
        CType(Me._pbDDImg, System.ComponentModel.ISupportInitialize).EndInit()
        Me._pnlOTP.ResumeLayout(False)
        Me._pnlOTP.PerformLayout()
        CType(Me._pbOTPWarning, System.ComponentModel.ISupportInitialize).EndInit()
        Me._pnlBanner.ResumeLayout(False)
        Me._pnlBanner.PerformLayout()
        Me._pnlBottom.ResumeLayout(False)
        Me._pnlTop.ResumeLayout(False)
        Me._pnlTop.PerformLayout()
        CType(Me._pbIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._pbGradient, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
