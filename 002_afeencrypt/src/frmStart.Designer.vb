Imports System.ComponentModel
Imports ComponentFactory.Krypton.Toolkit

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStart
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStart))
        Me._tmrCountdown = New System.Windows.Forms.Timer(Me.components)
        Me._lblTitle = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._btnBuyNow = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnSerial = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnTrial = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._lblUseCount = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._lblDescription = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._kmRenderSettings = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.SuspendLayout()
        '
        '_tmrCountdown
        '
        Me._tmrCountdown.Interval = 1000
        '
        '_lblTitle
        '
        Me._lblTitle.LabelStyle = CType(8, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me._lblTitle.Location = New System.Drawing.Point(2, 49)
        Me._lblTitle.Name = "_lblTitle"
        Me._lblTitle.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lblTitle.Size = New System.Drawing.Size(298, 38)
        Me._lblTitle.StateNormal.ShortText.Color1 = System.Drawing.Color.White
        Me._lblTitle.StateNormal.ShortText.Color2 = System.Drawing.Color.White
        Me._lblTitle.TabIndex = 0
        Me._lblTitle.TabStop = False
        Me._lblTitle.Values.Text = "Thanks for trying Valnofen® Cryptography Suite. Your" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "free trial has:           u" & _
    "se(s) remaining."
        '
        '_btnBuyNow
        '
        Me._btnBuyNow.Location = New System.Drawing.Point(309, 49)
        Me._btnBuyNow.Name = "_btnBuyNow"
        Me._btnBuyNow.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnBuyNow.Size = New System.Drawing.Size(158, 25)
        Me._btnBuyNow.TabIndex = 3
        Me._btnBuyNow.Values.Text = "Buy Comercial License"
        '
        '_btnSerial
        '
        Me._btnSerial.Location = New System.Drawing.Point(309, 80)
        Me._btnSerial.Name = "_btnSerial"
        Me._btnSerial.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnSerial.Size = New System.Drawing.Size(158, 25)
        Me._btnSerial.TabIndex = 4
        Me._btnSerial.Values.Text = "Register product - Free!"
        '
        '_btnTrial
        '
        Me._btnTrial.Enabled = False
        Me._btnTrial.Location = New System.Drawing.Point(309, 111)
        Me._btnTrial.Name = "_btnTrial"
        Me._btnTrial.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnTrial.Size = New System.Drawing.Size(158, 25)
        Me._btnTrial.TabIndex = 5
        Me._btnTrial.Values.Text = "Wait...(5)"
        '
        '_lblUseCount
        '
        Me._lblUseCount.LabelStyle = CType(8, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me._lblUseCount.Location = New System.Drawing.Point(78, 65)
        Me._lblUseCount.Name = "_lblUseCount"
        Me._lblUseCount.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lblUseCount.Size = New System.Drawing.Size(34, 22)
        Me._lblUseCount.StateNormal.ShortText.Color1 = System.Drawing.Color.White
        Me._lblUseCount.StateNormal.ShortText.Color2 = System.Drawing.Color.White
        Me._lblUseCount.TabIndex = 1
        Me._lblUseCount.TabStop = False
        Me._lblUseCount.Values.Text = "30"
        '
        '_lblDescription
        '
        Me._lblDescription.LabelStyle = CType(8, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me._lblDescription.Location = New System.Drawing.Point(9, 93)
        Me._lblDescription.Name = "_lblDescription"
        Me._lblDescription.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lblDescription.Size = New System.Drawing.Size(295, 38)
        Me._lblDescription.StateNormal.ShortText.Color1 = System.Drawing.Color.White
        Me._lblDescription.StateNormal.ShortText.Color2 = System.Drawing.Color.White
        Me._lblDescription.TabIndex = 2
        Me._lblDescription.TabStop = False
        Me._lblDescription.Values.Text = "When your product usage expires you will need to" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "register the product with" & _
    " your user account."
        '
        '_kmRenderSettings
        '
        Me._kmRenderSettings.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2010Black
        '
        'frmStart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.selected
        Me.ClientSize = New System.Drawing.Size(479, 148)
        Me.Controls.Add(Me._lblDescription)
        Me.Controls.Add(Me._lblUseCount)
        Me.Controls.Add(Me._btnTrial)
        Me.Controls.Add(Me._btnSerial)
        Me.Controls.Add(Me._btnBuyNow)
        Me.Controls.Add(Me._lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.GroupBackStyle = CType(54, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.HeaderStyle = CType(5, ComponentFactory.Krypton.Toolkit.HeaderStyle)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmStart"
        Me.Opacity = 0R
        Me.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TextExtra = "Registration Required"
        Me.TopMost = True
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents _tmrCountdown As System.Windows.Forms.Timer
    Friend WithEvents _lblTitle As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _btnBuyNow As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnSerial As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnTrial As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _lblUseCount As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _lblDescription As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _kmRenderSettings As ComponentFactory.Krypton.Toolkit.KryptonManager
End Class
