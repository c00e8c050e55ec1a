Partial Class PointDataDlg
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PointDataDlg))
        Me.pnlPointGo = New System.Windows.Forms.Panel()
        Me.pnlOperation = New System.Windows.Forms.Panel()
        Me.btnEnd = New System.Windows.Forms.Button()
        Me.btnAllRead = New System.Windows.Forms.Button()
        Me.btnAllWrite = New System.Windows.Forms.Button()
        Me.lblPCExecute = New System.Windows.Forms.Label()
        Me.lblStart = New System.Windows.Forms.Label()
        Me.nudEndPtNo = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.ckbPCExecute = New System.Windows.Forms.CheckBox()
        Me.pnlLabel = New System.Windows.Forms.Panel()
        Me.pnlSelID2 = New System.Windows.Forms.Panel()
        Me.lblSelID2 = New System.Windows.Forms.Label()
        Me.pnlSelID10 = New System.Windows.Forms.Panel()
        Me.lblSelID10 = New System.Windows.Forms.Label()
        Me.pgbPointData = New System.Windows.Forms.ProgressBar()
        Me.pnlSelID9 = New System.Windows.Forms.Panel()
        Me.lblSelID9 = New System.Windows.Forms.Label()
        Me.pnlIDLED14 = New System.Windows.Forms.Panel()
        Me.pnlSelID11 = New System.Windows.Forms.Panel()
        Me.lblSelID11 = New System.Windows.Forms.Label()
        Me.pnlSelID8 = New System.Windows.Forms.Panel()
        Me.lblSelID8 = New System.Windows.Forms.Label()
        Me.pnlIDLED13 = New System.Windows.Forms.Panel()
        Me.pnlSelID12 = New System.Windows.Forms.Panel()
        Me.lblSelID12 = New System.Windows.Forms.Label()
        Me.pnlSelID7 = New System.Windows.Forms.Panel()
        Me.lblSelID7 = New System.Windows.Forms.Label()
        Me.pnlIDLED12 = New System.Windows.Forms.Panel()
        Me.pnlSelID13 = New System.Windows.Forms.Panel()
        Me.lblSelID13 = New System.Windows.Forms.Label()
        Me.pnlIDLED11 = New System.Windows.Forms.Panel()
        Me.pnlSelID6 = New System.Windows.Forms.Panel()
        Me.lblSelID6 = New System.Windows.Forms.Label()
        Me.pnlSelID14 = New System.Windows.Forms.Panel()
        Me.lblSelID14 = New System.Windows.Forms.Label()
        Me.pnlIDLED10 = New System.Windows.Forms.Panel()
        Me.pnlSelID5 = New System.Windows.Forms.Panel()
        Me.lblSelID5 = New System.Windows.Forms.Label()
        Me.pnlSelID4 = New System.Windows.Forms.Panel()
        Me.lblSelID4 = New System.Windows.Forms.Label()
        Me.pnlIDLED9 = New System.Windows.Forms.Panel()
        Me.pnlIDLED1 = New System.Windows.Forms.Panel()
        Me.pnlIDLED8 = New System.Windows.Forms.Panel()
        Me.pnlSelID3 = New System.Windows.Forms.Panel()
        Me.lblSelID3 = New System.Windows.Forms.Label()
        Me.pnlIDLED7 = New System.Windows.Forms.Panel()
        Me.pnlIDLED2 = New System.Windows.Forms.Panel()
        Me.pnlIDLED3 = New System.Windows.Forms.Panel()
        Me.pnlIDLED6 = New System.Windows.Forms.Panel()
        Me.pnlSelID1 = New System.Windows.Forms.Panel()
        Me.lblSelID1 = New System.Windows.Forms.Label()
        Me.pnlIDLED4 = New System.Windows.Forms.Panel()
        Me.pnlIDLED5 = New System.Windows.Forms.Panel()
        Me.nudPtNo = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.btnAllReset = New System.Windows.Forms.Button()
        Me.btnPointGo = New System.Windows.Forms.Button()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnAllStop = New System.Windows.Forms.Button()
        Me.btnPosSet = New System.Windows.Forms.Button()
        Me.lblPoint = New System.Windows.Forms.Label()
        Me.pnlPointData = New System.Windows.Forms.Panel()
        Me.pnlPDJog = New System.Windows.Forms.Panel()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.cmsPDtEdit = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.行削除DToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.行挿入IToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.時間一括入力TToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ポイントオフセットOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ファイルFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.新規作成NToolStripMenuItemClickToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ファイルから開くOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ファイルへ保存WToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.一括読み書きＡToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.終了XToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ｌｂｌSelID9 = New System.Windows.Forms.Label()
        Me.tmPSet = New System.Windows.Forms.Timer(Me.components)
        Me.vsbAllPoint = New System.Windows.Forms.VScrollBar()
        Me.pnlVscBar = New System.Windows.Forms.Panel()
        Me.pnlPointGo.SuspendLayout()
        Me.pnlOperation.SuspendLayout()
        CType(Me.nudEndPtNo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLabel.SuspendLayout()
        Me.pnlSelID2.SuspendLayout()
        Me.pnlSelID10.SuspendLayout()
        Me.pnlSelID9.SuspendLayout()
        Me.pnlSelID11.SuspendLayout()
        Me.pnlSelID8.SuspendLayout()
        Me.pnlSelID12.SuspendLayout()
        Me.pnlSelID7.SuspendLayout()
        Me.pnlSelID13.SuspendLayout()
        Me.pnlSelID6.SuspendLayout()
        Me.pnlSelID14.SuspendLayout()
        Me.pnlSelID5.SuspendLayout()
        Me.pnlSelID4.SuspendLayout()
        Me.pnlSelID3.SuspendLayout()
        Me.pnlSelID1.SuspendLayout()
        CType(Me.nudPtNo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPointData.SuspendLayout()
        Me.cmsPDtEdit.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.pnlVscBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlPointGo
        '
        Me.pnlPointGo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlPointGo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlPointGo.Controls.Add(Me.pnlOperation)
        Me.pnlPointGo.Controls.Add(Me.pnlPointData)
        Me.pnlPointGo.Location = New System.Drawing.Point(1, 27)
        Me.pnlPointGo.Name = "pnlPointGo"
        Me.pnlPointGo.Size = New System.Drawing.Size(836, 645)
        Me.pnlPointGo.TabIndex = 1
        '
        'pnlOperation
        '
        Me.pnlOperation.AutoSize = True
        Me.pnlOperation.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlOperation.Controls.Add(Me.btnEnd)
        Me.pnlOperation.Controls.Add(Me.btnAllRead)
        Me.pnlOperation.Controls.Add(Me.btnAllWrite)
        Me.pnlOperation.Controls.Add(Me.lblPCExecute)
        Me.pnlOperation.Controls.Add(Me.lblStart)
        Me.pnlOperation.Controls.Add(Me.nudEndPtNo)
        Me.pnlOperation.Controls.Add(Me.ckbPCExecute)
        Me.pnlOperation.Controls.Add(Me.pnlLabel)
        Me.pnlOperation.Controls.Add(Me.nudPtNo)
        Me.pnlOperation.Controls.Add(Me.btnAllReset)
        Me.pnlOperation.Controls.Add(Me.btnPointGo)
        Me.pnlOperation.Controls.Add(Me.btnNext)
        Me.pnlOperation.Controls.Add(Me.btnAllStop)
        Me.pnlOperation.Controls.Add(Me.btnPosSet)
        Me.pnlOperation.Controls.Add(Me.lblPoint)
        Me.pnlOperation.Location = New System.Drawing.Point(2, 1)
        Me.pnlOperation.Name = "pnlOperation"
        Me.pnlOperation.Size = New System.Drawing.Size(845, 56)
        Me.pnlOperation.TabIndex = 1
        '
        'btnEnd
        '
        Me.btnEnd.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.btnEnd.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEnd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnEnd.Location = New System.Drawing.Point(126, 26)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(16, 20)
        Me.btnEnd.TabIndex = 5
        Me.btnEnd.Text = "E"
        Me.btnEnd.UseVisualStyleBackColor = False
        '
        'btnAllRead
        '
        Me.btnAllRead.BackColor = System.Drawing.Color.LightCyan
        Me.btnAllRead.Enabled = False
        Me.btnAllRead.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnAllRead.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnAllRead.ForeColor = System.Drawing.Color.Black
        Me.btnAllRead.Location = New System.Drawing.Point(767, 2)
        Me.btnAllRead.Name = "btnAllRead"
        Me.btnAllRead.Size = New System.Drawing.Size(59, 46)
        Me.btnAllRead.TabIndex = 9
        Me.btnAllRead.Text = "一括" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "読み取り"
        Me.ToolTip1.SetToolTip(Me.btnAllRead, "選択されているIDの選択されているスクリプトを読み取ります。")
        Me.btnAllRead.UseVisualStyleBackColor = False
        '
        'btnAllWrite
        '
        Me.btnAllWrite.BackColor = System.Drawing.Color.PeachPuff
        Me.btnAllWrite.Enabled = False
        Me.btnAllWrite.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnAllWrite.Location = New System.Drawing.Point(710, 2)
        Me.btnAllWrite.Name = "btnAllWrite"
        Me.btnAllWrite.Size = New System.Drawing.Size(59, 46)
        Me.btnAllWrite.TabIndex = 8
        Me.btnAllWrite.Text = "一括" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "書き込み"
        Me.ToolTip1.SetToolTip(Me.btnAllWrite, "選択されているIDの選択されているスクリプトを書き込みます。")
        Me.btnAllWrite.UseVisualStyleBackColor = False
        '
        'lblPCExecute
        '
        Me.lblPCExecute.AutoSize = True
        Me.lblPCExecute.Location = New System.Drawing.Point(0, 5)
        Me.lblPCExecute.Name = "lblPCExecute"
        Me.lblPCExecute.Size = New System.Drawing.Size(36, 24)
        Me.lblPCExecute.TabIndex = 243
        Me.lblPCExecute.Text = "ﾊﾟｿｺﾝ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " 実行"
        '
        'lblStart
        '
        Me.lblStart.AutoSize = True
        Me.lblStart.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblStart.Location = New System.Drawing.Point(127, 8)
        Me.lblStart.Name = "lblStart"
        Me.lblStart.Size = New System.Drawing.Size(13, 12)
        Me.lblStart.TabIndex = 5
        Me.lblStart.Text = "S"
        '
        'nudEndPtNo
        '
        Me.nudEndPtNo.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudEndPtNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudEndPtNo.Location = New System.Drawing.Point(143, 27)
        Me.nudEndPtNo.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.nudEndPtNo.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudEndPtNo.Name = "nudEndPtNo"
        Me.nudEndPtNo.Size = New System.Drawing.Size(50, 20)
        Me.nudEndPtNo.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.nudEndPtNo, "実行ポイントNo.")
        Me.nudEndPtNo.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudEndPtNo.WheelEnable = False
        '
        'ckbPCExecute
        '
        Me.ckbPCExecute.AutoSize = True
        Me.ckbPCExecute.Location = New System.Drawing.Point(8, 33)
        Me.ckbPCExecute.Name = "ckbPCExecute"
        Me.ckbPCExecute.Size = New System.Drawing.Size(DGV_DISP_LINES, 14)
        Me.ckbPCExecute.TabIndex = 2
        Me.ckbPCExecute.UseVisualStyleBackColor = True
        '
        'pnlLabel
        '
        Me.pnlLabel.Controls.Add(Me.pnlSelID2)
        Me.pnlLabel.Controls.Add(Me.pnlSelID10)
        Me.pnlLabel.Controls.Add(Me.pgbPointData)
        Me.pnlLabel.Controls.Add(Me.pnlSelID9)
        Me.pnlLabel.Controls.Add(Me.pnlIDLED14)
        Me.pnlLabel.Controls.Add(Me.pnlSelID11)
        Me.pnlLabel.Controls.Add(Me.pnlSelID8)
        Me.pnlLabel.Controls.Add(Me.pnlIDLED13)
        Me.pnlLabel.Controls.Add(Me.pnlSelID12)
        Me.pnlLabel.Controls.Add(Me.pnlSelID7)
        Me.pnlLabel.Controls.Add(Me.pnlIDLED12)
        Me.pnlLabel.Controls.Add(Me.pnlSelID13)
        Me.pnlLabel.Controls.Add(Me.pnlIDLED11)
        Me.pnlLabel.Controls.Add(Me.pnlSelID6)
        Me.pnlLabel.Controls.Add(Me.pnlSelID14)
        Me.pnlLabel.Controls.Add(Me.pnlIDLED10)
        Me.pnlLabel.Controls.Add(Me.pnlSelID5)
        Me.pnlLabel.Controls.Add(Me.pnlSelID4)
        Me.pnlLabel.Controls.Add(Me.pnlIDLED9)
        Me.pnlLabel.Controls.Add(Me.pnlIDLED1)
        Me.pnlLabel.Controls.Add(Me.pnlIDLED8)
        Me.pnlLabel.Controls.Add(Me.pnlSelID3)
        Me.pnlLabel.Controls.Add(Me.pnlIDLED7)
        Me.pnlLabel.Controls.Add(Me.pnlIDLED2)
        Me.pnlLabel.Controls.Add(Me.pnlIDLED3)
        Me.pnlLabel.Controls.Add(Me.pnlIDLED6)
        Me.pnlLabel.Controls.Add(Me.pnlSelID1)
        Me.pnlLabel.Controls.Add(Me.pnlIDLED4)
        Me.pnlLabel.Controls.Add(Me.pnlIDLED5)
        Me.pnlLabel.Location = New System.Drawing.Point(241, 1)
        Me.pnlLabel.Name = "pnlLabel"
        Me.pnlLabel.Size = New System.Drawing.Size(284, 45)
        Me.pnlLabel.TabIndex = 1
        '
        'pnlSelID2
        '
        Me.pnlSelID2.BackColor = System.Drawing.Color.White
        Me.pnlSelID2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSelID2.Controls.Add(Me.lblSelID2)
        Me.pnlSelID2.Location = New System.Drawing.Point(22, 3)
        Me.pnlSelID2.Name = "pnlSelID2"
        Me.pnlSelID2.Size = New System.Drawing.Size(20, 22)
        Me.pnlSelID2.TabIndex = 238
        '
        'lblSelID2
        '
        Me.lblSelID2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSelID2.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblSelID2.Location = New System.Drawing.Point(2, 3)
        Me.lblSelID2.Name = "lblSelID2"
        Me.lblSelID2.Size = New System.Drawing.Size(12, 22)
        Me.lblSelID2.TabIndex = 1
        Me.lblSelID2.Text = "2"
        Me.ToolTip1.SetToolTip(Me.lblSelID2, "ID番号。接続はブルー、未接続はホワイト。マウスの左クリックで Point Go ボタンで動作するIDを選択。ホワイト表示の未接続の場合は選択されません。")
        '
        'pnlSelID10
        '
        Me.pnlSelID10.BackColor = System.Drawing.Color.White
        Me.pnlSelID10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSelID10.Controls.Add(Me.lblSelID10)
        Me.pnlSelID10.Location = New System.Drawing.Point(182, 3)
        Me.pnlSelID10.Name = "pnlSelID10"
        Me.pnlSelID10.Size = New System.Drawing.Size(20, 22)
        Me.pnlSelID10.TabIndex = 246
        '
        'lblSelID10
        '
        Me.lblSelID10.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSelID10.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblSelID10.Location = New System.Drawing.Point(-3, 3)
        Me.lblSelID10.Name = "lblSelID10"
        Me.lblSelID10.Size = New System.Drawing.Size(23, 22)
        Me.lblSelID10.TabIndex = 1
        Me.lblSelID10.Text = "10"
        Me.ToolTip1.SetToolTip(Me.lblSelID10, "ID番号。接続はブルー、未接続はホワイト。マウスの左クリックで Point Go ボタンで動作するIDを選択。ホワイト表示の未接続の場合は選択されません。")
        '
        'pgbPointData
        '
        Me.pgbPointData.Location = New System.Drawing.Point(2, 37)
        Me.pgbPointData.Maximum = 255
        Me.pgbPointData.Name = "pgbPointData"
        Me.pgbPointData.Size = New System.Drawing.Size(280, 5)
        Me.pgbPointData.Step = 1
        Me.pgbPointData.TabIndex = 1
        Me.pgbPointData.Visible = False
        '
        'pnlSelID9
        '
        Me.pnlSelID9.BackColor = System.Drawing.Color.White
        Me.pnlSelID9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSelID9.Controls.Add(Me.lblSelID9)
        Me.pnlSelID9.Location = New System.Drawing.Point(162, 3)
        Me.pnlSelID9.Name = "pnlSelID9"
        Me.pnlSelID9.Size = New System.Drawing.Size(20, 22)
        Me.pnlSelID9.TabIndex = 245
        '
        'lblSelID9
        '
        Me.lblSelID9.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSelID9.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblSelID9.Location = New System.Drawing.Point(2, 3)
        Me.lblSelID9.Name = "lblSelID9"
        Me.lblSelID9.Size = New System.Drawing.Size(12, 22)
        Me.lblSelID9.TabIndex = 1
        Me.lblSelID9.Text = "9"
        Me.ToolTip1.SetToolTip(Me.lblSelID9, "ID番号。接続はブルー、未接続はホワイト。マウスの左クリックで Point Go ボタンで動作するIDを選択。ホワイト表示の未接続の場合は選択されません。")
        '
        'pnlIDLED14
        '
        Me.pnlIDLED14.BackColor = System.Drawing.Color.Silver
        Me.pnlIDLED14.Location = New System.Drawing.Point(262, 29)
        Me.pnlIDLED14.Name = "pnlIDLED14"
        Me.pnlIDLED14.Size = New System.Drawing.Size(20, 4)
        Me.pnlIDLED14.TabIndex = 264
        '
        'pnlSelID11
        '
        Me.pnlSelID11.BackColor = System.Drawing.Color.White
        Me.pnlSelID11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSelID11.Controls.Add(Me.lblSelID11)
        Me.pnlSelID11.Location = New System.Drawing.Point(202, 3)
        Me.pnlSelID11.Name = "pnlSelID11"
        Me.pnlSelID11.Size = New System.Drawing.Size(20, 22)
        Me.pnlSelID11.TabIndex = 247
        '
        'lblSelID11
        '
        Me.lblSelID11.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSelID11.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblSelID11.Location = New System.Drawing.Point(-3, 3)
        Me.lblSelID11.Name = "lblSelID11"
        Me.lblSelID11.Size = New System.Drawing.Size(23, 22)
        Me.lblSelID11.TabIndex = 1
        Me.lblSelID11.Text = "11"
        Me.ToolTip1.SetToolTip(Me.lblSelID11, "ID番号。接続はブルー、未接続はホワイト。マウスの左クリックで Point Go ボタンで動作するIDを選択。ホワイト表示の未接続の場合は選択されません。")
        '
        'pnlSelID8
        '
        Me.pnlSelID8.BackColor = System.Drawing.Color.White
        Me.pnlSelID8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSelID8.Controls.Add(Me.lblSelID8)
        Me.pnlSelID8.Location = New System.Drawing.Point(142, 3)
        Me.pnlSelID8.Name = "pnlSelID8"
        Me.pnlSelID8.Size = New System.Drawing.Size(20, 22)
        Me.pnlSelID8.TabIndex = 244
        '
        'lblSelID8
        '
        Me.lblSelID8.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSelID8.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblSelID8.Location = New System.Drawing.Point(2, 3)
        Me.lblSelID8.Name = "lblSelID8"
        Me.lblSelID8.Size = New System.Drawing.Size(12, 22)
        Me.lblSelID8.TabIndex = 1
        Me.lblSelID8.Text = "8"
        Me.ToolTip1.SetToolTip(Me.lblSelID8, "ID番号。接続はブルー、未接続はホワイト。マウスの左クリックで Point Go ボタンで動作するIDを選択。ホワイト表示の未接続の場合は選択されません。")
        '
        'pnlIDLED13
        '
        Me.pnlIDLED13.BackColor = System.Drawing.Color.Silver
        Me.pnlIDLED13.Location = New System.Drawing.Point(242, 29)
        Me.pnlIDLED13.Name = "pnlIDLED13"
        Me.pnlIDLED13.Size = New System.Drawing.Size(20, 4)
        Me.pnlIDLED13.TabIndex = 263
        '
        'pnlSelID12
        '
        Me.pnlSelID12.BackColor = System.Drawing.Color.White
        Me.pnlSelID12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSelID12.Controls.Add(Me.lblSelID12)
        Me.pnlSelID12.Location = New System.Drawing.Point(222, 3)
        Me.pnlSelID12.Name = "pnlSelID12"
        Me.pnlSelID12.Size = New System.Drawing.Size(20, 22)
        Me.pnlSelID12.TabIndex = 248
        '
        'lblSelID12
        '
        Me.lblSelID12.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSelID12.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblSelID12.Location = New System.Drawing.Point(-3, 3)
        Me.lblSelID12.Name = "lblSelID12"
        Me.lblSelID12.Size = New System.Drawing.Size(23, 22)
        Me.lblSelID12.TabIndex = 1
        Me.lblSelID12.Text = "12"
        Me.ToolTip1.SetToolTip(Me.lblSelID12, "ID番号。接続はブルー、未接続はホワイト。マウスの左クリックで Point Go ボタンで動作するIDを選択。ホワイト表示の未接続の場合は選択されません。")
        '
        'pnlSelID7
        '
        Me.pnlSelID7.BackColor = System.Drawing.Color.White
        Me.pnlSelID7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSelID7.Controls.Add(Me.lblSelID7)
        Me.pnlSelID7.Location = New System.Drawing.Point(122, 3)
        Me.pnlSelID7.Name = "pnlSelID7"
        Me.pnlSelID7.Size = New System.Drawing.Size(20, 22)
        Me.pnlSelID7.TabIndex = 243
        '
        'lblSelID7
        '
        Me.lblSelID7.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSelID7.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblSelID7.Location = New System.Drawing.Point(2, 3)
        Me.lblSelID7.Name = "lblSelID7"
        Me.lblSelID7.Size = New System.Drawing.Size(12, 22)
        Me.lblSelID7.TabIndex = 1
        Me.lblSelID7.Text = "7"
        Me.ToolTip1.SetToolTip(Me.lblSelID7, "ID番号。接続はブルー、未接続はホワイト。マウスの左クリックで Point Go ボタンで動作するIDを選択。ホワイト表示の未接続の場合は選択されません。")
        '
        'pnlIDLED12
        '
        Me.pnlIDLED12.BackColor = System.Drawing.Color.Silver
        Me.pnlIDLED12.Location = New System.Drawing.Point(222, 29)
        Me.pnlIDLED12.Name = "pnlIDLED12"
        Me.pnlIDLED12.Size = New System.Drawing.Size(20, 4)
        Me.pnlIDLED12.TabIndex = 262
        '
        'pnlSelID13
        '
        Me.pnlSelID13.BackColor = System.Drawing.Color.White
        Me.pnlSelID13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSelID13.Controls.Add(Me.lblSelID13)
        Me.pnlSelID13.Location = New System.Drawing.Point(242, 3)
        Me.pnlSelID13.Name = "pnlSelID13"
        Me.pnlSelID13.Size = New System.Drawing.Size(20, 22)
        Me.pnlSelID13.TabIndex = 249
        '
        'lblSelID13
        '
        Me.lblSelID13.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSelID13.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblSelID13.Location = New System.Drawing.Point(-3, 3)
        Me.lblSelID13.Name = "lblSelID13"
        Me.lblSelID13.Size = New System.Drawing.Size(23, 22)
        Me.lblSelID13.TabIndex = 1
        Me.lblSelID13.Text = "13"
        Me.ToolTip1.SetToolTip(Me.lblSelID13, "ID番号。接続はブルー、未接続はホワイト。マウスの左クリックで Point Go ボタンで動作するIDを選択。ホワイト表示の未接続の場合は選択されません。")
        '
        'pnlIDLED11
        '
        Me.pnlIDLED11.BackColor = System.Drawing.Color.Silver
        Me.pnlIDLED11.Location = New System.Drawing.Point(202, 29)
        Me.pnlIDLED11.Name = "pnlIDLED11"
        Me.pnlIDLED11.Size = New System.Drawing.Size(20, 4)
        Me.pnlIDLED11.TabIndex = 261
        '
        'pnlSelID6
        '
        Me.pnlSelID6.BackColor = System.Drawing.Color.White
        Me.pnlSelID6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSelID6.Controls.Add(Me.lblSelID6)
        Me.pnlSelID6.Location = New System.Drawing.Point(102, 3)
        Me.pnlSelID6.Name = "pnlSelID6"
        Me.pnlSelID6.Size = New System.Drawing.Size(20, 22)
        Me.pnlSelID6.TabIndex = 242
        '
        'lblSelID6
        '
        Me.lblSelID6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSelID6.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblSelID6.Location = New System.Drawing.Point(2, 3)
        Me.lblSelID6.Name = "lblSelID6"
        Me.lblSelID6.Size = New System.Drawing.Size(12, 22)
        Me.lblSelID6.TabIndex = 1
        Me.lblSelID6.Text = "6"
        Me.ToolTip1.SetToolTip(Me.lblSelID6, "ID番号。接続はブルー、未接続はホワイト。マウスの左クリックで Point Go ボタンで動作するIDを選択。ホワイト表示の未接続の場合は選択されません。")
        '
        'pnlSelID14
        '
        Me.pnlSelID14.BackColor = System.Drawing.Color.White
        Me.pnlSelID14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSelID14.Controls.Add(Me.lblSelID14)
        Me.pnlSelID14.Location = New System.Drawing.Point(262, 3)
        Me.pnlSelID14.Name = "pnlSelID14"
        Me.pnlSelID14.Size = New System.Drawing.Size(20, 22)
        Me.pnlSelID14.TabIndex = 250
        '
        'lblSelID14
        '
        Me.lblSelID14.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSelID14.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblSelID14.Location = New System.Drawing.Point(-3, 3)
        Me.lblSelID14.Name = "lblSelID14"
        Me.lblSelID14.Size = New System.Drawing.Size(23, 22)
        Me.lblSelID14.TabIndex = 1
        Me.lblSelID14.Text = "14"
        Me.ToolTip1.SetToolTip(Me.lblSelID14, "ID番号。接続はブルー、未接続はホワイト。マウスの左クリックで Point Go ボタンで動作するIDを選択。ホワイト表示の未接続の場合は選択されません。")
        '
        'pnlIDLED10
        '
        Me.pnlIDLED10.BackColor = System.Drawing.Color.Silver
        Me.pnlIDLED10.Location = New System.Drawing.Point(182, 29)
        Me.pnlIDLED10.Name = "pnlIDLED10"
        Me.pnlIDLED10.Size = New System.Drawing.Size(20, 4)
        Me.pnlIDLED10.TabIndex = 260
        '
        'pnlSelID5
        '
        Me.pnlSelID5.BackColor = System.Drawing.Color.White
        Me.pnlSelID5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSelID5.Controls.Add(Me.lblSelID5)
        Me.pnlSelID5.Location = New System.Drawing.Point(82, 3)
        Me.pnlSelID5.Name = "pnlSelID5"
        Me.pnlSelID5.Size = New System.Drawing.Size(20, 22)
        Me.pnlSelID5.TabIndex = 241
        '
        'lblSelID5
        '
        Me.lblSelID5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSelID5.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblSelID5.Location = New System.Drawing.Point(2, 3)
        Me.lblSelID5.Name = "lblSelID5"
        Me.lblSelID5.Size = New System.Drawing.Size(12, 22)
        Me.lblSelID5.TabIndex = 1
        Me.lblSelID5.Text = "5"
        Me.ToolTip1.SetToolTip(Me.lblSelID5, "ID番号。接続はブルー、未接続はホワイト。マウスの左クリックで Point Go ボタンで動作するIDを選択。ホワイト表示の未接続の場合は選択されません。")
        '
        'pnlSelID4
        '
        Me.pnlSelID4.BackColor = System.Drawing.Color.White
        Me.pnlSelID4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSelID4.Controls.Add(Me.lblSelID4)
        Me.pnlSelID4.Location = New System.Drawing.Point(62, 3)
        Me.pnlSelID4.Name = "pnlSelID4"
        Me.pnlSelID4.Size = New System.Drawing.Size(20, 22)
        Me.pnlSelID4.TabIndex = 240
        '
        'lblSelID4
        '
        Me.lblSelID4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSelID4.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblSelID4.Location = New System.Drawing.Point(2, 3)
        Me.lblSelID4.Name = "lblSelID4"
        Me.lblSelID4.Size = New System.Drawing.Size(12, 22)
        Me.lblSelID4.TabIndex = 1
        Me.lblSelID4.Text = "4"
        Me.ToolTip1.SetToolTip(Me.lblSelID4, "ID番号。接続はブルー、未接続はホワイト。マウスの左クリックで Point Go ボタンで動作するIDを選択。ホワイト表示の未接続の場合は選択されません。")
        '
        'pnlIDLED9
        '
        Me.pnlIDLED9.BackColor = System.Drawing.Color.Silver
        Me.pnlIDLED9.Location = New System.Drawing.Point(162, 29)
        Me.pnlIDLED9.Name = "pnlIDLED9"
        Me.pnlIDLED9.Size = New System.Drawing.Size(20, 4)
        Me.pnlIDLED9.TabIndex = 259
        '
        'pnlIDLED1
        '
        Me.pnlIDLED1.BackColor = System.Drawing.Color.Silver
        Me.pnlIDLED1.Location = New System.Drawing.Point(2, 29)
        Me.pnlIDLED1.Name = "pnlIDLED1"
        Me.pnlIDLED1.Size = New System.Drawing.Size(20, 4)
        Me.pnlIDLED1.TabIndex = 251
        '
        'pnlIDLED8
        '
        Me.pnlIDLED8.BackColor = System.Drawing.Color.Silver
        Me.pnlIDLED8.Location = New System.Drawing.Point(142, 29)
        Me.pnlIDLED8.Name = "pnlIDLED8"
        Me.pnlIDLED8.Size = New System.Drawing.Size(20, 4)
        Me.pnlIDLED8.TabIndex = 258
        '
        'pnlSelID3
        '
        Me.pnlSelID3.BackColor = System.Drawing.Color.White
        Me.pnlSelID3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSelID3.Controls.Add(Me.lblSelID3)
        Me.pnlSelID3.Location = New System.Drawing.Point(42, 3)
        Me.pnlSelID3.Name = "pnlSelID3"
        Me.pnlSelID3.Size = New System.Drawing.Size(20, 22)
        Me.pnlSelID3.TabIndex = 239
        '
        'lblSelID3
        '
        Me.lblSelID3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSelID3.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblSelID3.Location = New System.Drawing.Point(2, 3)
        Me.lblSelID3.Name = "lblSelID3"
        Me.lblSelID3.Size = New System.Drawing.Size(12, 22)
        Me.lblSelID3.TabIndex = 1
        Me.lblSelID3.Text = "3"
        Me.ToolTip1.SetToolTip(Me.lblSelID3, "ID番号。接続はブルー、未接続はホワイト。マウスの左クリックで Point Go ボタンで動作するIDを選択。ホワイト表示の未接続の場合は選択されません。")
        '
        'pnlIDLED7
        '
        Me.pnlIDLED7.BackColor = System.Drawing.Color.Silver
        Me.pnlIDLED7.Location = New System.Drawing.Point(122, 29)
        Me.pnlIDLED7.Name = "pnlIDLED7"
        Me.pnlIDLED7.Size = New System.Drawing.Size(20, 4)
        Me.pnlIDLED7.TabIndex = 257
        '
        'pnlIDLED2
        '
        Me.pnlIDLED2.BackColor = System.Drawing.Color.Silver
        Me.pnlIDLED2.Location = New System.Drawing.Point(22, 29)
        Me.pnlIDLED2.Name = "pnlIDLED2"
        Me.pnlIDLED2.Size = New System.Drawing.Size(20, 4)
        Me.pnlIDLED2.TabIndex = 253
        '
        'pnlIDLED3
        '
        Me.pnlIDLED3.BackColor = System.Drawing.Color.Silver
        Me.pnlIDLED3.Location = New System.Drawing.Point(42, 29)
        Me.pnlIDLED3.Name = "pnlIDLED3"
        Me.pnlIDLED3.Size = New System.Drawing.Size(20, 4)
        Me.pnlIDLED3.TabIndex = 254
        '
        'pnlIDLED6
        '
        Me.pnlIDLED6.BackColor = System.Drawing.Color.Silver
        Me.pnlIDLED6.Location = New System.Drawing.Point(102, 29)
        Me.pnlIDLED6.Name = "pnlIDLED6"
        Me.pnlIDLED6.Size = New System.Drawing.Size(20, 4)
        Me.pnlIDLED6.TabIndex = 256
        '
        'pnlSelID1
        '
        Me.pnlSelID1.BackColor = System.Drawing.Color.White
        Me.pnlSelID1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSelID1.Controls.Add(Me.lblSelID1)
        Me.pnlSelID1.Location = New System.Drawing.Point(2, 3)
        Me.pnlSelID1.Name = "pnlSelID1"
        Me.pnlSelID1.Size = New System.Drawing.Size(20, 22)
        Me.pnlSelID1.TabIndex = 237
        '
        'lblSelID1
        '
        Me.lblSelID1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSelID1.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblSelID1.Location = New System.Drawing.Point(2, 3)
        Me.lblSelID1.Name = "lblSelID1"
        Me.lblSelID1.Size = New System.Drawing.Size(12, 22)
        Me.lblSelID1.TabIndex = 1
        Me.lblSelID1.Text = "1"
        Me.ToolTip1.SetToolTip(Me.lblSelID1, "ID番号。接続はブルー、未接続はホワイト。マウスの左クリックで ポイント Go ボタンで動作するIDを選択。ホワイト表示の未接続の場合は選択されません。")
        '
        'pnlIDLED4
        '
        Me.pnlIDLED4.BackColor = System.Drawing.Color.Silver
        Me.pnlIDLED4.Location = New System.Drawing.Point(62, 29)
        Me.pnlIDLED4.Name = "pnlIDLED4"
        Me.pnlIDLED4.Size = New System.Drawing.Size(20, 4)
        Me.pnlIDLED4.TabIndex = 252
        '
        'pnlIDLED5
        '
        Me.pnlIDLED5.BackColor = System.Drawing.Color.Silver
        Me.pnlIDLED5.Location = New System.Drawing.Point(82, 29)
        Me.pnlIDLED5.Name = "pnlIDLED5"
        Me.pnlIDLED5.Size = New System.Drawing.Size(20, 4)
        Me.pnlIDLED5.TabIndex = 255
        '
        'nudPtNo
        '
        Me.nudPtNo.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudPtNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudPtNo.Location = New System.Drawing.Point(143, 4)
        Me.nudPtNo.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.nudPtNo.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudPtNo.Name = "nudPtNo"
        Me.nudPtNo.Size = New System.Drawing.Size(50, 20)
        Me.nudPtNo.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.nudPtNo, "実行ポイントNo.")
        Me.nudPtNo.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudPtNo.WheelEnable = False
        '
        'btnAllReset
        '
        Me.btnAllReset.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAllReset.BackColor = System.Drawing.Color.Khaki
        Me.btnAllReset.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnAllReset.Location = New System.Drawing.Point(642, 2)
        Me.btnAllReset.Name = "btnAllReset"
        Me.btnAllReset.Size = New System.Drawing.Size(70, 46)
        Me.btnAllReset.TabIndex = 1
        Me.btnAllReset.Text = "強制停止解除"
        Me.ToolTip1.SetToolTip(Me.btnAllReset, "スクリプトとモーターの強制停止を解除します。")
        Me.btnAllReset.UseVisualStyleBackColor = False
        '
        'btnPointGo
        '
        Me.btnPointGo.BackColor = System.Drawing.Color.PowderBlue
        Me.btnPointGo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPointGo.Location = New System.Drawing.Point(35, 2)
        Me.btnPointGo.Name = "btnPointGo"
        Me.btnPointGo.Size = New System.Drawing.Size(54, 46)
        Me.btnPointGo.TabIndex = 3
        Me.btnPointGo.Text = "ポイント GO"
        Me.ToolTip1.SetToolTip(Me.btnPointGo, "選択されている ID で Point Go を実行します。実行されるデータはSEED内にあるデータとなります。")
        Me.btnPointGo.UseVisualStyleBackColor = False
        '
        'btnNext
        '
        Me.btnNext.BackColor = System.Drawing.Color.PowderBlue
        Me.btnNext.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnNext.Location = New System.Drawing.Point(194, 2)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(46, 46)
        Me.btnNext.TabIndex = 7
        Me.btnNext.Text = "NEXT"
        Me.btnNext.UseVisualStyleBackColor = False
        '
        'btnAllStop
        '
        Me.btnAllStop.BackColor = System.Drawing.Color.LightCoral
        Me.btnAllStop.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnAllStop.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnAllStop.Location = New System.Drawing.Point(573, 2)
        Me.btnAllStop.Name = "btnAllStop"
        Me.btnAllStop.Size = New System.Drawing.Size(71, 46)
        Me.btnAllStop.TabIndex = 0
        Me.btnAllStop.Text = "強制停止"
        Me.ToolTip1.SetToolTip(Me.btnAllStop, "スクリプトとモーターの動作を強制停止します。")
        Me.btnAllStop.UseVisualStyleBackColor = False
        '
        'btnPosSet
        '
        Me.btnPosSet.BackColor = System.Drawing.Color.Khaki
        Me.btnPosSet.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPosSet.Location = New System.Drawing.Point(525, 2)
        Me.btnPosSet.Name = "btnPosSet"
        Me.btnPosSet.Size = New System.Drawing.Size(50, 46)
        Me.btnPosSet.TabIndex = 6
        Me.btnPosSet.Text = "POS SET"
        Me.ToolTip1.SetToolTip(Me.btnPosSet, "選択されているIDのSEEDの位置情報をカーソルの位置にセットします。")
        Me.btnPosSet.UseVisualStyleBackColor = False
        '
        'lblPoint
        '
        Me.lblPoint.AutoSize = True
        Me.lblPoint.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPoint.Location = New System.Drawing.Point(87, 13)
        Me.lblPoint.Name = "lblPoint"
        Me.lblPoint.Size = New System.Drawing.Size(41, 24)
        Me.lblPoint.TabIndex = 236
        Me.lblPoint.Text = "ポイント" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "     No."
        '
        'pnlPointData
        '
        Me.pnlPointData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlPointData.AutoScroll = True
        Me.pnlPointData.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlPointData.Controls.Add(Me.pnlPDJog)
        Me.pnlPointData.Location = New System.Drawing.Point(2, 53)
        Me.pnlPointData.Name = "pnlPointData"
        Me.pnlPointData.Size = New System.Drawing.Size(836, 590)
        Me.pnlPointData.TabIndex = 3
        '
        'pnlPDJog
        '
        Me.pnlPDJog.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlPDJog.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlPDJog.Location = New System.Drawing.Point(4, 3)
        Me.pnlPDJog.Name = "pnlPDJog"
        Me.pnlPDJog.Size = New System.Drawing.Size(826, 163)
        Me.pnlPDJog.TabIndex = 0
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog"
        '
        'cmsPDtEdit
        '
        Me.cmsPDtEdit.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.行削除DToolStripMenuItem1, Me.行挿入IToolStripMenuItem1, Me.ToolStripSeparator1, Me.時間一括入力TToolStripMenuItem1, Me.ポイントオフセットOToolStripMenuItem})
        Me.cmsPDtEdit.Name = "cmsPDtEdit"
        Me.cmsPDtEdit.Size = New System.Drawing.Size(216, 98)
        '
        '行削除DToolStripMenuItem1
        '
        Me.行削除DToolStripMenuItem1.Name = "行削除DToolStripMenuItem1"
        Me.行削除DToolStripMenuItem1.Size = New System.Drawing.Size(215, 22)
        Me.行削除DToolStripMenuItem1.Text = "行削除(&D)"
        '
        '行挿入IToolStripMenuItem1
        '
        Me.行挿入IToolStripMenuItem1.Name = "行挿入IToolStripMenuItem1"
        Me.行挿入IToolStripMenuItem1.Size = New System.Drawing.Size(215, 22)
        Me.行挿入IToolStripMenuItem1.Text = "行挿入(&I)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(212, 6)
        '
        '時間一括入力TToolStripMenuItem1
        '
        Me.時間一括入力TToolStripMenuItem1.Name = "時間一括入力TToolStripMenuItem1"
        Me.時間一括入力TToolStripMenuItem1.Size = New System.Drawing.Size(215, 22)
        Me.時間一括入力TToolStripMenuItem1.Text = "時間一括入力(&T)"
        '
        'ポイントオフセットOToolStripMenuItem
        '
        Me.ポイントオフセットOToolStripMenuItem.Name = "ポイントオフセットOToolStripMenuItem"
        Me.ポイントオフセットOToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.ポイントオフセットOToolStripMenuItem.Text = "ポイント・オフセット(&O)"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルFToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(864, 26)
        Me.MenuStrip1.TabIndex = 3
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ファイルFToolStripMenuItem
        '
        Me.ファイルFToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.新規作成NToolStripMenuItemClickToolStripMenuItem, Me.ToolStripSeparator2, Me.ファイルから開くOToolStripMenuItem, Me.ファイルへ保存WToolStripMenuItem, Me.ToolStripSeparator4, Me.一括読み書きＡToolStripMenuItem, Me.ToolStripSeparator3, Me.終了XToolStripMenuItem})
        Me.ファイルFToolStripMenuItem.Name = "ファイルFToolStripMenuItem"
        Me.ファイルFToolStripMenuItem.Size = New System.Drawing.Size(85, 22)
        Me.ファイルFToolStripMenuItem.Text = "ファイル(&F)"
        '
        '新規作成NToolStripMenuItemClickToolStripMenuItem
        '
        Me.新規作成NToolStripMenuItemClickToolStripMenuItem.Name = "新規作成NToolStripMenuItemClickToolStripMenuItem"
        Me.新規作成NToolStripMenuItemClickToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.新規作成NToolStripMenuItemClickToolStripMenuItem.Text = "新規作成(&N)"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(188, 6)
        '
        'ファイルから開くOToolStripMenuItem
        '
        Me.ファイルから開くOToolStripMenuItem.Name = "ファイルから開くOToolStripMenuItem"
        Me.ファイルから開くOToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.ファイルから開くOToolStripMenuItem.Text = "ファイルから開く(&O)"
        '
        'ファイルへ保存WToolStripMenuItem
        '
        Me.ファイルへ保存WToolStripMenuItem.Name = "ファイルへ保存WToolStripMenuItem"
        Me.ファイルへ保存WToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.ファイルへ保存WToolStripMenuItem.Text = "ファイルへ保存(&W)"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(188, 6)
        '
        '一括読み書きＡToolStripMenuItem
        '
        Me.一括読み書きＡToolStripMenuItem.Name = "一括読み書きＡToolStripMenuItem"
        Me.一括読み書きＡToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.一括読み書きＡToolStripMenuItem.Text = "一括 読み/書き(&Ａ)"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(188, 6)
        '
        '終了XToolStripMenuItem
        '
        Me.終了XToolStripMenuItem.Name = "終了XToolStripMenuItem"
        Me.終了XToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.終了XToolStripMenuItem.Text = "終了(&X)"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 10000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 100
        '
        'ｌｂｌSelID9
        '
        Me.ｌｂｌSelID9.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ｌｂｌSelID9.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.ｌｂｌSelID9.Location = New System.Drawing.Point(2, 3)
        Me.ｌｂｌSelID9.Name = "ｌｂｌSelID9"
        Me.ｌｂｌSelID9.Size = New System.Drawing.Size(12, 22)
        Me.ｌｂｌSelID9.TabIndex = 1
        Me.ｌｂｌSelID9.Text = "9"
        '
        'tmPSet
        '
        Me.tmPSet.Interval = 500
        '
        'vsbAllPoint
        '
        Me.vsbAllPoint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.vsbAllPoint.Location = New System.Drawing.Point(1, 3)
        Me.vsbAllPoint.Maximum = 255
        Me.vsbAllPoint.Minimum = 1
        Me.vsbAllPoint.Name = "vsbAllPoint"
        Me.vsbAllPoint.Size = New System.Drawing.Size(22, 375)
        Me.vsbAllPoint.TabIndex = 4
        Me.vsbAllPoint.Value = 1
        '
        'pnlVscBar
        '
        Me.pnlVscBar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlVscBar.BackColor = System.Drawing.Color.LightSkyBlue
        Me.pnlVscBar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlVscBar.Controls.Add(Me.vsbAllPoint)
        Me.pnlVscBar.Location = New System.Drawing.Point(836, 271)
        Me.pnlVscBar.Name = "pnlVscBar"
        Me.pnlVscBar.Size = New System.Drawing.Size(28, 384)
        Me.pnlVscBar.TabIndex = 4
        '
        'PointDataDlg
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(864, 676)
        Me.Controls.Add(Me.pnlVscBar)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.pnlPointGo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "PointDataDlg"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "ポイント データ"
        Me.pnlPointGo.ResumeLayout(False)
        Me.pnlPointGo.PerformLayout()
        Me.pnlOperation.ResumeLayout(False)
        Me.pnlOperation.PerformLayout()
        CType(Me.nudEndPtNo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLabel.ResumeLayout(False)
        Me.pnlSelID2.ResumeLayout(False)
        Me.pnlSelID10.ResumeLayout(False)
        Me.pnlSelID9.ResumeLayout(False)
        Me.pnlSelID11.ResumeLayout(False)
        Me.pnlSelID8.ResumeLayout(False)
        Me.pnlSelID12.ResumeLayout(False)
        Me.pnlSelID7.ResumeLayout(False)
        Me.pnlSelID13.ResumeLayout(False)
        Me.pnlSelID6.ResumeLayout(False)
        Me.pnlSelID14.ResumeLayout(False)
        Me.pnlSelID5.ResumeLayout(False)
        Me.pnlSelID4.ResumeLayout(False)
        Me.pnlSelID3.ResumeLayout(False)
        Me.pnlSelID1.ResumeLayout(False)
        CType(Me.nudPtNo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPointData.ResumeLayout(False)
        Me.cmsPDtEdit.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.pnlVscBar.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
