<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUSBToken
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUSBToken))
        Me._pnlBottom = New System.Windows.Forms.Panel()
        Me._btnCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._pnlTop = New System.Windows.Forms.Panel()
        Me._pbIcon = New System.Windows.Forms.PictureBox()
        Me._lblDescription = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblHeader = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._gbSelect = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me._lblCurrentText = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblInfoBold = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblInfoDescription = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._cbxDriveLetters = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me._bsaDevice = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me._cmdDevice = New ComponentFactory.Krypton.Toolkit.KryptonCommand()
        Me._lblCurrent = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblDriveLetter = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._pnlBottom.SuspendLayout()
        Me._pnlTop.SuspendLayout()
        CType(Me._pbIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._gbSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._gbSelect.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._gbSelect.Panel.SuspendLayout()
        Me._gbSelect.SuspendLayout()
        CType(Me._cbxDriveLetters, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_pnlBottom
        '
        Me._pnlBottom.BackgroundImage = CType(resources.GetObject("_pnlBottom.BackgroundImage"), System.Drawing.Image)
        Me._pnlBottom.Controls.Add(Me._btnCancel)
        Me._pnlBottom.Controls.Add(Me._btnOK)
        Me._pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._pnlBottom.Location = New System.Drawing.Point(0, 276)
        Me._pnlBottom.Name = "_pnlBottom"
        Me._pnlBottom.Size = New System.Drawing.Size(418, 47)
        Me._pnlBottom.TabIndex = 2
        '
        '_btnCancel
        '
        Me._btnCancel.Location = New System.Drawing.Point(323, 12)
        Me._btnCancel.Name = "_btnCancel"
        Me._btnCancel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._btnCancel.Size = New System.Drawing.Size(83, 25)
        Me._btnCancel.TabIndex = 1
        Me._btnCancel.Values.Text = "Cancel"
        '
        '_btnOK
        '
        Me._btnOK.Location = New System.Drawing.Point(234, 12)
        Me._btnOK.Name = "_btnOK"
        Me._btnOK.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._btnOK.Size = New System.Drawing.Size(83, 25)
        Me._btnOK.TabIndex = 0
        Me._btnOK.Values.Text = "OK"
        '
        '_pnlTop
        '
        Me._pnlTop.BackColor = System.Drawing.SystemColors.Control
        Me._pnlTop.BackgroundImage = Global.afe_decrypt.My.Resources.Resources.selected
        Me._pnlTop.Controls.Add(Me._pbIcon)
        Me._pnlTop.Controls.Add(Me._lblDescription)
        Me._pnlTop.Controls.Add(Me._lblHeader)
        Me._pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me._pnlTop.Location = New System.Drawing.Point(0, 0)
        Me._pnlTop.Name = "_pnlTop"
        Me._pnlTop.Size = New System.Drawing.Size(418, 60)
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
        Me._pbIcon.TabIndex = 3
        Me._pbIcon.TabStop = False
        '
        '_lblDescription
        '
        Me._lblDescription.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me._lblDescription.Location = New System.Drawing.Point(60, 11)
        Me._lblDescription.Name = "_lblDescription"
        Me._lblDescription.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lblDescription.Size = New System.Drawing.Size(235, 20)
        Me._lblDescription.TabIndex = 1
        Me._lblDescription.Values.Text = "Specify the drive letter of the USB device."
        '
        '_lblHeader
        '
        Me._lblHeader.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me._lblHeader.Location = New System.Drawing.Point(39, -5)
        Me._lblHeader.Name = "_lblHeader"
        Me._lblHeader.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lblHeader.Size = New System.Drawing.Size(192, 20)
        Me._lblHeader.TabIndex = 0
        Me._lblHeader.Values.Text = "Use USB device to decrypt data"
        '
        '_gbSelect
        '
        Me._gbSelect.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicControl
        Me._gbSelect.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundCustom1
        Me._gbSelect.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.GridDataCellList
        Me._gbSelect.Location = New System.Drawing.Point(12, 66)
        Me._gbSelect.Name = "_gbSelect"
        Me._gbSelect.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        '
        '_gbSelect.Panel
        '
        Me._gbSelect.Panel.Controls.Add(Me._lblCurrentText)
        Me._gbSelect.Panel.Controls.Add(Me._lblInfoBold)
        Me._gbSelect.Panel.Controls.Add(Me._lblInfoDescription)
        Me._gbSelect.Panel.Controls.Add(Me._cbxDriveLetters)
        Me._gbSelect.Panel.Controls.Add(Me._lblCurrent)
        Me._gbSelect.Panel.Controls.Add(Me._lblDriveLetter)
        Me._gbSelect.Size = New System.Drawing.Size(394, 191)
        Me._gbSelect.TabIndex = 1
        Me._gbSelect.Text = "Caption"
        Me._gbSelect.Values.Description = "Select device"
        '
        '_lblCurrentText
        '
        Me._lblCurrentText.Location = New System.Drawing.Point(84, 120)
        Me._lblCurrentText.Name = "_lblCurrentText"
        Me._lblCurrentText.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._lblCurrentText.Size = New System.Drawing.Size(40, 20)
        Me._lblCurrentText.TabIndex = 5
        Me._lblCurrentText.TabStop = False
        Me._lblCurrentText.Values.Text = "None"
        '
        '_lblInfoBold
        '
        Me._lblInfoBold.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me._lblInfoBold.Location = New System.Drawing.Point(5, 52)
        Me._lblInfoBold.Name = "_lblInfoBold"
        Me._lblInfoBold.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._lblInfoBold.Size = New System.Drawing.Size(83, 20)
        Me._lblInfoBold.TabIndex = 2
        Me._lblInfoBold.TabStop = False
        Me._lblInfoBold.Values.Text = "Please Note:"
        '
        '_lblInfoDescription
        '
        Me._lblInfoDescription.Location = New System.Drawing.Point(5, 78)
        Me._lblInfoDescription.Name = "_lblInfoDescription"
        Me._lblInfoDescription.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._lblInfoDescription.Size = New System.Drawing.Size(365, 36)
        Me._lblInfoDescription.TabIndex = 3
        Me._lblInfoDescription.TabStop = False
        Me._lblInfoDescription.Values.Text = "You must alway have your USB device when decrypting " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "your data. If you loose yo" & _
    "ur usb, your data will not be accessable."
        '
        '_cbxDriveLetters
        '
        Me._cbxDriveLetters.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me._bsaDevice})
        Me._cbxDriveLetters.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cbxDriveLetters.DropDownWidth = 177
        Me._cbxDriveLetters.Location = New System.Drawing.Point(123, 25)
        Me._cbxDriveLetters.Name = "_cbxDriveLetters"
        Me._cbxDriveLetters.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._cbxDriveLetters.Size = New System.Drawing.Size(247, 26)
        Me._cbxDriveLetters.TabIndex = 1
        '
        '_bsaDevice
        '
        Me._bsaDevice.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[True]
        Me._bsaDevice.KryptonCommand = Me._cmdDevice
        Me._bsaDevice.UniqueName = "9498E6D1E8EB42E8E993927C8CE5DA09"
        '
        '_cmdDevice
        '
        Me._cmdDevice.Text = "Use device"
        '
        '_lblCurrent
        '
        Me._lblCurrent.Location = New System.Drawing.Point(3, 120)
        Me._lblCurrent.Name = "_lblCurrent"
        Me._lblCurrent.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._lblCurrent.Size = New System.Drawing.Size(75, 20)
        Me._lblCurrent.TabIndex = 4
        Me._lblCurrent.TabStop = False
        Me._lblCurrent.Values.Text = "Curent USB:"
        '
        '_lblDriveLetter
        '
        Me._lblDriveLetter.Location = New System.Drawing.Point(5, 26)
        Me._lblDriveLetter.Name = "_lblDriveLetter"
        Me._lblDriveLetter.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._lblDriveLetter.Size = New System.Drawing.Size(112, 20)
        Me._lblDriveLetter.TabIndex = 0
        Me._lblDriveLetter.TabStop = False
        Me._lblDriveLetter.Values.Text = "Device drive letter:"
        '
        'frmUSBToken
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(418, 323)
        Me.Controls.Add(Me._gbSelect)
        Me.Controls.Add(Me._pnlTop)
        Me.Controls.Add(Me._pnlBottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.FormMain
        Me.HeaderStyle = ComponentFactory.Krypton.Toolkit.HeaderStyle.Calendar
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUSBToken"
        Me.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me._pnlBottom.ResumeLayout(False)
        Me._pnlTop.ResumeLayout(False)
        Me._pnlTop.PerformLayout()
        CType(Me._pbIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._gbSelect.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me._gbSelect.Panel.ResumeLayout(False)
        Me._gbSelect.Panel.PerformLayout()
        CType(Me._gbSelect, System.ComponentModel.ISupportInitialize).EndInit()
        Me._gbSelect.ResumeLayout(False)
        CType(Me._cbxDriveLetters, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents _pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents _pnlTop As System.Windows.Forms.Panel
    Friend WithEvents _lblDescription As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _lblHeader As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _btnCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _gbSelect As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents _lblCurrentText As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _lblInfoBold As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _lblInfoDescription As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _cbxDriveLetters As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents _bsaDevice As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents _cmdDevice As ComponentFactory.Krypton.Toolkit.KryptonCommand
    Friend WithEvents _lblCurrent As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _lblDriveLetter As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _pbIcon As System.Windows.Forms.PictureBox
End Class
