''' <summary>
''' Shows a confirmation dialog that chooses between writing a script and only verifying it, with
''' options to verify after writing and to confirm the response, and hands every choice to shared
''' fields on EditorMain. Load seeds those fields from the controls' initial states, so EditorMain
''' holds sensible values even if no button is pressed. The buttons copy the final states, record
''' Yes or No in WVerifyKey and only raise CLFlag; the form is actually closed later by Timer1,
''' which checks that flag on each tick.
''' </summary>
Public Class SeedWrConfDlg
    Public CLFlag As Boolean = False
    Public Sub Language()
        ' A DisplayLanguge of 0 selects the Japanese captions; any other value gives English.
        If (EditorMain.CommonClass.DisplayLanguge = 0) Then
            Me.Text = "スクリプト書き込み"
            cbxResp.Text = "レスポンス確認を行う。"
            rbtVerify.Text = "ベリファイのみを行う。"
            rbtWrite.Text = "スクリプトの書き込み。"
            btnNo.Text = "キャンセル"
            btnYes.Text = "開始"
            gbxOption.Text = "書き込みオプション"
            cbxVerify.Text = "書き込み後、ベリファイを行う。"
        Else
            Me.Text = "Script Write"
            cbxResp.Text = "Confirm Response"
            rbtVerify.Text = "Verify Only"
            rbtWrite.Text = "Script Write"
            btnNo.Text = "CANCEL"
            btnYes.Text = "START"
            gbxOption.Text = "Write Option"
            cbxVerify.Text = "Verify after Write"
        End If
    End Sub

    Private Sub SeedWrConfDlg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If (EditorMain.Mainte_Mode = 1) Then
            Me.Icon = My.Resources.SEED2ndMaintenance
        End If
        If (rbtWrite.Checked = True) Then
            gbxOption.Enabled = True
        Else
            gbxOption.Enabled = False
        End If
        ' PWVerifyFlag is set only here, so it keeps the checkbox state from when the form opened.
        EditorMain.PWVerifyFlag = cbxVerify.Checked
        EditorMain.PWVerifySel = rbtVerify.Checked
        EditorMain.WVerifyFlag = cbxVerify.Checked
        EditorMain.RespFlag = cbxResp.Checked

        ' Cleared on every load so a reused instance is not closed by the first tick.
        CLFlag = False

        Call Me.Language()
    End Sub

    Private Sub btnYes_Click(sender As Object, e As EventArgs) Handles btnYes.Click
        EditorMain.WVerifyFlag = cbxVerify.Checked
        EditorMain.PWVerifySel = rbtVerify.Checked
        EditorMain.RespFlag = cbxResp.Checked
        EditorMain.WVerifyKey = DialogResult.Yes
        CLFlag = True
    End Sub

    Private Sub btnNo_Click(sender As Object, e As EventArgs) Handles btnNo.Click
        EditorMain.WVerifyFlag = cbxVerify.Checked
        EditorMain.PWVerifySel = rbtVerify.Checked
        EditorMain.RespFlag = cbxResp.Checked
        EditorMain.WVerifyKey = DialogResult.No
        CLFlag = True
    End Sub

    ''' <summary>
    ''' WVerifySel is always the inverse of rbtWrite, and the write options are usable only while
    ''' writing is selected.
    ''' </summary>
    Private Sub rbtWrite_CheckedChanged(sender As Object, e As EventArgs) Handles rbtWrite.CheckedChanged
        If (rbtWrite.Checked = True) Then
            EditorMain.WVerifySel = False
            gbxOption.Enabled = True
        Else
            EditorMain.WVerifySel = True
            gbxOption.Enabled = False
        End If
    End Sub


    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If (CLFlag = True) Then
            Me.Close()
        End If
    End Sub
End Class
