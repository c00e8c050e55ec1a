Imports System.Management

Public Class PasswordChange
    ''' <summary>
    ''' Set in PasswordChange_Load to the full path of the settings file for the current mode, and
    ''' read by btnOk_Click when it makes the backup.
    ''' </summary>
    Private iniFileName As String

    Public Enum engLanguge As Integer
        ''' <summary>
        ''' Any DisplayLanguge value other than this one makes the form use the English texts.
        ''' </summary>
        japanese = Define.Language.Japanese
    End Enum


    ''' <summary>
    ''' The four entries line up by index with the English list; position ix in the combo box
    ''' selects password slot ix + 1.
    ''' </summary>
    Public SELECT_ITEM_J() As String = New String(3) {"基本設定", "モータ初期設定 ", "スクリプト・ポイントデータ", "一括 読み/書き"}
    Public SELECT_ITEM_E() As String = New String(3) {"Basic Setup", "Motor Initial Setup ", "Script, Point Data", "Batch Read/Write"}


    Public Function SELECT_ITEM() As String()
        If EditorMain.CommonClass.DisplayLanguge = engLanguge.japanese Then
            Return SELECT_ITEM_J
        Else
            Return SELECT_ITEM_E
        End If
    End Function

    Sub Language()


        If EditorMain.CommonClass.DisplayLanguge = engLanguge.japanese Then
            Me.Text = "パスワード変更"
            btnExit.Text = "終了"
            btnOk.Text = "変更"
            lblConfNewPassword.Text = "新しいパスワードの確認入力："
            lblNewPassword.Text = "新しいパスワード："
            lblOldPassword.Text = "古いパスワード："
            lblPasswordItems.Text = "パスワード項目選択："
        Else
            Me.Text = "Password Setup"
            btnExit.Text = "Exit"
            btnOk.Text = "Change"
            lblConfNewPassword.Text = "Confirmation input of the new password : "
            lblNewPassword.Text = "New Password : "
            lblOldPassword.Text = "Old Password : "
            lblPasswordItems.Text = "Select Password Item : "

        End If

    End Sub

    Private Sub PasswordChange_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If EditorMain.Mainte_Mode = 1 Then Me.Icon = My.Resources.SEED2ndMaintenance
        cbxPSWItem.Items.Clear()

        ' Loads the captions for the current language. Setting SelectedIndex to 0 afterwards fires
        ' SelectedIndexChanged, which clears the three text boxes.
        For ix As Integer = 0 To UBound(SELECT_ITEM())
            cbxPSWItem.Items.Add(SELECT_ITEM()(ix))
        Next
        cbxPSWItem.SelectedIndex = 0
        If EditorMain.Mainte_Mode = 1 Then
            iniFileName = EditorMain.CommonClass.CurrentFolder + "\" + "QuateNexMainte.ini"
        Else
            iniFileName = EditorMain.CommonClass.CurrentFolder + "\" & "QuateNex.ini"
        End If

        Language()

    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Dim oldPassword As String
        Dim outFilePath As String
        Dim backupINIFile As String

        ' Password slots are 1-based, while combo indexes start at 0. For example, choosing
        ' "Script, Point Data" (index 2) reads PASSWORD(3).
        oldPassword = EditorMain.CommonClass.PASSWORD(cbxPSWItem.SelectedIndex + 1)
        ' String.Equals compares ordinally, so the old password must match exactly, including
        ' case.
        If tbxOldPassword.Text.Equals(oldPassword) Then
            If tbxNewPassword.Text.Equals(tbxConfNewPassword.Text) Then
                ' The in-memory password changes before any file work, so it stays changed even if
                ' the rename below throws.
                EditorMain.CommonClass.PASSWORD(cbxPSWItem.SelectedIndex + 1) = tbxConfNewPassword.Text
                ' Swaps the extension for the full path, e.g. "C:\App\QuateNex.ini" becomes
                ' "C:\App\QuateNex.BAK".
                backupINIFile = iniFileName.Substring(0, iniFileName.LastIndexOf(".")) + ".BAK"
                ' RenameFile throws if a file with the target name already exists, so any old
                ' backup is deleted first.
                If My.Computer.FileSystem.FileExists(backupINIFile) Then
                    Call My.Computer.FileSystem.DeleteFile(backupINIFile)

                End If
                ' RenameFile needs a bare file name, not a path, so only "QuateNexMainte.BAK" or
                ' "QuateNex.BAK" is built here.
                If EditorMain.Mainte_Mode = 1 Then
                    outFilePath = "QuateNexMainte.ini"
                    outFilePath = outFilePath.Substring(0, outFilePath.LastIndexOf(".")) + ".BAK"
                Else
                    outFilePath = "QuateNex.ini"
                    outFilePath = outFilePath.Substring(0, outFilePath.LastIndexOf(".")) + ".BAK"
                End If

                ' The current settings file becomes the backup, and SaveConfig runs only after
                ' that.
                Call My.Computer.FileSystem.RenameFile(iniFileName, outFilePath)
                EditorMain.SaveConfig()

                tbxConfNewPassword.Text = ""
                tbxNewPassword.Text = ""
                tbxOldPassword.Text = ""
                EditorMain.MessageBx(EditorMain.CNF_MSG_PASWORD_CHANGED(), EditorMain.TTL_COMPLETE_PASSWORD_CHANGE(), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                EditorMain.MessageBx(EditorMain.ERR_CONFIRM_PASSWORD(), EditorMain.TTL_ERR_NEW_PASWORD(), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            EditorMain.MessageBx(EditorMain.ERR_MSG_OLD_PASSWORD(), EditorMain.TTL_ERR_OLD_PASSWORD(), MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

   
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears every entry whenever another item is chosen, so typed passwords are never checked
    ''' against the wrong slot.
    ''' </summary>
    Private Sub cbxPSWItem_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxPSWItem.SelectedIndexChanged
        tbxConfNewPassword.Text = ""
        tbxNewPassword.Text = ""
        tbxOldPassword.Text = ""

    End Sub
End Class
