Partial Class MotorConfig
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MotorConfig))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.ファイルFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.開くOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.保存SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.終了XToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.btnSend = New System.Windows.Forms.Button()
        Me.btnRomRead = New System.Windows.Forms.Button()
        Me.gbxConfig = New System.Windows.Forms.GroupBox()
        Me.lblContAdjUnit = New System.Windows.Forms.Label()
        Me.nudContAdj = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.lblContAdj = New System.Windows.Forms.Label()
        Me.lblCprm3Unit = New System.Windows.Forms.Label()
        Me.lblCprm4 = New System.Windows.Forms.Label()
        Me.lblCprm3 = New System.Windows.Forms.Label()
        Me.lblCprm2 = New System.Windows.Forms.Label()
        Me.lblCprm1 = New System.Windows.Forms.Label()
        Me.nudCprm4 = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.nudCprm3 = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.nudCprm2 = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.nudCprm1 = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.lblCurPrm = New System.Windows.Forms.Label()
        Me.nudCCWLimit = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.nudCWLimit = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.btnConfigMirror = New System.Windows.Forms.Button()
        Me.nudPunch = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.nudDGain = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.nudIGain = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.nudPGain = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.nudInitSpeed = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.nudDecel = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.nudAccel = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.nudSpdLmt = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.nudInposition = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.nudAutoCurrentDown = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.nudCurLmt = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.ckbDCMotor2Dir = New System.Windows.Forms.CheckBox()
        Me.lblDCMt2Dir = New System.Windows.Forms.Label()
        Me.lblAutoCurrentDown = New System.Windows.Forms.Label()
        Me.lblAutoCurrentDownUnit = New System.Windows.Forms.Label()
        Me.ckbEncDir = New System.Windows.Forms.CheckBox()
        Me.ckbMotorDir = New System.Windows.Forms.CheckBox()
        Me.lblEncDir = New System.Windows.Forms.Label()
        Me.lblPGainUnit = New System.Windows.Forms.Label()
        Me.lblPGain = New System.Windows.Forms.Label()
        Me.lblDGainUnit = New System.Windows.Forms.Label()
        Me.lblIGainUnit = New System.Windows.Forms.Label()
        Me.lblPunchUnit = New System.Windows.Forms.Label()
        Me.lblPunch = New System.Windows.Forms.Label()
        Me.lblMtDir = New System.Windows.Forms.Label()
        Me.lblPlsDiv = New System.Windows.Forms.Label()
        Me.lblInitSpeedUnit = New System.Windows.Forms.Label()
        Me.cbxPulseDivide = New System.Windows.Forms.ComboBox()
        Me.lblDGain = New System.Windows.Forms.Label()
        Me.lblIGain = New System.Windows.Forms.Label()
        Me.lblCCWLimitUnit = New System.Windows.Forms.Label()
        Me.lblCWLimitUnit = New System.Windows.Forms.Label()
        Me.lblSpeedRateUnit = New System.Windows.Forms.Label()
        Me.lblDirection = New System.Windows.Forms.Label()
        Me.lblPulseDivide = New System.Windows.Forms.Label()
        Me.ｌｂｌInpositionUnit = New System.Windows.Forms.Label()
        Me.lblSpeedUnit = New System.Windows.Forms.Label()
        Me.lblCurrentUnit = New System.Windows.Forms.Label()
        Me.lblUpperCurrentLimit = New System.Windows.Forms.Label()
        Me.lblCWLimit = New System.Windows.Forms.Label()
        Me.lblUpperSpeedLimit = New System.Windows.Forms.Label()
        Me.lblInposition = New System.Windows.Forms.Label()
        Me.lblCCWLimit = New System.Windows.Forms.Label()
        Me.lblSpeedRate = New System.Windows.Forms.Label()
        Me.lblInitSpeed = New System.Windows.Forms.Label()
        Me.lblHiVoltUnit = New System.Windows.Forms.Label()
        Me.lblLowVoltUnit = New System.Windows.Forms.Label()
        Me.lblHiVoltage = New System.Windows.Forms.Label()
        Me.lblTemperature = New System.Windows.Forms.Label()
        Me.lblLowVoltage = New System.Windows.Forms.Label()
        Me.lblPulseMargineUnit = New System.Windows.Forms.Label()
        Me.lblPulseMargin = New System.Windows.Forms.Label()
        Me.lblEncTimOut = New System.Windows.Forms.Label()
        Me.lblEncTimeOutUnit = New System.Windows.Forms.Label()
        Me.lblMotorErrorSetup = New System.Windows.Forms.Label()
        Me.lblTemperatureUnit = New System.Windows.Forms.Label()
        Me.lblTemperLimit = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.nudEncTimeOut = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.nudPulseMargin = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.nudTemperLimit = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.nudLoVoltage = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.nudHiVoltage = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.btnUnlock = New System.Windows.Forms.Button()
        Me.btnROMWrite = New System.Windows.Forms.Button()
        Me.gbxError = New System.Windows.Forms.GroupBox()
        Me.lblMtCurLmt = New System.Windows.Forms.Label()
        Me.nudMtCurLmt = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.lblVoltageLimit = New System.Windows.Forms.Label()
        Me.txtSelectID = New System.Windows.Forms.Label()
        Me.LblSelectID = New System.Windows.Forms.Label()
        Me.pbxLock = New System.Windows.Forms.PictureBox()
        Me.lblNoteWriteReboot = New System.Windows.Forms.Label()
        Me.MenuStrip.SuspendLayout()
        Me.gbxConfig.SuspendLayout()
        CType(Me.nudContAdj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCprm4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCprm3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCprm2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCprm1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCCWLimit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCWLimit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudPunch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDGain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudIGain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudPGain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudInitSpeed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDecel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudAccel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSpdLmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudInposition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudAutoCurrentDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCurLmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudEncTimeOut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudPulseMargin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTemperLimit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLoVoltage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudHiVoltage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxError.SuspendLayout()
        CType(Me.nudMtCurLmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxLock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルFToolStripMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(521, 26)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip1"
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
        'btnSend
        '
        Me.btnSend.Location = New System.Drawing.Point(420, 570)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(88, 23)
        Me.btnSend.TabIndex = 26
        Me.btnSend.Text = "設定書き込み"
        Me.ToolTip1.SetToolTip(Me.btnSend, "選択されているIDのSEEDへ表示している設定を転送します。")
        Me.btnSend.UseVisualStyleBackColor = True
        '
        'btnRomRead
        '
        Me.btnRomRead.Location = New System.Drawing.Point(9, 570)
        Me.btnRomRead.Name = "btnRomRead"
        Me.btnRomRead.Size = New System.Drawing.Size(88, 23)
        Me.btnRomRead.TabIndex = 23
        Me.btnRomRead.Text = "設定読み出し"
        Me.ToolTip1.SetToolTip(Me.btnRomRead, "選択されているIDのSEEDのモータ設定を読み出します。")
        Me.btnRomRead.UseVisualStyleBackColor = True
        '
        'gbxConfig
        '
        Me.gbxConfig.BackColor = System.Drawing.SystemColors.Control
        Me.gbxConfig.Controls.Add(Me.lblContAdjUnit)
        Me.gbxConfig.Controls.Add(Me.nudContAdj)
        Me.gbxConfig.Controls.Add(Me.lblContAdj)
        Me.gbxConfig.Controls.Add(Me.lblCprm3Unit)
        Me.gbxConfig.Controls.Add(Me.lblCprm4)
        Me.gbxConfig.Controls.Add(Me.lblCprm3)
        Me.gbxConfig.Controls.Add(Me.lblCprm2)
        Me.gbxConfig.Controls.Add(Me.lblCprm1)
        Me.gbxConfig.Controls.Add(Me.nudCprm4)
        Me.gbxConfig.Controls.Add(Me.nudCprm3)
        Me.gbxConfig.Controls.Add(Me.nudCprm2)
        Me.gbxConfig.Controls.Add(Me.nudCprm1)
        Me.gbxConfig.Controls.Add(Me.lblCurPrm)
        Me.gbxConfig.Controls.Add(Me.nudCCWLimit)
        Me.gbxConfig.Controls.Add(Me.nudCWLimit)
        Me.gbxConfig.Controls.Add(Me.btnConfigMirror)
        Me.gbxConfig.Controls.Add(Me.nudPunch)
        Me.gbxConfig.Controls.Add(Me.nudDGain)
        Me.gbxConfig.Controls.Add(Me.nudIGain)
        Me.gbxConfig.Controls.Add(Me.nudPGain)
        Me.gbxConfig.Controls.Add(Me.nudInitSpeed)
        Me.gbxConfig.Controls.Add(Me.nudDecel)
        Me.gbxConfig.Controls.Add(Me.nudAccel)
        Me.gbxConfig.Controls.Add(Me.nudSpdLmt)
        Me.gbxConfig.Controls.Add(Me.nudInposition)
        Me.gbxConfig.Controls.Add(Me.nudAutoCurrentDown)
        Me.gbxConfig.Controls.Add(Me.nudCurLmt)
        Me.gbxConfig.Controls.Add(Me.ckbDCMotor2Dir)
        Me.gbxConfig.Controls.Add(Me.lblDCMt2Dir)
        Me.gbxConfig.Controls.Add(Me.lblAutoCurrentDown)
        Me.gbxConfig.Controls.Add(Me.lblAutoCurrentDownUnit)
        Me.gbxConfig.Controls.Add(Me.ckbEncDir)
        Me.gbxConfig.Controls.Add(Me.ckbMotorDir)
        Me.gbxConfig.Controls.Add(Me.lblEncDir)
        Me.gbxConfig.Controls.Add(Me.lblPGainUnit)
        Me.gbxConfig.Controls.Add(Me.lblPGain)
        Me.gbxConfig.Controls.Add(Me.lblDGainUnit)
        Me.gbxConfig.Controls.Add(Me.lblIGainUnit)
        Me.gbxConfig.Controls.Add(Me.lblPunchUnit)
        Me.gbxConfig.Controls.Add(Me.lblPunch)
        Me.gbxConfig.Controls.Add(Me.lblMtDir)
        Me.gbxConfig.Controls.Add(Me.lblPlsDiv)
        Me.gbxConfig.Controls.Add(Me.lblInitSpeedUnit)
        Me.gbxConfig.Controls.Add(Me.cbxPulseDivide)
        Me.gbxConfig.Controls.Add(Me.lblDGain)
        Me.gbxConfig.Controls.Add(Me.lblIGain)
        Me.gbxConfig.Controls.Add(Me.lblCCWLimitUnit)
        Me.gbxConfig.Controls.Add(Me.lblCWLimitUnit)
        Me.gbxConfig.Controls.Add(Me.lblSpeedRateUnit)
        Me.gbxConfig.Controls.Add(Me.lblDirection)
        Me.gbxConfig.Controls.Add(Me.lblPulseDivide)
        Me.gbxConfig.Controls.Add(Me.ｌｂｌInpositionUnit)
        Me.gbxConfig.Controls.Add(Me.lblSpeedUnit)
        Me.gbxConfig.Controls.Add(Me.lblCurrentUnit)
        Me.gbxConfig.Controls.Add(Me.lblUpperCurrentLimit)
        Me.gbxConfig.Controls.Add(Me.lblCWLimit)
        Me.gbxConfig.Controls.Add(Me.lblUpperSpeedLimit)
        Me.gbxConfig.Controls.Add(Me.lblInposition)
        Me.gbxConfig.Controls.Add(Me.lblCCWLimit)
        Me.gbxConfig.Controls.Add(Me.lblSpeedRate)
        Me.gbxConfig.Controls.Add(Me.lblInitSpeed)
        Me.gbxConfig.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gbxConfig.ForeColor = System.Drawing.SystemColors.WindowText
        Me.gbxConfig.Location = New System.Drawing.Point(12, 37)
        Me.gbxConfig.Name = "gbxConfig"
        Me.gbxConfig.Size = New System.Drawing.Size(497, 366)
        Me.gbxConfig.TabIndex = 0
        Me.gbxConfig.TabStop = False
        Me.gbxConfig.Text = "設定パラメータ"
        '
        'lblContAdjUnit
        '
        Me.lblContAdjUnit.AutoSize = True
        Me.lblContAdjUnit.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblContAdjUnit.Location = New System.Drawing.Point(211, 230)
        Me.lblContAdjUnit.Name = "lblContAdjUnit"
        Me.lblContAdjUnit.Size = New System.Drawing.Size(11, 12)
        Me.lblContAdjUnit.TabIndex = 95
        Me.lblContAdjUnit.Text = "%"
        '
        'nudContAdj
        '
        Me.nudContAdj.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudContAdj.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudContAdj.Location = New System.Drawing.Point(155, 225)
        Me.nudContAdj.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudContAdj.Name = "nudContAdj"
        Me.nudContAdj.Size = New System.Drawing.Size(49, 20)
        Me.nudContAdj.TabIndex = 94
        Me.nudContAdj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudContAdj, "連続補正値を設定します。")
        Me.nudContAdj.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudContAdj.WheelEnable = False
        '
        'lblContAdj
        '
        Me.lblContAdj.AutoSize = True
        Me.lblContAdj.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblContAdj.Location = New System.Drawing.Point(6, 230)
        Me.lblContAdj.Name = "lblContAdj"
        Me.lblContAdj.Size = New System.Drawing.Size(53, 12)
        Me.lblContAdj.TabIndex = 93
        Me.lblContAdj.Text = "連続補正"
        '
        'lblCprm3Unit
        '
        Me.lblCprm3Unit.AutoSize = True
        Me.lblCprm3Unit.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCprm3Unit.Location = New System.Drawing.Point(359, 87)
        Me.lblCprm3Unit.Name = "lblCprm3Unit"
        Me.lblCprm3Unit.Size = New System.Drawing.Size(23, 12)
        Me.lblCprm3Unit.TabIndex = 92
        Me.lblCprm3Unit.Text = "pps"
        '
        'lblCprm4
        '
        Me.lblCprm4.AutoSize = True
        Me.lblCprm4.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCprm4.Location = New System.Drawing.Point(410, 69)
        Me.lblCprm4.Name = "lblCprm4"
        Me.lblCprm4.Size = New System.Drawing.Size(44, 11)
        Me.lblCprm4.TabIndex = 91
        Me.lblCprm4.Text = "lblCprm4"
        '
        'lblCprm3
        '
        Me.lblCprm3.AutoSize = True
        Me.lblCprm3.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCprm3.Location = New System.Drawing.Point(304, 69)
        Me.lblCprm3.Name = "lblCprm3"
        Me.lblCprm3.Size = New System.Drawing.Size(44, 11)
        Me.lblCprm3.TabIndex = 90
        Me.lblCprm3.Text = "lblCprm3"
        '
        'lblCprm2
        '
        Me.lblCprm2.AutoSize = True
        Me.lblCprm2.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCprm2.Location = New System.Drawing.Point(228, 69)
        Me.lblCprm2.Name = "lblCprm2"
        Me.lblCprm2.Size = New System.Drawing.Size(44, 11)
        Me.lblCprm2.TabIndex = 89
        Me.lblCprm2.Text = "lblCprm2"
        '
        'lblCprm1
        '
        Me.lblCprm1.AutoSize = True
        Me.lblCprm1.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCprm1.Location = New System.Drawing.Point(155, 69)
        Me.lblCprm1.Name = "lblCprm1"
        Me.lblCprm1.Size = New System.Drawing.Size(44, 11)
        Me.lblCprm1.TabIndex = 88
        Me.lblCprm1.Text = "lblCprm1"
        '
        'nudCprm4
        '
        Me.nudCprm4.Font = New System.Drawing.Font("MS UI Gothic", 9.7!)
        Me.nudCprm4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudCprm4.Location = New System.Drawing.Point(412, 81)
        Me.nudCprm4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.nudCprm4.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudCprm4.Name = "nudCprm4"
        Me.nudCprm4.Size = New System.Drawing.Size(49, 20)
        Me.nudCprm4.TabIndex = 87
        Me.nudCprm4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudCprm4, "ドライバへの指令最大電流。定格電流からの割合。")
        Me.nudCprm4.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCprm4.WheelEnable = False
        '
        'nudCprm3
        '
        Me.nudCprm3.Font = New System.Drawing.Font("MS UI Gothic", 9.7!)
        Me.nudCprm3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudCprm3.Location = New System.Drawing.Point(304, 81)
        Me.nudCprm3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.nudCprm3.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudCprm3.Name = "nudCprm3"
        Me.nudCprm3.Size = New System.Drawing.Size(49, 20)
        Me.nudCprm3.TabIndex = 86
        Me.nudCprm3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudCprm3, "ドライバへの指令最大電流。定格電流からの割合。")
        Me.nudCprm3.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCprm3.WheelEnable = False
        '
        'nudCprm2
        '
        Me.nudCprm2.Font = New System.Drawing.Font("MS UI Gothic", 9.7!)
        Me.nudCprm2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudCprm2.Location = New System.Drawing.Point(230, 81)
        Me.nudCprm2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.nudCprm2.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudCprm2.Name = "nudCprm2"
        Me.nudCprm2.Size = New System.Drawing.Size(49, 20)
        Me.nudCprm2.TabIndex = 85
        Me.nudCprm2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudCprm2, "ドライバへの指令最大電流。定格電流からの割合。")
        Me.nudCprm2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCprm2.WheelEnable = False
        '
        'nudCprm1
        '
        Me.nudCprm1.Font = New System.Drawing.Font("MS UI Gothic", 9.7!)
        Me.nudCprm1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudCprm1.Location = New System.Drawing.Point(156, 81)
        Me.nudCprm1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.nudCprm1.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudCprm1.Name = "nudCprm1"
        Me.nudCprm1.Size = New System.Drawing.Size(49, 20)
        Me.nudCprm1.TabIndex = 84
        Me.nudCprm1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudCprm1, "ドライバへの指令最大電流。定格電流からの割合。")
        Me.nudCprm1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCprm1.WheelEnable = False
        '
        'lblCurPrm
        '
        Me.lblCurPrm.AutoSize = True
        Me.lblCurPrm.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCurPrm.Location = New System.Drawing.Point(7, 87)
        Me.lblCurPrm.Name = "lblCurPrm"
        Me.lblCurPrm.Size = New System.Drawing.Size(73, 12)
        Me.lblCurPrm.TabIndex = 83
        Me.lblCurPrm.Text = "電流パラメータ"
        Me.ToolTip1.SetToolTip(Me.lblCurPrm, "ドライバの電流パラメータを設定します。")
        '
        'nudCCWLimit
        '
        Me.nudCCWLimit.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudCCWLimit.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudCCWLimit.Location = New System.Drawing.Point(156, 274)
        Me.nudCCWLimit.Maximum = New Decimal(New Integer() {8388607, 0, 0, 0})
        Me.nudCCWLimit.Minimum = New Decimal(New Integer() {8388608, 0, 0, -2147483648})
        Me.nudCCWLimit.Name = "nudCCWLimit"
        Me.nudCCWLimit.Size = New System.Drawing.Size(95, 20)
        Me.nudCCWLimit.TabIndex = 13
        Me.nudCCWLimit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudCCWLimit, "マイナス方向のソフトウェアリミット。")
        Me.nudCCWLimit.WheelEnable = False
        '
        'nudCWLimit
        '
        Me.nudCWLimit.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudCWLimit.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudCWLimit.Location = New System.Drawing.Point(156, 249)
        Me.nudCWLimit.Maximum = New Decimal(New Integer() {8388607, 0, 0, 0})
        Me.nudCWLimit.Minimum = New Decimal(New Integer() {8388608, 0, 0, -2147483648})
        Me.nudCWLimit.Name = "nudCWLimit"
        Me.nudCWLimit.Size = New System.Drawing.Size(95, 20)
        Me.nudCWLimit.TabIndex = 12
        Me.nudCWLimit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudCWLimit, "プラス方向のソフトウェアリミット。")
        Me.nudCWLimit.WheelEnable = False
        '
        'btnConfigMirror
        '
        Me.btnConfigMirror.Location = New System.Drawing.Point(422, 170)
        Me.btnConfigMirror.Name = "btnConfigMirror"
        Me.btnConfigMirror.Size = New System.Drawing.Size(75, 23)
        Me.btnConfigMirror.TabIndex = 3
        Me.btnConfigMirror.Text = "For Debug"
        Me.btnConfigMirror.UseVisualStyleBackColor = True
        Me.btnConfigMirror.Visible = False
        '
        'nudPunch
        '
        Me.nudPunch.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudPunch.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudPunch.Location = New System.Drawing.Point(155, 201)
        Me.nudPunch.Name = "nudPunch"
        Me.nudPunch.Size = New System.Drawing.Size(49, 20)
        Me.nudPunch.TabIndex = 10
        Me.nudPunch.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudPunch, "初期起動トルク。ドライバへの指令最大電流。定格電流からの割合。")
        Me.nudPunch.WheelEnable = False
        '
        'nudDGain
        '
        Me.nudDGain.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudDGain.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudDGain.Location = New System.Drawing.Point(352, 261)
        Me.nudDGain.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudDGain.Name = "nudDGain"
        Me.nudDGain.Size = New System.Drawing.Size(95, 20)
        Me.nudDGain.TabIndex = 9
        Me.nudDGain.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudDGain, "微分ゲイン（D)")
        Me.nudDGain.WheelEnable = False
        '
        'nudIGain
        '
        Me.nudIGain.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudIGain.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudIGain.Location = New System.Drawing.Point(352, 237)
        Me.nudIGain.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudIGain.Name = "nudIGain"
        Me.nudIGain.Size = New System.Drawing.Size(95, 20)
        Me.nudIGain.TabIndex = 8
        Me.nudIGain.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudIGain, "積分ゲイン（I）")
        Me.nudIGain.WheelEnable = False
        '
        'nudPGain
        '
        Me.nudPGain.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudPGain.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudPGain.Location = New System.Drawing.Point(156, 177)
        Me.nudPGain.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudPGain.Name = "nudPGain"
        Me.nudPGain.Size = New System.Drawing.Size(95, 20)
        Me.nudPGain.TabIndex = 7
        Me.nudPGain.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudPGain, "比例（P）ゲイン。")
        Me.nudPGain.WheelEnable = False
        '
        'nudInitSpeed
        '
        Me.nudInitSpeed.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudInitSpeed.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudInitSpeed.Location = New System.Drawing.Point(156, 153)
        Me.nudInitSpeed.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudInitSpeed.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudInitSpeed.Name = "nudInitSpeed"
        Me.nudInitSpeed.Size = New System.Drawing.Size(95, 20)
        Me.nudInitSpeed.TabIndex = 6
        Me.nudInitSpeed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudInitSpeed, "初期速度。")
        Me.nudInitSpeed.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudInitSpeed.WheelEnable = False
        '
        'nudDecel
        '
        Me.nudDecel.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudDecel.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudDecel.Location = New System.Drawing.Point(257, 129)
        Me.nudDecel.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudDecel.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudDecel.Name = "nudDecel"
        Me.nudDecel.Size = New System.Drawing.Size(95, 20)
        Me.nudDecel.TabIndex = 5
        Me.nudDecel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudDecel, "減速レート。")
        Me.nudDecel.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudDecel.WheelEnable = False
        '
        'nudAccel
        '
        Me.nudAccel.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudAccel.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudAccel.Location = New System.Drawing.Point(156, 129)
        Me.nudAccel.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudAccel.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudAccel.Name = "nudAccel"
        Me.nudAccel.Size = New System.Drawing.Size(95, 20)
        Me.nudAccel.TabIndex = 4
        Me.nudAccel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudAccel, "加速レート。")
        Me.nudAccel.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudAccel.WheelEnable = False
        '
        'nudSpdLmt
        '
        Me.nudSpdLmt.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudSpdLmt.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudSpdLmt.Location = New System.Drawing.Point(156, 45)
        Me.nudSpdLmt.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudSpdLmt.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSpdLmt.Name = "nudSpdLmt"
        Me.nudSpdLmt.Size = New System.Drawing.Size(95, 20)
        Me.nudSpdLmt.TabIndex = 2
        Me.nudSpdLmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudSpdLmt, "最大速度。")
        Me.nudSpdLmt.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSpdLmt.WheelEnable = False
        '
        'nudInposition
        '
        Me.nudInposition.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudInposition.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudInposition.Location = New System.Drawing.Point(156, 105)
        Me.nudInposition.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudInposition.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudInposition.Name = "nudInposition"
        Me.nudInposition.Size = New System.Drawing.Size(95, 20)
        Me.nudInposition.TabIndex = 3
        Me.nudInposition.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudInposition, "目標位置到達を判定する幅。")
        Me.nudInposition.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudInposition.WheelEnable = False
        '
        'nudAutoCurrentDown
        '
        Me.nudAutoCurrentDown.Font = New System.Drawing.Font("MS UI Gothic", 9.7!)
        Me.nudAutoCurrentDown.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudAutoCurrentDown.Location = New System.Drawing.Point(230, 21)
        Me.nudAutoCurrentDown.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.nudAutoCurrentDown.Name = "nudAutoCurrentDown"
        Me.nudAutoCurrentDown.Size = New System.Drawing.Size(49, 20)
        Me.nudAutoCurrentDown.TabIndex = 1
        Me.nudAutoCurrentDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudAutoCurrentDown, "ステッピング・モータ停止時の励磁電流。定格電流からの割合。")
        Me.nudAutoCurrentDown.WheelEnable = False
        '
        'nudCurLmt
        '
        Me.nudCurLmt.Font = New System.Drawing.Font("MS UI Gothic", 9.7!)
        Me.nudCurLmt.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudCurLmt.Location = New System.Drawing.Point(156, 21)
        Me.nudCurLmt.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.nudCurLmt.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.nudCurLmt.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCurLmt.Name = "nudCurLmt"
        Me.nudCurLmt.Size = New System.Drawing.Size(49, 20)
        Me.nudCurLmt.TabIndex = 0
        Me.nudCurLmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudCurLmt, "ドライバへの指令最大電流。定格電流からの割合。")
        Me.nudCurLmt.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCurLmt.WheelEnable = False
        '
        'ckbDCMotor2Dir
        '
        Me.ckbDCMotor2Dir.AutoSize = True
        Me.ckbDCMotor2Dir.Location = New System.Drawing.Point(385, 342)
        Me.ckbDCMotor2Dir.Name = "ckbDCMotor2Dir"
        Me.ckbDCMotor2Dir.Size = New System.Drawing.Size(15, 14)
        Me.ckbDCMotor2Dir.TabIndex = 17
        Me.ckbDCMotor2Dir.UseVisualStyleBackColor = True
        '
        'lblDCMt2Dir
        '
        Me.lblDCMt2Dir.AutoSize = True
        Me.lblDCMt2Dir.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDCMt2Dir.Location = New System.Drawing.Point(385, 324)
        Me.lblDCMt2Dir.Name = "lblDCMt2Dir"
        Me.lblDCMt2Dir.Size = New System.Drawing.Size(72, 11)
        Me.lblDCMt2Dir.TabIndex = 82
        Me.lblDCMt2Dir.Text = "DCモータ2反転"
        '
        'lblAutoCurrentDown
        '
        Me.lblAutoCurrentDown.AutoSize = True
        Me.lblAutoCurrentDown.Font = New System.Drawing.Font("MS UI Gothic", 8.25!)
        Me.lblAutoCurrentDown.Location = New System.Drawing.Point(230, 10)
        Me.lblAutoCurrentDown.Name = "lblAutoCurrentDown"
        Me.lblAutoCurrentDown.Size = New System.Drawing.Size(98, 11)
        Me.lblAutoCurrentDown.TabIndex = 80
        Me.lblAutoCurrentDown.Text = "オート・カレント・ダウン"
        '
        'lblAutoCurrentDownUnit
        '
        Me.lblAutoCurrentDownUnit.AutoSize = True
        Me.lblAutoCurrentDownUnit.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAutoCurrentDownUnit.Location = New System.Drawing.Point(287, 25)
        Me.lblAutoCurrentDownUnit.Name = "lblAutoCurrentDownUnit"
        Me.lblAutoCurrentDownUnit.Size = New System.Drawing.Size(11, 12)
        Me.lblAutoCurrentDownUnit.TabIndex = 79
        Me.lblAutoCurrentDownUnit.Text = "%"
        '
        'ckbEncDir
        '
        Me.ckbEncDir.AutoSize = True
        Me.ckbEncDir.Location = New System.Drawing.Point(272, 342)
        Me.ckbEncDir.Name = "ckbEncDir"
        Me.ckbEncDir.Size = New System.Drawing.Size(15, 14)
        Me.ckbEncDir.TabIndex = 16
        Me.ckbEncDir.UseVisualStyleBackColor = True
        '
        'ckbMotorDir
        '
        Me.ckbMotorDir.AutoSize = True
        Me.ckbMotorDir.Location = New System.Drawing.Point(159, 342)
        Me.ckbMotorDir.Name = "ckbMotorDir"
        Me.ckbMotorDir.Size = New System.Drawing.Size(15, 14)
        Me.ckbMotorDir.TabIndex = 15
        Me.ckbMotorDir.UseVisualStyleBackColor = True
        '
        'lblEncDir
        '
        Me.lblEncDir.AutoSize = True
        Me.lblEncDir.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblEncDir.Location = New System.Drawing.Point(272, 324)
        Me.lblEncDir.Name = "lblEncDir"
        Me.lblEncDir.Size = New System.Drawing.Size(68, 11)
        Me.lblEncDir.TabIndex = 60
        Me.lblEncDir.Text = "エンコーダ反転"
        '
        'lblPGainUnit
        '
        Me.lblPGainUnit.AutoSize = True
        Me.lblPGainUnit.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPGainUnit.Location = New System.Drawing.Point(258, 182)
        Me.lblPGainUnit.Name = "lblPGainUnit"
        Me.lblPGainUnit.Size = New System.Drawing.Size(43, 12)
        Me.lblPGainUnit.TabIndex = 59
        Me.lblPGainUnit.Text = "(/1000)"
        '
        'lblPGain
        '
        Me.lblPGain.AutoSize = True
        Me.lblPGain.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPGain.Location = New System.Drawing.Point(8, 182)
        Me.lblPGain.Name = "lblPGain"
        Me.lblPGain.Size = New System.Drawing.Size(76, 12)
        Me.lblPGain.TabIndex = 57
        Me.lblPGain.Text = "比例（P）ゲイン"
        '
        'lblDGainUnit
        '
        Me.lblDGainUnit.AutoSize = True
        Me.lblDGainUnit.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDGainUnit.Location = New System.Drawing.Point(454, 265)
        Me.lblDGainUnit.Name = "lblDGainUnit"
        Me.lblDGainUnit.Size = New System.Drawing.Size(37, 12)
        Me.lblDGainUnit.TabIndex = 56
        Me.lblDGainUnit.Text = "(/100)"
        '
        'lblIGainUnit
        '
        Me.lblIGainUnit.AutoSize = True
        Me.lblIGainUnit.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblIGainUnit.Location = New System.Drawing.Point(454, 242)
        Me.lblIGainUnit.Name = "lblIGainUnit"
        Me.lblIGainUnit.Size = New System.Drawing.Size(37, 12)
        Me.lblIGainUnit.TabIndex = 55
        Me.lblIGainUnit.Text = "(/100)"
        '
        'lblPunchUnit
        '
        Me.lblPunchUnit.AutoSize = True
        Me.lblPunchUnit.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPunchUnit.Location = New System.Drawing.Point(211, 206)
        Me.lblPunchUnit.Name = "lblPunchUnit"
        Me.lblPunchUnit.Size = New System.Drawing.Size(37, 12)
        Me.lblPunchUnit.TabIndex = 54
        Me.lblPunchUnit.Text = "(/10)%"
        '
        'lblPunch
        '
        Me.lblPunch.AutoSize = True
        Me.lblPunch.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPunch.Location = New System.Drawing.Point(8, 206)
        Me.lblPunch.Name = "lblPunch"
        Me.lblPunch.Size = New System.Drawing.Size(33, 12)
        Me.lblPunch.TabIndex = 52
        Me.lblPunch.Text = "パンチ"
        '
        'lblMtDir
        '
        Me.lblMtDir.AutoSize = True
        Me.lblMtDir.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMtDir.Location = New System.Drawing.Point(153, 324)
        Me.lblMtDir.Name = "lblMtDir"
        Me.lblMtDir.Size = New System.Drawing.Size(52, 11)
        Me.lblMtDir.TabIndex = 50
        Me.lblMtDir.Text = "モータ反転"
        '
        'lblPlsDiv
        '
        Me.lblPlsDiv.AutoSize = True
        Me.lblPlsDiv.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.lblPlsDiv.Location = New System.Drawing.Point(83, 302)
        Me.lblPlsDiv.Name = "lblPlsDiv"
        Me.lblPlsDiv.Size = New System.Drawing.Size(70, 12)
        Me.lblPlsDiv.TabIndex = 47
        Me.lblPlsDiv.Text = "パルス分割数"
        '
        'lblInitSpeedUnit
        '
        Me.lblInitSpeedUnit.AutoSize = True
        Me.lblInitSpeedUnit.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInitSpeedUnit.Location = New System.Drawing.Point(257, 158)
        Me.lblInitSpeedUnit.Name = "lblInitSpeedUnit"
        Me.lblInitSpeedUnit.Size = New System.Drawing.Size(55, 12)
        Me.lblInitSpeedUnit.TabIndex = 46
        Me.lblInitSpeedUnit.Text = "(×10)pps"
        '
        'cbxPulseDivide
        '
        Me.cbxPulseDivide.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxPulseDivide.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cbxPulseDivide.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxPulseDivide.FormattingEnabled = True
        Me.cbxPulseDivide.Items.AddRange(New Object() {"1", "2", "4", "8", "16"})
        Me.cbxPulseDivide.Location = New System.Drawing.Point(155, 298)
        Me.cbxPulseDivide.Name = "cbxPulseDivide"
        Me.cbxPulseDivide.Size = New System.Drawing.Size(49, 20)
        Me.cbxPulseDivide.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.cbxPulseDivide, "マイクロステップ分割数。")
        '
        'lblDGain
        '
        Me.lblDGain.AutoSize = True
        Me.lblDGain.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDGain.Location = New System.Drawing.Point(385, 220)
        Me.lblDGain.Name = "lblDGain"
        Me.lblDGain.Size = New System.Drawing.Size(77, 12)
        Me.lblDGain.TabIndex = 42
        Me.lblDGain.Text = "微分（D）ゲイン"
        '
        'lblIGain
        '
        Me.lblIGain.AutoSize = True
        Me.lblIGain.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblIGain.Location = New System.Drawing.Point(385, 196)
        Me.lblIGain.Name = "lblIGain"
        Me.lblIGain.Size = New System.Drawing.Size(72, 12)
        Me.lblIGain.TabIndex = 40
        Me.lblIGain.Text = "積分（I）ゲイン"
        '
        'lblCCWLimitUnit
        '
        Me.lblCCWLimitUnit.AutoSize = True
        Me.lblCCWLimitUnit.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCCWLimitUnit.Location = New System.Drawing.Point(262, 279)
        Me.lblCCWLimitUnit.Name = "lblCCWLimitUnit"
        Me.lblCCWLimitUnit.Size = New System.Drawing.Size(33, 12)
        Me.lblCCWLimitUnit.TabIndex = 37
        Me.lblCCWLimitUnit.Text = "Pulse"
        '
        'lblCWLimitUnit
        '
        Me.lblCWLimitUnit.AutoSize = True
        Me.lblCWLimitUnit.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCWLimitUnit.Location = New System.Drawing.Point(262, 255)
        Me.lblCWLimitUnit.Name = "lblCWLimitUnit"
        Me.lblCWLimitUnit.Size = New System.Drawing.Size(33, 12)
        Me.lblCWLimitUnit.TabIndex = 36
        Me.lblCWLimitUnit.Text = "Pulse"
        '
        'lblSpeedRateUnit
        '
        Me.lblSpeedRateUnit.AutoSize = True
        Me.lblSpeedRateUnit.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSpeedRateUnit.Location = New System.Drawing.Point(358, 133)
        Me.lblSpeedRateUnit.Name = "lblSpeedRateUnit"
        Me.lblSpeedRateUnit.Size = New System.Drawing.Size(67, 12)
        Me.lblSpeedRateUnit.TabIndex = 31
        Me.lblSpeedRateUnit.Text = "(×10)pps/s"
        '
        'lblDirection
        '
        Me.lblDirection.AutoSize = True
        Me.lblDirection.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDirection.Location = New System.Drawing.Point(34, 336)
        Me.lblDirection.Name = "lblDirection"
        Me.lblDirection.Size = New System.Drawing.Size(53, 12)
        Me.lblDirection.TabIndex = 24
        Me.lblDirection.Text = "回転方向"
        '
        'lblPulseDivide
        '
        Me.lblPulseDivide.AutoSize = True
        Me.lblPulseDivide.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPulseDivide.Location = New System.Drawing.Point(7, 302)
        Me.lblPulseDivide.Name = "lblPulseDivide"
        Me.lblPulseDivide.Size = New System.Drawing.Size(62, 12)
        Me.lblPulseDivide.TabIndex = 24
        Me.lblPulseDivide.Text = "モータ回転*"
        '
        'ｌｂｌInpositionUnit
        '
        Me.ｌｂｌInpositionUnit.AutoSize = True
        Me.ｌｂｌInpositionUnit.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ｌｂｌInpositionUnit.Location = New System.Drawing.Point(258, 111)
        Me.ｌｂｌInpositionUnit.Name = "ｌｂｌInpositionUnit"
        Me.ｌｂｌInpositionUnit.Size = New System.Drawing.Size(33, 12)
        Me.ｌｂｌInpositionUnit.TabIndex = 23
        Me.ｌｂｌInpositionUnit.Text = "Pulse"
        '
        'lblSpeedUnit
        '
        Me.lblSpeedUnit.AutoSize = True
        Me.lblSpeedUnit.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSpeedUnit.Location = New System.Drawing.Point(258, 49)
        Me.lblSpeedUnit.Name = "lblSpeedUnit"
        Me.lblSpeedUnit.Size = New System.Drawing.Size(55, 12)
        Me.lblSpeedUnit.TabIndex = 22
        Me.lblSpeedUnit.Text = "(×10)pps"
        '
        'lblCurrentUnit
        '
        Me.lblCurrentUnit.AutoSize = True
        Me.lblCurrentUnit.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCurrentUnit.Location = New System.Drawing.Point(211, 25)
        Me.lblCurrentUnit.Name = "lblCurrentUnit"
        Me.lblCurrentUnit.Size = New System.Drawing.Size(11, 12)
        Me.lblCurrentUnit.TabIndex = 21
        Me.lblCurrentUnit.Text = "%"
        '
        'lblUpperCurrentLimit
        '
        Me.lblUpperCurrentLimit.AutoSize = True
        Me.lblUpperCurrentLimit.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUpperCurrentLimit.Location = New System.Drawing.Point(7, 27)
        Me.lblUpperCurrentLimit.Name = "lblUpperCurrentLimit"
        Me.lblUpperCurrentLimit.Size = New System.Drawing.Size(80, 12)
        Me.lblUpperCurrentLimit.TabIndex = 19
        Me.lblUpperCurrentLimit.Text = "モータ最大電流"
        '
        'lblCWLimit
        '
        Me.lblCWLimit.AutoSize = True
        Me.lblCWLimit.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCWLimit.Location = New System.Drawing.Point(7, 255)
        Me.lblCWLimit.Name = "lblCWLimit"
        Me.lblCWLimit.Size = New System.Drawing.Size(145, 12)
        Me.lblCWLimit.TabIndex = 11
        Me.lblCWLimit.Text = "ソフトウェアリミット（ﾌﾟﾗｽ方向）"
        '
        'lblUpperSpeedLimit
        '
        Me.lblUpperSpeedLimit.AutoSize = True
        Me.lblUpperSpeedLimit.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUpperSpeedLimit.Location = New System.Drawing.Point(6, 51)
        Me.lblUpperSpeedLimit.Name = "lblUpperSpeedLimit"
        Me.lblUpperSpeedLimit.Size = New System.Drawing.Size(80, 12)
        Me.lblUpperSpeedLimit.TabIndex = 1
        Me.lblUpperSpeedLimit.Text = "モータ最大速度"
        '
        'lblInposition
        '
        Me.lblInposition.AutoSize = True
        Me.lblInposition.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInposition.Location = New System.Drawing.Point(7, 111)
        Me.lblInposition.Name = "lblInposition"
        Me.lblInposition.Size = New System.Drawing.Size(68, 12)
        Me.lblInposition.TabIndex = 2
        Me.lblInposition.Text = "インポジション"
        '
        'lblCCWLimit
        '
        Me.lblCCWLimit.AutoSize = True
        Me.lblCCWLimit.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCCWLimit.Location = New System.Drawing.Point(7, 279)
        Me.lblCCWLimit.Name = "lblCCWLimit"
        Me.lblCCWLimit.Size = New System.Drawing.Size(150, 12)
        Me.lblCCWLimit.TabIndex = 5
        Me.lblCCWLimit.Text = "ソフトウェアリミット（ﾏｲﾅｽ方向）"
        '
        'lblSpeedRate
        '
        Me.lblSpeedRate.AutoSize = True
        Me.lblSpeedRate.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSpeedRate.Location = New System.Drawing.Point(6, 134)
        Me.lblSpeedRate.Name = "lblSpeedRate"
        Me.lblSpeedRate.Size = New System.Drawing.Size(68, 12)
        Me.lblSpeedRate.TabIndex = 3
        Me.lblSpeedRate.Text = "加減速レート"
        '
        'lblInitSpeed
        '
        Me.lblInitSpeed.AutoSize = True
        Me.lblInitSpeed.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInitSpeed.Location = New System.Drawing.Point(7, 159)
        Me.lblInitSpeed.Name = "lblInitSpeed"
        Me.lblInitSpeed.Size = New System.Drawing.Size(77, 12)
        Me.lblInitSpeed.TabIndex = 4
        Me.lblInitSpeed.Text = "初期起動速度"
        '
        'lblHiVoltUnit
        '
        Me.lblHiVoltUnit.AutoSize = True
        Me.lblHiVoltUnit.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHiVoltUnit.Location = New System.Drawing.Point(394, 83)
        Me.lblHiVoltUnit.Name = "lblHiVoltUnit"
        Me.lblHiVoltUnit.Size = New System.Drawing.Size(12, 11)
        Me.lblHiVoltUnit.TabIndex = 77
        Me.lblHiVoltUnit.Text = "V"
        '
        'lblLowVoltUnit
        '
        Me.lblLowVoltUnit.AutoSize = True
        Me.lblLowVoltUnit.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblLowVoltUnit.Location = New System.Drawing.Point(255, 83)
        Me.lblLowVoltUnit.Name = "lblLowVoltUnit"
        Me.lblLowVoltUnit.Size = New System.Drawing.Size(12, 11)
        Me.lblLowVoltUnit.TabIndex = 75
        Me.lblLowVoltUnit.Text = "V"
        '
        'lblHiVoltage
        '
        Me.lblHiVoltage.AutoSize = True
        Me.lblHiVoltage.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHiVoltage.Location = New System.Drawing.Point(273, 83)
        Me.lblHiVoltage.Name = "lblHiVoltage"
        Me.lblHiVoltage.Size = New System.Drawing.Size(45, 11)
        Me.lblHiVoltage.TabIndex = 74
        Me.lblHiVoltage.Text = "～　最大"
        '
        'lblTemperature
        '
        Me.lblTemperature.AutoSize = True
        Me.lblTemperature.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTemperature.Location = New System.Drawing.Point(155, 56)
        Me.lblTemperature.Name = "lblTemperature"
        Me.lblTemperature.Size = New System.Drawing.Size(49, 11)
        Me.lblTemperature.TabIndex = 73
        Me.lblTemperature.Text = "最大温度"
        '
        'lblLowVoltage
        '
        Me.lblLowVoltage.AutoSize = True
        Me.lblLowVoltage.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblLowVoltage.Location = New System.Drawing.Point(155, 83)
        Me.lblLowVoltage.Name = "lblLowVoltage"
        Me.lblLowVoltage.Size = New System.Drawing.Size(27, 11)
        Me.lblLowVoltage.TabIndex = 72
        Me.lblLowVoltage.Text = "最小"
        '
        'lblPulseMargineUnit
        '
        Me.lblPulseMargineUnit.AutoSize = True
        Me.lblPulseMargineUnit.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPulseMargineUnit.Location = New System.Drawing.Point(392, 32)
        Me.lblPulseMargineUnit.Name = "lblPulseMargineUnit"
        Me.lblPulseMargineUnit.Size = New System.Drawing.Size(33, 12)
        Me.lblPulseMargineUnit.TabIndex = 69
        Me.lblPulseMargineUnit.Text = "Pulse"
        '
        'lblPulseMargin
        '
        Me.lblPulseMargin.AutoSize = True
        Me.lblPulseMargin.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPulseMargin.Location = New System.Drawing.Point(291, 13)
        Me.lblPulseMargin.Name = "lblPulseMargin"
        Me.lblPulseMargin.Size = New System.Drawing.Size(49, 11)
        Me.lblPulseMargin.TabIndex = 68
        Me.lblPulseMargin.Text = "許容誤差"
        '
        'lblEncTimOut
        '
        Me.lblEncTimOut.AutoSize = True
        Me.lblEncTimOut.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblEncTimOut.Location = New System.Drawing.Point(160, 13)
        Me.lblEncTimOut.Name = "lblEncTimOut"
        Me.lblEncTimOut.Size = New System.Drawing.Size(101, 11)
        Me.lblEncTimOut.TabIndex = 66
        Me.lblEncTimOut.Text = "エンコーダ非動作時間"
        '
        'lblEncTimeOutUnit
        '
        Me.lblEncTimeOutUnit.AutoSize = True
        Me.lblEncTimeOutUnit.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblEncTimeOutUnit.Location = New System.Drawing.Point(257, 32)
        Me.lblEncTimeOutUnit.Name = "lblEncTimeOutUnit"
        Me.lblEncTimeOutUnit.Size = New System.Drawing.Size(20, 12)
        Me.lblEncTimeOutUnit.TabIndex = 65
        Me.lblEncTimeOutUnit.Text = "ms"
        '
        'lblMotorErrorSetup
        '
        Me.lblMotorErrorSetup.AutoSize = True
        Me.lblMotorErrorSetup.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMotorErrorSetup.Location = New System.Drawing.Point(8, 30)
        Me.lblMotorErrorSetup.Name = "lblMotorErrorSetup"
        Me.lblMotorErrorSetup.Size = New System.Drawing.Size(65, 12)
        Me.lblMotorErrorSetup.TabIndex = 63
        Me.lblMotorErrorSetup.Text = "モータエラー*"
        '
        'lblTemperatureUnit
        '
        Me.lblTemperatureUnit.AutoSize = True
        Me.lblTemperatureUnit.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTemperatureUnit.Location = New System.Drawing.Point(260, 57)
        Me.lblTemperatureUnit.Name = "lblTemperatureUnit"
        Me.lblTemperatureUnit.Size = New System.Drawing.Size(16, 11)
        Me.lblTemperatureUnit.TabIndex = 45
        Me.lblTemperatureUnit.Text = "℃"
        '
        'lblTemperLimit
        '
        Me.lblTemperLimit.AutoSize = True
        Me.lblTemperLimit.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTemperLimit.Location = New System.Drawing.Point(8, 55)
        Me.lblTemperLimit.Name = "lblTemperLimit"
        Me.lblTemperLimit.Size = New System.Drawing.Size(64, 12)
        Me.lblTemperLimit.TabIndex = 26
        Me.lblTemperLimit.Text = "温度リミット*"
        '
        'nudEncTimeOut
        '
        Me.nudEncTimeOut.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudEncTimeOut.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudEncTimeOut.Location = New System.Drawing.Point(155, 27)
        Me.nudEncTimeOut.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudEncTimeOut.Name = "nudEncTimeOut"
        Me.nudEncTimeOut.Size = New System.Drawing.Size(95, 20)
        Me.nudEncTimeOut.TabIndex = 18
        Me.nudEncTimeOut.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudEncTimeOut, "モータ回転中のエンコーダ読み取り不良を検知する停止時間。")
        Me.nudEncTimeOut.WheelEnable = False
        '
        'nudPulseMargin
        '
        Me.nudPulseMargin.Cursor = System.Windows.Forms.Cursors.Default
        Me.nudPulseMargin.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudPulseMargin.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudPulseMargin.Location = New System.Drawing.Point(293, 27)
        Me.nudPulseMargin.Maximum = New Decimal(New Integer() {16777215, 0, 0, 0})
        Me.nudPulseMargin.Name = "nudPulseMargin"
        Me.nudPulseMargin.Size = New System.Drawing.Size(95, 20)
        Me.nudPulseMargin.TabIndex = 19
        Me.nudPulseMargin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudPulseMargin, "モータ許容誤差。")
        Me.nudPulseMargin.WheelEnable = False
        '
        'nudTemperLimit
        '
        Me.nudTemperLimit.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudTemperLimit.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudTemperLimit.Location = New System.Drawing.Point(205, 51)
        Me.nudTemperLimit.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudTemperLimit.Name = "nudTemperLimit"
        Me.nudTemperLimit.Size = New System.Drawing.Size(49, 20)
        Me.nudTemperLimit.TabIndex = 20
        Me.nudTemperLimit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudTemperLimit, "SEED基板上の温度センサーでエラ－判定を行うリミット値。")
        Me.nudTemperLimit.WheelEnable = False
        '
        'nudLoVoltage
        '
        Me.nudLoVoltage.Font = New System.Drawing.Font("MS UI Gothic", 9.7!)
        Me.nudLoVoltage.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudLoVoltage.Location = New System.Drawing.Point(205, 78)
        Me.nudLoVoltage.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudLoVoltage.Name = "nudLoVoltage"
        Me.nudLoVoltage.Size = New System.Drawing.Size(49, 20)
        Me.nudLoVoltage.TabIndex = 21
        Me.nudLoVoltage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudLoVoltage, "SEED基板上の電圧下限リミット値。")
        Me.nudLoVoltage.WheelEnable = False
        '
        'nudHiVoltage
        '
        Me.nudHiVoltage.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudHiVoltage.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudHiVoltage.Location = New System.Drawing.Point(339, 78)
        Me.nudHiVoltage.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudHiVoltage.Name = "nudHiVoltage"
        Me.nudHiVoltage.Size = New System.Drawing.Size(49, 20)
        Me.nudHiVoltage.TabIndex = 22
        Me.nudHiVoltage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.nudHiVoltage, "SEED基板上の電圧上限リミット値。")
        Me.nudHiVoltage.WheelEnable = False
        '
        'btnUnlock
        '
        Me.btnUnlock.Location = New System.Drawing.Point(103, 570)
        Me.btnUnlock.Name = "btnUnlock"
        Me.btnUnlock.Size = New System.Drawing.Size(88, 23)
        Me.btnUnlock.TabIndex = 24
        Me.btnUnlock.Text = "ロック解除"
        Me.ToolTip1.SetToolTip(Me.btnUnlock, "モータ設定のロックを解除します")
        Me.btnUnlock.UseVisualStyleBackColor = True
        Me.btnUnlock.Visible = False
        '
        'btnROMWrite
        '
        Me.btnROMWrite.Location = New System.Drawing.Point(250, 570)
        Me.btnROMWrite.Name = "btnROMWrite"
        Me.btnROMWrite.Size = New System.Drawing.Size(88, 23)
        Me.btnROMWrite.TabIndex = 25
        Me.btnROMWrite.Text = "ROM書き込み"
        Me.ToolTip1.SetToolTip(Me.btnROMWrite, "選択されたIDのSEEDに転送されたRAM上の設定パラメータをROMに書き込みます。")
        Me.btnROMWrite.UseVisualStyleBackColor = True
        Me.btnROMWrite.Visible = False
        '
        'gbxError
        '
        Me.gbxError.Controls.Add(Me.lblMtCurLmt)
        Me.gbxError.Controls.Add(Me.nudHiVoltage)
        Me.gbxError.Controls.Add(Me.nudMtCurLmt)
        Me.gbxError.Controls.Add(Me.nudLoVoltage)
        Me.gbxError.Controls.Add(Me.nudTemperLimit)
        Me.gbxError.Controls.Add(Me.nudPulseMargin)
        Me.gbxError.Controls.Add(Me.nudEncTimeOut)
        Me.gbxError.Controls.Add(Me.lblVoltageLimit)
        Me.gbxError.Controls.Add(Me.lblTemperLimit)
        Me.gbxError.Controls.Add(Me.lblTemperatureUnit)
        Me.gbxError.Controls.Add(Me.lblMotorErrorSetup)
        Me.gbxError.Controls.Add(Me.lblHiVoltUnit)
        Me.gbxError.Controls.Add(Me.lblEncTimeOutUnit)
        Me.gbxError.Controls.Add(Me.lblLowVoltUnit)
        Me.gbxError.Controls.Add(Me.lblEncTimOut)
        Me.gbxError.Controls.Add(Me.lblHiVoltage)
        Me.gbxError.Controls.Add(Me.lblTemperature)
        Me.gbxError.Controls.Add(Me.lblPulseMargin)
        Me.gbxError.Controls.Add(Me.lblLowVoltage)
        Me.gbxError.Controls.Add(Me.lblPulseMargineUnit)
        Me.gbxError.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gbxError.ForeColor = System.Drawing.SystemColors.WindowText
        Me.gbxError.Location = New System.Drawing.Point(12, 410)
        Me.gbxError.Name = "gbxError"
        Me.gbxError.Size = New System.Drawing.Size(497, 137)
        Me.gbxError.TabIndex = 1
        Me.gbxError.TabStop = False
        Me.gbxError.Text = "エラー設定"
        '
        'lblMtCurLmt
        '
        Me.lblMtCurLmt.AutoSize = True
        Me.lblMtCurLmt.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMtCurLmt.Location = New System.Drawing.Point(9, 109)
        Me.lblMtCurLmt.Name = "lblMtCurLmt"
        Me.lblMtCurLmt.Size = New System.Drawing.Size(64, 12)
        Me.lblMtCurLmt.TabIndex = 78
        Me.lblMtCurLmt.Text = "電流リミット*"
        '
        'nudMtCurLmt
        '
        Me.nudMtCurLmt.Font = New System.Drawing.Font("MS UI Gothic", 9.7!)
        Me.nudMtCurLmt.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudMtCurLmt.Location = New System.Drawing.Point(156, 105)
        Me.nudMtCurLmt.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudMtCurLmt.Name = "nudMtCurLmt"
        Me.nudMtCurLmt.Size = New System.Drawing.Size(49, 20)
        Me.nudMtCurLmt.TabIndex = 21
        Me.nudMtCurLmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudMtCurLmt.WheelEnable = False
        '
        'lblVoltageLimit
        '
        Me.lblVoltageLimit.AutoSize = True
        Me.lblVoltageLimit.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblVoltageLimit.Location = New System.Drawing.Point(8, 81)
        Me.lblVoltageLimit.Name = "lblVoltageLimit"
        Me.lblVoltageLimit.Size = New System.Drawing.Size(64, 12)
        Me.lblVoltageLimit.TabIndex = 26
        Me.lblVoltageLimit.Text = "電圧リミット*"
        '
        'txtSelectID
        '
        Me.txtSelectID.AutoSize = True
        Me.txtSelectID.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSelectID.Location = New System.Drawing.Point(395, 573)
        Me.txtSelectID.Name = "txtSelectID"
        Me.txtSelectID.Size = New System.Drawing.Size(23, 15)
        Me.txtSelectID.TabIndex = 85
        Me.txtSelectID.Text = "14"
        '
        'LblSelectID
        '
        Me.LblSelectID.AutoSize = True
        Me.LblSelectID.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblSelectID.Location = New System.Drawing.Point(344, 573)
        Me.LblSelectID.Name = "LblSelectID"
        Me.LblSelectID.Size = New System.Drawing.Size(59, 15)
        Me.LblSelectID.TabIndex = 84
        Me.LblSelectID.Text = "選択ID："
        '
        'pbxLock
        '
        Me.pbxLock.Location = New System.Drawing.Point(202, 566)
        Me.pbxLock.Name = "pbxLock"
        Me.pbxLock.Size = New System.Drawing.Size(32, 32)
        Me.pbxLock.TabIndex = 86
        Me.pbxLock.TabStop = False
        '
        'lblNoteWriteReboot
        '
        Me.lblNoteWriteReboot.AutoSize = True
        Me.lblNoteWriteReboot.Location = New System.Drawing.Point(10, 551)
        Me.lblNoteWriteReboot.Name = "lblNoteWriteReboot"
        Me.lblNoteWriteReboot.Size = New System.Drawing.Size(222, 12)
        Me.lblNoteWriteReboot.TabIndex = 87
        Me.lblNoteWriteReboot.Text = "*...変更書き込み後、SEEDの再起動が必要。"
        '
        'MotorConfig
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(521, 601)
        Me.Controls.Add(Me.lblNoteWriteReboot)
        Me.Controls.Add(Me.pbxLock)
        Me.Controls.Add(Me.txtSelectID)
        Me.Controls.Add(Me.btnUnlock)
        Me.Controls.Add(Me.btnROMWrite)
        Me.Controls.Add(Me.LblSelectID)
        Me.Controls.Add(Me.gbxError)
        Me.Controls.Add(Me.btnSend)
        Me.Controls.Add(Me.btnRomRead)
        Me.Controls.Add(Me.gbxConfig)
        Me.Controls.Add(Me.MenuStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "MotorConfig"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "モータ設定"
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.gbxConfig.ResumeLayout(False)
        Me.gbxConfig.PerformLayout()
        CType(Me.nudContAdj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCprm4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCprm3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCprm2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCprm1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCCWLimit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCWLimit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudPunch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDGain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudIGain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudPGain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudInitSpeed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDecel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudAccel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSpdLmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudInposition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudAutoCurrentDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCurLmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudEncTimeOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudPulseMargin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTemperLimit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLoVoltage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudHiVoltage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxError.ResumeLayout(False)
        Me.gbxError.PerformLayout()
        CType(Me.nudMtCurLmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxLock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
