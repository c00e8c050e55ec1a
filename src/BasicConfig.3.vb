' Flags changed basic parameters when the window is closed from its title bar and lets the user
' cancel the close; also compares a string with tstr.
Partial Public Class BasicConfig
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        If m.Msg = &H112 Then

            ' &H112 is WM_SYSCOMMAND; masking the low four bits of WParam leaves the command, and
            ' &HF060 is SC_CLOSE.
            If (m.WParam.ToInt64 And &HFFF0L) = &HF060L Then '×ボタンを取得 '閉じる操作をした

                If CompBasicParam(SelectedID, EditorMain.BasicConfTempDt) = False Then  '変化があった
                    EditorMain.BasicConfigModifyFlag(EditorMain.DispFixedID - 1) = 1 '変更フラグオン
                    btnRomRead_Color()  'メインフォームのROMReadボタンの色を変える
                    If EditorMain.MessageBx(EditorMain.WRN_MSG_RENEWED, EditorMain.TTL_WRN _
                                     , MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Cancel Then

                        ' Returning before the base WndProc drops the close command, so the form
                        ' stays open.
                        Exit Sub
                    End If
                End If
            End If
        End If
        MyBase.WndProc(m)
    End Sub

    Public Function strFind(ByVal sstr As String) As Boolean

        ' Ordinal, case-sensitive comparison; sstr must not be Nothing.
        Return sstr.Equals(tstr)
    End Function

End Class
