<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CANSend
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CANSend))
        Me.tbxSendData = New System.Windows.Forms.TextBox()
        Me.lblColumn = New System.Windows.Forms.Label()
        Me.btnSend = New System.Windows.Forms.Button()
        Me.lblLastSendCom = New System.Windows.Forms.Label()
        Me.tbxLastComSend = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnRenew = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'tbxSendData
        '
        Me.tbxSendData.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tbxSendData.Location = New System.Drawing.Point(10, 30)
        Me.tbxSendData.Name = "tbxSendData"
        Me.tbxSendData.Size = New System.Drawing.Size(223, 22)
        Me.tbxSendData.TabIndex = 0
        '
        'lblColumn
        '
        Me.lblColumn.AutoSize = True
        Me.lblColumn.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblColumn.Location = New System.Drawing.Point(10, 14)
        Me.lblColumn.Name = "lblColumn"
        Me.lblColumn.Size = New System.Drawing.Size(223, 15)
        Me.lblColumn.TabIndex = 1
        Me.lblColumn.Text = "0...45...90...45...90...45."
        '
        'btnSend
        '
        Me.btnSend.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSend.Location = New System.Drawing.Point(293, 14)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(110, 38)
        Me.btnSend.TabIndex = 2
        Me.btnSend.Text = "btnSend"
        Me.btnSend.UseVisualStyleBackColor = True
        '
        'lblLastSendCom
        '
        Me.lblLastSendCom.AutoSize = True
        Me.lblLastSendCom.Font = New System.Drawing.Font("MS UI Gothic", 11.0!)
        Me.lblLastSendCom.Location = New System.Drawing.Point(11, 80)
        Me.lblLastSendCom.Name = "lblLastSendCom"
        Me.lblLastSendCom.Size = New System.Drawing.Size(84, 15)
        Me.lblLastSendCom.TabIndex = 3
        Me.lblLastSendCom.Text = "Last Send : "
        '
        'tbxLastComSend
        '
        Me.tbxLastComSend.BackColor = System.Drawing.SystemColors.Window
        Me.tbxLastComSend.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tbxLastComSend.Location = New System.Drawing.Point(94, 77)
        Me.tbxLastComSend.Name = "tbxLastComSend"
        Me.tbxLastComSend.ReadOnly = True
        Me.tbxLastComSend.Size = New System.Drawing.Size(255, 22)
        Me.tbxLastComSend.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(94, 61)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(255, 15)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "0...45...90...45...90...45...90"
        '
        'btnRenew
        '
        Me.btnRenew.Location = New System.Drawing.Point(351, 76)
        Me.btnRenew.Name = "btnRenew"
        Me.btnRenew.Size = New System.Drawing.Size(52, 23)
        Me.btnRenew.TabIndex = 6
        Me.btnRenew.Text = "更新"
        Me.btnRenew.UseVisualStyleBackColor = True
        '
        'CANSend
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(414, 118)
        Me.Controls.Add(Me.btnRenew)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tbxLastComSend)
        Me.Controls.Add(Me.lblLastSendCom)
        Me.Controls.Add(Me.btnSend)
        Me.Controls.Add(Me.lblColumn)
        Me.Controls.Add(Me.tbxSendData)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "CANSend"
        Me.Text = "CANSend"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tbxSendData As TextBox
    Friend WithEvents lblColumn As Label
    Friend WithEvents btnSend As Button
    Friend WithEvents lblLastSendCom As Label
    Friend WithEvents tbxLastComSend As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents btnRenew As Button
    Friend WithEvents ToolTip1 As ToolTip
End Class
