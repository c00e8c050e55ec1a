Partial Class FileBatDlg
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FileBatDlg))
        Me.cbxScB8 = New System.Windows.Forms.CheckBox()
        Me.cbxScB7 = New System.Windows.Forms.CheckBox()
        Me.cbxScC4 = New System.Windows.Forms.CheckBox()
        Me.cbxScB6 = New System.Windows.Forms.CheckBox()
        Me.cbxScB5 = New System.Windows.Forms.CheckBox()
        Me.cbxScB4 = New System.Windows.Forms.CheckBox()
        Me.cbxScB3 = New System.Windows.Forms.CheckBox()
        Me.cbxScB2 = New System.Windows.Forms.CheckBox()
        Me.cbxScC3 = New System.Windows.Forms.CheckBox()
        Me.cbxScC2 = New System.Windows.Forms.CheckBox()
        Me.pnlIDES = New System.Windows.Forms.Panel()
        Me.pbxSC14 = New System.Windows.Forms.PictureBox()
        Me.cbxScE8 = New System.Windows.Forms.CheckBox()
        Me.cbxScE7 = New System.Windows.Forms.CheckBox()
        Me.cbxScE6 = New System.Windows.Forms.CheckBox()
        Me.cbxScE5 = New System.Windows.Forms.CheckBox()
        Me.cbxScE4 = New System.Windows.Forms.CheckBox()
        Me.cbxScE3 = New System.Windows.Forms.CheckBox()
        Me.cbxScE2 = New System.Windows.Forms.CheckBox()
        Me.cbxScE1 = New System.Windows.Forms.CheckBox()
        Me.cbxScC1 = New System.Windows.Forms.CheckBox()
        Me.cbxScB1 = New System.Windows.Forms.CheckBox()
        Me.pnlIDDS = New System.Windows.Forms.Panel()
        Me.pbxSC13 = New System.Windows.Forms.PictureBox()
        Me.cbxScD8 = New System.Windows.Forms.CheckBox()
        Me.cbxScD7 = New System.Windows.Forms.CheckBox()
        Me.cbxScD6 = New System.Windows.Forms.CheckBox()
        Me.cbxScD5 = New System.Windows.Forms.CheckBox()
        Me.cbxScD4 = New System.Windows.Forms.CheckBox()
        Me.cbxScD3 = New System.Windows.Forms.CheckBox()
        Me.cbxScD2 = New System.Windows.Forms.CheckBox()
        Me.cbxScD1 = New System.Windows.Forms.CheckBox()
        Me.cbxScC5 = New System.Windows.Forms.CheckBox()
        Me.pnlID1S = New System.Windows.Forms.Panel()
        Me.pbxSC1 = New System.Windows.Forms.PictureBox()
        Me.cbxSc18 = New System.Windows.Forms.CheckBox()
        Me.cbxSc17 = New System.Windows.Forms.CheckBox()
        Me.cbxSc16 = New System.Windows.Forms.CheckBox()
        Me.cbxSc15 = New System.Windows.Forms.CheckBox()
        Me.cbxSc14 = New System.Windows.Forms.CheckBox()
        Me.cbxSc13 = New System.Windows.Forms.CheckBox()
        Me.cbxSc12 = New System.Windows.Forms.CheckBox()
        Me.cbxSc11 = New System.Windows.Forms.CheckBox()
        Me.cbxScA8 = New System.Windows.Forms.CheckBox()
        Me.cbxScC6 = New System.Windows.Forms.CheckBox()
        Me.cbxScA7 = New System.Windows.Forms.CheckBox()
        Me.cbxScA6 = New System.Windows.Forms.CheckBox()
        Me.cbxScA5 = New System.Windows.Forms.CheckBox()
        Me.pnlIDAS = New System.Windows.Forms.Panel()
        Me.pbxSC10 = New System.Windows.Forms.PictureBox()
        Me.cbxScA4 = New System.Windows.Forms.CheckBox()
        Me.cbxScA3 = New System.Windows.Forms.CheckBox()
        Me.cbxScA2 = New System.Windows.Forms.CheckBox()
        Me.cbxScA1 = New System.Windows.Forms.CheckBox()
        Me.pnlID9S = New System.Windows.Forms.Panel()
        Me.pbxSC9 = New System.Windows.Forms.PictureBox()
        Me.cbxSc98 = New System.Windows.Forms.CheckBox()
        Me.cbxSc97 = New System.Windows.Forms.CheckBox()
        Me.cbxSc96 = New System.Windows.Forms.CheckBox()
        Me.cbxSc95 = New System.Windows.Forms.CheckBox()
        Me.cbxSc94 = New System.Windows.Forms.CheckBox()
        Me.cbxSc93 = New System.Windows.Forms.CheckBox()
        Me.cbxSc92 = New System.Windows.Forms.CheckBox()
        Me.cbxSc91 = New System.Windows.Forms.CheckBox()
        Me.pnlIDCS = New System.Windows.Forms.Panel()
        Me.pbxSC12 = New System.Windows.Forms.PictureBox()
        Me.cbxScC8 = New System.Windows.Forms.CheckBox()
        Me.cbxScC7 = New System.Windows.Forms.CheckBox()
        Me.pnlIDBS = New System.Windows.Forms.Panel()
        Me.pbxSC11 = New System.Windows.Forms.PictureBox()
        Me.pbRD = New System.Windows.Forms.ProgressBar()
        Me.pnlIDEP = New System.Windows.Forms.Panel()
        Me.cbxPointE = New System.Windows.Forms.CheckBox()
        Me.pnlIDDP = New System.Windows.Forms.Panel()
        Me.cbxPointD = New System.Windows.Forms.CheckBox()
        Me.cbxPoint7 = New System.Windows.Forms.CheckBox()
        Me.pnlIDCP = New System.Windows.Forms.Panel()
        Me.cbxPointC = New System.Windows.Forms.CheckBox()
        Me.cbxPoint8 = New System.Windows.Forms.CheckBox()
        Me.pnlIDBP = New System.Windows.Forms.Panel()
        Me.cbxPointB = New System.Windows.Forms.CheckBox()
        Me.cbxPoint6 = New System.Windows.Forms.CheckBox()
        Me.pnlIDAP = New System.Windows.Forms.Panel()
        Me.cbxPointA = New System.Windows.Forms.CheckBox()
        Me.pnlID8P = New System.Windows.Forms.Panel()
        Me.pnlID9P = New System.Windows.Forms.Panel()
        Me.cbxPoint9 = New System.Windows.Forms.CheckBox()
        Me.cbxPoint5 = New System.Windows.Forms.CheckBox()
        Me.pnlID7P = New System.Windows.Forms.Panel()
        Me.pnlID6P = New System.Windows.Forms.Panel()
        Me.bwFileRead = New System.ComponentModel.BackgroundWorker()
        Me.bwFileWrite = New System.ComponentModel.BackgroundWorker()
        Me.pnlID5P = New System.Windows.Forms.Panel()
        Me.ssBat = New System.Windows.Forms.StatusStrip()
        Me.tsslbStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnAbort = New System.Windows.Forms.Button()
        Me.cbxPoint4 = New System.Windows.Forms.CheckBox()
        Me.pnlID4P = New System.Windows.Forms.Panel()
        Me.pnlID3P = New System.Windows.Forms.Panel()
        Me.cbxPoint3 = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnBatWrite = New System.Windows.Forms.Button()
        Me.btnBatRead = New System.Windows.Forms.Button()
        Me.cbxScr7 = New System.Windows.Forms.CheckBox()
        Me.cbxScr6 = New System.Windows.Forms.CheckBox()
        Me.cbxScr5 = New System.Windows.Forms.CheckBox()
        Me.cbxScr4 = New System.Windows.Forms.CheckBox()
        Me.cbxScr3 = New System.Windows.Forms.CheckBox()
        Me.cbxScr2 = New System.Windows.Forms.CheckBox()
        Me.cbxScr1 = New System.Windows.Forms.CheckBox()
        Me.cbxID1 = New System.Windows.Forms.CheckBox()
        Me.cbxAll = New System.Windows.Forms.CheckBox()
        Me.cbxID2 = New System.Windows.Forms.CheckBox()
        Me.cbxID3 = New System.Windows.Forms.CheckBox()
        Me.cbxID4 = New System.Windows.Forms.CheckBox()
        Me.cbxID5 = New System.Windows.Forms.CheckBox()
        Me.cbxID6 = New System.Windows.Forms.CheckBox()
        Me.cbxID7 = New System.Windows.Forms.CheckBox()
        Me.cbxID8 = New System.Windows.Forms.CheckBox()
        Me.cbxID9 = New System.Windows.Forms.CheckBox()
        Me.cbxIDA = New System.Windows.Forms.CheckBox()
        Me.cbxIDB = New System.Windows.Forms.CheckBox()
        Me.cbxIDC = New System.Windows.Forms.CheckBox()
        Me.cbxIDD = New System.Windows.Forms.CheckBox()
        Me.cbxIDE = New System.Windows.Forms.CheckBox()
        Me.cbxPoint = New System.Windows.Forms.CheckBox()
        Me.cbxScr8 = New System.Windows.Forms.CheckBox()
        Me.cbxMC = New System.Windows.Forms.CheckBox()
        Me.cbxBC = New System.Windows.Forms.CheckBox()
        Me.cbxBC1 = New System.Windows.Forms.CheckBox()
        Me.cbxBC2 = New System.Windows.Forms.CheckBox()
        Me.cbxBC3 = New System.Windows.Forms.CheckBox()
        Me.cbxBC4 = New System.Windows.Forms.CheckBox()
        Me.cbxBC5 = New System.Windows.Forms.CheckBox()
        Me.cbxBC6 = New System.Windows.Forms.CheckBox()
        Me.cbxBC7 = New System.Windows.Forms.CheckBox()
        Me.cbxBC8 = New System.Windows.Forms.CheckBox()
        Me.cbxBC9 = New System.Windows.Forms.CheckBox()
        Me.cbxBCA = New System.Windows.Forms.CheckBox()
        Me.cbxBCB = New System.Windows.Forms.CheckBox()
        Me.cbxBCC = New System.Windows.Forms.CheckBox()
        Me.cbxBCD = New System.Windows.Forms.CheckBox()
        Me.cbxBCE = New System.Windows.Forms.CheckBox()
        Me.pnlID2P = New System.Windows.Forms.Panel()
        Me.cbxPoint2 = New System.Windows.Forms.CheckBox()
        Me.pnlID1P = New System.Windows.Forms.Panel()
        Me.cbxPoint1 = New System.Windows.Forms.CheckBox()
        Me.pnlTitlP = New System.Windows.Forms.Panel()
        Me.lblPoint = New System.Windows.Forms.Label()
        Me.lblMainMessage = New System.Windows.Forms.Label()
        Me.cbxSc81 = New System.Windows.Forms.CheckBox()
        Me.lblSc7 = New System.Windows.Forms.Label()
        Me.cbxSc38 = New System.Windows.Forms.CheckBox()
        Me.cbxSc37 = New System.Windows.Forms.CheckBox()
        Me.cbxSc23 = New System.Windows.Forms.CheckBox()
        Me.cbxSc22 = New System.Windows.Forms.CheckBox()
        Me.cbxSc21 = New System.Windows.Forms.CheckBox()
        Me.pnlID3S = New System.Windows.Forms.Panel()
        Me.pbxSC3 = New System.Windows.Forms.PictureBox()
        Me.cbxSc36 = New System.Windows.Forms.CheckBox()
        Me.cbxSc35 = New System.Windows.Forms.CheckBox()
        Me.cbxSc34 = New System.Windows.Forms.CheckBox()
        Me.cbxSc33 = New System.Windows.Forms.CheckBox()
        Me.cbxSc32 = New System.Windows.Forms.CheckBox()
        Me.cbxSc31 = New System.Windows.Forms.CheckBox()
        Me.lblSc8 = New System.Windows.Forms.Label()
        Me.lblSc6 = New System.Windows.Forms.Label()
        Me.pnlID4S = New System.Windows.Forms.Panel()
        Me.pbxSC4 = New System.Windows.Forms.PictureBox()
        Me.cbxSc48 = New System.Windows.Forms.CheckBox()
        Me.cbxSc47 = New System.Windows.Forms.CheckBox()
        Me.cbxSc46 = New System.Windows.Forms.CheckBox()
        Me.cbxSc45 = New System.Windows.Forms.CheckBox()
        Me.cbxSc44 = New System.Windows.Forms.CheckBox()
        Me.cbxSc43 = New System.Windows.Forms.CheckBox()
        Me.cbxSc42 = New System.Windows.Forms.CheckBox()
        Me.cbxSc41 = New System.Windows.Forms.CheckBox()
        Me.lblSc5 = New System.Windows.Forms.Label()
        Me.lblSc4 = New System.Windows.Forms.Label()
        Me.lblSc3 = New System.Windows.Forms.Label()
        Me.cbxSc24 = New System.Windows.Forms.CheckBox()
        Me.cbxSc25 = New System.Windows.Forms.CheckBox()
        Me.cbxSc28 = New System.Windows.Forms.CheckBox()
        Me.cbxSc27 = New System.Windows.Forms.CheckBox()
        Me.cbxSc26 = New System.Windows.Forms.CheckBox()
        Me.pnlID2S = New System.Windows.Forms.Panel()
        Me.pbxSC2 = New System.Windows.Forms.PictureBox()
        Me.lblSc2 = New System.Windows.Forms.Label()
        Me.pnlTitle = New System.Windows.Forms.Panel()
        Me.lblSc1 = New System.Windows.Forms.Label()
        Me.cbxSc68 = New System.Windows.Forms.CheckBox()
        Me.cbxSc67 = New System.Windows.Forms.CheckBox()
        Me.cbxSc66 = New System.Windows.Forms.CheckBox()
        Me.cbxSc65 = New System.Windows.Forms.CheckBox()
        Me.cbxSc64 = New System.Windows.Forms.CheckBox()
        Me.cbxSc63 = New System.Windows.Forms.CheckBox()
        Me.cbxSc62 = New System.Windows.Forms.CheckBox()
        Me.cbxSc74 = New System.Windows.Forms.CheckBox()
        Me.cbxSc73 = New System.Windows.Forms.CheckBox()
        Me.cbxSc72 = New System.Windows.Forms.CheckBox()
        Me.cbxSc71 = New System.Windows.Forms.CheckBox()
        Me.cbxSc61 = New System.Windows.Forms.CheckBox()
        Me.pnlID8S = New System.Windows.Forms.Panel()
        Me.pbxSC8 = New System.Windows.Forms.PictureBox()
        Me.cbxSc88 = New System.Windows.Forms.CheckBox()
        Me.cbxSc87 = New System.Windows.Forms.CheckBox()
        Me.cbxSc86 = New System.Windows.Forms.CheckBox()
        Me.cbxSc85 = New System.Windows.Forms.CheckBox()
        Me.cbxSc84 = New System.Windows.Forms.CheckBox()
        Me.cbxSc83 = New System.Windows.Forms.CheckBox()
        Me.cbxSc82 = New System.Windows.Forms.CheckBox()
        Me.cbxSc75 = New System.Windows.Forms.CheckBox()
        Me.cbxSc76 = New System.Windows.Forms.CheckBox()
        Me.cbxSc56 = New System.Windows.Forms.CheckBox()
        Me.cbxSc57 = New System.Windows.Forms.CheckBox()
        Me.cbxSc58 = New System.Windows.Forms.CheckBox()
        Me.pnlID5S = New System.Windows.Forms.Panel()
        Me.pbxSC5 = New System.Windows.Forms.PictureBox()
        Me.cbxSc55 = New System.Windows.Forms.CheckBox()
        Me.cbxSc54 = New System.Windows.Forms.CheckBox()
        Me.cbxSc53 = New System.Windows.Forms.CheckBox()
        Me.cbxSc52 = New System.Windows.Forms.CheckBox()
        Me.cbxSc51 = New System.Windows.Forms.CheckBox()
        Me.pnlID7S = New System.Windows.Forms.Panel()
        Me.pbxSC7 = New System.Windows.Forms.PictureBox()
        Me.cbxSc78 = New System.Windows.Forms.CheckBox()
        Me.cbxSc77 = New System.Windows.Forms.CheckBox()
        Me.pnlID6S = New System.Windows.Forms.Panel()
        Me.pbxSC6 = New System.Windows.Forms.PictureBox()
        Me.tmFileInterval = New System.Windows.Forms.Timer(Me.components)
        Me.pnlConfigTitle = New System.Windows.Forms.Panel()
        Me.lblMotorConfig = New System.Windows.Forms.Label()
        Me.lblBasicConfig = New System.Windows.Forms.Label()
        Me.pnlAll = New System.Windows.Forms.Panel()
        Me.pnlID1C = New System.Windows.Forms.Panel()
        Me.pbxMC1 = New System.Windows.Forms.PictureBox()
        Me.pbxBC1 = New System.Windows.Forms.PictureBox()
        Me.cbxMC1 = New System.Windows.Forms.CheckBox()
        Me.pnlID1 = New System.Windows.Forms.Panel()
        Me.pnlID2 = New System.Windows.Forms.Panel()
        Me.pnlID3 = New System.Windows.Forms.Panel()
        Me.pnlID4 = New System.Windows.Forms.Panel()
        Me.pnlID5 = New System.Windows.Forms.Panel()
        Me.pnlID6 = New System.Windows.Forms.Panel()
        Me.pnlID7 = New System.Windows.Forms.Panel()
        Me.pnlID8 = New System.Windows.Forms.Panel()
        Me.pnlID9 = New System.Windows.Forms.Panel()
        Me.pnlIDA = New System.Windows.Forms.Panel()
        Me.pnlIDB = New System.Windows.Forms.Panel()
        Me.pnlIDC = New System.Windows.Forms.Panel()
        Me.pnlIDD = New System.Windows.Forms.Panel()
        Me.pnlIDE = New System.Windows.Forms.Panel()
        Me.pnlID2C = New System.Windows.Forms.Panel()
        Me.pbxMC2 = New System.Windows.Forms.PictureBox()
        Me.pbxBC2 = New System.Windows.Forms.PictureBox()
        Me.cbxMC2 = New System.Windows.Forms.CheckBox()
        Me.pnlID3C = New System.Windows.Forms.Panel()
        Me.pbxMC3 = New System.Windows.Forms.PictureBox()
        Me.pbxBC3 = New System.Windows.Forms.PictureBox()
        Me.cbxMC3 = New System.Windows.Forms.CheckBox()
        Me.pnlID4C = New System.Windows.Forms.Panel()
        Me.pbxMC4 = New System.Windows.Forms.PictureBox()
        Me.pbxBC4 = New System.Windows.Forms.PictureBox()
        Me.cbxMC4 = New System.Windows.Forms.CheckBox()
        Me.pnlID5C = New System.Windows.Forms.Panel()
        Me.pbxMC5 = New System.Windows.Forms.PictureBox()
        Me.pbxBC5 = New System.Windows.Forms.PictureBox()
        Me.cbxMC5 = New System.Windows.Forms.CheckBox()
        Me.pnlID6C = New System.Windows.Forms.Panel()
        Me.pbxMC6 = New System.Windows.Forms.PictureBox()
        Me.pbxBC6 = New System.Windows.Forms.PictureBox()
        Me.cbxMC6 = New System.Windows.Forms.CheckBox()
        Me.pnlID7C = New System.Windows.Forms.Panel()
        Me.pbxMC7 = New System.Windows.Forms.PictureBox()
        Me.pbxBC7 = New System.Windows.Forms.PictureBox()
        Me.cbxMC7 = New System.Windows.Forms.CheckBox()
        Me.pnlID8C = New System.Windows.Forms.Panel()
        Me.pbxMC8 = New System.Windows.Forms.PictureBox()
        Me.pbxBC8 = New System.Windows.Forms.PictureBox()
        Me.cbxMC8 = New System.Windows.Forms.CheckBox()
        Me.pnlID9C = New System.Windows.Forms.Panel()
        Me.pbxMC9 = New System.Windows.Forms.PictureBox()
        Me.pbxBC9 = New System.Windows.Forms.PictureBox()
        Me.cbxMC9 = New System.Windows.Forms.CheckBox()
        Me.pnlIDAC = New System.Windows.Forms.Panel()
        Me.pbxMC10 = New System.Windows.Forms.PictureBox()
        Me.pbxBC10 = New System.Windows.Forms.PictureBox()
        Me.cbxMCA = New System.Windows.Forms.CheckBox()
        Me.pnlIDBC = New System.Windows.Forms.Panel()
        Me.pbxMC11 = New System.Windows.Forms.PictureBox()
        Me.pbxBC11 = New System.Windows.Forms.PictureBox()
        Me.cbxMCB = New System.Windows.Forms.CheckBox()
        Me.pnlIDCC = New System.Windows.Forms.Panel()
        Me.pbxMC12 = New System.Windows.Forms.PictureBox()
        Me.pbxBC12 = New System.Windows.Forms.PictureBox()
        Me.cbxMCC = New System.Windows.Forms.CheckBox()
        Me.pnlIDDC = New System.Windows.Forms.Panel()
        Me.pbxMC13 = New System.Windows.Forms.PictureBox()
        Me.pbxBC13 = New System.Windows.Forms.PictureBox()
        Me.cbxMCD = New System.Windows.Forms.CheckBox()
        Me.pnlIDEC = New System.Windows.Forms.Panel()
        Me.pbxMC14 = New System.Windows.Forms.PictureBox()
        Me.pbxBC14 = New System.Windows.Forms.PictureBox()
        Me.cbxMCE = New System.Windows.Forms.CheckBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ファイルFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.開くOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.保存SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.終了XToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.bwRead = New System.ComponentModel.BackgroundWorker()
        Me.bwWrite = New System.ComponentModel.BackgroundWorker()
        Me.tmInterval = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pnlIDES.SuspendLayout()
        CType(Me.pbxSC14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlIDDS.SuspendLayout()
        CType(Me.pbxSC13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlID1S.SuspendLayout()
        CType(Me.pbxSC1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlIDAS.SuspendLayout()
        CType(Me.pbxSC10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlID9S.SuspendLayout()
        CType(Me.pbxSC9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlIDCS.SuspendLayout()
        CType(Me.pbxSC12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlIDBS.SuspendLayout()
        CType(Me.pbxSC11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlIDEP.SuspendLayout()
        Me.pnlIDDP.SuspendLayout()
        Me.pnlIDCP.SuspendLayout()
        Me.pnlIDBP.SuspendLayout()
        Me.pnlIDAP.SuspendLayout()
        Me.pnlID8P.SuspendLayout()
        Me.pnlID9P.SuspendLayout()
        Me.pnlID7P.SuspendLayout()
        Me.pnlID6P.SuspendLayout()
        Me.pnlID5P.SuspendLayout()
        Me.ssBat.SuspendLayout()
        Me.pnlID4P.SuspendLayout()
        Me.pnlID3P.SuspendLayout()
        Me.pnlID2P.SuspendLayout()
        Me.pnlID1P.SuspendLayout()
        Me.pnlTitlP.SuspendLayout()
        Me.pnlID3S.SuspendLayout()
        CType(Me.pbxSC3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlID4S.SuspendLayout()
        CType(Me.pbxSC4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlID2S.SuspendLayout()
        CType(Me.pbxSC2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTitle.SuspendLayout()
        Me.pnlID8S.SuspendLayout()
        CType(Me.pbxSC8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlID5S.SuspendLayout()
        CType(Me.pbxSC5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlID7S.SuspendLayout()
        CType(Me.pbxSC7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlID6S.SuspendLayout()
        CType(Me.pbxSC6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlConfigTitle.SuspendLayout()
        Me.pnlAll.SuspendLayout()
        Me.pnlID1C.SuspendLayout()
        CType(Me.pbxMC1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxBC1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlID1.SuspendLayout()
        Me.pnlID2.SuspendLayout()
        Me.pnlID3.SuspendLayout()
        Me.pnlID4.SuspendLayout()
        Me.pnlID5.SuspendLayout()
        Me.pnlID6.SuspendLayout()
        Me.pnlID7.SuspendLayout()
        Me.pnlID8.SuspendLayout()
        Me.pnlID9.SuspendLayout()
        Me.pnlIDA.SuspendLayout()
        Me.pnlIDB.SuspendLayout()
        Me.pnlIDC.SuspendLayout()
        Me.pnlIDD.SuspendLayout()
        Me.pnlIDE.SuspendLayout()
        Me.pnlID2C.SuspendLayout()
        CType(Me.pbxMC2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxBC2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlID3C.SuspendLayout()
        CType(Me.pbxMC3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxBC3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlID4C.SuspendLayout()
        CType(Me.pbxMC4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxBC4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlID5C.SuspendLayout()
        CType(Me.pbxMC5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxBC5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlID6C.SuspendLayout()
        CType(Me.pbxMC6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxBC6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlID7C.SuspendLayout()
        CType(Me.pbxMC7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxBC7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlID8C.SuspendLayout()
        CType(Me.pbxMC8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxBC8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlID9C.SuspendLayout()
        CType(Me.pbxMC9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxBC9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlIDAC.SuspendLayout()
        CType(Me.pbxMC10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxBC10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlIDBC.SuspendLayout()
        CType(Me.pbxMC11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxBC11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlIDCC.SuspendLayout()
        CType(Me.pbxMC12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxBC12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlIDDC.SuspendLayout()
        CType(Me.pbxMC13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxBC13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlIDEC.SuspendLayout()
        CType(Me.pbxMC14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxBC14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbxScB8
        '
        Me.cbxScB8.AutoSize = True
        Me.cbxScB8.Location = New System.Drawing.Point(257, 3)
        Me.cbxScB8.Name = "cbxScB8"
        Me.cbxScB8.Size = New System.Drawing.Size(15, 14)
        Me.cbxScB8.TabIndex = 8
        Me.cbxScB8.UseVisualStyleBackColor = True
        '
        'cbxScB7
        '
        Me.cbxScB7.AutoSize = True
        Me.cbxScB7.Location = New System.Drawing.Point(227, 3)
        Me.cbxScB7.Name = "cbxScB7"
        Me.cbxScB7.Size = New System.Drawing.Size(15, 14)
        Me.cbxScB7.TabIndex = 7
        Me.cbxScB7.UseVisualStyleBackColor = True
        '
        'cbxScC4
        '
        Me.cbxScC4.AutoSize = True
        Me.cbxScC4.Location = New System.Drawing.Point(137, 3)
        Me.cbxScC4.Name = "cbxScC4"
        Me.cbxScC4.Size = New System.Drawing.Size(15, 14)
        Me.cbxScC4.TabIndex = 4
        Me.cbxScC4.UseVisualStyleBackColor = True
        '
        'cbxScB6
        '
        Me.cbxScB6.AutoSize = True
        Me.cbxScB6.Location = New System.Drawing.Point(197, 3)
        Me.cbxScB6.Name = "cbxScB6"
        Me.cbxScB6.Size = New System.Drawing.Size(15, 14)
        Me.cbxScB6.TabIndex = 6
        Me.cbxScB6.UseVisualStyleBackColor = True
        '
        'cbxScB5
        '
        Me.cbxScB5.AutoSize = True
        Me.cbxScB5.Location = New System.Drawing.Point(167, 3)
        Me.cbxScB5.Name = "cbxScB5"
        Me.cbxScB5.Size = New System.Drawing.Size(15, 14)
        Me.cbxScB5.TabIndex = 5
        Me.cbxScB5.UseVisualStyleBackColor = True
        '
        'cbxScB4
        '
        Me.cbxScB4.AutoSize = True
        Me.cbxScB4.Location = New System.Drawing.Point(137, 3)
        Me.cbxScB4.Name = "cbxScB4"
        Me.cbxScB4.Size = New System.Drawing.Size(15, 14)
        Me.cbxScB4.TabIndex = 4
        Me.cbxScB4.UseVisualStyleBackColor = True
        '
        'cbxScB3
        '
        Me.cbxScB3.AutoSize = True
        Me.cbxScB3.Location = New System.Drawing.Point(107, 3)
        Me.cbxScB3.Name = "cbxScB3"
        Me.cbxScB3.Size = New System.Drawing.Size(15, 14)
        Me.cbxScB3.TabIndex = 3
        Me.cbxScB3.UseVisualStyleBackColor = True
        '
        'cbxScB2
        '
        Me.cbxScB2.AutoSize = True
        Me.cbxScB2.Location = New System.Drawing.Point(77, 3)
        Me.cbxScB2.Name = "cbxScB2"
        Me.cbxScB2.Size = New System.Drawing.Size(15, 14)
        Me.cbxScB2.TabIndex = 2
        Me.cbxScB2.UseVisualStyleBackColor = True
        '
        'cbxScC3
        '
        Me.cbxScC3.AutoSize = True
        Me.cbxScC3.Location = New System.Drawing.Point(107, 3)
        Me.cbxScC3.Name = "cbxScC3"
        Me.cbxScC3.Size = New System.Drawing.Size(15, 14)
        Me.cbxScC3.TabIndex = 3
        Me.cbxScC3.UseVisualStyleBackColor = True
        '
        'cbxScC2
        '
        Me.cbxScC2.AutoSize = True
        Me.cbxScC2.Location = New System.Drawing.Point(77, 3)
        Me.cbxScC2.Name = "cbxScC2"
        Me.cbxScC2.Size = New System.Drawing.Size(15, 14)
        Me.cbxScC2.TabIndex = 2
        Me.cbxScC2.UseVisualStyleBackColor = True
        '
        'pnlIDES
        '
        Me.pnlIDES.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlIDES.Controls.Add(Me.pbxSC14)
        Me.pnlIDES.Controls.Add(Me.cbxScE8)
        Me.pnlIDES.Controls.Add(Me.cbxScE7)
        Me.pnlIDES.Controls.Add(Me.cbxScE6)
        Me.pnlIDES.Controls.Add(Me.cbxScE5)
        Me.pnlIDES.Controls.Add(Me.cbxScE4)
        Me.pnlIDES.Controls.Add(Me.cbxScE3)
        Me.pnlIDES.Controls.Add(Me.cbxScE2)
        Me.pnlIDES.Controls.Add(Me.cbxScE1)
        Me.pnlIDES.Location = New System.Drawing.Point(278, 419)
        Me.pnlIDES.Name = "pnlIDES"
        Me.pnlIDES.Size = New System.Drawing.Size(283, 25)
        Me.pnlIDES.TabIndex = 69
        '
        'pbxSC14
        '
        Me.pbxSC14.Location = New System.Drawing.Point(16, 3)
        Me.pbxSC14.Name = "pbxSC14"
        Me.pbxSC14.Size = New System.Drawing.Size(14, 14)
        Me.pbxSC14.TabIndex = 10
        Me.pbxSC14.TabStop = False
        '
        'cbxScE8
        '
        Me.cbxScE8.AutoSize = True
        Me.cbxScE8.Location = New System.Drawing.Point(258, 3)
        Me.cbxScE8.Name = "cbxScE8"
        Me.cbxScE8.Size = New System.Drawing.Size(15, 14)
        Me.cbxScE8.TabIndex = 8
        Me.cbxScE8.UseVisualStyleBackColor = True
        '
        'cbxScE7
        '
        Me.cbxScE7.AutoSize = True
        Me.cbxScE7.Location = New System.Drawing.Point(228, 3)
        Me.cbxScE7.Name = "cbxScE7"
        Me.cbxScE7.Size = New System.Drawing.Size(15, 14)
        Me.cbxScE7.TabIndex = 7
        Me.cbxScE7.UseVisualStyleBackColor = True
        '
        'cbxScE6
        '
        Me.cbxScE6.AutoSize = True
        Me.cbxScE6.Location = New System.Drawing.Point(198, 3)
        Me.cbxScE6.Name = "cbxScE6"
        Me.cbxScE6.Size = New System.Drawing.Size(15, 14)
        Me.cbxScE6.TabIndex = 6
        Me.cbxScE6.UseVisualStyleBackColor = True
        '
        'cbxScE5
        '
        Me.cbxScE5.AutoSize = True
        Me.cbxScE5.Location = New System.Drawing.Point(168, 3)
        Me.cbxScE5.Name = "cbxScE5"
        Me.cbxScE5.Size = New System.Drawing.Size(15, 14)
        Me.cbxScE5.TabIndex = 5
        Me.cbxScE5.UseVisualStyleBackColor = True
        '
        'cbxScE4
        '
        Me.cbxScE4.AutoSize = True
        Me.cbxScE4.Location = New System.Drawing.Point(138, 3)
        Me.cbxScE4.Name = "cbxScE4"
        Me.cbxScE4.Size = New System.Drawing.Size(15, 14)
        Me.cbxScE4.TabIndex = 4
        Me.cbxScE4.UseVisualStyleBackColor = True
        '
        'cbxScE3
        '
        Me.cbxScE3.AutoSize = True
        Me.cbxScE3.Location = New System.Drawing.Point(108, 3)
        Me.cbxScE3.Name = "cbxScE3"
        Me.cbxScE3.Size = New System.Drawing.Size(15, 14)
        Me.cbxScE3.TabIndex = 3
        Me.cbxScE3.UseVisualStyleBackColor = True
        '
        'cbxScE2
        '
        Me.cbxScE2.AutoSize = True
        Me.cbxScE2.Location = New System.Drawing.Point(78, 3)
        Me.cbxScE2.Name = "cbxScE2"
        Me.cbxScE2.Size = New System.Drawing.Size(15, 14)
        Me.cbxScE2.TabIndex = 2
        Me.cbxScE2.UseVisualStyleBackColor = True
        '
        'cbxScE1
        '
        Me.cbxScE1.AutoSize = True
        Me.cbxScE1.Location = New System.Drawing.Point(49, 3)
        Me.cbxScE1.Name = "cbxScE1"
        Me.cbxScE1.Size = New System.Drawing.Size(15, 14)
        Me.cbxScE1.TabIndex = 1
        Me.cbxScE1.UseVisualStyleBackColor = True
        '
        'cbxScC1
        '
        Me.cbxScC1.AutoSize = True
        Me.cbxScC1.Location = New System.Drawing.Point(48, 3)
        Me.cbxScC1.Name = "cbxScC1"
        Me.cbxScC1.Size = New System.Drawing.Size(15, 14)
        Me.cbxScC1.TabIndex = 1
        Me.cbxScC1.UseVisualStyleBackColor = True
        '
        'cbxScB1
        '
        Me.cbxScB1.AutoSize = True
        Me.cbxScB1.Location = New System.Drawing.Point(48, 3)
        Me.cbxScB1.Name = "cbxScB1"
        Me.cbxScB1.Size = New System.Drawing.Size(15, 14)
        Me.cbxScB1.TabIndex = 1
        Me.cbxScB1.UseVisualStyleBackColor = True
        '
        'pnlIDDS
        '
        Me.pnlIDDS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlIDDS.Controls.Add(Me.pbxSC13)
        Me.pnlIDDS.Controls.Add(Me.cbxScD8)
        Me.pnlIDDS.Controls.Add(Me.cbxScD7)
        Me.pnlIDDS.Controls.Add(Me.cbxScD6)
        Me.pnlIDDS.Controls.Add(Me.cbxScD5)
        Me.pnlIDDS.Controls.Add(Me.cbxScD4)
        Me.pnlIDDS.Controls.Add(Me.cbxScD3)
        Me.pnlIDDS.Controls.Add(Me.cbxScD2)
        Me.pnlIDDS.Controls.Add(Me.cbxScD1)
        Me.pnlIDDS.Location = New System.Drawing.Point(278, 394)
        Me.pnlIDDS.Name = "pnlIDDS"
        Me.pnlIDDS.Size = New System.Drawing.Size(283, 25)
        Me.pnlIDDS.TabIndex = 67
        '
        'pbxSC13
        '
        Me.pbxSC13.Location = New System.Drawing.Point(16, 3)
        Me.pbxSC13.Name = "pbxSC13"
        Me.pbxSC13.Size = New System.Drawing.Size(14, 14)
        Me.pbxSC13.TabIndex = 10
        Me.pbxSC13.TabStop = False
        '
        'cbxScD8
        '
        Me.cbxScD8.AutoSize = True
        Me.cbxScD8.Location = New System.Drawing.Point(257, 3)
        Me.cbxScD8.Name = "cbxScD8"
        Me.cbxScD8.Size = New System.Drawing.Size(15, 14)
        Me.cbxScD8.TabIndex = 8
        Me.cbxScD8.UseVisualStyleBackColor = True
        '
        'cbxScD7
        '
        Me.cbxScD7.AutoSize = True
        Me.cbxScD7.Location = New System.Drawing.Point(227, 3)
        Me.cbxScD7.Name = "cbxScD7"
        Me.cbxScD7.Size = New System.Drawing.Size(15, 14)
        Me.cbxScD7.TabIndex = 7
        Me.cbxScD7.UseVisualStyleBackColor = True
        '
        'cbxScD6
        '
        Me.cbxScD6.AutoSize = True
        Me.cbxScD6.Location = New System.Drawing.Point(197, 3)
        Me.cbxScD6.Name = "cbxScD6"
        Me.cbxScD6.Size = New System.Drawing.Size(15, 14)
        Me.cbxScD6.TabIndex = 6
        Me.cbxScD6.UseVisualStyleBackColor = True
        '
        'cbxScD5
        '
        Me.cbxScD5.AutoSize = True
        Me.cbxScD5.Location = New System.Drawing.Point(167, 3)
        Me.cbxScD5.Name = "cbxScD5"
        Me.cbxScD5.Size = New System.Drawing.Size(15, 14)
        Me.cbxScD5.TabIndex = 5
        Me.cbxScD5.UseVisualStyleBackColor = True
        '
        'cbxScD4
        '
        Me.cbxScD4.AutoSize = True
        Me.cbxScD4.Location = New System.Drawing.Point(137, 3)
        Me.cbxScD4.Name = "cbxScD4"
        Me.cbxScD4.Size = New System.Drawing.Size(15, 14)
        Me.cbxScD4.TabIndex = 4
        Me.cbxScD4.UseVisualStyleBackColor = True
        '
        'cbxScD3
        '
        Me.cbxScD3.AutoSize = True
        Me.cbxScD3.Location = New System.Drawing.Point(107, 3)
        Me.cbxScD3.Name = "cbxScD3"
        Me.cbxScD3.Size = New System.Drawing.Size(15, 14)
        Me.cbxScD3.TabIndex = 3
        Me.cbxScD3.UseVisualStyleBackColor = True
        '
        'cbxScD2
        '
        Me.cbxScD2.AutoSize = True
        Me.cbxScD2.Location = New System.Drawing.Point(77, 3)
        Me.cbxScD2.Name = "cbxScD2"
        Me.cbxScD2.Size = New System.Drawing.Size(15, 14)
        Me.cbxScD2.TabIndex = 2
        Me.cbxScD2.UseVisualStyleBackColor = True
        '
        'cbxScD1
        '
        Me.cbxScD1.AutoSize = True
        Me.cbxScD1.Location = New System.Drawing.Point(48, 3)
        Me.cbxScD1.Name = "cbxScD1"
        Me.cbxScD1.Size = New System.Drawing.Size(15, 14)
        Me.cbxScD1.TabIndex = 1
        Me.cbxScD1.UseVisualStyleBackColor = True
        '
        'cbxScC5
        '
        Me.cbxScC5.AutoSize = True
        Me.cbxScC5.Location = New System.Drawing.Point(167, 3)
        Me.cbxScC5.Name = "cbxScC5"
        Me.cbxScC5.Size = New System.Drawing.Size(15, 14)
        Me.cbxScC5.TabIndex = 5
        Me.cbxScC5.UseVisualStyleBackColor = True
        '
        'pnlID1S
        '
        Me.pnlID1S.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID1S.Controls.Add(Me.pbxSC1)
        Me.pnlID1S.Controls.Add(Me.cbxSc18)
        Me.pnlID1S.Controls.Add(Me.cbxSc17)
        Me.pnlID1S.Controls.Add(Me.cbxSc16)
        Me.pnlID1S.Controls.Add(Me.cbxSc15)
        Me.pnlID1S.Controls.Add(Me.cbxSc14)
        Me.pnlID1S.Controls.Add(Me.cbxSc13)
        Me.pnlID1S.Controls.Add(Me.cbxSc12)
        Me.pnlID1S.Controls.Add(Me.cbxSc11)
        Me.pnlID1S.Location = New System.Drawing.Point(278, 82)
        Me.pnlID1S.Name = "pnlID1S"
        Me.pnlID1S.Size = New System.Drawing.Size(283, 25)
        Me.pnlID1S.TabIndex = 42
        '
        'pbxSC1
        '
        Me.pbxSC1.Location = New System.Drawing.Point(16, 3)
        Me.pbxSC1.Name = "pbxSC1"
        Me.pbxSC1.Size = New System.Drawing.Size(14, 14)
        Me.pbxSC1.TabIndex = 9
        Me.pbxSC1.TabStop = False
        '
        'cbxSc18
        '
        Me.cbxSc18.AutoSize = True
        Me.cbxSc18.Location = New System.Drawing.Point(257, 3)
        Me.cbxSc18.Name = "cbxSc18"
        Me.cbxSc18.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc18.TabIndex = 8
        Me.cbxSc18.UseVisualStyleBackColor = True
        '
        'cbxSc17
        '
        Me.cbxSc17.AutoSize = True
        Me.cbxSc17.Location = New System.Drawing.Point(227, 3)
        Me.cbxSc17.Name = "cbxSc17"
        Me.cbxSc17.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc17.TabIndex = 7
        Me.cbxSc17.UseVisualStyleBackColor = True
        '
        'cbxSc16
        '
        Me.cbxSc16.AutoSize = True
        Me.cbxSc16.Location = New System.Drawing.Point(197, 3)
        Me.cbxSc16.Name = "cbxSc16"
        Me.cbxSc16.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc16.TabIndex = 6
        Me.cbxSc16.UseVisualStyleBackColor = True
        '
        'cbxSc15
        '
        Me.cbxSc15.AutoSize = True
        Me.cbxSc15.Location = New System.Drawing.Point(167, 3)
        Me.cbxSc15.Name = "cbxSc15"
        Me.cbxSc15.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc15.TabIndex = 5
        Me.cbxSc15.UseVisualStyleBackColor = True
        '
        'cbxSc14
        '
        Me.cbxSc14.AutoSize = True
        Me.cbxSc14.Location = New System.Drawing.Point(137, 3)
        Me.cbxSc14.Name = "cbxSc14"
        Me.cbxSc14.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc14.TabIndex = 4
        Me.cbxSc14.UseVisualStyleBackColor = True
        '
        'cbxSc13
        '
        Me.cbxSc13.AutoSize = True
        Me.cbxSc13.Location = New System.Drawing.Point(107, 3)
        Me.cbxSc13.Name = "cbxSc13"
        Me.cbxSc13.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc13.TabIndex = 3
        Me.cbxSc13.UseVisualStyleBackColor = True
        '
        'cbxSc12
        '
        Me.cbxSc12.AutoSize = True
        Me.cbxSc12.Location = New System.Drawing.Point(77, 3)
        Me.cbxSc12.Name = "cbxSc12"
        Me.cbxSc12.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc12.TabIndex = 2
        Me.cbxSc12.UseVisualStyleBackColor = True
        '
        'cbxSc11
        '
        Me.cbxSc11.AutoSize = True
        Me.cbxSc11.BackColor = System.Drawing.SystemColors.Control
        Me.cbxSc11.ForeColor = System.Drawing.SystemColors.Control
        Me.cbxSc11.Location = New System.Drawing.Point(48, 3)
        Me.cbxSc11.Name = "cbxSc11"
        Me.cbxSc11.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc11.TabIndex = 1
        Me.cbxSc11.UseVisualStyleBackColor = False
        '
        'cbxScA8
        '
        Me.cbxScA8.AutoSize = True
        Me.cbxScA8.Location = New System.Drawing.Point(257, 3)
        Me.cbxScA8.Name = "cbxScA8"
        Me.cbxScA8.Size = New System.Drawing.Size(15, 14)
        Me.cbxScA8.TabIndex = 8
        Me.cbxScA8.UseVisualStyleBackColor = True
        '
        'cbxScC6
        '
        Me.cbxScC6.AutoSize = True
        Me.cbxScC6.Location = New System.Drawing.Point(197, 3)
        Me.cbxScC6.Name = "cbxScC6"
        Me.cbxScC6.Size = New System.Drawing.Size(15, 14)
        Me.cbxScC6.TabIndex = 6
        Me.cbxScC6.UseVisualStyleBackColor = True
        '
        'cbxScA7
        '
        Me.cbxScA7.AutoSize = True
        Me.cbxScA7.Location = New System.Drawing.Point(227, 3)
        Me.cbxScA7.Name = "cbxScA7"
        Me.cbxScA7.Size = New System.Drawing.Size(15, 14)
        Me.cbxScA7.TabIndex = 7
        Me.cbxScA7.UseVisualStyleBackColor = True
        '
        'cbxScA6
        '
        Me.cbxScA6.AutoSize = True
        Me.cbxScA6.Location = New System.Drawing.Point(197, 3)
        Me.cbxScA6.Name = "cbxScA6"
        Me.cbxScA6.Size = New System.Drawing.Size(15, 14)
        Me.cbxScA6.TabIndex = 6
        Me.cbxScA6.UseVisualStyleBackColor = True
        '
        'cbxScA5
        '
        Me.cbxScA5.AutoSize = True
        Me.cbxScA5.Location = New System.Drawing.Point(167, 3)
        Me.cbxScA5.Name = "cbxScA5"
        Me.cbxScA5.Size = New System.Drawing.Size(15, 14)
        Me.cbxScA5.TabIndex = 5
        Me.cbxScA5.UseVisualStyleBackColor = True
        '
        'pnlIDAS
        '
        Me.pnlIDAS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlIDAS.Controls.Add(Me.pbxSC10)
        Me.pnlIDAS.Controls.Add(Me.cbxScA8)
        Me.pnlIDAS.Controls.Add(Me.cbxScA7)
        Me.pnlIDAS.Controls.Add(Me.cbxScA6)
        Me.pnlIDAS.Controls.Add(Me.cbxScA5)
        Me.pnlIDAS.Controls.Add(Me.cbxScA4)
        Me.pnlIDAS.Controls.Add(Me.cbxScA3)
        Me.pnlIDAS.Controls.Add(Me.cbxScA2)
        Me.pnlIDAS.Controls.Add(Me.cbxScA1)
        Me.pnlIDAS.Location = New System.Drawing.Point(278, 316)
        Me.pnlIDAS.Name = "pnlIDAS"
        Me.pnlIDAS.Size = New System.Drawing.Size(283, 25)
        Me.pnlIDAS.TabIndex = 61
        '
        'pbxSC10
        '
        Me.pbxSC10.Location = New System.Drawing.Point(16, 3)
        Me.pbxSC10.Name = "pbxSC10"
        Me.pbxSC10.Size = New System.Drawing.Size(14, 14)
        Me.pbxSC10.TabIndex = 10
        Me.pbxSC10.TabStop = False
        '
        'cbxScA4
        '
        Me.cbxScA4.AutoSize = True
        Me.cbxScA4.Location = New System.Drawing.Point(137, 3)
        Me.cbxScA4.Name = "cbxScA4"
        Me.cbxScA4.Size = New System.Drawing.Size(15, 14)
        Me.cbxScA4.TabIndex = 4
        Me.cbxScA4.UseVisualStyleBackColor = True
        '
        'cbxScA3
        '
        Me.cbxScA3.AutoSize = True
        Me.cbxScA3.Location = New System.Drawing.Point(107, 3)
        Me.cbxScA3.Name = "cbxScA3"
        Me.cbxScA3.Size = New System.Drawing.Size(15, 14)
        Me.cbxScA3.TabIndex = 3
        Me.cbxScA3.UseVisualStyleBackColor = True
        '
        'cbxScA2
        '
        Me.cbxScA2.AutoSize = True
        Me.cbxScA2.Location = New System.Drawing.Point(77, 3)
        Me.cbxScA2.Name = "cbxScA2"
        Me.cbxScA2.Size = New System.Drawing.Size(15, 14)
        Me.cbxScA2.TabIndex = 2
        Me.cbxScA2.UseVisualStyleBackColor = True
        '
        'cbxScA1
        '
        Me.cbxScA1.AutoSize = True
        Me.cbxScA1.Location = New System.Drawing.Point(48, 3)
        Me.cbxScA1.Name = "cbxScA1"
        Me.cbxScA1.Size = New System.Drawing.Size(15, 14)
        Me.cbxScA1.TabIndex = 1
        Me.cbxScA1.UseVisualStyleBackColor = True
        '
        'pnlID9S
        '
        Me.pnlID9S.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID9S.Controls.Add(Me.pbxSC9)
        Me.pnlID9S.Controls.Add(Me.cbxSc98)
        Me.pnlID9S.Controls.Add(Me.cbxSc97)
        Me.pnlID9S.Controls.Add(Me.cbxSc96)
        Me.pnlID9S.Controls.Add(Me.cbxSc95)
        Me.pnlID9S.Controls.Add(Me.cbxSc94)
        Me.pnlID9S.Controls.Add(Me.cbxSc93)
        Me.pnlID9S.Controls.Add(Me.cbxSc92)
        Me.pnlID9S.Controls.Add(Me.cbxSc91)
        Me.pnlID9S.Location = New System.Drawing.Point(278, 290)
        Me.pnlID9S.Name = "pnlID9S"
        Me.pnlID9S.Size = New System.Drawing.Size(283, 25)
        Me.pnlID9S.TabIndex = 59
        '
        'pbxSC9
        '
        Me.pbxSC9.Location = New System.Drawing.Point(16, 3)
        Me.pbxSC9.Name = "pbxSC9"
        Me.pbxSC9.Size = New System.Drawing.Size(14, 14)
        Me.pbxSC9.TabIndex = 10
        Me.pbxSC9.TabStop = False
        '
        'cbxSc98
        '
        Me.cbxSc98.AutoSize = True
        Me.cbxSc98.Location = New System.Drawing.Point(257, 3)
        Me.cbxSc98.Name = "cbxSc98"
        Me.cbxSc98.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc98.TabIndex = 8
        Me.cbxSc98.UseVisualStyleBackColor = True
        '
        'cbxSc97
        '
        Me.cbxSc97.AutoSize = True
        Me.cbxSc97.Location = New System.Drawing.Point(227, 3)
        Me.cbxSc97.Name = "cbxSc97"
        Me.cbxSc97.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc97.TabIndex = 7
        Me.cbxSc97.UseVisualStyleBackColor = True
        '
        'cbxSc96
        '
        Me.cbxSc96.AutoSize = True
        Me.cbxSc96.Location = New System.Drawing.Point(197, 3)
        Me.cbxSc96.Name = "cbxSc96"
        Me.cbxSc96.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc96.TabIndex = 6
        Me.cbxSc96.UseVisualStyleBackColor = True
        '
        'cbxSc95
        '
        Me.cbxSc95.AutoSize = True
        Me.cbxSc95.Location = New System.Drawing.Point(167, 3)
        Me.cbxSc95.Name = "cbxSc95"
        Me.cbxSc95.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc95.TabIndex = 5
        Me.cbxSc95.UseVisualStyleBackColor = True
        '
        'cbxSc94
        '
        Me.cbxSc94.AutoSize = True
        Me.cbxSc94.Location = New System.Drawing.Point(137, 3)
        Me.cbxSc94.Name = "cbxSc94"
        Me.cbxSc94.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc94.TabIndex = 4
        Me.cbxSc94.UseVisualStyleBackColor = True
        '
        'cbxSc93
        '
        Me.cbxSc93.AutoSize = True
        Me.cbxSc93.Location = New System.Drawing.Point(107, 3)
        Me.cbxSc93.Name = "cbxSc93"
        Me.cbxSc93.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc93.TabIndex = 3
        Me.cbxSc93.UseVisualStyleBackColor = True
        '
        'cbxSc92
        '
        Me.cbxSc92.AutoSize = True
        Me.cbxSc92.Location = New System.Drawing.Point(77, 3)
        Me.cbxSc92.Name = "cbxSc92"
        Me.cbxSc92.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc92.TabIndex = 2
        Me.cbxSc92.UseVisualStyleBackColor = True
        '
        'cbxSc91
        '
        Me.cbxSc91.AutoSize = True
        Me.cbxSc91.Location = New System.Drawing.Point(48, 3)
        Me.cbxSc91.Name = "cbxSc91"
        Me.cbxSc91.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc91.TabIndex = 1
        Me.cbxSc91.UseVisualStyleBackColor = True
        '
        'pnlIDCS
        '
        Me.pnlIDCS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlIDCS.Controls.Add(Me.pbxSC12)
        Me.pnlIDCS.Controls.Add(Me.cbxScC8)
        Me.pnlIDCS.Controls.Add(Me.cbxScC7)
        Me.pnlIDCS.Controls.Add(Me.cbxScC6)
        Me.pnlIDCS.Controls.Add(Me.cbxScC5)
        Me.pnlIDCS.Controls.Add(Me.cbxScC4)
        Me.pnlIDCS.Controls.Add(Me.cbxScC3)
        Me.pnlIDCS.Controls.Add(Me.cbxScC2)
        Me.pnlIDCS.Controls.Add(Me.cbxScC1)
        Me.pnlIDCS.Location = New System.Drawing.Point(278, 368)
        Me.pnlIDCS.Name = "pnlIDCS"
        Me.pnlIDCS.Size = New System.Drawing.Size(283, 25)
        Me.pnlIDCS.TabIndex = 65
        '
        'pbxSC12
        '
        Me.pbxSC12.Location = New System.Drawing.Point(16, 3)
        Me.pbxSC12.Name = "pbxSC12"
        Me.pbxSC12.Size = New System.Drawing.Size(14, 14)
        Me.pbxSC12.TabIndex = 10
        Me.pbxSC12.TabStop = False
        '
        'cbxScC8
        '
        Me.cbxScC8.AutoSize = True
        Me.cbxScC8.Location = New System.Drawing.Point(257, 3)
        Me.cbxScC8.Name = "cbxScC8"
        Me.cbxScC8.Size = New System.Drawing.Size(15, 14)
        Me.cbxScC8.TabIndex = 8
        Me.cbxScC8.UseVisualStyleBackColor = True
        '
        'cbxScC7
        '
        Me.cbxScC7.AutoSize = True
        Me.cbxScC7.Location = New System.Drawing.Point(227, 3)
        Me.cbxScC7.Name = "cbxScC7"
        Me.cbxScC7.Size = New System.Drawing.Size(15, 14)
        Me.cbxScC7.TabIndex = 7
        Me.cbxScC7.UseVisualStyleBackColor = True
        '
        'pnlIDBS
        '
        Me.pnlIDBS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlIDBS.Controls.Add(Me.pbxSC11)
        Me.pnlIDBS.Controls.Add(Me.cbxScB8)
        Me.pnlIDBS.Controls.Add(Me.cbxScB7)
        Me.pnlIDBS.Controls.Add(Me.cbxScB6)
        Me.pnlIDBS.Controls.Add(Me.cbxScB5)
        Me.pnlIDBS.Controls.Add(Me.cbxScB4)
        Me.pnlIDBS.Controls.Add(Me.cbxScB3)
        Me.pnlIDBS.Controls.Add(Me.cbxScB2)
        Me.pnlIDBS.Controls.Add(Me.cbxScB1)
        Me.pnlIDBS.Location = New System.Drawing.Point(278, 342)
        Me.pnlIDBS.Name = "pnlIDBS"
        Me.pnlIDBS.Size = New System.Drawing.Size(283, 25)
        Me.pnlIDBS.TabIndex = 63
        '
        'pbxSC11
        '
        Me.pbxSC11.Location = New System.Drawing.Point(16, 3)
        Me.pbxSC11.Name = "pbxSC11"
        Me.pbxSC11.Size = New System.Drawing.Size(14, 14)
        Me.pbxSC11.TabIndex = 10
        Me.pbxSC11.TabStop = False
        '
        'pbRD
        '
        Me.pbRD.Location = New System.Drawing.Point(109, 30)
        Me.pbRD.Name = "pbRD"
        Me.pbRD.Size = New System.Drawing.Size(508, 24)
        Me.pbRD.TabIndex = 75
        '
        'pnlIDEP
        '
        Me.pnlIDEP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlIDEP.Controls.Add(Me.cbxPointE)
        Me.pnlIDEP.Location = New System.Drawing.Point(564, 419)
        Me.pnlIDEP.Name = "pnlIDEP"
        Me.pnlIDEP.Size = New System.Drawing.Size(56, 25)
        Me.pnlIDEP.TabIndex = 70
        '
        'cbxPointE
        '
        Me.cbxPointE.AutoSize = True
        Me.cbxPointE.Location = New System.Drawing.Point(34, 3)
        Me.cbxPointE.Name = "cbxPointE"
        Me.cbxPointE.Size = New System.Drawing.Size(15, 14)
        Me.cbxPointE.TabIndex = 0
        Me.cbxPointE.UseVisualStyleBackColor = True
        '
        'pnlIDDP
        '
        Me.pnlIDDP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlIDDP.Controls.Add(Me.cbxPointD)
        Me.pnlIDDP.Location = New System.Drawing.Point(564, 393)
        Me.pnlIDDP.Name = "pnlIDDP"
        Me.pnlIDDP.Size = New System.Drawing.Size(56, 25)
        Me.pnlIDDP.TabIndex = 68
        '
        'cbxPointD
        '
        Me.cbxPointD.AutoSize = True
        Me.cbxPointD.Location = New System.Drawing.Point(34, 3)
        Me.cbxPointD.Name = "cbxPointD"
        Me.cbxPointD.Size = New System.Drawing.Size(15, 14)
        Me.cbxPointD.TabIndex = 0
        Me.cbxPointD.UseVisualStyleBackColor = True
        '
        'cbxPoint7
        '
        Me.cbxPoint7.AutoSize = True
        Me.cbxPoint7.Location = New System.Drawing.Point(34, 3)
        Me.cbxPoint7.Name = "cbxPoint7"
        Me.cbxPoint7.Size = New System.Drawing.Size(15, 14)
        Me.cbxPoint7.TabIndex = 0
        Me.cbxPoint7.UseVisualStyleBackColor = True
        '
        'pnlIDCP
        '
        Me.pnlIDCP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlIDCP.Controls.Add(Me.cbxPointC)
        Me.pnlIDCP.Location = New System.Drawing.Point(564, 368)
        Me.pnlIDCP.Name = "pnlIDCP"
        Me.pnlIDCP.Size = New System.Drawing.Size(56, 25)
        Me.pnlIDCP.TabIndex = 66
        '
        'cbxPointC
        '
        Me.cbxPointC.AutoSize = True
        Me.cbxPointC.Location = New System.Drawing.Point(34, 3)
        Me.cbxPointC.Name = "cbxPointC"
        Me.cbxPointC.Size = New System.Drawing.Size(15, 14)
        Me.cbxPointC.TabIndex = 0
        Me.cbxPointC.UseVisualStyleBackColor = True
        '
        'cbxPoint8
        '
        Me.cbxPoint8.AutoSize = True
        Me.cbxPoint8.Location = New System.Drawing.Point(34, 3)
        Me.cbxPoint8.Name = "cbxPoint8"
        Me.cbxPoint8.Size = New System.Drawing.Size(15, 14)
        Me.cbxPoint8.TabIndex = 0
        Me.cbxPoint8.UseVisualStyleBackColor = True
        '
        'pnlIDBP
        '
        Me.pnlIDBP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlIDBP.Controls.Add(Me.cbxPointB)
        Me.pnlIDBP.Location = New System.Drawing.Point(564, 342)
        Me.pnlIDBP.Name = "pnlIDBP"
        Me.pnlIDBP.Size = New System.Drawing.Size(56, 25)
        Me.pnlIDBP.TabIndex = 64
        '
        'cbxPointB
        '
        Me.cbxPointB.AutoSize = True
        Me.cbxPointB.Location = New System.Drawing.Point(34, 3)
        Me.cbxPointB.Name = "cbxPointB"
        Me.cbxPointB.Size = New System.Drawing.Size(15, 14)
        Me.cbxPointB.TabIndex = 0
        Me.cbxPointB.UseVisualStyleBackColor = True
        '
        'cbxPoint6
        '
        Me.cbxPoint6.AutoSize = True
        Me.cbxPoint6.Location = New System.Drawing.Point(34, 3)
        Me.cbxPoint6.Name = "cbxPoint6"
        Me.cbxPoint6.Size = New System.Drawing.Size(15, 14)
        Me.cbxPoint6.TabIndex = 0
        Me.cbxPoint6.UseVisualStyleBackColor = True
        '
        'pnlIDAP
        '
        Me.pnlIDAP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlIDAP.Controls.Add(Me.cbxPointA)
        Me.pnlIDAP.Location = New System.Drawing.Point(564, 316)
        Me.pnlIDAP.Name = "pnlIDAP"
        Me.pnlIDAP.Size = New System.Drawing.Size(56, 25)
        Me.pnlIDAP.TabIndex = 62
        '
        'cbxPointA
        '
        Me.cbxPointA.AutoSize = True
        Me.cbxPointA.Location = New System.Drawing.Point(34, 3)
        Me.cbxPointA.Name = "cbxPointA"
        Me.cbxPointA.Size = New System.Drawing.Size(15, 14)
        Me.cbxPointA.TabIndex = 0
        Me.cbxPointA.UseVisualStyleBackColor = True
        '
        'pnlID8P
        '
        Me.pnlID8P.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID8P.Controls.Add(Me.cbxPoint8)
        Me.pnlID8P.Location = New System.Drawing.Point(564, 264)
        Me.pnlID8P.Name = "pnlID8P"
        Me.pnlID8P.Size = New System.Drawing.Size(56, 25)
        Me.pnlID8P.TabIndex = 58
        '
        'pnlID9P
        '
        Me.pnlID9P.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID9P.Controls.Add(Me.cbxPoint9)
        Me.pnlID9P.Location = New System.Drawing.Point(564, 290)
        Me.pnlID9P.Name = "pnlID9P"
        Me.pnlID9P.Size = New System.Drawing.Size(56, 25)
        Me.pnlID9P.TabIndex = 60
        '
        'cbxPoint9
        '
        Me.cbxPoint9.AutoSize = True
        Me.cbxPoint9.Location = New System.Drawing.Point(34, 3)
        Me.cbxPoint9.Name = "cbxPoint9"
        Me.cbxPoint9.Size = New System.Drawing.Size(15, 14)
        Me.cbxPoint9.TabIndex = 0
        Me.cbxPoint9.UseVisualStyleBackColor = True
        '
        'cbxPoint5
        '
        Me.cbxPoint5.AutoSize = True
        Me.cbxPoint5.Location = New System.Drawing.Point(34, 3)
        Me.cbxPoint5.Name = "cbxPoint5"
        Me.cbxPoint5.Size = New System.Drawing.Size(15, 14)
        Me.cbxPoint5.TabIndex = 0
        Me.cbxPoint5.UseVisualStyleBackColor = True
        '
        'pnlID7P
        '
        Me.pnlID7P.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID7P.Controls.Add(Me.cbxPoint7)
        Me.pnlID7P.Location = New System.Drawing.Point(564, 238)
        Me.pnlID7P.Name = "pnlID7P"
        Me.pnlID7P.Size = New System.Drawing.Size(56, 25)
        Me.pnlID7P.TabIndex = 55
        '
        'pnlID6P
        '
        Me.pnlID6P.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID6P.Controls.Add(Me.cbxPoint6)
        Me.pnlID6P.Location = New System.Drawing.Point(564, 212)
        Me.pnlID6P.Name = "pnlID6P"
        Me.pnlID6P.Size = New System.Drawing.Size(56, 25)
        Me.pnlID6P.TabIndex = 53
        '
        'pnlID5P
        '
        Me.pnlID5P.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID5P.Controls.Add(Me.cbxPoint5)
        Me.pnlID5P.Location = New System.Drawing.Point(564, 186)
        Me.pnlID5P.Name = "pnlID5P"
        Me.pnlID5P.Size = New System.Drawing.Size(56, 25)
        Me.pnlID5P.TabIndex = 51
        '
        'ssBat
        '
        Me.ssBat.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslbStatus})
        Me.ssBat.Location = New System.Drawing.Point(0, 477)
        Me.ssBat.Name = "ssBat"
        Me.ssBat.Size = New System.Drawing.Size(623, 22)
        Me.ssBat.Stretch = False
        Me.ssBat.TabIndex = 76
        Me.ToolTip1.SetToolTip(Me.ssBat, "状態表示")
        '
        'tsslbStatus
        '
        Me.tsslbStatus.Name = "tsslbStatus"
        Me.tsslbStatus.Size = New System.Drawing.Size(0, 17)
        '
        'btnAbort
        '
        Me.btnAbort.BackColor = System.Drawing.Color.LemonChiffon
        Me.btnAbort.Enabled = False
        Me.btnAbort.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnAbort.Location = New System.Drawing.Point(336, 448)
        Me.btnAbort.Name = "btnAbort"
        Me.btnAbort.Size = New System.Drawing.Size(120, 25)
        Me.btnAbort.TabIndex = 2
        Me.btnAbort.Text = "中断"
        Me.ToolTip1.SetToolTip(Me.btnAbort, "一括読み込み/書き込みの中断")
        Me.btnAbort.UseVisualStyleBackColor = False
        '
        'cbxPoint4
        '
        Me.cbxPoint4.AutoSize = True
        Me.cbxPoint4.Location = New System.Drawing.Point(34, 3)
        Me.cbxPoint4.Name = "cbxPoint4"
        Me.cbxPoint4.Size = New System.Drawing.Size(15, 14)
        Me.cbxPoint4.TabIndex = 0
        Me.cbxPoint4.UseVisualStyleBackColor = True
        '
        'pnlID4P
        '
        Me.pnlID4P.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID4P.Controls.Add(Me.cbxPoint4)
        Me.pnlID4P.Location = New System.Drawing.Point(564, 160)
        Me.pnlID4P.Name = "pnlID4P"
        Me.pnlID4P.Size = New System.Drawing.Size(56, 25)
        Me.pnlID4P.TabIndex = 49
        '
        'pnlID3P
        '
        Me.pnlID3P.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID3P.Controls.Add(Me.cbxPoint3)
        Me.pnlID3P.Location = New System.Drawing.Point(564, 134)
        Me.pnlID3P.Name = "pnlID3P"
        Me.pnlID3P.Size = New System.Drawing.Size(56, 25)
        Me.pnlID3P.TabIndex = 47
        '
        'cbxPoint3
        '
        Me.cbxPoint3.AutoSize = True
        Me.cbxPoint3.Location = New System.Drawing.Point(34, 3)
        Me.cbxPoint3.Name = "cbxPoint3"
        Me.cbxPoint3.Size = New System.Drawing.Size(15, 14)
        Me.cbxPoint3.TabIndex = 0
        Me.cbxPoint3.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnClose.Location = New System.Drawing.Point(497, 448)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(120, 25)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "閉じる"
        Me.ToolTip1.SetToolTip(Me.btnClose, "一括読み込み/書き込みの終了")
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnBatWrite
        '
        Me.btnBatWrite.BackColor = System.Drawing.Color.PeachPuff
        Me.btnBatWrite.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnBatWrite.Location = New System.Drawing.Point(172, 448)
        Me.btnBatWrite.Name = "btnBatWrite"
        Me.btnBatWrite.Size = New System.Drawing.Size(120, 25)
        Me.btnBatWrite.TabIndex = 1
        Me.btnBatWrite.Text = "書き込み 開始"
        Me.ToolTip1.SetToolTip(Me.btnBatWrite, "選択されたデータの書き込み")
        Me.btnBatWrite.UseVisualStyleBackColor = False
        '
        'btnBatRead
        '
        Me.btnBatRead.BackColor = System.Drawing.Color.LightCyan
        Me.btnBatRead.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btnBatRead.Location = New System.Drawing.Point(12, 448)
        Me.btnBatRead.Name = "btnBatRead"
        Me.btnBatRead.Size = New System.Drawing.Size(120, 25)
        Me.btnBatRead.TabIndex = 0
        Me.btnBatRead.Text = "読み取り 開始"
        Me.ToolTip1.SetToolTip(Me.btnBatRead, "選択されデータの読み込み")
        Me.btnBatRead.UseVisualStyleBackColor = False
        '
        'cbxScr7
        '
        Me.cbxScr7.AutoSize = True
        Me.cbxScr7.Location = New System.Drawing.Point(227, 3)
        Me.cbxScr7.Name = "cbxScr7"
        Me.cbxScr7.Size = New System.Drawing.Size(15, 14)
        Me.cbxScr7.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.cbxScr7, "全てのIDのスクリプト７を選択/解除します。")
        Me.cbxScr7.UseVisualStyleBackColor = True
        '
        'cbxScr6
        '
        Me.cbxScr6.AutoSize = True
        Me.cbxScr6.Location = New System.Drawing.Point(197, 3)
        Me.cbxScr6.Name = "cbxScr6"
        Me.cbxScr6.Size = New System.Drawing.Size(15, 14)
        Me.cbxScr6.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.cbxScr6, "全てのIDのスクリプト６を選択/解除します。")
        Me.cbxScr6.UseVisualStyleBackColor = True
        '
        'cbxScr5
        '
        Me.cbxScr5.AutoSize = True
        Me.cbxScr5.Location = New System.Drawing.Point(167, 3)
        Me.cbxScr5.Name = "cbxScr5"
        Me.cbxScr5.Size = New System.Drawing.Size(15, 14)
        Me.cbxScr5.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.cbxScr5, "全てのIDのスクリプト５を選択/解除します。")
        Me.cbxScr5.UseVisualStyleBackColor = True
        '
        'cbxScr4
        '
        Me.cbxScr4.AutoSize = True
        Me.cbxScr4.Location = New System.Drawing.Point(137, 3)
        Me.cbxScr4.Name = "cbxScr4"
        Me.cbxScr4.Size = New System.Drawing.Size(15, 14)
        Me.cbxScr4.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.cbxScr4, "全てのIDのスクリプト４を選択/解除します。")
        Me.cbxScr4.UseVisualStyleBackColor = True
        '
        'cbxScr3
        '
        Me.cbxScr3.AutoSize = True
        Me.cbxScr3.Location = New System.Drawing.Point(107, 3)
        Me.cbxScr3.Name = "cbxScr3"
        Me.cbxScr3.Size = New System.Drawing.Size(15, 14)
        Me.cbxScr3.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cbxScr3, "全てのIDのスクリプト３を選択/解除します。")
        Me.cbxScr3.UseVisualStyleBackColor = True
        '
        'cbxScr2
        '
        Me.cbxScr2.AutoSize = True
        Me.cbxScr2.Location = New System.Drawing.Point(77, 3)
        Me.cbxScr2.Name = "cbxScr2"
        Me.cbxScr2.Size = New System.Drawing.Size(15, 14)
        Me.cbxScr2.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cbxScr2, "全てのIDのスクリプト２を選択/解除します。")
        Me.cbxScr2.UseVisualStyleBackColor = True
        '
        'cbxScr1
        '
        Me.cbxScr1.AutoSize = True
        Me.cbxScr1.Location = New System.Drawing.Point(48, 3)
        Me.cbxScr1.Name = "cbxScr1"
        Me.cbxScr1.Size = New System.Drawing.Size(15, 14)
        Me.cbxScr1.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cbxScr1, "全てのIDのスクリプト１を選択/解除します。")
        Me.cbxScr1.UseVisualStyleBackColor = True
        '
        'cbxID1
        '
        Me.cbxID1.AutoSize = True
        Me.cbxID1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxID1.Location = New System.Drawing.Point(26, 2)
        Me.cbxID1.Name = "cbxID1"
        Me.cbxID1.Size = New System.Drawing.Size(44, 16)
        Me.cbxID1.TabIndex = 1
        Me.cbxID1.Text = "ID1"
        Me.ToolTip1.SetToolTip(Me.cbxID1, "ID1の基本設定、モータ設定、スクリプト、ポイントデータを選択/解除します。")
        Me.cbxID1.UseVisualStyleBackColor = True
        '
        'cbxAll
        '
        Me.cbxAll.AutoSize = True
        Me.cbxAll.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxAll.Location = New System.Drawing.Point(5, 2)
        Me.cbxAll.Name = "cbxAll"
        Me.cbxAll.Size = New System.Drawing.Size(47, 16)
        Me.cbxAll.TabIndex = 1
        Me.cbxAll.Text = "ALL"
        Me.ToolTip1.SetToolTip(Me.cbxAll, "全ての基本設定、モータ設定、スクリプト、ポイントデータを選択/解除します。")
        Me.cbxAll.UseVisualStyleBackColor = True
        '
        'cbxID2
        '
        Me.cbxID2.AutoSize = True
        Me.cbxID2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxID2.Location = New System.Drawing.Point(26, 3)
        Me.cbxID2.Name = "cbxID2"
        Me.cbxID2.Size = New System.Drawing.Size(44, 16)
        Me.cbxID2.TabIndex = 1
        Me.cbxID2.Text = "ID2"
        Me.ToolTip1.SetToolTip(Me.cbxID2, "ID2の基本設定、モータ設定、スクリプト、ポイントデータを選択/解除します。")
        Me.cbxID2.UseVisualStyleBackColor = True
        '
        'cbxID3
        '
        Me.cbxID3.AutoSize = True
        Me.cbxID3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxID3.Location = New System.Drawing.Point(26, 3)
        Me.cbxID3.Name = "cbxID3"
        Me.cbxID3.Size = New System.Drawing.Size(44, 16)
        Me.cbxID3.TabIndex = 1
        Me.cbxID3.Text = "ID3"
        Me.ToolTip1.SetToolTip(Me.cbxID3, "ID3の基本設定、モータ設定、スクリプト、ポイントデータを選択/解除します。")
        Me.cbxID3.UseVisualStyleBackColor = True
        '
        'cbxID4
        '
        Me.cbxID4.AutoSize = True
        Me.cbxID4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxID4.Location = New System.Drawing.Point(26, 3)
        Me.cbxID4.Name = "cbxID4"
        Me.cbxID4.Size = New System.Drawing.Size(44, 16)
        Me.cbxID4.TabIndex = 1
        Me.cbxID4.Text = "ID4"
        Me.ToolTip1.SetToolTip(Me.cbxID4, "ID4の基本設定、モータ設定、スクリプト、ポイントデータを選択/解除します。")
        Me.cbxID4.UseVisualStyleBackColor = True
        '
        'cbxID5
        '
        Me.cbxID5.AutoSize = True
        Me.cbxID5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxID5.Location = New System.Drawing.Point(26, 3)
        Me.cbxID5.Name = "cbxID5"
        Me.cbxID5.Size = New System.Drawing.Size(44, 16)
        Me.cbxID5.TabIndex = 1
        Me.cbxID5.Text = "ID5"
        Me.ToolTip1.SetToolTip(Me.cbxID5, "ID5の基本設定、モータ設定、スクリプト、ポイントデータを選択/解除します。")
        Me.cbxID5.UseVisualStyleBackColor = True
        '
        'cbxID6
        '
        Me.cbxID6.AutoSize = True
        Me.cbxID6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxID6.Location = New System.Drawing.Point(26, 3)
        Me.cbxID6.Name = "cbxID6"
        Me.cbxID6.Size = New System.Drawing.Size(44, 16)
        Me.cbxID6.TabIndex = 1
        Me.cbxID6.Text = "ID6"
        Me.ToolTip1.SetToolTip(Me.cbxID6, "ID6の基本設定、モータ設定、スクリプト、ポイントデータを選択/解除します。")
        Me.cbxID6.UseVisualStyleBackColor = True
        '
        'cbxID7
        '
        Me.cbxID7.AutoSize = True
        Me.cbxID7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxID7.Location = New System.Drawing.Point(26, 3)
        Me.cbxID7.Name = "cbxID7"
        Me.cbxID7.Size = New System.Drawing.Size(44, 16)
        Me.cbxID7.TabIndex = 1
        Me.cbxID7.Text = "ID7"
        Me.ToolTip1.SetToolTip(Me.cbxID7, "ID7の基本設定、モータ設定、スクリプト、ポイントデータを選択/解除します。")
        Me.cbxID7.UseVisualStyleBackColor = True
        '
        'cbxID8
        '
        Me.cbxID8.AutoSize = True
        Me.cbxID8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxID8.Location = New System.Drawing.Point(26, 3)
        Me.cbxID8.Name = "cbxID8"
        Me.cbxID8.Size = New System.Drawing.Size(44, 16)
        Me.cbxID8.TabIndex = 1
        Me.cbxID8.Text = "ID8"
        Me.ToolTip1.SetToolTip(Me.cbxID8, "ID8の基本設定、モータ設定、スクリプト、ポイントデータを選択/解除します。")
        Me.cbxID8.UseVisualStyleBackColor = True
        '
        'cbxID9
        '
        Me.cbxID9.AutoSize = True
        Me.cbxID9.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxID9.Location = New System.Drawing.Point(26, 3)
        Me.cbxID9.Name = "cbxID9"
        Me.cbxID9.Size = New System.Drawing.Size(44, 16)
        Me.cbxID9.TabIndex = 1
        Me.cbxID9.Text = "ID9"
        Me.ToolTip1.SetToolTip(Me.cbxID9, "ID9の基本設定、モータ設定、スクリプト、ポイントデータを選択/解除します。")
        Me.cbxID9.UseVisualStyleBackColor = True
        '
        'cbxIDA
        '
        Me.cbxIDA.AutoSize = True
        Me.cbxIDA.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxIDA.Location = New System.Drawing.Point(26, 3)
        Me.cbxIDA.Name = "cbxIDA"
        Me.cbxIDA.Size = New System.Drawing.Size(51, 16)
        Me.cbxIDA.TabIndex = 1
        Me.cbxIDA.Text = "ID10"
        Me.ToolTip1.SetToolTip(Me.cbxIDA, "ID10の基本設定、モータ設定、スクリプト、ポイントデータを選択/解除します。")
        Me.cbxIDA.UseVisualStyleBackColor = True
        '
        'cbxIDB
        '
        Me.cbxIDB.AutoSize = True
        Me.cbxIDB.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxIDB.Location = New System.Drawing.Point(26, 3)
        Me.cbxIDB.Name = "cbxIDB"
        Me.cbxIDB.Size = New System.Drawing.Size(51, 16)
        Me.cbxIDB.TabIndex = 1
        Me.cbxIDB.Text = "ID11"
        Me.ToolTip1.SetToolTip(Me.cbxIDB, "ID11の基本設定、モータ設定、スクリプト、ポイントデータを選択/解除します。")
        Me.cbxIDB.UseVisualStyleBackColor = True
        '
        'cbxIDC
        '
        Me.cbxIDC.AutoSize = True
        Me.cbxIDC.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxIDC.Location = New System.Drawing.Point(26, 3)
        Me.cbxIDC.Name = "cbxIDC"
        Me.cbxIDC.Size = New System.Drawing.Size(51, 16)
        Me.cbxIDC.TabIndex = 1
        Me.cbxIDC.Text = "ID12"
        Me.ToolTip1.SetToolTip(Me.cbxIDC, "ID12の基本設定、モータ設定、スクリプト、ポイントデータを選択/解除します。")
        Me.cbxIDC.UseVisualStyleBackColor = True
        '
        'cbxIDD
        '
        Me.cbxIDD.AutoSize = True
        Me.cbxIDD.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxIDD.Location = New System.Drawing.Point(26, 3)
        Me.cbxIDD.Name = "cbxIDD"
        Me.cbxIDD.Size = New System.Drawing.Size(51, 16)
        Me.cbxIDD.TabIndex = 1
        Me.cbxIDD.Text = "ID13"
        Me.ToolTip1.SetToolTip(Me.cbxIDD, "ID13の基本設定、モータ設定、スクリプト、ポイントデータを選択/解除します。")
        Me.cbxIDD.UseVisualStyleBackColor = True
        '
        'cbxIDE
        '
        Me.cbxIDE.AutoSize = True
        Me.cbxIDE.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxIDE.Location = New System.Drawing.Point(26, 3)
        Me.cbxIDE.Name = "cbxIDE"
        Me.cbxIDE.Size = New System.Drawing.Size(51, 16)
        Me.cbxIDE.TabIndex = 1
        Me.cbxIDE.Text = "ID14"
        Me.ToolTip1.SetToolTip(Me.cbxIDE, "ID14の基本設定、モータ設定、スクリプト、ポイントデータを選択/解除します。")
        Me.cbxIDE.UseVisualStyleBackColor = True
        '
        'cbxPoint
        '
        Me.cbxPoint.AutoSize = True
        Me.cbxPoint.BackColor = System.Drawing.SystemColors.Control
        Me.cbxPoint.Location = New System.Drawing.Point(34, 3)
        Me.cbxPoint.Name = "cbxPoint"
        Me.cbxPoint.Size = New System.Drawing.Size(15, 14)
        Me.cbxPoint.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cbxPoint, "全てのIDのポイントデータを選択/解除します。")
        Me.cbxPoint.UseVisualStyleBackColor = False
        '
        'cbxScr8
        '
        Me.cbxScr8.AutoSize = True
        Me.cbxScr8.Location = New System.Drawing.Point(256, 3)
        Me.cbxScr8.Name = "cbxScr8"
        Me.cbxScr8.Size = New System.Drawing.Size(15, 14)
        Me.cbxScr8.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.cbxScr8, "全てのIDのスクリプト８を選択/解除します。")
        Me.cbxScr8.UseVisualStyleBackColor = True
        '
        'cbxMC
        '
        Me.cbxMC.AutoSize = True
        Me.cbxMC.BackColor = System.Drawing.SystemColors.Control
        Me.cbxMC.Location = New System.Drawing.Point(160, 3)
        Me.cbxMC.Name = "cbxMC"
        Me.cbxMC.Size = New System.Drawing.Size(15, 14)
        Me.cbxMC.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cbxMC, "全てのIDのモータ設定の選択/解除をします。")
        Me.cbxMC.UseVisualStyleBackColor = False
        '
        'cbxBC
        '
        Me.cbxBC.AutoSize = True
        Me.cbxBC.BackColor = System.Drawing.SystemColors.Control
        Me.cbxBC.Location = New System.Drawing.Point(52, 3)
        Me.cbxBC.Name = "cbxBC"
        Me.cbxBC.Size = New System.Drawing.Size(15, 14)
        Me.cbxBC.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cbxBC, "全てのIDの基本設定の選択/解除をします。")
        Me.cbxBC.UseVisualStyleBackColor = False
        '
        'cbxBC1
        '
        Me.cbxBC1.AutoSize = True
        Me.cbxBC1.BackColor = System.Drawing.SystemColors.Control
        Me.cbxBC1.Location = New System.Drawing.Point(52, 3)
        Me.cbxBC1.Name = "cbxBC1"
        Me.cbxBC1.Size = New System.Drawing.Size(15, 14)
        Me.cbxBC1.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cbxBC1, "ID1の基本設定の選択/解除をします。")
        Me.cbxBC1.UseVisualStyleBackColor = False
        '
        'cbxBC2
        '
        Me.cbxBC2.AutoSize = True
        Me.cbxBC2.BackColor = System.Drawing.SystemColors.Control
        Me.cbxBC2.Location = New System.Drawing.Point(52, 3)
        Me.cbxBC2.Name = "cbxBC2"
        Me.cbxBC2.Size = New System.Drawing.Size(15, 14)
        Me.cbxBC2.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cbxBC2, "ID2の基本設定の選択/解除をします。")
        Me.cbxBC2.UseVisualStyleBackColor = False
        '
        'cbxBC3
        '
        Me.cbxBC3.AutoSize = True
        Me.cbxBC3.BackColor = System.Drawing.SystemColors.Control
        Me.cbxBC3.Location = New System.Drawing.Point(52, 3)
        Me.cbxBC3.Name = "cbxBC3"
        Me.cbxBC3.Size = New System.Drawing.Size(15, 14)
        Me.cbxBC3.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cbxBC3, "ID３の基本設定の選択/解除をします。")
        Me.cbxBC3.UseVisualStyleBackColor = False
        '
        'cbxBC4
        '
        Me.cbxBC4.AutoSize = True
        Me.cbxBC4.BackColor = System.Drawing.SystemColors.Control
        Me.cbxBC4.Location = New System.Drawing.Point(52, 3)
        Me.cbxBC4.Name = "cbxBC4"
        Me.cbxBC4.Size = New System.Drawing.Size(15, 14)
        Me.cbxBC4.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cbxBC4, "ID４の基本設定の選択/解除をします。")
        Me.cbxBC4.UseVisualStyleBackColor = False
        '
        'cbxBC5
        '
        Me.cbxBC5.AutoSize = True
        Me.cbxBC5.BackColor = System.Drawing.SystemColors.Control
        Me.cbxBC5.Location = New System.Drawing.Point(52, 3)
        Me.cbxBC5.Name = "cbxBC5"
        Me.cbxBC5.Size = New System.Drawing.Size(15, 14)
        Me.cbxBC5.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cbxBC5, "ID５の基本設定の選択/解除をします。")
        Me.cbxBC5.UseVisualStyleBackColor = False
        '
        'cbxBC6
        '
        Me.cbxBC6.AutoSize = True
        Me.cbxBC6.BackColor = System.Drawing.SystemColors.Control
        Me.cbxBC6.Location = New System.Drawing.Point(52, 3)
        Me.cbxBC6.Name = "cbxBC6"
        Me.cbxBC6.Size = New System.Drawing.Size(15, 14)
        Me.cbxBC6.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cbxBC6, "ID６の基本設定の選択/解除をします。")
        Me.cbxBC6.UseVisualStyleBackColor = False
        '
        'cbxBC7
        '
        Me.cbxBC7.AutoSize = True
        Me.cbxBC7.BackColor = System.Drawing.SystemColors.Control
        Me.cbxBC7.Location = New System.Drawing.Point(52, 3)
        Me.cbxBC7.Name = "cbxBC7"
        Me.cbxBC7.Size = New System.Drawing.Size(15, 14)
        Me.cbxBC7.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cbxBC7, "ID７の基本設定の選択/解除をします。")
        Me.cbxBC7.UseVisualStyleBackColor = False
        '
        'cbxBC8
        '
        Me.cbxBC8.AutoSize = True
        Me.cbxBC8.BackColor = System.Drawing.SystemColors.Control
        Me.cbxBC8.Location = New System.Drawing.Point(52, 3)
        Me.cbxBC8.Name = "cbxBC8"
        Me.cbxBC8.Size = New System.Drawing.Size(15, 14)
        Me.cbxBC8.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cbxBC8, "ID８の基本設定の選択/解除をします。")
        Me.cbxBC8.UseVisualStyleBackColor = False
        '
        'cbxBC9
        '
        Me.cbxBC9.AutoSize = True
        Me.cbxBC9.BackColor = System.Drawing.SystemColors.Control
        Me.cbxBC9.Location = New System.Drawing.Point(52, 3)
        Me.cbxBC9.Name = "cbxBC9"
        Me.cbxBC9.Size = New System.Drawing.Size(15, 14)
        Me.cbxBC9.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cbxBC9, "ID９の基本設定の選択/解除をします。")
        Me.cbxBC9.UseVisualStyleBackColor = False
        '
        'cbxBCA
        '
        Me.cbxBCA.AutoSize = True
        Me.cbxBCA.BackColor = System.Drawing.SystemColors.Control
        Me.cbxBCA.Location = New System.Drawing.Point(52, 3)
        Me.cbxBCA.Name = "cbxBCA"
        Me.cbxBCA.Size = New System.Drawing.Size(15, 14)
        Me.cbxBCA.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cbxBCA, "ID１０の基本設定の選択/解除をします。")
        Me.cbxBCA.UseVisualStyleBackColor = False
        '
        'cbxBCB
        '
        Me.cbxBCB.AutoSize = True
        Me.cbxBCB.BackColor = System.Drawing.SystemColors.Control
        Me.cbxBCB.Location = New System.Drawing.Point(52, 3)
        Me.cbxBCB.Name = "cbxBCB"
        Me.cbxBCB.Size = New System.Drawing.Size(15, 14)
        Me.cbxBCB.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cbxBCB, "ID１１の基本設定の選択/解除をします。")
        Me.cbxBCB.UseVisualStyleBackColor = False
        '
        'cbxBCC
        '
        Me.cbxBCC.AutoSize = True
        Me.cbxBCC.BackColor = System.Drawing.SystemColors.Control
        Me.cbxBCC.Location = New System.Drawing.Point(52, 3)
        Me.cbxBCC.Name = "cbxBCC"
        Me.cbxBCC.Size = New System.Drawing.Size(15, 14)
        Me.cbxBCC.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cbxBCC, "ID１２の基本設定の選択/解除をします。")
        Me.cbxBCC.UseVisualStyleBackColor = False
        '
        'cbxBCD
        '
        Me.cbxBCD.AutoSize = True
        Me.cbxBCD.BackColor = System.Drawing.SystemColors.Control
        Me.cbxBCD.Location = New System.Drawing.Point(52, 3)
        Me.cbxBCD.Name = "cbxBCD"
        Me.cbxBCD.Size = New System.Drawing.Size(15, 14)
        Me.cbxBCD.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cbxBCD, "ID１３の基本設定の選択/解除をします。")
        Me.cbxBCD.UseVisualStyleBackColor = False
        '
        'cbxBCE
        '
        Me.cbxBCE.AutoSize = True
        Me.cbxBCE.BackColor = System.Drawing.SystemColors.Control
        Me.cbxBCE.Location = New System.Drawing.Point(52, 3)
        Me.cbxBCE.Name = "cbxBCE"
        Me.cbxBCE.Size = New System.Drawing.Size(15, 14)
        Me.cbxBCE.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cbxBCE, "ID１４の基本設定の選択/解除をします。")
        Me.cbxBCE.UseVisualStyleBackColor = False
        '
        'pnlID2P
        '
        Me.pnlID2P.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID2P.Controls.Add(Me.cbxPoint2)
        Me.pnlID2P.Location = New System.Drawing.Point(564, 108)
        Me.pnlID2P.Name = "pnlID2P"
        Me.pnlID2P.Size = New System.Drawing.Size(56, 25)
        Me.pnlID2P.TabIndex = 45
        '
        'cbxPoint2
        '
        Me.cbxPoint2.AutoSize = True
        Me.cbxPoint2.Location = New System.Drawing.Point(34, 3)
        Me.cbxPoint2.Name = "cbxPoint2"
        Me.cbxPoint2.Size = New System.Drawing.Size(15, 14)
        Me.cbxPoint2.TabIndex = 0
        Me.cbxPoint2.UseVisualStyleBackColor = True
        '
        'pnlID1P
        '
        Me.pnlID1P.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID1P.Controls.Add(Me.cbxPoint1)
        Me.pnlID1P.Location = New System.Drawing.Point(564, 82)
        Me.pnlID1P.Name = "pnlID1P"
        Me.pnlID1P.Size = New System.Drawing.Size(56, 25)
        Me.pnlID1P.TabIndex = 43
        '
        'cbxPoint1
        '
        Me.cbxPoint1.AutoSize = True
        Me.cbxPoint1.Location = New System.Drawing.Point(34, 3)
        Me.cbxPoint1.Name = "cbxPoint1"
        Me.cbxPoint1.Size = New System.Drawing.Size(15, 14)
        Me.cbxPoint1.TabIndex = 0
        Me.cbxPoint1.UseVisualStyleBackColor = True
        '
        'pnlTitlP
        '
        Me.pnlTitlP.BackColor = System.Drawing.Color.DarkGray
        Me.pnlTitlP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlTitlP.Controls.Add(Me.cbxPoint)
        Me.pnlTitlP.Controls.Add(Me.lblPoint)
        Me.pnlTitlP.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.pnlTitlP.Location = New System.Drawing.Point(564, 57)
        Me.pnlTitlP.Name = "pnlTitlP"
        Me.pnlTitlP.Size = New System.Drawing.Size(56, 25)
        Me.pnlTitlP.TabIndex = 41
        '
        'lblPoint
        '
        Me.lblPoint.AutoSize = True
        Me.lblPoint.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPoint.Location = New System.Drawing.Point(-1, 5)
        Me.lblPoint.Name = "lblPoint"
        Me.lblPoint.Size = New System.Drawing.Size(37, 11)
        Me.lblPoint.TabIndex = 0
        Me.lblPoint.Text = "ﾎﾟｲﾝﾄ"
        '
        'lblMainMessage
        '
        Me.lblMainMessage.AutoSize = True
        Me.lblMainMessage.BackColor = System.Drawing.Color.DarkGray
        Me.lblMainMessage.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblMainMessage.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMainMessage.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblMainMessage.Location = New System.Drawing.Point(0, 3)
        Me.lblMainMessage.Name = "lblMainMessage"
        Me.lblMainMessage.Size = New System.Drawing.Size(89, 15)
        Me.lblMainMessage.TabIndex = 56
        Me.lblMainMessage.Text = "データの選択"
        '
        'cbxSc81
        '
        Me.cbxSc81.AutoSize = True
        Me.cbxSc81.Location = New System.Drawing.Point(48, 3)
        Me.cbxSc81.Name = "cbxSc81"
        Me.cbxSc81.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc81.TabIndex = 1
        Me.cbxSc81.UseVisualStyleBackColor = True
        '
        'lblSc7
        '
        Me.lblSc7.AutoSize = True
        Me.lblSc7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSc7.Location = New System.Drawing.Point(217, 5)
        Me.lblSc7.Name = "lblSc7"
        Me.lblSc7.Size = New System.Drawing.Size(12, 12)
        Me.lblSc7.TabIndex = 13
        Me.lblSc7.Text = "7"
        '
        'cbxSc38
        '
        Me.cbxSc38.AutoSize = True
        Me.cbxSc38.Location = New System.Drawing.Point(257, 3)
        Me.cbxSc38.Name = "cbxSc38"
        Me.cbxSc38.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc38.TabIndex = 8
        Me.cbxSc38.UseVisualStyleBackColor = True
        '
        'cbxSc37
        '
        Me.cbxSc37.AutoSize = True
        Me.cbxSc37.Location = New System.Drawing.Point(227, 3)
        Me.cbxSc37.Name = "cbxSc37"
        Me.cbxSc37.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc37.TabIndex = 7
        Me.cbxSc37.UseVisualStyleBackColor = True
        '
        'cbxSc23
        '
        Me.cbxSc23.AutoSize = True
        Me.cbxSc23.Location = New System.Drawing.Point(107, 3)
        Me.cbxSc23.Name = "cbxSc23"
        Me.cbxSc23.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc23.TabIndex = 3
        Me.cbxSc23.UseVisualStyleBackColor = True
        '
        'cbxSc22
        '
        Me.cbxSc22.AutoSize = True
        Me.cbxSc22.Location = New System.Drawing.Point(77, 3)
        Me.cbxSc22.Name = "cbxSc22"
        Me.cbxSc22.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc22.TabIndex = 2
        Me.cbxSc22.UseVisualStyleBackColor = True
        '
        'cbxSc21
        '
        Me.cbxSc21.AutoSize = True
        Me.cbxSc21.Location = New System.Drawing.Point(48, 3)
        Me.cbxSc21.Name = "cbxSc21"
        Me.cbxSc21.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc21.TabIndex = 1
        Me.cbxSc21.UseVisualStyleBackColor = True
        '
        'pnlID3S
        '
        Me.pnlID3S.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID3S.Controls.Add(Me.pbxSC3)
        Me.pnlID3S.Controls.Add(Me.cbxSc38)
        Me.pnlID3S.Controls.Add(Me.cbxSc37)
        Me.pnlID3S.Controls.Add(Me.cbxSc36)
        Me.pnlID3S.Controls.Add(Me.cbxSc35)
        Me.pnlID3S.Controls.Add(Me.cbxSc34)
        Me.pnlID3S.Controls.Add(Me.cbxSc33)
        Me.pnlID3S.Controls.Add(Me.cbxSc32)
        Me.pnlID3S.Controls.Add(Me.cbxSc31)
        Me.pnlID3S.Location = New System.Drawing.Point(278, 134)
        Me.pnlID3S.Name = "pnlID3S"
        Me.pnlID3S.Size = New System.Drawing.Size(283, 25)
        Me.pnlID3S.TabIndex = 46
        '
        'pbxSC3
        '
        Me.pbxSC3.Location = New System.Drawing.Point(16, 3)
        Me.pbxSC3.Name = "pbxSC3"
        Me.pbxSC3.Size = New System.Drawing.Size(14, 14)
        Me.pbxSC3.TabIndex = 10
        Me.pbxSC3.TabStop = False
        '
        'cbxSc36
        '
        Me.cbxSc36.AutoSize = True
        Me.cbxSc36.Location = New System.Drawing.Point(197, 3)
        Me.cbxSc36.Name = "cbxSc36"
        Me.cbxSc36.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc36.TabIndex = 6
        Me.cbxSc36.UseVisualStyleBackColor = True
        '
        'cbxSc35
        '
        Me.cbxSc35.AutoSize = True
        Me.cbxSc35.Location = New System.Drawing.Point(167, 3)
        Me.cbxSc35.Name = "cbxSc35"
        Me.cbxSc35.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc35.TabIndex = 5
        Me.cbxSc35.UseVisualStyleBackColor = True
        '
        'cbxSc34
        '
        Me.cbxSc34.AutoSize = True
        Me.cbxSc34.Location = New System.Drawing.Point(137, 3)
        Me.cbxSc34.Name = "cbxSc34"
        Me.cbxSc34.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc34.TabIndex = 4
        Me.cbxSc34.UseVisualStyleBackColor = True
        '
        'cbxSc33
        '
        Me.cbxSc33.AutoSize = True
        Me.cbxSc33.Location = New System.Drawing.Point(107, 3)
        Me.cbxSc33.Name = "cbxSc33"
        Me.cbxSc33.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc33.TabIndex = 3
        Me.cbxSc33.UseVisualStyleBackColor = True
        '
        'cbxSc32
        '
        Me.cbxSc32.AutoSize = True
        Me.cbxSc32.Location = New System.Drawing.Point(77, 3)
        Me.cbxSc32.Name = "cbxSc32"
        Me.cbxSc32.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc32.TabIndex = 2
        Me.cbxSc32.UseVisualStyleBackColor = True
        '
        'cbxSc31
        '
        Me.cbxSc31.AutoSize = True
        Me.cbxSc31.Location = New System.Drawing.Point(48, 3)
        Me.cbxSc31.Name = "cbxSc31"
        Me.cbxSc31.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc31.TabIndex = 1
        Me.cbxSc31.UseVisualStyleBackColor = True
        '
        'lblSc8
        '
        Me.lblSc8.AutoSize = True
        Me.lblSc8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSc8.Location = New System.Drawing.Point(246, 5)
        Me.lblSc8.Name = "lblSc8"
        Me.lblSc8.Size = New System.Drawing.Size(12, 12)
        Me.lblSc8.TabIndex = 15
        Me.lblSc8.Text = "8"
        '
        'lblSc6
        '
        Me.lblSc6.AutoSize = True
        Me.lblSc6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSc6.Location = New System.Drawing.Point(187, 5)
        Me.lblSc6.Name = "lblSc6"
        Me.lblSc6.Size = New System.Drawing.Size(12, 12)
        Me.lblSc6.TabIndex = 11
        Me.lblSc6.Text = "6"
        '
        'pnlID4S
        '
        Me.pnlID4S.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID4S.Controls.Add(Me.pbxSC4)
        Me.pnlID4S.Controls.Add(Me.cbxSc48)
        Me.pnlID4S.Controls.Add(Me.cbxSc47)
        Me.pnlID4S.Controls.Add(Me.cbxSc46)
        Me.pnlID4S.Controls.Add(Me.cbxSc45)
        Me.pnlID4S.Controls.Add(Me.cbxSc44)
        Me.pnlID4S.Controls.Add(Me.cbxSc43)
        Me.pnlID4S.Controls.Add(Me.cbxSc42)
        Me.pnlID4S.Controls.Add(Me.cbxSc41)
        Me.pnlID4S.Location = New System.Drawing.Point(278, 160)
        Me.pnlID4S.Name = "pnlID4S"
        Me.pnlID4S.Size = New System.Drawing.Size(283, 25)
        Me.pnlID4S.TabIndex = 48
        '
        'pbxSC4
        '
        Me.pbxSC4.Location = New System.Drawing.Point(16, 3)
        Me.pbxSC4.Name = "pbxSC4"
        Me.pbxSC4.Size = New System.Drawing.Size(14, 14)
        Me.pbxSC4.TabIndex = 10
        Me.pbxSC4.TabStop = False
        '
        'cbxSc48
        '
        Me.cbxSc48.AutoSize = True
        Me.cbxSc48.Location = New System.Drawing.Point(257, 3)
        Me.cbxSc48.Name = "cbxSc48"
        Me.cbxSc48.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc48.TabIndex = 8
        Me.cbxSc48.UseVisualStyleBackColor = True
        '
        'cbxSc47
        '
        Me.cbxSc47.AutoSize = True
        Me.cbxSc47.Location = New System.Drawing.Point(227, 3)
        Me.cbxSc47.Name = "cbxSc47"
        Me.cbxSc47.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc47.TabIndex = 7
        Me.cbxSc47.UseVisualStyleBackColor = True
        '
        'cbxSc46
        '
        Me.cbxSc46.AutoSize = True
        Me.cbxSc46.Location = New System.Drawing.Point(197, 3)
        Me.cbxSc46.Name = "cbxSc46"
        Me.cbxSc46.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc46.TabIndex = 6
        Me.cbxSc46.UseVisualStyleBackColor = True
        '
        'cbxSc45
        '
        Me.cbxSc45.AutoSize = True
        Me.cbxSc45.Location = New System.Drawing.Point(167, 3)
        Me.cbxSc45.Name = "cbxSc45"
        Me.cbxSc45.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc45.TabIndex = 5
        Me.cbxSc45.UseVisualStyleBackColor = True
        '
        'cbxSc44
        '
        Me.cbxSc44.AutoSize = True
        Me.cbxSc44.Location = New System.Drawing.Point(137, 3)
        Me.cbxSc44.Name = "cbxSc44"
        Me.cbxSc44.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc44.TabIndex = 4
        Me.cbxSc44.UseVisualStyleBackColor = True
        '
        'cbxSc43
        '
        Me.cbxSc43.AutoSize = True
        Me.cbxSc43.Location = New System.Drawing.Point(107, 3)
        Me.cbxSc43.Name = "cbxSc43"
        Me.cbxSc43.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc43.TabIndex = 3
        Me.cbxSc43.UseVisualStyleBackColor = True
        '
        'cbxSc42
        '
        Me.cbxSc42.AutoSize = True
        Me.cbxSc42.Location = New System.Drawing.Point(77, 3)
        Me.cbxSc42.Name = "cbxSc42"
        Me.cbxSc42.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc42.TabIndex = 2
        Me.cbxSc42.UseVisualStyleBackColor = True
        '
        'cbxSc41
        '
        Me.cbxSc41.AutoSize = True
        Me.cbxSc41.Location = New System.Drawing.Point(48, 3)
        Me.cbxSc41.Name = "cbxSc41"
        Me.cbxSc41.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc41.TabIndex = 1
        Me.cbxSc41.UseVisualStyleBackColor = True
        '
        'lblSc5
        '
        Me.lblSc5.AutoSize = True
        Me.lblSc5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSc5.Location = New System.Drawing.Point(157, 5)
        Me.lblSc5.Name = "lblSc5"
        Me.lblSc5.Size = New System.Drawing.Size(12, 12)
        Me.lblSc5.TabIndex = 9
        Me.lblSc5.Text = "5"
        '
        'lblSc4
        '
        Me.lblSc4.AutoSize = True
        Me.lblSc4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSc4.Location = New System.Drawing.Point(127, 5)
        Me.lblSc4.Name = "lblSc4"
        Me.lblSc4.Size = New System.Drawing.Size(12, 12)
        Me.lblSc4.TabIndex = 7
        Me.lblSc4.Text = "4"
        '
        'lblSc3
        '
        Me.lblSc3.AutoSize = True
        Me.lblSc3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSc3.Location = New System.Drawing.Point(97, 5)
        Me.lblSc3.Name = "lblSc3"
        Me.lblSc3.Size = New System.Drawing.Size(12, 12)
        Me.lblSc3.TabIndex = 5
        Me.lblSc3.Text = "3"
        '
        'cbxSc24
        '
        Me.cbxSc24.AutoSize = True
        Me.cbxSc24.Location = New System.Drawing.Point(137, 3)
        Me.cbxSc24.Name = "cbxSc24"
        Me.cbxSc24.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc24.TabIndex = 4
        Me.cbxSc24.UseVisualStyleBackColor = True
        '
        'cbxSc25
        '
        Me.cbxSc25.AutoSize = True
        Me.cbxSc25.Location = New System.Drawing.Point(167, 3)
        Me.cbxSc25.Name = "cbxSc25"
        Me.cbxSc25.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc25.TabIndex = 5
        Me.cbxSc25.UseVisualStyleBackColor = True
        '
        'cbxSc28
        '
        Me.cbxSc28.AutoSize = True
        Me.cbxSc28.Location = New System.Drawing.Point(257, 3)
        Me.cbxSc28.Name = "cbxSc28"
        Me.cbxSc28.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc28.TabIndex = 8
        Me.cbxSc28.UseVisualStyleBackColor = True
        '
        'cbxSc27
        '
        Me.cbxSc27.AutoSize = True
        Me.cbxSc27.Location = New System.Drawing.Point(227, 3)
        Me.cbxSc27.Name = "cbxSc27"
        Me.cbxSc27.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc27.TabIndex = 7
        Me.cbxSc27.UseVisualStyleBackColor = True
        '
        'cbxSc26
        '
        Me.cbxSc26.AutoSize = True
        Me.cbxSc26.Location = New System.Drawing.Point(197, 3)
        Me.cbxSc26.Name = "cbxSc26"
        Me.cbxSc26.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc26.TabIndex = 6
        Me.cbxSc26.UseVisualStyleBackColor = True
        '
        'pnlID2S
        '
        Me.pnlID2S.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID2S.Controls.Add(Me.pbxSC2)
        Me.pnlID2S.Controls.Add(Me.cbxSc28)
        Me.pnlID2S.Controls.Add(Me.cbxSc27)
        Me.pnlID2S.Controls.Add(Me.cbxSc26)
        Me.pnlID2S.Controls.Add(Me.cbxSc25)
        Me.pnlID2S.Controls.Add(Me.cbxSc24)
        Me.pnlID2S.Controls.Add(Me.cbxSc23)
        Me.pnlID2S.Controls.Add(Me.cbxSc22)
        Me.pnlID2S.Controls.Add(Me.cbxSc21)
        Me.pnlID2S.Location = New System.Drawing.Point(278, 108)
        Me.pnlID2S.Name = "pnlID2S"
        Me.pnlID2S.Size = New System.Drawing.Size(283, 25)
        Me.pnlID2S.TabIndex = 44
        '
        'pbxSC2
        '
        Me.pbxSC2.Location = New System.Drawing.Point(16, 3)
        Me.pbxSC2.Name = "pbxSC2"
        Me.pbxSC2.Size = New System.Drawing.Size(14, 14)
        Me.pbxSC2.TabIndex = 10
        Me.pbxSC2.TabStop = False
        '
        'lblSc2
        '
        Me.lblSc2.AutoSize = True
        Me.lblSc2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSc2.Location = New System.Drawing.Point(67, 5)
        Me.lblSc2.Name = "lblSc2"
        Me.lblSc2.Size = New System.Drawing.Size(12, 12)
        Me.lblSc2.TabIndex = 9
        Me.lblSc2.Text = "2"
        '
        'pnlTitle
        '
        Me.pnlTitle.BackColor = System.Drawing.Color.DarkGray
        Me.pnlTitle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlTitle.Controls.Add(Me.cbxScr8)
        Me.pnlTitle.Controls.Add(Me.lblSc8)
        Me.pnlTitle.Controls.Add(Me.cbxScr7)
        Me.pnlTitle.Controls.Add(Me.lblSc7)
        Me.pnlTitle.Controls.Add(Me.cbxScr6)
        Me.pnlTitle.Controls.Add(Me.lblSc6)
        Me.pnlTitle.Controls.Add(Me.cbxScr5)
        Me.pnlTitle.Controls.Add(Me.lblSc5)
        Me.pnlTitle.Controls.Add(Me.cbxScr4)
        Me.pnlTitle.Controls.Add(Me.lblSc4)
        Me.pnlTitle.Controls.Add(Me.cbxScr3)
        Me.pnlTitle.Controls.Add(Me.lblSc3)
        Me.pnlTitle.Controls.Add(Me.cbxScr2)
        Me.pnlTitle.Controls.Add(Me.lblSc2)
        Me.pnlTitle.Controls.Add(Me.cbxScr1)
        Me.pnlTitle.Controls.Add(Me.lblSc1)
        Me.pnlTitle.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.pnlTitle.Location = New System.Drawing.Point(278, 57)
        Me.pnlTitle.Name = "pnlTitle"
        Me.pnlTitle.Size = New System.Drawing.Size(283, 25)
        Me.pnlTitle.TabIndex = 40
        '
        'lblSc1
        '
        Me.lblSc1.AutoSize = True
        Me.lblSc1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSc1.Location = New System.Drawing.Point(-2, 5)
        Me.lblSc1.Name = "lblSc1"
        Me.lblSc1.Size = New System.Drawing.Size(54, 12)
        Me.lblSc1.TabIndex = 0
        Me.lblSc1.Text = "ｽｸﾘﾌﾟﾄ1"
        '
        'cbxSc68
        '
        Me.cbxSc68.AutoSize = True
        Me.cbxSc68.Location = New System.Drawing.Point(257, 3)
        Me.cbxSc68.Name = "cbxSc68"
        Me.cbxSc68.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc68.TabIndex = 8
        Me.cbxSc68.UseVisualStyleBackColor = True
        '
        'cbxSc67
        '
        Me.cbxSc67.AutoSize = True
        Me.cbxSc67.Location = New System.Drawing.Point(227, 3)
        Me.cbxSc67.Name = "cbxSc67"
        Me.cbxSc67.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc67.TabIndex = 7
        Me.cbxSc67.UseVisualStyleBackColor = True
        '
        'cbxSc66
        '
        Me.cbxSc66.AutoSize = True
        Me.cbxSc66.Location = New System.Drawing.Point(197, 3)
        Me.cbxSc66.Name = "cbxSc66"
        Me.cbxSc66.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc66.TabIndex = 6
        Me.cbxSc66.UseVisualStyleBackColor = True
        '
        'cbxSc65
        '
        Me.cbxSc65.AutoSize = True
        Me.cbxSc65.Location = New System.Drawing.Point(167, 3)
        Me.cbxSc65.Name = "cbxSc65"
        Me.cbxSc65.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc65.TabIndex = 5
        Me.cbxSc65.UseVisualStyleBackColor = True
        '
        'cbxSc64
        '
        Me.cbxSc64.AutoSize = True
        Me.cbxSc64.Location = New System.Drawing.Point(137, 3)
        Me.cbxSc64.Name = "cbxSc64"
        Me.cbxSc64.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc64.TabIndex = 4
        Me.cbxSc64.UseVisualStyleBackColor = True
        '
        'cbxSc63
        '
        Me.cbxSc63.AutoSize = True
        Me.cbxSc63.Location = New System.Drawing.Point(107, 3)
        Me.cbxSc63.Name = "cbxSc63"
        Me.cbxSc63.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc63.TabIndex = 3
        Me.cbxSc63.UseVisualStyleBackColor = True
        '
        'cbxSc62
        '
        Me.cbxSc62.AutoSize = True
        Me.cbxSc62.Location = New System.Drawing.Point(77, 3)
        Me.cbxSc62.Name = "cbxSc62"
        Me.cbxSc62.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc62.TabIndex = 2
        Me.cbxSc62.UseVisualStyleBackColor = True
        '
        'cbxSc74
        '
        Me.cbxSc74.AutoSize = True
        Me.cbxSc74.Location = New System.Drawing.Point(137, 3)
        Me.cbxSc74.Name = "cbxSc74"
        Me.cbxSc74.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc74.TabIndex = 4
        Me.cbxSc74.UseVisualStyleBackColor = True
        '
        'cbxSc73
        '
        Me.cbxSc73.AutoSize = True
        Me.cbxSc73.Location = New System.Drawing.Point(107, 3)
        Me.cbxSc73.Name = "cbxSc73"
        Me.cbxSc73.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc73.TabIndex = 3
        Me.cbxSc73.UseVisualStyleBackColor = True
        '
        'cbxSc72
        '
        Me.cbxSc72.AutoSize = True
        Me.cbxSc72.Location = New System.Drawing.Point(77, 3)
        Me.cbxSc72.Name = "cbxSc72"
        Me.cbxSc72.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc72.TabIndex = 2
        Me.cbxSc72.UseVisualStyleBackColor = True
        '
        'cbxSc71
        '
        Me.cbxSc71.AutoSize = True
        Me.cbxSc71.Location = New System.Drawing.Point(48, 3)
        Me.cbxSc71.Name = "cbxSc71"
        Me.cbxSc71.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc71.TabIndex = 1
        Me.cbxSc71.UseVisualStyleBackColor = True
        '
        'cbxSc61
        '
        Me.cbxSc61.AutoSize = True
        Me.cbxSc61.Location = New System.Drawing.Point(48, 3)
        Me.cbxSc61.Name = "cbxSc61"
        Me.cbxSc61.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc61.TabIndex = 1
        Me.cbxSc61.UseVisualStyleBackColor = True
        '
        'pnlID8S
        '
        Me.pnlID8S.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID8S.Controls.Add(Me.pbxSC8)
        Me.pnlID8S.Controls.Add(Me.cbxSc88)
        Me.pnlID8S.Controls.Add(Me.cbxSc87)
        Me.pnlID8S.Controls.Add(Me.cbxSc86)
        Me.pnlID8S.Controls.Add(Me.cbxSc85)
        Me.pnlID8S.Controls.Add(Me.cbxSc84)
        Me.pnlID8S.Controls.Add(Me.cbxSc83)
        Me.pnlID8S.Controls.Add(Me.cbxSc82)
        Me.pnlID8S.Controls.Add(Me.cbxSc81)
        Me.pnlID8S.Location = New System.Drawing.Point(278, 264)
        Me.pnlID8S.Name = "pnlID8S"
        Me.pnlID8S.Size = New System.Drawing.Size(283, 25)
        Me.pnlID8S.TabIndex = 57
        '
        'pbxSC8
        '
        Me.pbxSC8.Location = New System.Drawing.Point(16, 3)
        Me.pbxSC8.Name = "pbxSC8"
        Me.pbxSC8.Size = New System.Drawing.Size(14, 14)
        Me.pbxSC8.TabIndex = 10
        Me.pbxSC8.TabStop = False
        '
        'cbxSc88
        '
        Me.cbxSc88.AutoSize = True
        Me.cbxSc88.Location = New System.Drawing.Point(257, 3)
        Me.cbxSc88.Name = "cbxSc88"
        Me.cbxSc88.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc88.TabIndex = 8
        Me.cbxSc88.UseVisualStyleBackColor = True
        '
        'cbxSc87
        '
        Me.cbxSc87.AutoSize = True
        Me.cbxSc87.Location = New System.Drawing.Point(227, 3)
        Me.cbxSc87.Name = "cbxSc87"
        Me.cbxSc87.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc87.TabIndex = 7
        Me.cbxSc87.UseVisualStyleBackColor = True
        '
        'cbxSc86
        '
        Me.cbxSc86.AutoSize = True
        Me.cbxSc86.Location = New System.Drawing.Point(197, 3)
        Me.cbxSc86.Name = "cbxSc86"
        Me.cbxSc86.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc86.TabIndex = 6
        Me.cbxSc86.UseVisualStyleBackColor = True
        '
        'cbxSc85
        '
        Me.cbxSc85.AutoSize = True
        Me.cbxSc85.Location = New System.Drawing.Point(167, 3)
        Me.cbxSc85.Name = "cbxSc85"
        Me.cbxSc85.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc85.TabIndex = 5
        Me.cbxSc85.UseVisualStyleBackColor = True
        '
        'cbxSc84
        '
        Me.cbxSc84.AutoSize = True
        Me.cbxSc84.Location = New System.Drawing.Point(137, 3)
        Me.cbxSc84.Name = "cbxSc84"
        Me.cbxSc84.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc84.TabIndex = 4
        Me.cbxSc84.UseVisualStyleBackColor = True
        '
        'cbxSc83
        '
        Me.cbxSc83.AutoSize = True
        Me.cbxSc83.Location = New System.Drawing.Point(107, 3)
        Me.cbxSc83.Name = "cbxSc83"
        Me.cbxSc83.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc83.TabIndex = 3
        Me.cbxSc83.UseVisualStyleBackColor = True
        '
        'cbxSc82
        '
        Me.cbxSc82.AutoSize = True
        Me.cbxSc82.Location = New System.Drawing.Point(77, 3)
        Me.cbxSc82.Name = "cbxSc82"
        Me.cbxSc82.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc82.TabIndex = 2
        Me.cbxSc82.UseVisualStyleBackColor = True
        '
        'cbxSc75
        '
        Me.cbxSc75.AutoSize = True
        Me.cbxSc75.Location = New System.Drawing.Point(167, 3)
        Me.cbxSc75.Name = "cbxSc75"
        Me.cbxSc75.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc75.TabIndex = 5
        Me.cbxSc75.UseVisualStyleBackColor = True
        '
        'cbxSc76
        '
        Me.cbxSc76.AutoSize = True
        Me.cbxSc76.Location = New System.Drawing.Point(197, 3)
        Me.cbxSc76.Name = "cbxSc76"
        Me.cbxSc76.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc76.TabIndex = 6
        Me.cbxSc76.UseVisualStyleBackColor = True
        '
        'cbxSc56
        '
        Me.cbxSc56.AutoSize = True
        Me.cbxSc56.Location = New System.Drawing.Point(197, 3)
        Me.cbxSc56.Name = "cbxSc56"
        Me.cbxSc56.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc56.TabIndex = 6
        Me.cbxSc56.UseVisualStyleBackColor = True
        '
        'cbxSc57
        '
        Me.cbxSc57.AutoSize = True
        Me.cbxSc57.Location = New System.Drawing.Point(227, 3)
        Me.cbxSc57.Name = "cbxSc57"
        Me.cbxSc57.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc57.TabIndex = 7
        Me.cbxSc57.UseVisualStyleBackColor = True
        '
        'cbxSc58
        '
        Me.cbxSc58.AutoSize = True
        Me.cbxSc58.Location = New System.Drawing.Point(257, 3)
        Me.cbxSc58.Name = "cbxSc58"
        Me.cbxSc58.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc58.TabIndex = 8
        Me.cbxSc58.UseVisualStyleBackColor = True
        '
        'pnlID5S
        '
        Me.pnlID5S.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID5S.Controls.Add(Me.pbxSC5)
        Me.pnlID5S.Controls.Add(Me.cbxSc58)
        Me.pnlID5S.Controls.Add(Me.cbxSc57)
        Me.pnlID5S.Controls.Add(Me.cbxSc56)
        Me.pnlID5S.Controls.Add(Me.cbxSc55)
        Me.pnlID5S.Controls.Add(Me.cbxSc54)
        Me.pnlID5S.Controls.Add(Me.cbxSc53)
        Me.pnlID5S.Controls.Add(Me.cbxSc52)
        Me.pnlID5S.Controls.Add(Me.cbxSc51)
        Me.pnlID5S.Location = New System.Drawing.Point(278, 186)
        Me.pnlID5S.Name = "pnlID5S"
        Me.pnlID5S.Size = New System.Drawing.Size(283, 25)
        Me.pnlID5S.TabIndex = 50
        '
        'pbxSC5
        '
        Me.pbxSC5.Location = New System.Drawing.Point(16, 3)
        Me.pbxSC5.Name = "pbxSC5"
        Me.pbxSC5.Size = New System.Drawing.Size(14, 14)
        Me.pbxSC5.TabIndex = 10
        Me.pbxSC5.TabStop = False
        '
        'cbxSc55
        '
        Me.cbxSc55.AutoSize = True
        Me.cbxSc55.Location = New System.Drawing.Point(167, 3)
        Me.cbxSc55.Name = "cbxSc55"
        Me.cbxSc55.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc55.TabIndex = 5
        Me.cbxSc55.UseVisualStyleBackColor = True
        '
        'cbxSc54
        '
        Me.cbxSc54.AutoSize = True
        Me.cbxSc54.Location = New System.Drawing.Point(137, 3)
        Me.cbxSc54.Name = "cbxSc54"
        Me.cbxSc54.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc54.TabIndex = 4
        Me.cbxSc54.UseVisualStyleBackColor = True
        '
        'cbxSc53
        '
        Me.cbxSc53.AutoSize = True
        Me.cbxSc53.Location = New System.Drawing.Point(107, 3)
        Me.cbxSc53.Name = "cbxSc53"
        Me.cbxSc53.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc53.TabIndex = 3
        Me.cbxSc53.UseVisualStyleBackColor = True
        '
        'cbxSc52
        '
        Me.cbxSc52.AutoSize = True
        Me.cbxSc52.Location = New System.Drawing.Point(77, 3)
        Me.cbxSc52.Name = "cbxSc52"
        Me.cbxSc52.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc52.TabIndex = 2
        Me.cbxSc52.UseVisualStyleBackColor = True
        '
        'cbxSc51
        '
        Me.cbxSc51.AutoSize = True
        Me.cbxSc51.Location = New System.Drawing.Point(48, 3)
        Me.cbxSc51.Name = "cbxSc51"
        Me.cbxSc51.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc51.TabIndex = 1
        Me.cbxSc51.UseVisualStyleBackColor = True
        '
        'pnlID7S
        '
        Me.pnlID7S.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID7S.Controls.Add(Me.pbxSC7)
        Me.pnlID7S.Controls.Add(Me.cbxSc78)
        Me.pnlID7S.Controls.Add(Me.cbxSc77)
        Me.pnlID7S.Controls.Add(Me.cbxSc76)
        Me.pnlID7S.Controls.Add(Me.cbxSc75)
        Me.pnlID7S.Controls.Add(Me.cbxSc74)
        Me.pnlID7S.Controls.Add(Me.cbxSc73)
        Me.pnlID7S.Controls.Add(Me.cbxSc72)
        Me.pnlID7S.Controls.Add(Me.cbxSc71)
        Me.pnlID7S.Location = New System.Drawing.Point(278, 238)
        Me.pnlID7S.Name = "pnlID7S"
        Me.pnlID7S.Size = New System.Drawing.Size(283, 25)
        Me.pnlID7S.TabIndex = 54
        '
        'pbxSC7
        '
        Me.pbxSC7.Location = New System.Drawing.Point(16, 3)
        Me.pbxSC7.Name = "pbxSC7"
        Me.pbxSC7.Size = New System.Drawing.Size(14, 14)
        Me.pbxSC7.TabIndex = 10
        Me.pbxSC7.TabStop = False
        '
        'cbxSc78
        '
        Me.cbxSc78.AutoSize = True
        Me.cbxSc78.Location = New System.Drawing.Point(257, 3)
        Me.cbxSc78.Name = "cbxSc78"
        Me.cbxSc78.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc78.TabIndex = 8
        Me.cbxSc78.UseVisualStyleBackColor = True
        '
        'cbxSc77
        '
        Me.cbxSc77.AutoSize = True
        Me.cbxSc77.Location = New System.Drawing.Point(227, 3)
        Me.cbxSc77.Name = "cbxSc77"
        Me.cbxSc77.Size = New System.Drawing.Size(15, 14)
        Me.cbxSc77.TabIndex = 7
        Me.cbxSc77.UseVisualStyleBackColor = True
        '
        'pnlID6S
        '
        Me.pnlID6S.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID6S.Controls.Add(Me.pbxSC6)
        Me.pnlID6S.Controls.Add(Me.cbxSc68)
        Me.pnlID6S.Controls.Add(Me.cbxSc67)
        Me.pnlID6S.Controls.Add(Me.cbxSc66)
        Me.pnlID6S.Controls.Add(Me.cbxSc65)
        Me.pnlID6S.Controls.Add(Me.cbxSc64)
        Me.pnlID6S.Controls.Add(Me.cbxSc63)
        Me.pnlID6S.Controls.Add(Me.cbxSc62)
        Me.pnlID6S.Controls.Add(Me.cbxSc61)
        Me.pnlID6S.Location = New System.Drawing.Point(278, 212)
        Me.pnlID6S.Name = "pnlID6S"
        Me.pnlID6S.Size = New System.Drawing.Size(283, 25)
        Me.pnlID6S.TabIndex = 52
        '
        'pbxSC6
        '
        Me.pbxSC6.Location = New System.Drawing.Point(16, 3)
        Me.pbxSC6.Name = "pbxSC6"
        Me.pbxSC6.Size = New System.Drawing.Size(14, 14)
        Me.pbxSC6.TabIndex = 10
        Me.pbxSC6.TabStop = False
        '
        'tmFileInterval
        '
        Me.tmFileInterval.Interval = 500
        '
        'pnlConfigTitle
        '
        Me.pnlConfigTitle.BackColor = System.Drawing.Color.DarkGray
        Me.pnlConfigTitle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlConfigTitle.Controls.Add(Me.cbxMC)
        Me.pnlConfigTitle.Controls.Add(Me.lblMotorConfig)
        Me.pnlConfigTitle.Controls.Add(Me.cbxBC)
        Me.pnlConfigTitle.Controls.Add(Me.lblBasicConfig)
        Me.pnlConfigTitle.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.pnlConfigTitle.Location = New System.Drawing.Point(93, 57)
        Me.pnlConfigTitle.Name = "pnlConfigTitle"
        Me.pnlConfigTitle.Size = New System.Drawing.Size(183, 25)
        Me.pnlConfigTitle.TabIndex = 77
        '
        'lblMotorConfig
        '
        Me.lblMotorConfig.AutoSize = True
        Me.lblMotorConfig.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMotorConfig.Location = New System.Drawing.Point(79, 5)
        Me.lblMotorConfig.Name = "lblMotorConfig"
        Me.lblMotorConfig.Size = New System.Drawing.Size(81, 11)
        Me.lblMotorConfig.TabIndex = 1
        Me.lblMotorConfig.Text = "モータ初期設定"
        '
        'lblBasicConfig
        '
        Me.lblBasicConfig.AutoSize = True
        Me.lblBasicConfig.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBasicConfig.Location = New System.Drawing.Point(-1, 5)
        Me.lblBasicConfig.Name = "lblBasicConfig"
        Me.lblBasicConfig.Size = New System.Drawing.Size(53, 11)
        Me.lblBasicConfig.TabIndex = 0
        Me.lblBasicConfig.Text = "基本設定"
        '
        'pnlAll
        '
        Me.pnlAll.BackColor = System.Drawing.Color.DarkGray
        Me.pnlAll.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlAll.Controls.Add(Me.cbxAll)
        Me.pnlAll.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.pnlAll.Location = New System.Drawing.Point(13, 57)
        Me.pnlAll.Name = "pnlAll"
        Me.pnlAll.Size = New System.Drawing.Size(80, 25)
        Me.pnlAll.TabIndex = 78
        '
        'pnlID1C
        '
        Me.pnlID1C.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID1C.Controls.Add(Me.pbxMC1)
        Me.pnlID1C.Controls.Add(Me.pbxBC1)
        Me.pnlID1C.Controls.Add(Me.cbxMC1)
        Me.pnlID1C.Controls.Add(Me.cbxBC1)
        Me.pnlID1C.Location = New System.Drawing.Point(93, 83)
        Me.pnlID1C.Name = "pnlID1C"
        Me.pnlID1C.Size = New System.Drawing.Size(183, 25)
        Me.pnlID1C.TabIndex = 79
        '
        'pbxMC1
        '
        Me.pbxMC1.Location = New System.Drawing.Point(111, 3)
        Me.pbxMC1.Name = "pbxMC1"
        Me.pbxMC1.Size = New System.Drawing.Size(14, 14)
        Me.pbxMC1.TabIndex = 5
        Me.pbxMC1.TabStop = False
        '
        'pbxBC1
        '
        Me.pbxBC1.Location = New System.Drawing.Point(19, 3)
        Me.pbxBC1.Name = "pbxBC1"
        Me.pbxBC1.Size = New System.Drawing.Size(14, 14)
        Me.pbxBC1.TabIndex = 4
        Me.pbxBC1.TabStop = False
        '
        'cbxMC1
        '
        Me.cbxMC1.AutoSize = True
        Me.cbxMC1.BackColor = System.Drawing.SystemColors.Control
        Me.cbxMC1.Location = New System.Drawing.Point(142, 3)
        Me.cbxMC1.Name = "cbxMC1"
        Me.cbxMC1.Size = New System.Drawing.Size(15, 14)
        Me.cbxMC1.TabIndex = 2
        Me.cbxMC1.UseVisualStyleBackColor = False
        '
        'pnlID1
        '
        Me.pnlID1.BackColor = System.Drawing.Color.DarkGray
        Me.pnlID1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID1.Controls.Add(Me.cbxID1)
        Me.pnlID1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.pnlID1.Location = New System.Drawing.Point(12, 83)
        Me.pnlID1.Name = "pnlID1"
        Me.pnlID1.Size = New System.Drawing.Size(80, 25)
        Me.pnlID1.TabIndex = 80
        '
        'pnlID2
        '
        Me.pnlID2.BackColor = System.Drawing.Color.DarkGray
        Me.pnlID2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID2.Controls.Add(Me.cbxID2)
        Me.pnlID2.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.pnlID2.Location = New System.Drawing.Point(12, 108)
        Me.pnlID2.Name = "pnlID2"
        Me.pnlID2.Size = New System.Drawing.Size(80, 25)
        Me.pnlID2.TabIndex = 81
        '
        'pnlID3
        '
        Me.pnlID3.BackColor = System.Drawing.Color.DarkGray
        Me.pnlID3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID3.Controls.Add(Me.cbxID3)
        Me.pnlID3.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.pnlID3.Location = New System.Drawing.Point(12, 134)
        Me.pnlID3.Name = "pnlID3"
        Me.pnlID3.Size = New System.Drawing.Size(80, 25)
        Me.pnlID3.TabIndex = 82
        '
        'pnlID4
        '
        Me.pnlID4.BackColor = System.Drawing.Color.DarkGray
        Me.pnlID4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID4.Controls.Add(Me.cbxID4)
        Me.pnlID4.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.pnlID4.Location = New System.Drawing.Point(12, 160)
        Me.pnlID4.Name = "pnlID4"
        Me.pnlID4.Size = New System.Drawing.Size(80, 25)
        Me.pnlID4.TabIndex = 83
        '
        'pnlID5
        '
        Me.pnlID5.BackColor = System.Drawing.Color.DarkGray
        Me.pnlID5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID5.Controls.Add(Me.cbxID5)
        Me.pnlID5.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.pnlID5.Location = New System.Drawing.Point(12, 186)
        Me.pnlID5.Name = "pnlID5"
        Me.pnlID5.Size = New System.Drawing.Size(80, 25)
        Me.pnlID5.TabIndex = 84
        '
        'pnlID6
        '
        Me.pnlID6.BackColor = System.Drawing.Color.DarkGray
        Me.pnlID6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID6.Controls.Add(Me.cbxID6)
        Me.pnlID6.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.pnlID6.Location = New System.Drawing.Point(12, 212)
        Me.pnlID6.Name = "pnlID6"
        Me.pnlID6.Size = New System.Drawing.Size(80, 25)
        Me.pnlID6.TabIndex = 85
        '
        'pnlID7
        '
        Me.pnlID7.BackColor = System.Drawing.Color.DarkGray
        Me.pnlID7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID7.Controls.Add(Me.cbxID7)
        Me.pnlID7.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.pnlID7.Location = New System.Drawing.Point(12, 238)
        Me.pnlID7.Name = "pnlID7"
        Me.pnlID7.Size = New System.Drawing.Size(80, 25)
        Me.pnlID7.TabIndex = 86
        '
        'pnlID8
        '
        Me.pnlID8.BackColor = System.Drawing.Color.DarkGray
        Me.pnlID8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID8.Controls.Add(Me.cbxID8)
        Me.pnlID8.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.pnlID8.Location = New System.Drawing.Point(12, 264)
        Me.pnlID8.Name = "pnlID8"
        Me.pnlID8.Size = New System.Drawing.Size(80, 25)
        Me.pnlID8.TabIndex = 87
        '
        'pnlID9
        '
        Me.pnlID9.BackColor = System.Drawing.Color.DarkGray
        Me.pnlID9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID9.Controls.Add(Me.cbxID9)
        Me.pnlID9.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.pnlID9.Location = New System.Drawing.Point(12, 290)
        Me.pnlID9.Name = "pnlID9"
        Me.pnlID9.Size = New System.Drawing.Size(80, 25)
        Me.pnlID9.TabIndex = 88
        '
        'pnlIDA
        '
        Me.pnlIDA.BackColor = System.Drawing.Color.DarkGray
        Me.pnlIDA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlIDA.Controls.Add(Me.cbxIDA)
        Me.pnlIDA.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.pnlIDA.Location = New System.Drawing.Point(12, 316)
        Me.pnlIDA.Name = "pnlIDA"
        Me.pnlIDA.Size = New System.Drawing.Size(80, 25)
        Me.pnlIDA.TabIndex = 89
        '
        'pnlIDB
        '
        Me.pnlIDB.BackColor = System.Drawing.Color.DarkGray
        Me.pnlIDB.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlIDB.Controls.Add(Me.cbxIDB)
        Me.pnlIDB.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.pnlIDB.Location = New System.Drawing.Point(12, 342)
        Me.pnlIDB.Name = "pnlIDB"
        Me.pnlIDB.Size = New System.Drawing.Size(80, 25)
        Me.pnlIDB.TabIndex = 90
        '
        'pnlIDC
        '
        Me.pnlIDC.BackColor = System.Drawing.Color.DarkGray
        Me.pnlIDC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlIDC.Controls.Add(Me.cbxIDC)
        Me.pnlIDC.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.pnlIDC.Location = New System.Drawing.Point(12, 367)
        Me.pnlIDC.Name = "pnlIDC"
        Me.pnlIDC.Size = New System.Drawing.Size(80, 25)
        Me.pnlIDC.TabIndex = 91
        '
        'pnlIDD
        '
        Me.pnlIDD.BackColor = System.Drawing.Color.DarkGray
        Me.pnlIDD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlIDD.Controls.Add(Me.cbxIDD)
        Me.pnlIDD.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.pnlIDD.Location = New System.Drawing.Point(12, 394)
        Me.pnlIDD.Name = "pnlIDD"
        Me.pnlIDD.Size = New System.Drawing.Size(80, 25)
        Me.pnlIDD.TabIndex = 92
        '
        'pnlIDE
        '
        Me.pnlIDE.BackColor = System.Drawing.Color.DarkGray
        Me.pnlIDE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlIDE.Controls.Add(Me.cbxIDE)
        Me.pnlIDE.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.pnlIDE.Location = New System.Drawing.Point(12, 420)
        Me.pnlIDE.Name = "pnlIDE"
        Me.pnlIDE.Size = New System.Drawing.Size(80, 25)
        Me.pnlIDE.TabIndex = 93
        '
        'pnlID2C
        '
        Me.pnlID2C.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID2C.Controls.Add(Me.pbxMC2)
        Me.pnlID2C.Controls.Add(Me.pbxBC2)
        Me.pnlID2C.Controls.Add(Me.cbxMC2)
        Me.pnlID2C.Controls.Add(Me.cbxBC2)
        Me.pnlID2C.Location = New System.Drawing.Point(93, 108)
        Me.pnlID2C.Name = "pnlID2C"
        Me.pnlID2C.Size = New System.Drawing.Size(183, 25)
        Me.pnlID2C.TabIndex = 94
        '
        'pbxMC2
        '
        Me.pbxMC2.Location = New System.Drawing.Point(111, 3)
        Me.pbxMC2.Name = "pbxMC2"
        Me.pbxMC2.Size = New System.Drawing.Size(14, 14)
        Me.pbxMC2.TabIndex = 6
        Me.pbxMC2.TabStop = False
        '
        'pbxBC2
        '
        Me.pbxBC2.Location = New System.Drawing.Point(19, 3)
        Me.pbxBC2.Name = "pbxBC2"
        Me.pbxBC2.Size = New System.Drawing.Size(14, 14)
        Me.pbxBC2.TabIndex = 5
        Me.pbxBC2.TabStop = False
        '
        'cbxMC2
        '
        Me.cbxMC2.AutoSize = True
        Me.cbxMC2.BackColor = System.Drawing.SystemColors.Control
        Me.cbxMC2.Location = New System.Drawing.Point(142, 3)
        Me.cbxMC2.Name = "cbxMC2"
        Me.cbxMC2.Size = New System.Drawing.Size(15, 14)
        Me.cbxMC2.TabIndex = 2
        Me.cbxMC2.UseVisualStyleBackColor = False
        '
        'pnlID3C
        '
        Me.pnlID3C.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID3C.Controls.Add(Me.pbxMC3)
        Me.pnlID3C.Controls.Add(Me.pbxBC3)
        Me.pnlID3C.Controls.Add(Me.cbxMC3)
        Me.pnlID3C.Controls.Add(Me.cbxBC3)
        Me.pnlID3C.Location = New System.Drawing.Point(93, 134)
        Me.pnlID3C.Name = "pnlID3C"
        Me.pnlID3C.Size = New System.Drawing.Size(183, 25)
        Me.pnlID3C.TabIndex = 95
        '
        'pbxMC3
        '
        Me.pbxMC3.Location = New System.Drawing.Point(111, 3)
        Me.pbxMC3.Name = "pbxMC3"
        Me.pbxMC3.Size = New System.Drawing.Size(14, 14)
        Me.pbxMC3.TabIndex = 6
        Me.pbxMC3.TabStop = False
        '
        'pbxBC3
        '
        Me.pbxBC3.Location = New System.Drawing.Point(19, 3)
        Me.pbxBC3.Name = "pbxBC3"
        Me.pbxBC3.Size = New System.Drawing.Size(14, 14)
        Me.pbxBC3.TabIndex = 5
        Me.pbxBC3.TabStop = False
        '
        'cbxMC3
        '
        Me.cbxMC3.AutoSize = True
        Me.cbxMC3.BackColor = System.Drawing.SystemColors.Control
        Me.cbxMC3.Location = New System.Drawing.Point(142, 3)
        Me.cbxMC3.Name = "cbxMC3"
        Me.cbxMC3.Size = New System.Drawing.Size(15, 14)
        Me.cbxMC3.TabIndex = 2
        Me.cbxMC3.UseVisualStyleBackColor = False
        '
        'pnlID4C
        '
        Me.pnlID4C.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID4C.Controls.Add(Me.pbxMC4)
        Me.pnlID4C.Controls.Add(Me.pbxBC4)
        Me.pnlID4C.Controls.Add(Me.cbxMC4)
        Me.pnlID4C.Controls.Add(Me.cbxBC4)
        Me.pnlID4C.Location = New System.Drawing.Point(93, 160)
        Me.pnlID4C.Name = "pnlID4C"
        Me.pnlID4C.Size = New System.Drawing.Size(183, 25)
        Me.pnlID4C.TabIndex = 96
        '
        'pbxMC4
        '
        Me.pbxMC4.Location = New System.Drawing.Point(111, 3)
        Me.pbxMC4.Name = "pbxMC4"
        Me.pbxMC4.Size = New System.Drawing.Size(14, 14)
        Me.pbxMC4.TabIndex = 6
        Me.pbxMC4.TabStop = False
        '
        'pbxBC4
        '
        Me.pbxBC4.Location = New System.Drawing.Point(19, 3)
        Me.pbxBC4.Name = "pbxBC4"
        Me.pbxBC4.Size = New System.Drawing.Size(14, 14)
        Me.pbxBC4.TabIndex = 5
        Me.pbxBC4.TabStop = False
        '
        'cbxMC4
        '
        Me.cbxMC4.AutoSize = True
        Me.cbxMC4.BackColor = System.Drawing.SystemColors.Control
        Me.cbxMC4.Location = New System.Drawing.Point(142, 3)
        Me.cbxMC4.Name = "cbxMC4"
        Me.cbxMC4.Size = New System.Drawing.Size(15, 14)
        Me.cbxMC4.TabIndex = 2
        Me.cbxMC4.UseVisualStyleBackColor = False
        '
        'pnlID5C
        '
        Me.pnlID5C.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID5C.Controls.Add(Me.pbxMC5)
        Me.pnlID5C.Controls.Add(Me.pbxBC5)
        Me.pnlID5C.Controls.Add(Me.cbxMC5)
        Me.pnlID5C.Controls.Add(Me.cbxBC5)
        Me.pnlID5C.Location = New System.Drawing.Point(93, 186)
        Me.pnlID5C.Name = "pnlID5C"
        Me.pnlID5C.Size = New System.Drawing.Size(183, 25)
        Me.pnlID5C.TabIndex = 97
        '
        'pbxMC5
        '
        Me.pbxMC5.Location = New System.Drawing.Point(111, 3)
        Me.pbxMC5.Name = "pbxMC5"
        Me.pbxMC5.Size = New System.Drawing.Size(14, 14)
        Me.pbxMC5.TabIndex = 6
        Me.pbxMC5.TabStop = False
        '
        'pbxBC5
        '
        Me.pbxBC5.Location = New System.Drawing.Point(19, 3)
        Me.pbxBC5.Name = "pbxBC5"
        Me.pbxBC5.Size = New System.Drawing.Size(14, 14)
        Me.pbxBC5.TabIndex = 5
        Me.pbxBC5.TabStop = False
        '
        'cbxMC5
        '
        Me.cbxMC5.AutoSize = True
        Me.cbxMC5.BackColor = System.Drawing.SystemColors.Control
        Me.cbxMC5.Location = New System.Drawing.Point(142, 3)
        Me.cbxMC5.Name = "cbxMC5"
        Me.cbxMC5.Size = New System.Drawing.Size(15, 14)
        Me.cbxMC5.TabIndex = 2
        Me.cbxMC5.UseVisualStyleBackColor = False
        '
        'pnlID6C
        '
        Me.pnlID6C.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID6C.Controls.Add(Me.pbxMC6)
        Me.pnlID6C.Controls.Add(Me.pbxBC6)
        Me.pnlID6C.Controls.Add(Me.cbxMC6)
        Me.pnlID6C.Controls.Add(Me.cbxBC6)
        Me.pnlID6C.Location = New System.Drawing.Point(93, 212)
        Me.pnlID6C.Name = "pnlID6C"
        Me.pnlID6C.Size = New System.Drawing.Size(183, 25)
        Me.pnlID6C.TabIndex = 98
        '
        'pbxMC6
        '
        Me.pbxMC6.Location = New System.Drawing.Point(111, 3)
        Me.pbxMC6.Name = "pbxMC6"
        Me.pbxMC6.Size = New System.Drawing.Size(14, 14)
        Me.pbxMC6.TabIndex = 6
        Me.pbxMC6.TabStop = False
        '
        'pbxBC6
        '
        Me.pbxBC6.Location = New System.Drawing.Point(19, 3)
        Me.pbxBC6.Name = "pbxBC6"
        Me.pbxBC6.Size = New System.Drawing.Size(14, 14)
        Me.pbxBC6.TabIndex = 5
        Me.pbxBC6.TabStop = False
        '
        'cbxMC6
        '
        Me.cbxMC6.AutoSize = True
        Me.cbxMC6.BackColor = System.Drawing.SystemColors.Control
        Me.cbxMC6.Location = New System.Drawing.Point(142, 3)
        Me.cbxMC6.Name = "cbxMC6"
        Me.cbxMC6.Size = New System.Drawing.Size(15, 14)
        Me.cbxMC6.TabIndex = 2
        Me.cbxMC6.UseVisualStyleBackColor = False
        '
        'pnlID7C
        '
        Me.pnlID7C.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID7C.Controls.Add(Me.pbxMC7)
        Me.pnlID7C.Controls.Add(Me.pbxBC7)
        Me.pnlID7C.Controls.Add(Me.cbxMC7)
        Me.pnlID7C.Controls.Add(Me.cbxBC7)
        Me.pnlID7C.Location = New System.Drawing.Point(93, 238)
        Me.pnlID7C.Name = "pnlID7C"
        Me.pnlID7C.Size = New System.Drawing.Size(183, 25)
        Me.pnlID7C.TabIndex = 99
        '
        'pbxMC7
        '
        Me.pbxMC7.Location = New System.Drawing.Point(111, 3)
        Me.pbxMC7.Name = "pbxMC7"
        Me.pbxMC7.Size = New System.Drawing.Size(14, 14)
        Me.pbxMC7.TabIndex = 6
        Me.pbxMC7.TabStop = False
        '
        'pbxBC7
        '
        Me.pbxBC7.Location = New System.Drawing.Point(19, 3)
        Me.pbxBC7.Name = "pbxBC7"
        Me.pbxBC7.Size = New System.Drawing.Size(14, 14)
        Me.pbxBC7.TabIndex = 5
        Me.pbxBC7.TabStop = False
        '
        'cbxMC7
        '
        Me.cbxMC7.AutoSize = True
        Me.cbxMC7.BackColor = System.Drawing.SystemColors.Control
        Me.cbxMC7.Location = New System.Drawing.Point(142, 3)
        Me.cbxMC7.Name = "cbxMC7"
        Me.cbxMC7.Size = New System.Drawing.Size(15, 14)
        Me.cbxMC7.TabIndex = 2
        Me.cbxMC7.UseVisualStyleBackColor = False
        '
        'pnlID8C
        '
        Me.pnlID8C.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID8C.Controls.Add(Me.pbxMC8)
        Me.pnlID8C.Controls.Add(Me.pbxBC8)
        Me.pnlID8C.Controls.Add(Me.cbxMC8)
        Me.pnlID8C.Controls.Add(Me.cbxBC8)
        Me.pnlID8C.Location = New System.Drawing.Point(93, 264)
        Me.pnlID8C.Name = "pnlID8C"
        Me.pnlID8C.Size = New System.Drawing.Size(183, 25)
        Me.pnlID8C.TabIndex = 100
        '
        'pbxMC8
        '
        Me.pbxMC8.Location = New System.Drawing.Point(111, 3)
        Me.pbxMC8.Name = "pbxMC8"
        Me.pbxMC8.Size = New System.Drawing.Size(14, 14)
        Me.pbxMC8.TabIndex = 6
        Me.pbxMC8.TabStop = False
        '
        'pbxBC8
        '
        Me.pbxBC8.Location = New System.Drawing.Point(19, 3)
        Me.pbxBC8.Name = "pbxBC8"
        Me.pbxBC8.Size = New System.Drawing.Size(14, 14)
        Me.pbxBC8.TabIndex = 5
        Me.pbxBC8.TabStop = False
        '
        'cbxMC8
        '
        Me.cbxMC8.AutoSize = True
        Me.cbxMC8.BackColor = System.Drawing.SystemColors.Control
        Me.cbxMC8.Location = New System.Drawing.Point(142, 3)
        Me.cbxMC8.Name = "cbxMC8"
        Me.cbxMC8.Size = New System.Drawing.Size(15, 14)
        Me.cbxMC8.TabIndex = 2
        Me.cbxMC8.UseVisualStyleBackColor = False
        '
        'pnlID9C
        '
        Me.pnlID9C.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlID9C.Controls.Add(Me.pbxMC9)
        Me.pnlID9C.Controls.Add(Me.pbxBC9)
        Me.pnlID9C.Controls.Add(Me.cbxMC9)
        Me.pnlID9C.Controls.Add(Me.cbxBC9)
        Me.pnlID9C.Location = New System.Drawing.Point(93, 290)
        Me.pnlID9C.Name = "pnlID9C"
        Me.pnlID9C.Size = New System.Drawing.Size(183, 25)
        Me.pnlID9C.TabIndex = 80
        '
        'pbxMC9
        '
        Me.pbxMC9.Location = New System.Drawing.Point(111, 3)
        Me.pbxMC9.Name = "pbxMC9"
        Me.pbxMC9.Size = New System.Drawing.Size(14, 14)
        Me.pbxMC9.TabIndex = 6
        Me.pbxMC9.TabStop = False
        '
        'pbxBC9
        '
        Me.pbxBC9.Location = New System.Drawing.Point(19, 3)
        Me.pbxBC9.Name = "pbxBC9"
        Me.pbxBC9.Size = New System.Drawing.Size(14, 14)
        Me.pbxBC9.TabIndex = 5
        Me.pbxBC9.TabStop = False
        '
        'cbxMC9
        '
        Me.cbxMC9.AutoSize = True
        Me.cbxMC9.BackColor = System.Drawing.SystemColors.Control
        Me.cbxMC9.Location = New System.Drawing.Point(142, 3)
        Me.cbxMC9.Name = "cbxMC9"
        Me.cbxMC9.Size = New System.Drawing.Size(15, 14)
        Me.cbxMC9.TabIndex = 2
        Me.cbxMC9.UseVisualStyleBackColor = False
        '
        'pnlIDAC
        '
        Me.pnlIDAC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlIDAC.Controls.Add(Me.pbxMC10)
        Me.pnlIDAC.Controls.Add(Me.pbxBC10)
        Me.pnlIDAC.Controls.Add(Me.cbxMCA)
        Me.pnlIDAC.Controls.Add(Me.cbxBCA)
        Me.pnlIDAC.Location = New System.Drawing.Point(93, 316)
        Me.pnlIDAC.Name = "pnlIDAC"
        Me.pnlIDAC.Size = New System.Drawing.Size(183, 25)
        Me.pnlIDAC.TabIndex = 101
        '
        'pbxMC10
        '
        Me.pbxMC10.Location = New System.Drawing.Point(111, 3)
        Me.pbxMC10.Name = "pbxMC10"
        Me.pbxMC10.Size = New System.Drawing.Size(14, 14)
        Me.pbxMC10.TabIndex = 6
        Me.pbxMC10.TabStop = False
        '
        'pbxBC10
        '
        Me.pbxBC10.Location = New System.Drawing.Point(19, 3)
        Me.pbxBC10.Name = "pbxBC10"
        Me.pbxBC10.Size = New System.Drawing.Size(14, 14)
        Me.pbxBC10.TabIndex = 5
        Me.pbxBC10.TabStop = False
        '
        'cbxMCA
        '
        Me.cbxMCA.AutoSize = True
        Me.cbxMCA.BackColor = System.Drawing.SystemColors.Control
        Me.cbxMCA.Location = New System.Drawing.Point(142, 3)
        Me.cbxMCA.Name = "cbxMCA"
        Me.cbxMCA.Size = New System.Drawing.Size(15, 14)
        Me.cbxMCA.TabIndex = 2
        Me.cbxMCA.UseVisualStyleBackColor = False
        '
        'pnlIDBC
        '
        Me.pnlIDBC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlIDBC.Controls.Add(Me.pbxMC11)
        Me.pnlIDBC.Controls.Add(Me.pbxBC11)
        Me.pnlIDBC.Controls.Add(Me.cbxMCB)
        Me.pnlIDBC.Controls.Add(Me.cbxBCB)
        Me.pnlIDBC.Location = New System.Drawing.Point(93, 342)
        Me.pnlIDBC.Name = "pnlIDBC"
        Me.pnlIDBC.Size = New System.Drawing.Size(183, 25)
        Me.pnlIDBC.TabIndex = 102
        '
        'pbxMC11
        '
        Me.pbxMC11.Location = New System.Drawing.Point(111, 3)
        Me.pbxMC11.Name = "pbxMC11"
        Me.pbxMC11.Size = New System.Drawing.Size(14, 14)
        Me.pbxMC11.TabIndex = 6
        Me.pbxMC11.TabStop = False
        '
        'pbxBC11
        '
        Me.pbxBC11.Location = New System.Drawing.Point(19, 3)
        Me.pbxBC11.Name = "pbxBC11"
        Me.pbxBC11.Size = New System.Drawing.Size(14, 14)
        Me.pbxBC11.TabIndex = 5
        Me.pbxBC11.TabStop = False
        '
        'cbxMCB
        '
        Me.cbxMCB.AutoSize = True
        Me.cbxMCB.BackColor = System.Drawing.SystemColors.Control
        Me.cbxMCB.Location = New System.Drawing.Point(142, 3)
        Me.cbxMCB.Name = "cbxMCB"
        Me.cbxMCB.Size = New System.Drawing.Size(15, 14)
        Me.cbxMCB.TabIndex = 2
        Me.cbxMCB.UseVisualStyleBackColor = False
        '
        'pnlIDCC
        '
        Me.pnlIDCC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlIDCC.Controls.Add(Me.pbxMC12)
        Me.pnlIDCC.Controls.Add(Me.pbxBC12)
        Me.pnlIDCC.Controls.Add(Me.cbxMCC)
        Me.pnlIDCC.Controls.Add(Me.cbxBCC)
        Me.pnlIDCC.Location = New System.Drawing.Point(93, 368)
        Me.pnlIDCC.Name = "pnlIDCC"
        Me.pnlIDCC.Size = New System.Drawing.Size(183, 25)
        Me.pnlIDCC.TabIndex = 103
        '
        'pbxMC12
        '
        Me.pbxMC12.Location = New System.Drawing.Point(111, 3)
        Me.pbxMC12.Name = "pbxMC12"
        Me.pbxMC12.Size = New System.Drawing.Size(14, 14)
        Me.pbxMC12.TabIndex = 6
        Me.pbxMC12.TabStop = False
        '
        'pbxBC12
        '
        Me.pbxBC12.Location = New System.Drawing.Point(19, 3)
        Me.pbxBC12.Name = "pbxBC12"
        Me.pbxBC12.Size = New System.Drawing.Size(14, 14)
        Me.pbxBC12.TabIndex = 5
        Me.pbxBC12.TabStop = False
        '
        'cbxMCC
        '
        Me.cbxMCC.AutoSize = True
        Me.cbxMCC.BackColor = System.Drawing.SystemColors.Control
        Me.cbxMCC.Location = New System.Drawing.Point(142, 3)
        Me.cbxMCC.Name = "cbxMCC"
        Me.cbxMCC.Size = New System.Drawing.Size(15, 14)
        Me.cbxMCC.TabIndex = 2
        Me.cbxMCC.UseVisualStyleBackColor = False
        '
        'pnlIDDC
        '
        Me.pnlIDDC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlIDDC.Controls.Add(Me.pbxMC13)
        Me.pnlIDDC.Controls.Add(Me.pbxBC13)
        Me.pnlIDDC.Controls.Add(Me.cbxMCD)
        Me.pnlIDDC.Controls.Add(Me.cbxBCD)
        Me.pnlIDDC.Location = New System.Drawing.Point(93, 393)
        Me.pnlIDDC.Name = "pnlIDDC"
        Me.pnlIDDC.Size = New System.Drawing.Size(183, 25)
        Me.pnlIDDC.TabIndex = 104
        '
        'pbxMC13
        '
        Me.pbxMC13.Location = New System.Drawing.Point(111, 3)
        Me.pbxMC13.Name = "pbxMC13"
        Me.pbxMC13.Size = New System.Drawing.Size(14, 14)
        Me.pbxMC13.TabIndex = 6
        Me.pbxMC13.TabStop = False
        '
        'pbxBC13
        '
        Me.pbxBC13.Location = New System.Drawing.Point(19, 3)
        Me.pbxBC13.Name = "pbxBC13"
        Me.pbxBC13.Size = New System.Drawing.Size(14, 14)
        Me.pbxBC13.TabIndex = 5
        Me.pbxBC13.TabStop = False
        '
        'cbxMCD
        '
        Me.cbxMCD.AutoSize = True
        Me.cbxMCD.BackColor = System.Drawing.SystemColors.Control
        Me.cbxMCD.Location = New System.Drawing.Point(142, 3)
        Me.cbxMCD.Name = "cbxMCD"
        Me.cbxMCD.Size = New System.Drawing.Size(15, 14)
        Me.cbxMCD.TabIndex = 2
        Me.cbxMCD.UseVisualStyleBackColor = False
        '
        'pnlIDEC
        '
        Me.pnlIDEC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlIDEC.Controls.Add(Me.pbxMC14)
        Me.pnlIDEC.Controls.Add(Me.pbxBC14)
        Me.pnlIDEC.Controls.Add(Me.cbxMCE)
        Me.pnlIDEC.Controls.Add(Me.cbxBCE)
        Me.pnlIDEC.Location = New System.Drawing.Point(93, 419)
        Me.pnlIDEC.Name = "pnlIDEC"
        Me.pnlIDEC.Size = New System.Drawing.Size(183, 25)
        Me.pnlIDEC.TabIndex = 105
        '
        'pbxMC14
        '
        Me.pbxMC14.Location = New System.Drawing.Point(111, 3)
        Me.pbxMC14.Name = "pbxMC14"
        Me.pbxMC14.Size = New System.Drawing.Size(14, 14)
        Me.pbxMC14.TabIndex = 6
        Me.pbxMC14.TabStop = False
        '
        'pbxBC14
        '
        Me.pbxBC14.Location = New System.Drawing.Point(19, 3)
        Me.pbxBC14.Name = "pbxBC14"
        Me.pbxBC14.Size = New System.Drawing.Size(14, 14)
        Me.pbxBC14.TabIndex = 5
        Me.pbxBC14.TabStop = False
        '
        'cbxMCE
        '
        Me.cbxMCE.AutoSize = True
        Me.cbxMCE.BackColor = System.Drawing.SystemColors.Control
        Me.cbxMCE.Location = New System.Drawing.Point(142, 3)
        Me.cbxMCE.Name = "cbxMCE"
        Me.cbxMCE.Size = New System.Drawing.Size(15, 14)
        Me.cbxMCE.TabIndex = 2
        Me.cbxMCE.UseVisualStyleBackColor = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルFToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(623, 26)
        Me.MenuStrip1.TabIndex = 106
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ファイルFToolStripMenuItem
        '
        Me.ファイルFToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.開くOToolStripMenuItem, Me.保存SToolStripMenuItem, Me.ToolStripSeparator1, Me.終了XToolStripMenuItem})
        Me.ファイルFToolStripMenuItem.Name = "ファイルFToolStripMenuItem"
        Me.ファイルFToolStripMenuItem.Size = New System.Drawing.Size(85, 22)
        Me.ファイルFToolStripMenuItem.Text = "ファイル(&F)"
        '
        '開くOToolStripMenuItem
        '
        Me.開くOToolStripMenuItem.Name = "開くOToolStripMenuItem"
        Me.開くOToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.開くOToolStripMenuItem.Text = "ファイルから開く(&O)"
        '
        '保存SToolStripMenuItem
        '
        Me.保存SToolStripMenuItem.Name = "保存SToolStripMenuItem"
        Me.保存SToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.保存SToolStripMenuItem.Text = "ファイルへ保存(&S)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(188, 6)
        '
        '終了XToolStripMenuItem
        '
        Me.終了XToolStripMenuItem.Name = "終了XToolStripMenuItem"
        Me.終了XToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.終了XToolStripMenuItem.Text = "終了(&X)"
        '
        'tmInterval
        '
        Me.tmInterval.Interval = 500
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkGray
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.lblMainMessage)
        Me.Panel1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Panel1.Location = New System.Drawing.Point(13, 30)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(96, 25)
        Me.Panel1.TabIndex = 107
        '
        'FileBatDlg
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(623, 499)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlIDEC)
        Me.Controls.Add(Me.pnlIDDC)
        Me.Controls.Add(Me.pnlIDCC)
        Me.Controls.Add(Me.pnlIDBC)
        Me.Controls.Add(Me.pnlIDAC)
        Me.Controls.Add(Me.pnlID9C)
        Me.Controls.Add(Me.pnlID8C)
        Me.Controls.Add(Me.pnlID7C)
        Me.Controls.Add(Me.pnlID6C)
        Me.Controls.Add(Me.pnlID5C)
        Me.Controls.Add(Me.pnlID4C)
        Me.Controls.Add(Me.pnlID3C)
        Me.Controls.Add(Me.pnlID2C)
        Me.Controls.Add(Me.pnlIDE)
        Me.Controls.Add(Me.pnlIDD)
        Me.Controls.Add(Me.pnlIDC)
        Me.Controls.Add(Me.pnlIDB)
        Me.Controls.Add(Me.pnlIDA)
        Me.Controls.Add(Me.pnlID9)
        Me.Controls.Add(Me.pnlID8)
        Me.Controls.Add(Me.pnlID7)
        Me.Controls.Add(Me.pnlID6)
        Me.Controls.Add(Me.pnlID5)
        Me.Controls.Add(Me.pnlID4)
        Me.Controls.Add(Me.pnlID3)
        Me.Controls.Add(Me.pnlID2)
        Me.Controls.Add(Me.pnlID1)
        Me.Controls.Add(Me.pnlID1C)
        Me.Controls.Add(Me.pnlAll)
        Me.Controls.Add(Me.pnlConfigTitle)
        Me.Controls.Add(Me.pnlIDES)
        Me.Controls.Add(Me.pnlIDDS)
        Me.Controls.Add(Me.pnlID1S)
        Me.Controls.Add(Me.pnlIDAS)
        Me.Controls.Add(Me.pnlID9S)
        Me.Controls.Add(Me.pnlIDCS)
        Me.Controls.Add(Me.pnlIDBS)
        Me.Controls.Add(Me.pbRD)
        Me.Controls.Add(Me.pnlIDEP)
        Me.Controls.Add(Me.pnlIDDP)
        Me.Controls.Add(Me.pnlIDCP)
        Me.Controls.Add(Me.pnlIDBP)
        Me.Controls.Add(Me.pnlIDAP)
        Me.Controls.Add(Me.pnlID8P)
        Me.Controls.Add(Me.pnlID9P)
        Me.Controls.Add(Me.pnlID7P)
        Me.Controls.Add(Me.pnlID6P)
        Me.Controls.Add(Me.pnlID5P)
        Me.Controls.Add(Me.ssBat)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.btnAbort)
        Me.Controls.Add(Me.pnlID4P)
        Me.Controls.Add(Me.pnlID3P)
        Me.Controls.Add(Me.pnlID2P)
        Me.Controls.Add(Me.pnlID1P)
        Me.Controls.Add(Me.pnlTitlP)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnBatWrite)
        Me.Controls.Add(Me.btnBatRead)
        Me.Controls.Add(Me.pnlID3S)
        Me.Controls.Add(Me.pnlID4S)
        Me.Controls.Add(Me.pnlID2S)
        Me.Controls.Add(Me.pnlTitle)
        Me.Controls.Add(Me.pnlID8S)
        Me.Controls.Add(Me.pnlID5S)
        Me.Controls.Add(Me.pnlID7S)
        Me.Controls.Add(Me.pnlID6S)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FileBatDlg"
        Me.Text = "一括読み/書き"
        Me.ControlBox = False
        Me.pnlIDES.ResumeLayout(False)
        Me.pnlIDES.PerformLayout()
        CType(Me.pbxSC14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlIDDS.ResumeLayout(False)
        Me.pnlIDDS.PerformLayout()
        CType(Me.pbxSC13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlID1S.ResumeLayout(False)
        Me.pnlID1S.PerformLayout()
        CType(Me.pbxSC1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlIDAS.ResumeLayout(False)
        Me.pnlIDAS.PerformLayout()
        CType(Me.pbxSC10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlID9S.ResumeLayout(False)
        Me.pnlID9S.PerformLayout()
        CType(Me.pbxSC9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlIDCS.ResumeLayout(False)
        Me.pnlIDCS.PerformLayout()
        CType(Me.pbxSC12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlIDBS.ResumeLayout(False)
        Me.pnlIDBS.PerformLayout()
        CType(Me.pbxSC11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlIDEP.ResumeLayout(False)
        Me.pnlIDEP.PerformLayout()
        Me.pnlIDDP.ResumeLayout(False)
        Me.pnlIDDP.PerformLayout()
        Me.pnlIDCP.ResumeLayout(False)
        Me.pnlIDCP.PerformLayout()
        Me.pnlIDBP.ResumeLayout(False)
        Me.pnlIDBP.PerformLayout()
        Me.pnlIDAP.ResumeLayout(False)
        Me.pnlIDAP.PerformLayout()
        Me.pnlID8P.ResumeLayout(False)
        Me.pnlID8P.PerformLayout()
        Me.pnlID9P.ResumeLayout(False)
        Me.pnlID9P.PerformLayout()
        Me.pnlID7P.ResumeLayout(False)
        Me.pnlID7P.PerformLayout()
        Me.pnlID6P.ResumeLayout(False)
        Me.pnlID6P.PerformLayout()
        Me.pnlID5P.ResumeLayout(False)
        Me.pnlID5P.PerformLayout()
        Me.ssBat.ResumeLayout(False)
        Me.ssBat.PerformLayout()
        Me.pnlID4P.ResumeLayout(False)
        Me.pnlID4P.PerformLayout()
        Me.pnlID3P.ResumeLayout(False)
        Me.pnlID3P.PerformLayout()
        Me.pnlID2P.ResumeLayout(False)
        Me.pnlID2P.PerformLayout()
        Me.pnlID1P.ResumeLayout(False)
        Me.pnlID1P.PerformLayout()
        Me.pnlTitlP.ResumeLayout(False)
        Me.pnlTitlP.PerformLayout()
        Me.pnlID3S.ResumeLayout(False)
        Me.pnlID3S.PerformLayout()
        CType(Me.pbxSC3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlID4S.ResumeLayout(False)
        Me.pnlID4S.PerformLayout()
        CType(Me.pbxSC4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlID2S.ResumeLayout(False)
        Me.pnlID2S.PerformLayout()
        CType(Me.pbxSC2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTitle.ResumeLayout(False)
        Me.pnlTitle.PerformLayout()
        Me.pnlID8S.ResumeLayout(False)
        Me.pnlID8S.PerformLayout()
        CType(Me.pbxSC8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlID5S.ResumeLayout(False)
        Me.pnlID5S.PerformLayout()
        CType(Me.pbxSC5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlID7S.ResumeLayout(False)
        Me.pnlID7S.PerformLayout()
        CType(Me.pbxSC7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlID6S.ResumeLayout(False)
        Me.pnlID6S.PerformLayout()
        CType(Me.pbxSC6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlConfigTitle.ResumeLayout(False)
        Me.pnlConfigTitle.PerformLayout()
        Me.pnlAll.ResumeLayout(False)
        Me.pnlAll.PerformLayout()
        Me.pnlID1C.ResumeLayout(False)
        Me.pnlID1C.PerformLayout()
        CType(Me.pbxMC1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxBC1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlID1.ResumeLayout(False)
        Me.pnlID1.PerformLayout()
        Me.pnlID2.ResumeLayout(False)
        Me.pnlID2.PerformLayout()
        Me.pnlID3.ResumeLayout(False)
        Me.pnlID3.PerformLayout()
        Me.pnlID4.ResumeLayout(False)
        Me.pnlID4.PerformLayout()
        Me.pnlID5.ResumeLayout(False)
        Me.pnlID5.PerformLayout()
        Me.pnlID6.ResumeLayout(False)
        Me.pnlID6.PerformLayout()
        Me.pnlID7.ResumeLayout(False)
        Me.pnlID7.PerformLayout()
        Me.pnlID8.ResumeLayout(False)
        Me.pnlID8.PerformLayout()
        Me.pnlID9.ResumeLayout(False)
        Me.pnlID9.PerformLayout()
        Me.pnlIDA.ResumeLayout(False)
        Me.pnlIDA.PerformLayout()
        Me.pnlIDB.ResumeLayout(False)
        Me.pnlIDB.PerformLayout()
        Me.pnlIDC.ResumeLayout(False)
        Me.pnlIDC.PerformLayout()
        Me.pnlIDD.ResumeLayout(False)
        Me.pnlIDD.PerformLayout()
        Me.pnlIDE.ResumeLayout(False)
        Me.pnlIDE.PerformLayout()
        Me.pnlID2C.ResumeLayout(False)
        Me.pnlID2C.PerformLayout()
        CType(Me.pbxMC2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxBC2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlID3C.ResumeLayout(False)
        Me.pnlID3C.PerformLayout()
        CType(Me.pbxMC3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxBC3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlID4C.ResumeLayout(False)
        Me.pnlID4C.PerformLayout()
        CType(Me.pbxMC4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxBC4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlID5C.ResumeLayout(False)
        Me.pnlID5C.PerformLayout()
        CType(Me.pbxMC5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxBC5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlID6C.ResumeLayout(False)
        Me.pnlID6C.PerformLayout()
        CType(Me.pbxMC6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxBC6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlID7C.ResumeLayout(False)
        Me.pnlID7C.PerformLayout()
        CType(Me.pbxMC7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxBC7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlID8C.ResumeLayout(False)
        Me.pnlID8C.PerformLayout()
        CType(Me.pbxMC8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxBC8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlID9C.ResumeLayout(False)
        Me.pnlID9C.PerformLayout()
        CType(Me.pbxMC9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxBC9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlIDAC.ResumeLayout(False)
        Me.pnlIDAC.PerformLayout()
        CType(Me.pbxMC10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxBC10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlIDBC.ResumeLayout(False)
        Me.pnlIDBC.PerformLayout()
        CType(Me.pbxMC11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxBC11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlIDCC.ResumeLayout(False)
        Me.pnlIDCC.PerformLayout()
        CType(Me.pbxMC12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxBC12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlIDDC.ResumeLayout(False)
        Me.pnlIDDC.PerformLayout()
        CType(Me.pbxMC13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxBC13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlIDEC.ResumeLayout(False)
        Me.pnlIDEC.PerformLayout()
        CType(Me.pbxMC14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxBC14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

End Sub
End Class
