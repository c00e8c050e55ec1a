' Sends the selected unit's fixed configuration over the CAN port as fifteen parameter packets,
' then reads the configuration back to see whether the device now matches the editor. The Send
' click first runs a chain of guards: receive mode, encoder values, editor version, connection,
' script state, motor state and password. Only then does any packet go out. While sending it holds
' EditorMain.MonitorStop at True and restores the saved value afterwards. Every GoTo and the
' normal end lead to OutOfLine, which resets the cursor, the buttons and the monitor flag.
Partial Public Class FixedInfo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each packet is built from the shared SEED(DispId - 1).FSet data or from the text boxes,
    ''' written to the port, and confirmed before the next one is sent. The first failure stops the
    ''' sequence, so the device can be left partly updated.
    ''' </summary>
    Private Sub btnSend_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSend.Click
        Dim paramPacket As String = Nothing
        Dim data(255) As Byte
        Dim readLine As String
        Dim I, j As Integer
        Dim prg As Integer
        Dim ret As Integer
        Dim monStop As Boolean
        Dim monSaved As Boolean = False
        Dim result As DialogResult

        ' Each function code from 1 to 15 appears exactly once, so every parameter slot is written
        ' once, in this interleaved order. Codes 1 to 9 carry real data, and 10 to 15 fall to Case
        ' Else with an all-zero payload.
        Dim valFunc() As Integer = {1, 4, 7, 10, 13, 2, 5, 8, 11, 14, 3, 6, 9, 12, 15}

        '''''２４データ送信によってパラメータコマンド指定を行っているため、既に１０ｍｓのリードコマンド
        '''''を送信している時には現状は対応していないため、ハードウェアの状態を所得し、連続で行った時には無視をする
        '''''報告後に改善する場合上位の関数の前でフラグ判定をすることも有効である
        '''''もしくは、他のパラメータ 送信機能から取得する。

        If (EditorMain.IsReceiveMotorCont()) Then
            '針制御コマンドを使用した受信を行っているため、設定の受信が出来ませんでした
            EditorMain.MessageBx(EditorMain.CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE, EditorMain.TTL_COM_PORT, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' For model 2, a zero encoder pulse count or maximum speed blocks sending. This exits
        ' before the cursor and buttons change, so no cleanup is needed here.
        If EditorMain.ModelName(DispId - 1) = 2 And (EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrEnc.Pulse = 0 Or EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrEnc.MaxSpeed = 0) Then
            result = EditorMain.MessageBx(EditorMain.ERR_MSG_MT_ENC_PULSE, EditorMain.TTL_ERR_MT_ENC_PULSE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If (EditorMain.isFirmEditorVersion(DispId) = False) Then
            lblSerialData.ForeColor = System.Drawing.Color.Red
            tbxConformEditorVerUpper.ForeColor = System.Drawing.Color.Red
            ' The version is split into an upper part and a four-digit lower part for the message.
            ' For example, Ver = &H1020304 gives (Ver And &HFFFFFF0000) >> 16 = &H102, and Ver And
            ' &HFFFF = &H304, which is padded to "0304". Cancel leaves the red highlighting in
            ' place and exits.
            result = EditorMain.MessageBx(String.Format(EditorMain.WRN_MSG_EDT_MISSMATCH, DispId, Hex((EditorMain.CommonClass.SEED(DispId - 1).FSet.EditorVer.Ver And &HFFFFFF0000&) >> 16), EditorMain.PadZeroM(Hex(EditorMain.CommonClass.SEED(DispId - 1).FSet.EditorVer.Ver And &HFFFF&), 4)), EditorMain.TTL_EDIT_MISMATCH, MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)
        Else
            lblSerialData.ForeColor = System.Drawing.Color.Black
            tbxConformEditorVerUpper.ForeColor = System.Drawing.Color.Black
            result = DialogResult.OK
        End If

        If (result <> DialogResult.OK) Then
            Exit Sub
        End If

        ' From here on, every exit must go through OutOfLine so the buttons are enabled again and
        ' the cursor is reset.
        Me.Cursor = Cursors.WaitCursor
        btnSend.Enabled = False
        btnRead.Enabled = False

        If EditorMain.ConnectedID(DispId - 1) <> 1 Then
            GoTo OutOfLine
        End If

        ' Script states 1 and 2 and -1 each show a warning. Any other negative value stops without
        ' a message. Zero and values above 2 carry on.
        prg = EditorMain.IsScriptState(DispId)
        If prg = 1 Or prg = 2 Then
            EditorMain.MessageBx(EditorMain.WRN_MSG_SCRP_ACSS, EditorMain.TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GoTo OutOfLine
        ElseIf prg = -1 Then
            EditorMain.MessageBx(EditorMain.WRN_MSG_CAN_ERROR, EditorMain.TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GoTo OutOfLine
        ElseIf prg < 0 Then
            GoTo OutOfLine
        End If

        ' Only a motor state of 0 allows sending. Any other value skips the send and the read-back
        ' and goes straight to cleanup.
        ret = EditorMain.IsMotorState(DispId, 0)
        If ret = 0 Then
            UpdateAllData()

            ' PasswordResult is cleared before the dialog, so only a success set during this
            ' dialog counts. It is cleared again after use.
            EditorMain.PasswordResult = False
            If EditorMain.ConfigPassword(0, 0) = DialogResult.OK Then
                If EditorMain.PasswordResult Then
                    EditorMain.PasswordResult = False

                    ' The caller's MonitorStop value is kept in monStop. monSaved tells OutOfLine
                    ' that it must be restored, even when a failure jumps out of the loop.
                    monStop = EditorMain.MonitorStop
                    EditorMain.MonitorStop = True
                    monSaved = True

                    If EditorMain.cbxPrgStatus.Checked Or EditorMain.cbxMonitorON.Checked Or EditorMain.cbxIOMonitor.Checked Then
                        ' If a monitor was running and any monitor option is checked, the code
                        ' waits one monitor period (nudMonitorTime milliseconds) before the first
                        ' packet.
                        If monStop = False Then Threading.Thread.Sleep(CInt(EditorMain.nudMonitorTime.Value))
                    End If

                    ' Every case gives a payload ten hex characters wide after the two-digit
                    ' function code, which keeps each packet the same length.
                    For j = 0 To UBound(valFunc)
                        Select Case valFunc(j)
                            Case 1
                                Try
                                    ' Pads short model text with 6 - Length spaces. For example,
                                    ' "AB" becomes "AB" plus four spaces, so Substring(I, 1) for I
                                    ' = 0 to 4 cannot run past the end. The padded text stays in
                                    ' the text box.
                                    If (tbxModelData.Text.Length <= 5) Then
                                        For I = 0 To 5 - tbxModelData.Text.Length
                                            tbxModelData.Text &= " "
                                        Next I
                                    End If

                                    readLine = ""
                                    ' Only the first five characters are sent, each as the
                                    ' two-digit hex of its character code. For example, "AB   "
                                    ' gives "4142202020".
                                    For I = 0 To 4
                                        readLine &= EditorMain.ZeroPlus(Hex(Asc(tbxModelData.Text.Substring(I, 1))), 2)
                                    Next I

                                    ' paramPacket is passed to CANHeaderSetting before each
                                    ' packet. Then the function code, the payload and a carriage
                                    ' return are appended.
                                    EditorMain.ScriptClass.CANHeaderSetting(DispId, paramPacket, 6)
                                    paramPacket = paramPacket & EditorMain.ZeroPlus(Hex(1), 2) & readLine & vbCr

                                    EditorMain.CANPortDiscared()
                                    ret = EditorMain.CANPortWrite(paramPacket)
                                    If ret <> 0 Then GoTo CanError

                                    ret = EditorMain.GetPacketResponse()
                                    ' A write result other than 0 or a response other than 13
                                    ' jumps to CanError. An exception instead shows a message for
                                    ' that parameter and goes to cleanup.
                                    If ret <> 13 Then GoTo CanError
                                Catch exc As Exception
                                    EditorMain.MessageBx(EditorMain.ERR_MSG_FX_MODEL_SEND_EX & exc.Message, EditorMain.TTL_ERR_PARAM_SEND, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    GoTo OutOfLine
                                End Try

                            Case 2
                                Try

                                    ' The serial text is zero-padded to ten characters and read as
                                    ' five two-character hex pairs, one per Serial byte. For
                                    ' example, "1A2B" becomes "0000001A2B", giving bytes 00 00 00
                                    ' 1A 2B.
                                    tbxSerialData.Text = EditorMain.ZeroPlus(tbxSerialData.Text, 10)
                                    For I = 0 To 4
                                        ' A pair worth more than 255 makes Convert.ToByte throw.
                                        ' The Catch then reports the serial error and nothing
                                        ' further is sent.
                                        EditorMain.CommonClass.SEED(DispId - 1).FSet.Serial(I) = Convert.ToByte(EditorMain.Fnc.ConvertToInt32X(tbxSerialData.Text.Substring(I * 2, 2)))
                                    Next I

                                    ' The text box is rebuilt from the stored bytes, so the user
                                    ' sees the normalised value that is actually sent.
                                    tbxSerialData.Text = ""
                                    For I = 0 To 4
                                        tbxSerialData.Text &= EditorMain.ZeroPlus(Hex(EditorMain.CommonClass.SEED(DispId - 1).FSet.Serial(I)), 2)
                                    Next I
                                    readLine = tbxSerialData.Text

                                    EditorMain.ScriptClass.CANHeaderSetting(DispId, paramPacket, 6)
                                    paramPacket = paramPacket & EditorMain.ZeroPlus(Hex(2), 2) & readLine & vbCr

                                    EditorMain.CANPortDiscared()
                                    ret = EditorMain.CANPortWrite(paramPacket)
                                    If ret <> 0 Then GoTo CanError

                                    ret = EditorMain.GetPacketResponse()
                                    If ret <> 13 Then GoTo CanError
                                Catch exc As Exception
                                    EditorMain.MessageBx(EditorMain.ERR_MSG_FX_SERIAL_SEND_EX & exc.Message, EditorMain.TTL_ERR_PARAM_SEND, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    GoTo OutOfLine
                                End Try

                            Case 3
                                Try
                                    ' The firmware version is sent as ten hex digits taken from
                                    ' the stored FSet value, not from any text box.
                                    readLine = EditorMain.ZeroPlus(Hex(EditorMain.CommonClass.SEED(DispId - 1).FSet.FirmVer.Ver), 10)

                                    EditorMain.ScriptClass.CANHeaderSetting(DispId, paramPacket, 6)
                                    paramPacket = paramPacket & EditorMain.ZeroPlus(Hex(3), 2) & readLine & vbCr

                                    EditorMain.CANPortDiscared()
                                    ret = EditorMain.CANPortWrite(paramPacket)
                                    If ret <> 0 Then GoTo CanError

                                    ret = EditorMain.GetPacketResponse()
                                    If ret <> 13 Then GoTo CanError
                                Catch exc As Exception
                                    EditorMain.MessageBx(EditorMain.ERR_MSG_FX_FAIRM_VER_SEND_EX & exc.Message, EditorMain.TTL_ERR_PARAM_SEND, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    GoTo OutOfLine
                                End Try

                            Case 4
                                Try
                                    readLine = EditorMain.ZeroPlus(Hex(EditorMain.CommonClass.SEED(DispId - 1).FSet.EditorVer.Ver), 10)

                                    EditorMain.ScriptClass.CANHeaderSetting(DispId, paramPacket, 6)
                                    paramPacket = paramPacket & EditorMain.ZeroPlus(Hex(4), 2) & readLine & vbCr

                                    EditorMain.CANPortDiscared()
                                    ret = EditorMain.CANPortWrite(paramPacket)
                                    If ret <> 0 Then GoTo CanError

                                    ret = EditorMain.GetPacketResponse()
                                    If ret <> 13 Then GoTo CanError

                                Catch exc As Exception
                                    EditorMain.MessageBx(EditorMain.ERR_MSG_FX_EDITOR_VERSION_EX & exc.Message, EditorMain.TTL_ERR_PARAM_SEND, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    GoTo OutOfLine
                                End Try

                            Case 5  'Editor Motor Voltage type 
                                Try
                                    ' Six hex digits for the motor type plus four for the voltage
                                    ' make up the ten-character payload.
                                    readLine = EditorMain.ZeroPlus(Hex(EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrType.Type), 6) & EditorMain.ZeroPlus(Hex(EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrType.Voltage), 4)
                                    EditorMain.ScriptClass.CANHeaderSetting(DispId, paramPacket, 6)
                                    paramPacket = paramPacket & EditorMain.ZeroPlus(Hex(5), 2) & readLine & vbCr

                                    EditorMain.CANPortDiscared()
                                    ret = EditorMain.CANPortWrite(paramPacket)
                                    If ret <> 0 Then GoTo CanError

                                    ret = EditorMain.GetPacketResponse()
                                    If ret <> 13 Then GoTo CanError

                                Catch exc As Exception
                                    EditorMain.MessageBx(EditorMain.ERR_MSG_FX_MOTOR_PARAM_SEND_EX & exc.Message, EditorMain.TTL_ERR_PARAM_SEND, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    GoTo OutOfLine
                                End Try

                            Case 6  'Editor Motor control type 
                                Try
                                    ' Two digits for the mode and two for the feedback mode,
                                    ' followed by six zero digits, fill the payload to ten
                                    ' characters.
                                    readLine = EditorMain.ZeroPlus(Hex(EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrCtrlType.Mode), 2) & EditorMain.ZeroPlus(Hex(EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrCtrlType.FeadbackMode), 2) & "000000"

                                    EditorMain.ScriptClass.CANHeaderSetting(DispId, paramPacket, 6)
                                    paramPacket = paramPacket & EditorMain.ZeroPlus(Hex(6), 2) & readLine & vbCr

                                    EditorMain.CANPortDiscared()
                                    ret = EditorMain.CANPortWrite(paramPacket)
                                    If ret <> 0 Then GoTo CanError

                                    ret = EditorMain.GetPacketResponse()
                                    If ret <> 13 Then GoTo CanError

                                Catch exc As Exception
                                    EditorMain.MessageBx(EditorMain.ERR_MSG_FX_MOTOR_CTRL_TYPE_SEND_EX & exc.Message, EditorMain.TTL_ERR_PARAM_SEND, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    GoTo OutOfLine
                                End Try

                            Case 7  'Editor Motor Current 
                                Try
                                    ' The field widths are 4 + 4 + 2, giving ten hex characters
                                    ' for the driver current, the motor current and the AD rate.
                                    readLine = EditorMain.ZeroPlus(Hex(EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrCur.MaxDriver), 4) & EditorMain.ZeroPlus(Hex(EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrCur.MaxMotor), 4) & EditorMain.ZeroPlus(Hex(EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrCur.MaxADRate), 2)

                                    EditorMain.ScriptClass.CANHeaderSetting(DispId, paramPacket, 6)
                                    paramPacket = paramPacket & EditorMain.ZeroPlus(Hex(7), 2) & readLine & vbCr

                                    EditorMain.CANPortDiscared()
                                    ret = EditorMain.CANPortWrite(paramPacket)
                                    If ret <> 0 Then GoTo CanError

                                    ret = EditorMain.GetPacketResponse()
                                    If ret <> 13 Then GoTo CanError

                                Catch exc As Exception
                                    EditorMain.MessageBx(EditorMain.ERR_MSG_FX_MOTOR_CURR_PARAM_SEND_EX & exc.Message, EditorMain.TTL_ERR_PARAM_SEND, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    GoTo OutOfLine
                                End Try


                            Case 8  'Editor Motor peak 
                                Try
                                    ' Four digits for the peak current and four for the peak time,
                                    ' plus "00", make ten characters.
                                    readLine = EditorMain.ZeroPlus(Hex(EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrPk.Current), 4) & EditorMain.ZeroPlus(Hex(EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrPk.Time), 4) & "00"

                                    EditorMain.ScriptClass.CANHeaderSetting(DispId, paramPacket, 6)
                                    paramPacket = paramPacket & EditorMain.ZeroPlus(Hex(8), 2) & readLine & vbCr

                                    EditorMain.CANPortDiscared()
                                    ret = EditorMain.CANPortWrite(paramPacket)
                                    If ret <> 0 Then GoTo CanError

                                    ret = EditorMain.GetPacketResponse()
                                    If ret <> 13 Then GoTo CanError

                                Catch exc As Exception
                                    EditorMain.MessageBx(EditorMain.ERR_MSG_FX_MOTOR_PEAK_PARAM_SEND_EX & exc.Message, EditorMain.TTL_ERR_PARAM_SEND, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    GoTo OutOfLine
                                End Try


                            Case 9  'Editor Motor Encoder 
                                Try
                                    ' Pulse and maximum speed take four digits each, plus "00".
                                    ' These are the same values checked for zero at the start of
                                    ' the method.
                                    readLine = EditorMain.ZeroPlus(Hex(EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrEnc.Pulse), 4) & EditorMain.ZeroPlus(Hex(EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrEnc.MaxSpeed), 4) & "00"

                                    EditorMain.ScriptClass.CANHeaderSetting(DispId, paramPacket, 6)
                                    paramPacket = paramPacket & EditorMain.ZeroPlus(Hex(9), 2) & readLine & vbCr

                                    EditorMain.CANPortDiscared()
                                    ret = EditorMain.CANPortWrite(paramPacket)
                                    If ret <> 0 Then GoTo CanError

                                    ret = EditorMain.GetPacketResponse()
                                    If ret <> 13 Then GoTo CanError

                                Catch exc As Exception
                                    EditorMain.MessageBx(EditorMain.ERR_MSG_FX_MOTOR_ENCODER_SEND_EX & exc.Message, EditorMain.TTL_ERR_PARAM_SEND, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    GoTo OutOfLine
                                End Try


                            Case Else
                                Try
                                    EditorMain.ScriptClass.CANHeaderSetting(DispId, paramPacket, 6)
                                    ' Codes 10 to 15 carry no editor data. Their packets still go
                                    ' through the same write-and-response check.
                                    paramPacket = paramPacket & EditorMain.ZeroPlus(Hex(valFunc(j)), 2) & "0000000000" & vbCr

                                    EditorMain.CANPortDiscared()
                                    ret = EditorMain.CANPortWrite(paramPacket)
                                    If ret <> 0 Then GoTo CanError

                                    ret = EditorMain.GetPacketResponse()
                                    If ret <> 13 Then GoTo CanError

                                Catch exc As Exception
                                    ' The failing function code is formatted into the message so
                                    ' the user can tell which of codes 10 to 15 failed.
                                    EditorMain.MessageBx(String.Format(EditorMain.ERR_MSG_FX_DUMMY_PARAM_SEND_EX, EditorMain.ZeroPlus(Hex(valFunc(j)), 2)) & exc.Message, EditorMain.TTL_ERR_PARAM_SEND, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    GoTo OutOfLine
                                End Try
                        End Select
                    Next j

                    ' This is reached only when all fifteen packets were confirmed. It clears the
                    ' modified flag and sets bit 2 of the read flag. Both flags are indexed by
                    ' DispFixedID, not DispId.
                    EditorMain.MonitorStop = monStop
                    EditorMain.FixedConfigModifyFlag(EditorMain.DispFixedID - 1) = 0
                    EditorMain.ReadFixedConfigFlag(EditorMain.DispFixedID - 1) = EditorMain.ReadFixedConfigFlag(EditorMain.DispFixedID - 1) Or 2
                Else
                    ' The dialog returned OK but the password check did not succeed, so nothing
                    ' was sent.
                    EditorMain.MessageBx(EditorMain.ERR_MSG_ID_NOT_CONNECT, EditorMain.TTL_ERR_PARAM, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If

            ' This runs after a full send, a failed password or a cancelled dialog. It reads the
            ' device parameters back into FixedConfTempDt and compares them with the editor's
            ' values.
            btnCancel.Visible = False

            EditorMain.GetFixedParam(DispId, EditorMain.FixedConfTempDt)
            ' A mismatch marks the configuration as modified again, which overrides the 0 set
            ' after a successful send.
            If CompFixedParam(DispId, EditorMain.FixedConfTempDt) = False Then
                EditorMain.FixedConfigModifyFlag(EditorMain.DispFixedID - 1) = 1
            End If

            btnRead_Color()

            ' The GoTo skips CanError, so a normal finish shows no error status.
            EditorMain.FixedConfTempFlg = True

            GoTo OutOfLine

' This is reached only by a GoTo from a packet step. It shows the status message and skips the
' read-back, then falls through to OutOfLine.
CanError:
            EditorMain.StatusDisplay(EditorMain.ERR_MSG_CANUSB_ERROR_RESPONSE)

        End If

OutOfLine:
        ' MonitorStop is restored only when it was saved. Otherwise an exit before the password
        ' step would overwrite it with the uninitialised monStop.
        If monSaved Then EditorMain.MonitorStop = monStop
        Me.Cursor = Cursors.Default
        btnRead.Enabled = True
        btnSend.Enabled = True

        Return

    End Sub

End Class
