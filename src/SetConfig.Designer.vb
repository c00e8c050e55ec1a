<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetConfig
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SetConfig))
        Me.lblWriteBufferSize = New System.Windows.Forms.Label()
        Me.lbltbxReadBufferSize = New System.Windows.Forms.Label()
        Me.lblStopBit = New System.Windows.Forms.Label()
        Me.lblDataLen = New System.Windows.Forms.Label()
        Me.gbxCANConfig = New System.Windows.Forms.GroupBox()
        Me.nudWriteBufferSize = New System.Windows.Forms.NumericUpDown()
        Me.nudReadBufferSize = New System.Windows.Forms.NumericUpDown()
        Me.btnSetConfigCancel = New System.Windows.Forms.Button()
        Me.btnSetConfigOK = New System.Windows.Forms.Button()
        Me.lblParity = New System.Windows.Forms.Label()
        Me.lblBaudrate = New System.Windows.Forms.Label()
        Me.lblPortSelect = New System.Windows.Forms.Label()
        Me.cbxBaudrate = New System.Windows.Forms.ComboBox()
        Me.cbxPortSelect = New System.Windows.Forms.ComboBox()
        Me.cbxStopBits = New System.Windows.Forms.ComboBox()
        Me.cbxDataBits = New System.Windows.Forms.ComboBox()
        Me.cbxParity = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.gbxCANConfig.SuspendLayout()
        CType(Me.nudWriteBufferSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudReadBufferSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblWriteBufferSize
        '
        Me.lblWriteBufferSize.AutoSize = True
        Me.lblWriteBufferSize.BackColor = System.Drawing.Color.Transparent
        Me.lblWriteBufferSize.Location = New System.Drawing.Point(123, 74)
        Me.lblWriteBufferSize.Name = "lblWriteBufferSize"
        Me.lblWriteBufferSize.Size = New System.Drawing.Size(90, 12)
        Me.lblWriteBufferSize.TabIndex = 66
        Me.lblWriteBufferSize.Text = "送信バッファサイズ"
        '
        'lbltbxReadBufferSize
        '
        Me.lbltbxReadBufferSize.AutoSize = True
        Me.lbltbxReadBufferSize.BackColor = System.Drawing.Color.Transparent
        Me.lbltbxReadBufferSize.Location = New System.Drawing.Point(123, 23)
        Me.lbltbxReadBufferSize.Name = "lbltbxReadBufferSize"
        Me.lbltbxReadBufferSize.Size = New System.Drawing.Size(90, 12)
        Me.lbltbxReadBufferSize.TabIndex = 65
        Me.lbltbxReadBufferSize.Text = "受信バッファサイズ"
        '
        'lblStopBit
        '
        Me.lblStopBit.AutoSize = True
        Me.lblStopBit.BackColor = System.Drawing.Color.Transparent
        Me.lblStopBit.Location = New System.Drawing.Point(21, 227)
        Me.lblStopBit.Name = "lblStopBit"
        Me.lblStopBit.Size = New System.Drawing.Size(61, 12)
        Me.lblStopBit.TabIndex = 64
        Me.lblStopBit.Text = "ストップビット"
        '
        'lblDataLen
        '
        Me.lblDataLen.AutoSize = True
        Me.lblDataLen.BackColor = System.Drawing.Color.Transparent
        Me.lblDataLen.Location = New System.Drawing.Point(21, 176)
        Me.lblDataLen.Name = "lblDataLen"
        Me.lblDataLen.Size = New System.Drawing.Size(45, 12)
        Me.lblDataLen.TabIndex = 63
        Me.lblDataLen.Text = "データ長"
        '
        'gbxCANConfig
        '
        Me.gbxCANConfig.Controls.Add(Me.nudWriteBufferSize)
        Me.gbxCANConfig.Controls.Add(Me.nudReadBufferSize)
        Me.gbxCANConfig.Controls.Add(Me.btnSetConfigCancel)
        Me.gbxCANConfig.Controls.Add(Me.btnSetConfigOK)
        Me.gbxCANConfig.Controls.Add(Me.lblWriteBufferSize)
        Me.gbxCANConfig.Controls.Add(Me.lbltbxReadBufferSize)
        Me.gbxCANConfig.Controls.Add(Me.lblStopBit)
        Me.gbxCANConfig.Controls.Add(Me.lblDataLen)
        Me.gbxCANConfig.Controls.Add(Me.lblParity)
        Me.gbxCANConfig.Controls.Add(Me.lblBaudrate)
        Me.gbxCANConfig.Controls.Add(Me.lblPortSelect)
        Me.gbxCANConfig.Controls.Add(Me.cbxBaudrate)
        Me.gbxCANConfig.Controls.Add(Me.cbxPortSelect)
        Me.gbxCANConfig.Controls.Add(Me.cbxStopBits)
        Me.gbxCANConfig.Controls.Add(Me.cbxDataBits)
        Me.gbxCANConfig.Controls.Add(Me.cbxParity)
        Me.gbxCANConfig.Location = New System.Drawing.Point(12, 12)
        Me.gbxCANConfig.Name = "gbxCANConfig"
        Me.gbxCANConfig.Size = New System.Drawing.Size(239, 337)
        Me.gbxCANConfig.TabIndex = 1
        Me.gbxCANConfig.TabStop = False
        Me.gbxCANConfig.Text = "CAN通信設定"
        '
        'nudWriteBufferSize
        '
        Me.nudWriteBufferSize.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudWriteBufferSize.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudWriteBufferSize.Location = New System.Drawing.Point(125, 89)
        Me.nudWriteBufferSize.Maximum = New Decimal(New Integer() {4096, 0, 0, 0})
        Me.nudWriteBufferSize.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudWriteBufferSize.Name = "nudWriteBufferSize"
        Me.nudWriteBufferSize.Size = New System.Drawing.Size(88, 19)
        Me.nudWriteBufferSize.TabIndex = 6
        Me.nudWriteBufferSize.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'nudReadBufferSize
        '
        Me.nudReadBufferSize.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudReadBufferSize.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudReadBufferSize.Location = New System.Drawing.Point(125, 37)
        Me.nudReadBufferSize.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.nudReadBufferSize.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudReadBufferSize.Name = "nudReadBufferSize"
        Me.nudReadBufferSize.Size = New System.Drawing.Size(88, 19)
        Me.nudReadBufferSize.TabIndex = 5
        Me.nudReadBufferSize.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'btnSetConfigCancel
        '
        Me.btnSetConfigCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSetConfigCancel.Location = New System.Drawing.Point(140, 297)
        Me.btnSetConfigCancel.Name = "btnSetConfigCancel"
        Me.btnSetConfigCancel.Size = New System.Drawing.Size(84, 23)
        Me.btnSetConfigCancel.TabIndex = 8
        Me.btnSetConfigCancel.Text = "キャンセル"
        Me.btnSetConfigCancel.UseVisualStyleBackColor = True
        '
        'btnSetConfigOK
        '
        Me.btnSetConfigOK.Location = New System.Drawing.Point(13, 297)
        Me.btnSetConfigOK.Name = "btnSetConfigOK"
        Me.btnSetConfigOK.Size = New System.Drawing.Size(84, 23)
        Me.btnSetConfigOK.TabIndex = 7
        Me.btnSetConfigOK.Text = "OK"
        Me.btnSetConfigOK.UseVisualStyleBackColor = True
        '
        'lblParity
        '
        Me.lblParity.AutoSize = True
        Me.lblParity.BackColor = System.Drawing.Color.Transparent
        Me.lblParity.Location = New System.Drawing.Point(21, 123)
        Me.lblParity.Name = "lblParity"
        Me.lblParity.Size = New System.Drawing.Size(38, 12)
        Me.lblParity.TabIndex = 62
        Me.lblParity.Text = "パリティ"
        '
        'lblBaudrate
        '
        Me.lblBaudrate.AutoSize = True
        Me.lblBaudrate.BackColor = System.Drawing.Color.Transparent
        Me.lblBaudrate.Location = New System.Drawing.Point(21, 74)
        Me.lblBaudrate.Name = "lblBaudrate"
        Me.lblBaudrate.Size = New System.Drawing.Size(52, 12)
        Me.lblBaudrate.TabIndex = 61
        Me.lblBaudrate.Text = "ボーレート"
        '
        'lblPortSelect
        '
        Me.lblPortSelect.AutoSize = True
        Me.lblPortSelect.BackColor = System.Drawing.Color.Transparent
        Me.lblPortSelect.Location = New System.Drawing.Point(21, 22)
        Me.lblPortSelect.Name = "lblPortSelect"
        Me.lblPortSelect.Size = New System.Drawing.Size(58, 12)
        Me.lblPortSelect.TabIndex = 60
        Me.lblPortSelect.Text = "COMポート"
        '
        'cbxBaudrate
        '
        Me.cbxBaudrate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxBaudrate.FormattingEnabled = True
        Me.cbxBaudrate.Location = New System.Drawing.Point(23, 89)
        Me.cbxBaudrate.Name = "cbxBaudrate"
        Me.cbxBaudrate.Size = New System.Drawing.Size(74, 20)
        Me.cbxBaudrate.TabIndex = 1
        '
        'cbxPortSelect
        '
        Me.cbxPortSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxPortSelect.FormattingEnabled = True
        Me.cbxPortSelect.Location = New System.Drawing.Point(23, 37)
        Me.cbxPortSelect.Name = "cbxPortSelect"
        Me.cbxPortSelect.Size = New System.Drawing.Size(74, 20)
        Me.cbxPortSelect.TabIndex = 0
        '
        'cbxStopBits
        '
        Me.cbxStopBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxStopBits.FormattingEnabled = True
        Me.cbxStopBits.Location = New System.Drawing.Point(23, 244)
        Me.cbxStopBits.Name = "cbxStopBits"
        Me.cbxStopBits.Size = New System.Drawing.Size(74, 20)
        Me.cbxStopBits.TabIndex = 4
        '
        'cbxDataBits
        '
        Me.cbxDataBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxDataBits.FormattingEnabled = True
        Me.cbxDataBits.Location = New System.Drawing.Point(23, 191)
        Me.cbxDataBits.Name = "cbxDataBits"
        Me.cbxDataBits.Size = New System.Drawing.Size(74, 20)
        Me.cbxDataBits.TabIndex = 3
        '
        'cbxParity
        '
        Me.cbxParity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxParity.FormattingEnabled = True
        Me.cbxParity.Location = New System.Drawing.Point(23, 138)
        Me.cbxParity.Name = "cbxParity"
        Me.cbxParity.Size = New System.Drawing.Size(74, 20)
        Me.cbxParity.TabIndex = 2
        '
        'SetConfig
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(264, 364)
        Me.Controls.Add(Me.gbxCANConfig)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SetConfig"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "CAN通信設定"
        Me.ControlBox = False
        Me.gbxCANConfig.ResumeLayout(False)
        Me.gbxCANConfig.PerformLayout()
        CType(Me.nudWriteBufferSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudReadBufferSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblWriteBufferSize As System.Windows.Forms.Label
    Friend WithEvents lbltbxReadBufferSize As System.Windows.Forms.Label
    Friend WithEvents lblStopBit As System.Windows.Forms.Label
    Friend WithEvents lblDataLen As System.Windows.Forms.Label
    Friend WithEvents gbxCANConfig As System.Windows.Forms.GroupBox
    Friend WithEvents lblParity As System.Windows.Forms.Label
    Friend WithEvents lblBaudrate As System.Windows.Forms.Label
    Friend WithEvents lblPortSelect As System.Windows.Forms.Label
    Friend WithEvents cbxBaudrate As System.Windows.Forms.ComboBox
    Friend WithEvents cbxPortSelect As System.Windows.Forms.ComboBox
    Friend WithEvents cbxStopBits As System.Windows.Forms.ComboBox
    Friend WithEvents cbxDataBits As System.Windows.Forms.ComboBox
    Friend WithEvents cbxParity As System.Windows.Forms.ComboBox
    Friend WithEvents btnSetConfigOK As System.Windows.Forms.Button
    Friend WithEvents btnSetConfigCancel As System.Windows.Forms.Button
    Friend WithEvents nudWriteBufferSize As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudReadBufferSize As System.Windows.Forms.NumericUpDown
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
