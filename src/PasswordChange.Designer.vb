<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PasswordChange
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PasswordChange))
        Me.lblPasswordItems = New System.Windows.Forms.Label()
        Me.cbxPSWItem = New System.Windows.Forms.ComboBox()
        Me.lblOldPassword = New System.Windows.Forms.Label()
        Me.lblNewPassword = New System.Windows.Forms.Label()
        Me.lblConfNewPassword = New System.Windows.Forms.Label()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.tbxOldPassword = New System.Windows.Forms.TextBox()
        Me.tbxNewPassword = New System.Windows.Forms.TextBox()
        Me.tbxConfNewPassword = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'lblPasswordItems
        '
        Me.lblPasswordItems.AutoSize = True
        Me.lblPasswordItems.Location = New System.Drawing.Point(12, 9)
        Me.lblPasswordItems.Name = "lblPasswordItems"
        Me.lblPasswordItems.Size = New System.Drawing.Size(106, 12)
        Me.lblPasswordItems.TabIndex = 9
        Me.lblPasswordItems.Text = "パスワード項目選択："
        '
        'cbxPSWItem
        '
        Me.cbxPSWItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxPSWItem.FormattingEnabled = True
        Me.cbxPSWItem.Items.AddRange(New Object() {"基本設定", "モータ設定", "スクリプト・ポイントデータ", "一括 読み/書き"})
        Me.cbxPSWItem.Location = New System.Drawing.Point(14, 28)
        Me.cbxPSWItem.Name = "cbxPSWItem"
        Me.cbxPSWItem.Size = New System.Drawing.Size(266, 20)
        Me.cbxPSWItem.TabIndex = 8
        '
        'lblOldPassword
        '
        Me.lblOldPassword.AutoSize = True
        Me.lblOldPassword.Location = New System.Drawing.Point(12, 70)
        Me.lblOldPassword.Name = "lblOldPassword"
        Me.lblOldPassword.Size = New System.Drawing.Size(80, 12)
        Me.lblOldPassword.TabIndex = 10
        Me.lblOldPassword.Text = "古いパスワード："
        '
        'lblNewPassword
        '
        Me.lblNewPassword.AutoSize = True
        Me.lblNewPassword.Location = New System.Drawing.Point(12, 124)
        Me.lblNewPassword.Name = "lblNewPassword"
        Me.lblNewPassword.Size = New System.Drawing.Size(89, 12)
        Me.lblNewPassword.TabIndex = 11
        Me.lblNewPassword.Text = "新しいパスワード："
        '
        'lblConfNewPassword
        '
        Me.lblConfNewPassword.AutoSize = True
        Me.lblConfNewPassword.Location = New System.Drawing.Point(12, 180)
        Me.lblConfNewPassword.Name = "lblConfNewPassword"
        Me.lblConfNewPassword.Size = New System.Drawing.Size(147, 12)
        Me.lblConfNewPassword.TabIndex = 12
        Me.lblConfNewPassword.Text = "新しいパスワードの確認入力："
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(121, 234)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 13
        Me.btnOk.Text = "変更"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(205, 234)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 23)
        Me.btnExit.TabIndex = 14
        Me.btnExit.Text = "終了"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'tbxOldPassword
        '
        Me.tbxOldPassword.Location = New System.Drawing.Point(14, 85)
        Me.tbxOldPassword.Name = "tbxOldPassword"
        Me.tbxOldPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbxOldPassword.Size = New System.Drawing.Size(266, 19)
        Me.tbxOldPassword.TabIndex = 15
        '
        'tbxNewPassword
        '
        Me.tbxNewPassword.Location = New System.Drawing.Point(12, 139)
        Me.tbxNewPassword.Name = "tbxNewPassword"
        Me.tbxNewPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbxNewPassword.Size = New System.Drawing.Size(266, 19)
        Me.tbxNewPassword.TabIndex = 16
        '
        'tbxConfNewPassword
        '
        Me.tbxConfNewPassword.Location = New System.Drawing.Point(12, 195)
        Me.tbxConfNewPassword.Name = "tbxConfNewPassword"
        Me.tbxConfNewPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbxConfNewPassword.Size = New System.Drawing.Size(266, 19)
        Me.tbxConfNewPassword.TabIndex = 17
        '
        'PasswordChange
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(292, 266)
        Me.Controls.Add(Me.tbxConfNewPassword)
        Me.Controls.Add(Me.tbxNewPassword)
        Me.Controls.Add(Me.tbxOldPassword)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.lblConfNewPassword)
        Me.Controls.Add(Me.lblNewPassword)
        Me.Controls.Add(Me.lblOldPassword)
        Me.Controls.Add(Me.lblPasswordItems)
        Me.Controls.Add(Me.cbxPSWItem)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PasswordChange"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "パスワード変更"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblPasswordItems As Label
    Friend WithEvents cbxPSWItem As ComboBox
    Friend WithEvents lblOldPassword As Label
    Friend WithEvents lblNewPassword As Label
    Friend WithEvents lblConfNewPassword As Label
    Friend WithEvents btnOk As Button
    Friend WithEvents btnExit As Button
    Friend WithEvents tbxOldPassword As TextBox
    Friend WithEvents tbxNewPassword As TextBox
    Friend WithEvents tbxConfNewPassword As TextBox
    Friend WithEvents ToolTip1 As ToolTip
End Class
