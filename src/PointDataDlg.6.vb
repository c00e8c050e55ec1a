' Button and grid handlers for the point data panels, which have one set of controls for each of
' 14 motor IDs. The buttons send jog, reset and go commands over CAN or start stored scripts, and
' the grid handlers track the selected cell. Each handler finds its ID by matching the sender
' against a control array and checks EditorMain's script and motor state. It then saves
' EditorMain.MonitorStop, holds it True while the command runs, and restores it on every exit
' after that point. Commands are a sequence line plus a CAN header, sent after pending port input
' is discarded, and count as answered only when GetPacketResponse returns 13.
Option Strict Off
Option Explicit On

Partial Public Class PointDataDlg
    Inherits System.Windows.Forms.Form

#Region "データグリッドクリック"
    ''' <summary>
    ''' Sends a relative jog of nudPDJOGStep for the clicked motor, at the speed chosen by its radio
    ''' buttons, using sequence code 99. It runs only while IsScriptState is 0 and the motor state
    ''' table reads below 11.
    ''' </summary>
    Private Sub btnJogP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim index As Integer
        Dim ist, SSpd As Integer
        Dim Status As Integer
        Dim waitFlg As Boolean
        Dim buf As String
        Dim Hbuf As String
        Dim bufB(255) As Byte
        ' Refused outright while EditorMain.IsReceiveMotorCont is set; the same guard opens the
        ' reset, go and script handlers.
        If EditorMain.IsReceiveMotorCont = True Then
            Call EditorMain.MessageBx(EditorMain.CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE, EditorMain.TTL_COM_PORT, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' IDs are 1-based while the control arrays and EditorMain tables are 0-based, hence index
        ' - 1 throughout.
        For index = 1 To 14
            If sender.Equals(btnJogP(index - 1)) = True Then
                Exit For
            End If
        Next
        Status = EditorMain.IsScriptState(index)
        If Status = 0 Then
            ist = EditorMain.MTStTbl(index - 1)
            If ist < 11 Then '計測中で無ければ
                ' A motor state of 0 is switched on here; the table is read again further down,
                ' and the motor is switched on again there only if it still reads 0.
                If ist = 0 Then EditorMain.MotorOnOff(index, 1)
                Call EditorMain.StatusDisplayClear()
                ' The earlier MonitorStop is kept in waitFlg and restored on the exits below, so a
                ' click made while monitoring was already stopped leaves it stopped.
                waitFlg = EditorMain.MonitorStop
                EditorMain.MonitorStop = True
                ' Sleep(0) only yields the rest of the time slice when monitoring had been
                ' running; it does not wait a monitor interval as the reset handler does.
                If waitFlg = False Then System.Threading.Thread.Sleep(0)
                ' PointGoTbl entry 0 and this motor's entry are set before the speed and distance
                ' checks, so they stay 1 even when those checks exit.
                PointGoTbl(0) = 1
                PointGoTbl(index) = 1
                'スピード取得
                If rbtPDSelSpeed1(index - 1).Checked = True Then
                    ' CInt rounds the spin box Decimal to even, so 2.5 gives 2 and 3.5 gives 4.
                    SSpd = CInt(nudPDJOGSpeed1(index - 1).Value)
                Else
                    SSpd = CInt(nudPDJOGSpeed2(index - 1).Value)
                End If
                ' A zero speed or zero step is reported in the status bar, and no packet is sent.
                If SSpd = 0 Then
                    Call EditorMain.StatusDisplay(EditorMain.CNF_MSG_INPUT_SPEED)
                    EditorMain.MonitorStop = waitFlg
                    Exit Sub
                End If
                ' ndat has seven slots but only 0 to 5 are cleared; slot 0 carries the speed, slot
                ' 1 the step, and the rest stay empty strings.
                Dim ndat(6) As String
                For cnt As Integer = 0 To 5
                    ndat(cnt) = ""
                Next
                If CInt(nudPDJOGStep(index - 1).Value) = 0 Then
                    Call EditorMain.StatusDisplay(EditorMain.CNF_MSG_INPUT_DISTANCE)
                    EditorMain.MonitorStop = waitFlg
                    Exit Sub
                End If
                If EditorMain.MTStTbl(index - 1) = 0 Then EditorMain.MotorOnOff(index, 1)
                ndat(0) = SSpd.ToString
                ndat(1) = CInt(nudPDJOGStep(index - 1).Value).ToString
                ' buf is filled with the command body and Hbuf with the CAN header for the same
                ' ID; the packet is header, body and a trailing carriage return.
                Call EditorMain.CommonClass.ResistSequenceDataLine(index, buf, 99, ndat, 0)
                Call EditorMain.ScriptClass.CANHeaderSetting(index, Hbuf, 6)

                Dim Sbuf As String
                Sbuf = Hbuf & buf & vbCr

                ' Pending input is discarded first, so the response read next follows this write.
                Call EditorMain.CANPortDiscared()
                ' A nonzero write status, or a response other than 13, abandons the command after
                ' restoring MonitorStop, leaving MotionEndFlag unchanged.
                Status = EditorMain.CANPortWrite(Sbuf) : If Status Then EditorMain.MonitorStop = waitFlg : Exit Sub
                Status = EditorMain.GetPacketResponse() : If Status <> 13 Then EditorMain.MonitorStop = waitFlg : Exit Sub
                ' When this motor's RespMd is 1, a further packet of up to 256 bytes is read into
                ' bufB, which is not used afterwards.
                If EditorMain.CommonClass.SEED(index - 1).BSet.RespMd = 1 Then
                    Call EditorMain.CANPortPacketRead(bufB, 0, 256)
                End If
                ' MotionEndFlag for this motor is set True only after both the write and the
                ' response check pass.
                EditorMain.MotionEndFlag(index - 1) = True
                EditorMain.MonitorStop = waitFlg
            End If
        Else
            ' Script status 1, 3 and -1 each show a warning; other nonzero values, such as 2,
            ' return silently here, unlike in the go handler.
            If Status = 1 Then
                Call EditorMain.MessageBx(EditorMain.WRN_MSG_SCRP_ACSS, EditorMain.TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf Status = 3 Then
                Call EditorMain.MessageBx(EditorMain.WRN_MSG_FOUT_ACSS, EditorMain.TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf Status = -1 Then
                Call EditorMain.MessageBx(EditorMain.WRN_MSG_CAN_ERROR, EditorMain.TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends the command built from code &amp;H6F, with all data slots empty, to the clicked motor
    ''' when its ConnectedID is 1. Unlike jog and go, it does not check script or motor state.
    ''' </summary>
    Private Sub btnPDReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim CanID, Status As Integer
        Dim buf As String
        Dim Hbuf As String
        Dim bufB(255) As Byte
        Dim waitFlg As Boolean
        If EditorMain.IsReceiveMotorCont = True Then
            Call EditorMain.MessageBx(EditorMain.CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE, EditorMain.TTL_COM_PORT, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        For CanID = 1 To 14
            If sender.Equals(btnPDReset(CanID - 1)) = True Then
                Exit For
            End If
        Next
        If EditorMain.ConnectedID(CanID - 1) = 1 Then
            Call EditorMain.StatusDisplayClear()
            waitFlg = EditorMain.MonitorStop
            EditorMain.MonitorStop = True
            ' When any of the three monitor checkboxes is on and monitoring was running, the
            ' handler sleeps nudMonitorTime milliseconds after stopping it, before touching the
            ' port.
            If (EditorMain.cbxPrgStatus.Checked = True Or EditorMain.cbxMonitorON.Checked = True Or EditorMain.cbxIOMonitor.Checked = True) Then
                If waitFlg = False Then
                    System.Threading.Thread.Sleep(CInt(EditorMain.nudMonitorTime.Value))
                End If
            End If
            Dim ndat(6) As String
            For cnt As Integer = 0 To 5
                ndat(cnt) = ""
            Next
            Call EditorMain.CommonClass.ResistSequenceDataLine(CanID, buf, &H6F, ndat, 0)
            Call EditorMain.ScriptClass.CANHeaderSetting(CanID, Hbuf, 6)

            Dim Sbuf As String
            Sbuf = Hbuf & buf & vbCr

            Call EditorMain.CANPortDiscared()
            Status = EditorMain.CANPortWrite(Sbuf) : If Status Then EditorMain.MonitorStop = waitFlg : Exit Sub
            Status = EditorMain.GetPacketResponse() : If Status <> 13 Then EditorMain.MonitorStop = waitFlg : Exit Sub
            If EditorMain.CommonClass.SEED(CanID - 1).BSet.RespMd = 1 Then
                Call EditorMain.CANPortPacketRead(bufB, 0, 256)
            End If
            ' After a good response, the target position display is refreshed, but only when
            ' NowPosDisp for this ID does not return -1.
            If EditorMain.NowPosDisp(CanID) <> -1 Then
                Call EditorMain.TrgPosDisp(CanID)
            End If
            EditorMain.MonitorStop = waitFlg
        End If
    End Sub

    ''' <summary>
    ''' Sends the motor to the point number in nudTPt with code 102 at the selected jog speed. The
    ''' motor state must be below 11 and not 1.
    ''' </summary>
    Private Sub btnPDGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim CanID, i As Integer
        Dim buf As String
        Dim Hbuf As String
        Dim bufB(255) As Byte
        Dim waitFlg As Boolean
        If EditorMain.IsReceiveMotorCont = True Then
            Call EditorMain.MessageBx(EditorMain.CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE, EditorMain.TTL_COM_PORT, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        For CanID = 1 To 14
            If sender.Equals(btnPDGo(CanID - 1)) = True Then
                Exit For
            End If
        Next
        If EditorMain.ConnectedID(CanID - 1) = 1 Then
            Dim Status As Integer
            ' Status 0 allows the move; 1 or 2 give the script-access warning, 3 the other access
            ' warning, and any other value the CAN error message.
            Status = EditorMain.IsScriptState(CanID)
            If Status = 0 Then
                If EditorMain.MTStTbl(CanID - 1) < 11 And EditorMain.MTStTbl(CanID - 1) <> 1 Then
                    Dim SSpd As Integer
                    If EditorMain.MTStTbl(CanID - 1) = 0 Then EditorMain.MotorOnOff(CanID, 1)
                    If rbtPDSelSpeed1(CanID - 1).Checked = True Then
                        ' Option Strict Off lets the Decimal be assigned straight to Integer, with
                        ' the same round-to-even conversion as CInt.
                        SSpd = nudPDJOGSpeed1(CanID - 1).Value
                    Else
                        SSpd = nudPDJOGSpeed2(CanID - 1).Value
                    End If
                    ' A zero speed exits before MonitorStop is touched, so nothing needs restoring
                    ' on that path; a motor at state 0 has already been switched on above.
                    If SSpd <> 0 Then
                        Call EditorMain.StatusDisplayClear()
                        waitFlg = EditorMain.MonitorStop
                        EditorMain.MonitorStop = True
                        If waitFlg = False Then System.Threading.Thread.Sleep(0)
                        Dim ndat(6) As String

                        For i = 0 To 5
                            ndat(i) = ""
                        Next
                        ' SSpd goes into ndat(0) through an implicit Integer-to-String conversion.
                        ndat(0) = SSpd
                        ndat(1) = nudTPt(CanID - 1).Value.ToString
                        Call EditorMain.CommonClass.ResistSequenceDataLine(CanID, buf, 102, ndat, 0)
                        Call EditorMain.ScriptClass.CANHeaderSetting(CanID, Hbuf, 6)

                        Dim Sbuf As String
                        Sbuf = Hbuf & buf & vbCr

                        Call EditorMain.CANPortDiscared()
                        Status = EditorMain.CANPortWrite(Sbuf) : If Status Then EditorMain.MonitorStop = waitFlg : Exit Sub
                        Status = EditorMain.GetPacketResponse() : If Status <> 13 Then EditorMain.MonitorStop = waitFlg : Exit Sub
                        If EditorMain.CommonClass.SEED(CanID - 1).BSet.RespMd = 1 Then
                            Call EditorMain.CANPortPacketRead(bufB, 0, 256)
                        End If
                        ' Unlike jog, PointGoTbl is marked only after the response check passes.
                        PointGoTbl(0) = 1
                        PointGoTbl(CanID) = 1
                        EditorMain.MotionEndFlag(CanID - 1) = True
                        EditorMain.MonitorStop = waitFlg
                    Else
                        Call EditorMain.StatusDisplay(EditorMain.CNF_MSG_INPUT_SPEED)
                        Exit Sub
                    End If
                End If
            ElseIf Status = 1 Or Status = 2 Then
                Call EditorMain.MessageBx(EditorMain.WRN_MSG_SCRP_ACSS, EditorMain.TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf Status = 3 Then
                Call EditorMain.MessageBx(EditorMain.WRN_MSG_FOUT_ACSS, EditorMain.TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                Call EditorMain.MessageBx(EditorMain.WRN_MSG_CAN_ERROR, EditorMain.TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs stored program slot index2 - 1 for motor index when its button in the 14 by 8
    ''' btnPDScript matrix is clicked; both script and motor state must read 0.
    ''' </summary>
    Private Sub btnPDScript_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If EditorMain.IsReceiveMotorCont = True Then
            Call EditorMain.MessageBx(EditorMain.CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE, EditorMain.TTL_COM_PORT, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim index, index2, ics As Integer
        Dim intStatus As Boolean
        ' The scan does not stop at the match, so all 112 buttons are compared on each click, but
        ' only the matching one acts.
        For index = 1 To 14
            For index2 = 1 To 8
                If sender.Equals(btnPDScript(index - 1, index2 - 1)) = True Then
                    ics = EditorMain.IsScriptState(index)
                    If ics = 0 Then
                        ics = EditorMain.IsMotorState(index, 0)
                        If ics = 0 Then
                            Call EditorMain.StatusDisplayClear()
                            intStatus = EditorMain.MonitorStop
                            EditorMain.MonitorStop = True
                            ' MonitorStop is held True for the whole ProgramExecute call and
                            ' restored right after it.
                            If intStatus = False Then System.Threading.Thread.Sleep(0)
                            Call EditorMain.CANPortDiscared()
                            Call EditorMain.ScriptClass.ProgramExecute(index, index2 - 1, 0, 0, 0)
                            EditorMain.MonitorStop = intStatus
                        End If
                    ElseIf ics = 1 Or ics = 2 Then
                        Call EditorMain.MessageBx(EditorMain.WRN_MSG_SCRP_EXEC, EditorMain.TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    ElseIf ics = 3 Then
                        Call EditorMain.MessageBx(EditorMain.WRN_MSG_FOUT_EXEC, EditorMain.TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Else
                        Call EditorMain.MessageBx(EditorMain.WRN_MSG_CAN_ERROR, EditorMain.TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Reads the motor's configuration on the first click after connection, then moves the cursor
    ''' to the clicked cell on a left click.
    ''' </summary>
    Private Sub dgvPData_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs)
        Dim CID, ir, ic As Integer
        Dim Status As Integer
        For CID = 1 To 14
            If sender.Equals(dgvPData(CID - 1)) = True Then
                Exit For
            End If
        Next
        ' The read is tried only while the ID is connected and ReadConfigFlag is 0. A script-busy
        ' or negative status exits before any cell is selected.
        If EditorMain.ConnectedID(CID - 1) <> 0 And EditorMain.ReadConfigFlag(CID - 1) = 0 Then
            Status = EditorMain.IsScriptState(CID)
            If Status = 1 Or Status = 2 Then
                Call EditorMain.MessageBx(EditorMain.WRN_MSG_ACTIVE_SCRP_NOT_READ_FOR_EDIT, EditorMain.TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            ElseIf Status < 0 Then
                Call EditorMain.MessageBx(EditorMain.ERR_MSG_CAN_NOTREAD_SETUP_FOR_EDIT & vbCrLf &
                                          EditorMain.WRN_MSG_CABL_CONNECT, EditorMain.TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            Else
                Status = EditorMain.IsMotorState(CID, 0)
                If Status = 0 Then
                    Cursor = Cursors.WaitCursor
                    ' A negative ConfigRead result leaves the flag unchanged, so with the flag
                    ' still 0 the read is tried again on the next click.
                    Status = EditorMain.ConfigRead(CID, 1)
                    ' Setting bit 0 after a good read means later clicks on this grid skip the
                    ' config read.
                    If Status >= 0 Then EditorMain.ReadConfigFlag(CID - 1) = EditorMain.ReadConfigFlag(CID - 1) Or 1
                    Cursor = Cursors.Default
                End If
            End If
        End If
        ' Row and column are made 1-based; rows past DefineClass.MaxPoint clamp to it, and column
        ' 1 maps to 2. A click at column index 0, row index 4 reaches CursorCell as row 5, column
        ' 2.
        If e.Button = MouseButtons.Left Then
            If e.RowIndex <> -1 Then
                ir = e.RowIndex + 1
                If ir > EditorMain.DefineClass.MaxPoint Then ir = EditorMain.DefineClass.MaxPoint
                If e.ColumnIndex <> -1 Then
                    ic = e.ColumnIndex + 1
                    If ic = 1 Then ic = 2
                    Call CursorCell(CID, ir, ic)
                End If
            End If
            ' The shared scrollbar follows the grid in CurDGVSel(0), which CellEnter sets, not
            ' necessarily this sender; a first displayed row of 0 sets it to 1.
            Dim ac As Object = dgvPData(CurDGVSel(0) - 1).FirstDisplayedScrollingRowIndex
            vsbAllPoint.Value = ac + 1
        End If
    End Sub

    ''' <summary>
    ''' Highlights the entered grid's panel and resets the other 13, stores the 1-based grid ID, row
    ''' and column in CurDGVSel, moves the cursor and syncs the scrollbar.
    ''' </summary>
    Private Sub dgvPData_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Dim index, ir, ic, CID As Integer
        ' Mono はパネルの BorderStyle 変更でパネルを作り直し、中のグリッドが再バインドで CellEnter を
        ' 起こす（パネル間で作り直しが往復する）。作り直し中のグリッドからの CellEnter は受けない
        If CType(sender, Control).RecreatingHandle Then Exit Sub
        ' CID stays 1 if the sender matches none of the 14 grids.
        CID = 1
        For index = 1 To 14
            If sender.Equals(dgvPData(index - 1)) = True Then
                pnlPData(index - 1).BackColor = Color.DodgerBlue
                pnlPData(index - 1).BorderStyle = BorderStyle.Fixed3D
                CID = index
            Else
                pnlPData(index - 1).BackColor = pnlPDBackColor
                pnlPData(index - 1).BorderStyle = BorderStyle.None
            End If
        Next
        ' Mono はパネルを作り直すとグリッドの現在のセルを先頭に戻し、キー入力も失う：その後に別のグリッドに
        ' 入っていなければ、入ったセルとフォーカスを戻す
        Dim g As DataGridView = CType(sender, DataGridView), c As Integer = e.ColumnIndex, r As Integer = e.RowIndex
        ' The restore is deferred with BeginInvoke, and only when the grid's current cell differs
        ' from the entered one. By the time it runs, CurDGVSel(0) has been set below, so entering
        ' another grid first cancels it.
        If c >= 0 AndAlso r >= 0 AndAlso (g.CurrentCell Is Nothing OrElse g.CurrentCell.ColumnIndex <> c OrElse g.CurrentCell.RowIndex <> r) Then
            BeginInvoke(Sub()
                            If dgvPData(CurDGVSel(0) - 1) IsNot g Then Exit Sub
                            g.CurrentCell = g.Item(c, r)
                            g.Focus()
                        End Sub)
        End If
        ' Header cells with index -1 skip the selection update; the row and column mapping matches
        ' CellMouseClick.
        If e.RowIndex <> -1 Then
            ir = e.RowIndex + 1
            If ir > EditorMain.DefineClass.MaxPoint Then ir = EditorMain.DefineClass.MaxPoint
            If e.ColumnIndex <> -1 Then
                ic = e.ColumnIndex + 1
                If ic = 1 Then ic = 2
                CurDGVSel(0) = CID
                CurDGVSel(1) = ir
                CurDGVSel(2) = ic
                Call CursorCell(CID, ir, ic)
                Dim ac As Integer = dgvPData(CurDGVSel(0) - 1).FirstDisplayedScrollingRowIndex
                vsbAllPoint.Value = ac + 1
            End If
        End If
    End Sub
#End Region

End Class
