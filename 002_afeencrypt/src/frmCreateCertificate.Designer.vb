<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreateCertificate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCreateCertificate))
        Me._txtName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me._txtEmail = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me._lblName = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblEmail = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblOutput = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._txtOutput = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me._bsaBrowse = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me._cmdBrowse = New ComponentFactory.Krypton.Toolkit.KryptonCommand()
        Me._pnlTop = New System.Windows.Forms.Panel()
        Me._lblHeader = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._pbIcon = New System.Windows.Forms.PictureBox()
        Me._lblDescription = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._pnlBottom = New System.Windows.Forms.Panel()
        Me._btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._pbGradient = New System.Windows.Forms.PictureBox()
        Me._pnlTop.SuspendLayout()
        CType(Me._pbIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._pnlBottom.SuspendLayout()
        CType(Me._pbGradient, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_txtName
        '
        Me._txtName.BackColor = System.Drawing.SystemColors.Window
        Me._txtName.Location = New System.Drawing.Point(122, 174)
        Me._txtName.Multiline = True
        Me._txtName.Name = "_txtName"
        Me._txtName.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me._txtName.Size = New System.Drawing.Size(311, 26)
        Me._txtName.TabIndex = 7
        '
        '_txtEmail
        '
        Me._txtEmail.BackColor = System.Drawing.SystemColors.Window
        Me._txtEmail.Location = New System.Drawing.Point(122, 142)
        Me._txtEmail.Multiline = True
        Me._txtEmail.Name = "_txtEmail"
        Me._txtEmail.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me._txtEmail.Size = New System.Drawing.Size(311, 26)
        Me._txtEmail.TabIndex = 5
        '
        '_lblName
        '
        Me._lblName.Location = New System.Drawing.Point(12, 180)
        Me._lblName.Name = "_lblName"
        Me._lblName.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._lblName.Size = New System.Drawing.Size(104, 20)
        Me._lblName.TabIndex = 6
        Me._lblName.Values.Text = "Name (First Last):"
        '
        '_lblEmail
        '
        Me._lblEmail.Location = New System.Drawing.Point(12, 148)
        Me._lblEmail.Name = "_lblEmail"
        Me._lblEmail.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._lblEmail.Size = New System.Drawing.Size(82, 20)
        Me._lblEmail.TabIndex = 4
        Me._lblEmail.Values.Text = "Email Adress:"
        '
        '_lblOutput
        '
        Me._lblOutput.Location = New System.Drawing.Point(12, 97)
        Me._lblOutput.Name = "_lblOutput"
        Me._lblOutput.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._lblOutput.Size = New System.Drawing.Size(68, 20)
        Me._lblOutput.TabIndex = 1
        Me._lblOutput.Values.Text = "Certificate:"
        '
        '_txtOutput
        '
        Me._txtOutput.BackColor = System.Drawing.SystemColors.Window
        Me._txtOutput.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me._bsaBrowse})
        Me._txtOutput.Location = New System.Drawing.Point(122, 94)
        Me._txtOutput.Name = "_txtOutput"
        Me._txtOutput.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me._txtOutput.ReadOnly = True
        Me._txtOutput.Size = New System.Drawing.Size(311, 26)
        Me._txtOutput.TabIndex = 2
        Me._txtOutput.TabStop = False
        '
        '_bsaBrowse
        '
        Me._bsaBrowse.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[False]
        Me._bsaBrowse.KryptonCommand = Me._cmdBrowse
        Me._bsaBrowse.UniqueName = "4137710309414287928CFFFA6E1CF218"
        '
        '_cmdBrowse
        '
        Me._cmdBrowse.Text = "Browse..."
        '
        '_pnlTop
        '
        Me._pnlTop.BackColor = System.Drawing.SystemColors.Control
        Me._pnlTop.BackgroundImage = Global.afe_encrypt.My.Resources.Resources.selected
        Me._pnlTop.Controls.Add(Me._lblHeader)
        Me._pnlTop.Controls.Add(Me._pbIcon)
        Me._pnlTop.Controls.Add(Me._lblDescription)
        Me._pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me._pnlTop.Location = New System.Drawing.Point(0, 0)
        Me._pnlTop.Name = "_pnlTop"
        Me._pnlTop.Size = New System.Drawing.Size(445, 60)
        Me._pnlTop.TabIndex = 9
        '
        '_lblHeader
        '
        Me._lblHeader.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me._lblHeader.Location = New System.Drawing.Point(39, -5)
        Me._lblHeader.Name = "_lblHeader"
        Me._lblHeader.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._lblHeader.Size = New System.Drawing.Size(159, 20)
        Me._lblHeader.TabIndex = 0
        Me._lblHeader.Values.Text = "Create Signing Certificate"
        '
        '_pbIcon
        '
        Me._pbIcon.BackColor = System.Drawing.Color.Transparent
        Me._pbIcon.BackgroundImage = CType(resources.GetObject("_pbIcon.BackgroundImage"), System.Drawing.Image)
        Me._pbIcon.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me._pbIcon.Location = New System.Drawing.Point(5, 0)
        Me._pbIcon.Name = "_pbIcon"
        Me._pbIcon.Size = New System.Drawing.Size(24, 24)
        Me._pbIcon.TabIndex = 4
        Me._pbIcon.TabStop = False
        '
        '_lblDescription
        '
        Me._lblDescription.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me._lblDescription.Location = New System.Drawing.Point(60, 11)
        Me._lblDescription.Name = "_lblDescription"
        Me._lblDescription.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me._lblDescription.Size = New System.Drawing.Size(354, 20)
        Me._lblDescription.TabIndex = 1
        Me._lblDescription.Values.Text = "Specify the parameters of the certificate to sign encrypted files."
        '
        '_pnlBottom
        '
        Me._pnlBottom.BackColor = System.Drawing.SystemColors.Control
        Me._pnlBottom.BackgroundImage = CType(resources.GetObject("_pnlBottom.BackgroundImage"), System.Drawing.Image)
        Me._pnlBottom.Controls.Add(Me._btnOK)
        Me._pnlBottom.Controls.Add(Me._btnCancel)
        Me._pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._pnlBottom.Location = New System.Drawing.Point(0, 232)
        Me._pnlBottom.Name = "_pnlBottom"
        Me._pnlBottom.Size = New System.Drawing.Size(445, 47)
        Me._pnlBottom.TabIndex = 8
        '
        '_btnOK
        '
        Me._btnOK.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me._btnOK.Enabled = False
        Me._btnOK.Location = New System.Drawing.Point(237, 12)
        Me._btnOK.Name = "_btnOK"
        Me._btnOK.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me._btnOK.Size = New System.Drawing.Size(107, 25)
        Me._btnOK.TabIndex = 0
        Me._btnOK.Values.Text = "Create Certificate"
        '
        '_btnCancel
        '
        Me._btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me._btnCancel.Location = New System.Drawing.Point(350, 12)
        Me._btnCancel.Name = "_btnCancel"
        Me._btnCancel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me._btnCancel.Size = New System.Drawing.Size(83, 25)
        Me._btnCancel.TabIndex = 1
        Me._btnCancel.Values.Text = "Cancel"
        '
        '_pbGradient
        '
        Me._pbGradient.BackgroundImage = CType(resources.GetObject("_pbGradient.BackgroundImage"), System.Drawing.Image)
        Me._pbGradient.Dock = System.Windows.Forms.DockStyle.Top
        Me._pbGradient.Location = New System.Drawing.Point(0, 60)
        Me._pbGradient.Name = "_pbGradient"
        Me._pbGradient.Size = New System.Drawing.Size(445, 10)
        Me._pbGradient.TabIndex = 12
        Me._pbGradient.TabStop = False
        '
        'frmCreateCertificate
        '
        Me.AcceptButton = Me._btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(445, 279)
        Me.Controls.Add(Me._pbGradient)
        Me.Controls.Add(Me._pnlTop)
        Me.Controls.Add(Me._txtName)
        Me.Controls.Add(Me._txtEmail)
        Me.Controls.Add(Me._lblName)
        Me.Controls.Add(Me._lblEmail)
        Me.Controls.Add(Me._lblOutput)
        Me.Controls.Add(Me._txtOutput)
        Me.Controls.Add(Me._pnlBottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GroupPanelCustom2
        Me.HeaderStyle = ComponentFactory.Krypton.Toolkit.HeaderStyle.Calendar
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCreateCertificate"
        Me.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me._pnlTop.ResumeLayout(False)
        Me._pnlTop.PerformLayout()
        CType(Me._pbIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me._pnlBottom.ResumeLayout(False)
        CType(Me._pbGradient, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

End Sub
    Friend WithEvents _pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents _btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _txtName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents _txtEmail As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents _lblName As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _lblEmail As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _lblOutput As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _txtOutput As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents _pnlTop As System.Windows.Forms.Panel
    Friend WithEvents _lblDescription As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _lblHeader As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _bsaBrowse As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents _cmdBrowse As ComponentFactory.Krypton.Toolkit.KryptonCommand
    Friend WithEvents _pbIcon As System.Windows.Forms.PictureBox
    Friend WithEvents _pbGradient As System.Windows.Forms.PictureBox
End Class
