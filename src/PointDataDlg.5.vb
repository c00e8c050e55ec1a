' Handles the point-data write button, a verify routine that reads the points back from a device
' over CAN and compares them, and the minus-direction jog button for each of up to 14 IDs. A write
' click passes a chain of checks, then a confirmation dialog. It then sets EditorMain.MonitorStop,
' writes the points with AllPointWrite or verifies them with PointVerify (or both), and restores
' the saved monitor state. PointVerify sends one request for the whole point range and reads one
' reply packet per point into a local table. It compares that table with EditorMain.PointData and
' collects mismatch lines in EditorMain.vLDt, counted by WVerifyErCount, for VerifyResultDlg. The
' jog handler saves and restores MonitorStop the same way around a single relative-move command.
Imports System.Text
Imports System.Threading

Partial Public Class PointDataDlg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' All write buttons share this handler; the loop below maps sender back to a 1-based ID li,
    ''' and every later lookup uses li for commands and li - 1 for arrays.
    ''' </summary>
    Private Sub btnWr_Click(sender As Object, e As EventArgs)

        Dim li As Integer
        Dim BackCol As Color
        Dim StopST As Boolean
        Dim selRes As DialogResult
        Dim errDate As Integer

        Dim str1 As String
        Dim Str2 As String
        Dim SPos As Integer
        Dim EPos As Integer
        Dim EPoint As Integer

        If EditorMain.IsReceiveMotorCont() Then
            EditorMain.MessageBx(EditorMain.CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE, EditorMain.TTL_COM_PORT, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' The write continues only if ConfigPassword returns OK; any other result ends the click
        ' with no message.
        EditorMain.PasswordResult = False
        If EditorMain.ConfigPassword(2, 3) = Windows.Forms.DialogResult.OK Then

            For li = 1 To 14
                If sender.Equals(btnWr(li - 1)) Then Exit For
            Next

            ' Configuration is read once per connected ID: bit 1 of ReadConfigFlag is set only
            ' when ConfigRead returns zero or more, so a failed read is tried again on the next
            ' click.
            If (EditorMain.ConnectedID(li - 1) <> 0) AndAlso (EditorMain.ReadConfigFlag(li - 1) = 0) Then
                If EditorMain.ConfigRead(li, 0) >= 0 Then EditorMain.ReadConfigFlag(li - 1) = (EditorMain.ReadConfigFlag(li - 1) Or 1)
            End If

            ' The message shows the device's editor version in two parts: bits 16 and up, and the
            ' low 16 bits padded to 4 hex digits. For example, Ver = &H10203 shows "1" and "0203".
            ' Cancel stops the write; OK goes on.
            If EditorMain.isFirmEditorVersion(li) = False Then
                selRes = (EditorMain.MessageBx(String.Format(EditorMain.WRN_MSG_EDT_MISSMATCH, li, Hex((EditorMain.CommonClass.SEED(li - 1).FSet.EditorVer.Ver And &HFFFFFF0000&) >> 16), EditorMain.PadZeroM(Hex((EditorMain.CommonClass.SEED(li - 1).FSet.EditorVer.Ver) And &HFFFF&), 4)), EditorMain.TTL_EDIT_MISMATCH, MessageBoxButtons.OKCancel, MessageBoxIcon.Warning))
            Else
                selRes = Windows.Forms.DialogResult.OK
            End If

            If selRes <> Windows.Forms.DialogResult.Cancel Then
                ' PrgLockCheck's result replaces selRes, and as with the version warning only
                ' Cancel stops here.
                selRes = EditorMain.PrgLockCheck(li)
            End If
            If selRes <> Windows.Forms.DialogResult.Cancel Then
                ' Script state 0 or 3 allows the write, 1 or 2 gives the script-access warning,
                ' and any other value the CAN error warning. A nonzero IsMotorState result ends
                ' the click without any message.
                errDate = EditorMain.IsScriptState(li)
                If errDate = 0 Or errDate = 3 Then
                    errDate = EditorMain.IsMotorState(li, 0)
                    If errDate = 0 Then
                        ' The scan stops at the first point with either value nonzero. If it runs
                        ' to the end, SPos and EPos hold the last point's values, and the
                        ' blank-table warning depends on those.
                        For EPoint = 1 To EditorMain.DefineClass.MaxPoint
                            SPos = EditorMain.PointData(li - 1, EPoint - 1, 0)
                            EPos = EditorMain.PointData(li - 1, EPoint - 1, 1)
                            If SPos <> 0 Or EPos <> 0 Then Exit For
                        Next

                        ' Yes is the default, so a table with any nonzero value skips the prompt.
                        ' Answering No to the blank-table prompt ends the click silently.
                        selRes = Windows.Forms.DialogResult.Yes
                        If SPos = 0 And EPos = 0 Then
                            selRes = (EditorMain.MessageBx(EditorMain.CNF_MSG_BLANK_POINT, EditorMain.TTL_POINT_NO_INPUT, MessageBoxButtons.YesNo, MessageBoxIcon.Warning))
                        End If

                        If selRes = Windows.Forms.DialogResult.Yes Then
                            ' PointWriteConf takes its message, title and ID through fields set
                            ' before ShowDialog; only OK starts the bus work.
                            PointWriteConf.message = EditorMain.CNF_MSG_WRITE_DATA
                            PointWriteConf.title = EditorMain.TTL_POINT_DATA_WRITE
                            PointWriteConf.ID = li
                            If (PointWriteConf.ShowDialog() = Windows.Forms.DialogResult.OK) Then

                                ' The button's colour is saved for restoring later, and the button
                                ' is disabled while the write runs. The Sleep calls block the UI
                                ' thread.
                                BackCol = btnWr(li - 1).BackColor
                                btnWr(li - 1).BackColor = Color.Gold
                                btnWr(li - 1).Enabled = False
                                Cursor = Windows.Forms.Cursors.WaitCursor
                                Thread.Sleep(500)

                                ' The previous MonitorStop value is kept in StopST and restored
                                ' after the work. If a monitor checkbox is on and monitoring was
                                ' running, the code first waits nudMonitorTime milliseconds.
                                StopST = EditorMain.MonitorStop
                                EditorMain.MonitorStop = True
                                If (EditorMain.cbxPrgStatus.Checked Or EditorMain.cbxMonitorON.Checked Or EditorMain.cbxIOMonitor.Checked) AndAlso StopST = False Then
                                    Thread.Sleep(CType(EditorMain.nudMonitorTime.Value, Integer))
                                End If

                                ' Bus traffic happens only when ConnectedID is 1. For any other
                                ' value, the code still restores the button and monitor state and
                                ' shows the completion message.
                                If EditorMain.ConnectedID(li - 1) = 1 Then

                                    pgbPointData.Visible = True
                                    EditorMain.CANPortDiscared()

                                    ' When PWVerifySel is False this is write mode: after
                                    ' AllPointWrite returns 0, the data is renewed and
                                    ' CompPointData decides whether the ID panel turns MatchColor.
                                    If EditorMain.PWVerifySel = False Then
                                        EditorMain.tssCANStatus.Text = EditorMain.TSS_WRITEING
                                        errDate = EditorMain.AllPointWrite(li)
                                        If errDate = 0 Then

                                            EditorMain.RenewOrgPointData(li)
                                            If CompPointData(li) = True Then
                                                pnlID(li - 1).BackColor = EditorMain.DefineClass.MatchColor
                                                EditorMain.PointModifyFlag(li - 1) = 1
                                            End If

                                        End If
                                        EditorMain.tssCANStatus.Text = EditorMain.TSS_COMPLETE_TO_WRITE
                                    End If

                                    ' Verification runs in verify-only mode, or after a write when
                                    ' PWVerifyFlag is set. PointVerify returns 0 only when every
                                    ' point matched.
                                    If EditorMain.PWVerifySel Or EditorMain.PWVerifyFlag = True Then
                                        EditorMain.tssCANStatus.Text = EditorMain.TSS_VERIFYING
                                        errDate = PointVerify(li)
                                        If errDate = 0 Then
                                            pnlID(li - 1).BackColor = EditorMain.DefineClass.MatchColor
                                            EditorMain.PointModifyFlag(li - 1) = 1
                                        End If
                                        EditorMain.tssCANStatus.Text = EditorMain.TSS_COMPLETE_TO_VRIFY
                                    End If
                                    pgbPointData.Visible = False

                                End If

                                Thread.Sleep(EditorMain.WAIT_AFTER_DATA_WRITE)
                                EditorMain.MonitorStop = StopST
                                btnWr(li - 1).BackColor = BackCol
                                btnWr(li - 1).Enabled = True
                                ' There are three message choices. Write-only, write plus verify,
                                ' and verify-only whenever PWVerifySel is True, whatever
                                ' PWVerifyFlag holds.
                                If EditorMain.PWVerifySel = False And EditorMain.PWVerifyFlag = False Then
                                    str1 = String.Format(EditorMain.CNF_MSG_COMPLTE_POINT_DATA_WRITE, CStr(li))
                                    Str2 = EditorMain.TTL_MSG_COMPLTE_POINT_DATA_WRITE
                                ElseIf EditorMain.PWVerifySel = False And EditorMain.PWVerifyFlag = True Then
                                    str1 = String.Format(EditorMain.CNF_MSG_COMPLTE_POINT_DATA_WRITE_VERIFY, CStr(li))
                                    Str2 = EditorMain.TTL_MSG_COMPLTE_POINT_DATA_WRITE_VERIFY
                                Else
                                    str1 = String.Format(EditorMain.CNF_MSG_COMPLTE_POINT_DATA_VERIFY, CStr(li))
                                    Str2 = EditorMain.TTL_MSG_COMPLTE_POINT_DATA_VERIFY
                                End If

                                Call EditorMain.MessageBx(str1, Str2, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Cursor = Windows.Forms.Cursors.Default
                            End If
                        End If
                    End If
                ElseIf errDate = 1 Or errDate = 2 Then
                    EditorMain.MessageBx(EditorMain.WRN_MSG_SCRP_ACSS, EditorMain.TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else
                    EditorMain.MessageBx(EditorMain.WRN_MSG_CAN_ERROR, EditorMain.TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Returns 0 when every point matches, or the mismatch count after showing VerifyResultDlg. It
    ''' returns -1 on a read failure or bad response with no recorded errors. Otherwise it returns
    ''' the nonzero CANPortWrite or GetPacketResponse code.
    ''' </summary>
    Public Function PointVerify(ByVal ID As Integer) As Integer

        Dim str As String
        Dim CanComm As String
        Dim StartID As Integer
        Dim EndID As Integer
        Dim argElement(5) As String
        Dim RetSt As Integer
        Dim rcvBuf(255) As Byte
        Dim incDat(6) As Byte
        Dim IDChc As Byte
        Dim RcvID As Integer
        Dim point As Integer
        Dim posi As Integer
        Dim seqseg As Integer
        Dim res As Integer
        Dim PData(255, 1) As Integer


        ' PData gets MaxPoint + 1 zeroed rows. A point whose reply is skipped keeps 0 and so fails
        ' the comparison unless the stored data is also 0.
        ReDim PData(EditorMain.DefineClass.MaxPoint, 1)
        EditorMain.WVerifyErCount = 0
        ' Clears the shared error list so this run's entries start at index 0.
        Array.Resize(EditorMain.vLDt, EditorMain.WVerifyErCount)
        StartID = 1
        EndID = EditorMain.DefineClass.MaxPoint

        argElement(0) = StartID.ToString
        argElement(1) = EndID.ToString
        ' One request covers points StartID to EndID. The CAN header is put in front and a
        ' carriage return appended before sending.
        EditorMain.CommonClass.ResistSequenceDataLine(ID, CanComm, 58, argElement, 0)
        EditorMain.ScriptClass.CANHeaderSetting(ID, str, 6)
        CanComm = str + CanComm + vbCr
        ' Input is discarded before writing so the reads below see only this request's replies.
        EditorMain.CANPortDiscared()
        RetSt = EditorMain.CANPortWrite(CanComm)
        If RetSt = 0 Then

            RetSt = EditorMain.GetPacketResponse()
            ' On response 13, one packet is read per point, each up to 256 bytes. Responses 7 and
            ' 0 abort to VerifyError; any other value skips the reads but still runs the
            ' comparison.
            If RetSt = 13 Then

                For point = 1 To EditorMain.DefineClass.MaxPoint
                    RetSt = EditorMain.CANPortPacketRead(rcvBuf, 0, 256)
                    If RetSt > 0 Then
                        ' A read whose last byte is not 13 (the vbCr that ends commands) is
                        ' skipped, but point still advances, so that point's row stays 0.
                        If (RetSt > 0) And (rcvBuf(RetSt - 1) = 13) Then
                            ' 116 is ASCII 't'. The last 't' among the bytes just read is taken as
                            ' the start of the reply's fields, so earlier bytes in the same read
                            ' are ignored.
                            IDChc = Convert.ToByte(116)
                            posi = Array.LastIndexOf(Of Byte)(rcvBuf, IDChc, RetSt - 1)
                            ' Fields sit at fixed offsets from the 't': one hex digit of ID at +5,
                            ' two of sequence at +7, four of res at +11, and six of position at
                            ' +15. The last field ends at +20, and the 22-byte minimum also covers
                            ' the closing byte at +21.
                            If posi >= 0 And RetSt >= (posi + 22) Then
                                CanComm = Encoding.ASCII.GetString(rcvBuf, posi + 5, 1)
                                RcvID = Convert.ToInt32(CanComm, &H10)
                                CanComm = Encoding.ASCII.GetString(rcvBuf, posi + 5 + 2, 2)
                                seqseg = Convert.ToInt32(CanComm, &H10)
                                CanComm = Encoding.ASCII.GetString(rcvBuf, posi + 5 + 6, 4)
                                res = Convert.ToInt32(CanComm, &H10)
                                CanComm = Encoding.ASCII.GetString(rcvBuf, posi + 5 + 10, 6)
                                posi = Convert.ToInt32(CanComm, &H10)
                                ' The 24-bit position is sign-extended. If bit 23 is set, "FF" is
                                ' put in front so base-16 Convert gives a negative Int32; for
                                ' example, "FFFFFE" becomes &HFFFFFFFE = -2.
                                If (posi And &H800000) <> 0 Then
                                    posi = Convert.ToInt32("FF" + CanComm, &H10)
                                End If

                                ' A reply with the wrong ID or an out-of-order sequence number is
                                ' logged in vLDt and not stored, so that row stays 0.
                                If ID = RcvID Then
                                    If seqseg = point Then
                                        PData(point - 1, 0) = posi
                                        PData(point - 1, 1) = res
                                    Else
                                        EditorMain.WVerifyErCount += 1
                                        Array.Resize(EditorMain.vLDt, EditorMain.WVerifyErCount)
                                        EditorMain.vLDt(EditorMain.WVerifyErCount - 1) = String.Format(EditorMain.ERR_MSG_DIFFERENT_POINT_RESP, ID.ToString, point.ToString, seqseg.ToString) + "[PointVerify()]"
                                    End If
                                Else
                                    EditorMain.WVerifyErCount += 1
                                    Array.Resize(EditorMain.vLDt, EditorMain.WVerifyErCount)
                                    EditorMain.vLDt(EditorMain.WVerifyErCount - 1) = String.Format(EditorMain.ERR_MSG_DIFFERENT_ID_RESP, ID.ToString, RcvID.ToString) + "[PointVerify()]"
                                End If

                            End If
                        End If
                    Else
                        ' A failed read jumps to VerifyError. Any ID or sequence errors logged so
                        ' far still open the result dialog, and the count becomes the return
                        ' value.
                        RetSt = -1
                        GoTo VerifyError
                    End If
                Next

            ElseIf RetSt = 7 Then
                EditorMain.StatusDisplay(String.Format(EditorMain.ERR_MSG_CANUSB_RESP_ERR, ID.ToString) + "[PointVerify()]")
                RetSt = -1
                GoTo VerifyError
            ElseIf RetSt = 0 Then
                If EditorMain.MessageBx((String.Format(EditorMain.ERR_MSG_NO_RESPONSE_SEC, EditorMain.TIME_OVER.ToString)) + "[PointVerify()]", EditorMain.TTL_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error) = Windows.Forms.DialogResult.OK Then
                    RetSt = -1
                    GoTo VerifyError
                End If
            End If

            ' Resetting the count makes the comparison lines overwrite any ID or sequence messages
            ' logged during the reads.
            EditorMain.WVerifyErCount = 0
            For point = 0 To EditorMain.DefineClass.MaxPoint - 1
                If (EditorMain.PointData(ID - 1, point, 0) <> PData(point, 0)) Or (EditorMain.PointData(ID - 1, point, 1) <> PData(point, 1)) Then
                    EditorMain.WVerifyErCount += 1
                    Array.Resize(EditorMain.vLDt, EditorMain.WVerifyErCount)
                    ' Each line shows the 1-based point number, then the stored [position,res],
                    ' then the received [position,res], spaced by SpacePlus with widths 3, 8 and
                    ' 6.
                    EditorMain.vLDt(EditorMain.WVerifyErCount - 1) = (EditorMain.SpacePlus((point + 1).ToString, 3) & " [" & EditorMain.SpacePlus(CStr(EditorMain.PointData(ID - 1, point, 0)), 8) & "," & EditorMain.SpacePlus(CStr(EditorMain.PointData(ID - 1, point, 1)), 6) & "] - [" & EditorMain.SpacePlus(CStr(PData(point, 0)), 8) & "," & EditorMain.SpacePlus(CStr(PData(point, 1)), 6) & "]")
                End If
            Next
            If EditorMain.WVerifyErCount = 0 Then
                RetSt = 0
            End If

        End If

VerifyError:

        ' Any errors open the dialog and make the return value the error count, replacing 0 or -1.
        If EditorMain.WVerifyErCount > 0 Then
            VerifyResultDlg.ID = ID
            VerifyResultDlg.ShowDialog()
            RetSt = EditorMain.WVerifyErCount
        End If

        PointVerify = RetSt

    End Function

    ''' <summary>
    ''' Sends one relative move for this ID at the selected jog speed, using the negated step
    ''' distance. The move is sent only when the script state is 0 and MTStTbl is below 11; at 11 or
    ''' more nothing happens and no message is shown.
    ''' </summary>
    Private Sub btnJogM_Click(sender As Object, e As EventArgs)
        Dim Rsp As Integer
        Dim li As Integer
        Dim i As Integer
        Dim CanComm As String
        Dim StopStatus As Boolean
        Dim spd As Integer
        Dim ID As String
        Dim command(6) As String
        Dim rcvBuf(255) As Byte

        If EditorMain.IsReceiveMotorCont() Then
            EditorMain.MessageBx(EditorMain.CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE, EditorMain.TTL_COM_PORT, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        For li = 1 To 14
            If sender.Equals(btnJogM(li - 1)) Then Exit For
        Next

        Rsp = EditorMain.IsScriptState(li)
        If Rsp = 0 Then
            If EditorMain.MTStTbl(li - 1) < 11 Then
                ' A motor with state 0 is switched on before the move.
                If EditorMain.MTStTbl(li - 1) = 0 Then
                    EditorMain.MotorOnOff(li, 1)
                End If

                Call EditorMain.StatusDisplayClear()
                StopStatus = EditorMain.MonitorStop
                EditorMain.MonitorStop = True
                ' Sleep(0) only yields the thread; no monitor interval is waited here, unlike the
                ' write handler.
                If StopStatus = False Then
                    Thread.Sleep(0)
                End If

                PointGoTbl(0) = 1
                PointGoTbl(li) = 1

                ' Speed comes from whichever of the two speed radio buttons is checked. A zero
                ' speed shows a status message and restores MonitorStop before exiting.
                If Me.rbtPDSelSpeed1(li - 1).Checked = True Then
                    spd = CInt((Me.nudPDJOGSpeed1(li - 1).Value))
                Else
                    spd = CInt((Me.nudPDJOGSpeed2(li - 1).Value))
                End If

                If spd <> 0 Then
                    For i = 0 To 5
                        command(i) = ""
                    Next
                    ' A zero step distance also aborts, restoring MonitorStop first so monitoring
                    ' is not left stopped.
                    If CInt((Me.nudPDJOGStep(li - 1).Value)) = 0 Then
                        EditorMain.StatusDisplay(EditorMain.CNF_MSG_INPUT_DISTANCE)
                        EditorMain.MonitorStop = StopStatus
                        Exit Sub
                    End If

                    If EditorMain.MTStTbl(li - 1) = 0 Then
                        EditorMain.MotorOnOff(li, 1)
                    End If

                    command(0) = spd.ToString
                    ' The distance is negated, so a step of 100 is sent as "-100".
                    command(1) = ((CInt(nudPDJOGStep(li - 1).Value)) * -1).ToString


                    EditorMain.CommonClass.ResistSequenceDataLine(li, CanComm, 99, command, 0)
                    EditorMain.ScriptClass.CANHeaderSetting(li, ID, 6)
                    CanComm = ID + CanComm + vbCr

                    EditorMain.CANPortDiscared()
                    Rsp = EditorMain.CANPortWrite(CanComm)
                    If Rsp = 0 Then
                        Rsp = EditorMain.GetPacketResponse()
                        If Rsp = 13 Then
                            ' When RespMd is 1, one more packet is read and discarded.
                            ' MotionEndFlag is set only when the response is 13.
                            If EditorMain.CommonClass.SEED(li - 1).BSet.RespMd = 1 Then
                                EditorMain.CANPortPacketRead(rcvBuf, 0, 256)
                            End If
                            EditorMain.MotionEndFlag(li - 1) = True
                        End If
                    End If
                    ' MonitorStop is restored whether the send succeeded or not.
                    EditorMain.MonitorStop = StopStatus
                Else
                    EditorMain.MonitorStop = StopStatus
                    EditorMain.StatusDisplay(EditorMain.CNF_MSG_INPUT_SPEED)
                    Exit Sub
                End If
            End If
        ElseIf Rsp = 1 Or Rsp = 2 Then
            EditorMain.MessageBx(EditorMain.WRN_MSG_SCRP_EXEC(), EditorMain.TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf Rsp = 3 Then
            ' Unlike the write handler, script state 3 blocks jogging with its own warning.
            EditorMain.MessageBx(EditorMain.WRN_MSG_FOUT_ACSS, EditorMain.TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            EditorMain.MessageBx(EditorMain.WRN_MSG_CAN_ERROR, EditorMain.TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

End Class
