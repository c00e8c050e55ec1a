<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PointWriteConf
    Inherits System.Windows.Forms.Form

    'Form は Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PointWriteConf))
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.gbxOption = New System.Windows.Forms.GroupBox()
        Me.cbxVerify = New System.Windows.Forms.CheckBox()
        Me.rbtVerify = New System.Windows.Forms.RadioButton()
        Me.rbtWrite = New System.Windows.Forms.RadioButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.gbxOption.SuspendLayout()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.BackColor = System.Drawing.Color.PeachPuff
        Me.OK_Button.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OK_Button.Location = New System.Drawing.Point(12, 151)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(90, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "ID14 書き込み"
        Me.OK_Button.UseVisualStyleBackColor = False
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.BackColor = System.Drawing.Color.MistyRose
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Cancel_Button.Location = New System.Drawing.Point(113, 151)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(90, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "キャンセル"
        Me.Cancel_Button.UseVisualStyleBackColor = False
        '
        'gbxOption
        '
        Me.gbxOption.Controls.Add(Me.cbxVerify)
        Me.gbxOption.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gbxOption.ForeColor = System.Drawing.SystemColors.WindowText
        Me.gbxOption.Location = New System.Drawing.Point(9, 78)
        Me.gbxOption.Name = "gbxOption"
        Me.gbxOption.Size = New System.Drawing.Size(202, 54)
        Me.gbxOption.TabIndex = 2
        Me.gbxOption.TabStop = False
        Me.gbxOption.Text = "書き込みオプション"
        '
        'cbxVerify
        '
        Me.cbxVerify.AutoSize = True
        Me.cbxVerify.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxVerify.Location = New System.Drawing.Point(12, 23)
        Me.cbxVerify.Name = "cbxVerify"
        Me.cbxVerify.Size = New System.Drawing.Size(122, 19)
        Me.cbxVerify.TabIndex = 0
        Me.cbxVerify.Text = "ベリファイを行う。"
        Me.cbxVerify.UseVisualStyleBackColor = True
        '
        'rbtVerify
        '
        Me.rbtVerify.AutoSize = True
        Me.rbtVerify.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbtVerify.Location = New System.Drawing.Point(14, 41)
        Me.rbtVerify.Name = "rbtVerify"
        Me.rbtVerify.Size = New System.Drawing.Size(146, 19)
        Me.rbtVerify.TabIndex = 3
        Me.rbtVerify.Text = "ベリファイのみを行う。"
        Me.rbtVerify.UseVisualStyleBackColor = True
        '
        'rbtWrite
        '
        Me.rbtWrite.AutoSize = True
        Me.rbtWrite.Checked = True
        Me.rbtWrite.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbtWrite.Location = New System.Drawing.Point(14, 12)
        Me.rbtWrite.Name = "rbtWrite"
        Me.rbtWrite.Size = New System.Drawing.Size(185, 19)
        Me.rbtWrite.TabIndex = 4
        Me.rbtWrite.TabStop = True
        Me.rbtWrite.Text = "データ書き込みを行います。"
        Me.rbtWrite.UseVisualStyleBackColor = True
        '
        'PointWriteConf
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(222, 186)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.rbtWrite)
        Me.Controls.Add(Me.rbtVerify)
        Me.Controls.Add(Me.gbxOption)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PointWriteConf"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ポイント データ 書き込み"
        Me.gbxOption.ResumeLayout(False)
        Me.gbxOption.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents gbxOption As GroupBox
    Friend WithEvents cbxVerify As CheckBox
    Friend WithEvents rbtVerify As RadioButton
    Friend WithEvents rbtWrite As RadioButton
    Friend WithEvents ToolTip1 As ToolTip
End Class
