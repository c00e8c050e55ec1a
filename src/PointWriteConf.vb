''' <summary>
''' A dialog that asks whether to write point data or only verify it, with an option to verify after
''' writing. The caller sets title, message and ID before showing it, because Load and Language read
''' them. On load and on either button, the radio and checkbox states are copied into shared fields
''' on EditorMain, so the caller reads the choice from there after the dialog closes.
''' </summary>
Public Class PointWriteConf
    Public title As String
    Public message As String

    ''' <summary>
    ''' Zero labels the OK button for all selected IDs; any other value is shown in it, e.g. 3 gives
    ''' "ID3 Write".
    ''' </summary>
    Public ID As Integer

    '----------------------------------------------------------------------------------
    ' OK Button
    '----------------------------------------------------------------------------------
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        EditorMain.PWVerifySel = rbtVerify.Checked 'ラジオボタン書き込み選択状態
        EditorMain.PWVerifyFlag = cbxVerify.Checked '書き込みオプションチェック状態
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    '----------------------------------------------------------------------------------
    ' Quit Button
    '----------------------------------------------------------------------------------
    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        ' Cancel stores the states too, so the caller must check DialogResult before acting on
        ' them.
        EditorMain.PWVerifySel = rbtVerify.Checked 'ラジオボタン書き込み選択状態
        EditorMain.PWVerifyFlag = cbxVerify.Checked '書き込みオプションチェック状態

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Sub Language()

        ' A value of 0 picks the Japanese texts; every other value picks English.
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            Me.Text = "ポイント データ 書き込み"
            Me.rbtWrite.Text = "データ書き込みを行います。"
            Me.rbtVerify.Text = "ベリファイのみを行う。"
            Me.gbxOption.Text = "書き込みオプション"
            Me.cbxVerify.Text = "ベリファイを行う。"

            If ID <> 0 Then
                Me.OK_Button.Text = "ID" + ID.ToString + " 書き込み"
            Else
                Me.OK_Button.Text = "選択 ID 全て"
            End If

            Me.Cancel_Button.Text = "キャンセル"
        Else
            Me.Text = "Point Data Write"
            Me.rbtWrite.Text = "Write Data"
            Me.rbtVerify.Text = "Verify Only"
            Me.gbxOption.Text = "Write Option"
            Me.cbxVerify.Text = "Verify after Write"

            If ID <> 0 Then
                Me.OK_Button.Text = "ID" + ID.ToString + " Write"
            Else
                Me.OK_Button.Text = "All Selected ID"
            End If

            Me.Cancel_Button.Text = "CANCEL"

        End If

    End Sub

    Private Sub WriteConf_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If EditorMain.Mainte_Mode = 1 Then
            Me.Icon = My.Resources.SEED2ndMaintenance
        End If

        Me.Text = title
        Me.rbtWrite.Text = message

        ' The option group is usable only while writing is chosen, as in rbtWrite_CheckedChanged.
        If Me.rbtWrite.Checked = True Then
            Me.gbxOption.Enabled = True
        Else
            Me.gbxOption.Enabled = False
        End If

        EditorMain.PWVerifyFlag = cbxVerify.Checked '書き込みオプションチェック状態
        EditorMain.PWVerifySel = rbtVerify.Checked 'ラジオボタン書き込み選択状態

        ' Language runs last, so its fixed texts replace the title and message set above.
        Language()

    End Sub

    Private Sub rbtWrite_CheckedChanged(sender As Object, e As EventArgs) Handles rbtWrite.CheckedChanged

        ' This fires on both checking and unchecking, so WVerifySel is always the inverse of
        ' rbtWrite.
        If rbtWrite.Checked = True Then
            EditorMain.WVerifySel = False
            Me.gbxOption.Enabled = True
        Else
            EditorMain.WVerifySel = True
            Me.gbxOption.Enabled = False

        End If

    End Sub
End Class
