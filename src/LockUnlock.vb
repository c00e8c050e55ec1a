''' <summary>
''' A dialog that reads and changes the lock on one item of the device chosen by SelectedID. On load
''' it finds the item's index by matching FuncName against LockSetup.ButtonTitle. It then asks for
''' the current state through LockComSend with a third argument of 2, treating a return of 1 as
''' unlocked, and sets the picture, message and button caption to match. The button handler reuses
''' LockItem and LockState from load, so load must have run first. It sends either 0 or 1 with the
''' entered code, and after an unlock attempt it queries the state again. All captions and tooltips
''' follow DisplayLanguge, where 0 means Japanese.
''' </summary>
Public Class LockUnlock
    Public FuncName As String
    Public SelectedID As Integer
    Public LockState As Integer
    ''' <summary>
    ''' Both caption arrays keep the same order: index 0 is the set/lock caption and index 1 is the
    ''' release caption.
    ''' </summary>
    Private ButtonFunc_J() As String = {"設定", "解除"}
    Private ButtonFunc_E() As String = {"Lock", "Unlock"}
    ''' <summary>
    ''' Index of the item in LockSetup.ButtonTitle. If no title equals FuncName, the loop runs to
    ''' the end and leaves this at UBound + 1.
    ''' </summary>
    Private LockItem As Integer

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    Private Sub LockUnlock_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If EditorMain.Mainte_Mode = 1 Then
            Icon = My.Resources.SEED2ndMaintenance
        End If
        Language()

        Text = FuncName

        ' Linear search for FuncName: a match at the third title exits with LockItem = 2.
        For LockItem = 0 To UBound(LockSetup.ButtonTitle())
            If LockSetup.ButtonTitle()(LockItem).Equals(FuncName) Then
                Exit For
            End If
        Next LockItem

        ' The dialog closes before any lock query while IsReceiveMotorCont reports true.
        If EditorMain.IsReceiveMotorCont() Then
            EditorMain.MessageBx(EditorMain.CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE(), EditorMain.TTL_COM_PORT(), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
            Return
        End If

        LockState = EditorMain.LockComSend(SelectedID, LockItem, 2, 0)

        lblMessage.Text = String.Format(EditorMain.CNF_MSG_ID_BLOCK(), SelectedID.ToString, FuncName)
        btnUnLock_s.Visible = False
        btnUnLock.Visible = False
        ' When the item is unlocked (1), the button offers caption 0 to lock it. In every other
        ' state it offers caption 1 to release it.
        If LockState = 1 Then
            pbxLock.Image = My.Resources.Unlocked_Green32
            lblMessage.Text += EditorMain.CNF_MSG_UNLOCKED()
            btnLock.Text = ButtonFunc()(0)
        Else
            pbxLock.Image = My.Resources.Locked_Red32
            lblMessage.Text += EditorMain.CNF_MSG_LOCKED()
            btnLock.Text = ButtonFunc()(1)
        End If

        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            lblReleaseCode.Text = "解除コード"
            Cancel_Button.Text = "キャンセル"
        Else
            lblReleaseCode.Text = "Unlock Code"
            Cancel_Button.Text = "CANCEL"
        End If
    End Sub

    Private Sub nud_TextChanged(sender As Object, e As EventArgs) Handles _
     nudReleaseCode.TextChanged
        ' An empty box or a lone minus sign is reset to Minimum so that Value always holds a
        ' number the handlers can convert.
        If sender.Text = "" Or sender.Text = "-" Then
            sender.Text = sender.Minimum.ToString
            sender.Value = Convert.ToDecimal(sender.Text)
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both buttons. The action depends on LockState, not on which button raised
    ''' the event.
    ''' </summary>
    Private Sub btnUnLock_Click(sender As Object, e As EventArgs) Handles btnUnLock.Click, btnLock.Click
        If EditorMain.IsReceiveMotorCont() Then
            EditorMain.MessageBx(EditorMain.CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE(), EditorMain.TTL_COM_PORT(), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If
        ' Only NotActive and TemporaryStop scripts allow the operation. Any other state warns and
        ' keeps the dialog open.
        Select Case EditorMain.IsScriptState(SelectedID)
            Case ScriptState.NotActive, ScriptState.TemporaryStop
            Case Else
                EditorMain.MessageBx(EditorMain.WRN_MSG_SCRP_ACSS(), EditorMain.TTL_WRN(), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return

        End Select

        ' Only a motor state of 0 does anything. Any other value returns silently with the dialog
        ' still open.
        Select Case EditorMain.IsMotorState(SelectedID, 0)
            Case 0
                ' An unlocked item is locked with argument 0 and the entered code, and the dialog
                ' then closes without checking the result.
                If LockState = 1 Then
                    EditorMain.LockComSend(SelectedID, LockItem, 0, CInt(nudReleaseCode.Value))

                Else
                    ' For a release, argument 1 sends the code, then argument 2 re-reads the
                    ' state. A result other than 1 means the unlock failed, so the dialog stays
                    ' open.
                    EditorMain.LockComSend(SelectedID, LockItem, 1, CInt(nudReleaseCode.Value))
                    If EditorMain.LockComSend(SelectedID, LockItem, 2, 0) <> 1 Then
                        EditorMain.MessageBx(EditorMain.ERR_MSG_UNLOCK_FAIL(), EditorMain.TTL_UNLOCK_FAIL(), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Return
                    End If
                End If
                Me.Close()
        End Select
    End Sub

    Sub Language()
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            btnLock.Text = "設定"
            btnUnLock.Text = "解除"
            ToolTip1.SetToolTip(btnUnLock, "メモリ・ロック解除をします。")
            ToolTip1.SetToolTip(nudReleaseCode, "ロック設定/解除コードを入力します。")
            btnUnLock_s.Text = "解除"
            ToolTip1.SetToolTip(btnUnLock_s, "メモリ・ロック解除をします。")
            btnLock_s.Text = "設定"
            ToolTip1.SetToolTip(btnLock_s, "メモリ・ロック設定をします。")
            lblUnit.Text = "0 ～　65535"
            ToolTip1.SetToolTip(lblUnit, "メモリ・ロック設定/解除コードの範囲。")
            Cancel_Button.Text = "キャンセル"
            ToolTip1.SetToolTip(Cancel_Button, "メモリ・ロック操作をキャンセルして終了します。")
            lblReleaseCode.Text = "解除コード"
            ToolTip1.SetToolTip(lblMessage, "メモリ・ロック状態の説明。")
        Else
            btnLock.Text = "Setup"
            btnUnLock.Text = "Unlock"
            ToolTip1.SetToolTip(btnUnLock, "Unlock Memory.")
            ToolTip1.SetToolTip(nudReleaseCode, "Input Lock Code.")
            btnUnLock_s.Text = "Unlock"
            ToolTip1.SetToolTip(btnUnLock_s, "Unlock Memory.")
            btnLock_s.Text = "Lock"
            ToolTip1.SetToolTip(btnLock_s, "Lock Memory.")
            lblUnit.Text = "0 ～　65535"
            ToolTip1.SetToolTip(lblUnit, "Range Of Lock Code.")
            Cancel_Button.Text = "CANCEL"
            ToolTip1.SetToolTip(Cancel_Button, "Cancel Operation for Memory Lock.")
            lblReleaseCode.Text = "Unlock Code"
            ToolTip1.SetToolTip(lblMessage, "State of Memory Lock.")
        End If
    End Sub

    ''' <summary>
    ''' Returns the caption pair for the current display language, where 0 means Japanese.
    ''' </summary>
    Function ButtonFunc() As String()
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            ButtonFunc = ButtonFunc_J
        Else
            ButtonFunc = ButtonFunc_E
        End If

    End Function

End Class
