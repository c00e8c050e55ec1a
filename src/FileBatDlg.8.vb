' Runs batch transfers of the items chosen in the dialog's checkbox grid, both to the device and
' to or from files in a folder. Each of 14 IDs has 11 slots: slots 1-2 are the cbxCnf
' configuration boxes, slots 3-10 are the eight cbxScr script boxes, and slot 11 is point data
' (cbxPd). A menu click picks the first checked slot, sets AccFlag and starts a one-shot timer.
' The timer tick starts a BackgroundWorker, which hands the actual transfer back to the UI thread
' through Me.Invoke. Its completion raises an end event, and a control handler then moves to the
' next checked slot or, at the end or on abort, restores the buttons, the monitor and the summary
' flags.
Partial Public Class FileBatDlg
    Inherits System.Windows.Forms.Form

#Region "main画面の変数を参照するための変数"
#End Region

#Region "Event定義"
#Region "Normal Read"
#End Region

#Region "Normal Write"
#End Region

#End Region


#Region "ファイルへデータ書込み　コントロール"
#Region "ファイル書込み　Dialog内 処理"


    ''' <summary>
    ''' Runs on the worker thread but does no transfer itself: each branch passes a delegate to
    ''' Me.Invoke, so the chosen write routine runs synchronously on the UI thread while this thread
    ''' waits. WriteScr picks the routine: 1 is basic config, 2 is motor config, 3 through 10 is one
    ''' script, and any other value, including slot 11 or 0, is point data.
    ''' </summary>
    Private Sub bwWrite_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwWrite.DoWork
        Dim MsgDelg As New MsgBxDelegate(AddressOf MsgBx_sub)
        Dim MtWtDelg As New BasicConfigReadDelegate(AddressOf BasicConfigWrite_Sub)
        Dim MtWtDelg1 As New MotorConfigReadDelegate(AddressOf MotorConfigWrite_Sub)
        Dim Scr0Delg As New OneScriptWriteDelegate(AddressOf OneScriptWrite_Sub)
        Dim Scr00Delg As New PointDataWriteDelegate(AddressOf PointDataWrite_Sub)
        Try
            If WriteScr = 1 Then
                Me.Invoke(MtWtDelg)
            ElseIf WriteScr = 2 Then
                Me.Invoke(MtWtDelg1)
            ElseIf WriteScr > 2 And WriteScr <= (8 + 2) Then
                Me.Invoke(Scr0Delg)
            Else
                Me.Invoke(Scr00Delg)
            End If
        Catch ex As Exception
            ' The invoked routine's exception lands here, still on the worker thread, so the
            ' cursor reset and the error box also go through Invoke to reach the UI thread.
            Me.Invoke(New MethodInvoker(Sub() Me.Cursor = Cursors.Default))

            Me.Invoke(MsgDelg, EditorMain.ERR_MSG_EXCEPTION_BATCH_TRANSMIT_SCRIPT + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' DoWork catches its own exceptions and returns normally, so OneWriteEnd is raised even when
    ''' the item failed and was reported.
    ''' </summary>
    Private Sub bwWrite_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwWrite.RunWorkerCompleted
        RaiseEvent OneWriteEnd()
    End Sub
    ''' <summary>
    ''' 1項目の書き込み終了(OneWriteEnd)で次のチェック項目へ進み、tmInterval を再起動する。
    ''' 全項目終了または中断でモニタとボタン等を元に戻す。FileWriteControl_Handler と同じ進め方。
    ''' </summary>
    Private Sub WriteControl_Handler()
        ' ID and ScrID start from WriteID/WriteScr, the item just written. The fields are
        ' overwritten only when a later checked slot is found.
        Dim ID As Integer, ScrID As Integer
        If BatAbortFlag = False Then
            ID = WriteID
            ScrID = WriteScr
            ' Scans forward in slot order, 11 slots per ID. Example: after ID 3 slot 11, ScrID
            ' becomes 12 and wraps to slot 1 of ID 4, so cbxCnf(3, 0) is tested next. Moving past
            ' ID 14 leaves ID at 15, which ends the batch below.
            Do While ID <= 14
                ScrID += 1
                If ScrID > 11 Then
                    ScrID = 1 : ID += 1
                    If ID > 14 Then
                        Exit Do
                    End If
                End If

                ' Slots 1-2 map to cbxCnf columns 0-1. Every higher slot is looked up in cbxScr at
                ' column ScrID - 3, so slot 3 is script column 0.
                If ScrID <= 2 Then
                    If cbxCnf(ID - 1, ScrID - 1).Checked Then
                        WriteID = ID : WriteScr = ScrID
                        Exit Do
                    End If
                Else
                    If cbxScr(ID - 1, (ScrID - 2) - 1).Checked Then
                        WriteID = ID : WriteScr = ScrID
                        Exit Do
                    End If
                End If
            Loop
        End If

        ' When BatAbortFlag skipped the search, ID keeps its default 0, so the flag test is what
        ' sends an aborted batch to cleanup. Otherwise AccFlag 2 and tmInterval schedule the next
        ' write.
        If ID <= 14 And BatAbortFlag = False Then
            AccFlag = 2 : tmInterval.Enabled = True
            Exit Sub
        Else
            'end of batch operations
            If BatAbortFlag = False Then
                ' W_INFO(1) reports normal completion and W_INFO(2) reports an abort.
                tsslbStatus.Text = W_INFO(1)
            Else
                ' Clearing the abort flag here stops the next batch from inheriting the abort.
                BatAbortFlag = False
                tsslbStatus.Text = W_INFO(2)
            End If

            '=====monitor on !!=========================================
            EditorMain.MonitorStop = False
            ' The batch buttons come back only when the CAN link state is nonzero and ConnectCount
            ' is nonzero. Otherwise both stay disabled after the batch.
            If EditorMain.CANConnectState = 0 Or ConnectCount = 0 Then
                btnBatRead.Enabled = False : btnBatWrite.Enabled = False
            Else
                btnBatRead.Enabled = True : btnBatWrite.Enabled = True
            End If
            btnBatWrite.BackColor = Color.PeachPuff
            btnAbort.Enabled = False : btnClose.Enabled = True

            Me.Cursor = Cursors.Default : pbRD.Visible = False

            ' 固定・基本・モータ設定が全て書けたIDは設定書き込み済み
            For WriteID = 1 To 14
                ' Reuses the WriteID field as the loop counter, leaving it at 15 afterwards; each
                ' new batch reassigns it before use. ReadConfigFlag is set to &H2 only when the
                ' fixed, basic and motor flags all carry bit &H2; models 7 and 8 do not need the
                ' motor flag. The flag is never cleared here.
                If EditorMain.ModelName(WriteID - 1) <> 7 And EditorMain.ModelName(WriteID - 1) <> 8 Then
                    If (EditorMain.ReadFixedConfigFlag(WriteID - 1) And &H2) = &H2 And
                        (EditorMain.ReadBasicConfigFlag(WriteID - 1) And &H2) = &H2 And
                        (EditorMain.ReadMotorConfigFlag(WriteID - 1) And &H2) = &H2 Then
                        EditorMain.ReadConfigFlag(WriteID - 1) = &H2
                    End If
                Else
                    If (EditorMain.ReadFixedConfigFlag(WriteID - 1) And &H2) = &H2 And
                        (EditorMain.ReadBasicConfigFlag(WriteID - 1) And &H2) = &H2 Then
                        EditorMain.ReadConfigFlag(WriteID - 1) = &H2
                    End If
                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' The workers call this through a delegate and Invoke, so the error box always opens on the UI
    ''' thread.
    ''' </summary>
    Private Sub MsgBx_sub(ByVal msg As String)
        EditorMain.MessageBx(msg, EditorMain.TTL_UNEXPECTED_ERR, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub
#End Region

    ''' <summary>
    ''' Disabling the timer first makes it a one-shot: each tick starts at most one worker run, and
    ''' another run starts only when a control handler re-enables the timer. AccFlag 1 starts a file
    ''' read and 2 starts a file write; any other value starts nothing.
    ''' </summary>
    Private Sub tmFileInterval_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmFileInterval.Tick
        '=====Disable====================================================
        tmFileInterval.Enabled = False
        '================================================================
        If AccFlag = 1 Then
            bwFileRead.RunWorkerAsync()
        ElseIf AccFlag = 2 Then
            bwFileWrite.RunWorkerAsync()
        End If
    End Sub
#End Region

#Region "FileReadEvent Control"

    Private Sub 開くOToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 開くOToolStripMenuItem.Click
        Dim ID As Integer, ScrID As Integer
        Dim ret As DialogResult
        '=====Read FixedConfig each ID==================================================
        For ID = 1 To 14
            ' Only IDs that are connected and already have a nonzero fixed-config flag are
            ' re-read. The modify flag is cleared whether or not the read succeeds, and bit &H1 is
            ' added only when FixParamRead returns 0.
            If EditorMain.ConnectedID(ID - 1) <> 0 AndAlso EditorMain.ReadFixedConfigFlag(ID - 1) <> 0 Then
                Dim OldCursor As System.Windows.Forms.Cursor = Me.Cursor
                Me.Cursor = Cursors.WaitCursor
                Dim ReadResult As Integer = EditorMain.FixParamRead(ID)
                EditorMain.FixedConfigModifyFlag(ID - 1) = 0
                Me.Cursor = OldCursor
                If ReadResult = 0 Then
                    EditorMain.ReadFixedConfigFlag(ID - 1) = EditorMain.ReadFixedConfigFlag(ID - 1) Or &H1
                    EditorMain.SetIDToolTip(DispID)
                    If EditorMain.PointDispOn Then
                        PointDataDlg.SetIDToolTip(DispID)
                    End If
                End If
                ' For the displayed ID, the scrollbar maximum follows MaxLineNo, and LineNoFig is
                ' the digit count of the highest line index. Example: MaxLineNo 1000 gives 999, so
                ' LineNoFig is 3.
                If ID = EditorMain.DispFixedID Then
                    EditorMain.vsbScriptScroll.Maximum = EditorMain.DefineClass.MaxLineNo(ID - 1)
                    EditorMain.LineNoFig = (EditorMain.DefineClass.MaxLineNo(EditorMain.DispFixedID - 1) - 1).ToString.Length
                End If
            End If
            ' The version check runs for every ID, connected or not. The mismatch text splits Ver
            ' in two: bits 16 to 39 in hex, then the low 16 bits as four hex digits. Cancel on any
            ' ID ends the loop with ret at Cancel, so nothing below runs.
            If Not EditorMain.isFirmEditorVersion(ID) Then
                ret = EditorMain.MessageBx(String.Format(EditorMain.WRN_MSG_EDT_MISSMATCH, ID, Hex((EditorMain.CommonClass.SEED(ID - 1).FSet.EditorVer.Ver And &HFFFFFF0000L) >> 16), EditorMain.PadZeroM(Hex(EditorMain.CommonClass.SEED(ID - 1).FSet.EditorVer.Ver And &HFFFFL), 4)), EditorMain.TTL_EDIT_MISMATCH, MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)
            Else
                ret = DialogResult.OK
            End If
            If ret = DialogResult.Cancel Then Exit For
        Next
        '===============================================================================
        If ret = DialogResult.OK Then
            For ID = 1 To 14
                For ScrID = 1 To 2
                    cbxCnf(ID - 1, ScrID - 1).BackColor = bc
                Next

                For ScrID = 1 To 8
                    cbxScr(ID - 1, ScrID - 1).BackColor = bc
                Next

                cbxPd(ID - 1).BackColor = bc

                ' For models 7 and 8, the second config box and the point-data box are unchecked
                ' before counting, so those items cannot join the batch.
                If EditorMain.ModelName(ID - 1) = 7 Or EditorMain.ModelName(ID - 1) = 8 Then
                    cbxCnf(ID - 1, 1).Checked = False
                    cbxPd(ID - 1).Checked = False
                End If
            Next

            ' ReadID/ReadScr become the first checked slot in scan order, and SelectNumber becomes
            ' the total number of checked boxes, which sizes the progress bar. Both fields stay
            ' zero until the first hit, so they are set together. Example: with only ID 2 script 1
            ' and ID 5 config 2 checked, ReadID is 2, ReadScr is 3 and SelectNumber is 2.
            ReadID = 0 : ReadScr = 0
            ReadFolder = "" : SelectNumber = 0
            For ID = 1 To 14
                For ScrID = 1 To 2
                    If cbxCnf(ID - 1, ScrID - 1).Checked Then
                        SelectNumber += 1
                        If ReadID = 0 Then ReadID = ID
                        If ReadScr = 0 Then ReadScr = ScrID
                    End If
                Next
                For ScrID = 1 To 8
                    If cbxScr(ID - 1, ScrID - 1).Checked Then
                        SelectNumber += 1
                        If ReadID = 0 Then ReadID = ID
                        If ReadScr = 0 Then ReadScr = ScrID + 2
                    End If
                Next
                If cbxPd(ID - 1).Checked Then
                    SelectNumber += 1
                    ' This is a single-line If, so both assignments are conditional: point data
                    ' becomes slot 11 only when nothing earlier was checked.
                    If ReadID = 0 Then ReadID = ID : ReadScr = 11
                End If
            Next

            ' With nothing checked, the user is warned and no folder is asked for.
            If SelectNumber <> 0 Then
                '=====Get AccessFolder==========================================================
                If AccessFolder <> "" Then FolderBrowserDialog1.SelectedPath = AccessFolder
                FolderBrowserDialog1.ShowNewFolderButton = False
                FolderBrowserDialog1.Description = EditorMain.CNF_MSG_READ_FOLDER_BROWSER
                ret = FolderBrowserDialog1.ShowDialog
                '===============================================================================
                If ret = DialogResult.OK Then
                    ' The chosen folder is kept in AccessFolder and is used as the starting path
                    ' the next time the browser opens.
                    AccessFolder = FolderBrowserDialog1.SelectedPath
                    For ID = 1 To 14
                        For ScrID = 1 To 2
                            cbxCnf(ID - 1, ScrID - 1).BackColor = bc
                        Next

                        For ScrID = 1 To 8
                            cbxScr(ID - 1, ScrID - 1).BackColor = bc
                        Next

                        cbxPd(ID - 1).BackColor = bc
                    Next

                    ' A second confirmation before the read replaces the current data. Cancel
                    ' leaves the dialog idle with no batch started.
                    ret = EditorMain.MessageBx(EditorMain.CNF_MSG_SEL_DATA_LOST, EditorMain.TTL_BATCH_FILE_READ, MessageBoxButtons.OKCancel, MessageBoxIcon.Information)
                    If ret = DialogResult.OK Then
                        ' The progress bar counts completed items out of SelectNumber.
                        pbRD.Maximum = SelectNumber : pbRD.Value = 0 : pbRD.Visible = True
                        tsslbStatus.Text = FR_INFO(0)
                        '=====monitor off !!=========================================
                        EditorMain.MonitorStop = True
                        '===========================================================
                        btnBatRead.Enabled = False : btnBatWrite.Enabled = False : btnAbort.Enabled = True : btnClose.Enabled = False
                        '=================================================================================================================

                        Me.Cursor = Cursors.WaitCursor
                        ' ProgressUndoBuff is called only when the first item to read is the one
                        ' currently displayed (DispID, DispScr).
                        If DispID = ReadID And DispScr = ReadScr Then
                            EditorMain.ProgressUndoBuff()
                        End If
                        LastID = 0
                        ' LastID is reset for the new batch, and AccFlag 1 sends the timer tick to
                        ' bwFileRead.
                        AccFlag = 1 : tmFileInterval.Enabled = True
                    End If
                End If
            Else
                EditorMain.MessageBx(EditorMain.WRN_MSG_SEL_BEFORE, EditorMain.TTL_BATCH_FILE_READ, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the same forward scan as WriteControl_Handler, over ReadID/ReadScr. ReadFolder is
    ''' cleared each time the scan moves to a new ID, so no folder value carries over from one ID to
    ''' the next.
    ''' </summary>
    Private Sub FileReadControl_Handler()
        Dim ID As Integer, ScrID As Integer
        If BatAbortFlag = False Then
            ID = ReadID
            ScrID = ReadScr
            Do While ID <= 14
                ScrID += 1
                If ScrID > 11 Then
                    ScrID = 1 : ID += 1
                    ReadFolder = ""
                    If ID > 14 Then
                        Exit Do
                    End If
                End If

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


        ' Schedules the next read through tmFileInterval with AccFlag 1. An abort, or moving past
        ' ID 14, falls through to the cleanup.
        If ID <= 14 And BatAbortFlag = False Then
            AccFlag = 1 : tmFileInterval.Enabled = True
            Exit Sub
        Else
            'end of batch operations
            If BatAbortFlag = False Then
                tsslbStatus.Text = FR_INFO(1)
            Else
                tsslbStatus.Text = FR_INFO(2)
                ' The abort flag is cleared after the aborted status is shown, so the next batch
                ' starts unaborted.
                BatAbortFlag = False
            End If

            '=====monitor on !!=========================================
            EditorMain.MonitorStop = False
            ' The button rule is the same as for device writes: both batch buttons stay disabled
            ' without a CAN link or a connected ID.
            If EditorMain.CANConnectState = 0 Or ConnectCount = 0 Then
                btnBatRead.Enabled = False : btnBatWrite.Enabled = False
            Else
                btnBatRead.Enabled = True : btnBatWrite.Enabled = True
            End If
            btnAbort.Enabled = False : btnClose.Enabled = True
            '===========================================================

            Me.Cursor = Cursors.Default : pbRD.Visible = False

            ' Each required flag counts as loaded when it has bit &H1 or bit &H4. When all
            ' required flags pass, ReadConfigFlag becomes &H1; models 7 and 8 need only the fixed
            ' and basic flags. ReadID is reused as the loop counter and ends at 15.
            For ReadID = 1 To 14
                If EditorMain.ModelName(ReadID - 1) <> 7 And EditorMain.ModelName(ReadID - 1) <> 8 Then
                    If ((EditorMain.ReadFixedConfigFlag(ReadID - 1) And &H1) = &H1 Or (EditorMain.ReadFixedConfigFlag(ReadID - 1) And &H4) = &H4) And
                        ((EditorMain.ReadBasicConfigFlag(ReadID - 1) And &H1) = &H1 Or (EditorMain.ReadBasicConfigFlag(ReadID - 1) And &H4) = &H4) And
                        ((EditorMain.ReadMotorConfigFlag(ReadID - 1) And &H1) = &H1 Or (EditorMain.ReadMotorConfigFlag(ReadID - 1) And &H4) = &H4) Then

                        EditorMain.ReadConfigFlag(ReadID - 1) = &H1

                    End If
                Else
                    If ((EditorMain.ReadFixedConfigFlag(ReadID - 1) And &H1) = &H1 Or (EditorMain.ReadFixedConfigFlag(ReadID - 1) And &H4) = &H4) And
                       ((EditorMain.ReadBasicConfigFlag(ReadID - 1) And &H1) = &H1 Or (EditorMain.ReadBasicConfigFlag(ReadID - 1) And &H4) = &H4) Then

                        EditorMain.ReadConfigFlag(ReadID - 1) = &H1
                    End If
                End If


            Next

        End If

    End Sub

    ''' <summary>
    ''' Works like bwWrite_DoWork: OneFileRead_Sub runs on the UI thread through Invoke, and any
    ''' exception is reported there after the cursor is reset.
    ''' </summary>
    Private Sub bwFileRead_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwFileRead.DoWork
        Dim MsgDelg As New MsgBxDelegate(AddressOf MsgBx_sub)
        Dim rdDelg As New OneFileReadDelegate(AddressOf OneFileRead_Sub)
        Try
            Me.Invoke(rdDelg)
        Catch ex As Exception
            Me.Invoke(New MethodInvoker(Sub() Me.Cursor = Cursors.Default))
            Me.Invoke(MsgDelg, EditorMain.ERR_MSG_EXCEPTION_FILE_READ + ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' The worker is disposed after each item, before OneFileReadEnd is raised.
    ''' </summary>
    Private Sub bwFileRead_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwFileRead.RunWorkerCompleted
        bwFileRead.Dispose()
        RaiseEvent OneFileReadEnd()
    End Sub

#End Region

#Region "FileWriteEvent Control"

    ''' <summary>
    ''' Save follows the same fixed-config refresh and version check as the open handler, then asks
    ''' for a target folder, collects the checked items and starts a batch file write.
    ''' </summary>
    Private Sub 保存SToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 保存SToolStripMenuItem.Click
        Dim ID As Integer, ScrID As Integer
        Dim ret As DialogResult
        '=====Read FixedConfig each ID==================================================
        For ID = 1 To 14
            If EditorMain.ConnectedID(ID - 1) <> 0 AndAlso EditorMain.ReadFixedConfigFlag(ID - 1) <> 0 Then
                Dim OldCursor As System.Windows.Forms.Cursor = Me.Cursor
                Me.Cursor = Cursors.WaitCursor
                ' As in the open handler, the modify flag is cleared whatever the read result, and
                ' bit &H1 is added only on success.
                Dim ReadResult As Integer = EditorMain.FixParamRead(ID)
                EditorMain.FixedConfigModifyFlag(ID - 1) = 0
                Me.Cursor = OldCursor
                If ReadResult = 0 Then
                    EditorMain.ReadFixedConfigFlag(ID - 1) = EditorMain.ReadFixedConfigFlag(ID - 1) Or &H1
                    EditorMain.SetIDToolTip(DispID)
                    If EditorMain.PointDispOn Then
                        PointDataDlg.SetIDToolTip(DispID)
                    End If
                End If
                If ID = EditorMain.DispFixedID Then
                    EditorMain.vsbScriptScroll.Maximum = EditorMain.DefineClass.MaxLineNo(ID - 1)
                    EditorMain.LineNoFig = (EditorMain.DefineClass.MaxLineNo(EditorMain.DispFixedID - 1) - 1).ToString.Length
                End If
            End If
            If Not EditorMain.isFirmEditorVersion(ID) Then
                ' Cancelling this prompt for any ID stops the loop and skips the save entirely.
                ret = EditorMain.MessageBx(String.Format(EditorMain.WRN_MSG_EDT_MISSMATCH, ID, Hex((EditorMain.CommonClass.SEED(ID - 1).FSet.EditorVer.Ver And &HFFFFFF0000L) >> 16), EditorMain.PadZeroM(Hex(EditorMain.CommonClass.SEED(ID - 1).FSet.EditorVer.Ver And &HFFFFL), 4)), EditorMain.TTL_EDIT_MISMATCH, MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)
            Else
                ret = DialogResult.OK
            End If
            If ret = DialogResult.Cancel Then Exit For
        Next
        '===============================================================================
        If ret = DialogResult.OK Then
            If AccessFolder <> "" Then FolderBrowserDialog1.SelectedPath = AccessFolder
            ' The new-folder button is shown, so a fresh target folder can be created for the
            ' written files.
            FolderBrowserDialog1.ShowNewFolderButton = True
            FolderBrowserDialog1.Description = EditorMain.CNF_MSG_SEL_FOLDER
            FolderBrowserDialog1.SelectedPath = ""
            ret = FolderBrowserDialog1.ShowDialog
            If ret = DialogResult.OK Then
                ' The chosen path is stored for the next open or save.
                AccessFolder = FolderBrowserDialog1.SelectedPath
                For ID = 1 To 14
                    For ScrID = 1 To 2
                        cbxCnf(ID - 1, ScrID - 1).BackColor = bc
                    Next

                    For ScrID = 1 To 8
                        cbxScr(ID - 1, ScrID - 1).BackColor = bc
                    Next

                    cbxPd(ID - 1).BackColor = bc
                Next

                For ID = 1 To 14
                    For ScrID = 1 To 2
                        cbxCnf(ID - 1, ScrID - 1).BackColor = bc
                    Next

                    For ScrID = 1 To 8
                        cbxScr(ID - 1, ScrID - 1).BackColor = bc
                    Next

                    cbxPd(ID - 1).BackColor = bc
                    ' Models 7 and 8 lose their second config box and point-data box here,
                    ' matching the read path.
                    If EditorMain.ModelName(ID - 1) = 7 Or EditorMain.ModelName(ID - 1) = 8 Then
                        cbxCnf(ID - 1, 1).Checked = False
                        cbxPd(ID - 1).Checked = False
                    End If
                Next

                ' WriteID/WriteScr are chosen as in the open handler: the first checked slot in
                ' scan order, with point data as slot 11.
                WriteID = 0 : WriteScr = 0 : SelectNumber = 0
                For ID = 1 To 14
                    For ScrID = 1 To 2
                        If cbxCnf(ID - 1, ScrID - 1).Checked Then
                            SelectNumber += 1
                            If WriteID = 0 Then WriteID = ID
                            If WriteScr = 0 Then WriteScr = ScrID
                        End If
                    Next
                    For ScrID = 1 To 8
                        If cbxScr(ID - 1, ScrID - 1).Checked Then
                            SelectNumber += 1
                            If WriteID = 0 Then WriteID = ID
                            If WriteScr = 0 Then WriteScr = ScrID + 2
                        End If
                    Next
                    If cbxPd(ID - 1).Checked Then
                        SelectNumber += 1
                        If WriteID = 0 Then WriteID = ID : WriteScr = 11
                    End If
                Next

                If SelectNumber > 0 Then
                    ' Existing files in the folder may be overwritten, so OK is required before
                    ' the batch starts. AccFlag 2 then makes the timer tick start bwFileWrite.
                    ret = EditorMain.MessageBx(EditorMain.CNF_MSG_FOLDER_OVER_WRT, EditorMain.TTL_BATCH_FILE_WRT, MessageBoxButtons.OKCancel, MessageBoxIcon.Information)
                    If ret = DialogResult.OK Then
                        '=====monitor off !!=========================================
                        pbRD.Maximum = SelectNumber : pbRD.Value = 0 : pbRD.Visible = True
                        tsslbStatus.Text = FW_INFO(0)
                        EditorMain.MonitorStop = True
                        btnBatWrite.Enabled = False : btnBatRead.Enabled = False : btnAbort.Enabled = True : btnClose.Enabled = False
                        '================================================================

                        Me.Cursor = Cursors.WaitCursor
                        LastID = 0
                        AccFlag = 2 : tmFileInterval.Enabled = True
                    End If
                Else
                    ' Reached when no box is checked; no batch starts.
                    EditorMain.MessageBx(EditorMain.WRN_MSG_SEL_BEFORE, EditorMain.TTL_BATCH_FILE_WRT, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the same advance logic as WriteControl_Handler, but reschedules through tmFileInterval
    ''' and reports FW_INFO texts.
    ''' </summary>
    Private Sub FileWriteControl_Handler()
        Dim ID As Integer, ScrID As Integer
        If BatAbortFlag = False Then
            ID = WriteID
            ScrID = WriteScr
            Do While ID <= 14
                ScrID += 1
                If ScrID > 11 Then
                    ScrID = 1 : ID += 1
                    If ID > 14 Then
                        Exit Do
                    End If
                End If

                If ScrID <= 2 Then
                    If cbxCnf(ID - 1, ScrID - 1).Checked Then
                        WriteID = ID : WriteScr = ScrID
                        Exit Do
                    End If
                Else
                    If cbxScr(ID - 1, (ScrID - 2) - 1).Checked Then
                        WriteID = ID : WriteScr = ScrID
                        Exit Do
                    End If
                End If
            Loop
        End If

        ' ID stays 0 when the search was skipped, so the abort flag test keeps an aborted batch
        ' from being rescheduled.
        If ID <= 14 And BatAbortFlag = False Then
            AccFlag = 2 : tmFileInterval.Enabled = True
            Exit Sub
        Else
            'end of batch operations
            If BatAbortFlag = False Then
                tsslbStatus.Text = FW_INFO(1)
            Else
                BatAbortFlag = False
                tsslbStatus.Text = FW_INFO(2)
            End If

            '=====monitor on !!=========================================
            EditorMain.MonitorStop = False
            ' Both batch buttons come back only when there is a CAN link and a connected ID.
            If EditorMain.CANConnectState = 0 Or ConnectCount = 0 Then
                btnBatRead.Enabled = False : btnBatWrite.Enabled = False
            Else
                btnBatRead.Enabled = True : btnBatWrite.Enabled = True
            End If
            btnAbort.Enabled = False : btnClose.Enabled = True
            '===========================================================

            Me.Cursor = Cursors.Default : pbRD.Visible = False

            ' Here bit &H2 or bit &H8 on each required flag counts as written, and ReadConfigFlag
            ' is set to &H2. Models 7 and 8 again skip the motor flag, and WriteID ends at 15.
            For WriteID = 1 To 14
                If EditorMain.ModelName(WriteID - 1) <> 7 And EditorMain.ModelName(WriteID - 1) <> 8 Then
                    If ((EditorMain.ReadFixedConfigFlag(WriteID - 1) And &H2) = &H2 Or (EditorMain.ReadFixedConfigFlag(WriteID - 1) And &H8) = &H8) And
                        ((EditorMain.ReadBasicConfigFlag(WriteID - 1) And &H2) = &H2 Or (EditorMain.ReadBasicConfigFlag(WriteID - 1) And &H8) = &H8) And
                        ((EditorMain.ReadMotorConfigFlag(WriteID - 1) And &H2) = &H2 Or (EditorMain.ReadMotorConfigFlag(WriteID - 1) And &H8) = &H8) Then

                        EditorMain.ReadConfigFlag(WriteID - 1) = &H2
                    End If
                Else
                    If ((EditorMain.ReadFixedConfigFlag(WriteID - 1) And &H2) = &H2 Or (EditorMain.ReadFixedConfigFlag(WriteID - 1) And &H8) = &H8) And
                        ((EditorMain.ReadBasicConfigFlag(WriteID - 1) And &H2) = &H2 Or (EditorMain.ReadBasicConfigFlag(WriteID - 1) And &H8) = &H8) Then
                        EditorMain.ReadConfigFlag(WriteID - 1) = &H2
                    End If
                End If

            Next
        End If

    End Sub

#End Region

End Class
