<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMouseMovement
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMouseMovement))
        Me._pbMouseIcon = New System.Windows.Forms.PictureBox()
        Me._pnlBottom = New System.Windows.Forms.Panel()
        Me._lblProgress = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblDescription = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._cmdMouseMovements = New ComponentFactory.Krypton.Toolkit.KryptonCommand()
        Me._pnlStep1 = New System.Windows.Forms.Panel()
        Me._lblDecRes = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblBinRes = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblHexRes = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblDec = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblBits = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblBin = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblHex = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._pbProgress = New System.Windows.Forms.ProgressBar()
        Me._pbGradient = New System.Windows.Forms.PictureBox()
        CType(Me._pbMouseIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._pnlBottom.SuspendLayout()
        Me._pnlStep1.SuspendLayout()
        CType(Me._pbGradient, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_pbMouseIcon
        '
        Me._pbMouseIcon.BackColor = System.Drawing.Color.Transparent
        Me._pbMouseIcon.BackgroundImage = CType(resources.GetObject("_pbMouseIcon.BackgroundImage"), System.Drawing.Image)
        Me._pbMouseIcon.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me._pbMouseIcon.Location = New System.Drawing.Point(12, 23)
        Me._pbMouseIcon.Name = "_pbMouseIcon"
        Me._pbMouseIcon.Size = New System.Drawing.Size(61, 50)
        Me._pbMouseIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me._pbMouseIcon.TabIndex = 3
        Me._pbMouseIcon.TabStop = False
        '
        '_pnlBottom
        '
        Me._pnlBottom.BackColor = System.Drawing.SystemColors.Control
        Me._pnlBottom.BackgroundImage = My.Resources.Resources.selected
        Me._pnlBottom.Controls.Add(Me._lblProgress)
        Me._pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._pnlBottom.Location = New System.Drawing.Point(0, 157)
        Me._pnlBottom.Name = "_pnlBottom"
        Me._pnlBottom.Size = New System.Drawing.Size(446, 47)
        Me._pnlBottom.TabIndex = 4
        '
        '_lblProgress
        '
        Me._lblProgress.Location = New System.Drawing.Point(12, 17)
        Me._lblProgress.Name = "_lblProgress"
        Me._lblProgress.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lblProgress.Size = New System.Drawing.Size(165, 20)
        Me._lblProgress.StateCommon.ShortText.Color1 = System.Drawing.Color.White
        Me._lblProgress.StateCommon.ShortText.Color2 = System.Drawing.Color.White
        Me._lblProgress.TabIndex = 33
        Me._lblProgress.TabStop = False
        Me._lblProgress.Values.Text = "RNG Progress: 0% Complete"
        '
        '_lblDescription
        '
        Me._lblDescription.Location = New System.Drawing.Point(0, 0)
        Me._lblDescription.Name = "_lblDescription"
        Me._lblDescription.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lblDescription.Size = New System.Drawing.Size(335, 52)
        Me._lblDescription.TabIndex = 6
        Me._lblDescription.TabStop = False
        Me._lblDescription.Values.Text = "Please move your mouse accross this dialog to help create" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "randomly generated data. The ran" & _
            "dom data will be used for" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "password salting."
        '
        '_cmdMouseMovements
        '
        Me._cmdMouseMovements.ImageSmall = CType(resources.GetObject("_cmdMouseMovements.ImageSmall"), System.Drawing.Image)
        '
        '_pnlStep1
        '
        Me._pnlStep1.BackColor = System.Drawing.Color.Transparent
        Me._pnlStep1.Controls.Add(Me._lblDecRes)
        Me._pnlStep1.Controls.Add(Me._lblBinRes)
        Me._pnlStep1.Controls.Add(Me._lblHexRes)
        Me._pnlStep1.Controls.Add(Me._lblDec)
        Me._pnlStep1.Controls.Add(Me._lblBits)
        Me._pnlStep1.Controls.Add(Me._lblBin)
        Me._pnlStep1.Controls.Add(Me._lblHex)
        Me._pnlStep1.Controls.Add(Me._pbProgress)
        Me._pnlStep1.Controls.Add(Me._lblDescription)
        Me._pnlStep1.Location = New System.Drawing.Point(79, 23)
        Me._pnlStep1.Name = "_pnlStep1"
        Me._pnlStep1.Size = New System.Drawing.Size(355, 124)
        Me._pnlStep1.TabIndex = 32
        '
        '_lblDecRes
        '
        Me._lblDecRes.Location = New System.Drawing.Point(41, 94)
        Me._lblDecRes.Name = "_lblDecRes"
        Me._lblDecRes.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lblDecRes.Size = New System.Drawing.Size(30, 20)
        Me._lblDecRes.TabIndex = 11
        Me._lblDecRes.TabStop = False
        Me._lblDecRes.Values.Text = "000"
        '
        '_lblBinRes
        '
        Me._lblBinRes.Location = New System.Drawing.Point(41, 80)
        Me._lblBinRes.Name = "_lblBinRes"
        Me._lblBinRes.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lblBinRes.Size = New System.Drawing.Size(64, 20)
        Me._lblBinRes.TabIndex = 10
        Me._lblBinRes.TabStop = False
        Me._lblBinRes.Values.Text = "00000000"
        '
        '_lblHexRes
        '
        Me._lblHexRes.Location = New System.Drawing.Point(41, 66)
        Me._lblHexRes.Name = "_lblHexRes"
        Me._lblHexRes.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lblHexRes.Size = New System.Drawing.Size(36, 20)
        Me._lblHexRes.TabIndex = 14
        Me._lblHexRes.TabStop = False
        Me._lblHexRes.Values.Text = "0xF0"
        '
        '_lblDec
        '
        Me._lblDec.Location = New System.Drawing.Point(0, 94)
        Me._lblDec.Name = "_lblDec"
        Me._lblDec.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lblDec.Size = New System.Drawing.Size(36, 20)
        Me._lblDec.TabIndex = 13
        Me._lblDec.TabStop = False
        Me._lblDec.Values.Text = "DEC:"
        '
        '_lblBits
        '
        Me._lblBits.Location = New System.Drawing.Point(134, 94)
        Me._lblBits.Name = "_lblBits"
        Me._lblBits.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lblBits.Size = New System.Drawing.Size(100, 20)
        Me._lblBits.TabIndex = 12
        Me._lblBits.TabStop = False
        Me._lblBits.Values.Text = "Generated (Bits):"
        '
        '_lblBin
        '
        Me._lblBin.Location = New System.Drawing.Point(0, 80)
        Me._lblBin.Name = "_lblBin"
        Me._lblBin.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lblBin.Size = New System.Drawing.Size(33, 20)
        Me._lblBin.TabIndex = 9
        Me._lblBin.TabStop = False
        Me._lblBin.Values.Text = "BIN:"
        '
        '_lblHex
        '
        Me._lblHex.Location = New System.Drawing.Point(0, 66)
        Me._lblHex.Name = "_lblHex"
        Me._lblHex.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lblHex.Size = New System.Drawing.Size(35, 20)
        Me._lblHex.TabIndex = 8
        Me._lblHex.TabStop = False
        Me._lblHex.Values.Text = "HEX:"
        '
        '_pbProgress
        '
        Me._pbProgress.Location = New System.Drawing.Point(134, 70)
        Me._pbProgress.Name = "_pbProgress"
        Me._pbProgress.Size = New System.Drawing.Size(183, 16)
        Me._pbProgress.TabIndex = 7
        '
        '_pbGradient
        '
        Me._pbGradient.BackgroundImage = CType(resources.GetObject("_pbGradient.BackgroundImage"), System.Drawing.Image)
        Me._pbGradient.Dock = System.Windows.Forms.DockStyle.Top
        Me._pbGradient.Location = New System.Drawing.Point(0, 0)
        Me._pbGradient.Name = "_pbGradient"
        Me._pbGradient.Size = New System.Drawing.Size(446, 10)
        Me._pbGradient.TabIndex = 33
        Me._pbGradient.TabStop = False
        '
        'frmMouseMovement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(446, 204)
        Me.ControlBox = False
        Me.Controls.Add(Me._pbGradient)
        Me.Controls.Add(Me._pnlStep1)
        Me.Controls.Add(Me._pbMouseIcon)
        Me.Controls.Add(Me._pnlBottom)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.GroupBackStyle = CType(54, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.HeaderStyle = ComponentFactory.Krypton.Toolkit.HeaderStyle.Calendar
        Me.Name = "frmMouseMovement"
        Me.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Random Number Generator"
        Me.TextExtra = ""
        CType(Me._pbMouseIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me._pnlBottom.ResumeLayout(False)
        Me._pnlBottom.PerformLayout()
        Me._pnlStep1.ResumeLayout(False)
        Me._pnlStep1.PerformLayout()
        CType(Me._pbGradient, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents _pbMouseIcon As System.Windows.Forms.PictureBox
    Friend WithEvents _pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents _lblDescription As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _pnlStep1 As System.Windows.Forms.Panel
    Friend WithEvents _lblProgress As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _cmdMouseMovements As ComponentFactory.Krypton.Toolkit.KryptonCommand
    Friend WithEvents _pbProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents _lblDecRes As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _lblBinRes As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _lblHexRes As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _lblDec As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _lblBits As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _lblBin As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _lblHex As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _pbGradient As System.Windows.Forms.PictureBox
End Class
