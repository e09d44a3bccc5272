<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOSK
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOSK))
        Me._btnKeyQ = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeyW = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeyE = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeyR = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeyT = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeyY = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeyU = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeyI = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeyO = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeyP = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeySquareBracketR = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeySquareBracketL = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeyEMark = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeySemiColon = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeyL = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeyK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeyJ = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeyH = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeyG = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeyF = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeyD = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeyS = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeyA = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeyBackSlash = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeyAcute = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKey1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKey3 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKey2 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKey4 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKey5 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKey6 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKey7 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKey8 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKey9 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKey0 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeyDash = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeyEquals = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeyBksp = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeyRShift = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeySlash = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeyPeriod = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeyComma = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeyM = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeyN = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeyB = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeyV = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeyC = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeyX = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeyZ = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeySpace = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._chkDisplayPassword = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me._btnCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._btnKeyLShift = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me._pnlBottom = New System.Windows.Forms.Panel()
        Me._lnkWebsite = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me._lblAbout = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me._txtPassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me._pnlBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        '_btnKeyQ
        '
        Me._btnKeyQ.Location = New System.Drawing.Point(66, 94)
        Me._btnKeyQ.Name = "_btnKeyQ"
        Me._btnKeyQ.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeyQ.Size = New System.Drawing.Size(28, 24)
        Me._btnKeyQ.TabIndex = 20
        Me._btnKeyQ.TabStop = False
        Me._btnKeyQ.Values.Text = "q"
        '
        '_btnKeyW
        '
        Me._btnKeyW.Location = New System.Drawing.Point(100, 94)
        Me._btnKeyW.Name = "_btnKeyW"
        Me._btnKeyW.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeyW.Size = New System.Drawing.Size(28, 24)
        Me._btnKeyW.TabIndex = 21
        Me._btnKeyW.TabStop = False
        Me._btnKeyW.Values.Text = "w"
        '
        '_btnKeyE
        '
        Me._btnKeyE.Location = New System.Drawing.Point(134, 94)
        Me._btnKeyE.Name = "_btnKeyE"
        Me._btnKeyE.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeyE.Size = New System.Drawing.Size(28, 24)
        Me._btnKeyE.TabIndex = 22
        Me._btnKeyE.TabStop = False
        Me._btnKeyE.Values.Text = "e"
        '
        '_btnKeyR
        '
        Me._btnKeyR.Location = New System.Drawing.Point(168, 94)
        Me._btnKeyR.Name = "_btnKeyR"
        Me._btnKeyR.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeyR.Size = New System.Drawing.Size(28, 24)
        Me._btnKeyR.TabIndex = 23
        Me._btnKeyR.TabStop = False
        Me._btnKeyR.Values.Text = "r"
        '
        '_btnKeyT
        '
        Me._btnKeyT.Location = New System.Drawing.Point(202, 94)
        Me._btnKeyT.Name = "_btnKeyT"
        Me._btnKeyT.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeyT.Size = New System.Drawing.Size(28, 24)
        Me._btnKeyT.TabIndex = 24
        Me._btnKeyT.TabStop = False
        Me._btnKeyT.Values.Text = "t"
        '
        '_btnKeyY
        '
        Me._btnKeyY.Location = New System.Drawing.Point(236, 94)
        Me._btnKeyY.Name = "_btnKeyY"
        Me._btnKeyY.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeyY.Size = New System.Drawing.Size(28, 24)
        Me._btnKeyY.TabIndex = 25
        Me._btnKeyY.TabStop = False
        Me._btnKeyY.Values.Text = "y"
        '
        '_btnKeyU
        '
        Me._btnKeyU.Location = New System.Drawing.Point(270, 94)
        Me._btnKeyU.Name = "_btnKeyU"
        Me._btnKeyU.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeyU.Size = New System.Drawing.Size(28, 24)
        Me._btnKeyU.TabIndex = 26
        Me._btnKeyU.TabStop = False
        Me._btnKeyU.Values.Text = "u"
        '
        '_btnKeyI
        '
        Me._btnKeyI.Location = New System.Drawing.Point(304, 94)
        Me._btnKeyI.Name = "_btnKeyI"
        Me._btnKeyI.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeyI.Size = New System.Drawing.Size(28, 24)
        Me._btnKeyI.TabIndex = 27
        Me._btnKeyI.TabStop = False
        Me._btnKeyI.Values.Text = "i"
        '
        '_btnKeyO
        '
        Me._btnKeyO.Location = New System.Drawing.Point(338, 94)
        Me._btnKeyO.Name = "_btnKeyO"
        Me._btnKeyO.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeyO.Size = New System.Drawing.Size(28, 24)
        Me._btnKeyO.TabIndex = 28
        Me._btnKeyO.TabStop = False
        Me._btnKeyO.Values.Text = "o"
        '
        '_btnKeyP
        '
        Me._btnKeyP.Location = New System.Drawing.Point(372, 94)
        Me._btnKeyP.Name = "_btnKeyP"
        Me._btnKeyP.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeyP.Size = New System.Drawing.Size(28, 24)
        Me._btnKeyP.TabIndex = 29
        Me._btnKeyP.TabStop = False
        Me._btnKeyP.Values.Text = "p"
        '
        '_btnKeySquareBracketR
        '
        Me._btnKeySquareBracketR.Location = New System.Drawing.Point(440, 95)
        Me._btnKeySquareBracketR.Name = "_btnKeySquareBracketR"
        Me._btnKeySquareBracketR.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeySquareBracketR.Size = New System.Drawing.Size(28, 24)
        Me._btnKeySquareBracketR.TabIndex = 31
        Me._btnKeySquareBracketR.TabStop = False
        Me._btnKeySquareBracketR.Values.Text = "]"
        '
        '_btnKeySquareBracketL
        '
        Me._btnKeySquareBracketL.Location = New System.Drawing.Point(406, 95)
        Me._btnKeySquareBracketL.Name = "_btnKeySquareBracketL"
        Me._btnKeySquareBracketL.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeySquareBracketL.Size = New System.Drawing.Size(28, 24)
        Me._btnKeySquareBracketL.TabIndex = 30
        Me._btnKeySquareBracketL.TabStop = False
        Me._btnKeySquareBracketL.Values.Text = "["
        '
        '_btnKeyEMark
        '
        Me._btnKeyEMark.Location = New System.Drawing.Point(425, 124)
        Me._btnKeyEMark.Name = "_btnKeyEMark"
        Me._btnKeyEMark.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeyEMark.Size = New System.Drawing.Size(28, 24)
        Me._btnKeyEMark.TabIndex = 45
        Me._btnKeyEMark.TabStop = False
        Me._btnKeyEMark.Values.Text = "'"
        '
        '_btnKeySemiColon
        '
        Me._btnKeySemiColon.Location = New System.Drawing.Point(391, 124)
        Me._btnKeySemiColon.Name = "_btnKeySemiColon"
        Me._btnKeySemiColon.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeySemiColon.Size = New System.Drawing.Size(28, 24)
        Me._btnKeySemiColon.TabIndex = 44
        Me._btnKeySemiColon.TabStop = False
        Me._btnKeySemiColon.Values.Text = ";"
        '
        '_btnKeyL
        '
        Me._btnKeyL.Location = New System.Drawing.Point(357, 124)
        Me._btnKeyL.Name = "_btnKeyL"
        Me._btnKeyL.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeyL.Size = New System.Drawing.Size(28, 24)
        Me._btnKeyL.TabIndex = 43
        Me._btnKeyL.TabStop = False
        Me._btnKeyL.Values.Text = "l"
        '
        '_btnKeyK
        '
        Me._btnKeyK.Location = New System.Drawing.Point(323, 124)
        Me._btnKeyK.Name = "_btnKeyK"
        Me._btnKeyK.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeyK.Size = New System.Drawing.Size(28, 24)
        Me._btnKeyK.TabIndex = 42
        Me._btnKeyK.TabStop = False
        Me._btnKeyK.Values.Text = "k"
        '
        '_btnKeyJ
        '
        Me._btnKeyJ.Location = New System.Drawing.Point(289, 124)
        Me._btnKeyJ.Name = "_btnKeyJ"
        Me._btnKeyJ.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeyJ.Size = New System.Drawing.Size(28, 24)
        Me._btnKeyJ.TabIndex = 41
        Me._btnKeyJ.TabStop = False
        Me._btnKeyJ.Values.Text = "j"
        '
        '_btnKeyH
        '
        Me._btnKeyH.Location = New System.Drawing.Point(255, 124)
        Me._btnKeyH.Name = "_btnKeyH"
        Me._btnKeyH.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeyH.Size = New System.Drawing.Size(28, 24)
        Me._btnKeyH.TabIndex = 40
        Me._btnKeyH.TabStop = False
        Me._btnKeyH.Values.Text = "h"
        '
        '_btnKeyG
        '
        Me._btnKeyG.Location = New System.Drawing.Point(221, 124)
        Me._btnKeyG.Name = "_btnKeyG"
        Me._btnKeyG.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeyG.Size = New System.Drawing.Size(28, 24)
        Me._btnKeyG.TabIndex = 39
        Me._btnKeyG.TabStop = False
        Me._btnKeyG.Values.Text = "g"
        '
        '_btnKeyF
        '
        Me._btnKeyF.Location = New System.Drawing.Point(187, 124)
        Me._btnKeyF.Name = "_btnKeyF"
        Me._btnKeyF.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeyF.Size = New System.Drawing.Size(28, 24)
        Me._btnKeyF.TabIndex = 38
        Me._btnKeyF.TabStop = False
        Me._btnKeyF.Values.Text = "f"
        '
        '_btnKeyD
        '
        Me._btnKeyD.Location = New System.Drawing.Point(153, 124)
        Me._btnKeyD.Name = "_btnKeyD"
        Me._btnKeyD.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeyD.Size = New System.Drawing.Size(28, 24)
        Me._btnKeyD.TabIndex = 37
        Me._btnKeyD.TabStop = False
        Me._btnKeyD.Values.Text = "d"
        '
        '_btnKeyS
        '
        Me._btnKeyS.Location = New System.Drawing.Point(119, 124)
        Me._btnKeyS.Name = "_btnKeyS"
        Me._btnKeyS.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeyS.Size = New System.Drawing.Size(28, 24)
        Me._btnKeyS.TabIndex = 36
        Me._btnKeyS.TabStop = False
        Me._btnKeyS.Values.Text = "s"
        '
        '_btnKeyA
        '
        Me._btnKeyA.Location = New System.Drawing.Point(85, 124)
        Me._btnKeyA.Name = "_btnKeyA"
        Me._btnKeyA.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeyA.Size = New System.Drawing.Size(28, 24)
        Me._btnKeyA.TabIndex = 35
        Me._btnKeyA.TabStop = False
        Me._btnKeyA.Values.Text = "a"
        '
        '_btnKeyBackSlash
        '
        Me._btnKeyBackSlash.Location = New System.Drawing.Point(474, 64)
        Me._btnKeyBackSlash.Name = "_btnKeyBackSlash"
        Me._btnKeyBackSlash.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeyBackSlash.Size = New System.Drawing.Size(28, 24)
        Me._btnKeyBackSlash.TabIndex = 32
        Me._btnKeyBackSlash.TabStop = False
        Me._btnKeyBackSlash.Values.Text = "\"
        '
        '_btnKeyAcute
        '
        Me._btnKeyAcute.Location = New System.Drawing.Point(32, 64)
        Me._btnKeyAcute.Name = "_btnKeyAcute"
        Me._btnKeyAcute.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeyAcute.Size = New System.Drawing.Size(28, 24)
        Me._btnKeyAcute.TabIndex = 4
        Me._btnKeyAcute.TabStop = False
        Me._btnKeyAcute.Values.Text = "`"
        '
        '_btnKey1
        '
        Me._btnKey1.Location = New System.Drawing.Point(66, 64)
        Me._btnKey1.Name = "_btnKey1"
        Me._btnKey1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKey1.Size = New System.Drawing.Size(28, 24)
        Me._btnKey1.TabIndex = 5
        Me._btnKey1.TabStop = False
        Me._btnKey1.Values.Text = "1"
        '
        '_btnKey3
        '
        Me._btnKey3.Location = New System.Drawing.Point(134, 64)
        Me._btnKey3.Name = "_btnKey3"
        Me._btnKey3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKey3.Size = New System.Drawing.Size(28, 24)
        Me._btnKey3.TabIndex = 7
        Me._btnKey3.TabStop = False
        Me._btnKey3.Values.Text = "3"
        '
        '_btnKey2
        '
        Me._btnKey2.Location = New System.Drawing.Point(100, 64)
        Me._btnKey2.Name = "_btnKey2"
        Me._btnKey2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKey2.Size = New System.Drawing.Size(28, 24)
        Me._btnKey2.TabIndex = 6
        Me._btnKey2.TabStop = False
        Me._btnKey2.Values.Text = "2"
        '
        '_btnKey4
        '
        Me._btnKey4.Location = New System.Drawing.Point(168, 64)
        Me._btnKey4.Name = "_btnKey4"
        Me._btnKey4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKey4.Size = New System.Drawing.Size(28, 24)
        Me._btnKey4.TabIndex = 8
        Me._btnKey4.TabStop = False
        Me._btnKey4.Values.Text = "4"
        '
        '_btnKey5
        '
        Me._btnKey5.Location = New System.Drawing.Point(202, 64)
        Me._btnKey5.Name = "_btnKey5"
        Me._btnKey5.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKey5.Size = New System.Drawing.Size(28, 24)
        Me._btnKey5.TabIndex = 9
        Me._btnKey5.TabStop = False
        Me._btnKey5.Values.Text = "5"
        '
        '_btnKey6
        '
        Me._btnKey6.Location = New System.Drawing.Point(236, 64)
        Me._btnKey6.Name = "_btnKey6"
        Me._btnKey6.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKey6.Size = New System.Drawing.Size(28, 24)
        Me._btnKey6.TabIndex = 10
        Me._btnKey6.TabStop = False
        Me._btnKey6.Values.Text = "6"
        '
        '_btnKey7
        '
        Me._btnKey7.Location = New System.Drawing.Point(270, 64)
        Me._btnKey7.Name = "_btnKey7"
        Me._btnKey7.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKey7.Size = New System.Drawing.Size(28, 24)
        Me._btnKey7.TabIndex = 11
        Me._btnKey7.TabStop = False
        Me._btnKey7.Values.Text = "7"
        '
        '_btnKey8
        '
        Me._btnKey8.Location = New System.Drawing.Point(304, 64)
        Me._btnKey8.Name = "_btnKey8"
        Me._btnKey8.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKey8.Size = New System.Drawing.Size(28, 24)
        Me._btnKey8.TabIndex = 12
        Me._btnKey8.TabStop = False
        Me._btnKey8.Values.Text = "8"
        '
        '_btnKey9
        '
        Me._btnKey9.Location = New System.Drawing.Point(338, 64)
        Me._btnKey9.Name = "_btnKey9"
        Me._btnKey9.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKey9.Size = New System.Drawing.Size(28, 24)
        Me._btnKey9.TabIndex = 13
        Me._btnKey9.TabStop = False
        Me._btnKey9.Values.Text = "9"
        '
        '_btnKey0
        '
        Me._btnKey0.Location = New System.Drawing.Point(372, 64)
        Me._btnKey0.Name = "_btnKey0"
        Me._btnKey0.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKey0.Size = New System.Drawing.Size(28, 24)
        Me._btnKey0.TabIndex = 14
        Me._btnKey0.TabStop = False
        Me._btnKey0.Values.Text = "0"
        '
        '_btnKeyDash
        '
        Me._btnKeyDash.Location = New System.Drawing.Point(406, 63)
        Me._btnKeyDash.Name = "_btnKeyDash"
        Me._btnKeyDash.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeyDash.Size = New System.Drawing.Size(28, 24)
        Me._btnKeyDash.TabIndex = 15
        Me._btnKeyDash.TabStop = False
        Me._btnKeyDash.Values.Text = "-"
        '
        '_btnKeyEquals
        '
        Me._btnKeyEquals.Location = New System.Drawing.Point(440, 64)
        Me._btnKeyEquals.Name = "_btnKeyEquals"
        Me._btnKeyEquals.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeyEquals.Size = New System.Drawing.Size(28, 24)
        Me._btnKeyEquals.TabIndex = 16
        Me._btnKeyEquals.TabStop = False
        Me._btnKeyEquals.Values.Text = "="
        '
        '_btnKeyBksp
        '
        Me._btnKeyBksp.Location = New System.Drawing.Point(474, 95)
        Me._btnKeyBksp.Name = "_btnKeyBksp"
        Me._btnKeyBksp.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeyBksp.Size = New System.Drawing.Size(67, 24)
        Me._btnKeyBksp.TabIndex = 17
        Me._btnKeyBksp.TabStop = False
        Me._btnKeyBksp.Values.Text = "<--"
        '
        '_btnKeyRShift
        '
        Me._btnKeyRShift.Location = New System.Drawing.Point(459, 125)
        Me._btnKeyRShift.Name = "_btnKeyRShift"
        Me._btnKeyRShift.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeyRShift.Size = New System.Drawing.Size(69, 24)
        Me._btnKeyRShift.TabIndex = 47
        Me._btnKeyRShift.TabStop = False
        Me._btnKeyRShift.Values.Text = "Shift"
        '
        '_btnKeySlash
        '
        Me._btnKeySlash.Location = New System.Drawing.Point(406, 154)
        Me._btnKeySlash.Name = "_btnKeySlash"
        Me._btnKeySlash.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeySlash.Size = New System.Drawing.Size(28, 24)
        Me._btnKeySlash.TabIndex = 57
        Me._btnKeySlash.TabStop = False
        Me._btnKeySlash.Values.Text = "/"
        '
        '_btnKeyPeriod
        '
        Me._btnKeyPeriod.Location = New System.Drawing.Point(372, 154)
        Me._btnKeyPeriod.Name = "_btnKeyPeriod"
        Me._btnKeyPeriod.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeyPeriod.Size = New System.Drawing.Size(28, 24)
        Me._btnKeyPeriod.TabIndex = 56
        Me._btnKeyPeriod.TabStop = False
        Me._btnKeyPeriod.Values.Text = "."
        '
        '_btnKeyComma
        '
        Me._btnKeyComma.Location = New System.Drawing.Point(338, 154)
        Me._btnKeyComma.Name = "_btnKeyComma"
        Me._btnKeyComma.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeyComma.Size = New System.Drawing.Size(28, 24)
        Me._btnKeyComma.TabIndex = 55
        Me._btnKeyComma.TabStop = False
        Me._btnKeyComma.Values.Text = ","
        '
        '_btnKeyM
        '
        Me._btnKeyM.Location = New System.Drawing.Point(304, 154)
        Me._btnKeyM.Name = "_btnKeyM"
        Me._btnKeyM.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeyM.Size = New System.Drawing.Size(28, 24)
        Me._btnKeyM.TabIndex = 54
        Me._btnKeyM.TabStop = False
        Me._btnKeyM.Values.Text = "m"
        '
        '_btnKeyN
        '
        Me._btnKeyN.Location = New System.Drawing.Point(270, 154)
        Me._btnKeyN.Name = "_btnKeyN"
        Me._btnKeyN.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeyN.Size = New System.Drawing.Size(28, 24)
        Me._btnKeyN.TabIndex = 53
        Me._btnKeyN.TabStop = False
        Me._btnKeyN.Values.Text = "n"
        '
        '_btnKeyB
        '
        Me._btnKeyB.Location = New System.Drawing.Point(236, 154)
        Me._btnKeyB.Name = "_btnKeyB"
        Me._btnKeyB.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeyB.Size = New System.Drawing.Size(28, 24)
        Me._btnKeyB.TabIndex = 52
        Me._btnKeyB.TabStop = False
        Me._btnKeyB.Values.Text = "b"
        '
        '_btnKeyV
        '
        Me._btnKeyV.Location = New System.Drawing.Point(202, 154)
        Me._btnKeyV.Name = "_btnKeyV"
        Me._btnKeyV.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeyV.Size = New System.Drawing.Size(28, 24)
        Me._btnKeyV.TabIndex = 51
        Me._btnKeyV.TabStop = False
        Me._btnKeyV.Values.Text = "v"
        '
        '_btnKeyC
        '
        Me._btnKeyC.Location = New System.Drawing.Point(168, 154)
        Me._btnKeyC.Name = "_btnKeyC"
        Me._btnKeyC.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeyC.Size = New System.Drawing.Size(28, 24)
        Me._btnKeyC.TabIndex = 50
        Me._btnKeyC.TabStop = False
        Me._btnKeyC.Values.Text = "c"
        '
        '_btnKeyX
        '
        Me._btnKeyX.Location = New System.Drawing.Point(134, 154)
        Me._btnKeyX.Name = "_btnKeyX"
        Me._btnKeyX.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeyX.Size = New System.Drawing.Size(28, 24)
        Me._btnKeyX.TabIndex = 49
        Me._btnKeyX.TabStop = False
        Me._btnKeyX.Values.Text = "x"
        '
        '_btnKeyZ
        '
        Me._btnKeyZ.Location = New System.Drawing.Point(100, 154)
        Me._btnKeyZ.Name = "_btnKeyZ"
        Me._btnKeyZ.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeyZ.Size = New System.Drawing.Size(28, 24)
        Me._btnKeyZ.TabIndex = 48
        Me._btnKeyZ.TabStop = False
        Me._btnKeyZ.Values.Text = "z"
        '
        '_btnKeySpace
        '
        Me._btnKeySpace.Location = New System.Drawing.Point(117, 184)
        Me._btnKeySpace.Name = "_btnKeySpace"
        Me._btnKeySpace.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeySpace.Size = New System.Drawing.Size(302, 24)
        Me._btnKeySpace.TabIndex = 59
        Me._btnKeySpace.TabStop = False
        Me._btnKeySpace.Values.Text = "Space Bar"
        '
        '_chkDisplayPassword
        '
        Me._chkDisplayPassword.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me._chkDisplayPassword.Location = New System.Drawing.Point(12, 28)
        Me._chkDisplayPassword.Name = "_chkDisplayPassword"
        Me._chkDisplayPassword.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._chkDisplayPassword.Size = New System.Drawing.Size(124, 20)
        Me._chkDisplayPassword.StateCommon.ShortText.Color1 = System.Drawing.Color.White
        Me._chkDisplayPassword.TabIndex = 0
        Me._chkDisplayPassword.Text = "Display Characters"
        Me._chkDisplayPassword.Values.Text = "Display Characters"
        '
        '_btnCancel
        '
        Me._btnCancel.Location = New System.Drawing.Point(460, 12)
        Me._btnCancel.Name = "_btnCancel"
        Me._btnCancel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnCancel.Size = New System.Drawing.Size(83, 25)
        Me._btnCancel.TabIndex = 3
        Me._btnCancel.Values.Text = "Cancel"
        '
        '_btnOK
        '
        Me._btnOK.Location = New System.Drawing.Point(371, 12)
        Me._btnOK.Name = "_btnOK"
        Me._btnOK.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnOK.Size = New System.Drawing.Size(83, 25)
        Me._btnOK.TabIndex = 2
        Me._btnOK.Values.Text = "OK"
        '
        '_btnKeyLShift
        '
        Me._btnKeyLShift.Location = New System.Drawing.Point(10, 124)
        Me._btnKeyLShift.Name = "_btnKeyLShift"
        Me._btnKeyLShift.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._btnKeyLShift.Size = New System.Drawing.Size(69, 24)
        Me._btnKeyLShift.TabIndex = 62
        Me._btnKeyLShift.TabStop = False
        Me._btnKeyLShift.Values.Text = "Shift"
        '
        '_pnlBottom
        '
        Me._pnlBottom.BackColor = System.Drawing.Color.Transparent
        Me._pnlBottom.BackgroundImage = CType(resources.GetObject("_pnlBottom.BackgroundImage"), System.Drawing.Image)
        Me._pnlBottom.Controls.Add(Me._lnkWebsite)
        Me._pnlBottom.Controls.Add(Me._lblAbout)
        Me._pnlBottom.Controls.Add(Me._btnOK)
        Me._pnlBottom.Controls.Add(Me._btnCancel)
        Me._pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._pnlBottom.Location = New System.Drawing.Point(0, 227)
        Me._pnlBottom.Name = "_pnlBottom"
        Me._pnlBottom.Size = New System.Drawing.Size(555, 47)
        Me._pnlBottom.TabIndex = 2
        '
        '_lnkWebsite
        '
        Me._lnkWebsite.Location = New System.Drawing.Point(11, 22)
        Me._lnkWebsite.Name = "_lnkWebsite"
        Me._lnkWebsite.OverrideNotVisited.ShortText.Color1 = System.Drawing.Color.White
        Me._lnkWebsite.OverrideNotVisited.ShortText.Color2 = System.Drawing.Color.White
        Me._lnkWebsite.OverridePressed.ShortText.Color1 = System.Drawing.Color.Silver
        Me._lnkWebsite.OverridePressed.ShortText.Color2 = System.Drawing.Color.Silver
        Me._lnkWebsite.OverrideVisited.ShortText.Color1 = System.Drawing.Color.White
        Me._lnkWebsite.OverrideVisited.ShortText.Color2 = System.Drawing.Color.White
        Me._lnkWebsite.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lnkWebsite.Size = New System.Drawing.Size(125, 20)
        Me._lnkWebsite.TabIndex = 1
        Me._lnkWebsite.Values.Text = "http://www.valnofen.example/"
        '
        '_lblAbout
        '
        Me._lblAbout.Location = New System.Drawing.Point(11, 8)
        Me._lblAbout.Name = "_lblAbout"
        Me._lblAbout.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._lblAbout.Size = New System.Drawing.Size(332, 20)
        Me._lblAbout.StateCommon.ShortText.Color1 = System.Drawing.Color.White
        Me._lblAbout.TabIndex = 0
        Me._lblAbout.Values.Text = "Valnofen Advanced File Encryption @ Valnofen Data Security Inc."
        '
        '_txtPassword
        '
        Me._txtPassword.Location = New System.Drawing.Point(142, 28)
        Me._txtPassword.Name = "_txtPassword"
        Me._txtPassword.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me._txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me._txtPassword.Size = New System.Drawing.Size(401, 20)
        Me._txtPassword.StateCommon.Border.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._txtPassword.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me._txtPassword.TabIndex = 1
        '
        'frmOSK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = My.Resources.selected
        Me.ClientSize = New System.Drawing.Size(555, 274)
        Me.Controls.Add(Me._txtPassword)
        Me.Controls.Add(Me._pnlBottom)
        Me.Controls.Add(Me._btnKeyLShift)
        Me.Controls.Add(Me._btnKeyBackSlash)
        Me.Controls.Add(Me._chkDisplayPassword)
        Me.Controls.Add(Me._btnKeyQ)
        Me.Controls.Add(Me._btnKeyBksp)
        Me.Controls.Add(Me._btnKeyW)
        Me.Controls.Add(Me._btnKeyRShift)
        Me.Controls.Add(Me._btnKeyE)
        Me.Controls.Add(Me._btnKeySpace)
        Me.Controls.Add(Me._btnKeyR)
        Me.Controls.Add(Me._btnKeySlash)
        Me.Controls.Add(Me._btnKeyT)
        Me.Controls.Add(Me._btnKey1)
        Me.Controls.Add(Me._btnKeyPeriod)
        Me.Controls.Add(Me._btnKey3)
        Me.Controls.Add(Me._btnKeyY)
        Me.Controls.Add(Me._btnKeyAcute)
        Me.Controls.Add(Me._btnKeyComma)
        Me.Controls.Add(Me._btnKey2)
        Me.Controls.Add(Me._btnKeyU)
        Me.Controls.Add(Me._btnKeyEMark)
        Me.Controls.Add(Me._btnKeyM)
        Me.Controls.Add(Me._btnKey4)
        Me.Controls.Add(Me._btnKeyI)
        Me.Controls.Add(Me._btnKeySemiColon)
        Me.Controls.Add(Me._btnKeyN)
        Me.Controls.Add(Me._btnKey5)
        Me.Controls.Add(Me._btnKeyO)
        Me.Controls.Add(Me._btnKeyL)
        Me.Controls.Add(Me._btnKeyB)
        Me.Controls.Add(Me._btnKey6)
        Me.Controls.Add(Me._btnKeyP)
        Me.Controls.Add(Me._btnKeyK)
        Me.Controls.Add(Me._btnKeyV)
        Me.Controls.Add(Me._btnKey7)
        Me.Controls.Add(Me._btnKeySquareBracketR)
        Me.Controls.Add(Me._btnKeyJ)
        Me.Controls.Add(Me._btnKeyC)
        Me.Controls.Add(Me._btnKey8)
        Me.Controls.Add(Me._btnKeySquareBracketL)
        Me.Controls.Add(Me._btnKeyH)
        Me.Controls.Add(Me._btnKeyX)
        Me.Controls.Add(Me._btnKey9)
        Me.Controls.Add(Me._btnKeyA)
        Me.Controls.Add(Me._btnKeyG)
        Me.Controls.Add(Me._btnKeyZ)
        Me.Controls.Add(Me._btnKey0)
        Me.Controls.Add(Me._btnKeyS)
        Me.Controls.Add(Me._btnKeyF)
        Me.Controls.Add(Me._btnKeyEquals)
        Me.Controls.Add(Me._btnKeyDash)
        Me.Controls.Add(Me._btnKeyD)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.HeaderStyle = ComponentFactory.Krypton.Toolkit.HeaderStyle.Form
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOSK"
        Me.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Black
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "On-Screen Keyboard - Anti-Keylogger Utility"
        Me.TextExtra = ""
        Me.TopMost = True
        Me._pnlBottom.ResumeLayout(False)
        Me._pnlBottom.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents _btnKeyQ As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeyW As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeyE As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeyR As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeyT As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeyY As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeyU As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeyI As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeyO As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeyP As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeySquareBracketR As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeySquareBracketL As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeyEMark As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeySemiColon As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeyL As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeyK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeyJ As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeyH As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeyG As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeyF As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeyD As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeyS As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeyA As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeyBackSlash As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeyAcute As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKey1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKey3 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKey2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKey4 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKey5 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKey6 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKey7 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKey8 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKey9 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKey0 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeyDash As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeyEquals As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeyBksp As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeyRShift As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeySlash As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeyPeriod As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeyComma As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeyM As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeyN As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeyB As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeyV As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeyC As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeyX As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeyZ As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeySpace As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _chkDisplayPassword As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents _btnCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _btnKeyLShift As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents _pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents _lnkWebsite As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents _lblAbout As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents _txtPassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
End Class
