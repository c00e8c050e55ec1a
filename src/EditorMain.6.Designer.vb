Partial Class EditorMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnReleaseAStop As System.Windows.Forms.Button
    Friend WithEvents lblMathCurrent As System.Windows.Forms.Label
    Friend WithEvents lblIObit1017 As System.Windows.Forms.Label
    Friend WithEvents lblIOBit282F As System.Windows.Forms.Label
    Friend WithEvents lblIOBit2027 As System.Windows.Forms.Label
    Friend WithEvents lblIOBit181F As System.Windows.Forms.Label
    Friend WithEvents cmsEdit As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 直前に戻すUToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents やり直しRToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents コピーCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 削除DToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 貼り付けPToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 挿入IToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents クリアDelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 記憶行表示LToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiScriptPrintPageSetup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiScriptPrintout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiScriptPrintView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents pdScriptPDoc As System.Drawing.Printing.PrintDocument
    Friend WithEvents psScriptDlg As System.Windows.Forms.PageSetupDialog
    Friend WithEvents pprvScriptDlg As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents pScriptDlg As System.Windows.Forms.PrintDialog
    Friend WithEvents tsmiScriptPRange As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 選択設定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 設定印刷PToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 印刷プレビューToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents pdSetupPDoc As System.Drawing.Printing.PrintDocument
    Friend WithEvents psSetupDlg As System.Windows.Forms.PageSetupDialog
    Friend WithEvents pprvSetupDlg As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents pSetupDlg As System.Windows.Forms.PrintDialog
    Friend WithEvents 設定印刷ページ設定 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblUndoInfo As System.Windows.Forms.Label
    Friend WithEvents バージョン適合確認VToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnFormAnalise As System.Windows.Forms.Button
    Friend WithEvents 言語_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Japanese_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents English_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents パスワード変更PToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnUnitDebug As System.Windows.Forms.Button
    Friend WithEvents cbxContRead As System.Windows.Forms.CheckBox
    Friend WithEvents cbxContReadVerify As System.Windows.Forms.CheckBox

End Class
