<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ParamPrintSelectDlg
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ParamPrintSelectDlg))
        Me.gbxSelectParam = New System.Windows.Forms.GroupBox()
        Me.ckbMotorParam = New System.Windows.Forms.CheckBox()
        Me.ckbBasicParam = New System.Windows.Forms.CheckBox()
        Me.ckbFixedParam = New System.Windows.Forms.CheckBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.ttpSelSetup = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.gbxSelectParam.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbxSelectParam
        '
        Me.gbxSelectParam.Controls.Add(Me.ckbMotorParam)
        Me.gbxSelectParam.Controls.Add(Me.ckbBasicParam)
        Me.gbxSelectParam.Controls.Add(Me.ckbFixedParam)
        Me.gbxSelectParam.Location = New System.Drawing.Point(3, 5)
        Me.gbxSelectParam.Margin = New System.Windows.Forms.Padding(4)
        Me.gbxSelectParam.Name = "gbxSelectParam"
        Me.gbxSelectParam.Padding = New System.Windows.Forms.Padding(4)
        Me.gbxSelectParam.Size = New System.Drawing.Size(165, 103)
        Me.gbxSelectParam.TabIndex = 0
        Me.gbxSelectParam.TabStop = False
        Me.gbxSelectParam.Text = "印刷選択"
        '
        'ckbMotorParam
        '
        Me.ckbMotorParam.AutoSize = True
        Me.ckbMotorParam.Location = New System.Drawing.Point(21, 76)
        Me.ckbMotorParam.Margin = New System.Windows.Forms.Padding(4)
        Me.ckbMotorParam.Name = "ckbMotorParam"
        Me.ckbMotorParam.Size = New System.Drawing.Size(89, 19)
        Me.ckbMotorParam.TabIndex = 2
        Me.ckbMotorParam.Text = "モータ設定"
        Me.ckbMotorParam.UseVisualStyleBackColor = True
        '
        'ckbBasicParam
        '
        Me.ckbBasicParam.AutoSize = True
        Me.ckbBasicParam.Location = New System.Drawing.Point(21, 51)
        Me.ckbBasicParam.Margin = New System.Windows.Forms.Padding(4)
        Me.ckbBasicParam.Name = "ckbBasicParam"
        Me.ckbBasicParam.Size = New System.Drawing.Size(86, 19)
        Me.ckbBasicParam.TabIndex = 1
        Me.ckbBasicParam.Text = "基本設定"
        Me.ckbBasicParam.UseVisualStyleBackColor = True
        '
        'ckbFixedParam
        '
        Me.ckbFixedParam.AutoSize = True
        Me.ckbFixedParam.Location = New System.Drawing.Point(21, 27)
        Me.ckbFixedParam.Margin = New System.Windows.Forms.Padding(4)
        Me.ckbFixedParam.Name = "ckbFixedParam"
        Me.ckbFixedParam.Size = New System.Drawing.Size(86, 19)
        Me.ckbFixedParam.TabIndex = 0
        Me.ckbFixedParam.Text = "固定設定"
        Me.ckbFixedParam.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(40, 112)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(4)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(100, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'ParamPrintSelectDlg
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(174, 140)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.gbxSelectParam)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ParamPrintSelectDlg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "SEED設定印刷選択"
        Me.gbxSelectParam.ResumeLayout(False)
        Me.gbxSelectParam.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gbxSelectParam As System.Windows.Forms.GroupBox
    Friend WithEvents ckbBasicParam As System.Windows.Forms.CheckBox
    Friend WithEvents ckbFixedParam As System.Windows.Forms.CheckBox
    Friend WithEvents ckbMotorParam As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents ttpSelSetup As ToolTip
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
