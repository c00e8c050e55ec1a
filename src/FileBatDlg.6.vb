' Handles the batch dialog's per-ID lock icons, its cascading selection checkboxes and the start
' of a batch read across up to 14 IDs. The lock icons sit in pbxLock, a 14×3 grid indexed by ID
' minus one and a column 0–2. Their states are mirrored in LockFlg, which drives the images,
' cursor and tooltips set by the click, enter and leave handlers. Selection checkboxes form a
' 14-row grid of two config columns (cbxCnf), eight script columns (cbxScr) and one point column
' (cbxPd), and header boxes fan their state out along rows or columns. btnBatRead_Click checks the
' connected IDs, counts the checked cells, records the first one in ReadID and ReadScr, sets
' AccFlag and starts tmInterval; the timer's tick launches the read or write background worker,
' and the read subroutines act on ReadID and ReadScr and advance pbRD by one per item.
Imports System.ComponentModel

Partial Public Class FileBatDlg
    Inherits System.Windows.Forms.Form

    'tree view

    'ProgressBar Control

    'Accessing time

    Private Sub pbxLock_MouseClick(sender As Object, e As MouseEventArgs) Handles pbxSC14.MouseClick, pbxSC13.MouseClick, pbxSC1.MouseClick, pbxSC10.MouseClick, pbxSC9.MouseClick, pbxSC12.MouseClick, pbxSC11.MouseClick, pbxSC3.MouseClick, pbxSC4.MouseClick, pbxSC2.MouseClick, pbxSC8.MouseClick, pbxSC5.MouseClick, pbxSC7.MouseClick, pbxSC6.MouseClick, pbxMC1.MouseClick, pbxBC1.MouseClick, pbxMC2.MouseClick, pbxBC2.MouseClick, pbxMC3.MouseClick, pbxBC3.MouseClick, pbxMC4.MouseClick, pbxBC4.MouseClick, pbxMC5.MouseClick, pbxBC5.MouseClick, pbxMC6.MouseClick, pbxBC6.MouseClick, pbxMC7.MouseClick, pbxBC7.MouseClick, pbxMC8.MouseClick, pbxBC8.MouseClick, pbxMC9.MouseClick, pbxBC9.MouseClick, pbxMC10.MouseClick, pbxBC10.MouseClick, pbxMC11.MouseClick, pbxBC11.MouseClick, pbxMC12.MouseClick, pbxBC12.MouseClick, pbxMC13.MouseClick, pbxBC13.MouseClick, pbxMC14.MouseClick, pbxBC14.MouseClick
        ' Opens the lock/unlock dialog for the clicked icon and stores the state the ID reports
        ' back. The nested search leaves a as the 1-based ID and b as the 0-based column of the
        ' sender, because both Exit For statements fire before the counters advance; for example,
        ' the icon at pbxLock(4, 2) yields a = 5, b = 2.
        Dim a As Integer
        Dim b As Integer
        Dim FlgOn As Boolean
        Dim BtnNo As Integer

        ' While IsReceiveMotorCont is set, the click is refused with an information message and
        ' nothing else is touched.
        If (EditorMain.IsReceiveMotorCont) Then
            EditorMain.MessageBx(EditorMain.CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE, EditorMain.TTL_COM_PORT, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' FlgOn carries the inner loop's hit out to the outer loop, since Exit For leaves only the
        ' innermost For.
        FlgOn = False
        For a = 1 To 14
            For b = 0 To 2
                If (sender.Equals(pbxLock(a - 1, b))) Then
                    FlgOn = True
                    Exit For
                End If
            Next b
            If (FlgOn = True) Then
                Exit For
            End If
        Next a


        ' A click on column 1 does nothing for IDs whose ModelName is 7 or 8; the batch read
        ' likewise clears that config column for those models.
        If (Not ((EditorMain.ModelName(a - 1) = 7 Or EditorMain.ModelName(a - 1) = 8) And b = 1)) Then
            ' Script states 1 and 2 block the change with a warning; every other state falls
            ' through.
            Select Case EditorMain.IsScriptState(a)
                Case 1, 2
                    EditorMain.MessageBx(EditorMain.WRN_MSG_SCRP_EXEC, EditorMain.TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                Case Else
            End Select

            ' The return value of IsMotorState is discarded; the test below reads the MTStTbl
            ' entry for this ID instead.
            EditorMain.IsMotorState(a, 0)

            ' When the MTStTbl entry for this ID is 1, the click has no effect.
            If (EditorMain.MTStTbl(a - 1) = 1) Then
            Else
                ' The dialog is shown modally, so the code below runs only after it closes; it
                ' receives the column title, the ID and the current LockFlg value, and is disposed
                ' before the state is sent.
                Dim Lock As LockUnlock
                Lock = New LockUnlock
                ' BtnNo ends up equal to b for columns 0–2 and is passed to LockComSend as the
                ' button number.
                Select Case b
                    Case 0
                        Lock.FuncName = LockSetup.ButtonTitle(0)
                        BtnNo = 0
                    Case 1
                        Lock.FuncName = LockSetup.ButtonTitle(1)
                        BtnNo = 1
                    Case 2
                        Lock.FuncName = LockSetup.ButtonTitle(2)
                        BtnNo = 2
                    Case Else
                End Select
                Lock.SelectedID = a
                Lock.LockState = LockFlg(a - 1, b)
                Lock.ShowDialog()
                Lock.Dispose()
                ' LockComSend's result replaces LockFlg whatever the dialog did. 0 shows the red
                ' locked image and 1 the green unlocked one; any other value is stored but leaves
                ' the current image in place.
                LockFlg(a - 1, b) = EditorMain.LockComSend(a, BtnNo, 2, 0)
                If (LockFlg(a - 1, b) = 0) Then
                    pbxLock(a - 1, b).Image = My.Resources.Locked_Red
                    LockFlg(a - 1, b) = 0
                ElseIf (LockFlg(a - 1, b) = 1) Then
                    pbxLock(a - 1, b).Image = My.Resources.Unlocked_Green
                    LockFlg(a - 1, b) = 1
                Else

                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Highlights the hovered lock icon, using the same sender search as the click handler to find
    ''' its ID and column.
    ''' </summary>
    Private Sub pbx_MouseEnter(sender As Object, e As EventArgs) Handles pbxSC14.MouseEnter, pbxSC13.MouseEnter, pbxSC1.MouseEnter, pbxSC10.MouseEnter, pbxSC9.MouseEnter, pbxSC12.MouseEnter, pbxSC11.MouseEnter, pbxSC3.MouseEnter, pbxSC4.MouseEnter, pbxSC2.MouseEnter, pbxSC8.MouseEnter, pbxSC5.MouseEnter, pbxSC7.MouseEnter, pbxSC6.MouseEnter, pbxMC1.MouseEnter, pbxBC1.MouseEnter, pbxMC2.MouseEnter, pbxBC2.MouseEnter, pbxMC3.MouseEnter, pbxBC3.MouseEnter, pbxMC4.MouseEnter, pbxBC4.MouseEnter, pbxMC5.MouseEnter, pbxBC5.MouseEnter, pbxMC6.MouseEnter, pbxBC6.MouseEnter, pbxMC7.MouseEnter, pbxBC7.MouseEnter, pbxMC8.MouseEnter, pbxBC8.MouseEnter, pbxMC9.MouseEnter, pbxBC9.MouseEnter, pbxMC10.MouseEnter, pbxBC10.MouseEnter, pbxMC11.MouseEnter, pbxBC11.MouseEnter, pbxMC12.MouseEnter, pbxBC12.MouseEnter, pbxMC13.MouseEnter, pbxBC13.MouseEnter, pbxMC14.MouseEnter, pbxBC14.MouseEnter
        Dim a As Integer
        Dim b As Integer
        Dim FlgOn As Boolean

        FlgOn = False
        For a = 1 To 14
            For b = 0 To 2
                If (sender.Equals(pbxLock(a - 1, b))) Then
                    FlgOn = True
                    Exit For
                End If
            Next b
            If (FlgOn = True) Then
                Exit For
            End If
        Next a

        ' A LockFlg value of 3 marks an icon that gets no hand cursor and no highlight; the leave
        ' handler skips it the same way.
        If (LockFlg(a - 1, b) <> 3) Then
            Me.Cursor = Cursors.Hand
            ' The active image variant is shown only for connected IDs; 0 selects the locked
            ' variant and any other value the unlocked one.
            If (EditorMain.ConnectedID(a - 1) <> 0) Then
                If (LockFlg(a - 1, b) = 0) Then
                    pbxLock(a - 1, b).Image = My.Resources.LockedActive_Red
                Else
                    pbxLock(a - 1, b).Image = My.Resources.UnlockedActive_Green
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Restores the arrow cursor and the plain lock image, and rebuilds the icon's tooltip from its
    ''' current LockFlg.
    ''' </summary>
    Private Sub pbx_MouseLeave(sender As Object, e As EventArgs) Handles pbxSC14.MouseLeave, pbxSC13.MouseLeave, pbxSC1.MouseLeave, pbxSC10.MouseLeave, pbxSC9.MouseLeave, pbxSC12.MouseLeave, pbxSC11.MouseLeave, pbxSC3.MouseLeave, pbxSC4.MouseLeave, pbxSC2.MouseLeave, pbxSC8.MouseLeave, pbxSC5.MouseLeave, pbxSC7.MouseLeave, pbxSC6.MouseLeave, pbxMC1.MouseLeave, pbxBC1.MouseLeave, pbxMC2.MouseLeave, pbxBC2.MouseLeave, pbxMC3.MouseLeave, pbxBC3.MouseLeave, pbxMC4.MouseLeave, pbxBC4.MouseLeave, pbxMC5.MouseLeave, pbxBC5.MouseLeave, pbxMC6.MouseLeave, pbxBC6.MouseLeave, pbxMC7.MouseLeave, pbxBC7.MouseLeave, pbxMC8.MouseLeave, pbxBC8.MouseLeave, pbxMC9.MouseLeave, pbxBC9.MouseLeave, pbxMC10.MouseLeave, pbxBC10.MouseLeave, pbxMC11.MouseLeave, pbxBC11.MouseLeave, pbxMC12.MouseLeave, pbxBC12.MouseLeave, pbxMC13.MouseLeave, pbxBC13.MouseLeave, pbxMC14.MouseLeave, pbxBC14.MouseLeave
        Dim a As Integer
        Dim b As Integer
        Dim ToolText As String
        Dim FlgOn As Boolean

        FlgOn = False
        For a = 1 To 14
            For b = 0 To 2
                If (sender.Equals(pbxLock(a - 1, b))) Then
                    FlgOn = True
                    Exit For
                End If
            Next b
            If (FlgOn = True) Then
                Exit For
            End If
        Next a

        If (LockFlg(a - 1, b) <> 3) Then
            Me.Cursor = Cursors.Arrow
            If (EditorMain.ConnectedID(a - 1) <> 0) Then
                ' The action text names the ID and the column; for ID 3 in column 2 it reads " the
                ' ID3 Script and point Data Setup by Mouse Click.".
                Select Case b
                    Case 0
                        ToolText = String.Format(" the ID{0} Basic Setup by Mouse Click.", a.ToString)
                    Case 1
                        ToolText = String.Format(" the ID{0} Motot Initial Setup by Mouse Click.", a.ToString)
                    Case 2
                        ToolText = String.Format(" the ID{0} Script and point Data Setup by Mouse Click.", a.ToString)
                    Case Else
                End Select

                If (LockFlg(a - 1, b) = 0) Then
                    pbxLock(a - 1, b).Image = My.Resources.Locked_Red
                    ' The status line comes first, followed by a line break. With DisplayLanguge 0
                    ' the unlock hint follows the action text; with any other value it precedes
                    ' it.
                    If (EditorMain.CommonClass.DisplayLanguge = 0) Then
                        ToolText = EditorMain.TOOLTip_LOCKED_CANNOT_WRITE & ControlChars.CrLf & ToolText & EditorMain.TOOLTip_UNLOCK
                    Else
                        ToolText = EditorMain.TOOLTip_LOCKED_CANNOT_WRITE & ControlChars.CrLf & EditorMain.TOOLTip_UNLOCK & ToolText
                    End If
                Else
                    ' As in MouseEnter, any LockFlg other than 0 is drawn as unlocked.
                    pbxLock(a - 1, b).Image = My.Resources.Unlocked_Green
                    If (EditorMain.CommonClass.DisplayLanguge = 0) Then
                        ToolText = EditorMain.TOOLTip_UNLOCKED + ControlChars.CrLf + ToolText + EditorMain.TOOLTip_LOCK
                    Else
                        ToolText = EditorMain.TOOLTip_UNLOCKED + ControlChars.CrLf + EditorMain.TOOLTip_LOCK + ToolText
                    End If
                End If
                ' Because the tooltip is set on leave, the text seen on the next hover reflects
                ' the state at this moment.
                ToolTip1.SetToolTip(pbxLock(a - 1, b), ToolText)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Detaches the four access-completion handlers before closing, so OneFileReadEnd,
    ''' OneFileWriteEnd, OneReadEnd and OneWriteEnd raised afterwards no longer call into this form.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        tsslbStatus.Text = ""

        RemoveHandler OneFileReadEnd, AddressOf FileReadControl_Handler     'Accessing control event
        RemoveHandler OneFileWriteEnd, AddressOf FileWriteControl_Handler   'Accessing control event
        RemoveHandler OneReadEnd, AddressOf ReadControl_Handler             'Accessing control event
        RemoveHandler OneWriteEnd, AddressOf WriteControl_Handler           'Accessing control event

        Me.Close()

    End Sub

    ''' <summary>
    ''' Only sets BatAbortFlag; this handler does not stop the running worker itself.
    ''' </summary>
    Private Sub btnAbort_Click(sender As Object, e As EventArgs) Handles btnAbort.Click
        BatAbortFlag = True         'Abort State Action
    End Sub

    ''' <summary>
    ''' Decodes a hex string into ByteBf two characters per byte; for example, "0A1F" gives
    ''' ByteBf(0) = 10 and ByteBf(1) = 31. The caller must supply an array of at least Length \ 2
    ''' bytes. An odd trailing character is ignored, an empty string writes nothing, and a non-hex
    ''' pair makes Convert.ToByte throw.
    ''' </summary>
    Public Sub HexToByte(HexString As String, ByRef ByteBf() As Byte)
        Dim bf As String
        Dim a As Integer

        ' Math.Floor on the Double quotient gives the pair count, so a length of 5 runs a = 0 to
        ' 1.
        For a = 0 To Math.Floor(HexString.Length / 2) - 1
            bf = HexString.Substring(a * 2, 2)
            ByteBf(a) = Convert.ToByte(bf, 16)
        Next
    End Sub

    ''' <summary>
    ''' Pushes the master state onto the 14 ID boxes, both config headers, the eight script headers
    ''' and the point header, then resets every cell background to bc. Each of those boxes raises
    ''' its own CheckedChanged only when its value actually changes, and those handlers carry the
    ''' state on into the grid.
    ''' </summary>
    Private Sub cbxAll_CheckedChanged(sender As Object, e As EventArgs) Handles cbxAll.CheckedChanged
        Dim a As Integer
        Dim b As Integer
        Dim c As Integer

        Dim ckd As Boolean

        ckd = cbxAll.Checked
        For a = 1 To 14
            cbxID(a - 1).Checked = ckd
        Next a

        For b = 1 To 2
            cbxCnfAll(b - 1).Checked = ckd
        Next b

        For c = 1 To 8
            cbxScrAll(c - 1).Checked = ckd
        Next c

        cbxPoint.Checked = ckd

        For a = 1 To 14
            For b = 1 To 2
                cbxCnf(a - 1, b - 1).BackColor = bc
            Next b
            For c = 1 To 8
                cbxScr(a - 1, c - 1).BackColor = bc
                cbxPd(a - 1).BackColor = bc
            Next c
        Next a

        ' Unchecking clears the status bar; checking leaves it as it is.
        If (ckd = False) Then
            tsslbStatus.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Copies one ID box's state across its whole row (both config cells, all eight script cells
    ''' and the point cell) and resets each cell's background to bc. The search leaves a at the
    ''' sender's 1-based position in cbxID.
    ''' </summary>
    Private Sub cbxID1_CheckedChanged(sender As Object, e As EventArgs) Handles cbxID1.CheckedChanged, cbxID2.CheckedChanged, cbxID3.CheckedChanged, cbxID4.CheckedChanged, cbxID5.CheckedChanged, cbxID6.CheckedChanged, cbxID7.CheckedChanged, cbxID8.CheckedChanged, cbxID9.CheckedChanged, cbxIDA.CheckedChanged, cbxIDB.CheckedChanged, cbxIDC.CheckedChanged, cbxIDD.CheckedChanged, cbxIDE.CheckedChanged
        Dim a As Integer
        Dim b As Integer
        Dim c As Integer

        Dim ckd As Boolean

        'Checkboxのイベントロジック
        'インデックス番号が見つかってからbreakしないとエラー

        For a = 1 To 14
            If (sender.Equals(cbxID(a - 1))) Then
                Exit For
            End If
        Next a



        ckd = cbxID(a - 1).Checked
        For b = 1 To 2
            cbxCnf(a - 1, b - 1).Checked = ckd
            cbxCnf(a - 1, b - 1).BackColor = bc
        Next b
        For c = 1 To 8
            cbxScr(a - 1, c - 1).Checked = ckd
            cbxScr(a - 1, c - 1).BackColor = bc
        Next c
        cbxPd(a - 1).Checked = ckd
        cbxPd(a - 1).BackColor = bc

    End Sub

    ''' <summary>
    ''' Copies a config header's state down its column for all 14 IDs. If the sender is not one of
    ''' the two headers, b ends at 3 and the guard returns without touching the grid.
    ''' </summary>
    Private Sub cbxBC_CheckedChanged(sender As Object, e As EventArgs) Handles cbxMC.CheckedChanged, cbxBC.CheckedChanged
        Dim a As Integer
        Dim b As Integer

        Dim ckd As Boolean

        'Checkboxのイベントロジック
        'インデックス番号が見つかってからbreakしないとエラー

        For b = 1 To 2
            If (sender.Equals(cbxCnfAll(b - 1))) Then
                Exit For
            End If
        Next b

        If (b > 2) Then Exit Sub

        ckd = cbxCnfAll(b - 1).Checked
        For a = 1 To 14
            cbxCnf(a - 1, b - 1).Checked = ckd
            cbxCnf(a - 1, b - 1).BackColor = bc
        Next a

    End Sub

    ''' <summary>
    ''' Copies a script header's state down its column for all 14 IDs. cbxMC and cbxBC are also
    ''' wired here, but they are not in cbxScrAll, so the search runs out with c = 9 and the guard
    ''' returns; only cbxBC_CheckedChanged acts on them.
    ''' </summary>
    Private Sub cbxScr1_CheckedChanged(sender As Object, e As EventArgs) Handles cbxScr7.CheckedChanged, cbxScr6.CheckedChanged, cbxScr5.CheckedChanged, cbxScr4.CheckedChanged, cbxScr3.CheckedChanged, cbxScr2.CheckedChanged, cbxScr1.CheckedChanged, cbxScr8.CheckedChanged, cbxMC.CheckedChanged, cbxBC.CheckedChanged
        Dim a As Integer
        Dim c As Integer

        Dim ckd As Boolean

        'Checkboxのイベントロジック
        'インデックス番号が見つかってからbreakしないとエラー
        For c = 1 To 8
            If (sender.Equals(cbxScrAll(c - 1))) Then
                Exit For
            End If
        Next c

        If (c > 8) Then Exit Sub

        ckd = cbxScrAll(c - 1).Checked
        For a = 1 To 14
            cbxScr(a - 1, c - 1).Checked = ckd
            cbxScr(a - 1, c - 1).BackColor = bc
        Next a

    End Sub

    ''' <summary>
    ''' Copies the point header's state into every ID's point cell and resets those backgrounds to
    ''' bc.
    ''' </summary>
    Private Sub cbxPoint_CheckedChanged(sender As Object, e As EventArgs) Handles cbxPoint.CheckedChanged
        Dim a As Integer

        Dim ckd As Boolean

        ckd = cbxPoint.Checked
        For a = 1 To 14
            cbxPd(a - 1).Checked = ckd
            cbxPd(a - 1).BackColor = bc
        Next a

    End Sub

    ''' <summary>
    ''' Shared handler for the individual script and point cells.
    ''' </summary>
    Private Sub cbxSc11_CheckedChanged(sender As Object, e As EventArgs) Handles cbxScB8.CheckedChanged, cbxScB7.CheckedChanged, cbxScC4.CheckedChanged, cbxScB6.CheckedChanged, cbxScB5.CheckedChanged, cbxScB4.CheckedChanged, cbxScB3.CheckedChanged, cbxScB2.CheckedChanged, cbxScC3.CheckedChanged, cbxScC2.CheckedChanged, cbxScE8.CheckedChanged, cbxScE7.CheckedChanged, cbxScE6.CheckedChanged, cbxScE5.CheckedChanged, cbxScE4.CheckedChanged, cbxScE3.CheckedChanged, cbxScE2.CheckedChanged, cbxScE1.CheckedChanged, cbxScC1.CheckedChanged, cbxScB1.CheckedChanged, cbxScD8.CheckedChanged, cbxScD7.CheckedChanged, cbxScD6.CheckedChanged, cbxScD5.CheckedChanged, cbxScD4.CheckedChanged, cbxScD3.CheckedChanged, cbxScD2.CheckedChanged, cbxScD1.CheckedChanged,
        cbxScC5.CheckedChanged, cbxSc18.CheckedChanged, cbxSc17.CheckedChanged, cbxSc16.CheckedChanged, cbxSc15.CheckedChanged,
        cbxSc14.CheckedChanged, cbxSc13.CheckedChanged, cbxSc12.CheckedChanged, cbxSc11.CheckedChanged, cbxScA8.CheckedChanged,
        cbxScC6.CheckedChanged, cbxScA7.CheckedChanged, cbxScA6.CheckedChanged, cbxScA5.CheckedChanged, cbxScA4.CheckedChanged,
        cbxScA3.CheckedChanged, cbxScA2.CheckedChanged, cbxScA1.CheckedChanged, cbxSc98.CheckedChanged, cbxSc97.CheckedChanged,
        cbxSc96.CheckedChanged, cbxSc95.CheckedChanged, cbxSc94.CheckedChanged, cbxSc93.CheckedChanged, cbxSc92.CheckedChanged,
        cbxSc91.CheckedChanged, cbxScC8.CheckedChanged, cbxScC7.CheckedChanged, cbxPointE.CheckedChanged, cbxPointD.CheckedChanged,
        cbxPoint7.CheckedChanged, cbxPointC.CheckedChanged, cbxPoint8.CheckedChanged, cbxPointB.CheckedChanged, cbxPoint6.CheckedChanged,
        cbxPointA.CheckedChanged, cbxPoint9.CheckedChanged, cbxPoint5.CheckedChanged, cbxPoint4.CheckedChanged, cbxPoint3.CheckedChanged,
        cbxPoint2.CheckedChanged, cbxPoint1.CheckedChanged, cbxSc81.CheckedChanged, cbxSc38.CheckedChanged, cbxSc37.CheckedChanged,
        cbxSc23.CheckedChanged, cbxSc22.CheckedChanged, cbxSc21.CheckedChanged, cbxSc36.CheckedChanged, cbxSc35.CheckedChanged,
        cbxSc34.CheckedChanged, cbxSc33.CheckedChanged, cbxSc32.CheckedChanged, cbxSc31.CheckedChanged, cbxSc48.CheckedChanged,
        cbxSc47.CheckedChanged, cbxSc46.CheckedChanged, cbxSc45.CheckedChanged, cbxSc44.CheckedChanged, cbxSc43.CheckedChanged,
        cbxSc42.CheckedChanged, cbxSc41.CheckedChanged, cbxSc24.CheckedChanged, cbxSc25.CheckedChanged, cbxSc28.CheckedChanged,
        cbxSc27.CheckedChanged, cbxSc26.CheckedChanged, cbxSc68.CheckedChanged, cbxSc67.CheckedChanged, cbxSc66.CheckedChanged,
        cbxSc65.CheckedChanged, cbxSc64.CheckedChanged, cbxSc63.CheckedChanged, cbxSc62.CheckedChanged, cbxSc74.CheckedChanged,
        cbxSc73.CheckedChanged, cbxSc72.CheckedChanged, cbxSc71.CheckedChanged, cbxSc61.CheckedChanged, cbxSc88.CheckedChanged,
        cbxSc87.CheckedChanged, cbxSc86.CheckedChanged, cbxSc85.CheckedChanged, cbxSc84.CheckedChanged, cbxSc83.CheckedChanged,
        cbxSc82.CheckedChanged, cbxSc75.CheckedChanged, cbxSc76.CheckedChanged, cbxSc56.CheckedChanged, cbxSc57.CheckedChanged,
        cbxSc58.CheckedChanged, cbxSc55.CheckedChanged, cbxSc54.CheckedChanged, cbxSc53.CheckedChanged, cbxSc52.CheckedChanged,
        cbxSc51.CheckedChanged, cbxSc78.CheckedChanged, cbxSc77.CheckedChanged
        Dim a As Integer
        Dim b As Integer

        Dim br As Boolean

        'Checkboxのイベントロジック
        'インデックス番号が見つかってからbreakしないとエラー

        br = False

        ' Locates the sender in the 14×8 script grid. When it is found, a and b hold its 1-based
        ' ID and script column and br is True; otherwise both loops run to the end and br is
        ' False.
        For a = 1 To 14
            For b = 1 To 8
                br = cbxScr(a - 1, b - 1).Equals(sender)
                If (br = True) Then Exit For
            Next b
            If (br = True) Then Exit For
        Next a

    End Sub

    ''' <summary>
    ''' The timer acts as a one-shot delay. It disables itself first, so a later tick cannot call
    ''' RunWorkerAsync again on a busy worker, which would throw InvalidOperationException.
    ''' </summary>
    Private Sub tmInterval_Tick(sender As Object, e As EventArgs) Handles tmInterval.Tick
        tmInterval.Enabled = False              'Timer reboot flag reset

        ' AccFlag 1 starts bwRead and 2 starts bwWrite; any other value leaves the timer stopped
        ' with no work started.
        If (AccFlag = 1) Then                   'Batch Accessing Read Action
            bwRead.RunWorkerAsync()
        ElseIf (AccFlag = 2) Then               'Batch Accessing Write Action
            bwWrite.RunWorkerAsync()
        Else

        End If
    End Sub

    ''' <summary>
    ''' Checks each connected ID, narrows the checkbox grid to what can be read, counts the checked
    ''' cells and, after confirmation, arms the timer that starts bwRead.
    ''' </summary>
    Private Sub btnBatRead_Click(sender As Object, e As EventArgs) Handles btnBatRead.Click
        Dim a As Integer
        Dim b As Integer
        Dim SelectAll As Boolean        'ALL select judge flag
        Dim LineNoStp As Integer
        Dim res As DialogResult
        Dim Myc As Cursor
        Dim tt As Integer

        If (EditorMain.IsReceiveMotorCont) Then
            EditorMain.MessageBx(EditorMain.CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE, EditorMain.TTL_COM_PORT, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        'The following, Seed firmware version selcet Action
        For a = 1 To 14
            ' Fixed parameters are read first, under a wait cursor, for each connected ID with a
            ' nonzero ReadFixedConfigFlag; a result of 0 counts as success.
            If (EditorMain.ConnectedID(a - 1) <> 0) Then
                If (EditorMain.ReadFixedConfigFlag(a - 1) <> 0) Then
                    Myc = Cursor
                    Cursor = Cursors.WaitCursor

                    LineNoStp = EditorMain.FixParamRead(a)
                    Cursor = Myc
                    If (LineNoStp = 0) Then
                        ' Or 1 sets the low bit and keeps any other bits of the flag.
                        EditorMain.ReadFixedConfigFlag(a - 1) = EditorMain.ReadFixedConfigFlag(a - 1) Or 1

                        EditorMain.FixedConfigModifyFlag(a - 1) = 0                         'User modify flag clear

                        EditorMain.SetIDToolTip(DispID)

                        If (EditorMain.PointDispOn = True) Then
                            PointDataDlg.SetIDToolTip(DispID)
                        End If
                    End If

                    ' When this ID is the one shown in the editor, the scrollbar maximum follows
                    ' the new MaxLineNo, and LineNoFig becomes the digit count of the highest line
                    ' index; MaxLineNo 1000 gives 999 and so 3.
                    If (a = EditorMain.DispFixedID) Then
                        EditorMain.vsbScriptScroll.Maximum = EditorMain.DefineClass.MaxLineNo(a - 1)
                        EditorMain.LineNoFig = (EditorMain.DefineClass.MaxLineNo(EditorMain.DispFixedID - 1) - 1).ToString.Length
                    End If
                End If

                ' A firmware/editor mismatch asks OK or Cancel. The version shows the bits above
                ' the low 16 (masked with &HFFFFFF0000) in hex, then the low 16 bits in hex
                ' through PadZeroM with 4; for Ver = &H10203 the parts are 1 and 203 before
                ' padding.
                If (Not (EditorMain.isFirmEditorVersion(a))) Then
                    res = EditorMain.MessageBx(String.Format(EditorMain.WRN_MSG_EDT_MISSMATCH, a, Hex((EditorMain.CommonClass.SEED(a - 1).FSet.EditorVer.Ver And &HFFFFFF0000L) >> 16),
                                                         EditorMain.PadZeroM(Hex((EditorMain.CommonClass.SEED(a - 1).FSet.EditorVer.Ver And &HFFFF&)), 4)), EditorMain.TTL_EDIT_MISMATCH, MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)
                Else
                    res = DialogResult.OK
                End If

                ' Cancel on any ID abandons the whole read. res keeps the answer for the last
                ' connected ID; with no connected ID it stays DialogResult.None, and the test
                ' below skips everything.
                If (res = DialogResult.Cancel) Then Exit Sub
            End If
        Next a


        If (res = DialogResult.OK) Then
            Myc = Cursor
            Cursor = Cursors.WaitCursor

            SelectAll = True
            'The following Seeed Editor disp id general is checking.
            For a = 1 To 14
                ' This pass covers only IDs whose ConnectedID is exactly 1.
                If (EditorMain.ConnectedID(a - 1) = 1) Then
                    ' State 0 or 3 passes only if IsMotorState returns 0; otherwise SelectAll
                    ' turns False and the read is not started, with no message. States 1 and 2
                    ' warn that a script or motor is running, -1 reports a CAN error with a cable
                    ' hint, and any other state exits silently. Each of these restores the cursor
                    ' first.
                    Select Case EditorMain.IsScriptState(a)
                        Case 0, 3
                            Select Case EditorMain.IsMotorState(a, 0)
                                Case 0
                                Case Else
                                    SelectAll = False
                            End Select
                        Case 1, 2
                            Cursor = Myc
                            SelectAll = False
                            EditorMain.MessageBx(EditorMain.WRN_MSG_SCRP_MOTR_RUN, EditorMain.TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Exit Sub
                        Case -1
                            Cursor = Myc
                            SelectAll = False
                            EditorMain.MessageBx(EditorMain.WRN_MSG_CAN_ERROR & ControlChars.CrLf + ControlChars.CrLf & EditorMain.WRN_MSG_CABL_CONNECT, EditorMain.TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Exit Sub
                        Case Else
                            Cursor = Myc
                            SelectAll = False
                            Exit Sub
                    End Select
                End If
            Next a

            Cursor = Myc

            'Accessing target ID all of select Action
            If (SelectAll = True) Then
                ' Backgrounds are reset and unconnected IDs lose every check. IDs with ModelName 7
                ' or 8 lose the second config column and the point column, so those cells are
                ' never counted.
                For a = 1 To 14
                    For b = 1 To 2
                        cbxCnf(a - 1, b - 1).BackColor = bc
                    Next b
                    For b = 1 To 8
                        cbxScr(a - 1, b - 1).BackColor = bc
                    Next b
                    cbxPd(a - 1).BackColor = bc

                    If (EditorMain.ConnectedID(a - 1) = 0) Then
                        For tt = 0 To 1
                            cbxCnf(a - 1, tt).Checked = False
                        Next tt
                        For tt = 0 To 7
                            cbxScr(a - 1, tt).Checked = False
                        Next tt
                        cbxPd(a - 1).Checked = False
                    ElseIf (EditorMain.ModelName(a - 1) = 7 Or EditorMain.ModelName(a - 1) = 8) Then
                        cbxCnf(a - 1, 1).Checked = False
                        cbxPd(a - 1).Checked = False

                    End If

                Next a

                'Accessing target all ID, script data No selecet logic
                'ReadID, ReadScr is first data
                ReadID = 0
                ' ReadScr codes are 1–2 for the config columns, 3–10 for the script columns (2 +
                ' column) and 11 for the point column. Both values are set at the first checked
                ' cell in row order; if only ID 2's third script cell and point cell are checked,
                ' ReadID = 2, ReadScr = 5 and SelectNumber = 2.
                ReadScr = 0
                SelectNumber = 0
                For a = 1 To 14
                    For b = 1 To 2
                        If (cbxCnf(a - 1, b - 1).Checked = True) Then
                            SelectNumber += 1
                            If (ReadID = 0) Then
                                ReadID = a
                            End If
                            If (ReadScr = 0) Then
                                ReadScr = b
                            End If
                        End If
                    Next b
                    For b = 1 To 8
                        If (cbxScr(a - 1, b - 1).Checked = True) Then
                            SelectNumber += 1
                            If (ReadID = 0) Then
                                ReadID = a
                            End If
                            If (ReadScr = 0) Then
                                ReadScr = 2 + b     'get first data
                            End If
                        End If
                    Next b
                    If (cbxPd(a - 1).Checked = True) Then
                        SelectNumber += 1
                        If (ReadID = 0) Then
                            ReadID = a
                        End If
                        If (ReadScr = 0) Then
                            ReadScr = 11
                        End If
                    End If
                Next a

                ' Nothing is read unless at least one cell is checked and the user confirms.
                If (SelectNumber > 0) Then
                    If (EditorMain.MessageBx(EditorMain.CNF_MSG_BATCH_READ, EditorMain.TTL_BATCH_READ, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK) Then
                        ' pbRD.Maximum equals the item count, so each finished item advances the
                        ' bar by one.
                        pbRD.Maximum = SelectNumber
                        pbRD.Value = 0
                        pbRD.Visible = True
                        ' A nonzero Debug_Mode records TimeLapStart and shows its time next to the
                        ' status text.
                        If (EditorMain.Debug_Mode = 0) Then
                            tsslbStatus.Text = R_INFO(0)
                        Else
                            TimeLapStart = Now
                            tsslbStatus.Text = R_INFO(0) & " " & TimeLapStart.ToLongTimeString
                        End If
                        ' Both batch buttons and Close are disabled and Abort is enabled while the
                        ' batch runs.
                        btnBatRead.BackColor = Color.Gold
                        btnBatRead.Enabled = False
                        btnBatWrite.Enabled = False
                        btnAbort.Enabled = True
                        btnClose.Enabled = False

                        Cursor = Cursors.WaitCursor
                        ' When the first item is the one open in the editor (DispID and DispScr
                        ' match), ProgressUndoBuff is called before the read begins.
                        If (DispID = ReadID And DispScr = ReadScr) Then
                            EditorMain.ProgressUndoBuff()
                        End If

                        ' AccFlag 1 makes the next timer tick start bwRead.
                        AccFlag = 1
                        tmInterval.Enabled = True       'Interval timer start
                    End If
                Else
                    EditorMain.MessageBx(EditorMain.WRN_MSG_SEL_BEFORE, EditorMain.TTL_BATCH_READ, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
        End If

    End Sub

#Region "Reading subroutine"
    ''' <summary>
    ''' Reads the basic config of ReadID. A result of 0 sets the low bit of ReadBasicConfigFlag and
    ''' clears the modify flag; any other result leaves both unchanged.
    ''' </summary>
    Private Sub BasicConfigRead_Sub()           'Basic Config Reading sub routine
        If (EditorMain.BasicParamRead(ReadID) = 0) Then
            EditorMain.ReadBasicConfigFlag(ReadID - 1) = EditorMain.ReadBasicConfigFlag(ReadID - 1) Or 1

            EditorMain.BasicConfigModifyFlag(ReadID - 1) = 0                         'User modify flag clear
        End If


        ' The cell turns COMPLETE_COLOR and pbRD advances even when the read failed, so the item
        ' is still counted; the column index ReadScr - 1 points at the first config column when
        ' ReadScr is 1.
        cbxCnf(ReadID - 1, ReadScr - 1).BackColor = COMPLETE_COLOR                 'Complete background Color

        pbRD.Value += 1
    End Sub

    ''' <summary>
    ''' Reads the motor config of ReadID. A result of 0 sets the low bit of ReadMotorConfigFlag and
    ''' clears the modify flag.
    ''' </summary>
    Private Sub MotorConfigRead_Sub()           'Motor Config Reading sub routine
        If (EditorMain.MotorParamRead(ReadID) = 0) Then
            EditorMain.ReadMotorConfigFlag(ReadID - 1) = EditorMain.ReadMotorConfigFlag(ReadID - 1) Or 1

            EditorMain.MotorConfigModifyFlag(ReadID - 1) = 0                         'User modify flag clear
        End If
        ' Marked complete and counted whatever the read returned, as in the basic routine; ReadScr
        ' 2 selects the second config column.
        cbxCnf(ReadID - 1, ReadScr - 1).BackColor = COMPLETE_COLOR

        pbRD.Value += 1
    End Sub

#End Region

End Class
