<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PickUpTextDlg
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
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.tbxText = New System.Windows.Forms.TextBox()
        Me.fbdFormProject = New System.Windows.Forms.FolderBrowserDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnTextSearch = New System.Windows.Forms.Button()
        Me.btnControlSearch = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Location = New System.Drawing.Point(165, 376)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(75, 23)
        Me.btnClear.TabIndex = 5
        Me.btnClear.Text = "Clear"
        Me.ToolTip1.SetToolTip(Me.btnClear, "検索結果クリア")
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnStart
        '
        Me.btnStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnStart.Location = New System.Drawing.Point(3, 375)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(75, 23)
        Me.btnStart.TabIndex = 4
        Me.btnStart.Text = "Start"
        Me.ToolTip1.SetToolTip(Me.btnStart, "テキスト検索開始")
        Me.btnStart.UseVisualStyleBackColor = True
        '
        'tbxText
        '
        Me.tbxText.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxText.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tbxText.Location = New System.Drawing.Point(3, 2)
        Me.tbxText.Multiline = True
        Me.tbxText.Name = "tbxText"
        Me.tbxText.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tbxText.Size = New System.Drawing.Size(734, 368)
        Me.tbxText.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.tbxText, "テキスト表示")
        '
        'btnTextSearch
        '
        Me.btnTextSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTextSearch.Location = New System.Drawing.Point(84, 376)
        Me.btnTextSearch.Name = "btnTextSearch"
        Me.btnTextSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnTextSearch.TabIndex = 13
        Me.btnTextSearch.Text = "Text Search"
        Me.ToolTip1.SetToolTip(Me.btnTextSearch, "テキストサーチします")
        Me.btnTextSearch.UseVisualStyleBackColor = True
        '
        'btnControlSearch
        '
        Me.btnControlSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnControlSearch.Location = New System.Drawing.Point(246, 376)
        Me.btnControlSearch.Name = "btnControlSearch"
        Me.btnControlSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnControlSearch.TabIndex = 14
        Me.btnControlSearch.Text = "Control Search"
        Me.btnControlSearch.UseVisualStyleBackColor = True
        '
        'PickUpTextDlg
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(740, 401)
        Me.Controls.Add(Me.btnControlSearch)
        Me.Controls.Add(Me.btnTextSearch)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnStart)
        Me.Controls.Add(Me.tbxText)
        Me.Name = "PickUpTextDlg"
        Me.Text = "Pick up Text Object"
        Me.ToolTip1.SetToolTip(Me, "フォームのテキストを検索して表示")
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents tbxText As System.Windows.Forms.TextBox
    Friend WithEvents fbdFormProject As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnTextSearch As Button
    Friend WithEvents btnControlSearch As Button
End Class
