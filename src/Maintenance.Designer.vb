<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Maintenance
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Maintenance))
        Me.btnCANClose = New System.Windows.Forms.Button()
        Me.btnStatusRead = New System.Windows.Forms.Button()
        Me.tbxInfo = New System.Windows.Forms.TextBox()
        Me.btnComOpen = New System.Windows.Forms.Button()
        Me.btnComClose = New System.Windows.Forms.Button()
        Me.btnCANOpen = New System.Windows.Forms.Button()
        Me.btnRDCount = New System.Windows.Forms.Button()
        Me.btnReadAll = New System.Windows.Forms.Button()
        Me.btnDiscaredIn = New System.Windows.Forms.Button()
        Me.fbdWrite = New System.Windows.Forms.FolderBrowserDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnRingCount = New System.Windows.Forms.Button()
        Me.btnRingData = New System.Windows.Forms.Button()
        Me.btnSendClear = New System.Windows.Forms.Button()
        Me.btnRecieveClear = New System.Windows.Forms.Button()
        Me.btnCr3 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.btnTimeOutCount = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnCANClose
        '
        Me.btnCANClose.Location = New System.Drawing.Point(108, 93)
        Me.btnCANClose.Name = "btnCANClose"
        Me.btnCANClose.Size = New System.Drawing.Size(90, 23)
        Me.btnCANClose.TabIndex = 88
        Me.btnCANClose.Text = "CAN Close"
        Me.ToolTip1.SetToolTip(Me.btnCANClose, "CAN-USBインターフェースをクローズします。COMポートがオープンの状態で実行可能。")
        Me.btnCANClose.UseVisualStyleBackColor = True
        '
        'btnStatusRead
        '
        Me.btnStatusRead.Location = New System.Drawing.Point(108, 35)
        Me.btnStatusRead.Name = "btnStatusRead"
        Me.btnStatusRead.Size = New System.Drawing.Size(90, 23)
        Me.btnStatusRead.TabIndex = 87
        Me.btnStatusRead.Text = "CAN STATUS"
        Me.ToolTip1.SetToolTip(Me.btnStatusRead, "CAN-USBのステータスを読み出します。インターフェースのアラームLEDは消灯します。")
        Me.btnStatusRead.UseVisualStyleBackColor = True
        '
        'tbxInfo
        '
        Me.tbxInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tbxInfo.Location = New System.Drawing.Point(12, 209)
        Me.tbxInfo.Multiline = True
        Me.tbxInfo.Name = "tbxInfo"
        Me.tbxInfo.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tbxInfo.Size = New System.Drawing.Size(282, 101)
        Me.tbxInfo.TabIndex = 89
        '
        'btnComOpen
        '
        Me.btnComOpen.Location = New System.Drawing.Point(12, 35)
        Me.btnComOpen.Name = "btnComOpen"
        Me.btnComOpen.Size = New System.Drawing.Size(90, 23)
        Me.btnComOpen.TabIndex = 90
        Me.btnComOpen.Text = "COM Open"
        Me.ToolTip1.SetToolTip(Me.btnComOpen, "COMポートオープン。COMポートの設定が正しければ実行可能。")
        Me.btnComOpen.UseVisualStyleBackColor = True
        '
        'btnComClose
        '
        Me.btnComClose.Location = New System.Drawing.Point(12, 64)
        Me.btnComClose.Name = "btnComClose"
        Me.btnComClose.Size = New System.Drawing.Size(90, 23)
        Me.btnComClose.TabIndex = 91
        Me.btnComClose.Text = "COM Close"
        Me.ToolTip1.SetToolTip(Me.btnComClose, "COMポートをクローズします。")
        Me.btnComClose.UseVisualStyleBackColor = True
        '
        'btnCANOpen
        '
        Me.btnCANOpen.Location = New System.Drawing.Point(108, 64)
        Me.btnCANOpen.Name = "btnCANOpen"
        Me.btnCANOpen.Size = New System.Drawing.Size(90, 23)
        Me.btnCANOpen.TabIndex = 92
        Me.btnCANOpen.Text = "CAN Open"
        Me.ToolTip1.SetToolTip(Me.btnCANOpen, "CAN-USBのインターフェースを通信可能状態にします。COMポートがオープンされている状態で実行可能。")
        Me.btnCANOpen.UseVisualStyleBackColor = True
        '
        'btnRDCount
        '
        Me.btnRDCount.Location = New System.Drawing.Point(12, 93)
        Me.btnRDCount.Name = "btnRDCount"
        Me.btnRDCount.Size = New System.Drawing.Size(90, 23)
        Me.btnRDCount.TabIndex = 93
        Me.btnRDCount.Text = "Read Count"
        Me.ToolTip1.SetToolTip(Me.btnRDCount, "COMポートのリードバッファの受信バイト数を表示します。COMポートがオープン状態で実行可能。")
        Me.btnRDCount.UseVisualStyleBackColor = True
        '
        'btnReadAll
        '
        Me.btnReadAll.Location = New System.Drawing.Point(12, 122)
        Me.btnReadAll.Name = "btnReadAll"
        Me.btnReadAll.Size = New System.Drawing.Size(90, 23)
        Me.btnReadAll.TabIndex = 94
        Me.btnReadAll.Text = "Read All"
        Me.ToolTip1.SetToolTip(Me.btnReadAll, "COMポートの受信バッファ内容を読み出して表示します。")
        Me.btnReadAll.UseVisualStyleBackColor = True
        '
        'btnDiscaredIn
        '
        Me.btnDiscaredIn.Location = New System.Drawing.Point(12, 151)
        Me.btnDiscaredIn.Name = "btnDiscaredIn"
        Me.btnDiscaredIn.Size = New System.Drawing.Size(90, 23)
        Me.btnDiscaredIn.TabIndex = 100
        Me.btnDiscaredIn.Text = "Discared Inbuffer"
        Me.ToolTip1.SetToolTip(Me.btnDiscaredIn, "COMポートの受信バッファをクリアします。")
        Me.btnDiscaredIn.UseVisualStyleBackColor = True
        '
        'btnRingCount
        '
        Me.btnRingCount.Location = New System.Drawing.Point(204, 35)
        Me.btnRingCount.Name = "btnRingCount"
        Me.btnRingCount.Size = New System.Drawing.Size(90, 23)
        Me.btnRingCount.TabIndex = 101
        Me.btnRingCount.Text = "Ring Count"
        Me.btnRingCount.UseVisualStyleBackColor = True
        '
        'btnRingData
        '
        Me.btnRingData.Location = New System.Drawing.Point(204, 64)
        Me.btnRingData.Name = "btnRingData"
        Me.btnRingData.Size = New System.Drawing.Size(90, 23)
        Me.btnRingData.TabIndex = 102
        Me.btnRingData.Text = "Ring Data"
        Me.btnRingData.UseVisualStyleBackColor = True
        '
        'btnSendClear
        '
        Me.btnSendClear.Enabled = False
        Me.btnSendClear.Location = New System.Drawing.Point(204, 122)
        Me.btnSendClear.Name = "btnSendClear"
        Me.btnSendClear.Size = New System.Drawing.Size(90, 23)
        Me.btnSendClear.TabIndex = 103
        Me.btnSendClear.Text = "Send Clear"
        Me.btnSendClear.UseVisualStyleBackColor = True
        '
        'btnRecieveClear
        '
        Me.btnRecieveClear.Enabled = False
        Me.btnRecieveClear.Location = New System.Drawing.Point(204, 151)
        Me.btnRecieveClear.Name = "btnRecieveClear"
        Me.btnRecieveClear.Size = New System.Drawing.Size(90, 23)
        Me.btnRecieveClear.TabIndex = 104
        Me.btnRecieveClear.Text = "Receive Clear"
        Me.btnRecieveClear.UseVisualStyleBackColor = True
        '
        'btnCr3
        '
        Me.btnCr3.Location = New System.Drawing.Point(12, 180)
        Me.btnCr3.Name = "btnCr3"
        Me.btnCr3.Size = New System.Drawing.Size(90, 23)
        Me.btnCr3.TabIndex = 105
        Me.btnCr3.Text = "CR 3 Times"
        Me.btnCr3.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        '
        'btnTimeOutCount
        '
        Me.btnTimeOutCount.Location = New System.Drawing.Point(200, 180)
        Me.btnTimeOutCount.Name = "btnTimeOutCount"
        Me.btnTimeOutCount.Size = New System.Drawing.Size(90, 23)
        Me.btnTimeOutCount.TabIndex = 106
        Me.btnTimeOutCount.Text = "TimeOut Count"
        Me.btnTimeOutCount.UseVisualStyleBackColor = True
        '
        'Maintenance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(302, 322)
        Me.Controls.Add(Me.btnTimeOutCount)
        Me.Controls.Add(Me.btnCr3)
        Me.Controls.Add(Me.btnRecieveClear)
        Me.Controls.Add(Me.btnSendClear)
        Me.Controls.Add(Me.btnRingData)
        Me.Controls.Add(Me.btnRingCount)
        Me.Controls.Add(Me.btnDiscaredIn)
        Me.Controls.Add(Me.btnReadAll)
        Me.Controls.Add(Me.btnRDCount)
        Me.Controls.Add(Me.btnCANOpen)
        Me.Controls.Add(Me.btnComClose)
        Me.Controls.Add(Me.btnComOpen)
        Me.Controls.Add(Me.tbxInfo)
        Me.Controls.Add(Me.btnCANClose)
        Me.Controls.Add(Me.btnStatusRead)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Maintenance"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Maintenance"
        Me.ToolTip1.SetToolTip(Me, "マウス右クリックでCOMポートのオープン状態を表示します。")
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCANClose As Button
    Friend WithEvents btnStatusRead As Button
    Friend WithEvents tbxInfo As TextBox
    Friend WithEvents btnComOpen As Button
    Friend WithEvents btnComClose As Button
    Friend WithEvents btnCANOpen As Button
    Friend WithEvents btnRDCount As Button
    Friend WithEvents btnReadAll As Button
    Friend WithEvents btnDiscaredIn As Button
    Friend WithEvents fbdWrite As FolderBrowserDialog
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents btnRingCount As Button
    Friend WithEvents btnRingData As Button
    Friend WithEvents btnSendClear As Button
    Friend WithEvents btnRecieveClear As Button
    Friend WithEvents btnCr3 As Button
    Friend WithEvents Timer1 As Timer
    Friend WithEvents btnTimeOutCount As Button
End Class
