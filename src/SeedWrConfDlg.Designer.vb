<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SeedWrConfDlg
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SeedWrConfDlg))
        Me.cbxVerify = New System.Windows.Forms.CheckBox()
        Me.btnYes = New System.Windows.Forms.Button()
        Me.btnNo = New System.Windows.Forms.Button()
        Me.gbxOption = New System.Windows.Forms.GroupBox()
        Me.cbxResp = New System.Windows.Forms.CheckBox()
        Me.rbtWrite = New System.Windows.Forms.RadioButton()
        Me.rbtVerify = New System.Windows.Forms.RadioButton()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.gbxOption.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbxVerify
        '
        Me.cbxVerify.AutoSize = True
        Me.cbxVerify.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxVerify.Location = New System.Drawing.Point(6, 19)
        Me.cbxVerify.Name = "cbxVerify"
        Me.cbxVerify.Size = New System.Drawing.Size(181, 17)
        Me.cbxVerify.TabIndex = 1
        Me.cbxVerify.Text = "書き込み後、ベリファイを行う。"
        Me.cbxVerify.UseVisualStyleBackColor = True
        '
        'btnYes
        '
        Me.btnYes.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnYes.Location = New System.Drawing.Point(19, 119)
        Me.btnYes.Name = "btnYes"
        Me.btnYes.Size = New System.Drawing.Size(75, 23)
        Me.btnYes.TabIndex = 3
        Me.btnYes.Text = "開始"
        Me.btnYes.UseVisualStyleBackColor = True
        '
        'btnNo
        '
        Me.btnNo.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnNo.Location = New System.Drawing.Point(125, 119)
        Me.btnNo.Name = "btnNo"
        Me.btnNo.Size = New System.Drawing.Size(75, 23)
        Me.btnNo.TabIndex = 4
        Me.btnNo.Text = "キャンセル"
        Me.btnNo.UseVisualStyleBackColor = True
        '
        'gbxOption
        '
        Me.gbxOption.Controls.Add(Me.cbxVerify)
        Me.gbxOption.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gbxOption.ForeColor = System.Drawing.SystemColors.WindowText
        Me.gbxOption.Location = New System.Drawing.Point(6, 67)
        Me.gbxOption.Name = "gbxOption"
        Me.gbxOption.Size = New System.Drawing.Size(208, 46)
        Me.gbxOption.TabIndex = 2
        Me.gbxOption.TabStop = False
        Me.gbxOption.Text = "書き込みオプション"
        '
        'cbxResp
        '
        Me.cbxResp.AutoSize = True
        Me.cbxResp.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxResp.Location = New System.Drawing.Point(71, 3)
        Me.cbxResp.Name = "cbxResp"
        Me.cbxResp.Size = New System.Drawing.Size(143, 17)
        Me.cbxResp.TabIndex = 0
        Me.cbxResp.Text = "レスポンス確認を行う。"
        Me.cbxResp.UseVisualStyleBackColor = True
        Me.cbxResp.Visible = False
        '
        'rbtWrite
        '
        Me.rbtWrite.AutoSize = True
        Me.rbtWrite.Checked = True
        Me.rbtWrite.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbtWrite.Location = New System.Drawing.Point(12, 12)
        Me.rbtWrite.Name = "rbtWrite"
        Me.rbtWrite.Size = New System.Drawing.Size(153, 19)
        Me.rbtWrite.TabIndex = 0
        Me.rbtWrite.TabStop = True
        Me.rbtWrite.Text = "スクリプトの書き込み。"
        Me.rbtWrite.UseVisualStyleBackColor = True
        '
        'rbtVerify
        '
        Me.rbtVerify.AutoSize = True
        Me.rbtVerify.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbtVerify.Location = New System.Drawing.Point(12, 37)
        Me.rbtVerify.Name = "rbtVerify"
        Me.rbtVerify.Size = New System.Drawing.Size(146, 19)
        Me.rbtVerify.TabIndex = 1
        Me.rbtVerify.Text = "ベリファイのみを行う。"
        Me.rbtVerify.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'SeedWrConfDlg
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(220, 149)
        Me.ControlBox = False
        Me.Controls.Add(Me.cbxResp)
        Me.Controls.Add(Me.rbtVerify)
        Me.Controls.Add(Me.rbtWrite)
        Me.Controls.Add(Me.gbxOption)
        Me.Controls.Add(Me.btnNo)
        Me.Controls.Add(Me.btnYes)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SeedWrConfDlg"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "スクリプト書き込み"
        Me.gbxOption.ResumeLayout(False)
        Me.gbxOption.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cbxVerify As CheckBox
    Friend WithEvents btnYes As Button
    Friend WithEvents btnNo As Button
    Friend WithEvents gbxOption As GroupBox
    Friend WithEvents cbxResp As CheckBox
    Friend WithEvents rbtWrite As RadioButton
    Friend WithEvents rbtVerify As RadioButton
    Friend WithEvents Timer1 As Timer
    Friend WithEvents ToolTip1 As ToolTip
End Class
