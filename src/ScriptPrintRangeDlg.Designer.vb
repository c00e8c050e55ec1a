<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ScriptPrintRangeDlg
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ScriptPrintRangeDlg))
        Me.gbxScriptRange = New System.Windows.Forms.GroupBox()
        Me.lblRange = New System.Windows.Forms.Label()
        Me.nudEnd = New System.Windows.Forms.NumericUpDown()
        Me.nudStart = New System.Windows.Forms.NumericUpDown()
        Me.rbtRange = New System.Windows.Forms.RadioButton()
        Me.rbtAll = New System.Windows.Forms.RadioButton()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.gbxScriptRange.SuspendLayout()
        CType(Me.nudEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudStart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gbxScriptRange
        '
        Me.gbxScriptRange.Controls.Add(Me.lblRange)
        Me.gbxScriptRange.Controls.Add(Me.nudEnd)
        Me.gbxScriptRange.Controls.Add(Me.nudStart)
        Me.gbxScriptRange.Controls.Add(Me.rbtRange)
        Me.gbxScriptRange.Controls.Add(Me.rbtAll)
        Me.gbxScriptRange.Location = New System.Drawing.Point(4, 0)
        Me.gbxScriptRange.Name = "gbxScriptRange"
        Me.gbxScriptRange.Size = New System.Drawing.Size(258, 92)
        Me.gbxScriptRange.TabIndex = 3
        Me.gbxScriptRange.TabStop = False
        '
        'lblRange
        '
        Me.lblRange.AutoSize = True
        Me.lblRange.Location = New System.Drawing.Point(131, 64)
        Me.lblRange.Name = "lblRange"
        Me.lblRange.Size = New System.Drawing.Size(11, 12)
        Me.lblRange.TabIndex = 4
        Me.lblRange.Text = "-"
        '
        'nudEnd
        '
        Me.nudEnd.Location = New System.Drawing.Point(161, 62)
        Me.nudEnd.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudEnd.Name = "nudEnd"
        Me.nudEnd.Size = New System.Drawing.Size(77, 19)
        Me.nudEnd.TabIndex = 3
        Me.nudEnd.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudStart
        '
        Me.nudStart.Location = New System.Drawing.Point(37, 62)
        Me.nudStart.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudStart.Name = "nudStart"
        Me.nudStart.Size = New System.Drawing.Size(77, 19)
        Me.nudStart.TabIndex = 2
        Me.nudStart.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'rbtRange
        '
        Me.rbtRange.AutoSize = True
        Me.rbtRange.Location = New System.Drawing.Point(16, 40)
        Me.rbtRange.Name = "rbtRange"
        Me.rbtRange.Size = New System.Drawing.Size(71, 16)
        Me.rbtRange.TabIndex = 1
        Me.rbtRange.TabStop = True
        Me.rbtRange.Text = "印刷範囲"
        Me.rbtRange.UseVisualStyleBackColor = True
        '
        'rbtAll
        '
        Me.rbtAll.AutoSize = True
        Me.rbtAll.Location = New System.Drawing.Point(16, 18)
        Me.rbtAll.Name = "rbtAll"
        Me.rbtAll.Size = New System.Drawing.Size(44, 16)
        Me.rbtAll.TabIndex = 0
        Me.rbtAll.TabStop = True
        Me.rbtAll.Text = "全て"
        Me.rbtAll.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(101, 98)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(182, 98)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'ScriptPrintRangeDlg
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(265, 125)
        Me.Controls.Add(Me.gbxScriptRange)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ScriptPrintRangeDlg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "印刷範囲設定"
        Me.gbxScriptRange.ResumeLayout(False)
        Me.gbxScriptRange.PerformLayout()
        CType(Me.nudEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudStart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbxScriptRange As System.Windows.Forms.GroupBox
    Friend WithEvents lblRange As System.Windows.Forms.Label
    Friend WithEvents nudEnd As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudStart As System.Windows.Forms.NumericUpDown
    Friend WithEvents rbtRange As System.Windows.Forms.RadioButton
    Friend WithEvents rbtAll As System.Windows.Forms.RadioButton
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
