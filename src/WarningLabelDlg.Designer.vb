<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WarningLabelDlg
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WarningLabelDlg))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblWarnTitle = New System.Windows.Forms.Label()
        Me.tbxErrMsg = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.lblWarnTitle)
        Me.Panel1.Location = New System.Drawing.Point(2, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(376, 23)
        Me.Panel1.TabIndex = 6
        '
        'lblWarnTitle
        '
        Me.lblWarnTitle.AutoSize = True
        Me.lblWarnTitle.Location = New System.Drawing.Point(7, 4)
        Me.lblWarnTitle.Name = "lblWarnTitle"
        Me.lblWarnTitle.Size = New System.Drawing.Size(53, 12)
        Me.lblWarnTitle.TabIndex = 0
        Me.lblWarnTitle.Text = "警告内容"
        '
        'tbxErrMsg
        '
        Me.tbxErrMsg.BackColor = System.Drawing.SystemColors.Window
        Me.tbxErrMsg.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tbxErrMsg.ForeColor = System.Drawing.Color.Red
        Me.tbxErrMsg.Location = New System.Drawing.Point(2, 28)
        Me.tbxErrMsg.Multiline = True
        Me.tbxErrMsg.Name = "tbxErrMsg"
        Me.tbxErrMsg.ReadOnly = True
        Me.tbxErrMsg.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbxErrMsg.Size = New System.Drawing.Size(376, 124)
        Me.tbxErrMsg.TabIndex = 5
        Me.tbxErrMsg.TabStop = False
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(294, 155)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'WarningLabelDlg
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(380, 182)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.tbxErrMsg)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "WarningLabelDlg"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ラベル・エラー"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lblWarnTitle As Label
    Friend WithEvents tbxErrMsg As TextBox
    Friend WithEvents btnOK As Button
    Friend WithEvents ToolTip1 As ToolTip
End Class
