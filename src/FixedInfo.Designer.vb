Partial Class FixedInfo
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FixedInfo))
        Me.lblID = New System.Windows.Forms.Label()
        Me.lblSerial = New System.Windows.Forms.Label()
        Me.lblFirmVer = New System.Windows.Forms.Label()
        Me.lblConformEditorVer = New System.Windows.Forms.Label()
        Me.lblConformMotor = New System.Windows.Forms.Label()
        Me.lblMotorCtrlType = New System.Windows.Forms.Label()
        Me.lblMotorCurrent = New System.Windows.Forms.Label()
        Me.lblMotorEncoder = New System.Windows.Forms.Label()
        Me.lblModel = New System.Windows.Forms.Label()
        Me.pnlModel = New System.Windows.Forms.Panel()
        Me.lblModelData = New System.Windows.Forms.Label()
        Me.pnlSerial = New System.Windows.Forms.Panel()
        Me.lblSerialData = New System.Windows.Forms.Label()
        Me.pnlFirmVer = New System.Windows.Forms.Panel()
        Me.lblFirmVerData = New System.Windows.Forms.Label()
        Me.pnlConformEditorVer = New System.Windows.Forms.Panel()
        Me.lblConformEditorVerData = New System.Windows.Forms.Label()
        Me.pnlMaxCur = New System.Windows.Forms.Panel()
        Me.lblMaxCurData = New System.Windows.Forms.Label()
        Me.lblMaxCur = New System.Windows.Forms.Label()
        Me.lblMotorMaxCur = New System.Windows.Forms.Label()
        Me.pnlMotorMaxCur = New System.Windows.Forms.Panel()
        Me.lblMotorMaxCurData = New System.Windows.Forms.Label()
        Me.lblInstantCur = New System.Windows.Forms.Label()
        Me.pnlInstanCur = New System.Windows.Forms.Panel()
        Me.lblInstantCurData = New System.Windows.Forms.Label()
        Me.pnlInstantTime = New System.Windows.Forms.Panel()
        Me.lblInstantTimeData = New System.Windows.Forms.Label()
        Me.lblInstantTime = New System.Windows.Forms.Label()
        Me.pnlPulse = New System.Windows.Forms.Panel()
        Me.lblPulseData = New System.Windows.Forms.Label()
        Me.lblPulse = New System.Windows.Forms.Label()
        Me.pnlMaxRev = New System.Windows.Forms.Panel()
        Me.lblMaxRevData = New System.Windows.Forms.Label()
        Me.lblMaxSpeed = New System.Windows.Forms.Label()
        Me.pnlMotorType = New System.Windows.Forms.Panel()
        Me.lblMotorTypeData = New System.Windows.Forms.Label()
        Me.lblMotorType = New System.Windows.Forms.Label()
        Me.pnlMotorVoltage = New System.Windows.Forms.Panel()
        Me.lblMotorVoaltageData = New System.Windows.Forms.Label()
        Me.lblMotorVoaltage = New System.Windows.Forms.Label()
        Me.pnlMode = New System.Windows.Forms.Panel()
        Me.lblModeData = New System.Windows.Forms.Label()
        Me.lblMode = New System.Windows.Forms.Label()
        Me.pnlFeedBack = New System.Windows.Forms.Panel()
        Me.lblFeedbackData = New System.Windows.Forms.Label()
        Me.lblFeedback = New System.Windows.Forms.Label()
        Me.lblVoltUnit = New System.Windows.Forms.Label()
        Me.lblInstantTimeUnit = New System.Windows.Forms.Label()
        Me.lblPulseUnit = New System.Windows.Forms.Label()
        Me.lblMaxSpeedUnit = New System.Windows.Forms.Label()
        Me.lblConnect = New System.Windows.Forms.Label()
        Me.tbxModelData = New System.Windows.Forms.TextBox()
        Me.tbxSerialData = New System.Windows.Forms.TextBox()
        Me.tbxFirmVerUpper = New System.Windows.Forms.TextBox()
        Me.tbxConformEditorVerUpper = New System.Windows.Forms.TextBox()
        Me.cbxModeData = New System.Windows.Forms.ComboBox()
        Me.cbxFeedbackData = New System.Windows.Forms.ComboBox()
        Me.btnSend = New System.Windows.Forms.Button()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblMotorPeek = New System.Windows.Forms.Label()
        Me.lblMaxADRate = New System.Windows.Forms.Label()
        Me.pnlMaxADRate = New System.Windows.Forms.Panel()
        Me.lblMaxADRateData = New System.Windows.Forms.Label()
        Me.btnRead = New System.Windows.Forms.Button()
        Me.gbxFixedParam = New System.Windows.Forms.GroupBox()
        Me.lblODCurrent = New System.Windows.Forms.Label()
        Me.lblMMaxCurrent = New System.Windows.Forms.Label()
        Me.lblDMaxCurrent = New System.Windows.Forms.Label()
        Me.nudPulseData = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.nudMotorVoaltageData = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.nudMotorTypeData = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.nudMotorMaxCurData = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.nudMaxRevData = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.nudMaxCurData = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.nudMaxADRateData = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.nudInstantTimeData = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.nudInstantCurData = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.nudID = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.pnlModel.SuspendLayout()
        Me.pnlSerial.SuspendLayout()
        Me.pnlFirmVer.SuspendLayout()
        Me.pnlConformEditorVer.SuspendLayout()
        Me.pnlMaxCur.SuspendLayout()
        Me.pnlMotorMaxCur.SuspendLayout()
        Me.pnlInstanCur.SuspendLayout()
        Me.pnlInstantTime.SuspendLayout()
        Me.pnlPulse.SuspendLayout()
        Me.pnlMaxRev.SuspendLayout()
        Me.pnlMotorType.SuspendLayout()
        Me.pnlMotorVoltage.SuspendLayout()
        Me.pnlMode.SuspendLayout()
        Me.pnlFeedBack.SuspendLayout()
        Me.MenuStrip.SuspendLayout()
        Me.pnlMaxADRate.SuspendLayout()
        Me.gbxFixedParam.SuspendLayout()
        CType(Me.nudPulseData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMotorVoaltageData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMotorTypeData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMotorMaxCurData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMaxRevData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMaxCurData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMaxADRateData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudInstantTimeData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudInstantCurData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.Location = New System.Drawing.Point(7, 35)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(16, 12)
        Me.lblID.TabIndex = 1
        Me.lblID.Text = "ID"
        Me.lblID.Visible = False
        '
        'lblSerial
        '
        Me.lblSerial.AutoSize = True
        Me.lblSerial.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSerial.Location = New System.Drawing.Point(148, 41)
        Me.lblSerial.Name = "lblSerial"
        Me.lblSerial.Size = New System.Drawing.Size(53, 12)
        Me.lblSerial.TabIndex = 2
        Me.lblSerial.Text = "シリアル"
        '
        'lblFirmVer
        '
        Me.lblFirmVer.AutoSize = True
        Me.lblFirmVer.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFirmVer.Location = New System.Drawing.Point(89, 67)
        Me.lblFirmVer.Name = "lblFirmVer"
        Me.lblFirmVer.Size = New System.Drawing.Size(113, 12)
        Me.lblFirmVer.TabIndex = 3
        Me.lblFirmVer.Text = "ファームバージョン"
        '
        'lblConformEditorVer
        '
        Me.lblConformEditorVer.AutoSize = True
        Me.lblConformEditorVer.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblConformEditorVer.Location = New System.Drawing.Point(65, 94)
        Me.lblConformEditorVer.Name = "lblConformEditorVer"
        Me.lblConformEditorVer.Size = New System.Drawing.Size(137, 12)
        Me.lblConformEditorVer.TabIndex = 4
        Me.lblConformEditorVer.Text = "適応エディタバージョン"
        '
        'lblConformMotor
        '
        Me.lblConformMotor.AutoSize = True
        Me.lblConformMotor.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblConformMotor.Location = New System.Drawing.Point(6, 121)
        Me.lblConformMotor.Name = "lblConformMotor"
        Me.lblConformMotor.Size = New System.Drawing.Size(65, 12)
        Me.lblConformMotor.TabIndex = 5
        Me.lblConformMotor.Text = "適応モータ"
        '
        'lblMotorCtrlType
        '
        Me.lblMotorCtrlType.AutoSize = True
        Me.lblMotorCtrlType.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMotorCtrlType.Location = New System.Drawing.Point(6, 175)
        Me.lblMotorCtrlType.Name = "lblMotorCtrlType"
        Me.lblMotorCtrlType.Size = New System.Drawing.Size(89, 12)
        Me.lblMotorCtrlType.TabIndex = 6
        Me.lblMotorCtrlType.Text = "モータ制御種別"
        '
        'lblMotorCurrent
        '
        Me.lblMotorCurrent.AutoSize = True
        Me.lblMotorCurrent.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMotorCurrent.Location = New System.Drawing.Point(6, 229)
        Me.lblMotorCurrent.Name = "lblMotorCurrent"
        Me.lblMotorCurrent.Size = New System.Drawing.Size(65, 12)
        Me.lblMotorCurrent.TabIndex = 7
        Me.lblMotorCurrent.Text = "モータ電流"
        '
        'lblMotorEncoder
        '
        Me.lblMotorEncoder.AutoSize = True
        Me.lblMotorEncoder.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMotorEncoder.Location = New System.Drawing.Point(6, 364)
        Me.lblMotorEncoder.Name = "lblMotorEncoder"
        Me.lblMotorEncoder.Size = New System.Drawing.Size(101, 12)
        Me.lblMotorEncoder.TabIndex = 8
        Me.lblMotorEncoder.Text = "モータエンコーダ"
        '
        'lblModel
        '
        Me.lblModel.AutoSize = True
        Me.lblModel.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblModel.Location = New System.Drawing.Point(172, 13)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.Size = New System.Drawing.Size(29, 12)
        Me.lblModel.TabIndex = 9
        Me.lblModel.Text = "形番"
        '
        'pnlModel
        '
        Me.pnlModel.BackColor = System.Drawing.Color.White
        Me.pnlModel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlModel.Controls.Add(Me.lblModelData)
        Me.pnlModel.Location = New System.Drawing.Point(205, 10)
        Me.pnlModel.Name = "pnlModel"
        Me.pnlModel.Size = New System.Drawing.Size(144, 18)
        Me.pnlModel.TabIndex = 94
        '
        'lblModelData
        '
        Me.lblModelData.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblModelData.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblModelData.Location = New System.Drawing.Point(-2, 1)
        Me.lblModelData.Name = "lblModelData"
        Me.lblModelData.Size = New System.Drawing.Size(140, 22)
        Me.lblModelData.TabIndex = 1
        '
        'pnlSerial
        '
        Me.pnlSerial.BackColor = System.Drawing.Color.White
        Me.pnlSerial.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSerial.Controls.Add(Me.lblSerialData)
        Me.pnlSerial.Location = New System.Drawing.Point(205, 37)
        Me.pnlSerial.Name = "pnlSerial"
        Me.pnlSerial.Size = New System.Drawing.Size(144, 18)
        Me.pnlSerial.TabIndex = 95
        '
        'lblSerialData
        '
        Me.lblSerialData.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSerialData.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblSerialData.Location = New System.Drawing.Point(-2, 1)
        Me.lblSerialData.Name = "lblSerialData"
        Me.lblSerialData.Size = New System.Drawing.Size(140, 22)
        Me.lblSerialData.TabIndex = 1
        '
        'pnlFirmVer
        '
        Me.pnlFirmVer.BackColor = System.Drawing.Color.White
        Me.pnlFirmVer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlFirmVer.Controls.Add(Me.lblFirmVerData)
        Me.pnlFirmVer.Location = New System.Drawing.Point(205, 64)
        Me.pnlFirmVer.Name = "pnlFirmVer"
        Me.pnlFirmVer.Size = New System.Drawing.Size(144, 18)
        Me.pnlFirmVer.TabIndex = 96
        '
        'lblFirmVerData
        '
        Me.lblFirmVerData.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFirmVerData.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblFirmVerData.Location = New System.Drawing.Point(-2, 1)
        Me.lblFirmVerData.Name = "lblFirmVerData"
        Me.lblFirmVerData.Size = New System.Drawing.Size(140, 22)
        Me.lblFirmVerData.TabIndex = 1
        '
        'pnlConformEditorVer
        '
        Me.pnlConformEditorVer.BackColor = System.Drawing.Color.White
        Me.pnlConformEditorVer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlConformEditorVer.Controls.Add(Me.lblConformEditorVerData)
        Me.pnlConformEditorVer.Location = New System.Drawing.Point(205, 91)
        Me.pnlConformEditorVer.Name = "pnlConformEditorVer"
        Me.pnlConformEditorVer.Size = New System.Drawing.Size(144, 18)
        Me.pnlConformEditorVer.TabIndex = 97
        '
        'lblConformEditorVerData
        '
        Me.lblConformEditorVerData.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblConformEditorVerData.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblConformEditorVerData.Location = New System.Drawing.Point(-2, 1)
        Me.lblConformEditorVerData.Name = "lblConformEditorVerData"
        Me.lblConformEditorVerData.Size = New System.Drawing.Size(140, 22)
        Me.lblConformEditorVerData.TabIndex = 1
        '
        'pnlMaxCur
        '
        Me.pnlMaxCur.BackColor = System.Drawing.Color.White
        Me.pnlMaxCur.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlMaxCur.Controls.Add(Me.lblMaxCurData)
        Me.pnlMaxCur.Location = New System.Drawing.Point(205, 226)
        Me.pnlMaxCur.Name = "pnlMaxCur"
        Me.pnlMaxCur.Size = New System.Drawing.Size(144, 18)
        Me.pnlMaxCur.TabIndex = 98
        '
        'lblMaxCurData
        '
        Me.lblMaxCurData.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMaxCurData.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblMaxCurData.Location = New System.Drawing.Point(-2, 1)
        Me.lblMaxCurData.Name = "lblMaxCurData"
        Me.lblMaxCurData.Size = New System.Drawing.Size(140, 22)
        Me.lblMaxCurData.TabIndex = 1
        Me.lblMaxCurData.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMaxCur
        '
        Me.lblMaxCur.AutoSize = True
        Me.lblMaxCur.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMaxCur.Location = New System.Drawing.Point(125, 229)
        Me.lblMaxCur.Name = "lblMaxCur"
        Me.lblMaxCur.Size = New System.Drawing.Size(77, 12)
        Me.lblMaxCur.TabIndex = 99
        Me.lblMaxCur.Text = "ドライバ最大"
        Me.lblMaxCur.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMotorMaxCur
        '
        Me.lblMotorMaxCur.AutoSize = True
        Me.lblMotorMaxCur.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMotorMaxCur.Location = New System.Drawing.Point(137, 256)
        Me.lblMotorMaxCur.Name = "lblMotorMaxCur"
        Me.lblMotorMaxCur.Size = New System.Drawing.Size(65, 12)
        Me.lblMotorMaxCur.TabIndex = 100
        Me.lblMotorMaxCur.Text = "モータ最大"
        '
        'pnlMotorMaxCur
        '
        Me.pnlMotorMaxCur.BackColor = System.Drawing.Color.White
        Me.pnlMotorMaxCur.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlMotorMaxCur.Controls.Add(Me.lblMotorMaxCurData)
        Me.pnlMotorMaxCur.Location = New System.Drawing.Point(205, 253)
        Me.pnlMotorMaxCur.Name = "pnlMotorMaxCur"
        Me.pnlMotorMaxCur.Size = New System.Drawing.Size(144, 18)
        Me.pnlMotorMaxCur.TabIndex = 101
        '
        'lblMotorMaxCurData
        '
        Me.lblMotorMaxCurData.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMotorMaxCurData.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblMotorMaxCurData.Location = New System.Drawing.Point(-2, 1)
        Me.lblMotorMaxCurData.Name = "lblMotorMaxCurData"
        Me.lblMotorMaxCurData.Size = New System.Drawing.Size(140, 22)
        Me.lblMotorMaxCurData.TabIndex = 1
        Me.lblMotorMaxCurData.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblInstantCur
        '
        Me.lblInstantCur.AutoSize = True
        Me.lblInstantCur.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInstantCur.Location = New System.Drawing.Point(149, 311)
        Me.lblInstantCur.Name = "lblInstantCur"
        Me.lblInstantCur.Size = New System.Drawing.Size(53, 12)
        Me.lblInstantCur.TabIndex = 102
        Me.lblInstantCur.Text = "許容最大"
        '
        'pnlInstanCur
        '
        Me.pnlInstanCur.BackColor = System.Drawing.Color.White
        Me.pnlInstanCur.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlInstanCur.Controls.Add(Me.lblInstantCurData)
        Me.pnlInstanCur.Location = New System.Drawing.Point(205, 307)
        Me.pnlInstanCur.Name = "pnlInstanCur"
        Me.pnlInstanCur.Size = New System.Drawing.Size(144, 18)
        Me.pnlInstanCur.TabIndex = 103
        '
        'lblInstantCurData
        '
        Me.lblInstantCurData.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInstantCurData.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblInstantCurData.Location = New System.Drawing.Point(-2, 1)
        Me.lblInstantCurData.Name = "lblInstantCurData"
        Me.lblInstantCurData.Size = New System.Drawing.Size(140, 22)
        Me.lblInstantCurData.TabIndex = 1
        Me.lblInstantCurData.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlInstantTime
        '
        Me.pnlInstantTime.BackColor = System.Drawing.Color.White
        Me.pnlInstantTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlInstantTime.Controls.Add(Me.lblInstantTimeData)
        Me.pnlInstantTime.Location = New System.Drawing.Point(205, 334)
        Me.pnlInstantTime.Name = "pnlInstantTime"
        Me.pnlInstantTime.Size = New System.Drawing.Size(144, 18)
        Me.pnlInstantTime.TabIndex = 105
        '
        'lblInstantTimeData
        '
        Me.lblInstantTimeData.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInstantTimeData.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblInstantTimeData.Location = New System.Drawing.Point(-2, 1)
        Me.lblInstantTimeData.Name = "lblInstantTimeData"
        Me.lblInstantTimeData.Size = New System.Drawing.Size(140, 22)
        Me.lblInstantTimeData.TabIndex = 1
        Me.lblInstantTimeData.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblInstantTime
        '
        Me.lblInstantTime.AutoSize = True
        Me.lblInstantTime.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInstantTime.Location = New System.Drawing.Point(149, 337)
        Me.lblInstantTime.Name = "lblInstantTime"
        Me.lblInstantTime.Size = New System.Drawing.Size(53, 12)
        Me.lblInstantTime.TabIndex = 104
        Me.lblInstantTime.Text = "許容時間"
        '
        'pnlPulse
        '
        Me.pnlPulse.BackColor = System.Drawing.Color.White
        Me.pnlPulse.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlPulse.Controls.Add(Me.lblPulseData)
        Me.pnlPulse.Location = New System.Drawing.Point(205, 361)
        Me.pnlPulse.Name = "pnlPulse"
        Me.pnlPulse.Size = New System.Drawing.Size(144, 18)
        Me.pnlPulse.TabIndex = 107
        '
        'lblPulseData
        '
        Me.lblPulseData.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPulseData.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblPulseData.Location = New System.Drawing.Point(-2, 1)
        Me.lblPulseData.Name = "lblPulseData"
        Me.lblPulseData.Size = New System.Drawing.Size(140, 22)
        Me.lblPulseData.TabIndex = 1
        Me.lblPulseData.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPulse
        '
        Me.lblPulse.AutoSize = True
        Me.lblPulse.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPulse.Location = New System.Drawing.Point(113, 364)
        Me.lblPulse.Name = "lblPulse"
        Me.lblPulse.Size = New System.Drawing.Size(89, 12)
        Me.lblPulse.TabIndex = 106
        Me.lblPulse.Text = "モータパルス数"
        '
        'pnlMaxRev
        '
        Me.pnlMaxRev.BackColor = System.Drawing.Color.White
        Me.pnlMaxRev.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlMaxRev.Controls.Add(Me.lblMaxRevData)
        Me.pnlMaxRev.Location = New System.Drawing.Point(205, 388)
        Me.pnlMaxRev.Name = "pnlMaxRev"
        Me.pnlMaxRev.Size = New System.Drawing.Size(144, 18)
        Me.pnlMaxRev.TabIndex = 109
        '
        'lblMaxRevData
        '
        Me.lblMaxRevData.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMaxRevData.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblMaxRevData.Location = New System.Drawing.Point(-2, 1)
        Me.lblMaxRevData.Name = "lblMaxRevData"
        Me.lblMaxRevData.Size = New System.Drawing.Size(140, 22)
        Me.lblMaxRevData.TabIndex = 1
        Me.lblMaxRevData.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMaxSpeed
        '
        Me.lblMaxSpeed.AutoSize = True
        Me.lblMaxSpeed.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMaxSpeed.Location = New System.Drawing.Point(89, 391)
        Me.lblMaxSpeed.Name = "lblMaxSpeed"
        Me.lblMaxSpeed.Size = New System.Drawing.Size(113, 12)
        Me.lblMaxSpeed.TabIndex = 108
        Me.lblMaxSpeed.Text = "エンコーダパルス数"
        '
        'pnlMotorType
        '
        Me.pnlMotorType.BackColor = System.Drawing.Color.White
        Me.pnlMotorType.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlMotorType.Controls.Add(Me.lblMotorTypeData)
        Me.pnlMotorType.Location = New System.Drawing.Point(205, 118)
        Me.pnlMotorType.Name = "pnlMotorType"
        Me.pnlMotorType.Size = New System.Drawing.Size(144, 18)
        Me.pnlMotorType.TabIndex = 111
        '
        'lblMotorTypeData
        '
        Me.lblMotorTypeData.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMotorTypeData.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblMotorTypeData.Location = New System.Drawing.Point(-2, 1)
        Me.lblMotorTypeData.Name = "lblMotorTypeData"
        Me.lblMotorTypeData.Size = New System.Drawing.Size(140, 22)
        Me.lblMotorTypeData.TabIndex = 1
        '
        'lblMotorType
        '
        Me.lblMotorType.AutoSize = True
        Me.lblMotorType.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMotorType.Location = New System.Drawing.Point(173, 121)
        Me.lblMotorType.Name = "lblMotorType"
        Me.lblMotorType.Size = New System.Drawing.Size(29, 12)
        Me.lblMotorType.TabIndex = 110
        Me.lblMotorType.Text = "種類"
        '
        'pnlMotorVoltage
        '
        Me.pnlMotorVoltage.BackColor = System.Drawing.Color.White
        Me.pnlMotorVoltage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlMotorVoltage.Controls.Add(Me.lblMotorVoaltageData)
        Me.pnlMotorVoltage.Location = New System.Drawing.Point(205, 145)
        Me.pnlMotorVoltage.Name = "pnlMotorVoltage"
        Me.pnlMotorVoltage.Size = New System.Drawing.Size(144, 18)
        Me.pnlMotorVoltage.TabIndex = 113
        '
        'lblMotorVoaltageData
        '
        Me.lblMotorVoaltageData.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMotorVoaltageData.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblMotorVoaltageData.Location = New System.Drawing.Point(-2, 1)
        Me.lblMotorVoaltageData.Name = "lblMotorVoaltageData"
        Me.lblMotorVoaltageData.Size = New System.Drawing.Size(140, 22)
        Me.lblMotorVoaltageData.TabIndex = 1
        Me.lblMotorVoaltageData.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMotorVoaltage
        '
        Me.lblMotorVoaltage.AutoSize = True
        Me.lblMotorVoaltage.Location = New System.Drawing.Point(173, 148)
        Me.lblMotorVoaltage.Name = "lblMotorVoaltage"
        Me.lblMotorVoaltage.Size = New System.Drawing.Size(29, 12)
        Me.lblMotorVoaltage.TabIndex = 112
        Me.lblMotorVoaltage.Text = "電圧"
        '
        'pnlMode
        '
        Me.pnlMode.BackColor = System.Drawing.Color.White
        Me.pnlMode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlMode.Controls.Add(Me.lblModeData)
        Me.pnlMode.Location = New System.Drawing.Point(205, 172)
        Me.pnlMode.Name = "pnlMode"
        Me.pnlMode.Size = New System.Drawing.Size(144, 18)
        Me.pnlMode.TabIndex = 115
        '
        'lblModeData
        '
        Me.lblModeData.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblModeData.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblModeData.Location = New System.Drawing.Point(-2, 1)
        Me.lblModeData.Name = "lblModeData"
        Me.lblModeData.Size = New System.Drawing.Size(140, 22)
        Me.lblModeData.TabIndex = 1
        '
        'lblMode
        '
        Me.lblMode.AutoSize = True
        Me.lblMode.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMode.Location = New System.Drawing.Point(160, 175)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(41, 12)
        Me.lblMode.TabIndex = 114
        Me.lblMode.Text = "モード"
        '
        'pnlFeedBack
        '
        Me.pnlFeedBack.BackColor = System.Drawing.Color.White
        Me.pnlFeedBack.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlFeedBack.Controls.Add(Me.lblFeedbackData)
        Me.pnlFeedBack.Location = New System.Drawing.Point(205, 199)
        Me.pnlFeedBack.Name = "pnlFeedBack"
        Me.pnlFeedBack.Size = New System.Drawing.Size(144, 18)
        Me.pnlFeedBack.TabIndex = 117
        '
        'lblFeedbackData
        '
        Me.lblFeedbackData.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFeedbackData.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblFeedbackData.Location = New System.Drawing.Point(-2, 1)
        Me.lblFeedbackData.Name = "lblFeedbackData"
        Me.lblFeedbackData.Size = New System.Drawing.Size(140, 22)
        Me.lblFeedbackData.TabIndex = 1
        '
        'lblFeedback
        '
        Me.lblFeedback.AutoSize = True
        Me.lblFeedback.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFeedback.Location = New System.Drawing.Point(113, 201)
        Me.lblFeedback.Name = "lblFeedback"
        Me.lblFeedback.Size = New System.Drawing.Size(89, 12)
        Me.lblFeedback.TabIndex = 116
        Me.lblFeedback.Text = "フィードバック"
        '
        'lblVoltUnit
        '
        Me.lblVoltUnit.AutoSize = True
        Me.lblVoltUnit.Location = New System.Drawing.Point(356, 151)
        Me.lblVoltUnit.Name = "lblVoltUnit"
        Me.lblVoltUnit.Size = New System.Drawing.Size(52, 12)
        Me.lblVoltUnit.TabIndex = 119
        Me.lblVoltUnit.Text = "(ｘ0.1）　Ｖ"
        '
        'lblInstantTimeUnit
        '
        Me.lblInstantTimeUnit.AutoSize = True
        Me.lblInstantTimeUnit.Location = New System.Drawing.Point(356, 337)
        Me.lblInstantTimeUnit.Name = "lblInstantTimeUnit"
        Me.lblInstantTimeUnit.Size = New System.Drawing.Size(20, 12)
        Me.lblInstantTimeUnit.TabIndex = 123
        Me.lblInstantTimeUnit.Text = "ms"
        '
        'lblPulseUnit
        '
        Me.lblPulseUnit.AutoSize = True
        Me.lblPulseUnit.Location = New System.Drawing.Point(356, 365)
        Me.lblPulseUnit.Name = "lblPulseUnit"
        Me.lblPulseUnit.Size = New System.Drawing.Size(33, 12)
        Me.lblPulseUnit.TabIndex = 124
        Me.lblPulseUnit.Text = "Pulse"
        '
        'lblMaxSpeedUnit
        '
        Me.lblMaxSpeedUnit.AutoSize = True
        Me.lblMaxSpeedUnit.Location = New System.Drawing.Point(356, 390)
        Me.lblMaxSpeedUnit.Name = "lblMaxSpeedUnit"
        Me.lblMaxSpeedUnit.Size = New System.Drawing.Size(33, 12)
        Me.lblMaxSpeedUnit.TabIndex = 125
        Me.lblMaxSpeedUnit.Text = "Pulse"
        '
        'lblConnect
        '
        Me.lblConnect.AutoSize = True
        Me.lblConnect.Location = New System.Drawing.Point(93, 35)
        Me.lblConnect.Name = "lblConnect"
        Me.lblConnect.Size = New System.Drawing.Size(41, 12)
        Me.lblConnect.TabIndex = 126
        Me.lblConnect.Text = "未接続"
        Me.lblConnect.Visible = False
        '
        'tbxModelData
        '
        Me.tbxModelData.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.tbxModelData.Location = New System.Drawing.Point(205, 10)
        Me.tbxModelData.Name = "tbxModelData"
        Me.tbxModelData.Size = New System.Drawing.Size(144, 19)
        Me.tbxModelData.TabIndex = 0
        '
        'tbxSerialData
        '
        Me.tbxSerialData.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.tbxSerialData.Location = New System.Drawing.Point(205, 37)
        Me.tbxSerialData.Name = "tbxSerialData"
        Me.tbxSerialData.Size = New System.Drawing.Size(144, 19)
        Me.tbxSerialData.TabIndex = 1
        '
        'tbxFirmVerUpper
        '
        Me.tbxFirmVerUpper.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.tbxFirmVerUpper.Location = New System.Drawing.Point(205, 64)
        Me.tbxFirmVerUpper.Name = "tbxFirmVerUpper"
        Me.tbxFirmVerUpper.Size = New System.Drawing.Size(144, 19)
        Me.tbxFirmVerUpper.TabIndex = 2
        '
        'tbxConformEditorVerUpper
        '
        Me.tbxConformEditorVerUpper.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.tbxConformEditorVerUpper.Location = New System.Drawing.Point(205, 91)
        Me.tbxConformEditorVerUpper.Name = "tbxConformEditorVerUpper"
        Me.tbxConformEditorVerUpper.Size = New System.Drawing.Size(144, 19)
        Me.tbxConformEditorVerUpper.TabIndex = 3
        '
        'cbxModeData
        '
        Me.cbxModeData.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxModeData.FormattingEnabled = True
        Me.cbxModeData.Location = New System.Drawing.Point(204, 172)
        Me.cbxModeData.Name = "cbxModeData"
        Me.cbxModeData.Size = New System.Drawing.Size(144, 20)
        Me.cbxModeData.TabIndex = 6
        '
        'cbxFeedbackData
        '
        Me.cbxFeedbackData.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxFeedbackData.FormattingEnabled = True
        Me.cbxFeedbackData.Location = New System.Drawing.Point(205, 199)
        Me.cbxFeedbackData.Name = "cbxFeedbackData"
        Me.cbxFeedbackData.Size = New System.Drawing.Size(144, 20)
        Me.cbxFeedbackData.TabIndex = 7
        '
        'btnSend
        '
        Me.btnSend.Location = New System.Drawing.Point(97, 448)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(84, 23)
        Me.btnSend.TabIndex = 2
        Me.btnSend.Text = "SEEDへ転送"
        Me.btnSend.UseVisualStyleBackColor = True
        Me.btnSend.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(149, 6)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(149, 6)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(149, 6)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(149, 6)
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileFToolStripMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(430, 26)
        Me.MenuStrip.TabIndex = 4
        Me.MenuStrip.Text = "MenuStrip1"
        '
        'FileFToolStripMenuItem
        '
        Me.FileFToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenOToolStripMenuItem, Me.SaveSToolStripMenuItem, Me.ToolStripSeparator5, Me.ExitXToolStripMenuItem})
        Me.FileFToolStripMenuItem.Name = "FileFToolStripMenuItem"
        Me.FileFToolStripMenuItem.Size = New System.Drawing.Size(85, 22)
        Me.FileFToolStripMenuItem.Text = "ファイル(&F)"
        '
        'OpenOToolStripMenuItem
        '
        Me.OpenOToolStripMenuItem.Name = "OpenOToolStripMenuItem"
        Me.OpenOToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.OpenOToolStripMenuItem.Text = "開く(&O)"
        '
        'SaveSToolStripMenuItem
        '
        Me.SaveSToolStripMenuItem.Name = "SaveSToolStripMenuItem"
        Me.SaveSToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.SaveSToolStripMenuItem.Text = "保存(&S)"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(116, 6)
        '
        'ExitXToolStripMenuItem
        '
        Me.ExitXToolStripMenuItem.Name = "ExitXToolStripMenuItem"
        Me.ExitXToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.ExitXToolStripMenuItem.Text = "終了(&X)"
        '
        'lblMotorPeek
        '
        Me.lblMotorPeek.AutoSize = True
        Me.lblMotorPeek.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMotorPeek.Location = New System.Drawing.Point(6, 311)
        Me.lblMotorPeek.Name = "lblMotorPeek"
        Me.lblMotorPeek.Size = New System.Drawing.Size(89, 12)
        Me.lblMotorPeek.TabIndex = 147
        Me.lblMotorPeek.Text = "モータ瞬時電流"
        '
        'lblMaxADRate
        '
        Me.lblMaxADRate.AutoSize = True
        Me.lblMaxADRate.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMaxADRate.Location = New System.Drawing.Point(137, 283)
        Me.lblMaxADRate.Name = "lblMaxADRate"
        Me.lblMaxADRate.Size = New System.Drawing.Size(65, 12)
        Me.lblMaxADRate.TabIndex = 148
        Me.lblMaxADRate.Text = "実電流変換"
        '
        'pnlMaxADRate
        '
        Me.pnlMaxADRate.BackColor = System.Drawing.Color.White
        Me.pnlMaxADRate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlMaxADRate.Controls.Add(Me.lblMaxADRateData)
        Me.pnlMaxADRate.Location = New System.Drawing.Point(205, 280)
        Me.pnlMaxADRate.Name = "pnlMaxADRate"
        Me.pnlMaxADRate.Size = New System.Drawing.Size(144, 18)
        Me.pnlMaxADRate.TabIndex = 149
        '
        'lblMaxADRateData
        '
        Me.lblMaxADRateData.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMaxADRateData.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblMaxADRateData.Location = New System.Drawing.Point(-2, 1)
        Me.lblMaxADRateData.Name = "lblMaxADRateData"
        Me.lblMaxADRateData.Size = New System.Drawing.Size(140, 22)
        Me.lblMaxADRateData.TabIndex = 1
        Me.lblMaxADRateData.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnRead
        '
        Me.btnRead.Location = New System.Drawing.Point(7, 448)
        Me.btnRead.Name = "btnRead"
        Me.btnRead.Size = New System.Drawing.Size(84, 23)
        Me.btnRead.TabIndex = 1
        Me.btnRead.Text = "ROM読み出し"
        Me.btnRead.UseVisualStyleBackColor = True
        '
        'gbxFixedParam
        '
        Me.gbxFixedParam.BackColor = System.Drawing.SystemColors.Control
        Me.gbxFixedParam.Controls.Add(Me.lblODCurrent)
        Me.gbxFixedParam.Controls.Add(Me.lblMMaxCurrent)
        Me.gbxFixedParam.Controls.Add(Me.lblDMaxCurrent)
        Me.gbxFixedParam.Controls.Add(Me.nudPulseData)
        Me.gbxFixedParam.Controls.Add(Me.nudMotorVoaltageData)
        Me.gbxFixedParam.Controls.Add(Me.nudMotorTypeData)
        Me.gbxFixedParam.Controls.Add(Me.nudMotorMaxCurData)
        Me.gbxFixedParam.Controls.Add(Me.nudMaxRevData)
        Me.gbxFixedParam.Controls.Add(Me.nudMaxCurData)
        Me.gbxFixedParam.Controls.Add(Me.nudMaxADRateData)
        Me.gbxFixedParam.Controls.Add(Me.nudInstantTimeData)
        Me.gbxFixedParam.Controls.Add(Me.nudInstantCurData)
        Me.gbxFixedParam.Controls.Add(Me.pnlModel)
        Me.gbxFixedParam.Controls.Add(Me.lblSerial)
        Me.gbxFixedParam.Controls.Add(Me.lblFirmVer)
        Me.gbxFixedParam.Controls.Add(Me.pnlMaxADRate)
        Me.gbxFixedParam.Controls.Add(Me.lblConformEditorVer)
        Me.gbxFixedParam.Controls.Add(Me.lblMaxADRate)
        Me.gbxFixedParam.Controls.Add(Me.lblConformMotor)
        Me.gbxFixedParam.Controls.Add(Me.lblMotorPeek)
        Me.gbxFixedParam.Controls.Add(Me.lblMotorCtrlType)
        Me.gbxFixedParam.Controls.Add(Me.lblMotorCurrent)
        Me.gbxFixedParam.Controls.Add(Me.tbxModelData)
        Me.gbxFixedParam.Controls.Add(Me.lblMotorEncoder)
        Me.gbxFixedParam.Controls.Add(Me.tbxSerialData)
        Me.gbxFixedParam.Controls.Add(Me.lblModel)
        Me.gbxFixedParam.Controls.Add(Me.lblMaxCur)
        Me.gbxFixedParam.Controls.Add(Me.lblMotorMaxCur)
        Me.gbxFixedParam.Controls.Add(Me.pnlSerial)
        Me.gbxFixedParam.Controls.Add(Me.lblInstantCur)
        Me.gbxFixedParam.Controls.Add(Me.lblInstantTime)
        Me.gbxFixedParam.Controls.Add(Me.pnlFirmVer)
        Me.gbxFixedParam.Controls.Add(Me.lblPulse)
        Me.gbxFixedParam.Controls.Add(Me.tbxFirmVerUpper)
        Me.gbxFixedParam.Controls.Add(Me.lblMaxSpeed)
        Me.gbxFixedParam.Controls.Add(Me.pnlConformEditorVer)
        Me.gbxFixedParam.Controls.Add(Me.lblMotorType)
        Me.gbxFixedParam.Controls.Add(Me.lblMotorVoaltage)
        Me.gbxFixedParam.Controls.Add(Me.lblMode)
        Me.gbxFixedParam.Controls.Add(Me.pnlMaxCur)
        Me.gbxFixedParam.Controls.Add(Me.pnlFeedBack)
        Me.gbxFixedParam.Controls.Add(Me.lblFeedback)
        Me.gbxFixedParam.Controls.Add(Me.lblMaxSpeedUnit)
        Me.gbxFixedParam.Controls.Add(Me.pnlMode)
        Me.gbxFixedParam.Controls.Add(Me.pnlMotorMaxCur)
        Me.gbxFixedParam.Controls.Add(Me.pnlMotorVoltage)
        Me.gbxFixedParam.Controls.Add(Me.lblVoltUnit)
        Me.gbxFixedParam.Controls.Add(Me.lblPulseUnit)
        Me.gbxFixedParam.Controls.Add(Me.pnlMotorType)
        Me.gbxFixedParam.Controls.Add(Me.pnlInstanCur)
        Me.gbxFixedParam.Controls.Add(Me.pnlMaxRev)
        Me.gbxFixedParam.Controls.Add(Me.lblInstantTimeUnit)
        Me.gbxFixedParam.Controls.Add(Me.tbxConformEditorVerUpper)
        Me.gbxFixedParam.Controls.Add(Me.pnlInstantTime)
        Me.gbxFixedParam.Controls.Add(Me.cbxModeData)
        Me.gbxFixedParam.Controls.Add(Me.cbxFeedbackData)
        Me.gbxFixedParam.Controls.Add(Me.pnlPulse)
        Me.gbxFixedParam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gbxFixedParam.Location = New System.Drawing.Point(7, 27)
        Me.gbxFixedParam.Name = "gbxFixedParam"
        Me.gbxFixedParam.Size = New System.Drawing.Size(416, 411)
        Me.gbxFixedParam.TabIndex = 0
        Me.gbxFixedParam.TabStop = False
        '
        'lblODCurrent
        '
        Me.lblODCurrent.AutoSize = True
        Me.lblODCurrent.Location = New System.Drawing.Point(356, 311)
        Me.lblODCurrent.Name = "lblODCurrent"
        Me.lblODCurrent.Size = New System.Drawing.Size(27, 12)
        Me.lblODCurrent.TabIndex = 152
        Me.lblODCurrent.Text = "1.4A"
        '
        'lblMMaxCurrent
        '
        Me.lblMMaxCurrent.AutoSize = True
        Me.lblMMaxCurrent.Location = New System.Drawing.Point(357, 258)
        Me.lblMMaxCurrent.Name = "lblMMaxCurrent"
        Me.lblMMaxCurrent.Size = New System.Drawing.Size(27, 12)
        Me.lblMMaxCurrent.TabIndex = 151
        Me.lblMMaxCurrent.Text = "1.4A"
        '
        'lblDMaxCurrent
        '
        Me.lblDMaxCurrent.AutoSize = True
        Me.lblDMaxCurrent.Location = New System.Drawing.Point(357, 231)
        Me.lblDMaxCurrent.Name = "lblDMaxCurrent"
        Me.lblDMaxCurrent.Size = New System.Drawing.Size(27, 12)
        Me.lblDMaxCurrent.TabIndex = 150
        Me.lblDMaxCurrent.Text = "1.4A"
        '
        'nudPulseData
        '
        Me.nudPulseData.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudPulseData.Location = New System.Drawing.Point(205, 361)
        Me.nudPulseData.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudPulseData.Name = "nudPulseData"
        Me.nudPulseData.Size = New System.Drawing.Size(144, 19)
        Me.nudPulseData.TabIndex = 13
        Me.nudPulseData.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudPulseData.WheelEnable = False
        '
        'nudMotorVoaltageData
        '
        Me.nudMotorVoaltageData.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudMotorVoaltageData.Location = New System.Drawing.Point(205, 145)
        Me.nudMotorVoaltageData.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudMotorVoaltageData.Name = "nudMotorVoaltageData"
        Me.nudMotorVoaltageData.Size = New System.Drawing.Size(144, 19)
        Me.nudMotorVoaltageData.TabIndex = 5
        Me.nudMotorVoaltageData.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudMotorVoaltageData.WheelEnable = False
        '
        'nudMotorTypeData
        '
        Me.nudMotorTypeData.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudMotorTypeData.Location = New System.Drawing.Point(205, 118)
        Me.nudMotorTypeData.Maximum = New Decimal(New Integer() {16777215, 0, 0, 0})
        Me.nudMotorTypeData.Name = "nudMotorTypeData"
        Me.nudMotorTypeData.Size = New System.Drawing.Size(144, 19)
        Me.nudMotorTypeData.TabIndex = 4
        Me.nudMotorTypeData.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudMotorTypeData.WheelEnable = False
        '
        'nudMotorMaxCurData
        '
        Me.nudMotorMaxCurData.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudMotorMaxCurData.Location = New System.Drawing.Point(205, 253)
        Me.nudMotorMaxCurData.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudMotorMaxCurData.Name = "nudMotorMaxCurData"
        Me.nudMotorMaxCurData.Size = New System.Drawing.Size(144, 19)
        Me.nudMotorMaxCurData.TabIndex = 9
        Me.nudMotorMaxCurData.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudMotorMaxCurData.WheelEnable = False
        '
        'nudMaxRevData
        '
        Me.nudMaxRevData.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudMaxRevData.Location = New System.Drawing.Point(205, 388)
        Me.nudMaxRevData.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudMaxRevData.Name = "nudMaxRevData"
        Me.nudMaxRevData.Size = New System.Drawing.Size(144, 19)
        Me.nudMaxRevData.TabIndex = 14
        Me.nudMaxRevData.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudMaxRevData.WheelEnable = False
        '
        'nudMaxCurData
        '
        Me.nudMaxCurData.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudMaxCurData.Location = New System.Drawing.Point(205, 226)
        Me.nudMaxCurData.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudMaxCurData.Name = "nudMaxCurData"
        Me.nudMaxCurData.Size = New System.Drawing.Size(144, 19)
        Me.nudMaxCurData.TabIndex = 8
        Me.nudMaxCurData.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudMaxCurData.WheelEnable = False
        '
        'nudMaxADRateData
        '
        Me.nudMaxADRateData.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudMaxADRateData.Location = New System.Drawing.Point(205, 280)
        Me.nudMaxADRateData.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudMaxADRateData.Name = "nudMaxADRateData"
        Me.nudMaxADRateData.Size = New System.Drawing.Size(144, 19)
        Me.nudMaxADRateData.TabIndex = 10
        Me.nudMaxADRateData.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudMaxADRateData.WheelEnable = False
        '
        'nudInstantTimeData
        '
        Me.nudInstantTimeData.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudInstantTimeData.Location = New System.Drawing.Point(205, 334)
        Me.nudInstantTimeData.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudInstantTimeData.Name = "nudInstantTimeData"
        Me.nudInstantTimeData.Size = New System.Drawing.Size(144, 19)
        Me.nudInstantTimeData.TabIndex = 12
        Me.nudInstantTimeData.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudInstantTimeData.WheelEnable = False
        '
        'nudInstantCurData
        '
        Me.nudInstantCurData.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudInstantCurData.Location = New System.Drawing.Point(205, 307)
        Me.nudInstantCurData.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudInstantCurData.Name = "nudInstantCurData"
        Me.nudInstantCurData.Size = New System.Drawing.Size(144, 19)
        Me.nudInstantCurData.TabIndex = 11
        Me.nudInstantCurData.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudInstantCurData.WheelEnable = False
        '
        'nudID
        '
        Me.nudID.Location = New System.Drawing.Point(29, 31)
        Me.nudID.Maximum = New Decimal(New Integer() {14, 0, 0, 0})
        Me.nudID.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudID.Name = "nudID"
        Me.nudID.Size = New System.Drawing.Size(58, 19)
        Me.nudID.TabIndex = 17
        Me.nudID.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudID.Visible = False
        Me.nudID.WheelEnable = False
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(348, 448)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 127
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(267, 448)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 128
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'FixedInfo
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(430, 480)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.nudID)
        Me.Controls.Add(Me.gbxFixedParam)
        Me.Controls.Add(Me.btnRead)
        Me.Controls.Add(Me.btnSend)
        Me.Controls.Add(Me.lblConnect)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.MenuStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FixedInfo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "固定設定"
        Me.pnlModel.ResumeLayout(False)
        Me.pnlSerial.ResumeLayout(False)
        Me.pnlFirmVer.ResumeLayout(False)
        Me.pnlConformEditorVer.ResumeLayout(False)
        Me.pnlMaxCur.ResumeLayout(False)
        Me.pnlMotorMaxCur.ResumeLayout(False)
        Me.pnlInstanCur.ResumeLayout(False)
        Me.pnlInstantTime.ResumeLayout(False)
        Me.pnlPulse.ResumeLayout(False)
        Me.pnlMaxRev.ResumeLayout(False)
        Me.pnlMotorType.ResumeLayout(False)
        Me.pnlMotorVoltage.ResumeLayout(False)
        Me.pnlMode.ResumeLayout(False)
        Me.pnlFeedBack.ResumeLayout(False)
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.pnlMaxADRate.ResumeLayout(False)
        Me.gbxFixedParam.ResumeLayout(False)
        Me.gbxFixedParam.PerformLayout()
        CType(Me.nudPulseData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMotorVoaltageData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMotorTypeData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMotorMaxCurData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMaxRevData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMaxCurData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMaxADRateData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudInstantTimeData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudInstantCurData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
