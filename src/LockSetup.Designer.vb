<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LockSetup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LockSetup))
        Me.lblTargetID = New System.Windows.Forms.Label()
        Me.gbxLock = New System.Windows.Forms.GroupBox()
        Me.btnProgram = New System.Windows.Forms.Button()
        Me.btnMotorConfig = New System.Windows.Forms.Button()
        Me.btnBasicConfig = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cbxTargetID = New System.Windows.Forms.ComboBox()
        Me.gbxLock.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTargetID
        '
        Me.lblTargetID.AutoSize = True
        Me.lblTargetID.Location = New System.Drawing.Point(42, 19)
        Me.lblTargetID.Name = "lblTargetID"
        Me.lblTargetID.Size = New System.Drawing.Size(16, 12)
        Me.lblTargetID.TabIndex = 8
        Me.lblTargetID.Text = "ID"
        '
        'gbxLock
        '
        Me.gbxLock.Controls.Add(Me.btnProgram)
        Me.gbxLock.Controls.Add(Me.btnMotorConfig)
        Me.gbxLock.Controls.Add(Me.btnBasicConfig)
        Me.gbxLock.Location = New System.Drawing.Point(12, 46)
        Me.gbxLock.Name = "gbxLock"
        Me.gbxLock.Size = New System.Drawing.Size(144, 132)
        Me.gbxLock.TabIndex = 10
        Me.gbxLock.TabStop = False
        '
        'btnProgram
        '
        Me.btnProgram.Location = New System.Drawing.Point(11, 94)
        Me.btnProgram.Name = "btnProgram"
        Me.btnProgram.Size = New System.Drawing.Size(119, 23)
        Me.btnProgram.TabIndex = 2
        Me.btnProgram.Text = "プログラム設定"
        Me.ToolTip1.SetToolTip(Me.btnProgram, "スクリプト、ポイント・データのメモリ・ロック操作をします。")
        Me.btnProgram.UseVisualStyleBackColor = True
        '
        'btnMotorConfig
        '
        Me.btnMotorConfig.Location = New System.Drawing.Point(11, 56)
        Me.btnMotorConfig.Name = "btnMotorConfig"
        Me.btnMotorConfig.Size = New System.Drawing.Size(119, 23)
        Me.btnMotorConfig.TabIndex = 1
        Me.btnMotorConfig.Text = "モータ設定"
        Me.ToolTip1.SetToolTip(Me.btnMotorConfig, "モータ設定のメモリ・ロック操作をします。")
        Me.btnMotorConfig.UseVisualStyleBackColor = True
        '
        'btnBasicConfig
        '
        Me.btnBasicConfig.Location = New System.Drawing.Point(11, 18)
        Me.btnBasicConfig.Name = "btnBasicConfig"
        Me.btnBasicConfig.Size = New System.Drawing.Size(119, 23)
        Me.btnBasicConfig.TabIndex = 0
        Me.btnBasicConfig.Text = "基本設定"
        Me.ToolTip1.SetToolTip(Me.btnBasicConfig, "基本設定のメモリ・ロック操作をします。")
        Me.btnBasicConfig.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(43, 190)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "終了"
        Me.ToolTip1.SetToolTip(Me.btnClose, "メモリ・ロック設定を終了します。")
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'cbxTargetID
        '
        Me.cbxTargetID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxTargetID.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cbxTargetID.FormattingEnabled = True
        Me.cbxTargetID.Location = New System.Drawing.Point(64, 16)
        Me.cbxTargetID.Name = "cbxTargetID"
        Me.cbxTargetID.Size = New System.Drawing.Size(52, 20)
        Me.cbxTargetID.TabIndex = 0
        '
        'LockSetup
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(168, 225)
        Me.Controls.Add(Me.cbxTargetID)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.gbxLock)
        Me.Controls.Add(Me.lblTargetID)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LockSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "メモリ・ロック設定"
        Me.ControlBox = False
        Me.gbxLock.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTargetID As Label
    Friend WithEvents gbxLock As GroupBox
    Friend WithEvents btnProgram As Button
    Friend WithEvents btnMotorConfig As Button
    Friend WithEvents btnBasicConfig As Button
    Friend WithEvents btnClose As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents cbxTargetID As ComboBox
End Class
