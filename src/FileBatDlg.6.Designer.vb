Partial Class FileBatDlg
    Inherits System.Windows.Forms.Form

    Friend WithEvents cbxMCB As System.Windows.Forms.CheckBox
    Friend WithEvents cbxBCB As System.Windows.Forms.CheckBox
    Friend WithEvents pnlIDCC As System.Windows.Forms.Panel
    Friend WithEvents cbxMCC As System.Windows.Forms.CheckBox
    Friend WithEvents cbxBCC As System.Windows.Forms.CheckBox
    Friend WithEvents pnlIDDC As System.Windows.Forms.Panel
    Friend WithEvents cbxMCD As System.Windows.Forms.CheckBox
    Friend WithEvents cbxBCD As System.Windows.Forms.CheckBox
    Friend WithEvents pnlIDEC As System.Windows.Forms.Panel
    Friend WithEvents cbxMCE As System.Windows.Forms.CheckBox
    Friend WithEvents cbxBCE As System.Windows.Forms.CheckBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ファイルFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 開くOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 保存SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bwRead As System.ComponentModel.BackgroundWorker
    Friend WithEvents bwWrite As System.ComponentModel.BackgroundWorker
    Friend WithEvents tmInterval As System.Windows.Forms.Timer
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 終了XToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pbxSC14 As System.Windows.Forms.PictureBox
    Friend WithEvents pbxSC13 As System.Windows.Forms.PictureBox
    Friend WithEvents pbxSC1 As System.Windows.Forms.PictureBox
    Friend WithEvents pbxSC10 As System.Windows.Forms.PictureBox
    Friend WithEvents pbxSC9 As System.Windows.Forms.PictureBox
    Friend WithEvents pbxSC12 As System.Windows.Forms.PictureBox
    Friend WithEvents pbxSC11 As System.Windows.Forms.PictureBox
    Friend WithEvents pbxSC3 As System.Windows.Forms.PictureBox
    Friend WithEvents pbxSC4 As System.Windows.Forms.PictureBox
    Friend WithEvents pbxSC2 As System.Windows.Forms.PictureBox
    Friend WithEvents pbxSC8 As System.Windows.Forms.PictureBox
    Friend WithEvents pbxSC5 As System.Windows.Forms.PictureBox
    Friend WithEvents pbxSC7 As System.Windows.Forms.PictureBox
    Friend WithEvents pbxSC6 As System.Windows.Forms.PictureBox
    Friend WithEvents pbxMC1 As System.Windows.Forms.PictureBox
    Friend WithEvents pbxBC1 As System.Windows.Forms.PictureBox
    Friend WithEvents pbxMC2 As System.Windows.Forms.PictureBox
    Friend WithEvents pbxBC2 As System.Windows.Forms.PictureBox
End Class
