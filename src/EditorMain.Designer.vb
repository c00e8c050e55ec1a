Partial Class EditorMain
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EditorMain))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.ファイルFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.新規作成NToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ファイルから読込みRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ファイルへ保存WToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ファイル一括読み書きAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiScriptPRange = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiScriptPrintPageSetup = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiScriptPrintout = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiScriptPrintView = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.終了XToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.編集EToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.直前に戻すZToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.やり直しToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.コピーTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.切り取りCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.貼り付けPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.挿入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.削除DToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.記憶行表示LToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.設定SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CAN通信ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SEED設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.固定設定表示BToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.基本設定MToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.モータ設定LToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.選択設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.設定印刷ページ設定 = New System.Windows.Forms.ToolStripMenuItem()
        Me.設定印刷PToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.印刷プレビューToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.メモリロック設定LToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ID変更IToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.パスワード変更PToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.言語_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Japanese_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.English_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.バージョン適合確認VToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SEEDEDITORのバージョン情報AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnScript8 = New System.Windows.Forms.Button()
        Me.btnScript7 = New System.Windows.Forms.Button()
        Me.btnScript6 = New System.Windows.Forms.Button()
        Me.btnScript5 = New System.Windows.Forms.Button()
        Me.btnScript2 = New System.Windows.Forms.Button()
        Me.btnScript1 = New System.Windows.Forms.Button()
        Me.btnScript4 = New System.Windows.Forms.Button()
        Me.btnScript3 = New System.Windows.Forms.Button()
        Me.btnScriptWrite = New System.Windows.Forms.Button()
        Me.btnScriptRead = New System.Windows.Forms.Button()
        Me.lblScriptNo = New System.Windows.Forms.Label()
        Me.tssCANConnect = New System.Windows.Forms.ToolStripStatusLabel()
        Me.pnlDataInput = New System.Windows.Forms.Panel()
        Me.nudScriptNo = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.gbxScriptView = New System.Windows.Forms.GroupBox()
        Me.vsbScriptScroll = New System.Windows.Forms.VScrollBar()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.tssCANStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnCANConnect = New System.Windows.Forms.Button()
        Me.gbxDataInput = New System.Windows.Forms.GroupBox()
        Me.gbxAction = New System.Windows.Forms.GroupBox()
        Me.btnScrptStop = New System.Windows.Forms.Button()
        Me.btnRegRef = New System.Windows.Forms.Button()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.gbxJOG = New System.Windows.Forms.GroupBox()
        Me.rbtSpeed2 = New System.Windows.Forms.RadioButton()
        Me.lblJOGSpeed2 = New System.Windows.Forms.Label()
        Me.lblJOGSpeedUnit2 = New System.Windows.Forms.Label()
        Me.rbtSpeed1 = New System.Windows.Forms.RadioButton()
        Me.nudJOGSpeed1 = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.nudJOGStep = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.nudJOGSpeed2 = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.nudTarget = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.btnGo = New System.Windows.Forms.Button()
        Me.lblJOGSpeed1 = New System.Windows.Forms.Label()
        Me.lblJOGPuls = New System.Windows.Forms.Label()
        Me.lblPulsUnit = New System.Windows.Forms.Label()
        Me.lblJOGSpeedUnit = New System.Windows.Forms.Label()
        Me.btnOneReset = New System.Windows.Forms.Button()
        Me.btnJOGPlus = New System.Windows.Forms.Button()
        Me.btnJOGMinus = New System.Windows.Forms.Button()
        Me.lblDestination = New System.Windows.Forms.Label()
        Me.pnlNowPos = New System.Windows.Forms.Panel()
        Me.lblNowPosData = New System.Windows.Forms.Label()
        Me.gbxMonitor = New System.Windows.Forms.GroupBox()
        Me.lblTargetUnit = New System.Windows.Forms.Label()
        Me.lblTarget = New System.Windows.Forms.Label()
        Me.pnlTarget = New System.Windows.Forms.Panel()
        Me.lblTargetData = New System.Windows.Forms.Label()
        Me.pnlStatus = New System.Windows.Forms.Panel()
        Me.lblMotorStatus = New System.Windows.Forms.Label()
        Me.lblMathCurrent = New System.Windows.Forms.Label()
        Me.lblDeviationUnit = New System.Windows.Forms.Label()
        Me.lblSpeedUnit = New System.Windows.Forms.Label()
        Me.lblNowPosUnit = New System.Windows.Forms.Label()
        Me.lblVolt = New System.Windows.Forms.Label()
        Me.lblVoltUnit = New System.Windows.Forms.Label()
        Me.pnlVolt = New System.Windows.Forms.Panel()
        Me.lblVoltData = New System.Windows.Forms.Label()
        Me.lblMsrCurUnit = New System.Windows.Forms.Label()
        Me.pnlMsrCur = New System.Windows.Forms.Panel()
        Me.lblMsrCurData = New System.Windows.Forms.Label()
        Me.lblOpCurUnit = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lblTemprature = New System.Windows.Forms.Label()
        Me.lblCurrent = New System.Windows.Forms.Label()
        Me.lblDeviation = New System.Windows.Forms.Label()
        Me.pnlDeviation = New System.Windows.Forms.Panel()
        Me.lblDeviationData = New System.Windows.Forms.Label()
        Me.pnlSpeed = New System.Windows.Forms.Panel()
        Me.lblSpeedData = New System.Windows.Forms.Label()
        Me.lblSpeed = New System.Windows.Forms.Label()
        Me.pnlOutCurrent = New System.Windows.Forms.Panel()
        Me.lblOutCurrentData = New System.Windows.Forms.Label()
        Me.lblTmprtUnit = New System.Windows.Forms.Label()
        Me.pnlTmprt = New System.Windows.Forms.Panel()
        Me.lblTmprtData = New System.Windows.Forms.Label()
        Me.cbxMonitorON = New System.Windows.Forms.CheckBox()
        Me.lblNowPos = New System.Windows.Forms.Label()
        Me.lblAD3 = New System.Windows.Forms.Label()
        Me.lblAD2 = New System.Windows.Forms.Label()
        Me.lblAD1 = New System.Windows.Forms.Label()
        Me.lblAD0 = New System.Windows.Forms.Label()
        Me.pnlAD3 = New System.Windows.Forms.Panel()
        Me.lblAD3Data = New System.Windows.Forms.Label()
        Me.pnlAD2 = New System.Windows.Forms.Panel()
        Me.lblAD2Data = New System.Windows.Forms.Label()
        Me.pnlAD1 = New System.Windows.Forms.Panel()
        Me.lblAD1Data = New System.Windows.Forms.Label()
        Me.pnlAD0 = New System.Windows.Forms.Panel()
        Me.lblAD0Data = New System.Windows.Forms.Label()
        Me.btnDispChange = New System.Windows.Forms.Button()
        Me.cmsPDtEdit = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.行削除DToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.行挿入IToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.時間一括入力TToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.gbxIO = New System.Windows.Forms.GroupBox()
        Me.lblIOBit282F = New System.Windows.Forms.Label()
        Me.lblIOBit2027 = New System.Windows.Forms.Label()
        Me.lblIOBit181F = New System.Windows.Forms.Label()
        Me.lblIObit1017 = New System.Windows.Forms.Label()
        Me.lblIOBank4 = New System.Windows.Forms.Label()
        Me.pnlIOBank4 = New System.Windows.Forms.Panel()
        Me.lblIOBank4Data = New System.Windows.Forms.Label()
        Me.lblIOBank3 = New System.Windows.Forms.Label()
        Me.pnlIOBank3 = New System.Windows.Forms.Panel()
        Me.lblIOBank3Data = New System.Windows.Forms.Label()
        Me.lblIOBank2 = New System.Windows.Forms.Label()
        Me.pnlIOBank2 = New System.Windows.Forms.Panel()
        Me.lblIOBank2Data = New System.Windows.Forms.Label()
        Me.lblIOBank1 = New System.Windows.Forms.Label()
        Me.pnlIOBank1 = New System.Windows.Forms.Panel()
        Me.lblIOBank1Data = New System.Windows.Forms.Label()
        Me.pnlAD5 = New System.Windows.Forms.Panel()
        Me.lblAD5Data = New System.Windows.Forms.Label()
        Me.lblAD5 = New System.Windows.Forms.Label()
        Me.pnlAD4 = New System.Windows.Forms.Panel()
        Me.lblAD4Data = New System.Windows.Forms.Label()
        Me.lblAD4 = New System.Windows.Forms.Label()
        Me.cbxIOMonitor = New System.Windows.Forms.CheckBox()
        Me.lblIO0 = New System.Windows.Forms.Label()
        Me.lblIO1 = New System.Windows.Forms.Label()
        Me.lblIO3 = New System.Windows.Forms.Label()
        Me.lblIO2 = New System.Windows.Forms.Label()
        Me.pnlIO2 = New System.Windows.Forms.Panel()
        Me.lblIOBit2 = New System.Windows.Forms.Label()
        Me.pnlIO3 = New System.Windows.Forms.Panel()
        Me.lblIOBit3 = New System.Windows.Forms.Label()
        Me.pnlIO0 = New System.Windows.Forms.Panel()
        Me.lblIOBit0 = New System.Windows.Forms.Label()
        Me.pnlIO1 = New System.Windows.Forms.Panel()
        Me.lblIOBit1 = New System.Windows.Forms.Label()
        Me.btnAStop = New System.Windows.Forms.Button()
        Me.tmScroll = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnMotorOn = New System.Windows.Forms.Button()
        Me.btnMotorOff = New System.Windows.Forms.Button()
        Me.cbxPrgStatus = New System.Windows.Forms.CheckBox()
        Me.lblExecScrp = New System.Windows.Forms.Label()
        Me.lblExcLine = New System.Windows.Forms.Label()
        Me.lblID14 = New System.Windows.Forms.Label()
        Me.lblID13 = New System.Windows.Forms.Label()
        Me.lblID12 = New System.Windows.Forms.Label()
        Me.lblID11 = New System.Windows.Forms.Label()
        Me.lblID10 = New System.Windows.Forms.Label()
        Me.lblID9 = New System.Windows.Forms.Label()
        Me.lblID8 = New System.Windows.Forms.Label()
        Me.lblID7 = New System.Windows.Forms.Label()
        Me.lblID6 = New System.Windows.Forms.Label()
        Me.lblID5 = New System.Windows.Forms.Label()
        Me.lblID4 = New System.Windows.Forms.Label()
        Me.lblID3 = New System.Windows.Forms.Label()
        Me.lblID2 = New System.Windows.Forms.Label()
        Me.lblID1 = New System.Windows.Forms.Label()
        Me.btnErrorReset = New System.Windows.Forms.Button()
        Me.btnReleaseAStop = New System.Windows.Forms.Button()
        Me.lblIDTitle = New System.Windows.Forms.Label()
        Me.lblExcPnt = New System.Windows.Forms.Label()
        Me.nudReadRpeatCount = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.gbxProgramStatus = New System.Windows.Forms.GroupBox()
        Me.pnlExcPnt = New System.Windows.Forms.Panel()
        Me.lblExecPntNo = New System.Windows.Forms.Label()
        Me.lblExecLine = New System.Windows.Forms.Label()
        Me.lblExecScriptNo = New System.Windows.Forms.Label()
        Me.pnlExcLine = New System.Windows.Forms.Panel()
        Me.pnlExcScrp = New System.Windows.Forms.Panel()
        Me.pnlID14 = New System.Windows.Forms.Panel()
        Me.pnlID13 = New System.Windows.Forms.Panel()
        Me.pnlID12 = New System.Windows.Forms.Panel()
        Me.pnlID11 = New System.Windows.Forms.Panel()
        Me.pnlID10 = New System.Windows.Forms.Panel()
        Me.pnlID9 = New System.Windows.Forms.Panel()
        Me.pnlID8 = New System.Windows.Forms.Panel()
        Me.pnlID7 = New System.Windows.Forms.Panel()
        Me.pnlID6 = New System.Windows.Forms.Panel()
        Me.pnlID5 = New System.Windows.Forms.Panel()
        Me.pnlID4 = New System.Windows.Forms.Panel()
        Me.pnlID3 = New System.Windows.Forms.Panel()
        Me.pnlID2 = New System.Windows.Forms.Panel()
        Me.pnlID1 = New System.Windows.Forms.Panel()
        Me.nudMonitorTime = New System.Windows.Forms.NumericUpDown()
        Me.pnlIDLED1 = New System.Windows.Forms.Panel()
        Me.pnlIDLED2 = New System.Windows.Forms.Panel()
        Me.pnlIDLED3 = New System.Windows.Forms.Panel()
        Me.pnlIDLED4 = New System.Windows.Forms.Panel()
        Me.pnlIDLED5 = New System.Windows.Forms.Panel()
        Me.pnlIDLED6 = New System.Windows.Forms.Panel()
        Me.pnlIDLED7 = New System.Windows.Forms.Panel()
        Me.pnlIDLED8 = New System.Windows.Forms.Panel()
        Me.pnlIDLED9 = New System.Windows.Forms.Panel()
        Me.pnlIDLED10 = New System.Windows.Forms.Panel()
        Me.pnlIDLED11 = New System.Windows.Forms.Panel()
        Me.pnlIDLED12 = New System.Windows.Forms.Panel()
        Me.pnlIDLED13 = New System.Windows.Forms.Panel()
        Me.pnlIDLED14 = New System.Windows.Forms.Panel()
        Me.pbIdScan = New System.Windows.Forms.ProgressBar()
        Me.lblMainTitle = New System.Windows.Forms.Label()
        Me.pbScript = New System.Windows.Forms.ProgressBar()
        Me.tmMonit = New System.Windows.Forms.Timer(Me.components)
        Me.lblMouseWheel = New System.Windows.Forms.Label()
        Me.lblRingBuffer = New System.Windows.Forms.Label()
        Me.lblDbNo = New System.Windows.Forms.Label()
        Me.lblDelayTime = New System.Windows.Forms.Label()
        Me.cmsEdit = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.直前に戻すUToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.やり直しRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.コピーCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.削除DToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.貼り付けPToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.挿入IToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.クリアDelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.記憶行表示LToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.pdScriptPDoc = New System.Drawing.Printing.PrintDocument()
        Me.psScriptDlg = New System.Windows.Forms.PageSetupDialog()
        Me.pprvScriptDlg = New System.Windows.Forms.PrintPreviewDialog()
        Me.pScriptDlg = New System.Windows.Forms.PrintDialog()
        Me.pdSetupPDoc = New System.Drawing.Printing.PrintDocument()
        Me.psSetupDlg = New System.Windows.Forms.PageSetupDialog()
        Me.pprvSetupDlg = New System.Windows.Forms.PrintPreviewDialog()
        Me.pSetupDlg = New System.Windows.Forms.PrintDialog()
        Me.lblUndoInfo = New System.Windows.Forms.Label()
        Me.btnFormAnalise = New System.Windows.Forms.Button()
        Me.btnUnitDebug = New System.Windows.Forms.Button()
        Me.cbxContRead = New System.Windows.Forms.CheckBox()
        Me.cbxContReadVerify = New System.Windows.Forms.CheckBox()
        Me.cbxReadRepeat = New System.Windows.Forms.CheckBox()
        Me.tbxRedRepeatCount = New System.Windows.Forms.TextBox()
        Me.lblSuspend = New System.Windows.Forms.Label()
        Me.lblResume = New System.Windows.Forms.Label()
        Me.lblReceiveInterruptLapes = New System.Windows.Forms.Label()
        Me.lblReceiveCount = New System.Windows.Forms.Label()
        Me.lbltmMonitLapse = New System.Windows.Forms.Label()
        Me.tmForcedOutage = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip.SuspendLayout()
        Me.pnlDataInput.SuspendLayout()
        CType(Me.nudScriptNo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxScriptView.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.gbxDataInput.SuspendLayout()
        Me.gbxAction.SuspendLayout()
        Me.gbxJOG.SuspendLayout()
        CType(Me.nudJOGSpeed1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudJOGStep, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudJOGSpeed2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTarget, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlNowPos.SuspendLayout()
        Me.gbxMonitor.SuspendLayout()
        Me.pnlTarget.SuspendLayout()
        Me.pnlStatus.SuspendLayout()
        Me.pnlVolt.SuspendLayout()
        Me.pnlMsrCur.SuspendLayout()
        Me.pnlDeviation.SuspendLayout()
        Me.pnlSpeed.SuspendLayout()
        Me.pnlOutCurrent.SuspendLayout()
        Me.pnlTmprt.SuspendLayout()
        Me.pnlAD3.SuspendLayout()
        Me.pnlAD2.SuspendLayout()
        Me.pnlAD1.SuspendLayout()
        Me.pnlAD0.SuspendLayout()
        Me.cmsPDtEdit.SuspendLayout()
        Me.gbxIO.SuspendLayout()
        Me.pnlIOBank4.SuspendLayout()
        Me.pnlIOBank3.SuspendLayout()
        Me.pnlIOBank2.SuspendLayout()
        Me.pnlIOBank1.SuspendLayout()
        Me.pnlAD5.SuspendLayout()
        Me.pnlAD4.SuspendLayout()
        Me.pnlIO2.SuspendLayout()
        Me.pnlIO3.SuspendLayout()
        Me.pnlIO0.SuspendLayout()
        Me.pnlIO1.SuspendLayout()
        CType(Me.nudReadRpeatCount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxProgramStatus.SuspendLayout()
        Me.pnlExcPnt.SuspendLayout()
        Me.pnlExcLine.SuspendLayout()
        Me.pnlExcScrp.SuspendLayout()
        Me.pnlID14.SuspendLayout()
        Me.pnlID13.SuspendLayout()
        Me.pnlID12.SuspendLayout()
        Me.pnlID11.SuspendLayout()
        Me.pnlID10.SuspendLayout()
        Me.pnlID9.SuspendLayout()
        Me.pnlID8.SuspendLayout()
        Me.pnlID7.SuspendLayout()
        Me.pnlID6.SuspendLayout()
        Me.pnlID5.SuspendLayout()
        Me.pnlID4.SuspendLayout()
        Me.pnlID3.SuspendLayout()
        Me.pnlID2.SuspendLayout()
        Me.pnlID1.SuspendLayout()
        CType(Me.nudMonitorTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsEdit.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルFToolStripMenuItem, Me.編集EToolStripMenuItem, Me.設定SToolStripMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(858, 26)
        Me.MenuStrip.TabIndex = 12
        Me.MenuStrip.Text = "MenuStrip1"
        '
        'ファイルFToolStripMenuItem
        '
        Me.ファイルFToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.新規作成NToolStripMenuItem, Me.ToolStripSeparator5, Me.ファイルから読込みRToolStripMenuItem, Me.ファイルへ保存WToolStripMenuItem, Me.ToolStripSeparator1, Me.ファイル一括読み書きAToolStripMenuItem, Me.ToolStripSeparator8, Me.tsmiScriptPRange, Me.tsmiScriptPrintPageSetup, Me.tsmiScriptPrintout, Me.tsmiScriptPrintView, Me.ToolStripSeparator11, Me.終了XToolStripMenuItem})
        Me.ファイルFToolStripMenuItem.Name = "ファイルFToolStripMenuItem"
        Me.ファイルFToolStripMenuItem.Size = New System.Drawing.Size(85, 22)
        Me.ファイルFToolStripMenuItem.Text = "ファイル(&F)"
        '
        '新規作成NToolStripMenuItem
        '
        Me.新規作成NToolStripMenuItem.Name = "新規作成NToolStripMenuItem"
        Me.新規作成NToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.新規作成NToolStripMenuItem.Text = "新規作成(&N)"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(188, 6)
        '
        'ファイルから読込みRToolStripMenuItem
        '
        Me.ファイルから読込みRToolStripMenuItem.Name = "ファイルから読込みRToolStripMenuItem"
        Me.ファイルから読込みRToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.ファイルから読込みRToolStripMenuItem.Text = "ファイルから開く(&O)"
        '
        'ファイルへ保存WToolStripMenuItem
        '
        Me.ファイルへ保存WToolStripMenuItem.Name = "ファイルへ保存WToolStripMenuItem"
        Me.ファイルへ保存WToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.ファイルへ保存WToolStripMenuItem.Text = "ファイルへ保存(&W)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(188, 6)
        '
        'ファイル一括読み書きAToolStripMenuItem
        '
        Me.ファイル一括読み書きAToolStripMenuItem.Name = "ファイル一括読み書きAToolStripMenuItem"
        Me.ファイル一括読み書きAToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.ファイル一括読み書きAToolStripMenuItem.Text = "一括 読み/書き(&A)"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(188, 6)
        '
        'tsmiScriptPRange
        '
        Me.tsmiScriptPRange.Name = "tsmiScriptPRange"
        Me.tsmiScriptPRange.Size = New System.Drawing.Size(191, 22)
        Me.tsmiScriptPRange.Text = "印刷範囲設定(&R)"
        '
        'tsmiScriptPrintPageSetup
        '
        Me.tsmiScriptPrintPageSetup.Name = "tsmiScriptPrintPageSetup"
        Me.tsmiScriptPrintPageSetup.Size = New System.Drawing.Size(191, 22)
        Me.tsmiScriptPrintPageSetup.Text = "ぺージ設定(&U)"
        '
        'tsmiScriptPrintout
        '
        Me.tsmiScriptPrintout.Name = "tsmiScriptPrintout"
        Me.tsmiScriptPrintout.Size = New System.Drawing.Size(191, 22)
        Me.tsmiScriptPrintout.Text = "印刷(&P)"
        '
        'tsmiScriptPrintView
        '
        Me.tsmiScriptPrintView.Name = "tsmiScriptPrintView"
        Me.tsmiScriptPrintView.Size = New System.Drawing.Size(191, 22)
        Me.tsmiScriptPrintView.Text = "印刷プレビュー(&V)"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(188, 6)
        '
        '終了XToolStripMenuItem
        '
        Me.終了XToolStripMenuItem.Name = "終了XToolStripMenuItem"
        Me.終了XToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.終了XToolStripMenuItem.Text = "終了(&X)"
        '
        '編集EToolStripMenuItem
        '
        Me.編集EToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.直前に戻すZToolStripMenuItem, Me.やり直しToolStripMenuItem, Me.ToolStripSeparator6, Me.コピーTToolStripMenuItem, Me.切り取りCToolStripMenuItem, Me.貼り付けPToolStripMenuItem, Me.挿入ToolStripMenuItem, Me.削除DToolStripMenuItem, Me.ToolStripSeparator7, Me.記憶行表示LToolStripMenuItem})
        Me.編集EToolStripMenuItem.Name = "編集EToolStripMenuItem"
        Me.編集EToolStripMenuItem.Size = New System.Drawing.Size(61, 22)
        Me.編集EToolStripMenuItem.Text = "編集(&E)"
        '
        '直前に戻すZToolStripMenuItem
        '
        Me.直前に戻すZToolStripMenuItem.Name = "直前に戻すZToolStripMenuItem"
        Me.直前に戻すZToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.直前に戻すZToolStripMenuItem.Text = "直前に戻す(&U) "
        '
        'やり直しToolStripMenuItem
        '
        Me.やり直しToolStripMenuItem.Name = "やり直しToolStripMenuItem"
        Me.やり直しToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.やり直しToolStripMenuItem.Text = "やり直し(&R)"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(156, 6)
        '
        'コピーTToolStripMenuItem
        '
        Me.コピーTToolStripMenuItem.Name = "コピーTToolStripMenuItem"
        Me.コピーTToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.コピーTToolStripMenuItem.Text = "コピー(&C)"
        '
        '切り取りCToolStripMenuItem
        '
        Me.切り取りCToolStripMenuItem.Name = "切り取りCToolStripMenuItem"
        Me.切り取りCToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.切り取りCToolStripMenuItem.Text = "削除(&D)"
        '
        '貼り付けPToolStripMenuItem
        '
        Me.貼り付けPToolStripMenuItem.Name = "貼り付けPToolStripMenuItem"
        Me.貼り付けPToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.貼り付けPToolStripMenuItem.Text = "貼り付け(&P)"
        '
        '挿入ToolStripMenuItem
        '
        Me.挿入ToolStripMenuItem.Name = "挿入ToolStripMenuItem"
        Me.挿入ToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.挿入ToolStripMenuItem.Text = "挿入(&I)"
        '
        '削除DToolStripMenuItem
        '
        Me.削除DToolStripMenuItem.Name = "削除DToolStripMenuItem"
        Me.削除DToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.削除DToolStripMenuItem.Text = "クリア(Del)"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(156, 6)
        '
        '記憶行表示LToolStripMenuItem
        '
        Me.記憶行表示LToolStripMenuItem.Name = "記憶行表示LToolStripMenuItem"
        Me.記憶行表示LToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.記憶行表示LToolStripMenuItem.Text = "記憶行表示(&L)"
        '
        '設定SToolStripMenuItem
        '
        Me.設定SToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CAN通信ToolStripMenuItem, Me.ToolStripSeparator2, Me.SEED設定ToolStripMenuItem, Me.ToolStripSeparator3, Me.言語_ToolStripMenuItem, Me.ToolStripSeparator14, Me.バージョン適合確認VToolStripMenuItem, Me.SEEDEDITORのバージョン情報AToolStripMenuItem})
        Me.設定SToolStripMenuItem.Name = "設定SToolStripMenuItem"
        Me.設定SToolStripMenuItem.Size = New System.Drawing.Size(62, 22)
        Me.設定SToolStripMenuItem.Text = "設定(&S)"
        '
        'CAN通信ToolStripMenuItem
        '
        Me.CAN通信ToolStripMenuItem.Name = "CAN通信ToolStripMenuItem"
        Me.CAN通信ToolStripMenuItem.Size = New System.Drawing.Size(275, 22)
        Me.CAN通信ToolStripMenuItem.Text = "CAN通信(&C)"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(272, 6)
        '
        'SEED設定ToolStripMenuItem
        '
        Me.SEED設定ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.固定設定表示BToolStripMenuItem, Me.基本設定MToolStripMenuItem, Me.モータ設定LToolStripMenuItem, Me.ToolStripSeparator12, Me.ToolStripMenuItem2, Me.ToolStripSeparator13, Me.メモリロック設定LToolStripMenuItem, Me.ID変更IToolStripMenuItem, Me.パスワード変更PToolStripMenuItem})
        Me.SEED設定ToolStripMenuItem.Name = "SEED設定ToolStripMenuItem"
        Me.SEED設定ToolStripMenuItem.Size = New System.Drawing.Size(275, 22)
        Me.SEED設定ToolStripMenuItem.Text = "SEED設定(&S)"
        '
        '固定設定表示BToolStripMenuItem
        '
        Me.固定設定表示BToolStripMenuItem.Name = "固定設定表示BToolStripMenuItem"
        Me.固定設定表示BToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.固定設定表示BToolStripMenuItem.Text = "固定設定表示(&F)"
        '
        '基本設定MToolStripMenuItem
        '
        Me.基本設定MToolStripMenuItem.Name = "基本設定MToolStripMenuItem"
        Me.基本設定MToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.基本設定MToolStripMenuItem.Text = "基本設定(&B)"
        '
        'モータ設定LToolStripMenuItem
        '
        Me.モータ設定LToolStripMenuItem.Name = "モータ設定LToolStripMenuItem"
        Me.モータ設定LToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.モータ設定LToolStripMenuItem.Text = "モータ設定(&M)"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(198, 6)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.選択設定ToolStripMenuItem, Me.設定印刷ページ設定, Me.設定印刷PToolStripMenuItem, Me.印刷プレビューToolStripMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(201, 22)
        Me.ToolStripMenuItem2.Text = "SEED設定印刷(&P)"
        '
        '選択設定ToolStripMenuItem
        '
        Me.選択設定ToolStripMenuItem.Name = "選択設定ToolStripMenuItem"
        Me.選択設定ToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.選択設定ToolStripMenuItem.Text = "選択設定(&S)"
        '
        '設定印刷ページ設定
        '
        Me.設定印刷ページ設定.Name = "設定印刷ページ設定"
        Me.設定印刷ページ設定.Size = New System.Drawing.Size(178, 22)
        Me.設定印刷ページ設定.Text = "ページ設定(&U)"
        '
        '設定印刷PToolStripMenuItem
        '
        Me.設定印刷PToolStripMenuItem.Name = "設定印刷PToolStripMenuItem"
        Me.設定印刷PToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.設定印刷PToolStripMenuItem.Text = "印刷(&P)"
        '
        '印刷プレビューToolStripMenuItem
        '
        Me.印刷プレビューToolStripMenuItem.Name = "印刷プレビューToolStripMenuItem"
        Me.印刷プレビューToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.印刷プレビューToolStripMenuItem.Text = "印刷プレビュー(&V)"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(198, 6)
        '
        'メモリロック設定LToolStripMenuItem
        '
        Me.メモリロック設定LToolStripMenuItem.Name = "メモリロック設定LToolStripMenuItem"
        Me.メモリロック設定LToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.メモリロック設定LToolStripMenuItem.Text = "メモリ・ロック設定(&L)"
        '
        'ID変更IToolStripMenuItem
        '
        Me.ID変更IToolStripMenuItem.Name = "ID変更IToolStripMenuItem"
        Me.ID変更IToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.ID変更IToolStripMenuItem.Text = "ID変更(&I)"
        '
        'パスワード変更PToolStripMenuItem
        '
        Me.パスワード変更PToolStripMenuItem.Name = "パスワード変更PToolStripMenuItem"
        Me.パスワード変更PToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.パスワード変更PToolStripMenuItem.Text = "パスワード変更(&P)"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(272, 6)
        '
        '言語_ToolStripMenuItem
        '
        Me.言語_ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Japanese_ToolStripMenuItem, Me.English_ToolStripMenuItem})
        Me.言語_ToolStripMenuItem.Name = "言語_ToolStripMenuItem"
        Me.言語_ToolStripMenuItem.Size = New System.Drawing.Size(275, 22)
        Me.言語_ToolStripMenuItem.Text = "言語;Language(&L)"
        '
        'Japanese_ToolStripMenuItem
        '
        Me.Japanese_ToolStripMenuItem.Checked = True
        Me.Japanese_ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Japanese_ToolStripMenuItem.Name = "Japanese_ToolStripMenuItem"
        Me.Japanese_ToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.Japanese_ToolStripMenuItem.Text = "Japanese"
        '
        'English_ToolStripMenuItem
        '
        Me.English_ToolStripMenuItem.Name = "English_ToolStripMenuItem"
        Me.English_ToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.English_ToolStripMenuItem.Text = "English"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(272, 6)
        '
        'バージョン適合確認VToolStripMenuItem
        '
        Me.バージョン適合確認VToolStripMenuItem.Name = "バージョン適合確認VToolStripMenuItem"
        Me.バージョン適合確認VToolStripMenuItem.Size = New System.Drawing.Size(275, 22)
        Me.バージョン適合確認VToolStripMenuItem.Text = "バージョン適合確認(&V)"
        '
        'SEEDEDITORのバージョン情報AToolStripMenuItem
        '
        Me.SEEDEDITORのバージョン情報AToolStripMenuItem.Name = "SEEDEDITORのバージョン情報AToolStripMenuItem"
        Me.SEEDEDITORのバージョン情報AToolStripMenuItem.Size = New System.Drawing.Size(275, 22)
        Me.SEEDEDITORのバージョン情報AToolStripMenuItem.Text = "SEED EDITOR のバージョン情報(&A)"
        '
        'btnScript8
        '
        Me.btnScript8.Enabled = False
        Me.btnScript8.Font = New System.Drawing.Font("MS UI Gothic", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnScript8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnScript8.Location = New System.Drawing.Point(284, 21)
        Me.btnScript8.Name = "btnScript8"
        Me.btnScript8.Size = New System.Drawing.Size(40, 40)
        Me.btnScript8.TabIndex = 7
        Me.btnScript8.TabStop = False
        Me.btnScript8.Text = "８"
        Me.ToolTip1.SetToolTip(Me.btnScript8, "スクリプト8の動作をスタートします。")
        Me.btnScript8.UseVisualStyleBackColor = True
        '
        'btnScript7
        '
        Me.btnScript7.Enabled = False
        Me.btnScript7.Font = New System.Drawing.Font("MS UI Gothic", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnScript7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnScript7.Location = New System.Drawing.Point(244, 21)
        Me.btnScript7.Name = "btnScript7"
        Me.btnScript7.Size = New System.Drawing.Size(40, 40)
        Me.btnScript7.TabIndex = 6
        Me.btnScript7.TabStop = False
        Me.btnScript7.Text = "７"
        Me.ToolTip1.SetToolTip(Me.btnScript7, "スクリプト7の動作をスタートします。")
        Me.btnScript7.UseVisualStyleBackColor = True
        '
        'btnScript6
        '
        Me.btnScript6.BackColor = System.Drawing.SystemColors.Control
        Me.btnScript6.Enabled = False
        Me.btnScript6.Font = New System.Drawing.Font("MS UI Gothic", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnScript6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnScript6.Location = New System.Drawing.Point(204, 21)
        Me.btnScript6.Name = "btnScript6"
        Me.btnScript6.Size = New System.Drawing.Size(40, 40)
        Me.btnScript6.TabIndex = 5
        Me.btnScript6.TabStop = False
        Me.btnScript6.Text = "６"
        Me.ToolTip1.SetToolTip(Me.btnScript6, "スクリプト6の動作をスタートします。")
        Me.btnScript6.UseVisualStyleBackColor = True
        '
        'btnScript5
        '
        Me.btnScript5.Enabled = False
        Me.btnScript5.Font = New System.Drawing.Font("MS UI Gothic", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnScript5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnScript5.Location = New System.Drawing.Point(164, 21)
        Me.btnScript5.Name = "btnScript5"
        Me.btnScript5.Size = New System.Drawing.Size(40, 40)
        Me.btnScript5.TabIndex = 4
        Me.btnScript5.TabStop = False
        Me.btnScript5.Text = "５"
        Me.ToolTip1.SetToolTip(Me.btnScript5, "スクリプト5の動作をスタートします。")
        Me.btnScript5.UseVisualStyleBackColor = True
        '
        'btnScript2
        '
        Me.btnScript2.BackColor = System.Drawing.SystemColors.Control
        Me.btnScript2.Enabled = False
        Me.btnScript2.Font = New System.Drawing.Font("MS UI Gothic", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnScript2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnScript2.Location = New System.Drawing.Point(44, 21)
        Me.btnScript2.Name = "btnScript2"
        Me.btnScript2.Size = New System.Drawing.Size(40, 40)
        Me.btnScript2.TabIndex = 1
        Me.btnScript2.TabStop = False
        Me.btnScript2.Text = "2"
        Me.ToolTip1.SetToolTip(Me.btnScript2, "スクリプト2の動作をスタートします。")
        Me.btnScript2.UseVisualStyleBackColor = True
        '
        'btnScript1
        '
        Me.btnScript1.BackColor = System.Drawing.SystemColors.Control
        Me.btnScript1.Enabled = False
        Me.btnScript1.Font = New System.Drawing.Font("MS UI Gothic", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnScript1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnScript1.Location = New System.Drawing.Point(4, 21)
        Me.btnScript1.Name = "btnScript1"
        Me.btnScript1.Size = New System.Drawing.Size(40, 40)
        Me.btnScript1.TabIndex = 0
        Me.btnScript1.TabStop = False
        Me.btnScript1.Text = "1"
        Me.ToolTip1.SetToolTip(Me.btnScript1, "スクリプト1の動作をスタートします。")
        Me.btnScript1.UseVisualStyleBackColor = True
        '
        'btnScript4
        '
        Me.btnScript4.Enabled = False
        Me.btnScript4.Font = New System.Drawing.Font("MS UI Gothic", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnScript4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnScript4.Location = New System.Drawing.Point(124, 21)
        Me.btnScript4.Name = "btnScript4"
        Me.btnScript4.Size = New System.Drawing.Size(40, 40)
        Me.btnScript4.TabIndex = 3
        Me.btnScript4.TabStop = False
        Me.btnScript4.Text = "４"
        Me.ToolTip1.SetToolTip(Me.btnScript4, "スクリプト4の動作をスタートします。")
        Me.btnScript4.UseVisualStyleBackColor = True
        '
        'btnScript3
        '
        Me.btnScript3.BackColor = System.Drawing.SystemColors.Control
        Me.btnScript3.Enabled = False
        Me.btnScript3.Font = New System.Drawing.Font("MS UI Gothic", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnScript3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnScript3.Location = New System.Drawing.Point(84, 21)
        Me.btnScript3.Name = "btnScript3"
        Me.btnScript3.Size = New System.Drawing.Size(40, 40)
        Me.btnScript3.TabIndex = 2
        Me.btnScript3.TabStop = False
        Me.btnScript3.Text = "3"
        Me.ToolTip1.SetToolTip(Me.btnScript3, "スクリプト3の動作をスタートします。")
        Me.btnScript3.UseVisualStyleBackColor = True
        '
        'btnScriptWrite
        '
        Me.btnScriptWrite.BackColor = System.Drawing.Color.PeachPuff
        Me.btnScriptWrite.Enabled = False
        Me.btnScriptWrite.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnScriptWrite.Location = New System.Drawing.Point(1, 4)
        Me.btnScriptWrite.Name = "btnScriptWrite"
        Me.btnScriptWrite.Size = New System.Drawing.Size(70, 39)
        Me.btnScriptWrite.TabIndex = 0
        Me.btnScriptWrite.Text = "スクリプト" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "書き込み"
        Me.ToolTip1.SetToolTip(Me.btnScriptWrite, "選択されているIDの選択されているスクリプトを書き込みます。")
        Me.btnScriptWrite.UseVisualStyleBackColor = False
        '
        'btnScriptRead
        '
        Me.btnScriptRead.BackColor = System.Drawing.Color.LightCyan
        Me.btnScriptRead.Enabled = False
        Me.btnScriptRead.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnScriptRead.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnScriptRead.ForeColor = System.Drawing.Color.Black
        Me.btnScriptRead.Location = New System.Drawing.Point(203, 4)
        Me.btnScriptRead.Name = "btnScriptRead"
        Me.btnScriptRead.Size = New System.Drawing.Size(70, 39)
        Me.btnScriptRead.TabIndex = 1
        Me.btnScriptRead.Text = "スクリプト" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "読み取り"
        Me.ToolTip1.SetToolTip(Me.btnScriptRead, "選択されているIDの選択されているスクリプトを読み取ります。")
        Me.btnScriptRead.UseVisualStyleBackColor = False
        '
        'lblScriptNo
        '
        Me.lblScriptNo.AutoSize = True
        Me.lblScriptNo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblScriptNo.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblScriptNo.Location = New System.Drawing.Point(79, 14)
        Me.lblScriptNo.Name = "lblScriptNo"
        Me.lblScriptNo.Size = New System.Drawing.Size(61, 16)
        Me.lblScriptNo.TabIndex = 5
        Me.lblScriptNo.Text = "ｽｸﾘﾌﾟﾄ"
        '
        'tssCANConnect
        '
        Me.tssCANConnect.AutoSize = False
        Me.tssCANConnect.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.tssCANConnect.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.tssCANConnect.Name = "tssCANConnect"
        Me.tssCANConnect.Size = New System.Drawing.Size(120, 17)
        Me.tssCANConnect.Text = "未接続   "
        Me.tssCANConnect.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlDataInput
        '
        Me.pnlDataInput.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.pnlDataInput.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlDataInput.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDataInput.Controls.Add(Me.nudScriptNo)
        Me.pnlDataInput.Controls.Add(Me.btnScriptWrite)
        Me.pnlDataInput.Controls.Add(Me.lblScriptNo)
        Me.pnlDataInput.Controls.Add(Me.btnScriptRead)
        Me.pnlDataInput.Location = New System.Drawing.Point(2, UNDO_SIZE)
        Me.pnlDataInput.Name = "pnlDataInput"
        Me.pnlDataInput.Size = New System.Drawing.Size(275, 48)
        Me.pnlDataInput.TabIndex = 52
        '
        'nudScriptNo
        '
        Me.nudScriptNo.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudScriptNo.Location = New System.Drawing.Point(142, 6)
        Me.nudScriptNo.Margin = New System.Windows.Forms.Padding(7, 7, 7, 7)
        Me.nudScriptNo.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.nudScriptNo.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudScriptNo.Name = "nudScriptNo"
        Me.nudScriptNo.Size = New System.Drawing.Size(45, 34)
        Me.nudScriptNo.TabIndex = 2
        Me.nudScriptNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudScriptNo, "スクリプトを切り替えます。")
        Me.nudScriptNo.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudScriptNo.WheelEnable = False
        '
        'gbxScriptView
        '
        Me.gbxScriptView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gbxScriptView.Controls.Add(Me.vsbScriptScroll)
        Me.gbxScriptView.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gbxScriptView.ForeColor = System.Drawing.SystemColors.WindowText
        Me.gbxScriptView.Location = New System.Drawing.Point(13, 175)
        Me.gbxScriptView.Name = "gbxScriptView"
        Me.gbxScriptView.Size = New System.Drawing.Size(827, 325)
        Me.gbxScriptView.TabIndex = 8
        Me.gbxScriptView.TabStop = False
        Me.gbxScriptView.Text = TTL_SCRP_EDIT_J
        Me.gbxScriptView.UseCompatibleTextRendering = True
        '
        'vsbScriptScroll
        '
        Me.vsbScriptScroll.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.vsbScriptScroll.Location = New System.Drawing.Point(791, 16)
        Me.vsbScriptScroll.Maximum = 99
        Me.vsbScriptScroll.Minimum = 1
        Me.vsbScriptScroll.Name = "vsbScriptScroll"
        Me.vsbScriptScroll.Size = New System.Drawing.Size(25, 299)
        Me.vsbScriptScroll.TabIndex = 0
        Me.vsbScriptScroll.TabStop = True
        Me.vsbScriptScroll.Value = 1
        '
        'StatusStrip
        '
        Me.StatusStrip.AutoSize = False
        Me.StatusStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssCANConnect, Me.tssCANStatus})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 663)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(858, 22)
        Me.StatusStrip.TabIndex = 65
        Me.StatusStrip.Text = "StatusStrip1"
        '
        'tssCANStatus
        '
        Me.tssCANStatus.AutoSize = False
        Me.tssCANStatus.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.tssCANStatus.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.tssCANStatus.Name = "tssCANStatus"
        Me.tssCANStatus.Size = New System.Drawing.Size(720, 17)
        Me.tssCANStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCANConnect
        '
        Me.btnCANConnect.Font = New System.Drawing.Font("MS UI Gothic", 13.0!, System.Drawing.FontStyle.Bold)
        Me.btnCANConnect.Location = New System.Drawing.Point(3, 34)
        Me.btnCANConnect.Name = "btnCANConnect"
        Me.btnCANConnect.Size = New System.Drawing.Size(110, 50)
        Me.btnCANConnect.TabIndex = 2
        Me.btnCANConnect.Text = "CAN 接続"
        Me.ToolTip1.SetToolTip(Me.btnCANConnect, "CANの接続/切断を行います。")
        Me.btnCANConnect.UseVisualStyleBackColor = True
        '
        'gbxDataInput
        '
        Me.gbxDataInput.BackColor = System.Drawing.Color.Transparent
        Me.gbxDataInput.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.gbxDataInput.Controls.Add(Me.pnlDataInput)
        Me.gbxDataInput.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gbxDataInput.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gbxDataInput.Location = New System.Drawing.Point(13, 98)
        Me.gbxDataInput.Name = "gbxDataInput"
        Me.gbxDataInput.Size = New System.Drawing.Size(280, 70)
        Me.gbxDataInput.TabIndex = 5
        Me.gbxDataInput.TabStop = False
        Me.gbxDataInput.Text = "スクリプト選択・操作"
        '
        'gbxAction
        '
        Me.gbxAction.Controls.Add(Me.btnScript4)
        Me.gbxAction.Controls.Add(Me.btnScript8)
        Me.gbxAction.Controls.Add(Me.btnScript3)
        Me.gbxAction.Controls.Add(Me.btnScript7)
        Me.gbxAction.Controls.Add(Me.btnScript1)
        Me.gbxAction.Controls.Add(Me.btnScript6)
        Me.gbxAction.Controls.Add(Me.btnScript2)
        Me.gbxAction.Controls.Add(Me.btnScript5)
        Me.gbxAction.Controls.Add(Me.btnScrptStop)
        Me.gbxAction.Enabled = False
        Me.gbxAction.Font = New System.Drawing.Font("MS UI Gothic", 11.0!)
        Me.gbxAction.ForeColor = System.Drawing.SystemColors.WindowText
        Me.gbxAction.Location = New System.Drawing.Point(296, 98)
        Me.gbxAction.Name = "gbxAction"
        Me.gbxAction.Size = New System.Drawing.Size(413, 79)
        Me.gbxAction.TabIndex = 6
        Me.gbxAction.TabStop = False
        Me.gbxAction.Text = "スクリプト実行"
        '
        'btnScrptStop
        '
        Me.btnScrptStop.BackColor = System.Drawing.Color.FromArgb(COM_MOTR_CONT_TIME_MAX, CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnScrptStop.Enabled = False
        Me.btnScrptStop.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnScrptStop.ForeColor = System.Drawing.Color.Black
        Me.btnScrptStop.Location = New System.Drawing.Point(337, 19)
        Me.btnScrptStop.Name = "btnScrptStop"
        Me.btnScrptStop.Size = New System.Drawing.Size(68, 45)
        Me.btnScrptStop.TabIndex = 8
        Me.btnScrptStop.TabStop = False
        Me.btnScrptStop.Text = "一時停止"
        Me.ToolTip1.SetToolTip(Me.btnScrptStop, "スクリプトとモーターの動作を停止します。")
        Me.btnScrptStop.UseVisualStyleBackColor = False
        '
        'btnRegRef
        '
        Me.btnRegRef.Enabled = False
        Me.btnRegRef.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnRegRef.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnRegRef.Location = New System.Drawing.Point(617, 26)
        Me.btnRegRef.Name = "btnRegRef"
        Me.btnRegRef.Size = New System.Drawing.Size(110, 23)
        Me.btnRegRef.TabIndex = 3
        Me.btnRegRef.Text = "レジスタ参照"
        Me.ToolTip1.SetToolTip(Me.btnRegRef, "レジスタの内容を表示します。")
        Me.btnRegRef.UseVisualStyleBackColor = True
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblVersion.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblVersion.Location = New System.Drawing.Point(710, 84)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(75, 14)
        Me.lblVersion.TabIndex = 81
        Me.lblVersion.Text = "Ver0.706"
        '
        'gbxJOG
        '
        Me.gbxJOG.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gbxJOG.Controls.Add(Me.rbtSpeed2)
        Me.gbxJOG.Controls.Add(Me.lblJOGSpeed2)
        Me.gbxJOG.Controls.Add(Me.lblJOGSpeedUnit2)
        Me.gbxJOG.Controls.Add(Me.rbtSpeed1)
        Me.gbxJOG.Controls.Add(Me.nudJOGSpeed1)
        Me.gbxJOG.Controls.Add(Me.nudJOGStep)
        Me.gbxJOG.Controls.Add(Me.nudJOGSpeed2)
        Me.gbxJOG.Controls.Add(Me.nudTarget)
        Me.gbxJOG.Controls.Add(Me.btnGo)
        Me.gbxJOG.Controls.Add(Me.lblJOGSpeed1)
        Me.gbxJOG.Controls.Add(Me.lblJOGPuls)
        Me.gbxJOG.Controls.Add(Me.lblPulsUnit)
        Me.gbxJOG.Controls.Add(Me.lblJOGSpeedUnit)
        Me.gbxJOG.Controls.Add(Me.btnOneReset)
        Me.gbxJOG.Controls.Add(Me.btnJOGPlus)
        Me.gbxJOG.Controls.Add(Me.btnJOGMinus)
        Me.gbxJOG.Controls.Add(Me.lblDestination)
        Me.gbxJOG.Enabled = False
        Me.gbxJOG.Font = New System.Drawing.Font("MS UI Gothic", 11.0!)
        Me.gbxJOG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.gbxJOG.Location = New System.Drawing.Point(354, 502)
        Me.gbxJOG.Name = "gbxJOG"
        Me.gbxJOG.Size = New System.Drawing.Size(230, 145)
        Me.gbxJOG.TabIndex = 12
        Me.gbxJOG.TabStop = False
        Me.gbxJOG.Text = "マニュアル操作"
        '
        'rbtSpeed2
        '
        Me.rbtSpeed2.AutoSize = True
        Me.rbtSpeed2.Location = New System.Drawing.Point(88, 119)
        Me.rbtSpeed2.Name = "rbtSpeed2"
        Me.rbtSpeed2.Size = New System.Drawing.Size(14, 13)
        Me.rbtSpeed2.TabIndex = 99
        Me.rbtSpeed2.UseVisualStyleBackColor = True
        '
        'lblJOGSpeed2
        '
        Me.lblJOGSpeed2.AutoSize = True
        Me.lblJOGSpeed2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.lblJOGSpeed2.Location = New System.Drawing.Point(52, 120)
        Me.lblJOGSpeed2.Name = "lblJOGSpeed2"
        Me.lblJOGSpeed2.Size = New System.Drawing.Size(35, 12)
        Me.lblJOGSpeed2.TabIndex = 98
        Me.lblJOGSpeed2.Text = "速度2"
        '
        'lblJOGSpeedUnit2
        '
        Me.lblJOGSpeedUnit2.AutoSize = True
        Me.lblJOGSpeedUnit2.Font = New System.Drawing.Font("MS UI Gothic", 8.0!)
        Me.lblJOGSpeedUnit2.Location = New System.Drawing.Point(185, 121)
        Me.lblJOGSpeedUnit2.Name = "lblJOGSpeedUnit2"
        Me.lblJOGSpeedUnit2.Size = New System.Drawing.Size(43, 11)
        Me.lblJOGSpeedUnit2.TabIndex = 94
        Me.lblJOGSpeedUnit2.Text = "(x10)pps"
        '
        'rbtSpeed1
        '
        Me.rbtSpeed1.AutoSize = True
        Me.rbtSpeed1.Checked = True
        Me.rbtSpeed1.Location = New System.Drawing.Point(88, 91)
        Me.rbtSpeed1.Name = "rbtSpeed1"
        Me.rbtSpeed1.Size = New System.Drawing.Size(14, 13)
        Me.rbtSpeed1.TabIndex = 97
        Me.rbtSpeed1.TabStop = True
        Me.rbtSpeed1.UseVisualStyleBackColor = True
        '
        'nudJOGSpeed1
        '
        Me.nudJOGSpeed1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudJOGSpeed1.Location = New System.Drawing.Point(102, 87)
        Me.nudJOGSpeed1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.nudJOGSpeed1.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudJOGSpeed1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudJOGSpeed1.Name = "nudJOGSpeed1"
        Me.nudJOGSpeed1.Size = New System.Drawing.Size(80, 22)
        Me.nudJOGSpeed1.TabIndex = 2
        Me.nudJOGSpeed1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudJOGSpeed1, "送り速度をpps単位で入力します。")
        Me.nudJOGSpeed1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudJOGSpeed1.WheelEnable = False
        '
        'nudJOGStep
        '
        Me.nudJOGStep.Enabled = False
        Me.nudJOGStep.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudJOGStep.Location = New System.Drawing.Point(102, 59)
        Me.nudJOGStep.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.nudJOGStep.Maximum = New Decimal(New Integer() {8388607, 0, 0, 0})
        Me.nudJOGStep.Name = "nudJOGStep"
        Me.nudJOGStep.Size = New System.Drawing.Size(80, 22)
        Me.nudJOGStep.TabIndex = 1
        Me.nudJOGStep.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudJOGStep, "インチングで動作する距離をパルス単位で入力します。")
        Me.nudJOGStep.WheelEnable = False
        '
        'nudJOGSpeed2
        '
        Me.nudJOGSpeed2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudJOGSpeed2.Location = New System.Drawing.Point(102, 115)
        Me.nudJOGSpeed2.Margin = New System.Windows.Forms.Padding(4)
        Me.nudJOGSpeed2.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudJOGSpeed2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudJOGSpeed2.Name = "nudJOGSpeed2"
        Me.nudJOGSpeed2.Size = New System.Drawing.Size(80, 22)
        Me.nudJOGSpeed2.TabIndex = 3
        Me.nudJOGSpeed2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudJOGSpeed2, "送り速度をpps単位で入力します。")
        Me.nudJOGSpeed2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudJOGSpeed2.WheelEnable = False
        '
        'nudTarget
        '
        Me.nudTarget.Enabled = False
        Me.nudTarget.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudTarget.Location = New System.Drawing.Point(91, 24)
        Me.nudTarget.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.nudTarget.Maximum = New Decimal(New Integer() {8388607, 0, 0, 0})
        Me.nudTarget.Minimum = New Decimal(New Integer() {8388608, 0, 0, -2147483648})
        Me.nudTarget.Name = "nudTarget"
        Me.nudTarget.Size = New System.Drawing.Size(91, 22)
        Me.nudTarget.TabIndex = 0
        Me.nudTarget.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudTarget, "GOボタンで動作する目標位置を設定します。")
        Me.nudTarget.WheelEnable = False
        '
        'btnGo
        '
        Me.btnGo.BackColor = System.Drawing.Color.PowderBlue
        Me.btnGo.Enabled = False
        Me.btnGo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnGo.Location = New System.Drawing.Point(2, 16)
        Me.btnGo.Name = "btnGo"
        Me.btnGo.Size = New System.Drawing.Size(49, 40)
        Me.btnGo.TabIndex = 4
        Me.btnGo.Text = "ABS GO"
        Me.ToolTip1.SetToolTip(Me.btnGo, "目標位置まで、指定された速度で動作します。")
        Me.btnGo.UseVisualStyleBackColor = False
        '
        'lblJOGSpeed1
        '
        Me.lblJOGSpeed1.AutoSize = True
        Me.lblJOGSpeed1.Enabled = False
        Me.lblJOGSpeed1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.lblJOGSpeed1.Location = New System.Drawing.Point(52, 92)
        Me.lblJOGSpeed1.Name = "lblJOGSpeed1"
        Me.lblJOGSpeed1.Size = New System.Drawing.Size(35, 12)
        Me.lblJOGSpeed1.TabIndex = 91
        Me.lblJOGSpeed1.Text = "速度1"
        '
        'lblJOGPuls
        '
        Me.lblJOGPuls.AutoSize = True
        Me.lblJOGPuls.Enabled = False
        Me.lblJOGPuls.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.lblJOGPuls.Location = New System.Drawing.Point(52, P_BF_SIZE)
        Me.lblJOGPuls.Name = "lblJOGPuls"
        Me.lblJOGPuls.Size = New System.Drawing.Size(29, 12)
        Me.lblJOGPuls.TabIndex = 90
        Me.lblJOGPuls.Text = "距離"
        '
        'lblPulsUnit
        '
        Me.lblPulsUnit.AutoSize = True
        Me.lblPulsUnit.Enabled = False
        Me.lblPulsUnit.Font = New System.Drawing.Font("MS UI Gothic", 8.0!)
        Me.lblPulsUnit.Location = New System.Drawing.Point(186, 66)
        Me.lblPulsUnit.Name = "lblPulsUnit"
        Me.lblPulsUnit.Size = New System.Drawing.Size(31, 11)
        Me.lblPulsUnit.TabIndex = 54
        Me.lblPulsUnit.Text = PULSE_UNIT_STR
        '
        'lblJOGSpeedUnit
        '
        Me.lblJOGSpeedUnit.AutoSize = True
        Me.lblJOGSpeedUnit.Enabled = False
        Me.lblJOGSpeedUnit.Font = New System.Drawing.Font("MS UI Gothic", 8.0!)
        Me.lblJOGSpeedUnit.Location = New System.Drawing.Point(185, 92)
        Me.lblJOGSpeedUnit.Name = "lblJOGSpeedUnit"
        Me.lblJOGSpeedUnit.Size = New System.Drawing.Size(43, 11)
        Me.lblJOGSpeedUnit.TabIndex = 53
        Me.lblJOGSpeedUnit.Text = "(x10)pps"
        '
        'btnOneReset
        '
        Me.btnOneReset.BackColor = System.Drawing.Color.Khaki
        Me.btnOneReset.Enabled = False
        Me.btnOneReset.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOneReset.Location = New System.Drawing.Point(182, 17)
        Me.btnOneReset.Name = "btnOneReset"
        Me.btnOneReset.Size = New System.Drawing.Size(46, 34)
        Me.btnOneReset.TabIndex = 7
        Me.btnOneReset.Text = "RST"
        Me.ToolTip1.SetToolTip(Me.btnOneReset, "選択されているIDのSEEDの位置情報をリセットします。")
        Me.btnOneReset.UseVisualStyleBackColor = False
        '
        'btnJOGPlus
        '
        Me.btnJOGPlus.BackColor = System.Drawing.Color.PowderBlue
        Me.btnJOGPlus.BackgroundImage = CType(resources.GetObject("btnJOGPlus.BackgroundImage"), System.Drawing.Image)
        Me.btnJOGPlus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnJOGPlus.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnJOGPlus.Enabled = False
        Me.btnJOGPlus.Font = New System.Drawing.Font("MS UI Gothic", 16.0!, System.Drawing.FontStyle.Bold)
        Me.btnJOGPlus.Location = New System.Drawing.Point(2, 58)
        Me.btnJOGPlus.Name = "btnJOGPlus"
        Me.btnJOGPlus.Size = New System.Drawing.Size(49, 40)
        Me.btnJOGPlus.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.btnJOGPlus, "プラス方向に軸を送ります。")
        Me.btnJOGPlus.UseVisualStyleBackColor = False
        '
        'btnJOGMinus
        '
        Me.btnJOGMinus.BackColor = System.Drawing.Color.PowderBlue
        Me.btnJOGMinus.BackgroundImage = CType(resources.GetObject("btnJOGMinus.BackgroundImage"), System.Drawing.Image)
        Me.btnJOGMinus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnJOGMinus.Enabled = False
        Me.btnJOGMinus.Font = New System.Drawing.Font("MS UI Gothic", 16.0!, System.Drawing.FontStyle.Bold)
        Me.btnJOGMinus.Location = New System.Drawing.Point(2, 100)
        Me.btnJOGMinus.Name = "btnJOGMinus"
        Me.btnJOGMinus.Size = New System.Drawing.Size(49, 40)
        Me.btnJOGMinus.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.btnJOGMinus, "マイナス方向に軸を送ります。")
        Me.btnJOGMinus.UseVisualStyleBackColor = False
        '
        'lblDestination
        '
        Me.lblDestination.AutoSize = True
        Me.lblDestination.Enabled = False
        Me.lblDestination.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.lblDestination.Location = New System.Drawing.Point(52, 29)
        Me.lblDestination.Name = "lblDestination"
        Me.lblDestination.Size = New System.Drawing.Size(29, 12)
        Me.lblDestination.TabIndex = 83
        Me.lblDestination.Text = "目標"
        '
        'pnlNowPos
        '
        Me.pnlNowPos.BackColor = System.Drawing.Color.White
        Me.pnlNowPos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlNowPos.Controls.Add(Me.lblNowPosData)
        Me.pnlNowPos.Location = New System.Drawing.Point(32, 19)
        Me.pnlNowPos.Name = "pnlNowPos"
        Me.pnlNowPos.Size = New System.Drawing.Size(62, 22)
        Me.pnlNowPos.TabIndex = 56
        '
        'lblNowPosData
        '
        Me.lblNowPosData.Enabled = False
        Me.lblNowPosData.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNowPosData.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblNowPosData.Location = New System.Drawing.Point(-2, 1)
        Me.lblNowPosData.Name = "lblNowPosData"
        Me.lblNowPosData.Size = New System.Drawing.Size(P_BF_SIZE, 22)
        Me.lblNowPosData.TabIndex = 1
        Me.lblNowPosData.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblNowPosData, "エンコーダの現在位置を示します。")
        '
        'gbxMonitor
        '
        Me.gbxMonitor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gbxMonitor.Controls.Add(Me.lblTargetUnit)
        Me.gbxMonitor.Controls.Add(Me.lblTarget)
        Me.gbxMonitor.Controls.Add(Me.pnlTarget)
        Me.gbxMonitor.Controls.Add(Me.pnlStatus)
        Me.gbxMonitor.Controls.Add(Me.lblMathCurrent)
        Me.gbxMonitor.Controls.Add(Me.lblDeviationUnit)
        Me.gbxMonitor.Controls.Add(Me.lblSpeedUnit)
        Me.gbxMonitor.Controls.Add(Me.lblNowPosUnit)
        Me.gbxMonitor.Controls.Add(Me.lblVolt)
        Me.gbxMonitor.Controls.Add(Me.lblVoltUnit)
        Me.gbxMonitor.Controls.Add(Me.pnlVolt)
        Me.gbxMonitor.Controls.Add(Me.lblMsrCurUnit)
        Me.gbxMonitor.Controls.Add(Me.pnlMsrCur)
        Me.gbxMonitor.Controls.Add(Me.lblOpCurUnit)
        Me.gbxMonitor.Controls.Add(Me.lblStatus)
        Me.gbxMonitor.Controls.Add(Me.lblTemprature)
        Me.gbxMonitor.Controls.Add(Me.lblCurrent)
        Me.gbxMonitor.Controls.Add(Me.lblDeviation)
        Me.gbxMonitor.Controls.Add(Me.pnlDeviation)
        Me.gbxMonitor.Controls.Add(Me.pnlSpeed)
        Me.gbxMonitor.Controls.Add(Me.lblSpeed)
        Me.gbxMonitor.Controls.Add(Me.pnlOutCurrent)
        Me.gbxMonitor.Controls.Add(Me.lblTmprtUnit)
        Me.gbxMonitor.Controls.Add(Me.pnlTmprt)
        Me.gbxMonitor.Controls.Add(Me.cbxMonitorON)
        Me.gbxMonitor.Controls.Add(Me.lblNowPos)
        Me.gbxMonitor.Controls.Add(Me.pnlNowPos)
        Me.gbxMonitor.Enabled = False
        Me.gbxMonitor.Font = New System.Drawing.Font("MS UI Gothic", 11.0!)
        Me.gbxMonitor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.gbxMonitor.Location = New System.Drawing.Point(74, 502)
        Me.gbxMonitor.Name = "gbxMonitor"
        Me.gbxMonitor.Size = New System.Drawing.Size(278, 145)
        Me.gbxMonitor.TabIndex = 11
        Me.gbxMonitor.TabStop = False
        '
        'lblTargetUnit
        '
        Me.lblTargetUnit.AutoSize = True
        Me.lblTargetUnit.Enabled = False
        Me.lblTargetUnit.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTargetUnit.Location = New System.Drawing.Point(167, 124)
        Me.lblTargetUnit.Name = "lblTargetUnit"
        Me.lblTargetUnit.Size = New System.Drawing.Size(38, 13)
        Me.lblTargetUnit.TabIndex = 218
        Me.lblTargetUnit.Text = PULSE_UNIT_STR
        '
        'lblTarget
        '
        Me.lblTarget.AutoSize = True
        Me.lblTarget.Enabled = False
        Me.lblTarget.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTarget.Location = New System.Drawing.Point(74, 124)
        Me.lblTarget.Name = "lblTarget"
        Me.lblTarget.Size = New System.Drawing.Size(29, 12)
        Me.lblTarget.TabIndex = 217
        Me.lblTarget.Text = "目標"
        '
        'pnlTarget
        '
        Me.pnlTarget.BackColor = System.Drawing.Color.White
        Me.pnlTarget.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlTarget.Controls.Add(Me.lblTargetData)
        Me.pnlTarget.Location = New System.Drawing.Point(105, 119)
        Me.pnlTarget.Name = "pnlTarget"
        Me.pnlTarget.Size = New System.Drawing.Size(62, 22)
        Me.pnlTarget.TabIndex = 216
        '
        'lblTargetData
        '
        Me.lblTargetData.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTargetData.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblTargetData.Location = New System.Drawing.Point(-2, 1)
        Me.lblTargetData.Name = "lblTargetData"
        Me.lblTargetData.Size = New System.Drawing.Size(P_BF_SIZE, 22)
        Me.lblTargetData.TabIndex = 1
        Me.lblTargetData.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblTargetData, "制御の目標位置を示します。")
        '
        'pnlStatus
        '
        Me.pnlStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlStatus.BackColor = System.Drawing.Color.White
        Me.pnlStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlStatus.Controls.Add(Me.lblMotorStatus)
        Me.pnlStatus.Enabled = False
        Me.pnlStatus.Location = New System.Drawing.Point(32, 111)
        Me.pnlStatus.Name = "pnlStatus"
        Me.pnlStatus.Size = New System.Drawing.Size(81, 22)
        Me.pnlStatus.TabIndex = 92
        '
        'lblMotorStatus
        '
        Me.lblMotorStatus.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMotorStatus.Location = New System.Drawing.Point(-9, 3)
        Me.lblMotorStatus.Name = "lblMotorStatus"
        Me.lblMotorStatus.Size = New System.Drawing.Size(88, 19)
        Me.lblMotorStatus.TabIndex = 1
        Me.lblMotorStatus.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblMotorStatus, "モータの状態を示します。マウスをクリックすると一覧で表示。")
        '
        'lblMathCurrent
        '
        Me.lblMathCurrent.AutoSize = True
        Me.lblMathCurrent.Enabled = False
        Me.lblMathCurrent.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMathCurrent.Location = New System.Drawing.Point(146, 54)
        Me.lblMathCurrent.Name = "lblMathCurrent"
        Me.lblMathCurrent.Size = New System.Drawing.Size(41, 12)
        Me.lblMathCurrent.TabIndex = 212
        Me.lblMathCurrent.Text = "電流値"
        '
        'lblDeviationUnit
        '
        Me.lblDeviationUnit.AutoSize = True
        Me.lblDeviationUnit.Enabled = False
        Me.lblDeviationUnit.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDeviationUnit.Location = New System.Drawing.Point(94, 82)
        Me.lblDeviationUnit.Name = "lblDeviationUnit"
        Me.lblDeviationUnit.Size = New System.Drawing.Size(38, 13)
        Me.lblDeviationUnit.TabIndex = 211
        Me.lblDeviationUnit.Text = PULSE_UNIT_STR
        '
        'lblSpeedUnit
        '
        Me.lblSpeedUnit.AutoSize = True
        Me.lblSpeedUnit.Enabled = False
        Me.lblSpeedUnit.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSpeedUnit.Location = New System.Drawing.Point(82, 53)
        Me.lblSpeedUnit.Name = "lblSpeedUnit"
        Me.lblSpeedUnit.Size = New System.Drawing.Size(53, 13)
        Me.lblSpeedUnit.TabIndex = 210
        Me.lblSpeedUnit.Text = "(x10)pps"
        '
        'lblNowPosUnit
        '
        Me.lblNowPosUnit.AutoSize = True
        Me.lblNowPosUnit.Enabled = False
        Me.lblNowPosUnit.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNowPosUnit.Location = New System.Drawing.Point(94, 24)
        Me.lblNowPosUnit.Name = "lblNowPosUnit"
        Me.lblNowPosUnit.Size = New System.Drawing.Size(38, 13)
        Me.lblNowPosUnit.TabIndex = 209
        Me.lblNowPosUnit.Text = PULSE_UNIT_STR
        '
        'lblVolt
        '
        Me.lblVolt.AutoSize = True
        Me.lblVolt.Enabled = False
        Me.lblVolt.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblVolt.Location = New System.Drawing.Point(146, 112)
        Me.lblVolt.Name = "lblVolt"
        Me.lblVolt.Size = New System.Drawing.Size(29, 12)
        Me.lblVolt.TabIndex = 208
        Me.lblVolt.Text = PRM_NAME_VOLT_J
        '
        'lblVoltUnit
        '
        Me.lblVoltUnit.AutoSize = True
        Me.lblVoltUnit.Enabled = False
        Me.lblVoltUnit.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblVoltUnit.Location = New System.Drawing.Point(249, 111)
        Me.lblVoltUnit.Name = "lblVoltUnit"
        Me.lblVoltUnit.Size = New System.Drawing.Size(15, 13)
        Me.lblVoltUnit.TabIndex = 207
        Me.lblVoltUnit.Text = "V"
        '
        'pnlVolt
        '
        Me.pnlVolt.BackColor = System.Drawing.Color.White
        Me.pnlVolt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlVolt.Controls.Add(Me.lblVoltData)
        Me.pnlVolt.Location = New System.Drawing.Point(201, 106)
        Me.pnlVolt.Name = "pnlVolt"
        Me.pnlVolt.Size = New System.Drawing.Size(49, 22)
        Me.pnlVolt.TabIndex = 206
        '
        'lblVoltData
        '
        Me.lblVoltData.Enabled = False
        Me.lblVoltData.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblVoltData.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblVoltData.Location = New System.Drawing.Point(-2, 2)
        Me.lblVoltData.Name = "lblVoltData"
        Me.lblVoltData.Size = New System.Drawing.Size(49, 22)
        Me.lblVoltData.TabIndex = 1
        Me.lblVoltData.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblVoltData, "選択されているIDのSEEDの電圧。")
        '
        'lblMsrCurUnit
        '
        Me.lblMsrCurUnit.AutoSize = True
        Me.lblMsrCurUnit.Enabled = False
        Me.lblMsrCurUnit.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMsrCurUnit.Location = New System.Drawing.Point(250, 54)
        Me.lblMsrCurUnit.Name = "lblMsrCurUnit"
        Me.lblMsrCurUnit.Size = New System.Drawing.Size(25, 13)
        Me.lblMsrCurUnit.TabIndex = 204
        Me.lblMsrCurUnit.Text = "mA"
        '
        'pnlMsrCur
        '
        Me.pnlMsrCur.BackColor = System.Drawing.Color.White
        Me.pnlMsrCur.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlMsrCur.Controls.Add(Me.lblMsrCurData)
        Me.pnlMsrCur.Location = New System.Drawing.Point(201, 48)
        Me.pnlMsrCur.Name = "pnlMsrCur"
        Me.pnlMsrCur.Size = New System.Drawing.Size(49, 22)
        Me.pnlMsrCur.TabIndex = 203
        '
        'lblMsrCurData
        '
        Me.lblMsrCurData.Enabled = False
        Me.lblMsrCurData.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMsrCurData.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblMsrCurData.Location = New System.Drawing.Point(-2, 2)
        Me.lblMsrCurData.Name = "lblMsrCurData"
        Me.lblMsrCurData.Size = New System.Drawing.Size(49, 22)
        Me.lblMsrCurData.TabIndex = 1
        Me.lblMsrCurData.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblMsrCurData, "選択されているIDのSEEDのモータ駆動電流の測定値。")
        '
        'lblOpCurUnit
        '
        Me.lblOpCurUnit.AutoSize = True
        Me.lblOpCurUnit.Enabled = False
        Me.lblOpCurUnit.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblOpCurUnit.Location = New System.Drawing.Point(229, 24)
        Me.lblOpCurUnit.Name = "lblOpCurUnit"
        Me.lblOpCurUnit.Size = New System.Drawing.Size(14, 13)
        Me.lblOpCurUnit.TabIndex = 202
        Me.lblOpCurUnit.Text = "%"
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Enabled = False
        Me.lblStatus.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(1, 116)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(29, 12)
        Me.lblStatus.TabIndex = 96
        Me.lblStatus.Text = "状態"
        '
        'lblTemprature
        '
        Me.lblTemprature.AutoSize = True
        Me.lblTemprature.Enabled = False
        Me.lblTemprature.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTemprature.Location = New System.Drawing.Point(146, 83)
        Me.lblTemprature.Name = "lblTemprature"
        Me.lblTemprature.Size = New System.Drawing.Size(29, 12)
        Me.lblTemprature.TabIndex = 95
        Me.lblTemprature.Text = PRM_NAME_TEMP_J
        '
        'lblCurrent
        '
        Me.lblCurrent.AutoSize = True
        Me.lblCurrent.Enabled = False
        Me.lblCurrent.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCurrent.Location = New System.Drawing.Point(145, 24)
        Me.lblCurrent.Name = "lblCurrent"
        Me.lblCurrent.Size = New System.Drawing.Size(53, 12)
        Me.lblCurrent.TabIndex = 94
        Me.lblCurrent.Text = "指令電流"
        '
        'lblDeviation
        '
        Me.lblDeviation.AutoSize = True
        Me.lblDeviation.Enabled = False
        Me.lblDeviation.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDeviation.Location = New System.Drawing.Point(1, 83)
        Me.lblDeviation.Name = "lblDeviation"
        Me.lblDeviation.Size = New System.Drawing.Size(29, 12)
        Me.lblDeviation.TabIndex = 93
        Me.lblDeviation.Text = "偏差"
        '
        'pnlDeviation
        '
        Me.pnlDeviation.BackColor = System.Drawing.Color.White
        Me.pnlDeviation.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlDeviation.Controls.Add(Me.lblDeviationData)
        Me.pnlDeviation.Location = New System.Drawing.Point(32, 77)
        Me.pnlDeviation.Name = "pnlDeviation"
        Me.pnlDeviation.Size = New System.Drawing.Size(62, 22)
        Me.pnlDeviation.TabIndex = 91
        '
        'lblDeviationData
        '
        Me.lblDeviationData.Enabled = False
        Me.lblDeviationData.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDeviationData.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblDeviationData.Location = New System.Drawing.Point(0, 2)
        Me.lblDeviationData.Name = "lblDeviationData"
        Me.lblDeviationData.Size = New System.Drawing.Size(MIN_SCROLL_TIME, 22)
        Me.lblDeviationData.TabIndex = 1
        Me.lblDeviationData.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblDeviationData, "現在の位置偏差を表示します。")
        '
        'pnlSpeed
        '
        Me.pnlSpeed.BackColor = System.Drawing.Color.White
        Me.pnlSpeed.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSpeed.Controls.Add(Me.lblSpeedData)
        Me.pnlSpeed.Location = New System.Drawing.Point(32, 48)
        Me.pnlSpeed.Name = "pnlSpeed"
        Me.pnlSpeed.Size = New System.Drawing.Size(50, 22)
        Me.pnlSpeed.TabIndex = 89
        '
        'lblSpeedData
        '
        Me.lblSpeedData.Enabled = False
        Me.lblSpeedData.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSpeedData.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblSpeedData.Location = New System.Drawing.Point(1, 2)
        Me.lblSpeedData.Name = "lblSpeedData"
        Me.lblSpeedData.Size = New System.Drawing.Size(47, 22)
        Me.lblSpeedData.TabIndex = 1
        Me.lblSpeedData.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblSpeedData, "現在の速度を表示します。")
        '
        'lblSpeed
        '
        Me.lblSpeed.AutoSize = True
        Me.lblSpeed.Enabled = False
        Me.lblSpeed.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSpeed.Location = New System.Drawing.Point(2, 53)
        Me.lblSpeed.Name = "lblSpeed"
        Me.lblSpeed.Size = New System.Drawing.Size(29, 12)
        Me.lblSpeed.TabIndex = 88
        Me.lblSpeed.Text = "速度"
        '
        'pnlOutCurrent
        '
        Me.pnlOutCurrent.BackColor = System.Drawing.Color.White
        Me.pnlOutCurrent.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlOutCurrent.Controls.Add(Me.lblOutCurrentData)
        Me.pnlOutCurrent.Location = New System.Drawing.Point(201, 19)
        Me.pnlOutCurrent.Name = "pnlOutCurrent"
        Me.pnlOutCurrent.Size = New System.Drawing.Size(28, 22)
        Me.pnlOutCurrent.TabIndex = 84
        Me.ToolTip1.SetToolTip(Me.pnlOutCurrent, "モータードライバへの出力指令の割合。")
        '
        'lblOutCurrentData
        '
        Me.lblOutCurrentData.Enabled = False
        Me.lblOutCurrentData.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblOutCurrentData.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblOutCurrentData.Location = New System.Drawing.Point(0, 1)
        Me.lblOutCurrentData.Name = "lblOutCurrentData"
        Me.lblOutCurrentData.Size = New System.Drawing.Size(28, 22)
        Me.lblOutCurrentData.TabIndex = 1
        Me.lblOutCurrentData.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblOutCurrentData, "モータードライバへの出力指令の割合。")
        '
        'lblTmprtUnit
        '
        Me.lblTmprtUnit.AutoSize = True
        Me.lblTmprtUnit.Enabled = False
        Me.lblTmprtUnit.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTmprtUnit.Location = New System.Drawing.Point(231, 83)
        Me.lblTmprtUnit.Name = "lblTmprtUnit"
        Me.lblTmprtUnit.Size = New System.Drawing.Size(19, 13)
        Me.lblTmprtUnit.TabIndex = 74
        Me.lblTmprtUnit.Text = "ﾟC"
        '
        'pnlTmprt
        '
        Me.pnlTmprt.BackColor = System.Drawing.Color.White
        Me.pnlTmprt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlTmprt.Controls.Add(Me.lblTmprtData)
        Me.pnlTmprt.Location = New System.Drawing.Point(201, 77)
        Me.pnlTmprt.Name = "pnlTmprt"
        Me.pnlTmprt.Size = New System.Drawing.Size(28, 22)
        Me.pnlTmprt.TabIndex = 72
        '
        'lblTmprtData
        '
        Me.lblTmprtData.Enabled = False
        Me.lblTmprtData.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTmprtData.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblTmprtData.Location = New System.Drawing.Point(-1, 3)
        Me.lblTmprtData.Name = "lblTmprtData"
        Me.lblTmprtData.Size = New System.Drawing.Size(28, 22)
        Me.lblTmprtData.TabIndex = 1
        Me.lblTmprtData.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblTmprtData, "選択されているIDのSEEDのSEED基板上の温度センサーの値。")
        '
        'cbxMonitorON
        '
        Me.cbxMonitorON.AutoSize = True
        Me.cbxMonitorON.Enabled = False
        Me.cbxMonitorON.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxMonitorON.Location = New System.Drawing.Point(10, 0)
        Me.cbxMonitorON.Name = "cbxMonitorON"
        Me.cbxMonitorON.Size = New System.Drawing.Size(52, 17)
        Me.cbxMonitorON.TabIndex = 0
        Me.cbxMonitorON.Text = "LINK"
        Me.ToolTip1.SetToolTip(Me.cbxMonitorON, "モニターON/OFFを指定します。")
        Me.cbxMonitorON.UseVisualStyleBackColor = True
        '
        'lblNowPos
        '
        Me.lblNowPos.AutoSize = True
        Me.lblNowPos.Enabled = False
        Me.lblNowPos.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNowPos.Location = New System.Drawing.Point(1, 24)
        Me.lblNowPos.Name = "lblNowPos"
        Me.lblNowPos.Size = New System.Drawing.Size(29, 12)
        Me.lblNowPos.TabIndex = 57
        Me.lblNowPos.Text = "位置"
        '
        'lblAD3
        '
        Me.lblAD3.AutoSize = True
        Me.lblAD3.Enabled = False
        Me.lblAD3.Font = New System.Drawing.Font("MS UI Gothic", 8.0!)
        Me.lblAD3.Location = New System.Drawing.Point(12, 18)
        Me.lblAD3.Name = "lblAD3"
        Me.lblAD3.Size = New System.Drawing.Size(25, 11)
        Me.lblAD3.TabIndex = 71
        Me.lblAD3.Text = "AD3"
        '
        'lblAD2
        '
        Me.lblAD2.AutoSize = True
        Me.lblAD2.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblAD2.Enabled = False
        Me.lblAD2.Font = New System.Drawing.Font("MS UI Gothic", 8.0!)
        Me.lblAD2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblAD2.Location = New System.Drawing.Point(54, 18)
        Me.lblAD2.Name = "lblAD2"
        Me.lblAD2.Size = New System.Drawing.Size(25, 11)
        Me.lblAD2.TabIndex = 70
        Me.lblAD2.Text = "AD2"
        '
        'lblAD1
        '
        Me.lblAD1.AutoSize = True
        Me.lblAD1.Enabled = False
        Me.lblAD1.Font = New System.Drawing.Font("MS UI Gothic", 8.0!)
        Me.lblAD1.Location = New System.Drawing.Point(95, 18)
        Me.lblAD1.Name = "lblAD1"
        Me.lblAD1.Size = New System.Drawing.Size(25, 11)
        Me.lblAD1.TabIndex = 69
        Me.lblAD1.Text = "AD1"
        '
        'lblAD0
        '
        Me.lblAD0.AutoSize = True
        Me.lblAD0.Enabled = False
        Me.lblAD0.Font = New System.Drawing.Font("MS UI Gothic", 8.0!)
        Me.lblAD0.Location = New System.Drawing.Point(131, 18)
        Me.lblAD0.Name = "lblAD0"
        Me.lblAD0.Size = New System.Drawing.Size(25, 11)
        Me.lblAD0.TabIndex = 68
        Me.lblAD0.Text = "AD0"
        '
        'pnlAD3
        '
        Me.pnlAD3.BackColor = System.Drawing.Color.White
        Me.pnlAD3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlAD3.Controls.Add(Me.lblAD3Data)
        Me.pnlAD3.Location = New System.Drawing.Point(4, 29)
        Me.pnlAD3.Name = "pnlAD3"
        Me.pnlAD3.Size = New System.Drawing.Size(40, 22)
        Me.pnlAD3.TabIndex = 67
        '
        'lblAD3Data
        '
        Me.lblAD3Data.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAD3Data.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblAD3Data.Location = New System.Drawing.Point(-2, 3)
        Me.lblAD3Data.Name = "lblAD3Data"
        Me.lblAD3Data.Size = New System.Drawing.Size(42, 22)
        Me.lblAD3Data.TabIndex = 1
        Me.lblAD3Data.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblAD3Data, "AD ｃｈ3の値を示します。")
        '
        'pnlAD2
        '
        Me.pnlAD2.BackColor = System.Drawing.Color.White
        Me.pnlAD2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlAD2.Controls.Add(Me.lblAD2Data)
        Me.pnlAD2.Location = New System.Drawing.Point(45, 29)
        Me.pnlAD2.Name = "pnlAD2"
        Me.pnlAD2.Size = New System.Drawing.Size(40, 22)
        Me.pnlAD2.TabIndex = 66
        '
        'lblAD2Data
        '
        Me.lblAD2Data.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAD2Data.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblAD2Data.Location = New System.Drawing.Point(-2, 3)
        Me.lblAD2Data.Name = "lblAD2Data"
        Me.lblAD2Data.Size = New System.Drawing.Size(42, 22)
        Me.lblAD2Data.TabIndex = 1
        Me.lblAD2Data.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblAD2Data, "AD ｃｈ2の値を示します。")
        '
        'pnlAD1
        '
        Me.pnlAD1.BackColor = System.Drawing.Color.White
        Me.pnlAD1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlAD1.Controls.Add(Me.lblAD1Data)
        Me.pnlAD1.Location = New System.Drawing.Point(85, 29)
        Me.pnlAD1.Name = "pnlAD1"
        Me.pnlAD1.Size = New System.Drawing.Size(40, 22)
        Me.pnlAD1.TabIndex = 65
        '
        'lblAD1Data
        '
        Me.lblAD1Data.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAD1Data.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblAD1Data.Location = New System.Drawing.Point(-2, 3)
        Me.lblAD1Data.Name = "lblAD1Data"
        Me.lblAD1Data.Size = New System.Drawing.Size(42, 22)
        Me.lblAD1Data.TabIndex = 1
        Me.lblAD1Data.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblAD1Data, "AD ｃｈ1の値を示します。")
        '
        'pnlAD0
        '
        Me.pnlAD0.BackColor = System.Drawing.Color.White
        Me.pnlAD0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlAD0.Controls.Add(Me.lblAD0Data)
        Me.pnlAD0.Location = New System.Drawing.Point(125, 29)
        Me.pnlAD0.Name = "pnlAD0"
        Me.pnlAD0.Size = New System.Drawing.Size(40, 22)
        Me.pnlAD0.TabIndex = 63
        '
        'lblAD0Data
        '
        Me.lblAD0Data.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAD0Data.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblAD0Data.Location = New System.Drawing.Point(-2, 3)
        Me.lblAD0Data.Name = "lblAD0Data"
        Me.lblAD0Data.Size = New System.Drawing.Size(42, 22)
        Me.lblAD0Data.TabIndex = 1
        Me.lblAD0Data.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblAD0Data, "AD ｃｈ0の値を示します。")
        '
        'btnDispChange
        '
        Me.btnDispChange.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.btnDispChange.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDispChange.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnDispChange.Location = New System.Drawing.Point(734, 26)
        Me.btnDispChange.Name = "btnDispChange"
        Me.btnDispChange.Size = New System.Drawing.Size(110, 23)
        Me.btnDispChange.TabIndex = 4
        Me.btnDispChange.Text = "ポイント　データ"
        Me.ToolTip1.SetToolTip(Me.btnDispChange, "Point Data を表示します。")
        Me.btnDispChange.UseVisualStyleBackColor = False
        '
        'cmsPDtEdit
        '
        Me.cmsPDtEdit.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.行削除DToolStripMenuItem, Me.行挿入IToolStripMenuItem, Me.ToolStripSeparator4, Me.時間一括入力TToolStripMenuItem})
        Me.cmsPDtEdit.Name = "ContextMenuStrip1"
        Me.cmsPDtEdit.Size = New System.Drawing.Size(167, 76)
        '
        '行削除DToolStripMenuItem
        '
        Me.行削除DToolStripMenuItem.Name = "行削除DToolStripMenuItem"
        Me.行削除DToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.行削除DToolStripMenuItem.Text = "行削除(&D)"
        '
        '行挿入IToolStripMenuItem
        '
        Me.行挿入IToolStripMenuItem.Name = "行挿入IToolStripMenuItem"
        Me.行挿入IToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.行挿入IToolStripMenuItem.Text = "行挿入(&I)"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(163, 6)
        '
        '時間一括入力TToolStripMenuItem
        '
        Me.時間一括入力TToolStripMenuItem.Name = "時間一括入力TToolStripMenuItem"
        Me.時間一括入力TToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.時間一括入力TToolStripMenuItem.Text = "時間一括入力(&T)"
        '
        'gbxIO
        '
        Me.gbxIO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gbxIO.Controls.Add(Me.lblIOBit282F)
        Me.gbxIO.Controls.Add(Me.lblIOBit2027)
        Me.gbxIO.Controls.Add(Me.lblIOBit181F)
        Me.gbxIO.Controls.Add(Me.lblIObit1017)
        Me.gbxIO.Controls.Add(Me.lblIOBank4)
        Me.gbxIO.Controls.Add(Me.pnlIOBank4)
        Me.gbxIO.Controls.Add(Me.lblIOBank3)
        Me.gbxIO.Controls.Add(Me.pnlIOBank3)
        Me.gbxIO.Controls.Add(Me.lblIOBank2)
        Me.gbxIO.Controls.Add(Me.pnlIOBank2)
        Me.gbxIO.Controls.Add(Me.lblIOBank1)
        Me.gbxIO.Controls.Add(Me.pnlIOBank1)
        Me.gbxIO.Controls.Add(Me.pnlAD5)
        Me.gbxIO.Controls.Add(Me.lblAD5)
        Me.gbxIO.Controls.Add(Me.pnlAD4)
        Me.gbxIO.Controls.Add(Me.lblAD4)
        Me.gbxIO.Controls.Add(Me.cbxIOMonitor)
        Me.gbxIO.Controls.Add(Me.lblIO0)
        Me.gbxIO.Controls.Add(Me.pnlAD3)
        Me.gbxIO.Controls.Add(Me.lblAD2)
        Me.gbxIO.Controls.Add(Me.pnlAD0)
        Me.gbxIO.Controls.Add(Me.lblIO1)
        Me.gbxIO.Controls.Add(Me.lblAD3)
        Me.gbxIO.Controls.Add(Me.pnlAD1)
        Me.gbxIO.Controls.Add(Me.lblAD1)
        Me.gbxIO.Controls.Add(Me.lblAD0)
        Me.gbxIO.Controls.Add(Me.lblIO3)
        Me.gbxIO.Controls.Add(Me.pnlAD2)
        Me.gbxIO.Controls.Add(Me.lblIO2)
        Me.gbxIO.Controls.Add(Me.pnlIO2)
        Me.gbxIO.Controls.Add(Me.pnlIO3)
        Me.gbxIO.Controls.Add(Me.pnlIO0)
        Me.gbxIO.Controls.Add(Me.pnlIO1)
        Me.gbxIO.Enabled = False
        Me.gbxIO.Font = New System.Drawing.Font("MS UI Gothic", 11.0!)
        Me.gbxIO.ForeColor = System.Drawing.SystemColors.WindowText
        Me.gbxIO.Location = New System.Drawing.Point(586, 502)
        Me.gbxIO.Name = "gbxIO"
        Me.gbxIO.Size = New System.Drawing.Size(COM_MOTR_CONT_TIME_MAX, 145)
        Me.gbxIO.TabIndex = 13
        Me.gbxIO.TabStop = False
        '
        'lblIOBit282F
        '
        Me.lblIOBit282F.AutoSize = True
        Me.lblIOBit282F.Enabled = False
        Me.lblIOBit282F.Font = New System.Drawing.Font("MS UI Gothic", 6.0!)
        Me.lblIOBit282F.Location = New System.Drawing.Point(155, 108)
        Me.lblIOBit282F.Name = "lblIOBit282F"
        Me.lblIOBit282F.Size = New System.Drawing.Size(92, 8)
        Me.lblIOBit282F.TabIndex = 203
        Me.lblIOBit282F.Text = "2F 2E 2D 2C   2B 2A 29 28"
        '
        'lblIOBit2027
        '
        Me.lblIOBit2027.AutoSize = True
        Me.lblIOBit2027.Enabled = False
        Me.lblIOBit2027.Font = New System.Drawing.Font("MS UI Gothic", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblIOBit2027.Location = New System.Drawing.Point(57, 108)
        Me.lblIOBit2027.Name = "lblIOBit2027"
        Me.lblIOBit2027.Size = New System.Drawing.Size(87, 8)
        Me.lblIOBit2027.TabIndex = 202
        Me.lblIOBit2027.Text = "27 26 25 24   23 22 21 20"
        '
        'lblIOBit181F
        '
        Me.lblIOBit181F.AutoSize = True
        Me.lblIOBit181F.Enabled = False
        Me.lblIOBit181F.Font = New System.Drawing.Font("MS UI Gothic", 6.0!)
        Me.lblIOBit181F.Location = New System.Drawing.Point(155, 66)
        Me.lblIOBit181F.Name = "lblIOBit181F"
        Me.lblIOBit181F.Size = New System.Drawing.Size(92, 8)
        Me.lblIOBit181F.TabIndex = 201
        Me.lblIOBit181F.Text = "1F 1E 1D 1C   1B 1A 19 18"
        '
        'lblIObit1017
        '
        Me.lblIObit1017.AutoSize = True
        Me.lblIObit1017.Enabled = False
        Me.lblIObit1017.Font = New System.Drawing.Font("MS UI Gothic", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblIObit1017.Location = New System.Drawing.Point(57, 66)
        Me.lblIObit1017.Name = "lblIObit1017"
        Me.lblIObit1017.Size = New System.Drawing.Size(87, 8)
        Me.lblIObit1017.TabIndex = 200
        Me.lblIObit1017.Text = "17 16 15 14   13 12 11 10"
        '
        'lblIOBank4
        '
        Me.lblIOBank4.AutoSize = True
        Me.lblIOBank4.Enabled = False
        Me.lblIOBank4.Font = New System.Drawing.Font("MS UI Gothic", 8.0!)
        Me.lblIOBank4.Location = New System.Drawing.Point(172, 97)
        Me.lblIOBank4.Name = "lblIOBank4"
        Me.lblIOBank4.Size = New System.Drawing.Size(51, 11)
        Me.lblIOBank4.TabIndex = 199
        Me.lblIOBank4.Text = "IO Bank 4"
        '
        'pnlIOBank4
        '
        Me.pnlIOBank4.BackColor = System.Drawing.Color.White
        Me.pnlIOBank4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlIOBank4.Controls.Add(Me.lblIOBank4Data)
        Me.pnlIOBank4.Enabled = False
        Me.pnlIOBank4.Location = New System.Drawing.Point(157, 117)
        Me.pnlIOBank4.Name = "pnlIOBank4"
        Me.pnlIOBank4.Size = New System.Drawing.Size(88, 22)
        Me.pnlIOBank4.TabIndex = 198
        '
        'lblIOBank4Data
        '
        Me.lblIOBank4Data.Font = New System.Drawing.Font("ＭＳ ゴシック", 7.0!)
        Me.lblIOBank4Data.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblIOBank4Data.Location = New System.Drawing.Point(0, 3)
        Me.lblIOBank4Data.Name = "lblIOBank4Data"
        Me.lblIOBank4Data.Size = New System.Drawing.Size(85, 22)
        Me.lblIOBank4Data.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.lblIOBank4Data, "エンコーダの現在位置を示します。")
        '
        'lblIOBank3
        '
        Me.lblIOBank3.AutoSize = True
        Me.lblIOBank3.Enabled = False
        Me.lblIOBank3.Font = New System.Drawing.Font("MS UI Gothic", 8.0!)
        Me.lblIOBank3.Location = New System.Drawing.Point(72, 97)
        Me.lblIOBank3.Name = "lblIOBank3"
        Me.lblIOBank3.Size = New System.Drawing.Size(51, 11)
        Me.lblIOBank3.TabIndex = 197
        Me.lblIOBank3.Text = "IO Bank 3"
        '
        'pnlIOBank3
        '
        Me.pnlIOBank3.BackColor = System.Drawing.Color.White
        Me.pnlIOBank3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlIOBank3.Controls.Add(Me.lblIOBank3Data)
        Me.pnlIOBank3.Enabled = False
        Me.pnlIOBank3.Location = New System.Drawing.Point(57, 117)
        Me.pnlIOBank3.Name = "pnlIOBank3"
        Me.pnlIOBank3.Size = New System.Drawing.Size(88, 22)
        Me.pnlIOBank3.TabIndex = 196
        '
        'lblIOBank3Data
        '
        Me.lblIOBank3Data.Font = New System.Drawing.Font("ＭＳ ゴシック", 7.0!)
        Me.lblIOBank3Data.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblIOBank3Data.Location = New System.Drawing.Point(0, 3)
        Me.lblIOBank3Data.Name = "lblIOBank3Data"
        Me.lblIOBank3Data.Size = New System.Drawing.Size(85, 22)
        Me.lblIOBank3Data.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.lblIOBank3Data, "エンコーダの現在位置を示します。")
        '
        'lblIOBank2
        '
        Me.lblIOBank2.AutoSize = True
        Me.lblIOBank2.Enabled = False
        Me.lblIOBank2.Font = New System.Drawing.Font("MS UI Gothic", 8.0!)
        Me.lblIOBank2.Location = New System.Drawing.Point(171, 54)
        Me.lblIOBank2.Name = "lblIOBank2"
        Me.lblIOBank2.Size = New System.Drawing.Size(51, 11)
        Me.lblIOBank2.TabIndex = 195
        Me.lblIOBank2.Text = "IO Bank 2"
        '
        'pnlIOBank2
        '
        Me.pnlIOBank2.BackColor = System.Drawing.Color.White
        Me.pnlIOBank2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlIOBank2.Controls.Add(Me.lblIOBank2Data)
        Me.pnlIOBank2.Enabled = False
        Me.pnlIOBank2.Location = New System.Drawing.Point(156, 74)
        Me.pnlIOBank2.Name = "pnlIOBank2"
        Me.pnlIOBank2.Size = New System.Drawing.Size(88, 22)
        Me.pnlIOBank2.TabIndex = 194
        '
        'lblIOBank2Data
        '
        Me.lblIOBank2Data.Font = New System.Drawing.Font("ＭＳ ゴシック", 7.0!)
        Me.lblIOBank2Data.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblIOBank2Data.Location = New System.Drawing.Point(0, 3)
        Me.lblIOBank2Data.Name = "lblIOBank2Data"
        Me.lblIOBank2Data.Size = New System.Drawing.Size(85, 22)
        Me.lblIOBank2Data.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.lblIOBank2Data, "エンコーダの現在位置を示します。")
        '
        'lblIOBank1
        '
        Me.lblIOBank1.AutoSize = True
        Me.lblIOBank1.Enabled = False
        Me.lblIOBank1.Font = New System.Drawing.Font("MS UI Gothic", 8.0!)
        Me.lblIOBank1.Location = New System.Drawing.Point(72, 54)
        Me.lblIOBank1.Name = "lblIOBank1"
        Me.lblIOBank1.Size = New System.Drawing.Size(51, 11)
        Me.lblIOBank1.TabIndex = 193
        Me.lblIOBank1.Text = "IO Bank 1"
        '
        'pnlIOBank1
        '
        Me.pnlIOBank1.BackColor = System.Drawing.Color.White
        Me.pnlIOBank1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlIOBank1.Controls.Add(Me.lblIOBank1Data)
        Me.pnlIOBank1.Enabled = False
        Me.pnlIOBank1.Location = New System.Drawing.Point(57, 74)
        Me.pnlIOBank1.Name = "pnlIOBank1"
        Me.pnlIOBank1.Size = New System.Drawing.Size(88, 22)
        Me.pnlIOBank1.TabIndex = 192
        '
        'lblIOBank1Data
        '
        Me.lblIOBank1Data.Font = New System.Drawing.Font("ＭＳ ゴシック", 7.0!)
        Me.lblIOBank1Data.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblIOBank1Data.Location = New System.Drawing.Point(0, 3)
        Me.lblIOBank1Data.Name = "lblIOBank1Data"
        Me.lblIOBank1Data.Size = New System.Drawing.Size(85, 22)
        Me.lblIOBank1Data.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.lblIOBank1Data, "エンコーダの現在位置を示します。")
        '
        'pnlAD5
        '
        Me.pnlAD5.BackColor = System.Drawing.Color.White
        Me.pnlAD5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlAD5.Controls.Add(Me.lblAD5Data)
        Me.pnlAD5.Enabled = False
        Me.pnlAD5.Location = New System.Drawing.Point(5, 117)
        Me.pnlAD5.Name = "pnlAD5"
        Me.pnlAD5.Size = New System.Drawing.Size(40, 22)
        Me.pnlAD5.TabIndex = 190
        Me.pnlAD5.Visible = False
        '
        'lblAD5Data
        '
        Me.lblAD5Data.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAD5Data.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblAD5Data.Location = New System.Drawing.Point(-2, 3)
        Me.lblAD5Data.Name = "lblAD5Data"
        Me.lblAD5Data.Size = New System.Drawing.Size(42, 22)
        Me.lblAD5Data.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.lblAD5Data, "AD ｃｈ1の値を示します。")
        '
        'lblAD5
        '
        Me.lblAD5.AutoSize = True
        Me.lblAD5.Enabled = False
        Me.lblAD5.Font = New System.Drawing.Font("MS UI Gothic", 8.0!)
        Me.lblAD5.Location = New System.Drawing.Point(14, 106)
        Me.lblAD5.Name = "lblAD5"
        Me.lblAD5.Size = New System.Drawing.Size(25, 11)
        Me.lblAD5.TabIndex = 191
        Me.lblAD5.Text = "AD5"
        Me.lblAD5.Visible = False
        '
        'pnlAD4
        '
        Me.pnlAD4.BackColor = System.Drawing.Color.White
        Me.pnlAD4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlAD4.Controls.Add(Me.lblAD4Data)
        Me.pnlAD4.Enabled = False
        Me.pnlAD4.Location = New System.Drawing.Point(4, 74)
        Me.pnlAD4.Name = "pnlAD4"
        Me.pnlAD4.Size = New System.Drawing.Size(40, 22)
        Me.pnlAD4.TabIndex = 188
        Me.pnlAD4.Visible = False
        '
        'lblAD4Data
        '
        Me.lblAD4Data.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAD4Data.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblAD4Data.Location = New System.Drawing.Point(-2, 3)
        Me.lblAD4Data.Name = "lblAD4Data"
        Me.lblAD4Data.Size = New System.Drawing.Size(42, 22)
        Me.lblAD4Data.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.lblAD4Data, "AD ｃｈ1の値を示します。")
        '
        'lblAD4
        '
        Me.lblAD4.AutoSize = True
        Me.lblAD4.Enabled = False
        Me.lblAD4.Font = New System.Drawing.Font("MS UI Gothic", 8.0!)
        Me.lblAD4.Location = New System.Drawing.Point(13, P_BF_SIZE)
        Me.lblAD4.Name = "lblAD4"
        Me.lblAD4.Size = New System.Drawing.Size(25, 11)
        Me.lblAD4.TabIndex = 189
        Me.lblAD4.Text = "AD4"
        Me.lblAD4.Visible = False
        '
        'cbxIOMonitor
        '
        Me.cbxIOMonitor.AutoSize = True
        Me.cbxIOMonitor.Enabled = False
        Me.cbxIOMonitor.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxIOMonitor.Location = New System.Drawing.Point(13, 1)
        Me.cbxIOMonitor.Name = "cbxIOMonitor"
        Me.cbxIOMonitor.Size = New System.Drawing.Size(52, 17)
        Me.cbxIOMonitor.TabIndex = 0
        Me.cbxIOMonitor.Text = "LINK"
        Me.ToolTip1.SetToolTip(Me.cbxIOMonitor, "I/OとADのモニターON/OFFを指定します。")
        Me.cbxIOMonitor.UseVisualStyleBackColor = True
        '
        'lblIO0
        '
        Me.lblIO0.AutoSize = True
        Me.lblIO0.Enabled = False
        Me.lblIO0.Font = New System.Drawing.Font("MS UI Gothic", 8.0!)
        Me.lblIO0.Location = New System.Drawing.Point(226, 18)
        Me.lblIO0.Name = "lblIO0"
        Me.lblIO0.Size = New System.Drawing.Size(22, 11)
        Me.lblIO0.TabIndex = 184
        Me.lblIO0.Text = "IO0"
        '
        'lblIO1
        '
        Me.lblIO1.AutoSize = True
        Me.lblIO1.Enabled = False
        Me.lblIO1.Font = New System.Drawing.Font("MS UI Gothic", 8.0!)
        Me.lblIO1.Location = New System.Drawing.Point(208, 18)
        Me.lblIO1.Name = "lblIO1"
        Me.lblIO1.Size = New System.Drawing.Size(22, 11)
        Me.lblIO1.TabIndex = 185
        Me.lblIO1.Text = "IO1"
        '
        'lblIO3
        '
        Me.lblIO3.AutoSize = True
        Me.lblIO3.Enabled = False
        Me.lblIO3.Font = New System.Drawing.Font("MS UI Gothic", 8.0!)
        Me.lblIO3.Location = New System.Drawing.Point(167, 18)
        Me.lblIO3.Name = "lblIO3"
        Me.lblIO3.Size = New System.Drawing.Size(22, 11)
        Me.lblIO3.TabIndex = 187
        Me.lblIO3.Text = "IO3"
        '
        'lblIO2
        '
        Me.lblIO2.AutoSize = True
        Me.lblIO2.Enabled = False
        Me.lblIO2.Font = New System.Drawing.Font("MS UI Gothic", 8.0!)
        Me.lblIO2.Location = New System.Drawing.Point(188, 18)
        Me.lblIO2.Name = "lblIO2"
        Me.lblIO2.Size = New System.Drawing.Size(22, 11)
        Me.lblIO2.TabIndex = 186
        Me.lblIO2.Text = "IO2"
        '
        'pnlIO2
        '
        Me.pnlIO2.BackColor = System.Drawing.Color.White
        Me.pnlIO2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlIO2.Controls.Add(Me.lblIOBit2)
        Me.pnlIO2.Location = New System.Drawing.Point(188, 28)
        Me.pnlIO2.Name = "pnlIO2"
        Me.pnlIO2.Size = New System.Drawing.Size(UNDO_SIZE, 22)
        Me.pnlIO2.TabIndex = 182
        '
        'lblIOBit2
        '
        Me.lblIOBit2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblIOBit2.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblIOBit2.Location = New System.Drawing.Point(2, 3)
        Me.lblIOBit2.Name = "lblIOBit2"
        Me.lblIOBit2.Size = New System.Drawing.Size(12, 22)
        Me.lblIOBit2.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.lblIOBit2, "Ｉ/Ｏビット２の状態を表示します。")
        '
        'pnlIO3
        '
        Me.pnlIO3.BackColor = System.Drawing.Color.White
        Me.pnlIO3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlIO3.Controls.Add(Me.lblIOBit3)
        Me.pnlIO3.Location = New System.Drawing.Point(168, 28)
        Me.pnlIO3.Name = "pnlIO3"
        Me.pnlIO3.Size = New System.Drawing.Size(UNDO_SIZE, 22)
        Me.pnlIO3.TabIndex = 183
        '
        'lblIOBit3
        '
        Me.lblIOBit3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblIOBit3.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblIOBit3.Location = New System.Drawing.Point(1, 3)
        Me.lblIOBit3.Name = "lblIOBit3"
        Me.lblIOBit3.Size = New System.Drawing.Size(12, 22)
        Me.lblIOBit3.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.lblIOBit3, "Ｉ/Ｏビット３の状態を表示します。")
        '
        'pnlIO0
        '
        Me.pnlIO0.BackColor = System.Drawing.Color.White
        Me.pnlIO0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlIO0.Controls.Add(Me.lblIOBit0)
        Me.pnlIO0.Location = New System.Drawing.Point(228, 28)
        Me.pnlIO0.Name = "pnlIO0"
        Me.pnlIO0.Size = New System.Drawing.Size(UNDO_SIZE, 22)
        Me.pnlIO0.TabIndex = 180
        '
        'lblIOBit0
        '
        Me.lblIOBit0.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblIOBit0.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblIOBit0.Location = New System.Drawing.Point(2, 3)
        Me.lblIOBit0.Name = "lblIOBit0"
        Me.lblIOBit0.Size = New System.Drawing.Size(12, 22)
        Me.lblIOBit0.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.lblIOBit0, "Ｉ/Ｏビット0の状態を表示します。")
        '
        'pnlIO1
        '
        Me.pnlIO1.BackColor = System.Drawing.Color.White
        Me.pnlIO1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlIO1.Controls.Add(Me.lblIOBit1)
        Me.pnlIO1.Location = New System.Drawing.Point(208, 28)
        Me.pnlIO1.Name = "pnlIO1"
        Me.pnlIO1.Size = New System.Drawing.Size(UNDO_SIZE, 22)
        Me.pnlIO1.TabIndex = 181
        '
        'lblIOBit1
        '
        Me.lblIOBit1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblIOBit1.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblIOBit1.Location = New System.Drawing.Point(2, 3)
        Me.lblIOBit1.Name = "lblIOBit1"
        Me.lblIOBit1.Size = New System.Drawing.Size(12, 22)
        Me.lblIOBit1.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.lblIOBit1, "Ｉ/Ｏビット１の状態を表示します。")
        '
        'btnAStop
        '
        Me.btnAStop.BackColor = System.Drawing.Color.LightCoral
        Me.btnAStop.Enabled = False
        Me.btnAStop.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnAStop.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnAStop.Location = New System.Drawing.Point(428, 34)
        Me.btnAStop.Name = "btnAStop"
        Me.btnAStop.Size = New System.Drawing.Size(72, 50)
        Me.btnAStop.TabIndex = 0
        Me.btnAStop.Text = "強制停止"
        Me.ToolTip1.SetToolTip(Me.btnAStop, "スクリプトとモーターの動作を強制停止します。")
        Me.btnAStop.UseVisualStyleBackColor = False
        '
        'tmScroll
        '
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 10000
        Me.ToolTip1.InitialDelay = MAX_SCROLL_TIME
        Me.ToolTip1.ReshowDelay = 100
        '
        'btnMotorOn
        '
        Me.btnMotorOn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnMotorOn.BackColor = System.Drawing.Color.LightGreen
        Me.btnMotorOn.Enabled = False
        Me.btnMotorOn.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnMotorOn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnMotorOn.Location = New System.Drawing.Point(13, 502)
        Me.btnMotorOn.Name = "btnMotorOn"
        Me.btnMotorOn.Size = New System.Drawing.Size(MIN_SCROLL_TIME, 50)
        Me.btnMotorOn.TabIndex = 5
        Me.btnMotorOn.Text = "モータON"
        Me.ToolTip1.SetToolTip(Me.btnMotorOn, "モーターを励磁します。")
        Me.btnMotorOn.UseVisualStyleBackColor = False
        '
        'btnMotorOff
        '
        Me.btnMotorOff.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnMotorOff.BackColor = System.Drawing.Color.LightCoral
        Me.btnMotorOff.Enabled = False
        Me.btnMotorOff.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnMotorOff.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnMotorOff.Location = New System.Drawing.Point(13, 553)
        Me.btnMotorOff.Name = "btnMotorOff"
        Me.btnMotorOff.Size = New System.Drawing.Size(MIN_SCROLL_TIME, 50)
        Me.btnMotorOff.TabIndex = 6
        Me.btnMotorOff.Text = "モータOFF"
        Me.ToolTip1.SetToolTip(Me.btnMotorOff, "モーターの励磁解除します。")
        Me.btnMotorOff.UseVisualStyleBackColor = False
        '
        'cbxPrgStatus
        '
        Me.cbxPrgStatus.AutoSize = True
        Me.cbxPrgStatus.Enabled = False
        Me.cbxPrgStatus.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxPrgStatus.Location = New System.Drawing.Point(10, 0)
        Me.cbxPrgStatus.Name = "cbxPrgStatus"
        Me.cbxPrgStatus.Size = New System.Drawing.Size(52, 17)
        Me.cbxPrgStatus.TabIndex = 0
        Me.cbxPrgStatus.Text = "LINK"
        Me.ToolTip1.SetToolTip(Me.cbxPrgStatus, "実行中のスクリプト番号、行番号モニターON/OFFを指定します。")
        Me.cbxPrgStatus.UseVisualStyleBackColor = True
        '
        'lblExecScrp
        '
        Me.lblExecScrp.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblExecScrp.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblExecScrp.Location = New System.Drawing.Point(-2, 3)
        Me.lblExecScrp.Name = "lblExecScrp"
        Me.lblExecScrp.Size = New System.Drawing.Size(30, 22)
        Me.lblExecScrp.TabIndex = 1
        Me.lblExecScrp.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblExecScrp, "実行中のスクリプト番号を表示。")
        '
        'lblExcLine
        '
        Me.lblExcLine.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblExcLine.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblExcLine.Location = New System.Drawing.Point(-2, 3)
        Me.lblExcLine.Name = "lblExcLine"
        Me.lblExcLine.Size = New System.Drawing.Size(30, 22)
        Me.lblExcLine.TabIndex = 1
        Me.lblExcLine.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblExcLine, "実行中の行番号を表示。")
        '
        'lblID14
        '
        Me.lblID14.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblID14.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblID14.Location = New System.Drawing.Point(-3, 3)
        Me.lblID14.Name = "lblID14"
        Me.lblID14.Size = New System.Drawing.Size(23, 22)
        Me.lblID14.TabIndex = 1
        Me.lblID14.Text = "14"
        Me.ToolTip1.SetToolTip(Me.lblID14, "接続している ID は青い表示。強制停止中は赤い表示。選択された IＤ は青いバー表示。マウス左クリックした ID が選" &
        "択されます。")
        '
        'lblID13
        '
        Me.lblID13.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblID13.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblID13.Location = New System.Drawing.Point(-2, 3)
        Me.lblID13.Name = "lblID13"
        Me.lblID13.Size = New System.Drawing.Size(23, 22)
        Me.lblID13.TabIndex = 1
        Me.lblID13.Text = "13"
        Me.ToolTip1.SetToolTip(Me.lblID13, "接続している ID は青い表示。強制停止中は赤い表示。選択された IＤ は青いバー表示。マウス左クリックした ID が選" &
        "択されます。")
        '
        'lblID12
        '
        Me.lblID12.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblID12.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblID12.Location = New System.Drawing.Point(-3, 3)
        Me.lblID12.Name = "lblID12"
        Me.lblID12.Size = New System.Drawing.Size(23, 22)
        Me.lblID12.TabIndex = 1
        Me.lblID12.Text = "12"
        Me.ToolTip1.SetToolTip(Me.lblID12, "接続している ID は青い表示。強制停止中は赤い表示。選択された IＤ は青いバー表示。マウス左クリックした ID が選" &
        "択されます。")
        '
        'lblID11
        '
        Me.lblID11.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblID11.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblID11.Location = New System.Drawing.Point(-3, 3)
        Me.lblID11.Name = "lblID11"
        Me.lblID11.Size = New System.Drawing.Size(23, 22)
        Me.lblID11.TabIndex = 1
        Me.lblID11.Text = "11"
        Me.ToolTip1.SetToolTip(Me.lblID11, "接続している ID は青い表示。強制停止中は赤い表示。選択された IＤ は青いバー表示。マウス左クリックした ID が選" &
        "択されます。")
        '
        'lblID10
        '
        Me.lblID10.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblID10.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblID10.Location = New System.Drawing.Point(-3, 3)
        Me.lblID10.Name = "lblID10"
        Me.lblID10.Size = New System.Drawing.Size(23, 22)
        Me.lblID10.TabIndex = 1
        Me.lblID10.Text = "10"
        Me.ToolTip1.SetToolTip(Me.lblID10, "接続している ID は青い表示。強制停止中は赤い表示。選択された IＤ は青いバー表示。マウス左クリックした ID が選" &
        "択されます。")
        '
        'lblID9
        '
        Me.lblID9.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblID9.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblID9.Location = New System.Drawing.Point(2, 3)
        Me.lblID9.Name = "lblID9"
        Me.lblID9.Size = New System.Drawing.Size(12, 22)
        Me.lblID9.TabIndex = 1
        Me.lblID9.Text = "9"
        Me.ToolTip1.SetToolTip(Me.lblID9, "接続している ID は青い表示。強制停止中は赤い表示。選択された IＤ は青いバー表示。マウス左クリックした ID が選" &
        "択されます。")
        '
        'lblID8
        '
        Me.lblID8.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblID8.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblID8.Location = New System.Drawing.Point(2, 3)
        Me.lblID8.Name = "lblID8"
        Me.lblID8.Size = New System.Drawing.Size(12, 22)
        Me.lblID8.TabIndex = 1
        Me.lblID8.Text = "8"
        Me.ToolTip1.SetToolTip(Me.lblID8, "接続している ID は青い表示。強制停止中は赤い表示。選択された IＤ は青いバー表示。マウス左クリックした ID が選" &
        "択されます。")
        '
        'lblID7
        '
        Me.lblID7.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblID7.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblID7.Location = New System.Drawing.Point(2, 3)
        Me.lblID7.Name = "lblID7"
        Me.lblID7.Size = New System.Drawing.Size(12, 22)
        Me.lblID7.TabIndex = 1
        Me.lblID7.Text = "7"
        Me.ToolTip1.SetToolTip(Me.lblID7, "接続している ID は青い表示。強制停止中は赤い表示。選択された IＤ は青いバー表示。マウス左クリックした ID が選" &
        "択されます。")
        '
        'lblID6
        '
        Me.lblID6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblID6.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblID6.Location = New System.Drawing.Point(2, 3)
        Me.lblID6.Name = "lblID6"
        Me.lblID6.Size = New System.Drawing.Size(12, 22)
        Me.lblID6.TabIndex = 1
        Me.lblID6.Text = "6"
        Me.ToolTip1.SetToolTip(Me.lblID6, "接続している ID は青い表示。強制停止中は赤い表示。選択された IＤ は青いバー表示。マウス左クリックした ID が選" &
        "択されます。")
        '
        'lblID5
        '
        Me.lblID5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblID5.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblID5.Location = New System.Drawing.Point(2, 3)
        Me.lblID5.Name = "lblID5"
        Me.lblID5.Size = New System.Drawing.Size(12, 22)
        Me.lblID5.TabIndex = 1
        Me.lblID5.Text = "5"
        Me.ToolTip1.SetToolTip(Me.lblID5, "接続している ID は青い表示。強制停止中は赤い表示。選択された IＤ は青いバー表示。マウス左クリックした ID が選" &
        "択されます。")
        '
        'lblID4
        '
        Me.lblID4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblID4.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblID4.Location = New System.Drawing.Point(2, 3)
        Me.lblID4.Name = "lblID4"
        Me.lblID4.Size = New System.Drawing.Size(12, 22)
        Me.lblID4.TabIndex = 1
        Me.lblID4.Text = "4"
        Me.ToolTip1.SetToolTip(Me.lblID4, "接続している ID は青い表示。強制停止中は赤い表示。選択された IＤ は青いバー表示。マウス左クリックした ID が選" &
        "択されます。")
        '
        'lblID3
        '
        Me.lblID3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblID3.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblID3.Location = New System.Drawing.Point(2, 3)
        Me.lblID3.Name = "lblID3"
        Me.lblID3.Size = New System.Drawing.Size(12, 22)
        Me.lblID3.TabIndex = 1
        Me.lblID3.Text = "3"
        Me.ToolTip1.SetToolTip(Me.lblID3, "接続している ID は青い表示。強制停止中は赤い表示。選択された IＤ は青いバー表示。マウス左クリックした ID が選" &
        "択されます。")
        '
        'lblID2
        '
        Me.lblID2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblID2.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblID2.Location = New System.Drawing.Point(2, 3)
        Me.lblID2.Name = "lblID2"
        Me.lblID2.Size = New System.Drawing.Size(12, 22)
        Me.lblID2.TabIndex = 1
        Me.lblID2.Text = "2"
        Me.ToolTip1.SetToolTip(Me.lblID2, "接続している ID は青い表示。強制停止中は赤い表示。選択された IＤ は青いバー表示。マウス左クリックした ID が選" &
        "択されます。")
        '
        'lblID1
        '
        Me.lblID1.BackColor = System.Drawing.Color.White
        Me.lblID1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblID1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblID1.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblID1.Location = New System.Drawing.Point(2, 3)
        Me.lblID1.Name = "lblID1"
        Me.lblID1.Size = New System.Drawing.Size(12, 22)
        Me.lblID1.TabIndex = 1
        Me.lblID1.Text = "1"
        Me.ToolTip1.SetToolTip(Me.lblID1, "接続している ID は青い表示。強制停止中は赤い表示。選択された IＤ は青いバー表示。マウス左クリックした ID が選" &
        "択されます。")
        '
        'btnErrorReset
        '
        Me.btnErrorReset.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnErrorReset.BackColor = System.Drawing.Color.Khaki
        Me.btnErrorReset.Enabled = False
        Me.btnErrorReset.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnErrorReset.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnErrorReset.Location = New System.Drawing.Point(13, 604)
        Me.btnErrorReset.Name = "btnErrorReset"
        Me.btnErrorReset.Size = New System.Drawing.Size(MIN_SCROLL_TIME, 45)
        Me.btnErrorReset.TabIndex = 7
        Me.btnErrorReset.Text = " エラー リセット"
        Me.ToolTip1.SetToolTip(Me.btnErrorReset, "接続中のSEEDにリセットコマンドを送信します。")
        Me.btnErrorReset.UseVisualStyleBackColor = False
        '
        'btnReleaseAStop
        '
        Me.btnReleaseAStop.BackColor = System.Drawing.Color.Khaki
        Me.btnReleaseAStop.Enabled = False
        Me.btnReleaseAStop.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnReleaseAStop.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnReleaseAStop.Location = New System.Drawing.Point(509, 34)
        Me.btnReleaseAStop.Name = "btnReleaseAStop"
        Me.btnReleaseAStop.Size = New System.Drawing.Size(72, 50)
        Me.btnReleaseAStop.TabIndex = 1
        Me.btnReleaseAStop.Text = "強制停止解除"
        Me.ToolTip1.SetToolTip(Me.btnReleaseAStop, "スクリプトとモーターの強制停止を解除します。")
        Me.btnReleaseAStop.UseVisualStyleBackColor = False
        '
        'lblIDTitle
        '
        Me.lblIDTitle.AutoSize = True
        Me.lblIDTitle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblIDTitle.Location = New System.Drawing.Point(113, 52)
        Me.lblIDTitle.Name = "lblIDTitle"
        Me.lblIDTitle.Size = New System.Drawing.Size(24, 16)
        Me.lblIDTitle.TabIndex = 210
        Me.lblIDTitle.Text = "ID"
        Me.ToolTip1.SetToolTip(Me.lblIDTitle, "IDの状態：接続している ID は青い表示。未接続は白。強制停止中は橙。エラーは赤の表示。選択された ID は青いバー" &
        "表示。")
        '
        'lblExcPnt
        '
        Me.lblExcPnt.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblExcPnt.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblExcPnt.Location = New System.Drawing.Point(-2, 3)
        Me.lblExcPnt.Name = "lblExcPnt"
        Me.lblExcPnt.Size = New System.Drawing.Size(30, 22)
        Me.lblExcPnt.TabIndex = 2
        Me.lblExcPnt.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblExcPnt, "実行中の行番号を表示。")
        '
        'nudReadRpeatCount
        '
        Me.nudReadRpeatCount.Font = New System.Drawing.Font("MS UI Gothic", 10.0!)
        Me.nudReadRpeatCount.Location = New System.Drawing.Point(209, 167)
        Me.nudReadRpeatCount.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.nudReadRpeatCount.Maximum = New Decimal(New Integer() {-1, 0, 0, 0})
        Me.nudReadRpeatCount.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudReadRpeatCount.Name = "nudReadRpeatCount"
        Me.nudReadRpeatCount.Size = New System.Drawing.Size(74, 21)
        Me.nudReadRpeatCount.TabIndex = 243
        Me.nudReadRpeatCount.TabStop = False
        Me.nudReadRpeatCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudReadRpeatCount, "スクリプトを切り替えます。")
        Me.nudReadRpeatCount.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudReadRpeatCount.Visible = False
        Me.nudReadRpeatCount.WheelEnable = False
        '
        'gbxProgramStatus
        '
        Me.gbxProgramStatus.Controls.Add(Me.pnlExcPnt)
        Me.gbxProgramStatus.Controls.Add(Me.lblExecPntNo)
        Me.gbxProgramStatus.Controls.Add(Me.lblExecLine)
        Me.gbxProgramStatus.Controls.Add(Me.lblExecScriptNo)
        Me.gbxProgramStatus.Controls.Add(Me.pnlExcLine)
        Me.gbxProgramStatus.Controls.Add(Me.pnlExcScrp)
        Me.gbxProgramStatus.Controls.Add(Me.cbxPrgStatus)
        Me.gbxProgramStatus.Enabled = False
        Me.gbxProgramStatus.Location = New System.Drawing.Point(712, 98)
        Me.gbxProgramStatus.Name = "gbxProgramStatus"
        Me.gbxProgramStatus.Size = New System.Drawing.Size(128, 79)
        Me.gbxProgramStatus.TabIndex = 7
        Me.gbxProgramStatus.TabStop = False
        '
        'pnlExcPnt
        '
        Me.pnlExcPnt.BackColor = System.Drawing.Color.White
        Me.pnlExcPnt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlExcPnt.Controls.Add(Me.lblExcPnt)
        Me.pnlExcPnt.Location = New System.Drawing.Point(90, 54)
        Me.pnlExcPnt.Name = "pnlExcPnt"
        Me.pnlExcPnt.Size = New System.Drawing.Size(30, 22)
        Me.pnlExcPnt.TabIndex = 80
        '
        'lblExecPntNo
        '
        Me.lblExecPntNo.AutoSize = True
        Me.lblExecPntNo.Enabled = False
        Me.lblExecPntNo.Location = New System.Drawing.Point(5, 62)
        Me.lblExecPntNo.Name = "lblExecPntNo"
        Me.lblExecPntNo.Size = New System.Drawing.Size(76, 12)
        Me.lblExecPntNo.TabIndex = 79
        Me.lblExecPntNo.Text = "実行ﾎﾟｲﾝﾄNo."
        '
        'lblExecLine
        '
        Me.lblExecLine.AutoSize = True
        Me.lblExecLine.Enabled = False
        Me.lblExecLine.Location = New System.Drawing.Point(5, 41)
        Me.lblExecLine.Name = "lblExecLine"
        Me.lblExecLine.Size = New System.Drawing.Size(77, 12)
        Me.lblExecLine.TabIndex = 78
        Me.lblExecLine.Text = "実行ｽｸﾘﾌﾟﾄ行"
        '
        'lblExecScriptNo
        '
        Me.lblExecScriptNo.AutoSize = True
        Me.lblExecScriptNo.Enabled = False
        Me.lblExecScriptNo.Location = New System.Drawing.Point(5, UNDO_SIZE)
        Me.lblExecScriptNo.Name = "lblExecScriptNo"
        Me.lblExecScriptNo.Size = New System.Drawing.Size(81, 12)
        Me.lblExecScriptNo.TabIndex = 77
        Me.lblExecScriptNo.Text = "実行ｽｸﾘﾌﾟﾄNo."
        '
        'pnlExcLine
        '
        Me.pnlExcLine.BackColor = System.Drawing.Color.White
        Me.pnlExcLine.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlExcLine.Controls.Add(Me.lblExcLine)
        Me.pnlExcLine.Location = New System.Drawing.Point(90, 32)
        Me.pnlExcLine.Name = "pnlExcLine"
        Me.pnlExcLine.Size = New System.Drawing.Size(30, 22)
        Me.pnlExcLine.TabIndex = 76
        '
        'pnlExcScrp
        '
        Me.pnlExcScrp.BackColor = System.Drawing.Color.White
        Me.pnlExcScrp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlExcScrp.Controls.Add(Me.lblExecScrp)
        Me.pnlExcScrp.Location = New System.Drawing.Point(90, 10)
        Me.pnlExcScrp.Name = "pnlExcScrp"
        Me.pnlExcScrp.Size = New System.Drawing.Size(30, 22)
        Me.pnlExcScrp.TabIndex = 75
        '
        'pnlID14
        '
        Me.pnlID14.BackColor = System.Drawing.Color.White
        Me.pnlID14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID14.Controls.Add(Me.lblID14)
        Me.pnlID14.Location = New System.Drawing.Point(397, 49)
        Me.pnlID14.Name = "pnlID14"
        Me.pnlID14.Size = New System.Drawing.Size(UNDO_SIZE, 22)
        Me.pnlID14.TabIndex = 192
        '
        'pnlID13
        '
        Me.pnlID13.BackColor = System.Drawing.Color.White
        Me.pnlID13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID13.Controls.Add(Me.lblID13)
        Me.pnlID13.Location = New System.Drawing.Point(377, 49)
        Me.pnlID13.Name = "pnlID13"
        Me.pnlID13.Size = New System.Drawing.Size(UNDO_SIZE, 22)
        Me.pnlID13.TabIndex = 191
        '
        'pnlID12
        '
        Me.pnlID12.BackColor = System.Drawing.Color.White
        Me.pnlID12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID12.Controls.Add(Me.lblID12)
        Me.pnlID12.Location = New System.Drawing.Point(357, 49)
        Me.pnlID12.Name = "pnlID12"
        Me.pnlID12.Size = New System.Drawing.Size(UNDO_SIZE, 22)
        Me.pnlID12.TabIndex = 190
        '
        'pnlID11
        '
        Me.pnlID11.BackColor = System.Drawing.Color.White
        Me.pnlID11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID11.Controls.Add(Me.lblID11)
        Me.pnlID11.Location = New System.Drawing.Point(337, 49)
        Me.pnlID11.Name = "pnlID11"
        Me.pnlID11.Size = New System.Drawing.Size(UNDO_SIZE, 22)
        Me.pnlID11.TabIndex = 189
        '
        'pnlID10
        '
        Me.pnlID10.BackColor = System.Drawing.Color.White
        Me.pnlID10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID10.Controls.Add(Me.lblID10)
        Me.pnlID10.Location = New System.Drawing.Point(317, 49)
        Me.pnlID10.Name = "pnlID10"
        Me.pnlID10.Size = New System.Drawing.Size(UNDO_SIZE, 22)
        Me.pnlID10.TabIndex = 188
        '
        'pnlID9
        '
        Me.pnlID9.BackColor = System.Drawing.Color.White
        Me.pnlID9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID9.Controls.Add(Me.lblID9)
        Me.pnlID9.Location = New System.Drawing.Point(297, 49)
        Me.pnlID9.Name = "pnlID9"
        Me.pnlID9.Size = New System.Drawing.Size(UNDO_SIZE, 22)
        Me.pnlID9.TabIndex = 187
        '
        'pnlID8
        '
        Me.pnlID8.BackColor = System.Drawing.Color.White
        Me.pnlID8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID8.Controls.Add(Me.lblID8)
        Me.pnlID8.Location = New System.Drawing.Point(277, 49)
        Me.pnlID8.Name = "pnlID8"
        Me.pnlID8.Size = New System.Drawing.Size(UNDO_SIZE, 22)
        Me.pnlID8.TabIndex = 186
        '
        'pnlID7
        '
        Me.pnlID7.BackColor = System.Drawing.Color.White
        Me.pnlID7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID7.Controls.Add(Me.lblID7)
        Me.pnlID7.Location = New System.Drawing.Point(257, 49)
        Me.pnlID7.Name = "pnlID7"
        Me.pnlID7.Size = New System.Drawing.Size(UNDO_SIZE, 22)
        Me.pnlID7.TabIndex = 185
        '
        'pnlID6
        '
        Me.pnlID6.BackColor = System.Drawing.Color.White
        Me.pnlID6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID6.Controls.Add(Me.lblID6)
        Me.pnlID6.Location = New System.Drawing.Point(237, 49)
        Me.pnlID6.Name = "pnlID6"
        Me.pnlID6.Size = New System.Drawing.Size(UNDO_SIZE, 22)
        Me.pnlID6.TabIndex = 184
        '
        'pnlID5
        '
        Me.pnlID5.BackColor = System.Drawing.Color.White
        Me.pnlID5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID5.Controls.Add(Me.lblID5)
        Me.pnlID5.Location = New System.Drawing.Point(217, 49)
        Me.pnlID5.Name = "pnlID5"
        Me.pnlID5.Size = New System.Drawing.Size(UNDO_SIZE, 22)
        Me.pnlID5.TabIndex = 183
        '
        'pnlID4
        '
        Me.pnlID4.BackColor = System.Drawing.Color.White
        Me.pnlID4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID4.Controls.Add(Me.lblID4)
        Me.pnlID4.Location = New System.Drawing.Point(197, 49)
        Me.pnlID4.Name = "pnlID4"
        Me.pnlID4.Size = New System.Drawing.Size(UNDO_SIZE, 22)
        Me.pnlID4.TabIndex = 182
        '
        'pnlID3
        '
        Me.pnlID3.BackColor = System.Drawing.Color.White
        Me.pnlID3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID3.Controls.Add(Me.lblID3)
        Me.pnlID3.Location = New System.Drawing.Point(177, 49)
        Me.pnlID3.Name = "pnlID3"
        Me.pnlID3.Size = New System.Drawing.Size(UNDO_SIZE, 22)
        Me.pnlID3.TabIndex = 181
        '
        'pnlID2
        '
        Me.pnlID2.BackColor = System.Drawing.Color.White
        Me.pnlID2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID2.Controls.Add(Me.lblID2)
        Me.pnlID2.Location = New System.Drawing.Point(157, 49)
        Me.pnlID2.Name = "pnlID2"
        Me.pnlID2.Size = New System.Drawing.Size(UNDO_SIZE, 22)
        Me.pnlID2.TabIndex = 180
        '
        'pnlID1
        '
        Me.pnlID1.BackColor = System.Drawing.Color.White
        Me.pnlID1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID1.Controls.Add(Me.lblID1)
        Me.pnlID1.Location = New System.Drawing.Point(137, 49)
        Me.pnlID1.Name = "pnlID1"
        Me.pnlID1.Size = New System.Drawing.Size(UNDO_SIZE, 22)
        Me.pnlID1.TabIndex = 179
        '
        'nudMonitorTime
        '
        Me.nudMonitorTime.Location = New System.Drawing.Point(696, 0)
        Me.nudMonitorTime.Maximum = New Decimal(New Integer() {60000, 0, 0, 0})
        Me.nudMonitorTime.Name = "nudMonitorTime"
        Me.nudMonitorTime.Size = New System.Drawing.Size(40, 19)
        Me.nudMonitorTime.TabIndex = 209
        Me.nudMonitorTime.TabStop = False
        Me.nudMonitorTime.Value = New Decimal(New Integer() {MAX_SCROLL_TIME, 0, 0, 0})
        Me.nudMonitorTime.Visible = False
        '
        'pnlIDLED1
        '
        Me.pnlIDLED1.BackColor = System.Drawing.Color.Silver
        Me.pnlIDLED1.Location = New System.Drawing.Point(136, 74)
        Me.pnlIDLED1.Name = "pnlIDLED1"
        Me.pnlIDLED1.Size = New System.Drawing.Size(UNDO_SIZE, 4)
        Me.pnlIDLED1.TabIndex = 211
        '
        'pnlIDLED2
        '
        Me.pnlIDLED2.BackColor = System.Drawing.Color.Silver
        Me.pnlIDLED2.Location = New System.Drawing.Point(156, 74)
        Me.pnlIDLED2.Name = "pnlIDLED2"
        Me.pnlIDLED2.Size = New System.Drawing.Size(UNDO_SIZE, 4)
        Me.pnlIDLED2.TabIndex = 212
        '
        'pnlIDLED3
        '
        Me.pnlIDLED3.BackColor = System.Drawing.Color.Silver
        Me.pnlIDLED3.Location = New System.Drawing.Point(176, 74)
        Me.pnlIDLED3.Name = "pnlIDLED3"
        Me.pnlIDLED3.Size = New System.Drawing.Size(UNDO_SIZE, 4)
        Me.pnlIDLED3.TabIndex = 213
        '
        'pnlIDLED4
        '
        Me.pnlIDLED4.BackColor = System.Drawing.Color.Silver
        Me.pnlIDLED4.Location = New System.Drawing.Point(196, 74)
        Me.pnlIDLED4.Name = "pnlIDLED4"
        Me.pnlIDLED4.Size = New System.Drawing.Size(UNDO_SIZE, 4)
        Me.pnlIDLED4.TabIndex = 212
        '
        'pnlIDLED5
        '
        Me.pnlIDLED5.BackColor = System.Drawing.Color.Silver
        Me.pnlIDLED5.Location = New System.Drawing.Point(216, 74)
        Me.pnlIDLED5.Name = "pnlIDLED5"
        Me.pnlIDLED5.Size = New System.Drawing.Size(UNDO_SIZE, 4)
        Me.pnlIDLED5.TabIndex = 214
        '
        'pnlIDLED6
        '
        Me.pnlIDLED6.BackColor = System.Drawing.Color.Silver
        Me.pnlIDLED6.Location = New System.Drawing.Point(236, 74)
        Me.pnlIDLED6.Name = "pnlIDLED6"
        Me.pnlIDLED6.Size = New System.Drawing.Size(UNDO_SIZE, 4)
        Me.pnlIDLED6.TabIndex = 215
        '
        'pnlIDLED7
        '
        Me.pnlIDLED7.BackColor = System.Drawing.Color.Silver
        Me.pnlIDLED7.Location = New System.Drawing.Point(256, 74)
        Me.pnlIDLED7.Name = "pnlIDLED7"
        Me.pnlIDLED7.Size = New System.Drawing.Size(UNDO_SIZE, 4)
        Me.pnlIDLED7.TabIndex = 216
        '
        'pnlIDLED8
        '
        Me.pnlIDLED8.BackColor = System.Drawing.Color.Silver
        Me.pnlIDLED8.Location = New System.Drawing.Point(276, 74)
        Me.pnlIDLED8.Name = "pnlIDLED8"
        Me.pnlIDLED8.Size = New System.Drawing.Size(UNDO_SIZE, 4)
        Me.pnlIDLED8.TabIndex = 217
        '
        'pnlIDLED9
        '
        Me.pnlIDLED9.BackColor = System.Drawing.Color.Silver
        Me.pnlIDLED9.Location = New System.Drawing.Point(296, 74)
        Me.pnlIDLED9.Name = "pnlIDLED9"
        Me.pnlIDLED9.Size = New System.Drawing.Size(UNDO_SIZE, 4)
        Me.pnlIDLED9.TabIndex = 218
        '
        'pnlIDLED10
        '
        Me.pnlIDLED10.BackColor = System.Drawing.Color.Silver
        Me.pnlIDLED10.Location = New System.Drawing.Point(316, 74)
        Me.pnlIDLED10.Name = "pnlIDLED10"
        Me.pnlIDLED10.Size = New System.Drawing.Size(UNDO_SIZE, 4)
        Me.pnlIDLED10.TabIndex = 219
        '
        'pnlIDLED11
        '
        Me.pnlIDLED11.BackColor = System.Drawing.Color.Silver
        Me.pnlIDLED11.Location = New System.Drawing.Point(336, 74)
        Me.pnlIDLED11.Name = "pnlIDLED11"
        Me.pnlIDLED11.Size = New System.Drawing.Size(UNDO_SIZE, 4)
        Me.pnlIDLED11.TabIndex = 220
        '
        'pnlIDLED12
        '
        Me.pnlIDLED12.BackColor = System.Drawing.Color.Silver
        Me.pnlIDLED12.Location = New System.Drawing.Point(356, 74)
        Me.pnlIDLED12.Name = "pnlIDLED12"
        Me.pnlIDLED12.Size = New System.Drawing.Size(UNDO_SIZE, 4)
        Me.pnlIDLED12.TabIndex = 221
        '
        'pnlIDLED13
        '
        Me.pnlIDLED13.BackColor = System.Drawing.Color.Silver
        Me.pnlIDLED13.Location = New System.Drawing.Point(376, 74)
        Me.pnlIDLED13.Name = "pnlIDLED13"
        Me.pnlIDLED13.Size = New System.Drawing.Size(UNDO_SIZE, 4)
        Me.pnlIDLED13.TabIndex = 222
        '
        'pnlIDLED14
        '
        Me.pnlIDLED14.BackColor = System.Drawing.Color.Silver
        Me.pnlIDLED14.Location = New System.Drawing.Point(396, 74)
        Me.pnlIDLED14.Name = "pnlIDLED14"
        Me.pnlIDLED14.Size = New System.Drawing.Size(UNDO_SIZE, 4)
        Me.pnlIDLED14.TabIndex = 223
        '
        'pbIdScan
        '
        Me.pbIdScan.Location = New System.Drawing.Point(138, 30)
        Me.pbIdScan.Maximum = 14
        Me.pbIdScan.Name = "pbIdScan"
        Me.pbIdScan.Size = New System.Drawing.Size(280, 14)
        Me.pbIdScan.Step = 1
        Me.pbIdScan.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbIdScan.TabIndex = 225
        Me.pbIdScan.Visible = False
        '
        'lblMainTitle
        '
        Me.lblMainTitle.AutoSize = True
        Me.lblMainTitle.Font = New System.Drawing.Font("Arial Black", 20.0!, System.Drawing.FontStyle.Bold)
        Me.lblMainTitle.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblMainTitle.Location = New System.Drawing.Point(646, 48)
        Me.lblMainTitle.Name = "lblMainTitle"
        Me.lblMainTitle.Size = New System.Drawing.Size(196, 38)
        Me.lblMainTitle.TabIndex = 125
        Me.lblMainTitle.Text = "SEED Editor"
        '
        'pbScript
        '
        Me.pbScript.Location = New System.Drawing.Point(10, 90)
        Me.pbScript.Name = "pbScript"
        Me.pbScript.Size = New System.Drawing.Size(700, 4)
        Me.pbScript.Step = 1
        Me.pbScript.TabIndex = 230
        Me.pbScript.Visible = False
        '
        'tmMonit
        '
        Me.tmMonit.Interval = MAX_SCROLL_TIME
        '
        'lblMouseWheel
        '
        Me.lblMouseWheel.AutoSize = True
        Me.lblMouseWheel.Location = New System.Drawing.Point(498, 7)
        Me.lblMouseWheel.Name = "lblMouseWheel"
        Me.lblMouseWheel.Size = New System.Drawing.Size(29, 12)
        Me.lblMouseWheel.TabIndex = 232
        Me.lblMouseWheel.Text = "( , , )"
        Me.lblMouseWheel.Visible = False
        '
        'lblRingBuffer
        '
        Me.lblRingBuffer.AutoSize = True
        Me.lblRingBuffer.Location = New System.Drawing.Point(540, 6)
        Me.lblRingBuffer.Name = "lblRingBuffer"
        Me.lblRingBuffer.Size = New System.Drawing.Size(11, 12)
        Me.lblRingBuffer.TabIndex = 233
        Me.lblRingBuffer.Text = "0"
        Me.lblRingBuffer.Visible = False
        '
        'lblDbNo
        '
        Me.lblDbNo.AutoSize = True
        Me.lblDbNo.Location = New System.Drawing.Point(386, 8)
        Me.lblDbNo.Name = "lblDbNo"
        Me.lblDbNo.Size = New System.Drawing.Size(19, 12)
        Me.lblDbNo.TabIndex = 234
        Me.lblDbNo.Text = "db:"
        Me.lblDbNo.Visible = False
        '
        'lblDelayTime
        '
        Me.lblDelayTime.AutoSize = True
        Me.lblDelayTime.Location = New System.Drawing.Point(71, 23)
        Me.lblDelayTime.Name = "lblDelayTime"
        Me.lblDelayTime.Size = New System.Drawing.Size(11, 12)
        Me.lblDelayTime.TabIndex = 13
        Me.lblDelayTime.Text = "0"
        Me.lblDelayTime.Visible = False
        '
        'cmsEdit
        '
        Me.cmsEdit.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.直前に戻すUToolStripMenuItem, Me.やり直しRToolStripMenuItem, Me.ToolStripSeparator9, Me.コピーCToolStripMenuItem, Me.削除DToolStripMenuItem1, Me.貼り付けPToolStripMenuItem1, Me.挿入IToolStripMenuItem, Me.クリアDelToolStripMenuItem, Me.ToolStripSeparator10, Me.記憶行表示LToolStripMenuItem1})
        Me.cmsEdit.Name = "cmsEdit"
        Me.cmsEdit.Size = New System.Drawing.Size(156, 192)
        '
        '直前に戻すUToolStripMenuItem
        '
        Me.直前に戻すUToolStripMenuItem.Name = "直前に戻すUToolStripMenuItem"
        Me.直前に戻すUToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.直前に戻すUToolStripMenuItem.Text = "直前に戻す(&U)"
        '
        'やり直しRToolStripMenuItem
        '
        Me.やり直しRToolStripMenuItem.Name = "やり直しRToolStripMenuItem"
        Me.やり直しRToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.やり直しRToolStripMenuItem.Text = "やり直し(&R)"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(152, 6)
        '
        'コピーCToolStripMenuItem
        '
        Me.コピーCToolStripMenuItem.Name = "コピーCToolStripMenuItem"
        Me.コピーCToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.コピーCToolStripMenuItem.Text = "コピー(&C)"
        '
        '削除DToolStripMenuItem1
        '
        Me.削除DToolStripMenuItem1.Name = "削除DToolStripMenuItem1"
        Me.削除DToolStripMenuItem1.Size = New System.Drawing.Size(155, 22)
        Me.削除DToolStripMenuItem1.Text = "削除(&D)"
        '
        '貼り付けPToolStripMenuItem1
        '
        Me.貼り付けPToolStripMenuItem1.Name = "貼り付けPToolStripMenuItem1"
        Me.貼り付けPToolStripMenuItem1.Size = New System.Drawing.Size(155, 22)
        Me.貼り付けPToolStripMenuItem1.Text = "貼り付け(&P)"
        '
        '挿入IToolStripMenuItem
        '
        Me.挿入IToolStripMenuItem.Name = "挿入IToolStripMenuItem"
        Me.挿入IToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.挿入IToolStripMenuItem.Text = "挿入(&I)"
        '
        'クリアDelToolStripMenuItem
        '
        Me.クリアDelToolStripMenuItem.Name = "クリアDelToolStripMenuItem"
        Me.クリアDelToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.クリアDelToolStripMenuItem.Text = "クリア(Del)"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(152, 6)
        '
        '記憶行表示LToolStripMenuItem1
        '
        Me.記憶行表示LToolStripMenuItem1.Name = "記憶行表示LToolStripMenuItem1"
        Me.記憶行表示LToolStripMenuItem1.Size = New System.Drawing.Size(155, 22)
        Me.記憶行表示LToolStripMenuItem1.Text = "記憶行表示(&L)"
        '
        'psScriptDlg
        '
        Me.psScriptDlg.Document = Me.pdScriptPDoc
        Me.psScriptDlg.EnableMetric = True
        '
        'pprvScriptDlg
        '
        Me.pprvScriptDlg.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.pprvScriptDlg.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.pprvScriptDlg.ClientSize = New System.Drawing.Size(400, 300)
        Me.pprvScriptDlg.Document = Me.pdScriptPDoc
        Me.pprvScriptDlg.Enabled = True
        Me.pprvScriptDlg.Icon = CType(resources.GetObject("pprvScriptDlg.Icon"), System.Drawing.Icon)
        Me.pprvScriptDlg.Name = "pprvScript"
        Me.pprvScriptDlg.Visible = False
        '
        'pScriptDlg
        '
        Me.pScriptDlg.AllowPrintToFile = False
        Me.pScriptDlg.Document = Me.pdScriptPDoc
        Me.pScriptDlg.UseEXDialog = True
        '
        'psSetupDlg
        '
        Me.psSetupDlg.Document = Me.pdSetupPDoc
        Me.psSetupDlg.EnableMetric = True
        '
        'pprvSetupDlg
        '
        Me.pprvSetupDlg.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.pprvSetupDlg.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.pprvSetupDlg.ClientSize = New System.Drawing.Size(400, 300)
        Me.pprvSetupDlg.Document = Me.pdSetupPDoc
        Me.pprvSetupDlg.Enabled = True
        Me.pprvSetupDlg.Icon = CType(resources.GetObject("pprvSetupDlg.Icon"), System.Drawing.Icon)
        Me.pprvSetupDlg.Name = "pprvSetupDlg"
        Me.pprvSetupDlg.Visible = False
        '
        'pSetupDlg
        '
        Me.pSetupDlg.AllowPrintToFile = False
        Me.pSetupDlg.Document = Me.pdSetupPDoc
        Me.pSetupDlg.UseEXDialog = True
        '
        'lblUndoInfo
        '
        Me.lblUndoInfo.AutoSize = True
        Me.lblUndoInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblUndoInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUndoInfo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblUndoInfo.Location = New System.Drawing.Point(218, 7)
        Me.lblUndoInfo.Name = "lblUndoInfo"
        Me.lblUndoInfo.Size = New System.Drawing.Size(56, 14)
        Me.lblUndoInfo.TabIndex = 236
        Me.lblUndoInfo.Text = "Undo Info"
        Me.lblUndoInfo.Visible = False
        '
        'btnFormAnalise
        '
        Me.btnFormAnalise.Location = New System.Drawing.Point(411, 1)
        Me.btnFormAnalise.Name = "btnFormAnalise"
        Me.btnFormAnalise.Size = New System.Drawing.Size(75, 23)
        Me.btnFormAnalise.TabIndex = 238
        Me.btnFormAnalise.TabStop = False
        Me.btnFormAnalise.Text = "FormAnalise"
        Me.btnFormAnalise.UseVisualStyleBackColor = True
        Me.btnFormAnalise.Visible = False
        '
        'btnUnitDebug
        '
        Me.btnUnitDebug.Location = New System.Drawing.Point(614, 1)
        Me.btnUnitDebug.Name = "btnUnitDebug"
        Me.btnUnitDebug.Size = New System.Drawing.Size(75, 23)
        Me.btnUnitDebug.TabIndex = 239
        Me.btnUnitDebug.TabStop = False
        Me.btnUnitDebug.Text = "Unit Debug"
        Me.btnUnitDebug.UseVisualStyleBackColor = True
        Me.btnUnitDebug.Visible = False
        '
        'cbxContRead
        '
        Me.cbxContRead.AutoSize = True
        Me.cbxContRead.Checked = True
        Me.cbxContRead.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbxContRead.Location = New System.Drawing.Point(457, 170)
        Me.cbxContRead.Name = "cbxContRead"
        Me.cbxContRead.Size = New System.Drawing.Size(111, 16)
        Me.cbxContRead.TabIndex = 240
        Me.cbxContRead.TabStop = False
        Me.cbxContRead.Text = "Continuous Read"
        Me.cbxContRead.UseVisualStyleBackColor = True
        Me.cbxContRead.Visible = False
        '
        'cbxContReadVerify
        '
        Me.cbxContReadVerify.AutoSize = True
        Me.cbxContReadVerify.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxContReadVerify.Location = New System.Drawing.Point(574, 169)
        Me.cbxContReadVerify.Name = "cbxContReadVerify"
        Me.cbxContReadVerify.Size = New System.Drawing.Size(146, 16)
        Me.cbxContReadVerify.TabIndex = 241
        Me.cbxContReadVerify.TabStop = False
        Me.cbxContReadVerify.Text = "Continuous Read Verify"
        Me.cbxContReadVerify.UseVisualStyleBackColor = True
        Me.cbxContReadVerify.Visible = False
        '
        'cbxReadRepeat
        '
        Me.cbxReadRepeat.AutoSize = True
        Me.cbxReadRepeat.Location = New System.Drawing.Point(116, 170)
        Me.cbxReadRepeat.Name = "cbxReadRepeat"
        Me.cbxReadRepeat.Size = New System.Drawing.Size(90, 16)
        Me.cbxReadRepeat.TabIndex = 242
        Me.cbxReadRepeat.TabStop = False
        Me.cbxReadRepeat.Text = "Read Repeat"
        Me.cbxReadRepeat.UseVisualStyleBackColor = True
        Me.cbxReadRepeat.Visible = False
        '
        'tbxRedRepeatCount
        '
        Me.tbxRedRepeatCount.Location = New System.Drawing.Point(290, 168)
        Me.tbxRedRepeatCount.Name = "tbxRedRepeatCount"
        Me.tbxRedRepeatCount.Size = New System.Drawing.Size(161, 19)
        Me.tbxRedRepeatCount.TabIndex = 244
        Me.tbxRedRepeatCount.TabStop = False
        Me.tbxRedRepeatCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.tbxRedRepeatCount.Visible = False
        '
        'lblSuspend
        '
        Me.lblSuspend.AutoSize = True
        Me.lblSuspend.Location = New System.Drawing.Point(584, 49)
        Me.lblSuspend.Name = "lblSuspend"
        Me.lblSuspend.Size = New System.Drawing.Size(26, 12)
        Me.lblSuspend.TabIndex = 246
        Me.lblSuspend.Text = "Sus:"
        Me.lblSuspend.Visible = False
        '
        'lblResume
        '
        Me.lblResume.AutoSize = True
        Me.lblResume.Location = New System.Drawing.Point(584, 63)
        Me.lblResume.Name = "lblResume"
        Me.lblResume.Size = New System.Drawing.Size(27, 12)
        Me.lblResume.TabIndex = 247
        Me.lblResume.Text = "Res:"
        Me.lblResume.Visible = False
        '
        'lblReceiveInterruptLapes
        '
        Me.lblReceiveInterruptLapes.AutoSize = True
        Me.lblReceiveInterruptLapes.Location = New System.Drawing.Point(584, 79)
        Me.lblReceiveInterruptLapes.Name = "lblReceiveInterruptLapes"
        Me.lblReceiveInterruptLapes.Size = New System.Drawing.Size(51, 12)
        Me.lblReceiveInterruptLapes.TabIndex = 249
        Me.lblReceiveInterruptLapes.Text = "RcvTm : "
        Me.lblReceiveInterruptLapes.Visible = False
        '
        'lblReceiveCount
        '
        Me.lblReceiveCount.AutoSize = True
        Me.lblReceiveCount.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.lblReceiveCount.Location = New System.Drawing.Point(283, 8)
        Me.lblReceiveCount.Name = "lblReceiveCount"
        Me.lblReceiveCount.Size = New System.Drawing.Size(53, 12)
        Me.lblReceiveCount.TabIndex = 250
        Me.lblReceiveCount.Text = "RcvCnt : "
        Me.lblReceiveCount.Visible = False
        '
        'lbltmMonitLapse
        '
        Me.lbltmMonitLapse.AutoSize = True
        Me.lbltmMonitLapse.Location = New System.Drawing.Point(750, 7)
        Me.lbltmMonitLapse.Name = "lbltmMonitLapse"
        Me.lbltmMonitLapse.Size = New System.Drawing.Size(28, 12)
        Me.lbltmMonitLapse.TabIndex = 251
        Me.lbltmMonitLapse.Text = "mt : "
        Me.lbltmMonitLapse.Visible = False
        '
        'tmForcedOutage
        '
        Me.tmForcedOutage.Interval = UNDO_SIZE
        '
        'EditorMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(858, 685)
        Me.Controls.Add(Me.lbltmMonitLapse)
        Me.Controls.Add(Me.lblReceiveCount)
        Me.Controls.Add(Me.lblReceiveInterruptLapes)
        Me.Controls.Add(Me.lblResume)
        Me.Controls.Add(Me.lblSuspend)
        Me.Controls.Add(Me.tbxRedRepeatCount)
        Me.Controls.Add(Me.nudReadRpeatCount)
        Me.Controls.Add(Me.cbxReadRepeat)
        Me.Controls.Add(Me.cbxContReadVerify)
        Me.Controls.Add(Me.cbxContRead)
        Me.Controls.Add(Me.btnUnitDebug)
        Me.Controls.Add(Me.btnFormAnalise)
        Me.Controls.Add(Me.lblUndoInfo)
        Me.Controls.Add(Me.btnRegRef)
        Me.Controls.Add(Me.lblDelayTime)
        Me.Controls.Add(Me.btnReleaseAStop)
        Me.Controls.Add(Me.lblRingBuffer)
        Me.Controls.Add(Me.lblMouseWheel)
        Me.Controls.Add(Me.lblDbNo)
        Me.Controls.Add(Me.pbScript)
        Me.Controls.Add(Me.pbIdScan)
        Me.Controls.Add(Me.pnlIDLED14)
        Me.Controls.Add(Me.btnErrorReset)
        Me.Controls.Add(Me.pnlIDLED13)
        Me.Controls.Add(Me.pnlIDLED12)
        Me.Controls.Add(Me.pnlIDLED11)
        Me.Controls.Add(Me.btnCANConnect)
        Me.Controls.Add(Me.pnlIDLED10)
        Me.Controls.Add(Me.pnlIDLED9)
        Me.Controls.Add(Me.pnlIDLED8)
        Me.Controls.Add(Me.pnlIDLED7)
        Me.Controls.Add(Me.pnlIDLED6)
        Me.Controls.Add(Me.pnlIDLED5)
        Me.Controls.Add(Me.pnlIDLED4)
        Me.Controls.Add(Me.pnlIDLED3)
        Me.Controls.Add(Me.pnlIDLED2)
        Me.Controls.Add(Me.pnlIDLED1)
        Me.Controls.Add(Me.lblIDTitle)
        Me.Controls.Add(Me.nudMonitorTime)
        Me.Controls.Add(Me.pnlID14)
        Me.Controls.Add(Me.pnlID13)
        Me.Controls.Add(Me.pnlID12)
        Me.Controls.Add(Me.pnlID11)
        Me.Controls.Add(Me.pnlID10)
        Me.Controls.Add(Me.pnlID9)
        Me.Controls.Add(Me.pnlID8)
        Me.Controls.Add(Me.pnlID7)
        Me.Controls.Add(Me.pnlID6)
        Me.Controls.Add(Me.pnlID5)
        Me.Controls.Add(Me.pnlID4)
        Me.Controls.Add(Me.pnlID3)
        Me.Controls.Add(Me.pnlID2)
        Me.Controls.Add(Me.pnlID1)
        Me.Controls.Add(Me.gbxProgramStatus)
        Me.Controls.Add(Me.lblMainTitle)
        Me.Controls.Add(Me.btnDispChange)
        Me.Controls.Add(Me.btnMotorOn)
        Me.Controls.Add(Me.btnAStop)
        Me.Controls.Add(Me.gbxIO)
        Me.Controls.Add(Me.btnMotorOff)
        Me.Controls.Add(Me.gbxJOG)
        Me.Controls.Add(Me.gbxMonitor)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.gbxAction)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.gbxScriptView)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.gbxDataInput)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(866, 712)
        Me.Name = "EditorMain"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SEED Editor"
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.pnlDataInput.ResumeLayout(False)
        Me.pnlDataInput.PerformLayout()
        CType(Me.nudScriptNo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxScriptView.ResumeLayout(False)
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.gbxDataInput.ResumeLayout(False)
        Me.gbxAction.ResumeLayout(False)
        Me.gbxJOG.ResumeLayout(False)
        Me.gbxJOG.PerformLayout()
        CType(Me.nudJOGSpeed1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudJOGStep, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudJOGSpeed2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTarget, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlNowPos.ResumeLayout(False)
        Me.gbxMonitor.ResumeLayout(False)
        Me.gbxMonitor.PerformLayout()
        Me.pnlTarget.ResumeLayout(False)
        Me.pnlStatus.ResumeLayout(False)
        Me.pnlVolt.ResumeLayout(False)
        Me.pnlMsrCur.ResumeLayout(False)
        Me.pnlDeviation.ResumeLayout(False)
        Me.pnlSpeed.ResumeLayout(False)
        Me.pnlOutCurrent.ResumeLayout(False)
        Me.pnlTmprt.ResumeLayout(False)
        Me.pnlAD3.ResumeLayout(False)
        Me.pnlAD2.ResumeLayout(False)
        Me.pnlAD1.ResumeLayout(False)
        Me.pnlAD0.ResumeLayout(False)
        Me.cmsPDtEdit.ResumeLayout(False)
        Me.gbxIO.ResumeLayout(False)
        Me.gbxIO.PerformLayout()
        Me.pnlIOBank4.ResumeLayout(False)
        Me.pnlIOBank3.ResumeLayout(False)
        Me.pnlIOBank2.ResumeLayout(False)
        Me.pnlIOBank1.ResumeLayout(False)
        Me.pnlAD5.ResumeLayout(False)
        Me.pnlAD4.ResumeLayout(False)
        Me.pnlIO2.ResumeLayout(False)
        Me.pnlIO3.ResumeLayout(False)
        Me.pnlIO0.ResumeLayout(False)
        Me.pnlIO1.ResumeLayout(False)
        CType(Me.nudReadRpeatCount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxProgramStatus.ResumeLayout(False)
        Me.gbxProgramStatus.PerformLayout()
        Me.pnlExcPnt.ResumeLayout(False)
        Me.pnlExcLine.ResumeLayout(False)
        Me.pnlExcScrp.ResumeLayout(False)
        Me.pnlID14.ResumeLayout(False)
        Me.pnlID13.ResumeLayout(False)
        Me.pnlID12.ResumeLayout(False)
        Me.pnlID11.ResumeLayout(False)
        Me.pnlID10.ResumeLayout(False)
        Me.pnlID9.ResumeLayout(False)
        Me.pnlID8.ResumeLayout(False)
        Me.pnlID7.ResumeLayout(False)
        Me.pnlID6.ResumeLayout(False)
        Me.pnlID5.ResumeLayout(False)
        Me.pnlID4.ResumeLayout(False)
        Me.pnlID3.ResumeLayout(False)
        Me.pnlID2.ResumeLayout(False)
        Me.pnlID1.ResumeLayout(False)
        CType(Me.nudMonitorTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsEdit.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
