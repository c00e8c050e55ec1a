Partial Class BasicConfig
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblOvrRMd As Label
    Friend WithEvents lblErrorSend As Label
    Friend WithEvents MenuStrip As MenuStrip
    Friend WithEvents ファイルFToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 開くOToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 保存SToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents gbxConfig As GroupBox
    Friend WithEvents cbxErTemp As ComboBox
    Friend WithEvents lblRespMd As Label
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents 終了XToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SaveFileDialog As SaveFileDialog
    Friend WithEvents OpenFileDialog As OpenFileDialog
    Friend WithEvents btnRomRead As Button
    Friend WithEvents btnSend As Button
    Friend WithEvents btnUnlock As Button
    Friend WithEvents lblOTSide As Label
    Friend WithEvents cbxScrAutoStart As ComboBox
    Friend WithEvents lblScrMd As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents gbxIO As GroupBox
    Friend WithEvents lblOutputE As Label
    Friend WithEvents lblPulDown As Label
    Friend WithEvents lblStandard As Label
    Friend WithEvents lblPulUp As Label
    Friend WithEvents pnlIOBit4 As Panel
    Friend WithEvents rbtCh4OutputE As RadioButton
    Friend WithEvents rbtCh4PullDown As RadioButton
    Friend WithEvents rbtCh4Standard As RadioButton
    Friend WithEvents rbtCh4PulUp As RadioButton
    Friend WithEvents pnlIOBit3 As Panel
    Friend WithEvents rbtCh3OutputE As RadioButton
    Friend WithEvents rbtCh3PullDown As RadioButton
    Friend WithEvents rbtCh3Standard As RadioButton
    Friend WithEvents rbtCh3PulUp As RadioButton
    Friend WithEvents pnlIOBit2 As Panel
    Friend WithEvents rbtCh2OutputE As RadioButton
    Friend WithEvents rbtCh2PullDown As RadioButton
    Friend WithEvents rbtCh2Standard As RadioButton
    Friend WithEvents rbtCh2PulUp As RadioButton
    Friend WithEvents pnlIOBit1 As Panel
    Friend WithEvents rbtCh1OutputE As RadioButton
    Friend WithEvents rbtCh1PullDown As RadioButton
    Friend WithEvents rbtCh1Standard As RadioButton
    Friend WithEvents rbtCh1PulUp As RadioButton
    Friend WithEvents lblIOBit1 As Label
    Friend WithEvents gbxEnMotion As GroupBox
    Friend WithEvents ckbEnScript8 As CheckBox
    Friend WithEvents ckbEnScript7 As CheckBox
    Friend WithEvents ckbEnScript6 As CheckBox
    Friend WithEvents ckbEnScript5 As CheckBox
    Friend WithEvents btnExtendedIO As Button
    Friend WithEvents btnConfigMirror As Button

    'Windows フォーム デザイナーで必要です。コントロールの作成と配置（文字列は Language() で設定）。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New ToolTip(Me.components)
        Me.SaveFileDialog = New SaveFileDialog()
        Me.OpenFileDialog = New OpenFileDialog()
        'ファイルメニュー
        Me.開くOToolStripMenuItem = New ToolStripMenuItem With {.Name = "開くOToolStripMenuItem"}
        Me.保存SToolStripMenuItem = New ToolStripMenuItem With {.Name = "保存SToolStripMenuItem"}
        Me.終了XToolStripMenuItem = New ToolStripMenuItem With {.Name = "終了XToolStripMenuItem"}
        Me.ToolStripSeparator1 = New ToolStripSeparator With {.Name = "ToolStripSeparator1"}
        Me.ファイルFToolStripMenuItem = New ToolStripMenuItem With {.Name = "ファイルFToolStripMenuItem"}
        Me.ファイルFToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.開くOToolStripMenuItem, Me.保存SToolStripMenuItem, Me.ToolStripSeparator1, Me.終了XToolStripMenuItem})
        Me.MenuStrip = New MenuStrip With {.Name = "MenuStrip"}
        Me.MenuStrip.Items.Add(Me.ファイルFToolStripMenuItem)
        '選択ID・ロック表示・読み出し/書き込み/ロック解除ボタン
        Me.LblSelectID = New Label With {.Name = "LblSelectID", .Location = New Point(12, 38), .AutoSize = True}
        Me.txtSelectID = New Label With {.Name = "txtSelectID", .Location = New Point(60, 38), .AutoSize = True}
        Me.pbxLock = New PictureBox With {.Name = "pbxLock", .Bounds = New Rectangle(100, 28, 32, 32), .SizeMode = PictureBoxSizeMode.Zoom}
        Me.btnRomRead = New Button With {.Name = "btnRomRead", .Bounds = New Rectangle(140, 30, 110, 28)}
        Me.btnSend = New Button With {.Name = "btnSend", .Bounds = New Rectangle(260, 30, 110, 28)}
        Me.btnUnlock = New Button With {.Name = "btnUnlock", .Bounds = New Rectangle(380, 30, 110, 28)}
        Me.lblNoteWriteReboot = New Label With {.Name = "lblNoteWriteReboot", .Location = New Point(500, 38), .AutoSize = True}
        Me.btnConfigMirror = New Button With {.Name = "btnConfigMirror", .Bounds = New Rectangle(800, 30, 75, 23), .Text = "For Debug", .Visible = False}
        '外部コマンド設定（レスポンス・停止モード受付・I/O・モータ動作コマンド・強制停止・オーバートラベル）
        Me.gbxEnMotion = New GroupBox With {.Name = "gbxEnMotion", .Bounds = New Rectangle(12, 66, 450, 360)}
        Me.lblRespMd = New Label With {.Name = "lblRespMd", .Location = New Point(10, 22), .AutoSize = True}
        Me.ckbRespMd = New CheckBox With {.Name = "ckbRespMd", .Location = New Point(150, 20), .AutoSize = True}
        Me.lblStpModeEn = New Label With {.Name = "lblStpModeEn", .Location = New Point(10, 46), .AutoSize = True}
        Me.lblMotorStop = New Label With {.Name = "lblMotorStop", .Location = New Point(150, 46), .AutoSize = True}
        Me.ckbMotorStopEn = New CheckBox With {.Name = "ckbMotorStopEn", .Location = New Point(220, 44), .AutoSize = True}
        Me.lblScriptStop = New Label With {.Name = "lblScriptStop", .Location = New Point(290, 46), .AutoSize = True}
        Me.ckbScriptStopEn = New CheckBox With {.Name = "ckbScriptStopEn", .Location = New Point(360, 44), .AutoSize = True}
        Me.lblIOEn = New Label With {.Name = "lblIOEn", .Location = New Point(10, 70), .AutoSize = True}
        Me.ckbIOEn = New CheckBox With {.Name = "ckbIOEn", .Location = New Point(150, 68), .AutoSize = True}
        Me.lblMotorComEn = New Label With {.Name = "lblMotorComEn", .Location = New Point(10, 94), .AutoSize = True}
        Me.ckbMotorComEn = New CheckBox With {.Name = "ckbMotorComEn", .Location = New Point(150, 92), .AutoSize = True}
        Me.lblFStopIO = New Label With {.Name = "lblFStopIO", .Location = New Point(10, 122), .AutoSize = True}
        '強制停止 SEED2用（ビット指定）とMS/SEED3用（I/O No.指定）は同じ位置に重ね、Loadでどちらかを表示
        Me.pnlFstpSEED = New Panel With {.Name = "pnlFstpSEED", .Bounds = New Rectangle(150, 118, 290, 112)}
        Me.lblFSTopIOSel = New Label With {.Name = "lblFSTopIOSel", .Location = New Point(0, 4), .AutoSize = True}
        Me.cbxFSTopMode = New ComboBox With {.Name = "cbxFSTopMode", .Bounds = New Rectangle(145, 0, 140, 20), .DropDownStyle = ComboBoxStyle.DropDownList}
        Me.lblFStopRsetAction = New Label With {.Name = "lblFStopRsetAction", .Location = New Point(0, 30), .AutoSize = True}
        Me.cbxFStopRsetAction = New ComboBox With {.Name = "cbxFStopRsetAction", .Bounds = New Rectangle(145, 26, 140, 20), .DropDownStyle = ComboBoxStyle.DropDownList}
        Me.lblFStopHBit = New Label With {.Name = "lblFStopHBit", .Location = New Point(145, 54), .AutoSize = True}
        Me.Label2 = New Label With {.Name = "Label2", .Location = New Point(120, 72), .AutoSize = True}
        Me.Label4 = New Label With {.Name = "Label4", .Location = New Point(120, 92), .AutoSize = True}
        Me.ckbFStopH4 = New CheckBox With {.Name = "ckbFStopH4", .Bounds = New Rectangle(162, 72, 15, 14)}
        Me.ckbFStopH3 = New CheckBox With {.Name = "ckbFStopH3", .Bounds = New Rectangle(182, 72, 15, 14)}
        Me.ckbFStopH2 = New CheckBox With {.Name = "ckbFStopH2", .Bounds = New Rectangle(201, 72, 15, 14)}
        Me.ckbFStopH1 = New CheckBox With {.Name = "ckbFStopH1", .Bounds = New Rectangle(221, 72, 15, 14)}
        Me.ckbFStopL4 = New CheckBox With {.Name = "ckbFStopL4", .Bounds = New Rectangle(162, 92, 15, 14)}
        Me.ckbFStopL3 = New CheckBox With {.Name = "ckbFStopL3", .Bounds = New Rectangle(182, 92, 15, 14)}
        Me.ckbFStopL2 = New CheckBox With {.Name = "ckbFStopL2", .Bounds = New Rectangle(201, 92, 15, 14)}
        Me.ckbFStopL1 = New CheckBox With {.Name = "ckbFStopL1", .Bounds = New Rectangle(221, 92, 15, 14)}
        Me.pnlFstpSEED.Controls.AddRange(New Control() {Me.lblFSTopIOSel, Me.cbxFSTopMode, Me.lblFStopRsetAction, Me.cbxFStopRsetAction, Me.lblFStopHBit, Me.Label2, Me.Label4, Me.ckbFStopH4, Me.ckbFStopH3, Me.ckbFStopH2, Me.ckbFStopH1, Me.ckbFStopL4, Me.ckbFStopL3, Me.ckbFStopL2, Me.ckbFStopL1})
        Me.pnlFstpMS = New Panel With {.Name = "pnlFstpMS", .Bounds = New Rectangle(150, 118, 290, 112)}
        Me.lblFSTopIOSelMS = New Label With {.Name = "lblFSTopIOSelMS", .Location = New Point(0, 4), .AutoSize = True}
        Me.cbxFSTopModeMS = New ComboBox With {.Name = "cbxFSTopModeMS", .Bounds = New Rectangle(145, 0, 140, 20), .DropDownStyle = ComboBoxStyle.DropDownList}
        Me.lblFstpIONo = New Label With {.Name = "lblFstpIONo", .Location = New Point(0, 30), .AutoSize = True}
        Me.cbxFstpIONo = New ComboBox With {.Name = "cbxFstpIONo", .Bounds = New Rectangle(145, 26, 140, 20), .DropDownStyle = ComboBoxStyle.DropDownList}
        Me.lblFstpIOSet = New Label With {.Name = "lblFstpIOSet", .Location = New Point(0, 56), .AutoSize = True}
        Me.cbxFstpIOSet = New ComboBox With {.Name = "cbxFstpIOSet", .Bounds = New Rectangle(145, 52, 140, 20), .DropDownStyle = ComboBoxStyle.DropDownList}
        Me.lblFStopRsetActionMS = New Label With {.Name = "lblFStopRsetActionMS", .Location = New Point(0, 82), .AutoSize = True}
        Me.cbxFStopRsetActionMS = New ComboBox With {.Name = "cbxFStopRsetActionMS", .Bounds = New Rectangle(145, 78, 140, 20), .DropDownStyle = ComboBoxStyle.DropDownList}
        Me.pnlFstpMS.Controls.AddRange(New Control() {Me.lblFSTopIOSelMS, Me.cbxFSTopModeMS, Me.lblFstpIONo, Me.cbxFstpIONo, Me.lblFstpIOSet, Me.cbxFstpIOSet, Me.lblFStopRsetActionMS, Me.cbxFStopRsetActionMS})
        Me.lblOvrRMd = New Label With {.Name = "lblOvrRMd", .Location = New Point(10, 240), .AutoSize = True}
        'オーバートラベルも同様に SEED2用とMS/SEED3用を重ねる
        Me.pnlOTSEED = New Panel With {.Name = "pnlOTSEED", .Bounds = New Rectangle(150, 236, 290, 112)}
        Me.ckbOverRunMode = New CheckBox With {.Name = "ckbOverRunMode", .Location = New Point(0, 0), .AutoSize = True}
        Me.lblOvrunOrg = New Label With {.Name = "lblOvrunOrg", .Location = New Point(0, 24), .AutoSize = True}
        Me.Label3 = New Label With {.Name = "Label3", .Location = New Point(25, 42), .AutoSize = True}
        Me.Label1 = New Label With {.Name = "Label1", .Location = New Point(0, 60), .AutoSize = True}
        Me.Label5 = New Label With {.Name = "Label5", .Location = New Point(0, 80), .AutoSize = True}
        Me.lblOTSide = New Label With {.Name = "lblOTSide", .Location = New Point(145, 24), .AutoSize = True}
        Me.Label7 = New Label With {.Name = "Label7", .Location = New Point(170, 42), .AutoSize = True}
        Me.Label6 = New Label With {.Name = "Label6", .Location = New Point(145, 60), .AutoSize = True}
        Me.Label8 = New Label With {.Name = "Label8", .Location = New Point(145, 80), .AutoSize = True}
        Me.ckbOROrgH4 = New CheckBox With {.Name = "ckbOROrgH4", .Bounds = New Rectangle(42, 60, 15, 14)}
        Me.ckbOROrgH3 = New CheckBox With {.Name = "ckbOROrgH3", .Bounds = New Rectangle(62, 60, 15, 14)}
        Me.ckbOROrgH2 = New CheckBox With {.Name = "ckbOROrgH2", .Bounds = New Rectangle(81, 60, 15, 14)}
        Me.ckbOROrgH1 = New CheckBox With {.Name = "ckbOROrgH1", .Bounds = New Rectangle(101, 60, 15, 14)}
        Me.ckbOROrgL4 = New CheckBox With {.Name = "ckbOROrgL4", .Bounds = New Rectangle(42, 80, 15, 14)}
        Me.ckbOROrgL3 = New CheckBox With {.Name = "ckbOROrgL3", .Bounds = New Rectangle(62, 80, 15, 14)}
        Me.ckbOROrgL2 = New CheckBox With {.Name = "ckbOROrgL2", .Bounds = New Rectangle(81, 80, 15, 14)}
        Me.ckbOROrgL1 = New CheckBox With {.Name = "ckbOROrgL1", .Bounds = New Rectangle(101, 80, 15, 14)}
        Me.ckbOROTH4 = New CheckBox With {.Name = "ckbOROTH4", .Bounds = New Rectangle(187, 60, 15, 14)}
        Me.ckbOROTH3 = New CheckBox With {.Name = "ckbOROTH3", .Bounds = New Rectangle(207, 60, 15, 14)}
        Me.ckbOROTH2 = New CheckBox With {.Name = "ckbOROTH2", .Bounds = New Rectangle(226, 60, 15, 14)}
        Me.ckbOROTH1 = New CheckBox With {.Name = "ckbOROTH1", .Bounds = New Rectangle(246, 60, 15, 14)}
        Me.ckbOROTL4 = New CheckBox With {.Name = "ckbOROTL4", .Bounds = New Rectangle(187, 80, 15, 14)}
        Me.ckbOROTL3 = New CheckBox With {.Name = "ckbOROTL3", .Bounds = New Rectangle(207, 80, 15, 14)}
        Me.ckbOROTL2 = New CheckBox With {.Name = "ckbOROTL2", .Bounds = New Rectangle(226, 80, 15, 14)}
        Me.ckbOROTL1 = New CheckBox With {.Name = "ckbOROTL1", .Bounds = New Rectangle(246, 80, 15, 14)}
        Me.pnlOTSEED.Controls.AddRange(New Control() {Me.ckbOverRunMode, Me.lblOvrunOrg, Me.Label3, Me.Label1, Me.Label5, Me.lblOTSide, Me.Label7, Me.Label6, Me.Label8, Me.ckbOROrgH4, Me.ckbOROrgH3, Me.ckbOROrgH2, Me.ckbOROrgH1, Me.ckbOROrgL4, Me.ckbOROrgL3, Me.ckbOROrgL2, Me.ckbOROrgL1, Me.ckbOROTH4, Me.ckbOROTH3, Me.ckbOROTH2, Me.ckbOROTH1, Me.ckbOROTL4, Me.ckbOROTL3, Me.ckbOROTL2, Me.ckbOROTL1})
        Me.pnlOTMS = New Panel With {.Name = "pnlOTMS", .Bounds = New Rectangle(150, 236, 290, 112)}
        Me.ckbOverRunModeMS = New CheckBox With {.Name = "ckbOverRunModeMS", .Location = New Point(0, 0), .AutoSize = True}
        Me.lblOvrIOSet = New Label With {.Name = "lblOvrIOSet", .Location = New Point(0, 28), .AutoSize = True}
        Me.cbxOvrIOSet = New ComboBox With {.Name = "cbxOvrIOSet", .Bounds = New Rectangle(145, 24, 140, 20), .DropDownStyle = ComboBoxStyle.DropDownList}
        Me.lblOvrPIONo = New Label With {.Name = "lblOvrPIONo", .Location = New Point(0, 54), .AutoSize = True}
        Me.cbxOvrPIONo = New ComboBox With {.Name = "cbxOvrPIONo", .Bounds = New Rectangle(145, 50, 140, 20), .DropDownStyle = ComboBoxStyle.DropDownList}
        Me.lblOvrMIONo = New Label With {.Name = "lblOvrMIONo", .Location = New Point(0, 80), .AutoSize = True}
        Me.cbxOvrMIONo = New ComboBox With {.Name = "cbxOvrMIONo", .Bounds = New Rectangle(145, 76, 140, 20), .DropDownStyle = ComboBoxStyle.DropDownList}
        Me.pnlOTMS.Controls.AddRange(New Control() {Me.ckbOverRunModeMS, Me.lblOvrIOSet, Me.cbxOvrIOSet, Me.lblOvrPIONo, Me.cbxOvrPIONo, Me.lblOvrMIONo, Me.cbxOvrMIONo})
        Me.gbxEnMotion.Controls.AddRange(New Control() {Me.lblRespMd, Me.ckbRespMd, Me.lblStpModeEn, Me.lblMotorStop, Me.ckbMotorStopEn, Me.lblScriptStop, Me.ckbScriptStopEn, Me.lblIOEn, Me.ckbIOEn, Me.lblMotorComEn, Me.ckbMotorComEn, Me.lblFStopIO, Me.pnlFstpSEED, Me.pnlFstpMS, Me.lblOvrRMd, Me.pnlOTSEED, Me.pnlOTMS})
        'エラー設定
        Me.gbxConfig = New GroupBox With {.Name = "gbxConfig", .Bounds = New Rectangle(470, 66, 418, 160)}
        Me.lblErrorSend = New Label With {.Name = "lblErrorSend", .Location = New Point(10, 22), .AutoSize = True}
        Me.lblErTemp = New Label With {.Name = "lblErTemp", .Location = New Point(105, 22), .AutoSize = True}
        Me.cbxErTemp = New ComboBox With {.Name = "cbxErTemp", .Bounds = New Rectangle(185, 18, 225, 20), .DropDownStyle = ComboBoxStyle.DropDownList}
        Me.lblErMotor = New Label With {.Name = "lblErMotor", .Location = New Point(105, 48), .AutoSize = True}
        Me.cbxErMotor = New ComboBox With {.Name = "cbxErMotor", .Bounds = New Rectangle(185, 44, 225, 20), .DropDownStyle = ComboBoxStyle.DropDownList}
        Me.lblErOT = New Label With {.Name = "lblErOT", .Location = New Point(105, 74), .AutoSize = True}
        Me.cbxErOt = New ComboBox With {.Name = "cbxErOt", .Bounds = New Rectangle(185, 70, 225, 20), .DropDownStyle = ComboBoxStyle.DropDownList}
        Me.lblErVoltage = New Label With {.Name = "lblErVoltage", .Location = New Point(105, 100), .AutoSize = True}
        Me.cbxErVoltage = New ComboBox With {.Name = "cbxErVoltage", .Bounds = New Rectangle(185, 96, 225, 20), .DropDownStyle = ComboBoxStyle.DropDownList}
        Me.lblErrScript = New Label With {.Name = "lblErrScript", .Location = New Point(10, 130), .AutoSize = True}
        Me.cbxErrScript = New ComboBox With {.Name = "cbxErrScript", .Bounds = New Rectangle(185, 126, 225, 20), .DropDownStyle = ComboBoxStyle.DropDownList}
        Me.gbxConfig.Controls.AddRange(New Control() {Me.lblErrorSend, Me.lblErTemp, Me.cbxErTemp, Me.lblErMotor, Me.cbxErMotor, Me.lblErOT, Me.cbxErOt, Me.lblErVoltage, Me.cbxErVoltage, Me.lblErrScript, Me.cbxErrScript})
        'スクリプト動作設定
        Me.gbxScriptSetup = New GroupBox With {.Name = "gbxScriptSetup", .Bounds = New Rectangle(470, 232, 418, 100)}
        Me.lblScrMd = New Label With {.Name = "lblScrMd", .Location = New Point(10, 22), .AutoSize = True}
        Me.cbxScrAutoStart = New ComboBox With {.Name = "cbxScrAutoStart", .Bounds = New Rectangle(185, 18, 225, 20), .DropDownStyle = ComboBoxStyle.DropDownList}
        Me.lblScrpt1 = New Label With {.Name = "lblScrpt1", .Location = New Point(130, 50), .AutoSize = True}
        Me.lblProgramEn = New Label With {.Name = "lblProgramEn", .Location = New Point(10, 70), .AutoSize = True}
        Me.ckbEnScript1 = New CheckBox With {.Name = "ckbEnScript1", .Bounds = New Rectangle(203, 70, 15, 14)}
        Me.ckbEnScript2 = New CheckBox With {.Name = "ckbEnScript2", .Bounds = New Rectangle(219, 70, 15, 14)}
        Me.ckbEnScript3 = New CheckBox With {.Name = "ckbEnScript3", .Bounds = New Rectangle(235, 70, 15, 14)}
        Me.ckbEnScript4 = New CheckBox With {.Name = "ckbEnScript4", .Bounds = New Rectangle(251, 70, 15, 14)}
        Me.ckbEnScript5 = New CheckBox With {.Name = "ckbEnScript5", .Bounds = New Rectangle(267, 70, 15, 14)}
        Me.ckbEnScript6 = New CheckBox With {.Name = "ckbEnScript6", .Bounds = New Rectangle(283, 70, 15, 14)}
        Me.ckbEnScript7 = New CheckBox With {.Name = "ckbEnScript7", .Bounds = New Rectangle(299, 70, 15, 14)}
        Me.ckbEnScript8 = New CheckBox With {.Name = "ckbEnScript8", .Bounds = New Rectangle(315, 70, 15, 14)}
        Me.ckbEnPointGo = New CheckBox With {.Name = "ckbEnPointGo", .Bounds = New Rectangle(362, 70, 15, 14)}
        Me.gbxScriptSetup.Controls.AddRange(New Control() {Me.lblScrMd, Me.cbxScrAutoStart, Me.lblScrpt1, Me.lblProgramEn, Me.ckbEnScript1, Me.ckbEnScript2, Me.ckbEnScript3, Me.ckbEnScript4, Me.ckbEnScript5, Me.ckbEnScript6, Me.ckbEnScript7, Me.ckbEnScript8, Me.ckbEnPointGo})
        '標準I/O設定（行：標準・プルアップ・プルダウン・出力(外部変更可)・出力(外部変更不可)・アナログ入力、列：I/O 3～0、AD 3～0）
        Me.gbxIO = New GroupBox With {.Name = "gbxIO", .Bounds = New Rectangle(12, 432, 451, 141)}
        Me.lblIOBit1 = New Label With {.Name = "lblIOBit1", .Location = New Point(150, 16), .AutoSize = True}
        Me.lblADBit1 = New Label With {.Name = "lblADBit1", .Location = New Point(280, 16), .AutoSize = True}
        Me.lblStandard = New Label With {.Name = "lblStandard", .Location = New Point(10, 32), .AutoSize = True}
        Me.lblPulUp = New Label With {.Name = "lblPulUp", .Location = New Point(10, 49), .AutoSize = True}
        Me.lblPulDown = New Label With {.Name = "lblPulDown", .Location = New Point(10, 66), .AutoSize = True}
        Me.lblOutputE = New Label With {.Name = "lblOutputE", .Location = New Point(10, 83), .AutoSize = True}
        Me.lblOutputD = New Label With {.Name = "lblOutputD", .Location = New Point(10, 100), .AutoSize = True}
        Me.lblADIn = New Label With {.Name = "lblADIn", .Location = New Point(10, 117), .AutoSize = True}
        Me.pnlIOBit4 = New Panel With {.Name = "pnlIOBit4", .Bounds = New Rectangle(165, 32, 18, 85)}
        Me.rbtCh4Standard = New RadioButton With {.Name = "rbtCh4Standard", .Bounds = New Rectangle(2, 0, 14, 14)}
        Me.rbtCh4PulUp = New RadioButton With {.Name = "rbtCh4PulUp", .Bounds = New Rectangle(2, 17, 14, 14)}
        Me.rbtCh4PullDown = New RadioButton With {.Name = "rbtCh4PullDown", .Bounds = New Rectangle(2, 34, 14, 14)}
        Me.rbtCh4OutputE = New RadioButton With {.Name = "rbtCh4OutputE", .Bounds = New Rectangle(2, 51, 14, 14)}
        Me.rbtCh4OutputD = New RadioButton With {.Name = "rbtCh4OutputD", .Bounds = New Rectangle(2, 68, 14, 14)}
        Me.pnlIOBit4.Controls.AddRange(New Control() {Me.rbtCh4Standard, Me.rbtCh4PulUp, Me.rbtCh4PullDown, Me.rbtCh4OutputE, Me.rbtCh4OutputD})
        Me.pnlIOBit3 = New Panel With {.Name = "pnlIOBit3", .Bounds = New Rectangle(183, 32, 18, 85)}
        Me.rbtCh3Standard = New RadioButton With {.Name = "rbtCh3Standard", .Bounds = New Rectangle(2, 0, 14, 14)}
        Me.rbtCh3PulUp = New RadioButton With {.Name = "rbtCh3PulUp", .Bounds = New Rectangle(2, 17, 14, 14)}
        Me.rbtCh3PullDown = New RadioButton With {.Name = "rbtCh3PullDown", .Bounds = New Rectangle(2, 34, 14, 14)}
        Me.rbtCh3OutputE = New RadioButton With {.Name = "rbtCh3OutputE", .Bounds = New Rectangle(2, 51, 14, 14)}
        Me.rbtCh3OutputD = New RadioButton With {.Name = "rbtCh3OutputD", .Bounds = New Rectangle(2, 68, 14, 14)}
        Me.pnlIOBit3.Controls.AddRange(New Control() {Me.rbtCh3Standard, Me.rbtCh3PulUp, Me.rbtCh3PullDown, Me.rbtCh3OutputE, Me.rbtCh3OutputD})
        Me.pnlIOBit2 = New Panel With {.Name = "pnlIOBit2", .Bounds = New Rectangle(202, 32, 18, 85)}
        Me.rbtCh2Standard = New RadioButton With {.Name = "rbtCh2Standard", .Bounds = New Rectangle(2, 0, 14, 14)}
        Me.rbtCh2PulUp = New RadioButton With {.Name = "rbtCh2PulUp", .Bounds = New Rectangle(2, 17, 14, 14)}
        Me.rbtCh2PullDown = New RadioButton With {.Name = "rbtCh2PullDown", .Bounds = New Rectangle(2, 34, 14, 14)}
        Me.rbtCh2OutputE = New RadioButton With {.Name = "rbtCh2OutputE", .Bounds = New Rectangle(2, 51, 14, 14)}
        Me.rbtCh2OutputD = New RadioButton With {.Name = "rbtCh2OutputD", .Bounds = New Rectangle(2, 68, 14, 14)}
        Me.pnlIOBit2.Controls.AddRange(New Control() {Me.rbtCh2Standard, Me.rbtCh2PulUp, Me.rbtCh2PullDown, Me.rbtCh2OutputE, Me.rbtCh2OutputD})
        Me.pnlIOBit1 = New Panel With {.Name = "pnlIOBit1", .Bounds = New Rectangle(220, 32, 18, 85)}
        Me.rbtCh1Standard = New RadioButton With {.Name = "rbtCh1Standard", .Bounds = New Rectangle(2, 0, 14, 14)}
        Me.rbtCh1PulUp = New RadioButton With {.Name = "rbtCh1PulUp", .Bounds = New Rectangle(2, 17, 14, 14)}
        Me.rbtCh1PullDown = New RadioButton With {.Name = "rbtCh1PullDown", .Bounds = New Rectangle(2, 34, 14, 14)}
        Me.rbtCh1OutputE = New RadioButton With {.Name = "rbtCh1OutputE", .Bounds = New Rectangle(2, 51, 14, 14)}
        Me.rbtCh1OutputD = New RadioButton With {.Name = "rbtCh1OutputD", .Bounds = New Rectangle(2, 68, 14, 14)}
        Me.pnlIOBit1.Controls.AddRange(New Control() {Me.rbtCh1Standard, Me.rbtCh1PulUp, Me.rbtCh1PullDown, Me.rbtCh1OutputE, Me.rbtCh1OutputD})
        Me.pnlADBit4 = New Panel With {.Name = "pnlADBit4", .Bounds = New Rectangle(290, 32, 18, 102)}
        Me.rbtADCh4Standard = New RadioButton With {.Name = "rbtADCh4Standard", .Bounds = New Rectangle(2, 0, 14, 14)}
        Me.rbtADCh4PulUp = New RadioButton With {.Name = "rbtADCh4PulUp", .Bounds = New Rectangle(2, 17, 14, 14)}
        Me.rbtADCh4PullDown = New RadioButton With {.Name = "rbtADCh4PullDown", .Bounds = New Rectangle(2, 34, 14, 14)}
        Me.rbtADCh4OutputE = New RadioButton With {.Name = "rbtADCh4OutputE", .Bounds = New Rectangle(2, 51, 14, 14)}
        Me.rbtADCh4OutputD = New RadioButton With {.Name = "rbtADCh4OutputD", .Bounds = New Rectangle(2, 68, 14, 14)}
        Me.rbtADCh4Analog = New RadioButton With {.Name = "rbtADCh4Analog", .Bounds = New Rectangle(2, 85, 14, 14)}
        Me.pnlADBit4.Controls.AddRange(New Control() {Me.rbtADCh4Standard, Me.rbtADCh4PulUp, Me.rbtADCh4PullDown, Me.rbtADCh4OutputE, Me.rbtADCh4OutputD, Me.rbtADCh4Analog})
        Me.pnlADBit3 = New Panel With {.Name = "pnlADBit3", .Bounds = New Rectangle(313, 32, 18, 102)}
        Me.rbtADCh3Standard = New RadioButton With {.Name = "rbtADCh3Standard", .Bounds = New Rectangle(2, 0, 14, 14)}
        Me.rbtADCh3PulUp = New RadioButton With {.Name = "rbtADCh3PulUp", .Bounds = New Rectangle(2, 17, 14, 14)}
        Me.rbtADCh3PullDown = New RadioButton With {.Name = "rbtADCh3PullDown", .Bounds = New Rectangle(2, 34, 14, 14)}
        Me.rbtADCh3OutputE = New RadioButton With {.Name = "rbtADCh3OutputE", .Bounds = New Rectangle(2, 51, 14, 14)}
        Me.rbtADCh3OutputD = New RadioButton With {.Name = "rbtADCh3OutputD", .Bounds = New Rectangle(2, 68, 14, 14)}
        Me.rbtADCh3Analog = New RadioButton With {.Name = "rbtADCh3Analog", .Bounds = New Rectangle(2, 85, 14, 14)}
        Me.pnlADBit3.Controls.AddRange(New Control() {Me.rbtADCh3Standard, Me.rbtADCh3PulUp, Me.rbtADCh3PullDown, Me.rbtADCh3OutputE, Me.rbtADCh3OutputD, Me.rbtADCh3Analog})
        Me.pnlADBit2 = New Panel With {.Name = "pnlADBit2", .Bounds = New Rectangle(336, 32, 18, 102)}
        Me.rbtADCh2Standard = New RadioButton With {.Name = "rbtADCh2Standard", .Bounds = New Rectangle(2, 0, 14, 14)}
        Me.rbtADCh2PulUp = New RadioButton With {.Name = "rbtADCh2PulUp", .Bounds = New Rectangle(2, 17, 14, 14)}
        Me.rbtADCh2PullDown = New RadioButton With {.Name = "rbtADCh2PullDown", .Bounds = New Rectangle(2, 34, 14, 14)}
        Me.rbtADCh2OutputE = New RadioButton With {.Name = "rbtADCh2OutputE", .Bounds = New Rectangle(2, 51, 14, 14)}
        Me.rbtADCh2OutputD = New RadioButton With {.Name = "rbtADCh2OutputD", .Bounds = New Rectangle(2, 68, 14, 14)}
        Me.rbtADCh2Analog = New RadioButton With {.Name = "rbtADCh2Analog", .Bounds = New Rectangle(2, 85, 14, 14)}
        Me.pnlADBit2.Controls.AddRange(New Control() {Me.rbtADCh2Standard, Me.rbtADCh2PulUp, Me.rbtADCh2PullDown, Me.rbtADCh2OutputE, Me.rbtADCh2OutputD, Me.rbtADCh2Analog})
        Me.pnlADBit1 = New Panel With {.Name = "pnlADBit1", .Bounds = New Rectangle(359, 32, 18, 102)}
        Me.rbtADCh1Standard = New RadioButton With {.Name = "rbtADCh1Standard", .Bounds = New Rectangle(2, 0, 14, 14)}
        Me.rbtADCh1PulUp = New RadioButton With {.Name = "rbtADCh1PulUp", .Bounds = New Rectangle(2, 17, 14, 14)}
        Me.rbtADCh1PullDown = New RadioButton With {.Name = "rbtADCh1PullDown", .Bounds = New Rectangle(2, 34, 14, 14)}
        Me.rbtADCh1OutputE = New RadioButton With {.Name = "rbtADCh1OutputE", .Bounds = New Rectangle(2, 51, 14, 14)}
        Me.rbtADCh1OutputD = New RadioButton With {.Name = "rbtADCh1OutputD", .Bounds = New Rectangle(2, 68, 14, 14)}
        Me.rbtADCh1Analog = New RadioButton With {.Name = "rbtADCh1Analog", .Bounds = New Rectangle(2, 85, 14, 14)}
        Me.pnlADBit1.Controls.AddRange(New Control() {Me.rbtADCh1Standard, Me.rbtADCh1PulUp, Me.rbtADCh1PullDown, Me.rbtADCh1OutputE, Me.rbtADCh1OutputD, Me.rbtADCh1Analog})
        Me.gbxIO.Controls.AddRange(New Control() {Me.lblIOBit1, Me.lblADBit1, Me.lblStandard, Me.lblPulUp, Me.lblPulDown, Me.lblOutputE, Me.lblOutputD, Me.lblADIn, Me.pnlIOBit4, Me.pnlIOBit3, Me.pnlIOBit2, Me.pnlIOBit1, Me.pnlADBit4, Me.pnlADBit3, Me.pnlADBit2, Me.pnlADBit1})
        'MS拡張I/O（BANK1～4）
        Me.gbxMSExtendedIO = New GroupBox With {.Name = "gbxMSExtendedIO", .Bounds = New Rectangle(470, 432, 418, 141)}
        Me.lblBank1 = New Label With {.Name = "lblBank1", .Location = New Point(10, 24), .AutoSize = True}
        Me.cbxBank1 = New ComboBox With {.Name = "cbxBank1", .Bounds = New Rectangle(70, 20, 150, 20), .DropDownStyle = ComboBoxStyle.DropDownList}
        Me.lblBank2 = New Label With {.Name = "lblBank2", .Location = New Point(10, 50), .AutoSize = True}
        Me.cbxBank2 = New ComboBox With {.Name = "cbxBank2", .Bounds = New Rectangle(70, 46, 150, 20), .DropDownStyle = ComboBoxStyle.DropDownList}
        Me.lblBank3 = New Label With {.Name = "lblBank3", .Location = New Point(10, 76), .AutoSize = True}
        Me.cbxBank3 = New ComboBox With {.Name = "cbxBank3", .Bounds = New Rectangle(70, 72, 150, 20), .DropDownStyle = ComboBoxStyle.DropDownList}
        Me.lblBank4 = New Label With {.Name = "lblBank4", .Location = New Point(10, 102), .AutoSize = True}
        Me.cbxBank4 = New ComboBox With {.Name = "cbxBank4", .Bounds = New Rectangle(70, 98, 150, 20), .DropDownStyle = ComboBoxStyle.DropDownList}
        Me.btnExtendedIO = New Button With {.Name = "btnExtendedIO", .Bounds = New Rectangle(240, 20, 110, 25), .Text = "拡張IO"}
        Me.gbxMSExtendedIO.Controls.AddRange(New Control() {Me.lblBank1, Me.cbxBank1, Me.lblBank2, Me.cbxBank2, Me.lblBank3, Me.cbxBank3, Me.lblBank4, Me.cbxBank4, Me.btnExtendedIO})
        'BasicConfig
        Me.AutoScaleMode = AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(900, 585)
        Me.Controls.AddRange(New Control() {Me.gbxMSExtendedIO, Me.gbxIO, Me.gbxScriptSetup, Me.gbxConfig, Me.gbxEnMotion, Me.LblSelectID, Me.txtSelectID, Me.pbxLock, Me.btnRomRead, Me.btnSend, Me.btnUnlock, Me.lblNoteWriteReboot, Me.btnConfigMirror, Me.MenuStrip})
        Me.MainMenuStrip = Me.MenuStrip
        Me.MaximizeBox = False
        Me.Name = "BasicConfig"
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "基本設定"
    End Sub
End Class
