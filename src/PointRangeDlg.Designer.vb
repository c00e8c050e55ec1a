<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PointRangeDlg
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblStart = New System.Windows.Forms.Label()
        Me.nudStart = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.lblEnd = New System.Windows.Forms.Label()
        Me.nudEnd = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.lblOffset = New System.Windows.Forms.Label()
        Me.nudOffset = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.nudStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblStart
        '
        Me.lblStart.Location = New System.Drawing.Point(12, 16)
        Me.lblStart.Name = "lblStart"
        Me.lblStart.Size = New System.Drawing.Size(160, 16)
        Me.lblStart.TabIndex = 0
        Me.lblStart.Text = "開始ポイント"
        '
        'nudStart
        '
        Me.nudStart.Location = New System.Drawing.Point(180, 12)
        Me.nudStart.Name = "nudStart"
        Me.nudStart.Size = New System.Drawing.Size(100, 20)
        Me.nudStart.TabIndex = 1
        Me.nudStart.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudStart.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudStart.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudStart.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudStart.WheelEnable = False
        '
        'lblEnd
        '
        Me.lblEnd.Location = New System.Drawing.Point(12, 44)
        Me.lblEnd.Name = "lblEnd"
        Me.lblEnd.Size = New System.Drawing.Size(160, 16)
        Me.lblEnd.TabIndex = 2
        Me.lblEnd.Text = "終了ポイント"
        '
        'nudEnd
        '
        Me.nudEnd.Location = New System.Drawing.Point(180, 40)
        Me.nudEnd.Name = "nudEnd"
        Me.nudEnd.Size = New System.Drawing.Size(100, 20)
        Me.nudEnd.TabIndex = 3
        Me.nudEnd.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudEnd.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudEnd.Value = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudEnd.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudEnd.WheelEnable = False
        '
        'lblOffset
        '
        Me.lblOffset.Location = New System.Drawing.Point(12, 72)
        Me.lblOffset.Name = "lblOffset"
        Me.lblOffset.Size = New System.Drawing.Size(160, 16)
        Me.lblOffset.TabIndex = 4
        Me.lblOffset.Text = "オフセット"
        '
        'nudOffset
        '
        Me.nudOffset.Location = New System.Drawing.Point(180, 68)
        Me.nudOffset.Name = "nudOffset"
        Me.nudOffset.Size = New System.Drawing.Size(100, 20)
        Me.nudOffset.TabIndex = 5
        Me.nudOffset.Minimum = New Decimal(New Integer() {16777215, 0, 0, -2147483648})
        Me.nudOffset.Maximum = New Decimal(New Integer() {16777215, 0, 0, 0})
        Me.nudOffset.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.nudOffset.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudOffset.WheelEnable = False
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(12, 100)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(90, 23)
        Me.OK_Button.TabIndex = 6
        Me.OK_Button.BackColor = System.Drawing.Color.PaleGreen
        Me.OK_Button.Text = "OK"
        Me.OK_Button.UseVisualStyleBackColor = False
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Location = New System.Drawing.Point(190, 100)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(90, 23)
        Me.Cancel_Button.TabIndex = 7
        Me.Cancel_Button.BackColor = System.Drawing.Color.MistyRose
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Text = "キャンセル"
        Me.Cancel_Button.UseVisualStyleBackColor = False
        '
        'PointRangeDlg
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(292, 135)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.nudOffset)
        Me.Controls.Add(Me.lblOffset)
        Me.Controls.Add(Me.nudEnd)
        Me.Controls.Add(Me.lblEnd)
        Me.Controls.Add(Me.nudStart)
        Me.Controls.Add(Me.lblStart)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PointRangeDlg"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ポイント・データ・オフセット"
        CType(Me.nudStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudOffset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblStart As System.Windows.Forms.Label
    Friend WithEvents nudStart As NumericUpDownNoHw.NumericUpdownNoHw
    Friend WithEvents lblEnd As System.Windows.Forms.Label
    Friend WithEvents nudEnd As NumericUpDownNoHw.NumericUpdownNoHw
    Friend WithEvents lblOffset As System.Windows.Forms.Label
    Friend WithEvents nudOffset As NumericUpDownNoHw.NumericUpdownNoHw
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
