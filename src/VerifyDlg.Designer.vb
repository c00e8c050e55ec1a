<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VerifyDlg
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VerifyDlg))
        Me.cbxID = New System.Windows.Forms.ComboBox()
        Me.lblID = New System.Windows.Forms.Label()
        Me.lblTarget = New System.Windows.Forms.Label()
        Me.cbxTarget = New System.Windows.Forms.ComboBox()
        Me.btnExecut = New System.Windows.Forms.Button()
        Me.tbxResult = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'cbxID
        '
        Me.cbxID.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxID.FormattingEnabled = True
        Me.cbxID.Location = New System.Drawing.Point(36, 5)
        Me.cbxID.Name = "cbxID"
        Me.cbxID.Size = New System.Drawing.Size(70, 23)
        Me.cbxID.TabIndex = 0
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblID.Location = New System.Drawing.Point(11, 8)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(21, 15)
        Me.lblID.TabIndex = 1
        Me.lblID.Text = "ID"
        '
        'lblTarget
        '
        Me.lblTarget.AutoSize = True
        Me.lblTarget.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTarget.Location = New System.Drawing.Point(144, 10)
        Me.lblTarget.Name = "lblTarget"
        Me.lblTarget.Size = New System.Drawing.Size(37, 15)
        Me.lblTarget.TabIndex = 2
        Me.lblTarget.Text = "対象"
        '
        'cbxTarget
        '
        Me.cbxTarget.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxTarget.FormattingEnabled = True
        Me.cbxTarget.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "PointData"})
        Me.cbxTarget.Location = New System.Drawing.Point(184, 5)
        Me.cbxTarget.MaxDropDownItems = 9
        Me.cbxTarget.Name = "cbxTarget"
        Me.cbxTarget.Size = New System.Drawing.Size(92, 23)
        Me.cbxTarget.TabIndex = 3
        '
        'btnExecut
        '
        Me.btnExecut.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnExecut.Location = New System.Drawing.Point(12, 275)
        Me.btnExecut.Name = "btnExecut"
        Me.btnExecut.Size = New System.Drawing.Size(439, 26)
        Me.btnExecut.TabIndex = 4
        Me.btnExecut.Text = "実行"
        Me.btnExecut.UseVisualStyleBackColor = True
        '
        'tbxResult
        '
        Me.tbxResult.Location = New System.Drawing.Point(12, 32)
        Me.tbxResult.Multiline = True
        Me.tbxResult.Name = "tbxResult"
        Me.tbxResult.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tbxResult.Size = New System.Drawing.Size(439, 236)
        Me.tbxResult.TabIndex = 5
        '
        'VerifyDlg
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(463, 309)
        Me.Controls.Add(Me.tbxResult)
        Me.Controls.Add(Me.btnExecut)
        Me.Controls.Add(Me.cbxTarget)
        Me.Controls.Add(Me.lblTarget)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.cbxID)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "VerifyDlg"
        Me.Text = "SEEDプログラム ベリファイ"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cbxID As ComboBox
    Friend WithEvents lblID As Label
    Friend WithEvents lblTarget As Label
    Friend WithEvents cbxTarget As ComboBox
    Friend WithEvents btnExecut As Button
    Friend WithEvents tbxResult As TextBox
    Friend WithEvents ToolTip1 As ToolTip
End Class
