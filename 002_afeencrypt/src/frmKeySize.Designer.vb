<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKeySize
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKeySize))
        Me._lblDescription = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._pbMouseIcon = New System.Windows.Forms.PictureBox()
        Me._pnlBottom = New System.Windows.Forms.Panel()
        Me._btnHelp = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._lblCurrentKeySize = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._numKeySize = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me._lblSetMax = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me._lblSetMin = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        CType(Me._pbMouseIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._pnlBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        '_lblDescription
        '
        Me._lblDescription.Location = New System.Drawing.Point(79, 23)
        Me._lblDescription.Name = "_lblDescription"
        Me._lblDescription.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lblDescription.Size = New System.Drawing.Size(335, 68)
        Me._lblDescription.StateCommon.ShortText.Color1 = System.Drawing.Color.White
        Me._lblDescription.TabIndex = 10
        Me._lblDescription.TabStop = False
        Me._lblDescription.Values.Text = "Please select a value for your keysize. Increasing the keysize" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "will provide mo" & _
            "re cryptographic stregnth. The range and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "availability" & _
            " of keysizes will change based on the cipher" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "specified." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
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
        Me._pbMouseIcon.TabIndex = 8
        Me._pbMouseIcon.TabStop = False
        '
        '_pnlBottom
        '
        Me._pnlBottom.BackColor = System.Drawing.Color.Transparent
        Me._pnlBottom.BackgroundImage = CType(resources.GetObject("_pnlBottom.BackgroundImage"), System.Drawing.Image)
        Me._pnlBottom.Controls.Add(Me._btnHelp)
        Me._pnlBottom.Controls.Add(Me._btnCancel)
        Me._pnlBottom.Controls.Add(Me._btnOK)
        Me._pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._pnlBottom.Location = New System.Drawing.Point(0, 147)
        Me._pnlBottom.Name = "_pnlBottom"
        Me._pnlBottom.Size = New System.Drawing.Size(430, 47)
        Me._pnlBottom.TabIndex = 3
        '
        '_btnHelp
        '
        Me._btnHelp.Location = New System.Drawing.Point(12, 12)
        Me._btnHelp.Name = "_btnHelp"
        Me._btnHelp.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnHelp.Size = New System.Drawing.Size(83, 25)
        Me._btnHelp.TabIndex = 0
        Me._btnHelp.Values.Text = "Help"
        '
        '_btnCancel
        '
        Me._btnCancel.Location = New System.Drawing.Point(335, 12)
        Me._btnCancel.Name = "_btnCancel"
        Me._btnCancel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnCancel.Size = New System.Drawing.Size(83, 25)
        Me._btnCancel.TabIndex = 2
        Me._btnCancel.Values.Text = "Cancel"
        '
        '_btnOK
        '
        Me._btnOK.Location = New System.Drawing.Point(246, 12)
        Me._btnOK.Name = "_btnOK"
        Me._btnOK.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnOK.Size = New System.Drawing.Size(83, 25)
        Me._btnOK.TabIndex = 1
        Me._btnOK.Values.Text = "OK"
        '
        '_lblCurrentKeySize
        '
        Me._lblCurrentKeySize.Location = New System.Drawing.Point(79, 97)
        Me._lblCurrentKeySize.Name = "_lblCurrentKeySize"
        Me._lblCurrentKeySize.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lblCurrentKeySize.Size = New System.Drawing.Size(128, 20)
        Me._lblCurrentKeySize.StateCommon.ShortText.Color1 = System.Drawing.Color.White
        Me._lblCurrentKeySize.TabIndex = 12
        Me._lblCurrentKeySize.TabStop = False
        Me._lblCurrentKeySize.Values.Text = "Current Keysize (Bits):"
        '
        '_numKeySize
        '
        Me._numKeySize.Location = New System.Drawing.Point(213, 97)
        Me._numKeySize.Name = "_numKeySize"
        Me._numKeySize.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._numKeySize.ReadOnly = True
        Me._numKeySize.Size = New System.Drawing.Size(85, 22)
        Me._numKeySize.StateCommon.Border.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._numKeySize.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.[Bottom]) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me._numKeySize.TabIndex = 0
        '
        '_lblSetMax
        '
        Me._lblSetMax.Location = New System.Drawing.Point(305, 96)
        Me._lblSetMax.Name = "_lblSetMax"
        Me._lblSetMax.OverrideNotVisited.ShortText.Color1 = System.Drawing.Color.White
        Me._lblSetMax.OverrideNotVisited.ShortText.Color2 = System.Drawing.Color.White
        Me._lblSetMax.OverridePressed.ShortText.Color1 = System.Drawing.Color.Silver
        Me._lblSetMax.OverridePressed.ShortText.Color2 = System.Drawing.Color.Silver
        Me._lblSetMax.OverrideVisited.ShortText.Color1 = System.Drawing.Color.White
        Me._lblSetMax.OverrideVisited.ShortText.Color2 = System.Drawing.Color.White
        Me._lblSetMax.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lblSetMax.Size = New System.Drawing.Size(34, 20)
        Me._lblSetMax.TabIndex = 1
        Me._lblSetMax.Values.Text = "Max"
        '
        '_lblSetMin
        '
        Me._lblSetMin.Location = New System.Drawing.Point(345, 96)
        Me._lblSetMin.Name = "_lblSetMin"
        Me._lblSetMin.OverrideNotVisited.ShortText.Color1 = System.Drawing.Color.White
        Me._lblSetMin.OverrideNotVisited.ShortText.Color2 = System.Drawing.Color.White
        Me._lblSetMin.OverridePressed.ShortText.Color1 = System.Drawing.Color.Silver
        Me._lblSetMin.OverridePressed.ShortText.Color2 = System.Drawing.Color.Silver
        Me._lblSetMin.OverrideVisited.ShortText.Color1 = System.Drawing.Color.White
        Me._lblSetMin.OverrideVisited.ShortText.Color2 = System.Drawing.Color.White
        Me._lblSetMin.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lblSetMin.Size = New System.Drawing.Size(32, 20)
        Me._lblSetMin.TabIndex = 2
        Me._lblSetMin.Values.Text = "Min"
        '
        'frmKeySize
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.selected
        Me.ClientSize = New System.Drawing.Size(430, 194)
        Me.Controls.Add(Me._lblSetMin)
        Me.Controls.Add(Me._lblSetMax)
        Me.Controls.Add(Me._numKeySize)
        Me.Controls.Add(Me._lblCurrentKeySize)
        Me.Controls.Add(Me._lblDescription)
        Me.Controls.Add(Me._pbMouseIcon)
        Me.Controls.Add(Me._pnlBottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GroupDocument
        Me.HeaderStyle = ComponentFactory.Krypton.Toolkit.HeaderStyle.Form
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmKeySize"
        Me.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Change Key Size"
        CType(Me._pbMouseIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me._pnlBottom.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents _lblDescription As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _pbMouseIcon As System.Windows.Forms.PictureBox
    Friend WithEvents _pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents _lblCurrentKeySize As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _btnHelp As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _numKeySize As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents _lblSetMax As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents _lblSetMin As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
End Class
