<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class LockUnlock
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LockUnlock))
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.lblReleaseCode = New System.Windows.Forms.Label()
        Me.lblUnit = New System.Windows.Forms.Label()
        Me.btnLock_s = New System.Windows.Forms.Button()
        Me.btnUnLock_s = New System.Windows.Forms.Button()
        Me.nudReleaseCode = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnUnLock = New System.Windows.Forms.Button()
        Me.btnLock = New System.Windows.Forms.Button()
        Me.pbxLock = New System.Windows.Forms.PictureBox()
        CType(Me.nudReleaseCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxLock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.Cancel_Button.Location = New System.Drawing.Point(299, 155)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(70, 22)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "キャンセル"
        Me.ToolTip1.SetToolTip(Me.Cancel_Button, "メモリ・ロック操作をキャンセルして終了します。")
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("MS UI Gothic", 10.0!)
        Me.lblMessage.Location = New System.Drawing.Point(65, 26)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(46, 14)
        Me.lblMessage.TabIndex = 1
        Me.lblMessage.Text = "Label1"
        Me.ToolTip1.SetToolTip(Me.lblMessage, "メモリ・ロック状態の説明。")
        '
        'lblReleaseCode
        '
        Me.lblReleaseCode.AutoSize = True
        Me.lblReleaseCode.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblReleaseCode.Location = New System.Drawing.Point(7, 123)
        Me.lblReleaseCode.Name = "lblReleaseCode"
        Me.lblReleaseCode.Size = New System.Drawing.Size(70, 15)
        Me.lblReleaseCode.TabIndex = 3
        Me.lblReleaseCode.Text = "解除コード"
        '
        'lblUnit
        '
        Me.lblUnit.AutoSize = True
        Me.lblUnit.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUnit.Location = New System.Drawing.Point(203, 123)
        Me.lblUnit.Name = "lblUnit"
        Me.lblUnit.Size = New System.Drawing.Size(85, 15)
        Me.lblUnit.TabIndex = 4
        Me.lblUnit.Text = "0 ～　65535"
        Me.ToolTip1.SetToolTip(Me.lblUnit, "メモリ・ロック設定/解除コードの範囲。")
        '
        'btnLock_s
        '
        Me.btnLock_s.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnLock_s.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnLock_s.Font = New System.Drawing.Font("MS UI Gothic", 10.0!)
        Me.btnLock_s.Location = New System.Drawing.Point(310, 21)
        Me.btnLock_s.Name = "btnLock_s"
        Me.btnLock_s.Size = New System.Drawing.Size(70, 22)
        Me.btnLock_s.TabIndex = 5
        Me.btnLock_s.Text = "設定"
        Me.ToolTip1.SetToolTip(Me.btnLock_s, "メモリ・ロック設定をします。")
        Me.btnLock_s.Visible = False
        '
        'btnUnLock_s
        '
        Me.btnUnLock_s.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnUnLock_s.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnUnLock_s.Font = New System.Drawing.Font("MS UI Gothic", 10.0!)
        Me.btnUnLock_s.Location = New System.Drawing.Point(310, -1)
        Me.btnUnLock_s.Name = "btnUnLock_s"
        Me.btnUnLock_s.Size = New System.Drawing.Size(70, 22)
        Me.btnUnLock_s.TabIndex = 6
        Me.btnUnLock_s.Text = "解除"
        Me.ToolTip1.SetToolTip(Me.btnUnLock_s, "メモリ・ロック解除をします。")
        Me.btnUnLock_s.Visible = False
        '
        'nudReleaseCode
        '
        Me.nudReleaseCode.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudReleaseCode.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudReleaseCode.Location = New System.Drawing.Point(107, 120)
        Me.nudReleaseCode.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.nudReleaseCode.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudReleaseCode.Name = "nudReleaseCode"
        Me.nudReleaseCode.Size = New System.Drawing.Size(90, 22)
        Me.nudReleaseCode.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.nudReleaseCode, "ロック設定/解除コードを入力します。")
        Me.nudReleaseCode.WheelEnable = False
        '
        'btnUnLock
        '
        Me.btnUnLock.Font = New System.Drawing.Font("MS UI Gothic", 10.0!)
        Me.btnUnLock.Location = New System.Drawing.Point(107, 155)
        Me.btnUnLock.Name = "btnUnLock"
        Me.btnUnLock.Size = New System.Drawing.Size(70, 22)
        Me.btnUnLock.TabIndex = 8
        Me.btnUnLock.Text = "解除"
        Me.ToolTip1.SetToolTip(Me.btnUnLock, "メモリ・ロック解除をします。")
        Me.btnUnLock.UseVisualStyleBackColor = True
        '
        'btnLock
        '
        Me.btnLock.Font = New System.Drawing.Font("MS UI Gothic", 10.0!)
        Me.btnLock.Location = New System.Drawing.Point(17, 155)
        Me.btnLock.Name = "btnLock"
        Me.btnLock.Size = New System.Drawing.Size(70, 22)
        Me.btnLock.TabIndex = 9
        Me.btnLock.Text = "設定"
        Me.btnLock.UseVisualStyleBackColor = True
        '
        'pbxLock
        '
        Me.pbxLock.Location = New System.Drawing.Point(17, 12)
        Me.pbxLock.Name = "pbxLock"
        Me.pbxLock.Size = New System.Drawing.Size(32, 32)
        Me.pbxLock.TabIndex = 10
        Me.pbxLock.TabStop = False
        '
        'LockUnlock
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(381, 191)
        Me.Controls.Add(Me.pbxLock)
        Me.Controls.Add(Me.btnLock)
        Me.Controls.Add(Me.btnUnLock)
        Me.Controls.Add(Me.nudReleaseCode)
        Me.Controls.Add(Me.btnUnLock_s)
        Me.Controls.Add(Me.btnLock_s)
        Me.Controls.Add(Me.lblUnit)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.lblReleaseCode)
        Me.Controls.Add(Me.lblMessage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LockUnlock"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "LockUnlock"
        Me.ControlBox = False
        CType(Me.nudReleaseCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxLock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents lblMessage As Label
    Friend WithEvents lblReleaseCode As Label
    Friend WithEvents lblUnit As Label
    Friend WithEvents btnLock_s As Button
    Friend WithEvents btnUnLock_s As Button
    Friend WithEvents nudReleaseCode As NumericUpDownNoHw.NumericUpdownNoHw
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents btnUnLock As Button
    Friend WithEvents btnLock As Button
    Friend WithEvents pbxLock As PictureBox
End Class
