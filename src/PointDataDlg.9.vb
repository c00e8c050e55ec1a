' Implements the point-data dialog's actions across up to 14 controllers, indexed by ID 1 to 14
' and stored at array slot ID-1: writing or verifying all point data, reading it all back, locking
' the main window during transfers, scrolling the per-controller grids together, and moving axes
' to a point with an optional continuous run. Write and read share one order of steps: refuse when
' a controller is busy, force EditorMain.MonitorStop on and restore the saved value at the end,
' transfer each ID, then recolour its pnlID panel. The two scroll handlers share AllPdtScrollBusy
' and IndicateTopLine so that grid moves made in code are not echoed. Continuous point-go hands
' each started ID to its tmContPGO timer, which keeps the current point number in its Tag and
' stops at EPoint_no.
Option Explicit On

Imports NumericUpDownNoHw
Partial Public Class PointDataDlg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Members take consecutive values from 0 in declaration order, so inserting or reordering a
    ''' member changes the number of every member after it.
    ''' </summary>
    Enum STR_NO
        BTN_RD_PT
        BTN_RD_PT_CAPTION
        BTN_WR_PT
        BTN_WR_PT_CAPTION
        JOG_LABEL
        JOG_LBL_FONT_SZ
        POS_LABEL
        NPOS_LABEL_CAPTION
        BTN_RESET
        BTN_RESET_CAPTION
        TPOS_LABEL
        NUD_TPOS_CAPTION
        BTN_GO
        BTN_GO_CAPTION
        BTN_JOG_M
        BTN_JOG_M_CAPTION
        BTN_JOG_P
        BTN_JOG_P_CAPTION
        JOG_BTN_FONT_SZ
        JOG_STEP_CAPTION
        JOG_STEP_UNIT
        SEL_SPEED_CAPTION
        JOG_SPEED_CAPTION
        JOG_SPEED_UNIT
        BTN_TEACH_CAPTION
        SCRIPT_LABEL
        SCRIPT_BUTTON_CAPTION1
        SCRIPT_BUTTON_CAPTION2
        ID_LABEL
        F_VER_LABEL
        F_VER_LABEL_CAPTION
        MASTER_LABEL
        MASTER_CAPTION
        COL_NO_NAME
        COL_NO_TTL
        COL_POS_NAME
        COL_POS_TTL
        COL_TM_NAME
        COL_TM_TTL
    End Enum

    ''' <summary>
    ''' Runs the checks in a fixed order before anything is sent: the motor-control guard, the
    ''' password, busy controllers, program locks, blank point tables, then a final confirmation.
    ''' After that it writes or only verifies each selected, unlocked controller. Once MonitorStop
    ''' has been saved, every exit passes through AllWrite_End_label so the saved value is put back.
    ''' </summary>
    Private Sub btnAllWrite_Click(sender As Object, e As EventArgs) Handles btnAllWrite.Click

        Dim indexf As Integer
        Dim IDf As Integer

        Dim IsSelected As Integer

        Dim WriteOK As Integer
        Dim VerifyRet As Integer

        Dim message As String
        Dim title As String

        Dim prewcolor As Color

        Dim MotStop As Boolean

        Dim WriteIDs() As Integer

        Dim wri As Integer
        Dim ErrIDStr As String


        Dim LockReturn() As Integer

        Dim MsgStr As String
        Dim SelNo As Integer
        Dim chk1 As Integer
        Dim chk2 As Integer

        ' This exit comes before MonitorStop is saved, so there is nothing to restore and a plain
        ' Exit Sub is enough.
        If EditorMain.IsReceiveMotorCont Then

            EditorMain.MessageBx(EditorMain.CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE,
                                 EditorMain.TTL_COM_PORT, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Exit Sub
        End If

        ' PasswordResult is cleared before the prompt. Any result other than OK ends the click
        ' before the monitor is touched.
        EditorMain.PasswordResult = False
        If EditorMain.ConfigPassword(2, 3) <> DialogResult.OK Then
            Exit Sub
        End If

        ' The previous stop state is kept in MotStop, and the monitor is then forced to stop for
        ' the whole operation.
        MotStop = EditorMain.MonitorStop
        EditorMain.MonitorStop = True

        ' The code pauses for one monitor interval only when some monitor is switched on and was
        ' not already stopped. This gives a cycle that is already running time to end before this
        ' method starts its own traffic.
        If EditorMain.cbxPrgStatus.Checked Or EditorMain.cbxMonitorON.Checked Or EditorMain.cbxIOMonitor.Checked Then
            If Not MotStop Then
                Threading.Thread.Sleep(CInt(EditorMain.nudMonitorTime.Value))
            End If
        End If

        SelNo = 0
        wri = 0
        ErrIDStr = "ID"
        ' Counts the selected IDs and collects the ones whose script state is 1 or 2, or whose
        ' MTStTbl entry is 1. For example, if IDs 2 and 5 are busy, ErrIDStr becomes "ID2, 5".
        For IDf = 1 To 14
            If SelIDf(IDf - 1) <> 0 Then
                SelNo += 1
                IsSelected = EditorMain.IsScriptState(IDf)
                If (IsSelected = 1) Or (IsSelected = 2) Or (EditorMain.MTStTbl(IDf - 1) = 1) Then
                    wri += 1

                    ReDim Preserve WriteIDs(wri - 1)
                    WriteIDs(wri - 1) = IDf
                    If wri > 1 Then
                        ErrIDStr &= ", " & IDf.ToString
                    Else
                        ErrIDStr &= IDf.ToString
                    End If
                End If
            End If
        Next

        ' With nothing selected, the method warns and leaves through the label so the monitor
        ' state is restored.
        If SelNo = 0 Then
            MessageBox.Show(EditorMain.WRN_MSG_NO_SELECTED_ID, EditorMain.TTL_POINT_DATA_ALL_WRITE, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            GoTo AllWrite_End_label
        End If

        ' A single busy controller blocks the whole write. The OK/Cancel result is not read, so
        ' both buttons end the operation.
        If wri > 0 Then
            MessageBox.Show(EditorMain.WRN_MSG_SCRP_MOTR_RUN & vbCrLf & vbCrLf & ErrIDStr, EditorMain.TTL_POINT_DATA_ALL_WRITE, MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)
            GoTo AllWrite_End_label
        End If

        ' ============================ Program Lock Judgment -  Make program waiting command =================================
        ReDim Preserve LockReturn(13)
        ' LockReturn keeps one flag per ID. A 1 marks a controller reported as locked, and the
        ' write loop skips that controller.
        Array.Clear(LockReturn, 0, 14)
        ErrIDStr = "ID"
        wri = 0
        For IDf = 1 To 14

            If SelIDf(IDf - 1) <> 0 Then
                ' Configuration is read at most once per controller. Bit 0 of ReadConfigFlag is
                ' set only when ConfigRead returns a value that is not negative, so later clicks
                ' skip the read.
                If EditorMain.ReadConfigFlag(IDf - 1) = 0 Then
                    If EditorMain.ConfigRead(IDf, 0) >= 0 Then EditorMain.ReadConfigFlag(IDf - 1) = EditorMain.ReadConfigFlag(IDf - 1) Or 1
                End If
            End If

            If SelIDf(IDf - 1) <> 0 Then

                ' A return of 0 from LockComSend is treated as "locked" for this ID.
                IsSelected = EditorMain.LockComSend(IDf, 2, 2, 0)
                If IsSelected = 0 Then
                    wri += 1

                    LockReturn(IDf - 1) = 1
                    If wri > 1 Then
                        ErrIDStr &= ", " & IDf.ToString
                    Else
                        ErrIDStr &= IDf.ToString
                    End If
                End If
            End If
        Next

        ' If every selected ID is locked, the write is abandoned. If only some are locked, the
        ' user can go on and the write loop skips the locked IDs. For example, with SelNo 3 and
        ' wri 1, an OK/Cancel box names that one ID.
        If wri = SelNo Then
            EditorMain.MessageBx(EditorMain.CNF_MSG_PRG_LOCKED, EditorMain.TTL_POINT_DATA_ALL_WRITE, MessageBoxButtons.OK, MessageBoxIcon.Warning)

            GoTo AllWrite_End_label
        ElseIf ((wri > 0) And (wri < SelNo)) Then
            MsgStr = String.Format(EditorMain.CNF_MSG_PRG_PART_LOCKED, ErrIDStr)   ' Ver1_001 
            If EditorMain.MessageBx(MsgStr, EditorMain.TTL_POINT_DATA_ALL_WRITE, MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) = DialogResult.Cancel Then
                GoTo AllWrite_End_label
            End If
        End If

        ErrIDStr = "ID"
        wri = 0
        For IDf = 1 To 14
            If SelIDf(IDf - 1) <> 0 Then

                ' The scan stops at the first point with either field nonzero. A controller
                ' counts as blank only when the last point examined has both fields zero.
                For indexf = 1 To EditorMain.DefineClass.MaxPoint
                    chk1 = EditorMain.PointData(IDf - 1, indexf - 1, 0)
                    chk2 = EditorMain.PointData(IDf - 1, indexf - 1, 1)
                    If (chk1 <> 0) Or (chk2 <> 0) Then
                        Exit For
                    End If
                Next

                ' Example: if the first point is (0,0) and the second is (100,0), the scan stops
                ' with chk1 = 100 and the controller is not listed as blank.
                If chk1 = 0 And chk2 = 0 Then

                    wri += 1

                    If wri > 1 Then
                        ErrIDStr &= ", " & IDf.ToString
                    Else
                        ErrIDStr &= IDf.ToString
                    End If
                End If
            End If
        Next

        ' Blank controllers are only a warning. OK writes them anyway and Cancel stops the whole
        ' operation.
        If wri > 0 Then
            MsgStr = String.Format(EditorMain.CNF_MSG_PART_BLANK_POINT, ErrIDStr)
            If EditorMain.MessageBx(MsgStr, EditorMain.TTL_POINT_DATA_ALL_WRITE, MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) = DialogResult.Cancel Then
                GoTo AllWrite_End_label
            End If
        End If

        ' The shared confirmation form is set up through its fields before ShowDialog, and only OK
        ' goes on to the transfer.
        PointWriteConf.message = EditorMain.CNF_MSG_WRITE_DATA
        PointWriteConf.title = EditorMain.TTL_POINT_DATA_WRITE
        PointWriteConf.ID = 0
        If PointWriteConf.ShowDialog() = DialogResult.OK Then

            ' WriteIDs is rebuilt from the selection, leaving out model codes 7 and 8. Each ReDim
            ' Preserve sets the length to wri, so the array ends up holding exactly the IDs that
            ' qualify.
            wri = 0
            For IDf = 1 To 14
                If (SelIDf(IDf - 1) <> 0) And (EditorMain.ModelName(IDf - 1) <> 7) And (EditorMain.ModelName(IDf - 1) <> 8) Then
                    wri += 1
                    ReDim Preserve WriteIDs(wri - 1)
                    WriteIDs(wri - 1) = IDf
                End If
            Next
            If wri = 0 Then GoTo AllWrite_End_label

            ' The button's colour is saved and then set to gold, and the main window and dialog
            ' controls are disabled until every ID has been handled.
            prewcolor = btnAllWrite.BackColor
            btnAllWrite.BackColor = Color.Gold

            AllPanelEnable(False)

            Me.Cursor = Cursors.WaitCursor

            For wri = 0 To WriteIDs.Length - 1

                IDf = WriteIDs(wri)

                ' Locked IDs are skipped entirely, so their panel colour and PointModifyFlag stay
                ' as they were.
                If LockReturn(IDf - 1) = 0 Then
                    pgbPointData.Visible = True
                    ' CANPortDiscared is called before each controller's transfer, the same order
                    ' PointGoSend uses before CANPortWrite.
                    EditorMain.CANPortDiscared()

                    ' When PWVerifySel is set, no write happens and only the verification below
                    ' runs. When AllPointWrite returns 0, the original-data copy is refreshed and
                    ' compared before the ID is marked as unmodified.
                    If Not EditorMain.PWVerifySel Then
                        EditorMain.tssCANStatus.Text = EditorMain.TSS_WRITEING
                        WriteOK = EditorMain.AllPointWrite(IDf)
                        If WriteOK = 0 Then
                            EditorMain.RenewOrgPointData(IDf)
                            CompPointData(IDf)
                            EditorMain.PointModifyFlag(IDf - 1) = 0
                            pnlID(IDf - 1).BackColor = EditorMain.DefineClass.MatchColor
                        Else
                            EditorMain.PointModifyFlag(IDf - 1) = 1
                            pnlID(IDf - 1).BackColor = Color.White
                        End If
                    End If


                    EditorMain.tssCANStatus.Text = EditorMain.TSS_COMPLETE_TO_WRITE()

                    If EditorMain.PWVerifySel Or EditorMain.PWVerifyFlag Then
                        EditorMain.tssCANStatus.Text = EditorMain.TSS_VERIFYING
                        VerifyRet = PointVerify(IDf)
                        EditorMain.tssCANStatus.Text = EditorMain.TSS_COMPLETE_TO_VRIFY()
                    End If

                    pgbPointData.Visible = False

                    ' When verification ran, the final panel colour and modify flag follow
                    ' PointVerify's result (0 when every point matched), overriding what was set
                    ' from the write result.
                    If EditorMain.PWVerifySel Or EditorMain.PWVerifyFlag Then
                        If VerifyRet <> 0 Then
                            EditorMain.PointModifyFlag(IDf - 1) = 1
                            pnlID(IDf - 1).BackColor = Color.White
                        Else
                            EditorMain.PointModifyFlag(IDf - 1) = 0
                            pnlID(IDf - 1).BackColor = EditorMain.DefineClass.MatchColor
                        End If
                    End If

                End If
            Next

            ' After every ID has been handled, the method waits WAIT_AFTER_DATA_WRITE before the
            ' monitor is allowed to run again.
            System.Threading.Thread.Sleep(EditorMain.WAIT_AFTER_DATA_WRITE)

            ' The same restore happens again at the label, so leaving from here sets the same
            ' value twice.
            EditorMain.MonitorStop = MotStop

            ' ErrIDStr now lists the IDs that were handled, without the "ID" prefix. A ", "
            ' separator follows each entry except the last entry of WriteIDs.
            ErrIDStr = ""

            For wri = 0 To WriteIDs.Length - 1

                IDf = WriteIDs(wri)

                If LockReturn(IDf - 1) = 0 Then

                    If wri = WriteIDs.Length - 1 Then
                        ErrIDStr &= IDf.ToString
                    Else
                        ErrIDStr &= IDf.ToString & ", "
                    End If
                End If
            Next

            btnAllWrite.BackColor = prewcolor

            AllPanelEnable(True)

            ' IDf still holds the last ID from the loop above, so focus goes to that controller's
            ' grid.
            Me.ActiveControl = dgvPData(IDf - 1)

            ' The message depends on the two flags. With neither flag set, it reports a completed
            ' write. With only PWVerifyFlag set, it reports a write plus verify. Whenever
            ' PWVerifySel is set, it reports a verify only, whatever PWVerifyFlag holds.
            If Not EditorMain.PWVerifySel And Not EditorMain.PWVerifyFlag Then
                message = String.Format(EditorMain.CNF_MSG_COMPLTE_POINT_DATA_WRITE, ErrIDStr)
                title = EditorMain.TTL_MSG_COMPLTE_POINT_DATA_WRITE
            ElseIf Not EditorMain.PWVerifySel And EditorMain.PWVerifyFlag Then
                message = String.Format(EditorMain.CNF_MSG_COMPLTE_POINT_DATA_WRITE_VERIFY, ErrIDStr)
                title = EditorMain.TTL_MSG_COMPLTE_POINT_DATA_WRITE_VERIFY
            Else
                message = String.Format(EditorMain.CNF_MSG_COMPLTE_POINT_DATA_VERIFY, ErrIDStr)
                title = EditorMain.TTL_MSG_COMPLTE_POINT_DATA_VERIFY
            End If

            EditorMain.MessageBx(message, title, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Cursor = Cursors.Default

        End If

' This is the shared exit point, and it puts back the monitor stop state saved at the start.
AllWrite_End_label:
        EditorMain.MonitorStop = MotStop

    End Sub

    ''' <summary>
    ''' Uses the same motor-control guard and busy-controller check as the write, but asks for no
    ''' password and checks neither locks nor blank data. The monitor is stopped only after the
    ''' confirmation dialog, so the early exits have nothing to restore.
    ''' </summary>
    Private Sub btnAllRead_Click(sender As Object, e As EventArgs) Handles btnAllRead.Click

        Dim IDf As Integer
        Dim SelNo As Integer

        Dim ReadOK As Integer
        Dim prewcolor As Color

        Dim OrgMotStop As Boolean

        Dim RdNo As Integer
        Dim rtc As Integer
        Dim ReadIDs() As Integer
        Dim ReadDone(13) As Boolean

        Dim ErrIDStr As String

        If EditorMain.IsReceiveMotorCont Then

            EditorMain.MessageBx(EditorMain.CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE,
                                 EditorMain.TTL_COM_PORT, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Exit Sub
        End If

        'Loop for getting selected controller number
        SelNo = 0
        RdNo = 0
        ErrIDStr = "ID"

        For IDf = 1 To 14

            '' Added 2019-11-19 Maybe not necessary ============
            If SelIDf(IDf - 1) <> 0 Then

                If EditorMain.ReadConfigFlag(IDf - 1) = 0 Then
                    If EditorMain.ConfigRead(IDf, 0) >= 0 Then EditorMain.ReadConfigFlag(IDf - 1) = EditorMain.ReadConfigFlag(IDf - 1) Or 1
                End If
            End If
            ' A controller counts as busy under the same rule as in the write path: script state 1
            ' or 2, or an MTStTbl entry of 1.
            If SelIDf(IDf - 1) <> 0 Then

                SelNo += 1
                rtc = EditorMain.IsScriptState(IDf)

                If rtc = 1 Or rtc = 2 Or EditorMain.MTStTbl(IDf - 1) = 1 Then  ' SEED Script is running

                    RdNo += 1
                    ReDim Preserve ReadIDs(RdNo - 1)
                    ReadIDs(RdNo - 1) = IDf
                    If RdNo > 1 Then
                        ErrIDStr &= ", " & IDf.ToString
                    Else
                        ErrIDStr &= IDf.ToString
                    End If
                End If
            End If
        Next

        ' This exit also comes before MonitorStop is changed.
        If SelNo = 0 Then

            EditorMain.MessageBx(EditorMain.WRN_MSG_NO_SELECTED_ID, EditorMain.TTL_POINT_DATA_ALL_READ, MessageBoxButtons.OK, MessageBoxIcon.Warning) ' Ver8_13 UPDATE

            Exit Sub
        End If

        If RdNo > 0 Then
            MessageBox.Show(EditorMain.WRN_MSG_SCRP_MOTR_RUN & vbCrLf & vbCrLf & ErrIDStr, EditorMain.TTL_POINT_DATA_ALL_READ, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If


        'Loop for all controller read
        PointReadConf.ID = 0
        ' ReadIDs is rebuilt after confirmation, leaving out model codes 7 and 8. If no ID
        ' qualifies, the method returns before any control is disabled.
        If PointReadConf.ShowDialog = DialogResult.OK Then
            RdNo = 0
            For IDf = 1 To 14
                If (SelIDf(IDf - 1) <> 0) And (EditorMain.ModelName(IDf - 1) <> 7) And (EditorMain.ModelName(IDf - 1) <> 8) Then
                    RdNo += 1
                    ReDim Preserve ReadIDs(RdNo - 1)
                    ReadIDs(RdNo - 1) = IDf
                End If
            Next
            If RdNo = 0 Then Exit Sub

            prewcolor = btnAllRead.BackColor
            btnAllRead.BackColor = Color.Gold

            AllPanelEnable(False)
            Me.Cursor = Cursors.WaitCursor


            ' The monitor is stopped just for the read loop and restored as soon as the loop ends,
            ' before the panels are recoloured.
            OrgMotStop = EditorMain.MonitorStop

            EditorMain.MonitorStop = True

            If EditorMain.cbxPrgStatus.Checked Or EditorMain.cbxMonitorON.Checked Or EditorMain.cbxIOMonitor.Checked Then
                If Not OrgMotStop Then
                    Threading.Thread.Sleep(CInt(EditorMain.nudMonitorTime.Value))
                End If
            End If

            'Loop fof confirmed select controller read
            For RdNo = 0 To ReadIDs.Length - 1

                IDf = ReadIDs(RdNo)
                ' Only controllers with ConnectedID = 1 are read. The others keep their data and
                ' are shown as not matched below.
                If EditorMain.ConnectedID(IDf - 1) = 1 Then

                    pgbPointData.Visible = True
                    EditorMain.CANPortDiscared()

                    ' When AllPointRead returns 0, the original-data copy is refreshed and the
                    ' grid is redrawn before CompPointData decides the modify flag. A read that
                    ' fails leaves ReadDone False and the flag unchanged.
                    ReadOK = EditorMain.AllPointRead(IDf)
                    If ReadOK = 0 Then
                        ReadDone(IDf - 1) = True
                        EditorMain.RenewOrgPointData(IDf)
                        OneIDPointDisp(IDf)
                        If CompPointData(IDf) Then
                            EditorMain.PointModifyFlag(IDf - 1) = 0

                        Else
                            EditorMain.PointModifyFlag(IDf - 1) = 1
                        End If

                    End If
                    pgbPointData.Visible = False
                End If

            Next

            EditorMain.MonitorStop = OrgMotStop

            For RdNo = 0 To ReadIDs.Length - 1

                IDf = ReadIDs(RdNo)

                ' A listed panel gets the match colour only when its read succeeded.
                If ReadDone(IDf - 1) Then
                    pnlID(IDf - 1).BackColor = EditorMain.DefineClass.MatchColor
                Else
                    pnlID(IDf - 1).BackColor = Color.White
                End If

            Next

            AllPanelEnable(True)
            btnAllRead.BackColor = prewcolor
            Me.Cursor = Cursors.Default
            ' As in the write path, focus moves to the grid of the last ID in ReadIDs.
            Me.ActiveControl = dgvPData(IDf - 1)
        End If
    End Sub

    ''' <summary>
    ''' False disables the main window's connection, ID, input, motor and monitor controls, together
    ''' with this dialog's action buttons and jog panel. True enables the main window controls
    ''' again. The dialog's own buttons come back only when both COMEnable and CANEnable are True,
    ''' so with either port unavailable they stay disabled.
    ''' </summary>
    Public Sub AllPanelEnable(mode As Boolean)

        Dim indexf As Integer

        If mode Then
            EditorMain.btnCANConnect.Enabled = True

            For indexf = 1 To 14
                EditorMain.pnlID(indexf - 1).Enabled = True
            Next

            EditorMain.btnRegRef.Enabled = True

            EditorMain.gbxDataInput.Enabled = True
            EditorMain.gbxAction.Enabled = True
            EditorMain.gbxProgramStatus.Enabled = True
            EditorMain.btnMotorOn.Enabled = True
            EditorMain.btnMotorOff.Enabled = True
            EditorMain.btnErrorReset.Enabled = True
            EditorMain.gbxMonitor.Enabled = True
            EditorMain.gbxIO.Enabled = True

            If EditorMain.COMEnable And EditorMain.CANEnable Then
                btnPointGo.Enabled = True
                btnNext.Enabled = True
                btnPosSet.Enabled = True
                btnAllWrite.Enabled = True
                btnAllRead.Enabled = True
                pnlPDJog.Enabled = True
            End If
        Else
            EditorMain.btnCANConnect.Enabled = False

            For indexf = 1 To 14
                EditorMain.pnlID(indexf - 1).Enabled = False
            Next

            EditorMain.btnRegRef.Enabled = False
            EditorMain.gbxDataInput.Enabled = False
            EditorMain.gbxAction.Enabled = False
            EditorMain.gbxProgramStatus.Enabled = False
            EditorMain.btnMotorOn.Enabled = False
            EditorMain.btnMotorOff.Enabled = False
            EditorMain.btnErrorReset.Enabled = False
            EditorMain.gbxMonitor.Enabled = False
            EditorMain.gbxIO.Enabled = False

            btnPointGo.Enabled = False
            btnNext.Enabled = False
            btnPosSet.Enabled = False
            btnAllWrite.Enabled = False
            btnAllRead.Enabled = False
            pnlPDJog.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' ShiftKyDown is True while Escape is held and False again on release. dgvPData_Scroll reads
    ''' it to decide whether all grids scroll together.
    ''' </summary>
    Private Sub dgvPdata_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            ShiftKyDown = True

        End If
    End Sub

    Private Sub dgvPdata_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp

        If e.KeyCode = Keys.Escape Then
            ShiftKyDown = False

        End If
    End Sub

    ''' <summary>
    ''' There is no Handles clause, so this runs only for grids it is attached to with AddHandler.
    ''' AllPdtScrollBusy blocks re-entry, because setting FirstDisplayedScrollingRowIndex on the
    ''' other grids can raise their own Scroll events.
    ''' </summary>
    Private Sub dgvPData_Scroll(sender As Object, e As ScrollEventArgs)

        Dim indexf As Integer
        Dim selno As Integer

        Dim Differ As Integer
        Dim TpLine As Integer
        Dim ScrollPdst As Integer
        If AllPdtScrollBusy = False Then

            AllPdtScrollBusy = True

            selno = 0
            ' selno becomes the sender's ID from 1 to 14, or stays 0 if the sender is not one of
            ' the grids.
            For indexf = 1 To 14
                If sender.Equals(dgvPData(indexf - 1)) Then
                    selno = indexf
                    Exit For
                End If
            Next

            If ShiftKyDown Then
                If selno <> 0 Then
                    ' Differ is how far the sender has moved since its last recorded top line.
                    ' Example: a recorded 10 and a current 13 give 3, so a grid at row 5 moves to
                    ' 8. With MaxPoint 100 and DGV_DISP_LINES 20, a target of 95 is clamped to 80.
                    Differ = CInt(dgvPData(selno - 1).FirstDisplayedScrollingRowIndex - IndicateTopLine(selno - 1))
                    For indexf = 1 To 14

                        If indexf <> selno Then
                            TpLine = CInt(dgvPData(indexf - 1).FirstDisplayedScrollingRowIndex + Differ)
                            If TpLine < 0 Then
                                TpLine = 0
                            ElseIf (TpLine + DGV_DISP_LINES) > EditorMain.DefineClass.MaxPoint Then
                                TpLine = EditorMain.DefineClass.MaxPoint - DGV_DISP_LINES
                            End If

                            dgvPData(indexf - 1).FirstDisplayedScrollingRowIndex = TpLine
                        End If
                        ' The top line of every grid, the sender included, is recorded so that the
                        ' next Differ is measured from these positions.
                        IndicateTopLine(indexf - 1) = dgvPData(indexf - 1).FirstDisplayedScrollingRowIndex
                    Next

                End If
            Else
                ' indexf still holds the sender's number because the search loop used Exit For, so
                ' only the sender's top line is recorded.
                If selno <> 0 Then
                    IndicateTopLine(indexf - 1) = dgvPData(indexf - 1).FirstDisplayedScrollingRowIndex
                End If
            End If
            AllPdtScrollBusy = False

            ' The shared scroll bar follows the grid in CurDGVSel(0), and its Value is one greater
            ' than that grid's top row index. For example, top row 12 gives Value 13.
            ScrollPdst = dgvPData(CurDGVSel(0) - 1).FirstDisplayedScrollingRowIndex
            vsbAllPoint.Value = ScrollPdst + 1

        End If
    End Sub

    Private Sub ファイルFToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ファイルFToolStripMenuItem.Click
        ' Validate runs validation for the control that last had focus, so an edit in progress is
        ' checked when this menu item is clicked.
        Me.Validate()
    End Sub

    ''' <summary>
    ''' Toggles the end-point mode. BtnEndFlag, the button colour and whether nudEndPtNo is enabled
    ''' always change together, and btnPointGo reads BtnEndFlag to choose a continuous run.
    ''' </summary>
    Private Sub btnEnd_Click(sender As Object, e As EventArgs) Handles btnEnd.Click
        If BtnEndFlag Then
            BtnEndFlag = False
            btnEnd.BackColor = BTN_POINT_END_DISABLE_COLOR

            nudEndPtNo.Enabled = False

        Else
            BtnEndFlag = True
            btnEnd.BackColor = BTN_POINT_END_ENABLE_COLOR
            nudEndPtNo.Enabled = True
        End If
    End Sub

    '―――――――――――――――――――――――――――――――――――――――――――――――――――――
    ' ポイントGO : 選択されている ID で nudPtNo のポイントへ移動
    '   ﾊﾟｿｺﾝ実行 : パソコンのポイントデータ位置へ絶対位置移動 (PTP)
    '   それ以外   : SEED内のポイントデータでポイントGO (0x5D)
    '   終了ポイント有効時は tmContPGO で終了ポイントまで連続実行
    '―――――――――――――――――――――――――――――――――――――――――――――――――――――
    Private Sub btnPointGo_Click(sender As Object, e As EventArgs) Handles btnPointGo.Click

        Dim ID As Integer
        Dim SelNo As Integer = 0
        ' A continuous run needs both the global ContinuousPointGO setting and the end-point
        ' button to be on.
        Dim ContGo As Boolean = EditorMain.ContinuousPointGO And BtnEndFlag

        If EditorMain.IsReceiveMotorCont() Then
            EditorMain.MessageBx(EditorMain.CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE, EditorMain.TTL_COM_PORT, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' The start point must lie between 1 and MaxPoint. The message is formatted with those two
        ' limits.
        If nudPtNo.Value < 1 Or nudPtNo.Value > EditorMain.DefineClass.MaxPoint Then
            EditorMain.MessageBx(String.Format(EditorMain.WRN_MSG_BTNPTGO_PNO, 1, EditorMain.DefineClass.MaxPoint), EditorMain.TTL_WRN_ASSIGN_POINT_NO, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        For ID = 1 To 14
            ' Only entries exactly equal to 1 count here, while the write and read paths accept
            ' any value other than 0.
            If SelIDf(ID - 1) = 1 Then SelNo += 1
        Next
        If SelNo = 0 Then
            EditorMain.MessageBx(EditorMain.CNF_MSG_NOT_SELECTED_ID, EditorMain.TTL_POINT_GO, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If ContGo Then
            ' The end point must be strictly greater than the start. With PC execution enabled,
            ' the user must also confirm with OK.
            If nudEndPtNo.Value <= nudPtNo.Value Then
                EditorMain.MessageBx(EditorMain.ERR_MSG_END_POINT, EditorMain.TTL_CONT_POINT_GO, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            If ckbPCExecute.Checked AndAlso EditorMain.MessageBx(EditorMain.CNF_MSG_ON_BOARD_OFF, EditorMain.TTL_CONT_POINT_GO, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then
                Exit Sub
            End If
            ' EPoint_no is one shared end point used by every ID's timer.
            EPoint_no = CInt(nudEndPtNo.Value)
        End If

        If ConfirmMotorOffToOn() <> DialogResult.OK Then Exit Sub

        For ID = 1 To 14
            If SelIDf(ID - 1) = 1 AndAlso EditorMain.ConnectedID(ID - 1) = 1 Then
                ' A timer starts only for IDs whose command was sent with result 0. Its Tag holds
                ' the current point and it polls at the monitor interval.
                If PointGoSend(ID, CInt(nudPtNo.Value)) = 0 AndAlso ContGo Then
                    ' 実行中のポイント番号は各 ID のタイマーの Tag に持つ
                    tmContPGO(ID - 1).Tag = CInt(nudPtNo.Value)
                    tmContPGO(ID - 1).Interval = CInt(EditorMain.nudMonitorTime.Value)
                    tmContPGO(ID - 1).Enabled = True
                End If
            End If
        Next

    End Sub
    '―――――――――――――――――――――――――――――――――――――――――――――――――――――
    ' NEXT : ポイント番号を +1 し、ポイントGO
    '―――――――――――――――――――――――――――――――――――――――――――――――――――――
    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click

        ' Both MaxPoint and the control's Maximum are checked before the increment, because
        ' setting a NumericUpDown Value above Maximum throws. The click is then passed to
        ' btnPointGo_Click so all of its checks apply.
        If nudPtNo.Value + 1 > EditorMain.DefineClass.MaxPoint Or nudPtNo.Value + 1 > nudPtNo.Maximum Then
            EditorMain.MessageBx(String.Format(EditorMain.WRN_MSG_BTNNEXT_PNO, 1, EditorMain.DefineClass.MaxPoint), EditorMain.TTL_WRN_ASSIGN_POINT_NO, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        nudPtNo.Value += 1
        Call btnPointGo_Click(sender, e)

    End Sub
    '―――――――――――――――――――――――――――――――――――――――――――――――――――――
    ' 連続ポイントGO : 移動が終わったら次のポイントへ、終了ポイントで停止
    '―――――――――――――――――――――――――――――――――――――――――――――――――――――
    Private Sub tmContPGO_Tick(sender As Object, e As EventArgs)

        Dim ID As Integer

        ' The ID is found from the timer that raised the event. The timer is stopped while this
        ' tick decides whether to re-arm it.
        For ID = 1 To 14
            If sender.Equals(tmContPGO(ID - 1)) Then Exit For
        Next
        tmContPGO(ID - 1).Enabled = False
        ' When the state is MOTOR_ON, the timer is re-armed and nothing is sent. Any other nonzero
        ' state ends the run. Only state 0 moves on to the next point.
        Dim St As Integer = EditorMain.IsMotorState(ID, 0)
        If St = Define.MotorState.MOTOR_ON Then
            tmContPGO(ID - 1).Enabled = True
            Exit Sub
        ElseIf St <> 0 Then
            ' CAN エラー・モータ異常：連続ポイントGO をやめる
            PointGoTbl(ID) = 0
            Exit Sub
        End If
        ' Example: start 3 and end 5 send points 4 and 5 on later ticks. Tag 6 is beyond
        ' EPoint_no, so PointGoTbl(ID) is cleared. A failed send also ends the run.
        tmContPGO(ID - 1).Tag += 1
        If tmContPGO(ID - 1).Tag <= EPoint_no AndAlso PointGoSend(ID, tmContPGO(ID - 1).Tag) = 0 Then
            tmContPGO(ID - 1).Enabled = True
        Else
            PointGoTbl(ID) = 0
        End If

    End Sub
    '―――――――――――――――――――――――――――――――――――――――――――――――――――――
    ' 1 ID のポイントGO 送信 (btnPDGo_Click と同じ手順) 0 = 送信完了
    '―――――――――――――――――――――――――――――――――――――――――――――――――――――
    Private Function PointGoSend(ByVal ID As Integer, ByVal Pt As Integer) As Integer

        Dim ndat(6) As String
        Dim buf As String
        Dim Hbuf As String
        Dim bufB(255) As Byte
        Dim waitFlg As Boolean
        Dim Status As Integer

        ' Only script state 0 sends anything, and states 1, 2, 3 and others each show their own
        ' warning. The return value is 0 on success, -1 for a temperature-or-worse MTStTbl state
        ' or an unexpected response, the nonzero CANPortWrite status, or the nonzero script state.
        ' Callers start continuous runs only on 0.
        Status = EditorMain.IsScriptState(ID)
        If Status = 0 Then
            ' This early return comes before MonitorStop is saved, so it needs no restore.
            If EditorMain.MTStTbl(ID - 1) >= Define.MotorState.TMPR_ERROR Then Return -1
            Call EditorMain.StatusDisplayClear()
            waitFlg = EditorMain.MonitorStop
            EditorMain.MonitorStop = True
            ' PC execution sends a speed-and-absolute-move command built from the selected jog
            ' speed and field 0 of the stored point. Otherwise the controller is asked to go to
            ' its own point number Pt.
            If ckbPCExecute.Checked Then
                If rbtPDSelSpeed1(ID - 1).Checked Then
                    ndat(0) = CInt(nudPDJOGSpeed1(ID - 1).Value).ToString
                Else
                    ndat(0) = CInt(nudPDJOGSpeed2(ID - 1).Value).ToString
                End If
                ndat(1) = EditorMain.PointData(ID - 1, Pt - 1, 0).ToString
                Call EditorMain.CommonClass.ResistSequenceDataLine(ID, buf, Define.COM_SPED_AMOV, ndat, 0)
            Else
                ndat(0) = ID.ToString
                ndat(1) = Pt.ToString
                Call EditorMain.CommonClass.ResistSequenceDataLine(ID, buf, EditorMain.DefineClass.COM_PTGO_STRT, ndat, 0)
            End If
            ' The CAN header, the command body and a trailing carriage return are sent as one
            ' string.
            Call EditorMain.ScriptClass.CANHeaderSetting(ID, Hbuf, 6)
            Call EditorMain.CANPortDiscared()
            Status = EditorMain.CANPortWrite(Hbuf & buf & vbCr)
            If Status = 0 Then
                ' The send counts only when GetPacketResponse returns 13. When RespMd is 1, a
                ' further packet of up to 256 bytes is read into bufB and discarded.
                If EditorMain.GetPacketResponse() = 13 Then
                    If EditorMain.CommonClass.SEED(ID - 1).BSet.RespMd = 1 Then
                        Call EditorMain.CANPortPacketRead(bufB, 0, 256)
                    End If
                    ' PointGoTbl is indexed by ID itself, and slot 0 serves as a flag for any
                    ' running point-go. MotionEndFlag is kept per ID.
                    PointGoTbl(0) = 1
                    PointGoTbl(ID) = 1
                    EditorMain.MotionEndFlag(ID - 1) = True
                Else
                    Status = -1
                End If
            End If
            ' The monitor stop state saved before the send is put back whatever the outcome.
            EditorMain.MonitorStop = waitFlg
        ElseIf Status = 1 Or Status = 2 Then
            Call EditorMain.MessageBx(EditorMain.WRN_MSG_SCRP_ACSS, EditorMain.TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf Status = 3 Then
            Call EditorMain.MessageBx(EditorMain.WRN_MSG_FOUT_ACSS, EditorMain.TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            Call EditorMain.MessageBx(EditorMain.WRN_MSG_CAN_ERROR, EditorMain.TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        Return Status

    End Function

    ''' <summary>
    ''' Moves every grid by the difference between the scroll bar and the current grid's top line
    ''' plus one. Example: Value 21 and a recorded top line of 15 give a shift of 5 rows, clamped as
    ''' in dgvPData_Scroll. AllPdtScrollBusy keeps the grid handler from reacting to these moves.
    ''' </summary>
    Private Sub vsbAllPoint_Scroll(sender As Object, e As ScrollEventArgs) Handles vsbAllPoint.Scroll

        Dim Differ As Integer
        Dim indexf As Integer
        Dim TpLine As Integer
        If AllPdtScrollBusy = False Then

            AllPdtScrollBusy = True

            If CurDGVSel(0) <> 0 Then
                Differ = (vsbAllPoint.Value - (IndicateTopLine(CurDGVSel(0) - 1) + 1))
                If Differ <> 0 Then
                    For indexf = 1 To 14
                        TpLine = CInt(dgvPData(indexf - 1).FirstDisplayedScrollingRowIndex + Differ)

                        If TpLine < 0 Then
                            TpLine = 0
                        ElseIf (TpLine + DGV_DISP_LINES) > EditorMain.DefineClass.MaxPoint Then
                            TpLine = EditorMain.DefineClass.MaxPoint - DGV_DISP_LINES
                        End If

                        dgvPData(indexf - 1).FirstDisplayedScrollingRowIndex = TpLine
                        IndicateTopLine(indexf - 1) = dgvPData(indexf - 1).FirstDisplayedScrollingRowIndex
                    Next
                End If
            End If
            AllPdtScrollBusy = False

        End If
    End Sub

End Class
