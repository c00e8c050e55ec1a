Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class MemLineDlg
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MemLineDlg))
        Me.tbxMemLines = New System.Windows.Forms.TextBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.pnlParam = New System.Windows.Forms.Panel()
        Me.lblParam = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlParam.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbxMemLines
        '
        Me.tbxMemLines.Location = New System.Drawing.Point(7, 7)
        Me.tbxMemLines.Multiline = True
        Me.tbxMemLines.Name = "tbxMemLines"
        Me.tbxMemLines.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbxMemLines.Size = New System.Drawing.Size(388, 218)
        Me.tbxMemLines.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.tbxMemLines, "編集メニューのコピー/切り取り/削除を行った行は記憶され貼り付けが可能になります。")
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(320, 231)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "閉じる"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'pnlParam
        '
        Me.pnlParam.BackColor = System.Drawing.SystemColors.Window
        Me.pnlParam.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlParam.Controls.Add(Me.lblParam)
        Me.pnlParam.Location = New System.Drawing.Point(7, 231)
        Me.pnlParam.Name = "pnlParam"
        Me.pnlParam.Size = New System.Drawing.Size(182, 23)
        Me.pnlParam.TabIndex = 2
        '
        'lblParam
        '
        Me.lblParam.AutoSize = True
        Me.lblParam.Location = New System.Drawing.Point(10, 4)
        Me.lblParam.Name = "lblParam"
        Me.lblParam.Size = New System.Drawing.Size(38, 12)
        Me.lblParam.TabIndex = 0
        Me.lblParam.Text = "Label1"
        '
        'MemLineDlg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(401, 259)
        Me.Controls.Add(Me.pnlParam)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.tbxMemLines)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MemLineDlg"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "記憶行"
        Me.pnlParam.ResumeLayout(False)
        Me.pnlParam.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbxMemLines As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents pnlParam As System.Windows.Forms.Panel
    Friend WithEvents lblParam As Label
    Friend WithEvents ToolTip1 As Windows.Forms.ToolTip
End Class
