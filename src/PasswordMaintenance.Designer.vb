<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PasswordMaintenance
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PasswordMaintenance))
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblNowPWTtl = New System.Windows.Forms.Label()
        Me.pnlPassword = New System.Windows.Forms.Panel()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.lblNewPassword = New System.Windows.Forms.Label()
        Me.tbxPassword = New System.Windows.Forms.TextBox()
        Me.cbxPSWItem = New System.Windows.Forms.ComboBox()
        Me.lblPasswordItems = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlPassword.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(124, 200)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "変更"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(205, 200)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "終了"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblNowPWTtl
        '
        Me.lblNowPWTtl.AutoSize = True
        Me.lblNowPWTtl.Location = New System.Drawing.Point(12, 83)
        Me.lblNowPWTtl.Name = "lblNowPWTtl"
        Me.lblNowPWTtl.Size = New System.Drawing.Size(92, 12)
        Me.lblNowPWTtl.TabIndex = 2
        Me.lblNowPWTtl.Text = "現在のパスワード："
        '
        'pnlPassword
        '
        Me.pnlPassword.BackColor = System.Drawing.SystemColors.Window
        Me.pnlPassword.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlPassword.Controls.Add(Me.lblPassword)
        Me.pnlPassword.Location = New System.Drawing.Point(14, 102)
        Me.pnlPassword.Name = "pnlPassword"
        Me.pnlPassword.Size = New System.Drawing.Size(266, 22)
        Me.pnlPassword.TabIndex = 3
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPassword.Location = New System.Drawing.Point(3, 3)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(17, 12)
        Me.lblPassword.TabIndex = 0
        Me.lblPassword.Text = "[]"
        '
        'lblNewPassword
        '
        Me.lblNewPassword.AutoSize = True
        Me.lblNewPassword.Location = New System.Drawing.Point(12, 145)
        Me.lblNewPassword.Name = "lblNewPassword"
        Me.lblNewPassword.Size = New System.Drawing.Size(89, 12)
        Me.lblNewPassword.TabIndex = 4
        Me.lblNewPassword.Text = "新しいパスワード："
        '
        'tbxPassword
        '
        Me.tbxPassword.Location = New System.Drawing.Point(14, 166)
        Me.tbxPassword.Name = "tbxPassword"
        Me.tbxPassword.Size = New System.Drawing.Size(266, 19)
        Me.tbxPassword.TabIndex = 5
        '
        'cbxPSWItem
        '
        Me.cbxPSWItem.FormattingEnabled = True
        Me.cbxPSWItem.Items.AddRange(New Object() {"基本設定", "モータ設定", "スクリプト・ポイントデータ", "一括 読み/書き"})
        Me.cbxPSWItem.Location = New System.Drawing.Point(14, 43)
        Me.cbxPSWItem.Name = "cbxPSWItem"
        Me.cbxPSWItem.Size = New System.Drawing.Size(266, 20)
        Me.cbxPSWItem.TabIndex = 6
        '
        'lblPasswordItems
        '
        Me.lblPasswordItems.AutoSize = True
        Me.lblPasswordItems.Location = New System.Drawing.Point(12, 24)
        Me.lblPasswordItems.Name = "lblPasswordItems"
        Me.lblPasswordItems.Size = New System.Drawing.Size(106, 12)
        Me.lblPasswordItems.TabIndex = 7
        Me.lblPasswordItems.Text = "パスワード項目選択："
        '
        'PasswordMaintenance
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(292, 239)
        Me.Controls.Add(Me.lblPasswordItems)
        Me.Controls.Add(Me.cbxPSWItem)
        Me.Controls.Add(Me.tbxPassword)
        Me.Controls.Add(Me.lblNewPassword)
        Me.Controls.Add(Me.pnlPassword)
        Me.Controls.Add(Me.lblNowPWTtl)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PasswordMaintenance"
        Me.Text = "パスワード・メンテナンス"
        Me.pnlPassword.ResumeLayout(False)
        Me.pnlPassword.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblNowPWTtl As System.Windows.Forms.Label
    Friend WithEvents pnlPassword As System.Windows.Forms.Panel
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents lblNewPassword As System.Windows.Forms.Label
    Friend WithEvents tbxPassword As System.Windows.Forms.TextBox
    Friend WithEvents cbxPSWItem As System.Windows.Forms.ComboBox
    Friend WithEvents lblPasswordItems As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
