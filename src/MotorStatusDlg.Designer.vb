<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MotorStatusDlg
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MotorStatusDlg))
        Me.pnlMotorDriveON = New System.Windows.Forms.Panel()
        Me.pnlCurrentDown = New System.Windows.Forms.Panel()
        Me.pnlTempratureErr = New System.Windows.Forms.Panel()
        Me.pnlOTStopErr = New System.Windows.Forms.Panel()
        Me.pnlVoltageErr = New System.Windows.Forms.Panel()
        Me.lblMotorDriveON = New System.Windows.Forms.Label()
        Me.lblTempratureErr = New System.Windows.Forms.Label()
        Me.lblOTStopErr = New System.Windows.Forms.Label()
        Me.lblVoltageErr = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.lblMotorErr = New System.Windows.Forms.Label()
        Me.pnlMotorErr = New System.Windows.Forms.Panel()
        Me.pnlInposition = New System.Windows.Forms.Panel()
        Me.lblInposition = New System.Windows.Forms.Label()
        Me.lblCurrentDown = New System.Windows.Forms.Label()
        Me.lblMotorDriveOFF = New System.Windows.Forms.Label()
        Me.pnlMotorDriveOFF = New System.Windows.Forms.Panel()
        Me.lblNetErr = New System.Windows.Forms.Label()
        Me.pnlNetErr = New System.Windows.Forms.Panel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'pnlMotorDriveON
        '
        Me.pnlMotorDriveON.BackColor = System.Drawing.Color.Silver
        Me.pnlMotorDriveON.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlMotorDriveON.Location = New System.Drawing.Point(17, 29)
        Me.pnlMotorDriveON.Name = "pnlMotorDriveON"
        Me.pnlMotorDriveON.Size = New System.Drawing.Size(18, 8)
        Me.pnlMotorDriveON.TabIndex = 200
        '
        'pnlCurrentDown
        '
        Me.pnlCurrentDown.BackColor = System.Drawing.Color.Silver
        Me.pnlCurrentDown.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlCurrentDown.Location = New System.Drawing.Point(17, 68)
        Me.pnlCurrentDown.Name = "pnlCurrentDown"
        Me.pnlCurrentDown.Size = New System.Drawing.Size(18, 8)
        Me.pnlCurrentDown.TabIndex = 202
        '
        'pnlTempratureErr
        '
        Me.pnlTempratureErr.BackColor = System.Drawing.Color.Silver
        Me.pnlTempratureErr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlTempratureErr.Location = New System.Drawing.Point(17, 88)
        Me.pnlTempratureErr.Name = "pnlTempratureErr"
        Me.pnlTempratureErr.Size = New System.Drawing.Size(18, 8)
        Me.pnlTempratureErr.TabIndex = 203
        '
        'pnlOTStopErr
        '
        Me.pnlOTStopErr.BackColor = System.Drawing.Color.Silver
        Me.pnlOTStopErr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlOTStopErr.Location = New System.Drawing.Point(17, 128)
        Me.pnlOTStopErr.Name = "pnlOTStopErr"
        Me.pnlOTStopErr.Size = New System.Drawing.Size(18, 8)
        Me.pnlOTStopErr.TabIndex = 204
        '
        'pnlVoltageErr
        '
        Me.pnlVoltageErr.BackColor = System.Drawing.Color.Silver
        Me.pnlVoltageErr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlVoltageErr.Location = New System.Drawing.Point(17, 148)
        Me.pnlVoltageErr.Name = "pnlVoltageErr"
        Me.pnlVoltageErr.Size = New System.Drawing.Size(18, 8)
        Me.pnlVoltageErr.TabIndex = 205
        '
        'lblMotorDriveON
        '
        Me.lblMotorDriveON.AutoSize = True
        Me.lblMotorDriveON.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMotorDriveON.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMotorDriveON.Location = New System.Drawing.Point(41, 26)
        Me.lblMotorDriveON.Name = "lblMotorDriveON"
        Me.lblMotorDriveON.Size = New System.Drawing.Size(76, 12)
        Me.lblMotorDriveON.TabIndex = 206
        Me.lblMotorDriveON.Text = "モータ駆動ON "
        '
        'lblTempratureErr
        '
        Me.lblTempratureErr.AutoSize = True
        Me.lblTempratureErr.Location = New System.Drawing.Point(41, 86)
        Me.lblTempratureErr.Name = "lblTempratureErr"
        Me.lblTempratureErr.Size = New System.Drawing.Size(53, 12)
        Me.lblTempratureErr.TabIndex = 209
        Me.lblTempratureErr.Text = "温度異常"
        '
        'lblOTStopErr
        '
        Me.lblOTStopErr.AutoSize = True
        Me.lblOTStopErr.Location = New System.Drawing.Point(41, 126)
        Me.lblOTStopErr.Name = "lblOTStopErr"
        Me.lblOTStopErr.Size = New System.Drawing.Size(44, 12)
        Me.lblOTStopErr.TabIndex = 210
        Me.lblOTStopErr.Text = "OT停止"
        '
        'lblVoltageErr
        '
        Me.lblVoltageErr.AutoSize = True
        Me.lblVoltageErr.Location = New System.Drawing.Point(41, 146)
        Me.lblVoltageErr.Name = "lblVoltageErr"
        Me.lblVoltageErr.Size = New System.Drawing.Size(53, 12)
        Me.lblVoltageErr.TabIndex = 211
        Me.lblVoltageErr.Text = "電圧異常"
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(33, 185)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 23)
        Me.btnExit.TabIndex = 212
        Me.btnExit.Text = "閉じる"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'lblMotorErr
        '
        Me.lblMotorErr.AutoSize = True
        Me.lblMotorErr.Location = New System.Drawing.Point(41, 106)
        Me.lblMotorErr.Name = "lblMotorErr"
        Me.lblMotorErr.Size = New System.Drawing.Size(56, 12)
        Me.lblMotorErr.TabIndex = 214
        Me.lblMotorErr.Text = "モータ異常"
        '
        'pnlMotorErr
        '
        Me.pnlMotorErr.BackColor = System.Drawing.Color.Silver
        Me.pnlMotorErr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlMotorErr.Location = New System.Drawing.Point(17, 108)
        Me.pnlMotorErr.Name = "pnlMotorErr"
        Me.pnlMotorErr.Size = New System.Drawing.Size(18, 8)
        Me.pnlMotorErr.TabIndex = 213
        '
        'pnlInposition
        '
        Me.pnlInposition.BackColor = System.Drawing.Color.Silver
        Me.pnlInposition.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlInposition.Location = New System.Drawing.Point(17, 48)
        Me.pnlInposition.Name = "pnlInposition"
        Me.pnlInposition.Size = New System.Drawing.Size(18, 8)
        Me.pnlInposition.TabIndex = 201
        '
        'lblInposition
        '
        Me.lblInposition.AutoSize = True
        Me.lblInposition.Location = New System.Drawing.Point(41, 46)
        Me.lblInposition.Name = "lblInposition"
        Me.lblInposition.Size = New System.Drawing.Size(68, 12)
        Me.lblInposition.TabIndex = 207
        Me.lblInposition.Text = "インポジション"
        '
        'lblCurrentDown
        '
        Me.lblCurrentDown.AutoSize = True
        Me.lblCurrentDown.Location = New System.Drawing.Point(41, 66)
        Me.lblCurrentDown.Name = "lblCurrentDown"
        Me.lblCurrentDown.Size = New System.Drawing.Size(67, 12)
        Me.lblCurrentDown.TabIndex = 215
        Me.lblCurrentDown.Text = "カレントダウン"
        '
        'lblMotorDriveOFF
        '
        Me.lblMotorDriveOFF.AutoSize = True
        Me.lblMotorDriveOFF.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMotorDriveOFF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMotorDriveOFF.Location = New System.Drawing.Point(41, 7)
        Me.lblMotorDriveOFF.Name = "lblMotorDriveOFF"
        Me.lblMotorDriveOFF.Size = New System.Drawing.Size(78, 12)
        Me.lblMotorDriveOFF.TabIndex = 217
        Me.lblMotorDriveOFF.Text = "モータ駆動OFF"
        '
        'pnlMotorDriveOFF
        '
        Me.pnlMotorDriveOFF.BackColor = System.Drawing.Color.Silver
        Me.pnlMotorDriveOFF.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlMotorDriveOFF.Location = New System.Drawing.Point(17, 10)
        Me.pnlMotorDriveOFF.Name = "pnlMotorDriveOFF"
        Me.pnlMotorDriveOFF.Size = New System.Drawing.Size(18, 8)
        Me.pnlMotorDriveOFF.TabIndex = 216
        '
        'lblNetErr
        '
        Me.lblNetErr.AutoSize = True
        Me.lblNetErr.Location = New System.Drawing.Point(41, 167)
        Me.lblNetErr.Name = "lblNetErr"
        Me.lblNetErr.Size = New System.Drawing.Size(81, 12)
        Me.lblNetErr.TabIndex = 219
        Me.lblNetErr.Text = "ネットワーク異常"
        '
        'pnlNetErr
        '
        Me.pnlNetErr.BackColor = System.Drawing.Color.Silver
        Me.pnlNetErr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlNetErr.Location = New System.Drawing.Point(17, 169)
        Me.pnlNetErr.Name = "pnlNetErr"
        Me.pnlNetErr.Size = New System.Drawing.Size(18, 8)
        Me.pnlNetErr.TabIndex = 218
        '
        'MotorStatusDlg
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(135, 211)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblNetErr)
        Me.Controls.Add(Me.pnlNetErr)
        Me.Controls.Add(Me.lblMotorDriveOFF)
        Me.Controls.Add(Me.pnlMotorDriveOFF)
        Me.Controls.Add(Me.lblCurrentDown)
        Me.Controls.Add(Me.lblMotorErr)
        Me.Controls.Add(Me.pnlMotorErr)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.lblVoltageErr)
        Me.Controls.Add(Me.lblOTStopErr)
        Me.Controls.Add(Me.lblTempratureErr)
        Me.Controls.Add(Me.lblInposition)
        Me.Controls.Add(Me.lblMotorDriveON)
        Me.Controls.Add(Me.pnlVoltageErr)
        Me.Controls.Add(Me.pnlOTStopErr)
        Me.Controls.Add(Me.pnlTempratureErr)
        Me.Controls.Add(Me.pnlCurrentDown)
        Me.Controls.Add(Me.pnlInposition)
        Me.Controls.Add(Me.pnlMotorDriveON)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MotorStatusDlg"
        Me.Text = "モータ状態"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlMotorDriveON As System.Windows.Forms.Panel
    Friend WithEvents pnlCurrentDown As System.Windows.Forms.Panel
    Friend WithEvents pnlTempratureErr As System.Windows.Forms.Panel
    Friend WithEvents pnlOTStopErr As System.Windows.Forms.Panel
    Friend WithEvents pnlVoltageErr As System.Windows.Forms.Panel
    Friend WithEvents lblMotorDriveON As System.Windows.Forms.Label
    Friend WithEvents lblTempratureErr As System.Windows.Forms.Label
    Friend WithEvents lblOTStopErr As System.Windows.Forms.Label
    Friend WithEvents lblVoltageErr As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents lblMotorErr As System.Windows.Forms.Label
    Friend WithEvents pnlMotorErr As System.Windows.Forms.Panel
    Friend WithEvents pnlInposition As System.Windows.Forms.Panel
    Friend WithEvents lblInposition As System.Windows.Forms.Label
    Friend WithEvents lblCurrentDown As System.Windows.Forms.Label
    Friend WithEvents lblMotorDriveOFF As System.Windows.Forms.Label
    Friend WithEvents pnlMotorDriveOFF As System.Windows.Forms.Panel
    Friend WithEvents lblNetErr As System.Windows.Forms.Label
    Friend WithEvents pnlNetErr As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
