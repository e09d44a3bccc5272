<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
        Me._kmRenderSettings = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me._pbLogo = New System.Windows.Forms.PictureBox()
        Me._pbLine1 = New System.Windows.Forms.PictureBox()
        Me._lblProductName = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblProductVersion = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblBuildNumber = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblVisualCrap = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me._gbSelect = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me._lnkCreateAccount = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me._lnkRegister = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me._lblLine3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblLine2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblLine1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._pnlBottom = New System.Windows.Forms.Panel()
        Me._btnCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._lblCopyrightNotice = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblDisclaimer = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._pbLine2 = New System.Windows.Forms.PictureBox()
        Me._lblNoobDesign = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._tmr = New System.Windows.Forms.Timer(Me.components)
        CType(Me._pbLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._pbLine1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._gbSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._gbSelect.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._gbSelect.Panel.SuspendLayout()
        Me._gbSelect.SuspendLayout()
        Me._pnlBottom.SuspendLayout()
        CType(Me._pbLine2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_kmRenderSettings
        '
        Me._kmRenderSettings.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2010Black
        '
        '_pbLogo
        '
        Me._pbLogo.BackColor = System.Drawing.Color.Transparent
        Me._pbLogo.Image = CType(resources.GetObject("_pbLogo.Image"), System.Drawing.Image)
        Me._pbLogo.Location = New System.Drawing.Point(12, -2)
        Me._pbLogo.Name = "_pbLogo"
        Me._pbLogo.Size = New System.Drawing.Size(32, 32)
        Me._pbLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me._pbLogo.TabIndex = 24
        Me._pbLogo.TabStop = False
        '
        '_pbLine1
        '
        Me._pbLine1.BackColor = System.Drawing.Color.Transparent
        Me._pbLine1.Image = CType(resources.GetObject("_pbLine1.Image"), System.Drawing.Image)
        Me._pbLine1.Location = New System.Drawing.Point(12, 51)
        Me._pbLine1.Name = "_pbLine1"
        Me._pbLine1.Size = New System.Drawing.Size(288, 11)
        Me._pbLine1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me._pbLine1.TabIndex = 27
        Me._pbLine1.TabStop = False
        '
        '_lblProductName
        '
        Me._lblProductName.LabelStyle = CType(1, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me._lblProductName.Location = New System.Drawing.Point(50, -3)
        Me._lblProductName.Name = "_lblProductName"
        Me._lblProductName.Size = New System.Drawing.Size(174, 20)
        Me._lblProductName.StateCommon.ShortText.Color1 = System.Drawing.Color.White
        Me._lblProductName.TabIndex = 33
        Me._lblProductName.Values.Text = "Valnofen® Cryptography Suite"
        '
        '_lblProductVersion
        '
        Me._lblProductVersion.Location = New System.Drawing.Point(49, 11)
        Me._lblProductVersion.Name = "_lblProductVersion"
        Me._lblProductVersion.Size = New System.Drawing.Size(51, 20)
        Me._lblProductVersion.StateCommon.ShortText.Color1 = System.Drawing.Color.White
        Me._lblProductVersion.TabIndex = 34
        Me._lblProductVersion.Values.Text = "v4.0.0.0"
        '
        '_lblBuildNumber
        '
        Me._lblBuildNumber.Location = New System.Drawing.Point(49, 25)
        Me._lblBuildNumber.Name = "_lblBuildNumber"
        Me._lblBuildNumber.Size = New System.Drawing.Size(69, 20)
        Me._lblBuildNumber.StateCommon.ShortText.Color1 = System.Drawing.Color.White
        Me._lblBuildNumber.TabIndex = 35
        Me._lblBuildNumber.Values.Text = "Build# 207"
        '
        '_lblVisualCrap
        '
        Me._lblVisualCrap.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblVisualCrap.Location = New System.Drawing.Point(128, 170)
        Me._lblVisualCrap.Name = "_lblVisualCrap"
        Me._lblVisualCrap.OverrideNotVisited.ShortText.Color1 = System.Drawing.Color.White
        Me._lblVisualCrap.OverrideNotVisited.ShortText.Color2 = System.Drawing.Color.White
        Me._lblVisualCrap.OverridePressed.ShortText.Color1 = System.Drawing.Color.Silver
        Me._lblVisualCrap.OverridePressed.ShortText.Color2 = System.Drawing.Color.Silver
        Me._lblVisualCrap.OverrideVisited.ShortText.Color1 = System.Drawing.Color.White
        Me._lblVisualCrap.OverrideVisited.ShortText.Color2 = System.Drawing.Color.White
        Me._lblVisualCrap.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lblVisualCrap.Size = New System.Drawing.Size(172, 20)
        Me._lblVisualCrap.TabIndex = 45
        Me._lblVisualCrap.Values.Text = "http://www.visualpharm.com/"
        '
        '_gbSelect
        '
        Me._gbSelect.CaptionStyle = CType(2, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me._gbSelect.GroupBackStyle = CType(2, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me._gbSelect.GroupBorderStyle = CType(6, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me._gbSelect.Location = New System.Drawing.Point(12, 68)
        Me._gbSelect.Name = "_gbSelect"
        Me._gbSelect.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        '
        '_gbSelect.Panel
        '
        Me._gbSelect.Panel.Controls.Add(Me._lnkCreateAccount)
        Me._gbSelect.Panel.Controls.Add(Me._lnkRegister)
        Me._gbSelect.Panel.Controls.Add(Me._lblLine3)
        Me._gbSelect.Panel.Controls.Add(Me._lblLine2)
        Me._gbSelect.Panel.Controls.Add(Me._lblLine1)
        Me._gbSelect.Size = New System.Drawing.Size(288, 96)
        Me._gbSelect.StateCommon.Content.LongText.Color1 = System.Drawing.Color.White
        Me._gbSelect.StateCommon.Content.LongText.Color2 = System.Drawing.Color.White
        Me._gbSelect.StateCommon.Content.ShortText.Color1 = System.Drawing.Color.White
        Me._gbSelect.StateCommon.Content.ShortText.Color2 = System.Drawing.Color.White
        Me._gbSelect.TabIndex = 48
        Me._gbSelect.Text = "Caption"
        Me._gbSelect.Values.Description = "Registration Information"
        '
        '_lnkCreateAccount
        '
        Me._lnkCreateAccount.Cursor = System.Windows.Forms.Cursors.Default
        Me._lnkCreateAccount.Location = New System.Drawing.Point(4, 35)
        Me._lnkCreateAccount.Name = "_lnkCreateAccount"
        Me._lnkCreateAccount.OverrideNotVisited.ShortText.Color1 = System.Drawing.Color.White
        Me._lnkCreateAccount.OverrideNotVisited.ShortText.Color2 = System.Drawing.Color.White
        Me._lnkCreateAccount.OverridePressed.ShortText.Color1 = System.Drawing.Color.Silver
        Me._lnkCreateAccount.OverridePressed.ShortText.Color2 = System.Drawing.Color.Silver
        Me._lnkCreateAccount.OverrideVisited.ShortText.Color1 = System.Drawing.Color.White
        Me._lnkCreateAccount.OverrideVisited.ShortText.Color2 = System.Drawing.Color.White
        Me._lnkCreateAccount.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lnkCreateAccount.Size = New System.Drawing.Size(141, 20)
        Me._lnkCreateAccount.TabIndex = 52
        Me._lnkCreateAccount.Values.Text = "Create Valnofen® Account"
        '
        '_lnkRegister
        '
        Me._lnkRegister.Cursor = System.Windows.Forms.Cursors.Default
        Me._lnkRegister.Location = New System.Drawing.Point(3, 19)
        Me._lnkRegister.Name = "_lnkRegister"
        Me._lnkRegister.OverrideNotVisited.ShortText.Color1 = System.Drawing.Color.White
        Me._lnkRegister.OverrideNotVisited.ShortText.Color2 = System.Drawing.Color.White
        Me._lnkRegister.OverridePressed.ShortText.Color1 = System.Drawing.Color.Silver
        Me._lnkRegister.OverridePressed.ShortText.Color2 = System.Drawing.Color.Silver
        Me._lnkRegister.OverrideVisited.ShortText.Color1 = System.Drawing.Color.White
        Me._lnkRegister.OverrideVisited.ShortText.Color2 = System.Drawing.Color.White
        Me._lnkRegister.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lnkRegister.Size = New System.Drawing.Size(101, 20)
        Me._lnkRegister.TabIndex = 51
        Me._lnkRegister.Values.Text = "Register Product"
        Me._lnkRegister.Visible = False
        '
        '_lblLine3
        '
        Me._lblLine3.Location = New System.Drawing.Point(3, 35)
        Me._lblLine3.Name = "_lblLine3"
        Me._lblLine3.Size = New System.Drawing.Size(171, 20)
        Me._lblLine3.StateCommon.ShortText.Color1 = System.Drawing.Color.White
        Me._lblLine3.TabIndex = 50
        Me._lblLine3.Values.Text = "XXXXX-XXXXX-XXXXX-XXXXX"
        '
        '_lblLine2
        '
        Me._lblLine2.Location = New System.Drawing.Point(3, 19)
        Me._lblLine2.Name = "_lblLine2"
        Me._lblLine2.Size = New System.Drawing.Size(124, 20)
        Me._lblLine2.StateCommon.ShortText.Color1 = System.Drawing.Color.White
        Me._lblLine2.TabIndex = 49
        Me._lblLine2.Values.Text = "email@example.com"
        '
        '_lblLine1
        '
        Me._lblLine1.Location = New System.Drawing.Point(3, 3)
        Me._lblLine1.Name = "_lblLine1"
        Me._lblLine1.Size = New System.Drawing.Size(53, 20)
        Me._lblLine1.StateCommon.ShortText.Color1 = System.Drawing.Color.White
        Me._lblLine1.TabIndex = 48
        Me._lblLine1.Values.Text = "first last"
        '
        '_pnlBottom
        '
        Me._pnlBottom.BackColor = System.Drawing.Color.Transparent
        Me._pnlBottom.Controls.Add(Me._btnCancel)
        Me._pnlBottom.Controls.Add(Me._btnOK)
        Me._pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._pnlBottom.Location = New System.Drawing.Point(0, 331)
        Me._pnlBottom.Name = "_pnlBottom"
        Me._pnlBottom.Size = New System.Drawing.Size(322, 47)
        Me._pnlBottom.TabIndex = 49
        '
        '_btnCancel
        '
        Me._btnCancel.Location = New System.Drawing.Point(227, 12)
        Me._btnCancel.Name = "_btnCancel"
        Me._btnCancel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnCancel.Size = New System.Drawing.Size(83, 25)
        Me._btnCancel.TabIndex = 2
        Me._btnCancel.Values.Text = "Close"
        '
        '_btnOK
        '
        Me._btnOK.Location = New System.Drawing.Point(138, 12)
        Me._btnOK.Name = "_btnOK"
        Me._btnOK.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnOK.Size = New System.Drawing.Size(83, 25)
        Me._btnOK.TabIndex = 1
        Me._btnOK.Values.Text = "Update..."
        '
        '_lblCopyrightNotice
        '
        Me._lblCopyrightNotice.Location = New System.Drawing.Point(17, 213)
        Me._lblCopyrightNotice.Name = "_lblCopyrightNotice"
        Me._lblCopyrightNotice.Size = New System.Drawing.Size(253, 36)
        Me._lblCopyrightNotice.StateCommon.ShortText.Color1 = System.Drawing.Color.White
        Me._lblCopyrightNotice.TabIndex = 50
        Me._lblCopyrightNotice.Values.Text = "Copyright © 2014 Valnofen® Data Security Inc." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "All rights reserved."
        '
        '_lblDisclaimer
        '
        Me._lblDisclaimer.Location = New System.Drawing.Point(17, 255)
        Me._lblDisclaimer.Name = "_lblDisclaimer"
        Me._lblDisclaimer.Size = New System.Drawing.Size(276, 68)
        Me._lblDisclaimer.StateCommon.ShortText.Color1 = System.Drawing.Color.White
        Me._lblDisclaimer.TabIndex = 51
        Me._lblDisclaimer.Values.Text = "This software is protected by Canadian and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "international intellectual property laws, in" & _
    "cluding" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "but not limited to copyright, trade marks, a" & _
    "nd" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "patents."
        '
        '_pbLine2
        '
        Me._pbLine2.BackColor = System.Drawing.Color.Transparent
        Me._pbLine2.Image = CType(resources.GetObject("_pbLine2.Image"), System.Drawing.Image)
        Me._pbLine2.Location = New System.Drawing.Point(17, 196)
        Me._pbLine2.Name = "_pbLine2"
        Me._pbLine2.Size = New System.Drawing.Size(288, 11)
        Me._pbLine2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me._pbLine2.TabIndex = 52
        Me._pbLine2.TabStop = False
        '
        '_lblNoobDesign
        '
        Me._lblNoobDesign.Location = New System.Drawing.Point(17, 170)
        Me._lblNoobDesign.Name = "_lblNoobDesign"
        Me._lblNoobDesign.Size = New System.Drawing.Size(96, 20)
        Me._lblNoobDesign.StateCommon.ShortText.Color1 = System.Drawing.Color.White
        Me._lblNoobDesign.TabIndex = 53
        Me._lblNoobDesign.Values.Text = "Graphic Design:"
        '
        '_tmr
        '
        Me._tmr.Interval = 4000
        '
        'frmAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(322, 378)
        Me.Controls.Add(Me._lblNoobDesign)
        Me.Controls.Add(Me._pbLine2)
        Me.Controls.Add(Me._lblCopyrightNotice)
        Me.Controls.Add(Me._lblDisclaimer)
        Me.Controls.Add(Me._pnlBottom)
        Me.Controls.Add(Me._gbSelect)
        Me.Controls.Add(Me._lblVisualCrap)
        Me.Controls.Add(Me._lblBuildNumber)
        Me.Controls.Add(Me._lblProductVersion)
        Me.Controls.Add(Me._lblProductName)
        Me.Controls.Add(Me._pbLogo)
        Me.Controls.Add(Me._pbLine1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.GroupBackStyle = CType(54, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.HeaderStyle = CType(5, ComponentFactory.Krypton.Toolkit.HeaderStyle)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me._pbLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._pbLine1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._gbSelect.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me._gbSelect.Panel.ResumeLayout(False)
        Me._gbSelect.Panel.PerformLayout()
        CType(Me._gbSelect, System.ComponentModel.ISupportInitialize).EndInit()
        Me._gbSelect.ResumeLayout(False)
        Me._pnlBottom.ResumeLayout(False)
        CType(Me._pbLine2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents _kmRenderSettings As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents _pbLogo As System.Windows.Forms.PictureBox
    Friend WithEvents _pbLine1 As System.Windows.Forms.PictureBox
    Friend WithEvents _lblProductName As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _lblProductVersion As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _lblBuildNumber As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _lblVisualCrap As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents _gbSelect As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents _lblLine1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents _btnCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _lblCopyrightNotice As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _lblDisclaimer As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _pbLine2 As System.Windows.Forms.PictureBox
    Friend WithEvents _lblNoobDesign As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _tmr As System.Windows.Forms.Timer
    Friend WithEvents _lblLine3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _lblLine2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _lnkRegister As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents _lnkCreateAccount As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
End Class
