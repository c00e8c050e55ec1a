''' <summary>
''' A dialog for changing one of four stored passwords. The user picks an item in the combo box, and
''' its stored value appears in brackets. The user types a new value and confirms. That value is
''' then written to EditorMain.CommonClass.PASSWORD at the selected index plus one and saved with
''' SaveConfig. The captions are Japanese when DisplayLanguge is 0 and English otherwise.
''' </summary>
Public Class PasswordMaintenance

    ''' <summary>
    ''' Holds the text box contents as of its last Leave or PasswordDisp call; btnOK_Click saves
    ''' this value.
    ''' </summary>
    Public tmpPassword As String

    ''' <summary>
    ''' The Japanese and English arrays are parallel, and item i maps to PASSWORD slot i+1, so their
    ''' order must stay aligned.
    ''' </summary>
    Public SELECT_ITEM_J As String() = {"基本設定", "モータ初期設定 ", "スクリプト・ポイントデータ", "一括 読み/書き"}
    Public SELECT_ITEM_E As String() = {"Basic Setup", "Motor Initial Setup ", "Script, Point Data", "Batch Read/Write"}

    Public Function SELECT_ITEM() As String()
        If (EditorMain.CommonClass.DisplayLanguge = 0) Then
            SELECT_ITEM = SELECT_ITEM_J
        Else
            SELECT_ITEM = SELECT_ITEM_E
        End If
    End Function


    '-----------------------------------------------------------------
    '　言語出力関数
    '-----------------------------------------------------------------
    Public Sub Language()
        If (EditorMain.CommonClass.DisplayLanguge = 0) Then

            Me.Text = "パスワード・メンテナンス"
            Me.lblPasswordItems.Text = "パスワード項目選択："
            Me.lblNewPassword.Text = "新しいパスワード："
            Me.lblNowPWTtl.Text = "現在のパスワード："
            Me.btnCancel.Text = "終了"
            Me.btnOK.Text = "変更"

        Else

            Me.Text = "Password Maintenance"
            Me.lblPasswordItems.Text = "Select Password Item : "
            Me.lblNewPassword.Text = "New Password : "
            Me.lblNowPWTtl.Text = "Current Password : "
            Me.btnCancel.Text = "Exit"
            Me.btnOK.Text = "Change"

        End If

    End Sub

    '-----------------------------------------------------------------
    '　ロード処理
    '-----------------------------------------------------------------
    Private Sub PasswordMaintenance_Load(sender As Object, e As EventArgs) Handles Me.Load

        '二次メンテの場合
        If (EditorMain.Mainte_Mode = 1) Then
            Me.Icon = My.Resources.SEED2ndMaintenance   'SEED二次メンテナンス用ICON2015/11/06
        End If

        '項目選択用コンボボックスを初期化する
        cbxPSWItem.SelectedIndex = 0
        'パスワードを表示する
        Call PasswordDisp()

        Dim i As Integer
        cbxPSWItem.Items.Clear()
        ' Items are added in array order so the combo index lines up with the slot offset used in
        ' PasswordDisp and btnOK_Click.
        For i = 0 To UBound(SELECT_ITEM)
            cbxPSWItem.Items.Add(SELECT_ITEM(i))
        Next
        ' Moving from no selection to index 0 after clearing raises SelectedIndexChanged, which
        ' refreshes the label through PasswordDisp.
        cbxPSWItem.SelectedIndex = 0
        Language()

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If EditorMain.MessageBx(String.Format(EditorMain.CNF_MSG_PASSWORD(), tmpPassword), EditorMain.TTL_PASSWORD_CHANGE(), MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) = DialogResult.OK Then        ' 警告ダイアログを表示
            ' Slots are 1-based: item 0 writes PASSWORD(1) and item 3 writes PASSWORD(4).
            EditorMain.CommonClass.PASSWORD(cbxPSWItem.SelectedIndex + 1) = tmpPassword
            EditorMain.SaveConfig()
            'データを再表示する
            Call PasswordDisp()
        End If
    End Sub

    Private Sub tbxPassword_Leave(sender As Object, e As EventArgs) Handles tbxPassword.Leave
        tmpPassword = tbxPassword.Text
    End Sub

    Private Sub cbxPSWItem_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxPSWItem.SelectedIndexChanged
        Call PasswordDisp()
    End Sub

    Private Sub PasswordDisp()
        ' A stored value "abc" is shown as "[abc]".
        lblPassword.Text = "[" + EditorMain.CommonClass.PASSWORD(cbxPSWItem.SelectedIndex + 1) + "]"
        tmpPassword = tbxPassword.Text
    End Sub
End Class
