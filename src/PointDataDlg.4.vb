' Manages per-unit point-data panels for units 1 to 14, with every per-unit array indexed by ID
' minus 1. Clicking a unit's label toggles its SelIDf flag and enables or disables that unit's
' point controls. Motor on/off and position set then act on every selected unit. Position set asks
' each selected unit for its current position, and one monitor interval later tmPSet copies
' EditorMain.NPosTbl into the point row recorded in CsrTbl and writes it. A read confirms through
' PointReadConf, pauses monitoring, reads all points, rebuilds the grid with OneIDPointDisp and
' sets PointModifyFlag from CompPointData.
Option Explicit On

Imports System.Threading

Partial Public Class PointDataDlg
    Inherits System.Windows.Forms.Form

    '  Form Level Variable ########################################################

    '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊

    '　連続点移動
    '
    '　Read Click

    '　JOG START/STOPボタン Panel
    ' Script Set Panel

    ' Read out Panel

    '　PointData is valid ?

    '　Data Grid

    ' Scroll Amount

    '　連続点移動

    '―――――――――――――――――――――――――――――――――――――――――――――――――――――――――
    Private Sub InitialDisp()

        Dim i As Integer
        Dim FSetFirstNum As Boolean = False

        ' Every unit's point panel is disabled. Focus goes to the grid of the lowest-numbered unit
        ' whose ConnectedID is 1; if none is connected, focus is left where it was.
        For i = 1 To 14
            Call PointPanelOff(i)
            If EditorMain.ConnectedID(i - 1) = 1 Then
                If FSetFirstNum = False Then
                    Me.ActiveControl = dgvPData(i - 1)
                    FSetFirstNum = True
                End If
            End If
        Next

    End Sub
    '*******************************************************************
    Public Sub CursorCell(ByVal ID As Integer, ByVal line As Integer, ByRef Cell As Integer)

        CsrTbl(ID - 1, 0) = line
        CsrTbl(ID - 1, 1) = Cell

    End Sub
    '*******************************************************************
    Public Sub OneIDPointDisp(ByVal ID As Integer)

        Dim COLDisp(3) As String

        Dim i As Integer
        Dim j As Integer

        ' Model values 7 and 8 hide and disable the unit's grid and panels; the same pair triggers
        ' the unsupported warning in lblSelID1_MouseClick.
        If EditorMain.ModelName(ID - 1) = 7 Or
            EditorMain.ModelName(ID - 1) = 8 Then
            pnlPData(ID - 1).Enabled = False
            pnlID(ID - 1).Enabled = False
            dgvPData(ID - 1).ForeColor = Color.LightGray
            dgvPData(ID - 1).Visible = False
        Else
            pnlPData(ID - 1).Enabled = True
            pnlID(ID - 1).Enabled = True
            dgvPData(ID - 1).ForeColor = Color.Black
            dgvPData(ID - 1).Visible = True
        End If
        ' *****************************************************************
        iniDisp = True
        ' The grid is emptied before it is rebuilt (Mono's SelectedRows stays empty after
        ' SelectAll in this selection mode, so removing the selected rows left the old rows).
        dgvPData(ID - 1).Rows.Clear()

        ' One row per point, MaxPoint rows in all: column 0 is the 1-based point number and
        ' columns 1 and 2 come from PointData indices 0 and 1. For i = 0 the row is "1",
        ' PointData(ID-1,0,0), PointData(ID-1,0,1). COLDisp(3) has four elements, and element 3 is
        ' never set.
        For i = 0 To EditorMain.DefineClass.MaxPoint - 1

            COLDisp(0) = (i + 1).ToString
            For j = 0 To 1

                COLDisp(j + 1) = EditorMain.PointData(ID - 1, i, j).ToString

            Next

            dgvPData(ID - 1).Rows.Add(COLDisp)

        Next
        iniDisp = False

        ' Cell Position
        Call CursorCell(ID, 1, 2)
        ' Upper Line Position
        IndicateTopLine(ID - 1) = dgvPData(ID - 1).FirstDisplayedScrollingRowIndex

    End Sub

    '---------------------------------------------------------------------------------------------------
    '
    '   Name:   btnMotorOn_MouseClick
    '   Action: Motor On Command
    '
    '---------------------------------------------------------------------------------------------------
    Private Sub btnMotorOn_MouseClick(sender As Object, e As MouseEventArgs)

        Dim ID As Integer

        ' MotorOnOff receives the 1-based ID and 1 for on; only units whose SelIDf is 1 are sent
        ' the command.
        For ID = 1 To 14
            If SelIDf(ID - 1) = 1 Then
                EditorMain.MotorOnOff(ID, 1)
            End If
        Next

    End Sub
    '---------------------------------------------------------------------------------------------------
    '
    '   Name:   btnMotorOff_MouseClick
    '
    '---------------------------------------------------------------------------------------------------
    Private Sub btnMotorOff_MouseClick(sender As Object, e As MouseEventArgs)

        Dim ID As Integer

        ' Same loop as motor on, passing 0 to switch the selected units off.
        For ID = 1 To 14
            If SelIDf(ID - 1) = 1 Then
                EditorMain.MotorOnOff(ID, 0)
            End If
        Next

    End Sub
    '―――――――――――――――――――――――――――――――――――――――――――――――――――――――――――――
    Private Sub btnAllReset_MouseClick(sender As Object, e As EventArgs)

        EditorMain.AllReset()

    End Sub
    '―――――――――――――――――――――――――――――――――――――――――――――――――――――――――――――
    Private Sub btnAllStop_Click(sender As Object, e As EventArgs) Handles btnAllStop.Click

        Dim ID As Integer

        ' The main form's all-stop handler runs first. Then PointGoTbl entries 0 through 14 are
        ' cleared, which is one more entry than there are units, and every unit's continuous-move
        ' timer is stopped with its interval set to 1.
        Call EditorMain.btnAStop_Click(sender, e)

        PointGoTbl(0) = 0
        For ID = 1 To 14
            PointGoTbl(ID) = 0
            tmContPGO(ID - 1).Interval = 1
            tmContPGO(ID - 1).Enabled = False
        Next

    End Sub
    '———————————————————————————————————————————————————————————
    Private Sub lblSelID1_MouseEnter(sender As Object, e As EventArgs) Handles lblSelID1.MouseEnter, lblSelID2.MouseEnter,
        lblSelID3.MouseEnter, lblSelID4.MouseEnter, lblSelID5.MouseEnter, lblSelID6.MouseEnter, lblSelID7.MouseEnter,
        lblSelID8.MouseEnter, lblSelID9.MouseEnter, lblSelID10.MouseEnter, lblSelID11.MouseEnter, lblSelID12.MouseEnter,
        lblSelID13.MouseEnter, lblSelID14.MouseEnter

        ' On every hover, whichever label it is, each unit whose CtrlTbl is 3 gets alarm colours
        ' on its main-form ID label and panel and active colours on both stop buttons. ScriptState
        ' is reset to 0, the script stop button's text and tooltip are taken from index 0, and
        ' IndicateIDLabel is called.
        For i As Integer = 1 To 14
            If EditorMain.CtrlTbl(i - 1) = 3 Then
                EditorMain.btnAStop.BackColor = EditorMain.ACTIVE_ASTOP_BCOLOR
                EditorMain.btnAStop.ForeColor = EditorMain.ACTIVE_ASTOP_FCOLOR

                EditorMain.btnScrptStop.BackColor = EditorMain.NORMAL_SSTOP_BCOLOR
                EditorMain.btnScrptStop.ForeColor = EditorMain.NORMAL_SSTOP_FCOLOR

                EditorMain.lblID(i - 1).BackColor = EditorMain.ALARM_IDLABEL_BCOLOR
                EditorMain.pnlID(i - 1).BackColor = EditorMain.ALARM_IDLABEL_BCOLOR

                btnAllStop.BackColor = EditorMain.ACTIVE_ASTOP_BCOLOR
                btnAllStop.ForeColor = EditorMain.ACTIVE_ASTOP_FCOLOR

                EditorMain.ScriptState = 0
                EditorMain.btnScrptStop.Text = EditorMain.BTN_SCRIPTSTOP_TTL()(EditorMain.ScriptState)
                EditorMain.ToolTip1.SetToolTip(EditorMain.btnScrptStop, EditorMain.BTN_SCRIPTSTOP_TOOLTIP()(EditorMain.ScriptState))

                Call EditorMain.IndicateIDLabel(i)

            End If

            ' Only the hovered label is highlighted. Its panel's colour is first saved in the
            ' single pnlBackColor field, so the matching MouseLeave can restore it.
            If sender.Equals(lblSelID(i - 1)) Then

                pnlBackColor = pnlSelID(i - 1).BackColor
                pnlSelID(i - 1).BackColor = Color.NavajoWhite
                lblSelID(i - 1).BackColor = Color.NavajoWhite

            End If
        Next
    End Sub
    '———————————————————————————————————————————————————————————
    Private Sub lblSelID1_MouseLeave(sender As Object, e As EventArgs) Handles lblSelID1.MouseLeave, lblSelID2.MouseLeave,
        lblSelID3.MouseLeave, lblSelID4.MouseLeave, lblSelID5.MouseLeave, lblSelID6.MouseLeave, lblSelID7.MouseLeave,
        lblSelID8.MouseLeave, lblSelID9.MouseLeave, lblSelID10.MouseLeave, lblSelID11.MouseLeave, lblSelID12.MouseLeave,
        lblSelID13.MouseLeave, lblSelID14.MouseLeave

        For i As Integer = 1 To 14
            ' Both the panel and the label are restored to the panel's saved colour. The label
            ' therefore ends with the panel's colour rather than its own earlier one.
            If sender.Equals(lblSelID(i - 1)) Then
                pnlSelID(i - 1).BackColor = pnlBackColor
                lblSelID(i - 1).BackColor = pnlBackColor
            End If
        Next

    End Sub
    '　PointDataGet ID
    '———————————————————————————————————————————————————————————
    Private Sub lblSelID1_MouseClick(sender As Object, e As MouseEventArgs) Handles lblSelID1.MouseClick, lblSelID2.MouseClick,
        lblSelID3.MouseClick, lblSelID4.MouseClick, lblSelID5.MouseClick, lblSelID6.MouseClick, lblSelID7.MouseClick,
        lblSelID8.MouseClick, lblSelID9.MouseClick, lblSelID10.MouseClick, lblSelID11.MouseClick, lblSelID12.MouseClick,
        lblSelID13.MouseClick, lblSelID14.MouseClick

        For i As Integer = 1 To 14

            If sender.Equals(lblSelID(i - 1)) Then

                ' The connection is re-checked before the toggle. An unsupported model (7 or 8)
                ' only raises a warning and can still be selected.
                Call EditorMain.CheckConnectID(i)
                If EditorMain.ConnectedID(i - 1) = 1 AndAlso
                    (EditorMain.ModelName(i - 1) = 7 Or
                    EditorMain.ModelName(i - 1) = 8) Then
                    Call EditorMain.MessageBx(String.Format(EditorMain.WRN_MSG_NO_SUPPORT_MS(), i.ToString),
                                                               EditorMain.TTL_WRN_MS_NOT_SUPPORT(), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If

                ' Selection happens only when the unit is currently unselected and connected;
                ' every other case deselects it. For example, SelIDf 0 with ConnectedID 0 stays 0,
                ' with a silver LED and the panel off.
                If SelIDf(i - 1) = 0 And EditorMain.ConnectedID(i - 1) = 1 Then
                    SelIDf(i - 1) = 1
                    pnlIDLED(i - 1).BackColor = Color.SteelBlue
                    Call PointPanelOn(i)
                Else
                    SelIDf(i - 1) = 0
                    pnlIDLED(i - 1).BackColor = Color.Silver
                    Call PointPanelOff(i)
                End If
            End If
        Next
    End Sub
    '―――――――――――――――――――――――――――――――――――――――――――――――――――――――――――――
    Public Sub PointPanelOff(ByVal ID As Integer)

        ' The point-count label is greyed, and read/write, the JOG group, the script label and the
        ' eight script buttons (indices 0 to 7) are disabled. PointPanelOn reverses each of these.
        lblNPt(ID - 1).ForeColor = Color.Gray

        btnRd(ID - 1).Enabled = False
        btnWr(ID - 1).Enabled = False

        gbxJOG(ID - 1).Enabled = False

        ' Script Set Button
        lblPDScript(ID - 1).Enabled = False
        For i As Integer = 0 To 7
            btnPDScript(ID - 1, i).Enabled = False
        Next

    End Sub
    '―――――――――――――――――――――――――――――――――――――――――――――――――――――――――――――
    Public Sub PointPanelOn(ByVal ID As Integer)

        lblNPt(ID - 1).ForeColor = Color.Black

        btnRd(ID - 1).Enabled = True
        btnWr(ID - 1).Enabled = True

        gbxJOG(ID - 1).Enabled = True

        ' Script Set Button
        lblPDScript(ID - 1).Enabled = True
        For i As Integer = 0 To 7
            btnPDScript(ID - 1, i).Enabled = True
        Next

    End Sub
    '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊
    Private Sub btnPosSet_Click(sender As Object, e As EventArgs) Handles btnPosSet.Click

        Dim i As Integer
        Dim PointCntr As Integer

        ' While IsReceiveMotorCont is true, the position set is refused before the cursor or any
        ' unit is touched.
        If EditorMain.IsReceiveMotorCont() Then
            Call EditorMain.MessageBx(EditorMain.CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE(),
                                      EditorMain.TTL_COM_PORT(), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        '
        Me.Cursor = Cursors.WaitCursor
        '
        PointCntr = CInt(nudPtNo.Value)
        ' NowPosDisp is called for each selected unit; the stored position is applied later by
        ' tmPSet_Tick.
        For i = 1 To 14
            If SelIDf(i - 1) = 1 Then
                Call EditorMain.NowPosDisp(i)
            End If
        Next
        ' The timer fires once after one monitor period, taken from nudMonitorTime, and the wait
        ' cursor stays until that tick.
        tmPSet.Interval = CInt(EditorMain.nudMonitorTime.Value)
        tmPSet.Enabled = True
    End Sub
    '*******************************************************************
    Private Sub tmPSet_Tick(sender As Object, e As EventArgs) Handles tmPSet.Tick

        Dim i As Integer

        For i = 1 To 14
            If SelIDf(i - 1) = 1 Then
                ' NPosTbl is written to grid column 1 and to PointData index 0 of the recorded
                ' line, and then that point is written to the unit. For a CsrTbl line of 3 this is
                ' grid row 2, PointData(i-1,2,0) and OnePointWrite(i,3).
                dgvPData(i - 1).Item(1, CsrTbl(i - 1, 0) - 1).Value = EditorMain.NPosTbl(i - 1)
                EditorMain.PointData(i - 1, CsrTbl(i - 1, 0) - 1, 0) = EditorMain.NPosTbl(i - 1)

                Call EditorMain.OnePointWrite(i, CsrTbl(i - 1, 0))
            End If
        Next

        ' Disabling the timer here makes each position set a one-shot.
        tmPSet.Enabled = False
        Me.Cursor = Cursors.Default

    End Sub
    '―――――――――――――――――――――――――――――――――――――――――――――――――――――
    ' Point Table number Check
    '―――――――――――――――――――――――――――――――――――――――――――――――――――――
    Private Sub nud_Leave(sender As Object, e As EventArgs) Handles nudPtNo.Leave

        ' The sender is used late-bound. An empty or lone "-" entry is replaced by the control's
        ' Minimum, both as text and as value.
        If sender.Text = "" Or sender.Text = "-" Then
            sender.Text = sender.Minimum.ToString
            sender.Value = Convert.ToDecimal(sender.Text)
        End If

    End Sub
    '―――――――――――――――――――――――――――――――――――――――――――――――――――――
    Private Sub nudSpeed_Leave(sender As Object, e As EventArgs)

        Dim Speed As Integer
        Dim i As Integer
        Dim SpdChk As Integer
        Dim MinSpeed As Integer
        Dim MaxSpeed As Integer
        Dim ID As Integer
        Dim ModeTmp As Integer

        ' The loop finds which unit's first or second JOG speed box raised the event. ID stays 0
        ' when neither matches, and the If then skips the check.
        ID = 0
        For i = 1 To 14
            If sender.Equals(nudPDJOGSpeed1(i - 1)) Then
                ID = i
                Speed = CInt(nudPDJOGSpeed1(i - 1).Value)
                Exit For
            ElseIf sender.Equals(nudPDJOGSpeed2(i - 1)) Then
                ID = i
                Speed = CInt(nudPDJOGSpeed2(i - 1).Value)
                Exit For
            End If
        Next
        ' Compare to Speed Limit of Motor
        If ID Then

            ModeTmp = EditorMain.CommonClass.SEED(ID - 1).FSet.MtrCtrlType.Mode

            ' Speed is re-read from the sender itself. SpeedCheck returns a negative result below
            ' the limit and a positive one above it, and the messages show MinSpeed or MaxSpeed as
            ' they stand after the call. The entered value is not changed; the user is only
            ' warned.
            Speed = Convert.ToInt32(sender.value)
            SpdChk = EditorMain.SpeedCheck(ID, Speed, MinSpeed, MaxSpeed)

            If SpdChk < 0 Then

                ' Motor control modes 1 and 2 get a different under-minimum message from the other
                ' modes.
                If ModeTmp = 2 Or ModeTmp = 1 Then
                    Call EditorMain.MessageBx(EditorMain.WRN_MSG_STP_SPD_UNDER_MIN() & "(" & MinSpeed.ToString & " " & EditorMain.uPPS___ & ")",
                                               EditorMain.TTL_WRN(), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    Call EditorMain.MessageBx(EditorMain.WRN_MSG_SPD_UNDER_MIN() & "(" & MinSpeed.ToString & " " & EditorMain.uPPS___ & ")",
                                               EditorMain.TTL_WRN(), MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            ElseIf SpdChk > 0 Then

                Call EditorMain.MessageBx(EditorMain.WRN_MSG_SPD_OVER_MAX() & "(" & MaxSpeed.ToString & " " & EditorMain.uPPS___ & ")",
                                           EditorMain.TTL_WRN(), MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        End If

    End Sub
    '*******************************************************************
    Private Sub btnRd_Click(sender As Object, e As EventArgs)

        Dim i As Integer
        Dim ret As Integer
        Dim blankBC As Color
        Dim blnMonitor As Boolean

        If EditorMain.IsReceiveMotorCont() Then
            Call EditorMain.MessageBx(EditorMain.CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE(),
                                      EditorMain.TTL_COM_PORT(), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' i is left at the unit whose read button raised the event.
        For i = 1 To 14
            If sender.Equals(btnRd(i - 1)) Then
                Exit For
            End If
        Next

        If EditorMain.ConnectedID(i - 1) Then

            ' The configuration is read only while no config flag bit is set for the unit; after
            ' a good read, the point-data bit is added.
            If EditorMain.ReadConfigFlag(i - 1) = 0 Then
                If EditorMain.ConfigRead(i, 0) >= 0 Then EditorMain.ReadConfigFlag(i - 1) = EditorMain.ReadConfigFlag(i - 1) Or ConfigReadFlag.PointData_conf
            End If
            '
            ret = EditorMain.IsScriptState(i)
            ' A read proceeds only when the script is halted or finished and the motor reports
            ' STOP_DONE; any other motor state returns silently.
            If ret = ScriptState.Halt Or ret = ScriptState.Finish Then
                ret = EditorMain.IsMotorState(i, 0)
                If ret = MtrStateDefine.STOP_DONE Then

                    PointReadConf.ID = i
                    blankBC = btnRd(i - 1).BackColor
                    ' The button colour and the monitor flag are captured before the dialog, so
                    ' the restore below works even when the dialog is cancelled.
                    blnMonitor = EditorMain.MonitorStop

                    If PointReadConf.ShowDialog = Windows.Forms.DialogResult.OK Then

                        blankBC = btnRd(i - 1).BackColor
                        btnRd(i - 1).BackColor = Color.Gold
                        btnRd(i - 1).Enabled = False
                        Me.Cursor = Cursors.WaitCursor
                        blnMonitor = EditorMain.MonitorStop
                        ' Monitoring is paused for the read. If a monitor option is on and
                        ' monitoring was running, the UI thread sleeps one monitor interval before
                        ' the port is discarded and AllPointRead runs.
                        EditorMain.MonitorStop = True
                        If EditorMain.cbxPrgStatus.Checked Or
                            EditorMain.cbxMonitorON.Checked Or
                            EditorMain.cbxIOMonitor.Checked Then
                            If blnMonitor = False Then
                                Thread.Sleep(CInt(EditorMain.nudMonitorTime.Value))
                            End If
                        End If
                        pgbPointData.Visible = True
                        Call EditorMain.CANPortDiscared()
                        ret = EditorMain.AllPointRead(i)
                        ' A zero return means the read succeeded. The stored original data is
                        ' renewed, the grid is rebuilt, and PointModifyFlag becomes 0 when
                        ' CompPointData reports a match and 1 otherwise.
                        If ret = 0 Then

                            Call EditorMain.RenewOrgPointData(i)

                            Call OneIDPointDisp(i)

                            If CompPointData(i) Then
                                EditorMain.PointModifyFlag(i - 1) = 0
                            Else
                                EditorMain.PointModifyFlag(i - 1) = 1
                            End If
                            ' The panel gets the match colour only when the read succeeded.
                            pnlID(i - 1).BackColor = EditorMain.DefineClass.MatchColor

                        End If
                        ' The progress bar is hidden whether the read succeeded or failed.
                        pgbPointData.Visible = False

                    End If
                    '
                    EditorMain.MonitorStop = blnMonitor
                    btnRd(i - 1).BackColor = blankBC
                    btnRd(i - 1).Enabled = True

                    Me.Cursor = Cursors.Default

                End If

            Else
                ' Script states 1 and 2 give the script-access warning; any other state is
                ' reported as a CAN error.
                If ret = 1 Or ret = 2 Then

                    Call EditorMain.MessageBx(EditorMain.WRN_MSG_SCRP_ACSS(), EditorMain.TTL_WRN(),
                                              MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    Call EditorMain.MessageBx(EditorMain.WRN_MSG_CAN_ERROR(), EditorMain.TTL_WRN(),
                                               MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                End If
            End If

        End If

    End Sub
End Class
