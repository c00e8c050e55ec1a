' Relabels the batch read/write dialog's caption, menu items, buttons, tooltips and section labels
' in Japanese or English, choosing by the display language setting held on the main editor form.
Partial Public Class FileBatDlg
    Inherits System.Windows.Forms.Form

    '******************************************************************************************************
    'Description:   This SubRoutine Changes the appropriate language out of the two choose.
    'Parameters:    No Parameter
    'Return Value:  No return value
    '******************************************************************************************************
    Public Sub Language()
        ' A DisplayLanguge value of 0 selects Japanese, and any other value falls to the English
        ' branch. Every call rewrites the same set of captions, so calling it again after the
        ' setting changes switches the whole dialog over.
        If My.Forms.EditorMain.CommonClass.DisplayLanguge = 0 Then
            Me.Text = "一括読み/書き"
            ファイルFToolStripMenuItem.Text = "ファイル(&F)"
            開くOToolStripMenuItem.Text = "ファイルから開く(&O)"
            保存SToolStripMenuItem.Text = "ファイルへ保存(&S)"
            終了XToolStripMenuItem.Text = "終了(&X)"
            btnAbort.Text = "中断"
            ' SetToolTip replaces any tip already registered for that control on ToolTip1, so
            ' repeated calls leave one tooltip per control rather than adding more.
            ToolTip1.SetToolTip(btnAbort, "一括読み込み/書き込みの中断")
            btnClose.Text = "閉じる"
            ToolTip1.SetToolTip(btnClose, "一括読み込み/書き込みの終了")
            btnBatWrite.Text = "書き込み 開始"
            ToolTip1.SetToolTip(btnBatWrite, "選択されたデータの書き込み")
            btnBatRead.Text = "読み取り 開始"
            ToolTip1.SetToolTip(btnBatRead, "選択されデータの読み込み")
            lblMainMessage.Text = "データの選択"
            ' For the All and Point check boxes only the tooltips are set in this branch, and the
            ' check boxes' own captions are left unchanged.
            ToolTip1.SetToolTip(cbxAll, "全ての基本設定、モータ初期設定、スクリプト、ポイントデータを選択/解除します。")
            lblMotorConfig.Text = "モータ初期設定"
            lblBasicConfig.Text = "基本設定"
            ToolTip1.SetToolTip(cbxPoint, "全てのIDのポイントデータを選択/解除します。")
            lblPoint.Text = "ﾎﾟｲﾝﾄ"
            lblSc1.Text = "ｽｸﾘﾌﾟﾄ1"
        Else
            Me.Text = "Batch Read/Write"
            ファイルFToolStripMenuItem.Text = "File(&F)"
            開くOToolStripMenuItem.Text = "File Open(&O)"
            保存SToolStripMenuItem.Text = "File Save(&S)"
            終了XToolStripMenuItem.Text = "Exit(&X)"
            btnAbort.Text = "Abort"
            ToolTip1.SetToolTip(btnAbort, "Abort Batch Read/Write.")
            btnClose.Text = "Exit"
            ToolTip1.SetToolTip(btnClose, "Exit Batch Read/Write.")
            btnBatWrite.Text = "Write Start"
            ToolTip1.SetToolTip(btnBatWrite, "Write Selected Data.")
            btnBatRead.Text = "Read Start"
            ToolTip1.SetToolTip(btnBatRead, "Read Selected Data.")
            lblMainMessage.Text = "Select Data"
            ' Only the English branch assigns cbxAll's caption, so in Japanese mode the check box
            ' keeps whatever caption it already had.
            cbxAll.Text = "ALL"
            ToolTip1.SetToolTip(cbxAll, "Select All Basic Seup, Motor Initial Setup, Script and Point Data.")
            lblMotorConfig.Text = "Motor Initial"
            lblBasicConfig.Text = "Basic"
            ToolTip1.SetToolTip(cbxPoint, "Select All ID Point Data.")
            lblPoint.Text = "Point"
            lblSc1.Text = "Script1"
        End If
    End Sub
End Class
