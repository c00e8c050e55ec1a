''' <summary>
''' Checks a typed password against the area chosen by EditorMain.PasswordSel. Language names that
''' area in the prompt, and OK compares the entry with CommonClass.PASSWORD at the same index. The
''' outcome goes to EditorMain.PasswordResult and to DialogResult. A failed check shows an error box
''' and ends with Cancel, so each opening gives one try.
''' </summary>
Public Class Password

    ''' <summary>
    ''' EditorMain.PasswordSel(Common.PasswordSet)の領域名を表示する。0 は固定設定。
    ''' </summary>
    Public Sub Language()
        Dim Area As String

        If EditorMain.PasswordSel = 0 Then
            Area = EditorMain.TTL_FIXED_SETUP()
        Else
            ' Values from 1 up map to SELECT_ITEM entries counted from 0, so PasswordSel 2 shows
            ' SELECT_ITEM()(1).
            Area = PasswordChange.SELECT_ITEM()(EditorMain.PasswordSel - 1)
        End If
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            Me.Text = "パスワード"
            lblMessage.Text = Area & " のパスワードを入力してください。"
            Cancel_Button.Text = "キャンセル"
            ToolTip1.SetToolTip(tbxPassword, "パスワードを入力します。")
            ToolTip1.SetToolTip(OK_Button, "パスワードを照合します。")
        Else
            Me.Text = "Password"
            lblMessage.Text = "Input the Password of " & Area & "."
            Cancel_Button.Text = "CANCEL"
            ToolTip1.SetToolTip(tbxPassword, "Input Password.")
            ToolTip1.SetToolTip(OK_Button, "Check Password.")
        End If
    End Sub

    Private Sub Password_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If EditorMain.Mainte_Mode = 1 Then Me.Icon = My.Resources.SEED2ndMaintenance
        ' The box is emptied on each Load so no earlier entry is offered again, and focus goes to
        ' it after Language.
        tbxPassword.Text = ""
        Language()
        Me.ActiveControl = tbxPassword
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        ' 設定ファイルから読み込んだ領域のパスワードと照合する（未設定のパスワードは空欄と一致）
        If tbxPassword.Text = EditorMain.CommonClass.PASSWORD(EditorMain.PasswordSel) Then
            EditorMain.PasswordResult = True
            ' Setting DialogResult closes a form opened with ShowDialog, so no Close call is made
            ' here.
            Me.DialogResult = DialogResult.OK
        Else
            EditorMain.PasswordResult = False
            EditorMain.MessageBx(EditorMain.ERR_MSG_PASSWORD(), EditorMain.TTL_PASWORD_ERROR(), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub

End Class
