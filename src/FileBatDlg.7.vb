' Runs the single-item steps of the dialog's batch read and batch write. For a read, bwRead_DoWork
' uses ReadScr to pick one step and runs it on the UI thread: 1 is basic config, 2 is motor
' config, 3 to 10 are scripts 1 to 8, and anything else is point data. Completion raises
' OneReadEnd, after which ReadControl_Handler finds the next checked item and either restarts
' tmInterval or finishes the batch. btnBatWrite_Click checks locks, editor/firmware versions, the
' password and device state, prunes the checkboxes, picks the first WriteID/WriteScr and arms
' tmInterval with AccFlag 2. The *Write_Sub methods each write one item, sharing LockFlg, pbRD and
' the checkbox grids.
Imports System
Partial Public Class FileBatDlg
    Inherits System.Windows.Forms.Form


    Private Sub OneScriptRead_Sub()
        Dim RecLen, ReadNumber As Integer
        Dim ans As DialogResult
        Dim Rcvdata(99) As Byte
        Dim sReadData As String
        Dim dmy As Integer
        Dim i As Integer
        Dim ReadData() As String

        ' When continuous read is off, each line is fetched with its own request. When it is on,
        ' one AllDataReadCont call fills ReadData for the whole range.
        If (EditorMain.cbxContRead.Checked = False) Then
            ' Discards whatever is pending on the CAN port first, so stale frames are not taken as
            ' replies to the line requests.
            Call EditorMain.CANPortDiscared()

            For i = 1 To EditorMain.DefineClass.MaxLineNo(ReadID - 1) - 1
                ' The 100-byte buffer is cleared for every line, so no bytes from a longer
                ' previous reply can leak into a shorter one.
                Array.Clear(Rcvdata, 0, Rcvdata.Length)
                RecLen = EditorMain.ScriptClass.ProgramReadControl(ReadID, ReadScr - 2, i, ReadNumber, Rcvdata, dmy)
                If (RecLen > 0) Then
                    sReadData = System.Text.Encoding.ASCII.GetString(Rcvdata, 0, RecLen)
                    ' A reply whose text begins with "FF" is stored as a twelve-character string
                    ' of zeros instead of the raw text.
                    If sReadData.Substring(0, 2).Equals("FF") Then
                        sReadData = "000000000000"
                    End If
                    If (DispID = ReadID And DispScr = (ReadScr - 2)) Then
                        Dim Undb As Integer = EditorMain.UndoDisp
                        EditorMain.SPDUndo(Undb, i - 1) = sReadData
                    Else
                        EditorMain.StepProgramData(ReadID - 1, ReadScr - 2 - 1, i - 1) = sReadData
                    End If
                Else
                    ' A failed line (RecLen 0 or less) leaves that slot unchanged and asks whether
                    ' to go on. No stops the loop, but the item is still marked complete below.
                    ans = EditorMain.MessageBx(String.Format(EditorMain.ERR_MSG_SCRIPT_READ_N_LINE(), i.ToString) + vbCrLf +
                                    EditorMain.CNF_MSG_CONTINUE(), EditorMain.TTL_SCRIPT_READ(),
                                    MessageBoxButtons.YesNo, MessageBoxIcon.Error)

                    If (ans = Windows.Forms.DialogResult.No) Then
                        Exit For
                    End If
                End If
            Next i
        Else
            ReDim ReadData(EditorMain.DefineClass.MaxLineNo(ReadID - 1) - 1)
            EditorMain.ScriptClass.AllDataReadCont(ReadID, ReadScr - 2, ReadData, 1, EditorMain.DefineClass.MaxLineNo(ReadID - 1) - 1)
            For i = 1 To EditorMain.DefineClass.MaxLineNo(ReadID - 1) - 1
                If (DispID = ReadID And DispScr = (ReadScr - 2)) Then

                    ' With verify checked, each line that differs from the held data is appended
                    ' to the WarningLines window as "existing : new". The window is shown and its
                    ' header written only at the first difference, while it is hidden.
                    If EditorMain.cbxContReadVerify.Checked Then
                        If Not (EditorMain.SPDUndo(EditorMain.UndoDisp, i - 1) = ReadData(i - 1)) Then
                            If WarningLines.Visible = False Then
                                WarningLines.Show()
                                WarningLines.tbxMemLines.Text = "Read Data is different from existing." & vbCrLf & "Existing       New Read" & vbCrLf
                            End If
                            WarningLines.tbxMemLines.Text &= "ID" & ReadID.ToString & " SCR-" & ReadScr.ToString & " " & EditorMain.SPDUndo(EditorMain.UndoDisp, i - 1) & " : " & ReadData(i - 1) & vbCrLf
                        End If
                    End If

                    ' New data always replaces the held data, whether or not the verify found a
                    ' difference.
                    Dim Undb As Integer = EditorMain.UndoDisp
                    EditorMain.SPDUndo(Undb, i - 1) = ReadData(i - 1)
                Else
                    If EditorMain.cbxContReadVerify.Checked Then
                        If Not (EditorMain.StepProgramData(ReadID - 1, ReadScr - 2 - 1, i - 1) = ReadData(i - 1)) Then
                            If WarningLines.Visible = False Then
                                WarningLines.Show()
                                WarningLines.tbxMemLines.Text = ReadScr.ToString & vbCrLf & "Read Data is different from existing." & vbCrLf & "Existing       New Read" & vbCrLf
                            End If
                            WarningLines.tbxMemLines.Text &= "ID" & ReadID.ToString & " SCR-" & ReadScr.ToString & " " & EditorMain.StepProgramData(ReadID - 1, ReadScr - 2 - 1, i - 1) & " : " & ReadData(i - 1) & vbCrLf

                        End If
                    End If
                    EditorMain.StepProgramData(ReadID - 1, ReadScr - 2 - 1, i - 1) = ReadData(i - 1)
                End If
            Next i
        End If
        ' Runs after either mode, even if the line loop was cut short: it flags the script as
        ' modified, colours its checkbox as done and advances the progress bar by one.
        EditorMain.StepModifyFlag(ReadID - 1, ReadScr - 2 - 1) = 1
        cbxScr(ReadID - 1, ReadScr - 2 - 1).BackColor = Me.COMPLETE_COLOR
        pbRD.Value += 1

    End Sub

    ''' <summary>
    ''' Reads all point data of ReadID. Only a zero return from AllPointRead counts as success, and
    ''' only then are the original copy refreshed, the checkbox coloured and the progress bar
    ''' advanced.
    ''' </summary>
    Private Sub PointDataRead_Sub()

        Call EditorMain.CANPortDiscared()
        If (EditorMain.AllPointRead(ReadID) = 0) Then
            EditorMain.RenewOrgPointData(ReadID)
            ' When the point window is open, it is redrawn for this ID and PointModifyFlag is set
            ' from comparing its contents with the data just read.
            If (EditorMain.PointDispOn = True) Then
                PointDataDlg.OneIDPointDisp(ReadID)
                If (PointDataDlg.CompPointData(ReadID) = True) Then
                    EditorMain.PointModifyFlag(ReadID - 1) = 0
                Else
                    EditorMain.PointModifyFlag(ReadID - 1) = 1
                End If
            End If
            cbxPd(ReadID - 1).BackColor = Me.COMPLETE_COLOR
            EditorMain.PointModifyFlag(ReadID - 1) = 1
            pbRD.Value += 1
        End If

    End Sub


    ''' <summary>
    ''' 1項目の読み取り終了(OneReadEnd)で次のチェック項目へ進み、tmInterval を再起動する。
    ''' 全項目終了または中断でボタン等を元に戻す。FileReadControl_Handler と同じ進め方。
    ''' </summary>
    Private Sub ReadControl_Handler()
        ' ID stays 0 when the batch was aborted. The abort test in the condition below still sends
        ' that case to the end-of-batch path.
        Dim ID As Integer, ScrID As Integer
        If BatAbortFlag = False Then
            ID = ReadID
            ScrID = ReadScr
            ' Moves on from the current (ReadID, ReadScr) in order: ScrID 1 to 11 within an ID,
            ' then the next ID. For example, ReadID 3 with ReadScr 11 becomes ScrID 1 of ID 4.
            ' ReadID 14 with ReadScr 11 pushes ID to 15, which ends the batch.
            Do While ID <= 14
                ScrID += 1
                If ScrID > 11 Then
                    ScrID = 1 : ID += 1
                    If ID > 14 Then
                        Exit Do
                    End If
                End If

                ' ScrID 1 and 2 map to columns 0 and 1 of cbxCnf. ScrID 3 and above map to cbxScr
                ' column ScrID-3.
                If ScrID <= 2 Then
                    If cbxCnf(ID - 1, ScrID - 1).Checked Then
                        ReadID = ID : ReadScr = ScrID
                        Exit Do
                    End If
                Else
                    If cbxScr(ID - 1, (ScrID - 2) - 1).Checked Then
                        ReadID = ID : ReadScr = ScrID
                        Exit Do
                    End If
                End If
            Loop
        End If

        ' A checked item was found. AccFlag 1 and the re-enabled interval timer resume the read
        ' with the new ReadID/ReadScr.
        If ID <= 14 And BatAbortFlag = False Then
            AccFlag = 1 : tmInterval.Enabled = True
            Exit Sub
        Else
            'end of batch operations
            If BatAbortFlag = False Then
                ' In debug mode the status text also shows the time since TimeLapStart.
                tsslbStatus.Text = R_INFO(1)
                If EditorMain.Debug_Mode <> 0 Then
                    TimeLapEnd = Now
                    TimeLapTime = TimeLapEnd - TimeLapStart
                    tsslbStatus.Text = R_INFO(1) & " " & TimeLapTime.ToString
                End If
            Else
                tsslbStatus.Text = R_INFO(2)
                ' The abort flag is reset here so that the next batch starts clean.
                BatAbortFlag = False
            End If

            ' The batch buttons are enabled again only while CAN is connected and at least one
            ' device is connected.
            If EditorMain.CANConnectState = 0 Or ConnectCount = 0 Then
                btnBatRead.Enabled = False : btnBatWrite.Enabled = False
            Else
                btnBatRead.Enabled = True : btnBatWrite.Enabled = True
            End If
            btnBatRead.BackColor = Color.LightCyan
            btnAbort.Enabled = False : btnClose.Enabled = True

            Me.Cursor = Cursors.Default : pbRD.Visible = False

            ' 固定・基本・モータ設定が全て読めたIDは設定読み取り済み
            For ReadID = 1 To 14
                ' Models 7 and 8 count as config-read once the fixed and basic flags have bit 0
                ' set. All other models also need bit 0 of the motor config flag. ReadConfigFlag
                ' is only ever set here, never cleared.
                If EditorMain.ModelName(ReadID - 1) <> 7 And EditorMain.ModelName(ReadID - 1) <> 8 Then
                    If (EditorMain.ReadFixedConfigFlag(ReadID - 1) And &H1) = &H1 And
                        (EditorMain.ReadBasicConfigFlag(ReadID - 1) And &H1) = &H1 And
                        (EditorMain.ReadMotorConfigFlag(ReadID - 1) And &H1) = &H1 Then
                        EditorMain.ReadConfigFlag(ReadID - 1) = &H1
                    End If
                Else
                    If (EditorMain.ReadFixedConfigFlag(ReadID - 1) And &H1) = &H1 And
                        (EditorMain.ReadBasicConfigFlag(ReadID - 1) And &H1) = &H1 Then
                        EditorMain.ReadConfigFlag(ReadID - 1) = &H1
                    End If
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Runs on the worker thread, but every step is marshalled with Me.Invoke because the steps
    ''' touch controls. The worker thread therefore just waits while the UI thread does the CAN
    ''' work.
    ''' </summary>
    Private Sub bwRead_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwRead.DoWork
        Dim proc1 As New MsgBxDelegate(AddressOf MsgBx_sub)
        Dim proc2 As New BasicConfigReadDelegate(AddressOf BasicConfigRead_Sub)
        Dim proc3 As New MotorConfigReadDelegate(AddressOf MotorConfigRead_Sub)
        Dim proc4 As New OneScriptReadDelegate(AddressOf OneScriptRead_Sub)
        Dim proc5 As New PointDataReadDelegate(AddressOf PointDataRead_Sub)
        '-------------------------------------------
        ' call from BackgroundWorker that executes on separate thread
        '-------------------------------------------
        Try
            If (ReadScr = 1) Then
                Me.Invoke(proc2)    ' run on UI thread
            ElseIf (ReadScr = 2) Then
                Me.Invoke(proc3)    ' run on UI thread
            ElseIf (ReadScr <= 10 And ReadScr > 2) Then
                Me.Invoke(proc4)    ' run on UI thread
            Else
                Me.Invoke(proc5)    ' run on UI thread

            End If

        Catch ex As Exception
            ' Any exception from a step resets the cursor and shows the receive-error text with
            ' the exception message, both on the UI thread.
            Me.Invoke(New MethodInvoker(Sub() Me.Cursor = Cursors.Default))
            Me.Invoke(proc1, EditorMain.ERR_MSG_SCRIPT_RECEIVE + ex.Message)
        End Try

    End Sub

    Private Sub bwRead_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwRead.RunWorkerCompleted
        ' called by BackgroundWorker after DoWork processing completes
        bwRead.Dispose()
        ' OneReadEnd signals that this item is finished. Per the handler's summary, this leads to
        ' ReadControl_Handler advancing to the next item.
        RaiseEvent OneReadEnd()
    End Sub

    Private Sub btnBatWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatWrite.Click
        Dim i As Integer
        Dim ans As DialogResult
        Dim lockm As Boolean
        Dim ret As Integer
        Dim cursor As Cursor
        Dim j As Integer
        Dim lockst As String
        Dim islock As Boolean
        ' Batch write is refused while motor-control data is being received.
        If (EditorMain.IsReceiveMotorCont() = True) Then
            EditorMain.MessageBx(EditorMain.CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE(), EditorMain.TTL_COM_PORT(),
                                        MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub

        End If

        ' Clears the per-ID markers (14 entries) that the config write steps set when they run.
        Array.Clear(WBCFlag, 0, 14)
        Array.Clear(WMCFlag, 0, 14)

        lockst = "ID"
        islock = False

        ' For each connected ID, records whether any checked item is locked (LockFlg 0). Config
        ' items use lock column j-1, and every script shares lock column 2. Each locked ID is
        ' added to the list once: with IDs 2 and 5 locked, lockst becomes "ID2,5,".
        For i = 1 To 14
            If (EditorMain.ConnectedID(i - 1) <> 0) Then
                For j = 1 To 11
                    If (j < 3) Then
                        If ((cbxCnf(i - 1, j - 1).Checked = True) AndAlso (Me.LockFlg(i - 1, j - 1) = 0)) Then
                            islock = True
                            lockst = lockst & i.ToString & ","
                            Exit For
                        End If
                    Else
                        If ((cbxScr(i - 1, j - 3).Checked = True) AndAlso (Me.LockFlg(i - 1, 2) = 0)) Then
                            islock = True
                            lockst = lockst & i.ToString & ","
                            Exit For
                        End If
                    End If
                Next j
            End If
        Next i

        ans = Windows.Forms.DialogResult.OK

        ' Cancel here abandons the write. OK goes on, and the locked items are unchecked further
        ' below.
        If (islock = True) Then
            ans = EditorMain.MessageBx(String.Format(EditorMain.WRN_MSG_BATCH_WRT_LOCK, lockst),
                                                EditorMain.TTL_LOCKED_SELECT_ITEM,
                                                MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)

        End If

        If (ans = Windows.Forms.DialogResult.OK) Then

            For i = 1 To 14
                If (EditorMain.ConnectedID(i - 1) <> 0) Then

                    ' check fixed items were read
                    If (EditorMain.ReadFixedConfigFlag(i - 1) <> 0) Then
                        cursor = Me.Cursor
                        Me.Cursor = Cursors.WaitCursor
                        ret = EditorMain.FixParamRead(i)
                        Me.Cursor = cursor
                        If (ret = 0) Then
                            EditorMain.ReadFixedConfigFlag(i - 1) = EditorMain.ReadFixedConfigFlag(i - 1) Or 1
                            EditorMain.FixedConfigModifyFlag(i - 1) = 0
                            EditorMain.SetIDToolTip(DispID)
                            If EditorMain.PointDispOn = True Then
                                PointDataDlg.SetIDToolTip(DispID)
                            End If
                        End If

                        ' If this is the ID shown in the editor, the scroll range and the
                        ' line-number width are updated. MaxLineNo 100 gives "99", which is 2
                        ' digits wide.
                        If (i = EditorMain.DispFixedID) Then
                            EditorMain.vsbScriptScroll.Maximum = EditorMain.DefineClass.MaxLineNo(i - 1)
                            EditorMain.LineNoFig = (EditorMain.DefineClass.MaxLineNo(EditorMain.DispFixedID - 1) - 1).ToString.Length
                        End If
                    End If

                    ' The mismatch message shows the version as hex. Bits 16 and up come first,
                    ' then the low 16 bits zero-padded to 4 digits: &H10203 is shown as 1 and
                    ' 0203.
                    If (EditorMain.isFirmEditorVersion(i) = False) Then
                        ans = EditorMain.MessageBx(String.Format(EditorMain.WRN_MSG_EDT_MISSMATCH,
                                            i, Hex((EditorMain.CommonClass.SEED(i - 1).FSet.EditorVer.Ver And &HFFFFFF0000L) >> 16),
                                            EditorMain.PadZeroM(Hex(EditorMain.CommonClass.SEED(i - 1).FSet.EditorVer.Ver And &HFFFF&), 4)), EditorMain.TTL_EDIT_MISMATCH(),
                        MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)
                    Else
                        ans = Windows.Forms.DialogResult.OK
                    End If

                    ' Cancel on any ID stops the loop, and ans stays Cancel, so nothing more
                    ' happens. Without connected IDs, ans keeps the OK from the lock step.
                    If (ans = Windows.Forms.DialogResult.Cancel) Then
                        Exit For
                    End If
                End If
            Next i

            If (ans = Windows.Forms.DialogResult.OK) Then

                ' The password dialog must return OK before anything is written.
                EditorMain.PasswordResult = False
                If (EditorMain.ConfigPassword(2, 1) = Windows.Forms.DialogResult.OK) Then
                    cursor = Me.Cursor
                    Me.Cursor = Cursors.WaitCursor
                    lockm = True
                    For i = 1 To 14
                        ' Checks every connected ID. A script state of 0 or 3 then needs a zero
                        ' motor state. A non-zero motor state clears lockm, so the write is
                        ' silently skipped.
                        If (EditorMain.ConnectedID(i - 1) = 1) Then
                            ret = EditorMain.IsScriptState(i)
                            If (ret = 0) Or (ret = 3) Then
                                ret = EditorMain.IsMotorState(i, 0)
                                If (ret <> 0) Then
                                    lockm = False
                                End If
                            ElseIf (ret <> 0) Then
                                Me.Cursor = cursor
                                lockm = False
                                If (ret = 1) Or (ret = 2) Then
                                    EditorMain.MessageBx(EditorMain.WRN_MSG_ACTIVE_NOTREAD_SCRP, EditorMain.TTL_WRN(),
                                                                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                ElseIf (ret = -1) Then
                                    EditorMain.MessageBx(EditorMain.WRN_MSG_CAN_ERROR + vbCrLf + vbCrLf +
                                                        EditorMain.WRN_MSG_CABL_CONNECT(), EditorMain.TTL_WRN(),
                                                                     MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                End If
                                Exit Sub
                            End If
                        End If
                    Next i
                    Me.Cursor = cursor
                    If (lockm = True) Then

                        ' Resets every checkbox colour to bc, so the completion colour from the
                        ' earlier batch is removed.
                        For i = 1 To 14
                            For j = 1 To 2
                                Me.cbxCnf(i - 1, j - 1).BackColor = bc
                            Next j
                            For j = 1 To 8
                                Me.cbxScr(i - 1, j - 1).BackColor = bc
                            Next j
                            Me.cbxPd(i - 1).BackColor = bc

                            ' Unchecks every item of unconnected IDs. For models 7 and 8 it
                            ' unchecks motor config and point data, and for all IDs it unchecks
                            ' locked items, using the same lock columns as the check above.
                            If (EditorMain.ConnectedID(i - 1) = 0) Then
                                For j = 0 To 1
                                    Me.cbxCnf(i - 1, j).Checked = False
                                Next j
                                For j = 0 To 7
                                    Me.cbxScr(i - 1, j).Checked = False
                                Next j
                                Me.cbxPd(i - 1).Checked = False
                            Else
                                If ((EditorMain.ModelName(i - 1) = 7) Or (EditorMain.ModelName(i - 1) = 8)) Then
                                    Me.cbxCnf(i - 1, 1).Checked = False
                                    Me.cbxPd(i - 1).Checked = False
                                End If
                                For j = 1 To 11
                                    If (j < 3) Then
                                        If (Me.LockFlg(i - 1, j - 1) = 0) Then
                                            Me.cbxCnf(i - 1, j - 1).Checked = False
                                        End If
                                    Else
                                        If (Me.LockFlg(i - 1, 2) = 0) Then
                                            Me.cbxScr(i - 1, j - 3).Checked = False
                                        End If
                                    End If
                                Next j
                            End If
                        Next i

                        WriteID = 0
                        WriteScr = 0
                        Me.SelectNumber = 0

                        ' Counts the remaining checked items and takes the first one in scan order
                        ' as the starting target. The order is ID first, then config 1 and 2,
                        ' scripts 3 to 10, and point data 11. For example, if only ID 4's script 2
                        ' is checked, WriteID is 4 and WriteScr is 4.
                        For i = 1 To 14
                            For j = 1 To 2
                                If (Me.cbxCnf(i - 1, j - 1).Checked = True) Then
                                    Me.SelectNumber += 1
                                    If (WriteID = 0) Then
                                        WriteID = i
                                    End If
                                    If (WriteScr = 0) Then
                                        WriteScr = j
                                    End If
                                End If
                            Next j
                            For j = 1 To 8
                                If (Me.cbxScr(i - 1, j - 1).Checked = True) Then
                                    Me.SelectNumber += 1
                                    If (WriteID = 0) Then
                                        WriteID = i
                                    End If
                                    If (WriteScr = 0) Then
                                        WriteScr = j + 2
                                    End If
                                End If
                            Next j
                            If (cbxPd(i - 1).Checked = True) Then
                                Me.SelectNumber += 1
                                If (WriteID = 0) Then
                                    WriteID = i
                                End If
                                If (WriteScr = 0) Then
                                    WriteScr = 11
                                End If
                            End If
                        Next i


                        ' After confirmation, the progress bar is sized to the item count and
                        ' monitoring is stopped. AccFlag 2 with the re-enabled interval timer
                        ' marks a write in progress.
                        If (Me.SelectNumber > 0) Then
                            ans = EditorMain.MessageBx(EditorMain.CNF_MSG_BATCH_WRITE, EditorMain.TTL_BATCH_WRITE,
                                        MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                            If (ans = Windows.Forms.DialogResult.OK) Then
                                pbRD.Maximum = Me.SelectNumber
                                pbRD.Value = 0
                                pbRD.Visible = True
                                tsslbStatus.Text = W_INFO(0)
                                EditorMain.MonitorStop = True

                                btnBatWrite.BackColor = Color.Gold
                                btnBatWrite.Enabled = False
                                btnBatRead.Enabled = False
                                btnAbort.Enabled = True
                                btnClose.Enabled = False
                                Me.Cursor = Cursors.WaitCursor
                                AccFlag = 2
                                tmInterval.Enabled = True
                            End If
                        Else
                            ' Nothing writable is left after pruning, so the user is told to
                            ' select items first.
                            EditorMain.MessageBx(EditorMain.WRN_MSG_SEL_WRITABLE_BEFORE, EditorMain.TTL_BATCH_WRITE,
                                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes basic config only when lock column 0 is 1. Success sets bit 1 of the read flag and
    ''' clears the modified flag. The WBCFlag marker, the done colour and the progress step are
    ''' applied whether the write succeeded or not. A locked item changes nothing.
    ''' </summary>
    Private Sub BasicConfigWrite_Sub()

        Dim ret As Integer

        If (Me.LockFlg(Me.WriteID - 1, 0) = 1) Then
            ret = EditorMain.BasicParamWrite(Me.WriteID, 0)
            If (ret = 0) Then
                EditorMain.ReadBasicConfigFlag(Me.WriteID - 1) = EditorMain.ReadBasicConfigFlag(Me.WriteID - 1) Or 2
                EditorMain.BasicConfigModifyFlag(WriteID - 1) = 0
            End If
            WBCFlag(WriteID - 1) = 1
            Me.cbxCnf(Me.WriteID - 1, Me.WriteScr - 1).BackColor = Me.COMPLETE_COLOR
            Me.pbRD.Value += 1

        End If

    End Sub

    ''' <summary>
    ''' Same pattern as the basic write, using lock column 1. A successful write that CheckReboot
    ''' reports as 1 also records a pending reboot for this ID in MtrCnfReboot.
    ''' </summary>
    Private Sub MotorConfigWrite_Sub()

        Dim ret As Integer

        If (Me.LockFlg(Me.WriteID - 1, 1) = 1) Then
            ret = EditorMain.MotorParamWrite(Me.WriteID)
            If (ret = 0) Then
                EditorMain.ReadMotorConfigFlag(Me.WriteID - 1) = EditorMain.ReadMotorConfigFlag(Me.WriteID - 1) Or 2
                EditorMain.MotorConfigModifyFlag(WriteID - 1) = 0
                If (EditorMain.CheckReboot(Me.WriteID) = 1) Then
                    EditorMain.MtrCnfReboot(WriteID - 1) = 1
                End If
            End If
            WMCFlag(WriteID - 1) = 1
            Me.cbxCnf(Me.WriteID - 1, Me.WriteScr - 1).BackColor = Me.COMPLETE_COLOR
            Me.pbRD.Value += 1

        End If

    End Sub

    Private Sub OneScriptWrite_Sub()

        Dim i As Integer
        Dim TDT(9) As Byte
        Dim fst_lno As Integer
        Dim last_lno As Integer
        Dim line_no As Integer

        If (Me.LockFlg(Me.WriteID - 1, 2) = 1) Then
            EditorMain.CANPortDiscared()
            ' When SEEDPC_Mode is 0, a single ProgramWriteStart covers the whole line range,
            ' followed by one ProgramWrite per line. Otherwise every line gets its own start with
            ' a count of 1, then its write.
            If (EditorMain.SEEDPC_Mode = 0) Then

                EditorMain.ScriptClass.ProgramWriteStart(Me.WriteID, Me.WriteScr - 2, 1, EditorMain.DefineClass.MaxLineNo(Me.WriteID - 1) - 1, 0)
                fst_lno = 1
                last_lno = EditorMain.DefineClass.MaxLineNo(Me.WriteID - 1) - 1
                For i = fst_lno To last_lno
                    ' The 10-byte line buffer is cleared first, so a short hex string leaves zeros
                    ' in the remaining bytes.
                    Array.Clear(TDT, 0, 10)
                    If (Me.DispID = Me.WriteID And Me.DispScr = (Me.WriteScr - 2)) Then
                        Call HexToByte(EditorMain.SPDUndo(EditorMain.UndoDisp, i - 1), TDT)
                    Else
                        Call HexToByte(EditorMain.StepProgramData(Me.WriteID - 1, Me.WriteScr - 2 - 1, i - 1), TDT)
                    End If
                    EditorMain.ScriptClass.ProgramWrite(Me.WriteID, i, TDT, 0)
                Next i
            Else
                For line_no = 1 To (EditorMain.DefineClass.MaxLineNo(Me.WriteID - 1) - 1)
                    EditorMain.ScriptClass.ProgramWriteStart(Me.WriteID, Me.WriteScr - 2, line_no, 1, 0)
                    Array.Clear(TDT, 0, 10)
                    If (Me.DispID = Me.WriteID And Me.DispScr = (Me.WriteScr - 2)) Then
                        Call HexToByte(EditorMain.SPDUndo(EditorMain.UndoDisp, line_no - 1), TDT)
                    Else
                        Call HexToByte(EditorMain.StepProgramData(Me.WriteID - 1, Me.WriteScr - 2 - 1, line_no - 1), TDT)
                    End If
                    EditorMain.ScriptClass.ProgramWrite(Me.WriteID, line_no, TDT, 0)
                Next line_no

            End If

            ' After all the lines are sent, the ROM write is issued once for the device.
            EditorMain.ScriptClass.ScriptROMWrite(Me.WriteID)

            EditorMain.StepModifyFlag(Me.WriteID - 1, Me.WriteScr - 2 - 1) = 1
            Me.cbxScr(Me.WriteID - 1, (Me.WriteScr - 2) - 1).BackColor = Me.COMPLETE_COLOR
            Me.pbRD.Value += 1
        End If

    End Sub

    ''' <summary>
    ''' Writes all point data of WriteID, gated by the same lock column 2 as the scripts. Only a
    ''' zero return from AllPointWrite refreshes the original copy, updates the point window,
    ''' colours the checkbox and advances the progress bar.
    ''' </summary>
    Private Sub PointDataWrite_Sub()


        If (Me.LockFlg(Me.WriteID - 1, 2) = 1) Then
            EditorMain.CANPortDiscared()
            If (EditorMain.AllPointWrite(Me.WriteID) = 0) Then
                EditorMain.RenewOrgPointData(Me.WriteID)
                If (EditorMain.PointDispOn = True) Then
                    PointDataDlg.OneIDPointDisp(WriteID)
                    If (PointDataDlg.CompPointData(WriteID) = True) Then
                        EditorMain.PointModifyFlag(WriteID - 1) = 0

                    Else
                        EditorMain.PointModifyFlag(WriteID - 1) = 1

                    End If
                End If
                Me.cbxPd(Me.WriteID - 1).BackColor = Me.COMPLETE_COLOR
                EditorMain.PointModifyFlag(WriteID - 1) = 1
                Me.pbRD.Value += 1
            End If

        End If

    End Sub

End Class
