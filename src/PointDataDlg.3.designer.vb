Partial Class PointDataDlg
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblSelID4 As System.Windows.Forms.Label
    Friend WithEvents pnlSelID3 As System.Windows.Forms.Panel
    Friend WithEvents lblSelID3 As System.Windows.Forms.Label
    Friend WithEvents pnlSelID2 As System.Windows.Forms.Panel
    Friend WithEvents lblSelID2 As System.Windows.Forms.Label
    Friend WithEvents pnlSelID1 As System.Windows.Forms.Panel
    Friend WithEvents lblSelID1 As System.Windows.Forms.Label
    Friend WithEvents pnlIDLED14 As System.Windows.Forms.Panel
    Friend WithEvents pnlIDLED13 As System.Windows.Forms.Panel
    Friend WithEvents pnlIDLED12 As System.Windows.Forms.Panel
    Friend WithEvents pnlIDLED11 As System.Windows.Forms.Panel
    Friend WithEvents pnlIDLED10 As System.Windows.Forms.Panel
    Friend WithEvents pnlIDLED9 As System.Windows.Forms.Panel
    Friend WithEvents pnlIDLED8 As System.Windows.Forms.Panel
    Friend WithEvents pnlIDLED7 As System.Windows.Forms.Panel
    Friend WithEvents pnlIDLED6 As System.Windows.Forms.Panel
    Friend WithEvents pnlIDLED5 As System.Windows.Forms.Panel
    Friend WithEvents pnlIDLED4 As System.Windows.Forms.Panel
    Friend WithEvents pnlIDLED3 As System.Windows.Forms.Panel
    Friend WithEvents pnlIDLED2 As System.Windows.Forms.Panel
    Friend WithEvents pnlIDLED1 As System.Windows.Forms.Panel
    Friend WithEvents ｌｂｌSelID9 As System.Windows.Forms.Label
    Friend WithEvents pnlOperation As System.Windows.Forms.Panel
    Friend WithEvents pgbPointData As System.Windows.Forms.ProgressBar
    Friend WithEvents tmPSet As System.Windows.Forms.Timer
    Friend WithEvents nudPtNo As NumericUpDownNoHw.NumericUpdownNoHw
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 一括読み書きＡToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlLabel As System.Windows.Forms.Panel
    Friend WithEvents ckbPCExecute As System.Windows.Forms.CheckBox
    Friend WithEvents ポイントオフセットOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblStart As System.Windows.Forms.Label
    Friend WithEvents nudEndPtNo As NumericUpDownNoHw.NumericUpdownNoHw
    Friend WithEvents lblPCExecute As System.Windows.Forms.Label
    Friend WithEvents btnAllWrite As System.Windows.Forms.Button
    Friend WithEvents btnAllRead As System.Windows.Forms.Button
    Friend WithEvents btnEnd As System.Windows.Forms.Button
    Friend WithEvents vsbAllPoint As System.Windows.Forms.VScrollBar
    Friend WithEvents pnlVscBar As System.Windows.Forms.Panel
End Class
