<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IDChangeDlg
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IDChangeDlg))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.PnlID = New System.Windows.Forms.Panel()
        Me.lblID = New System.Windows.Forms.Label()
        Me.lblIDTitle = New System.Windows.Forms.Label()
        Me.pbxRightArrow = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnUnlock = New System.Windows.Forms.Button()
        Me.cbxID = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pbxLock = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.PnlID.SuspendLayout()
        CType(Me.pbxRightArrow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxLock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(148, 101)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        Me.ToolTip1.SetToolTip(Me.OK_Button, "ID番号の変更を実施します。")
        Me.OK_Button.Visible = False
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "キャンセル"
        Me.ToolTip1.SetToolTip(Me.Cancel_Button, "キャンセルして終了します。")
        '
        'PnlID
        '
        Me.PnlID.BackColor = System.Drawing.SystemColors.Window
        Me.PnlID.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PnlID.Controls.Add(Me.lblID)
        Me.PnlID.Location = New System.Drawing.Point(105, 12)
        Me.PnlID.Name = "PnlID"
        Me.PnlID.Size = New System.Drawing.Size(36, 26)
        Me.PnlID.TabIndex = 1
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblID.Location = New System.Drawing.Point(3, 5)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(26, 16)
        Me.lblID.TabIndex = 0
        Me.lblID.Text = "14"
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblID, "現在設定されているID番号。")
        '
        'lblIDTitle
        '
        Me.lblIDTitle.AutoSize = True
        Me.lblIDTitle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblIDTitle.Location = New System.Drawing.Point(9, 19)
        Me.lblIDTitle.Name = "lblIDTitle"
        Me.lblIDTitle.Size = New System.Drawing.Size(72, 16)
        Me.lblIDTitle.TabIndex = 2
        Me.lblIDTitle.Text = "現在のID"
        '
        'pbxRightArrow
        '
        Me.pbxRightArrow.BackgroundImage = CType(resources.GetObject("pbxRightArrow.BackgroundImage"), System.Drawing.Image)
        Me.pbxRightArrow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbxRightArrow.Location = New System.Drawing.Point(49, 42)
        Me.pbxRightArrow.Name = "pbxRightArrow"
        Me.pbxRightArrow.Size = New System.Drawing.Size(134, 50)
        Me.pbxRightArrow.TabIndex = 3
        Me.pbxRightArrow.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(198, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 16)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "変更したいID"
        '
        'btnUnlock
        '
        Me.btnUnlock.Location = New System.Drawing.Point(12, 103)
        Me.btnUnlock.Name = "btnUnlock"
        Me.btnUnlock.Size = New System.Drawing.Size(88, 23)
        Me.btnUnlock.TabIndex = 25
        Me.btnUnlock.Text = "ロック解除"
        Me.ToolTip1.SetToolTip(Me.btnUnlock, "基本設定ロック・コードによりメモリのロックを解除します。")
        Me.btnUnlock.UseVisualStyleBackColor = True
        Me.btnUnlock.Visible = False
        '
        'cbxID
        '
        Me.cbxID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxID.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cbxID.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxID.FormattingEnabled = True
        Me.cbxID.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14"})
        Me.cbxID.Location = New System.Drawing.Point(201, 63)
        Me.cbxID.Name = "cbxID"
        Me.cbxID.Size = New System.Drawing.Size(90, 24)
        Me.cbxID.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.cbxID, "変更したいID番号。")
        '
        'pbxLock
        '
        Me.pbxLock.Location = New System.Drawing.Point(108, 97)
        Me.pbxLock.Name = "pbxLock"
        Me.pbxLock.Size = New System.Drawing.Size(32, 32)
        Me.pbxLock.TabIndex = 27
        Me.pbxLock.TabStop = False
        '
        'IDChangeDlg
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(306, 136)
        Me.Controls.Add(Me.pbxLock)
        Me.Controls.Add(Me.cbxID)
        Me.Controls.Add(Me.btnUnlock)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pbxRightArrow)
        Me.Controls.Add(Me.lblIDTitle)
        Me.Controls.Add(Me.PnlID)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "IDChangeDlg"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ID変更"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.PnlID.ResumeLayout(False)
        Me.PnlID.PerformLayout()
        CType(Me.pbxRightArrow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxLock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents PnlID As System.Windows.Forms.Panel
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents lblIDTitle As System.Windows.Forms.Label
    Friend WithEvents pbxRightArrow As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As Label
    Friend WithEvents btnUnlock As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents cbxID As ComboBox
    Friend WithEvents pbxLock As PictureBox
End Class
