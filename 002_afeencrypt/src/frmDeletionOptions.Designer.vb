<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDeletionOptions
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDeletionOptions))
        Me._cbxWipeMode = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me._lblWipeMode = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblRepetitions = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._pnlTop = New System.Windows.Forms.Panel()
        Me._lblHeader = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblDescription = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._pnlBottom = New System.Windows.Forms.Panel()
        Me._btnHelp = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._numRepetitions = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me._cmdSave = New ComponentFactory.Krypton.Toolkit.KryptonCommand()
        Me._bsaSave = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me._gbSelect = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me._pbOTPWarning = New System.Windows.Forms.PictureBox()
        Me._lblNotification = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblNotificationDescription = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._pbGradient = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me._cbxWipeMode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._pnlTop.SuspendLayout()
        Me._pnlBottom.SuspendLayout()
        CType(Me._gbSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._gbSelect.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._gbSelect.Panel.SuspendLayout()
        Me._gbSelect.SuspendLayout()
        CType(Me._pbOTPWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._pbGradient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_cbxWipeMode
        '
        Me._cbxWipeMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cbxWipeMode.DropDownWidth = 255
        Me._cbxWipeMode.FormattingEnabled = True
        Me._cbxWipeMode.Items.AddRange(New Object() {"(1 Pass) Simple Overwrite", "(1 Pass) British HMG IS5 (Base Line)", "(3 Pass) Russian GOST P50739-95", "(3 Pass) US Air Force 5020", "(3 Pass) British HMG IS5 (Enhanced)", "(3 Pass) US-DOD 5220.22-M", "(3 Pass) US Army AR380-19", "(7 Pass) German VSITR", "(7 Pass) Canadian RCMP TSSIT OPS-II", "(7 Pass) US-DOD 5220.22-M (E,C y E)", "(7 Pass) Bruce Schneier", "(10 Pass) Gutmann Algorithm Lite", "(35 Pass) Gutmann Algorithm"})
        Me._cbxWipeMode.Location = New System.Drawing.Point(88, 25)
        Me._cbxWipeMode.Name = "_cbxWipeMode"
        Me._cbxWipeMode.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._cbxWipeMode.Size = New System.Drawing.Size(255, 21)
        Me._cbxWipeMode.TabIndex = 4
        '
        '_lblWipeMode
        '
        Me._lblWipeMode.Location = New System.Drawing.Point(5, 26)
        Me._lblWipeMode.Name = "_lblWipeMode"
        Me._lblWipeMode.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lblWipeMode.Size = New System.Drawing.Size(77, 20)
        Me._lblWipeMode.TabIndex = 3
        Me._lblWipeMode.TabStop = False
        Me._lblWipeMode.Values.Text = "Wipe Mode:"
        '
        '_lblRepetitions
        '
        Me._lblRepetitions.Location = New System.Drawing.Point(5, 52)
        Me._lblRepetitions.Name = "_lblRepetitions"
        Me._lblRepetitions.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lblRepetitions.Size = New System.Drawing.Size(75, 20)
        Me._lblRepetitions.TabIndex = 5
        Me._lblRepetitions.TabStop = False
        Me._lblRepetitions.Values.Text = "Repetitions:"
        '
        '_btnOK
        '
        Me._btnOK.Location = New System.Drawing.Point(223, 12)
        Me._btnOK.Name = "_btnOK"
        Me._btnOK.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._btnOK.Size = New System.Drawing.Size(83, 25)
        Me._btnOK.TabIndex = 1
        Me._btnOK.Values.Text = "OK"
        '
        '_pnlTop
        '
        Me._pnlTop.BackColor = System.Drawing.SystemColors.Control
        Me._pnlTop.BackgroundImage = My.Resources.Resources.selected
        Me._pnlTop.Controls.Add(Me.PictureBox1)
        Me._pnlTop.Controls.Add(Me._lblHeader)
        Me._pnlTop.Controls.Add(Me._lblDescription)
        Me._pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me._pnlTop.Location = New System.Drawing.Point(0, 0)
        Me._pnlTop.Name = "_pnlTop"
        Me._pnlTop.Size = New System.Drawing.Size(418, 60)
        Me._pnlTop.TabIndex = 0
        '
        '_lblHeader
        '
        Me._lblHeader.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me._lblHeader.Location = New System.Drawing.Point(39, -5)
        Me._lblHeader.Name = "_lblHeader"
        Me._lblHeader.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lblHeader.Size = New System.Drawing.Size(157, 20)
        Me._lblHeader.TabIndex = 0
        Me._lblHeader.TabStop = False
        Me._lblHeader.Values.Text = "Select deletion algorithm"
        '
        '_lblDescription
        '
        Me._lblDescription.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me._lblDescription.Location = New System.Drawing.Point(60, 11)
        Me._lblDescription.Name = "_lblDescription"
        Me._lblDescription.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lblDescription.Size = New System.Drawing.Size(348, 20)
        Me._lblDescription.TabIndex = 1
        Me._lblDescription.TabStop = False
        Me._lblDescription.Values.Text = "Specify the algorithm you would like to use to wipe your data."
        '
        '_pnlBottom
        '
        Me._pnlBottom.BackgroundImage = CType(resources.GetObject("_pnlBottom.BackgroundImage"), System.Drawing.Image)
        Me._pnlBottom.Controls.Add(Me._btnHelp)
        Me._pnlBottom.Controls.Add(Me._btnCancel)
        Me._pnlBottom.Controls.Add(Me._btnOK)
        Me._pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._pnlBottom.Location = New System.Drawing.Point(0, 276)
        Me._pnlBottom.Name = "_pnlBottom"
        Me._pnlBottom.Size = New System.Drawing.Size(418, 47)
        Me._pnlBottom.TabIndex = 8
        '
        '_btnHelp
        '
        Me._btnHelp.Location = New System.Drawing.Point(12, 12)
        Me._btnHelp.Name = "_btnHelp"
        Me._btnHelp.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._btnHelp.Size = New System.Drawing.Size(83, 25)
        Me._btnHelp.TabIndex = 0
        Me._btnHelp.Values.Image = CType(resources.GetObject("_btnHelp.Values.Image"), System.Drawing.Image)
        Me._btnHelp.Values.Text = "Help"
        '
        '_btnCancel
        '
        Me._btnCancel.Location = New System.Drawing.Point(312, 12)
        Me._btnCancel.Name = "_btnCancel"
        Me._btnCancel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._btnCancel.Size = New System.Drawing.Size(83, 25)
        Me._btnCancel.TabIndex = 2
        Me._btnCancel.Values.Text = "Cancel"
        '
        '_numRepetitions
        '
        Me._numRepetitions.Location = New System.Drawing.Point(88, 52)
        Me._numRepetitions.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me._numRepetitions.Name = "_numRepetitions"
        Me._numRepetitions.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._numRepetitions.Size = New System.Drawing.Size(87, 22)
        Me._numRepetitions.TabIndex = 11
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
        Me._bsaSave.UniqueName = "03F3288CE4184603F9968807FE876E37"
        '
        '_gbSelect
        '
        Me._gbSelect.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitleControl
        Me._gbSelect.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me._gbSelect.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.HeaderSecondary
        Me._gbSelect.Location = New System.Drawing.Point(12, 76)
        Me._gbSelect.Name = "_gbSelect"
        Me._gbSelect.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        '
        '_gbSelect.Panel
        '
        Me._gbSelect.Panel.Controls.Add(Me._pbOTPWarning)
        Me._gbSelect.Panel.Controls.Add(Me._numRepetitions)
        Me._gbSelect.Panel.Controls.Add(Me._lblNotification)
        Me._gbSelect.Panel.Controls.Add(Me._lblNotificationDescription)
        Me._gbSelect.Panel.Controls.Add(Me._lblRepetitions)
        Me._gbSelect.Panel.Controls.Add(Me._lblWipeMode)
        Me._gbSelect.Panel.Controls.Add(Me._cbxWipeMode)
        Me._gbSelect.Size = New System.Drawing.Size(394, 181)
        Me._gbSelect.TabIndex = 12
        Me._gbSelect.Text = "Caption"
        Me._gbSelect.Values.Description = "Deletion Algorithm"
        '
        '_pbOTPWarning
        '
        Me._pbOTPWarning.Image = CType(resources.GetObject("_pbOTPWarning.Image"), System.Drawing.Image)
        Me._pbOTPWarning.Location = New System.Drawing.Point(5, 78)
        Me._pbOTPWarning.Name = "_pbOTPWarning"
        Me._pbOTPWarning.Size = New System.Drawing.Size(16, 27)
        Me._pbOTPWarning.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me._pbOTPWarning.TabIndex = 12
        Me._pbOTPWarning.TabStop = False
        '
        '_lblNotification
        '
        Me._lblNotification.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me._lblNotification.Location = New System.Drawing.Point(27, 81)
        Me._lblNotification.Name = "_lblNotification"
        Me._lblNotification.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lblNotification.Size = New System.Drawing.Size(83, 20)
        Me._lblNotification.TabIndex = 4
        Me._lblNotification.TabStop = False
        Me._lblNotification.Values.Text = "Please Note:"
        '
        '_lblNotificationDescription
        '
        Me._lblNotificationDescription.Location = New System.Drawing.Point(27, 107)
        Me._lblNotificationDescription.Name = "_lblNotificationDescription"
        Me._lblNotificationDescription.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lblNotificationDescription.Size = New System.Drawing.Size(321, 36)
        Me._lblNotificationDescription.TabIndex = 5
        Me._lblNotificationDescription.TabStop = False
        Me._lblNotificationDescription.Values.Text = "When using a deletion algorithm, the process could  take" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "severa" & _
    "l additional minutes to complete."
        '
        '_pbGradient
        '
        Me._pbGradient.BackgroundImage = CType(resources.GetObject("_pbGradient.BackgroundImage"), System.Drawing.Image)
        Me._pbGradient.Dock = System.Windows.Forms.DockStyle.Top
        Me._pbGradient.Location = New System.Drawing.Point(0, 60)
        Me._pbGradient.Name = "_pbGradient"
        Me._pbGradient.Size = New System.Drawing.Size(418, 10)
        Me._pbGradient.TabIndex = 13
        Me._pbGradient.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox1.Location = New System.Drawing.Point(5, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'frmDeletionOptions
        '
        Me.AcceptButton = Me._btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me._bsaSave})
        Me.ClientSize = New System.Drawing.Size(418, 323)
        Me.Controls.Add(Me._pbGradient)
        Me.Controls.Add(Me._gbSelect)
        Me.Controls.Add(Me._pnlTop)
        Me.Controls.Add(Me._pnlBottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.HeaderStyle = ComponentFactory.Krypton.Toolkit.HeaderStyle.Form
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDeletionOptions"
        Me.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me._cbxWipeMode, System.ComponentModel.ISupportInitialize).EndInit()
        Me._pnlTop.ResumeLayout(False)
        Me._pnlTop.PerformLayout()
        Me._pnlBottom.ResumeLayout(False)
        CType(Me._gbSelect.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me._gbSelect.Panel.ResumeLayout(False)
        Me._gbSelect.Panel.PerformLayout()
        CType(Me._gbSelect, System.ComponentModel.ISupportInitialize).EndInit()
        Me._gbSelect.ResumeLayout(False)
        CType(Me._pbOTPWarning, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._pbGradient, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents _pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents _btnHelp As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _cbxWipeMode As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents _lblWipeMode As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _lblRepetitions As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _pnlTop As System.Windows.Forms.Panel
    Friend WithEvents _lblDescription As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _lblHeader As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _numRepetitions As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents _cmdSave As ComponentFactory.Krypton.Toolkit.KryptonCommand
    Friend WithEvents _bsaSave As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents _gbSelect As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents _pbOTPWarning As System.Windows.Forms.PictureBox
    Friend WithEvents _lblNotification As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _lblNotificationDescription As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _pbGradient As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
