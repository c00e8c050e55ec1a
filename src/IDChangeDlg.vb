' Dialog that changes the CAN ID of the device chosen by EditorMain.DispFixedID, and shows or
' lifts that device's password lock first. On load it shows the current ID, preselects it in cbxID
' and queries the lock, so OK is visible only when the device reports unlocked; otherwise the
' unlock button is shown. The unlock and OK handlers share the same guards: no motor controller
' reception, script state 0 or 3, and IsMotorState returning 0. OK then needs a passing password,
' pauses monitoring and asks for confirmation. It sends two frames, the ID write and then command
' 1F, each checked for write and receive errors, before asking for a reboot.
Imports System.Threading

Public Class IDChangeDlg
    ''' <summary>
    ''' Lock state given to LockUnlock when the unlock form is opened; this is its only use in the
    ''' dialog.
    ''' </summary>
    Private Const LockStates As Integer = 0
    '------------------------------------------------------------------------------------------------------------------------
    Public Sub Language()
        ' DisplayLanguge 0 selects Japanese captions and tooltips; any other value falls through
        ' to English.
        If (EditorMain.CommonClass.DisplayLanguge = 0) Then

            Me.Text = "ID変更"
            ToolTip1.SetToolTip(cbxID, "変更したいID番号。")

            Me.btnUnlock.Text = "ロック解除"
            ToolTip1.SetToolTip(btnUnlock, "基本設定ロック・コードによりメモリのロックを解除します。")
            Me.Label1.Text = "変更したいID"
            Me.lblIDTitle.Text = "現在のID"
            ToolTip1.SetToolTip(lblID, "現在設定されているID番号。")
            Me.OK_Button.Text = "OK"
            ToolTip1.SetToolTip(OK_Button, "ID番号の変更を実施します。")
            Me.Cancel_Button.Text = "キャンセル"
            ToolTip1.SetToolTip(Cancel_Button, "キャンセルして終了します。")

        Else
            Me.Text = "Change ID"
            ToolTip1.SetToolTip(cbxID, "ID No. after the change.")
            Me.btnUnlock.Text = "ロック解除"
            Me.btnUnlock.Text = "Unlock"
            ToolTip1.SetToolTip(btnUnlock, "Unlock memory with the Lock Code of Basic Setup.")
            Me.Label1.Text = "Change ID"
            Me.lblIDTitle.Text = "現在のID"
            Me.lblIDTitle.Text = "Current ID"
            ToolTip1.SetToolTip(lblID, "Current ID of the Selected Device.")
            Me.OK_Button.Text = "OK"
            ToolTip1.SetToolTip(OK_Button, "Execute to chnage ID number.")
            Me.Cancel_Button.Text = "CANCEL"
            ToolTip1.SetToolTip(Cancel_Button, "Cancel and exit.")
        End If

    End Sub
    '------------------------------------------------------------------------------------------------------------------------
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        '--------------------------------------------
        'モーター・コントローラー通信中
        '--------------------------------------------
        If EditorMain.IsReceiveMotorCont() Then
            ' Refuses to start while motor controller reception is running, before any device
            ' state is read.
            EditorMain.MessageBx(EditorMain.CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE(), EditorMain.TTL_COM_PORT, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim tmpSend As String   ' 送信データ
        Dim ReceiveData As Integer
        Dim ScriptState As Integer

        ScriptState = EditorMain.IsScriptState(EditorMain.DispFixedID)
        ' Only script states 0 and 3 let the change go ahead; any other state shows a warning and
        ' leaves the dialog open.
        If (ScriptState <> 3) And (ScriptState <> 0) Then
            EditorMain.MessageBx(EditorMain.WRN_MSG_SCRP_ACSS(), EditorMain.TTL_WRN(), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ''''''''''''''''''''''''''''''''''''''''''''''''
        ' Comポート排他
        ''''''''''''''''''''''''''''''''''''''''''''''''
        ReceiveData = EditorMain.IsMotorState(EditorMain.DispFixedID, 0)

        ' A nonzero IsMotorState result ends the handler with no message, so the port is not used.
        If (ReceiveData = 0) Then
            ' PasswordResult is cleared before the password dialog and again after a pass, so only
            ' a True set during this ConfigPassword call counts, and it is not left set for later
            ' checks.
            EditorMain.PasswordResult = False
            If (EditorMain.ConfigPassword(2, 1) = Windows.Forms.DialogResult.OK) Then
                If EditorMain.PasswordResult = True Then   ' パスワードチェックが合格した時
                    EditorMain.PasswordResult = False

                    ' Monitoring is paused for the whole change, and the earlier flag is restored
                    ' when this handler ends.
                    Dim Saveflg As Boolean = EditorMain.MonitorStop
                    EditorMain.MonitorStop = True
                    Try
                    ' モニタ中であればトレースを終了する
                    If (EditorMain.cbxPrgStatus.Checked = True) Or (EditorMain.cbxMonitorON.Checked = True) Or (EditorMain.cbxIOMonitor.Checked = True) Then
                        If Saveflg = False Then
                            ' The wait, taken from nudMonitorTime, happens only when a monitor
                            ' checkbox is on and MonitorStop was not already set before this
                            ' handler; one monitor period then passes after the flag is raised.
                            Thread.Sleep(Convert.ToInt32(EditorMain.nudMonitorTime.Value))
                        End If
                    End If

                    ' cbxID is zero-based, so index 4 gives ID 5; Load maps the other way, ID
                    ' minus one. The confirmation text is formatted with the current ID first and
                    ' this new ID second.
                    Dim NextID As Integer = cbxID.SelectedIndex + 1
                    If (EditorMain.MessageBx(String.Format(EditorMain.CNF_MSG_CHSNGE_ID(), EditorMain.DispFixedID.ToString(), (cbxID.SelectedIndex + 1).ToString()) + vbCrLf + EditorMain.CNF_MSG_CONF(), EditorMain.TTL_CHANGE_ID, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK) Then

                        ' Checked again because the user may have waited at the confirmation box;
                        ' leaving here still restores MonitorStop in Finally.
                        If EditorMain.IsReceiveMotorCont() Then
                            EditorMain.MessageBx(EditorMain.CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE(), EditorMain.TTL_COM_PORT, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If

                        Try
                            Dim temp As String
                            ' Payload after the command byte: the new ID in hex, passed through
                            ' ZeroPlus with width 2, then eight zeros; for example, ID 10 enters
                            ' as Hex "A".
                            temp = EditorMain.ZeroPlus(Hex(NextID), 2) + "00000000"
                            ' The header is addressed with the current ID, not NextID.
                            EditorMain.ScriptClass.CANHeaderSetting(EditorMain.DispFixedID, tmpSend, 6) '=> GetCANID
                            tmpSend = tmpSend + EditorMain.ZeroPlus(Hex(&H10), 2) + temp + vbCr ' ＣＡＮ IDの書き込み

                            ' A write result of -1, or a response of 7, ends the handler with no
                            ' message and without the second frame; the dialog stays open.
                            ReceiveData = EditorMain.CANPortWrite(tmpSend)
                            If (ReceiveData = -1) Then
                                Exit Sub
                            End If
                            ReceiveData = EditorMain.GetPacketResponse()
                            If (ReceiveData = 7) Then       '受信エラー時処理を抜ける
                                Exit Sub
                            End If
                        Catch ex As Exception
                            ' An exception during the ID write is shown with its text and stops
                            ' the change before the second frame.
                            EditorMain.MessageBx(EditorMain.ERR_MSG_ID_CHANAGE_EX() + ex.Message, EditorMain.TTL_ERR_PARAM_SEND, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End Try

                        Try
                            EditorMain.ScriptClass.CANHeaderSetting(EditorMain.DispFixedID, tmpSend, 6) '=> GetCANID
                            ' Second frame: command 1F with ten zero characters, sent only after
                            ' the ID write got a response other than 7.
                            tmpSend = tmpSend + EditorMain.ZeroPlus(Hex(&H1F), 2) + "0000000000" + vbCr ' Script初期化(EEPROM)
                            ReceiveData = EditorMain.CANPortWrite(tmpSend)
                            If (ReceiveData = -1) Then
                                Exit Sub
                            End If
                            ReceiveData = EditorMain.GetPacketResponse()
                            If (ReceiveData = 7) Then       '受信エラー時処理を抜ける
                                Exit Sub
                            End If
                        Catch ex As Exception
                            ' An exception here is reported with the ROM write message; by this
                            ' point the ID frame has already been sent.
                            EditorMain.MessageBx(EditorMain.ERR_MSG_ROM_WRITE_EX() + ex.Message, EditorMain.TTL_ERR_PARAM_SEND, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End Try

                        ' Reached only when both frames went through; the dialog then closes with
                        ' OK. If the confirmation was cancelled, nothing is sent and the dialog
                        ' stays open.
                        EditorMain.MessageBx(EditorMain.CNF_MSG_ID_CHANGE_REBOOT(), EditorMain.TTL_CHANGE_ID, MessageBoxButtons.OK, MessageBoxIcon.Information)

                        Me.DialogResult = System.Windows.Forms.DialogResult.OK
                        Me.Close()

                    End If
                    Finally
                        ' Runs on every exit path inside the Try, including the early Exit Sub
                        ' statements, and puts MonitorStop back to its value from before the
                        ' handler.
                        EditorMain.MonitorStop = Saveflg
                    End Try

                End If
            End If
        End If

    End Sub
    '------------------------------------------------------------------------------------------------------------------------
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Closes without sending anything; the caller sees Cancel.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    '------------------------------------------------------------------------------------------------------------------------
    Private Sub IDChangeDlg_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Component Testeerから呼び出された時に第２世代のアイコンを表示する
        If (EditorMain.Mainte_Mode = 1) Then
            ' 第２世代MaintenanceにはMaintenanceのアイコンのみ
            Me.Icon = My.Resources.SEED2ndMaintenance
        End If


        ' DispFixedID must be at least 1 and no more than cbxID's item count, or setting
        ' SelectedIndex throws.
        Me.lblID.Text = EditorMain.DispFixedID.ToString()
        cbxID.SelectedIndex = EditorMain.DispFixedID - 1

        '=============================================================
        ' パスワードロック
        '=============================================================
        If EditorMain.LockComSend(EditorMain.DispFixedID, 0, 2, 0) <> 1 Then
            ' Only a result of 1 counts as unlocked; any other value shows the red lock, hides OK
            ' and offers the unlock button.
            pbxLock.Image = My.Resources.Locked_Red32
            OK_Button.Visible = False
            btnUnlock.Visible = True
        Else
            pbxLock.Image = My.Resources.Unlocked_Green32
            OK_Button.Visible = True
            btnUnlock.Visible = False
        End If

        ' Captions are applied last, after lock state has set which buttons are visible.
        Call Language()
    End Sub
    '------------------------------------------------------------------------------------------------------------------------
    Private Sub btnUnlock_Click(sender As Object, e As EventArgs) Handles btnUnlock.Click
        '--------------------------------------------
        'モーター・コントローラー通信中
        '--------------------------------------------
        If EditorMain.IsReceiveMotorCont() Then
            ' Same reception guard as the OK handler, so unlocking is refused while the controller
            ' is receiving.
            EditorMain.MessageBx(EditorMain.CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE(), EditorMain.TTL_COM_PORT, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim ScriptState As Integer

        ScriptState = EditorMain.IsScriptState(EditorMain.DispFixedID)
        ' Same script state rule as the OK handler: only 0 and 3 are allowed.
        If (ScriptState <> 3) And (ScriptState <> 0) Then
            EditorMain.MessageBx(EditorMain.WRN_MSG_SCRP_ACSS(), EditorMain.TTL_WRN(), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        '---------------------------------
        ' ロック状態確認
        '---------------------------------
        ' Comポート排他
        Dim ReceiveData As Integer
        ReceiveData = EditorMain.IsMotorState(EditorMain.DispFixedID, 0)
        ' The unlock form is shown only when IsMotorState returns 0; otherwise the click does
        ' nothing.
        If (ReceiveData = 0) Then
            Dim LockFrm As New LockUnlock
            ' FuncName is the first entry of LockSetup.ButtonTitle(). The form is modal and is
            ' disposed as soon as it closes.
            LockFrm.FuncName = LockSetup.ButtonTitle()(0)
            LockFrm.SelectedID = EditorMain.DispFixedID
            LockFrm.LockState = LockStates
            LockFrm.ShowDialog()
            LockFrm.Dispose()
            '=============================================================
            ' パスワードロック
            '=============================================================
            If EditorMain.LockComSend(EditorMain.DispFixedID, 0, 2, 0) <> 1 Then
                ' After the form closes, the lock is read again from the device rather than taken
                ' from the form. This repeats the Load logic, so both places must change together.
                pbxLock.Image = My.Resources.Locked_Red32
                OK_Button.Visible = False
                btnUnlock.Visible = True
            Else
                pbxLock.Image = My.Resources.Unlocked_Green32
                OK_Button.Visible = True
                btnUnlock.Visible = False
            End If
        End If
    End Sub
    '------------------------------------------------------------------------------------------------------------------------
    Private Sub nud_TextChanged(sender As Object, e As EventArgs)
        ' Late-bound on sender, so it works for any control exposing Text, Minimum and Value. An
        ' empty field or a lone minus sign is reset to Minimum, and Value is set to match.
        If sender.Text = "" Or sender.Text = "-" Then
            sender.Text = sender.Minimum.ToString()
            sender.Value = Convert.ToDecimal(sender.Text)
        End If
    End Sub
    '------------------------------------------------------------------------------------------------------------------------
End Class
