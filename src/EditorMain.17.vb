Partial Public Class EditorMain
    Inherits System.Windows.Forms.Form

    'Script関連
    'Utility関連


    ''' <summary>
    ''' Returns the low four bits as a "0"/"1" string, most significant first. For example, 5 gives
    ''' "0101" and 18 gives "0010", because bits above bit 3 are ignored.
    ''' </summary>
    Public Function IoBit(ByVal FourBits As Integer) As String
        Dim i As Integer
        Dim Mask As Integer
        Dim Temp As String

        ' Starting at 8 (bit 3) and shifting right puts the highest bit first in the string.
        Mask = 8

        Temp = ""
        ' Four passes test the masks 8, 4, 2 and 1 in turn. Only the And with the mask matters, so
        ' a negative value such as -1 still gives "1111".
        For i = 0 To 3
            If (FourBits And Mask) = 0 Then
                Temp = Temp + "0"
            Else
                Temp = Temp + "1"
            End If
            Mask = Mask >> 1
        Next
        IoBit = Temp
    End Function

    Private Sub 選択設定ToolStripMenuItem_Click(ByVal sender As System.Object,
                                                 ByVal e As System.EventArgs) Handles 選択設定ToolStripMenuItem.Click
        Dim ret As Integer
        ' DispFixedID is 1-based, since the per-unit arrays are indexed with DispFixedID - 1. The
        ' unit is read only when it is connected and its settings have not been read yet.
        ' Otherwise the dialog opens with the data already held.
        If (ConnectedID(DispFixedID - 1) <> 0) AndAlso (ReadConfigFlag(DispFixedID - 1) = 0) Then
            ret = IsScriptState(DispFixedID)
            ' A script state of 1 or 2 blocks reading with a warning, and -1 means no reply, so
            ' the cable hint is added. Any other negative value exits without a message.
            If (ret = 1) Or (ret = 2) Then
                MessageBx(WRN_MSG_ACTIVE_SCRP_NOT_READ_FOR_DISPLAY, TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            ElseIf (ret = -1) Then
                MessageBx(ERR_MSG_CAN_NOTREAD_SETUP_FOR_EDIT & vbCrLf & WRN_MSG_CABL_CONNECT, TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            ElseIf (ret >= 0) Then
                ret = IsMotorState(DispFixedID, 0)
                ' Only a motor state of 0 triggers the full read. For any other state the dialog
                ' still opens, without reading.
                If ret = 0 Then 'READ ALL
                    Me.Cursor = Cursors.WaitCursor
                    ret = ConfigRead(DispFixedID, 1)
                    ' Bit 0 marks the unit's settings as read, so the later print, preview and
                    ' select commands skip the read.
                    If ret >= 0 Then
                        ReadConfigFlag(DispFixedID - 1) = ReadConfigFlag(DispFixedID - 1) Or 1
                    End If
                    Me.Cursor = Cursors.Default
                End If
            Else
                Exit Sub
            End If
        End If

        ' The dialog opens whenever this line is reached: the unit is not connected, its settings
        ' were already read, the read was done, or the motor state skipped it. Only the
        ' script-state branches above return early.
        ParamPrintSelectDlg.ShowDialog()

    End Sub

    Private Sub 設定印刷ページ設定_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 設定印刷ページ設定.Click
        psSetupDlg.ShowDialog()
    End Sub

    Private Sub 設定印刷PToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 設定印刷PToolStripMenuItem.Click

        Dim ret As Integer
        ' The same read-before-use check as the select command, so the printout shows the unit's
        ' current settings.
        If (ConnectedID(DispFixedID - 1) <> 0) AndAlso (ReadConfigFlag(DispFixedID - 1) = 0) Then
            ret = IsScriptState(DispFixedID)
            If (ret = 1) Or (ret = 2) Then
                MessageBx(WRN_MSG_ACTIVE_SCRP_NOT_READ_FOR_DISPLAY, TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            ElseIf (ret = -1) Then
                MessageBx(ERR_MSG_CAN_NOTREAD_SETUP_FOR_EDIT & vbCrLf & WRN_MSG_CABL_CONNECT, TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            ElseIf (ret >= 0) Then
                ret = IsMotorState(DispFixedID, 0)
                If ret = 0 Then 'READ ALL
                    Me.Cursor = Cursors.WaitCursor
                    ret = ConfigRead(DispFixedID, 1)
                    If ret >= 0 Then
                        ReadConfigFlag(DispFixedID - 1) = ReadConfigFlag(DispFixedID - 1) Or 1
                    End If
                    Me.Cursor = Cursors.Default
                End If
            Else
                Exit Sub
            End If
        End If

        ' The print parameters are set before the dialog opens, so the document already has the
        ' unit's data when printing starts.
        SetPrintOutSetupPrm(DispFixedID)
        ' The document prints only on OK. Cancelling leaves nothing printed.
        If (pSetupDlg.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            ' The status-dialog controller wraps the standard controller, so the job goes to the
            ' printer with a progress dialog and no preview.
            pdSetupPDoc.PrintController = New PrintControllerWithStatusDialog(New System.Drawing.Printing.StandardPrintController())   ' tsmiScriptPrintout_Click と同じ
            pdSetupPDoc.Print()
        End If
    End Sub

    Private Sub 印刷プレビューToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 印刷プレビューToolStripMenuItem.Click

        Dim ret As Integer
        ' The same read-before-use check as the print command.
        If (ConnectedID(DispFixedID - 1) <> 0) AndAlso (ReadConfigFlag(DispFixedID - 1) = 0) Then
            ret = IsScriptState(DispFixedID)
            If (ret = 1) Or (ret = 2) Then
                MessageBx(WRN_MSG_ACTIVE_SCRP_NOT_READ_FOR_DISPLAY, TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            ElseIf (ret = -1) Then
                MessageBx(ERR_MSG_CAN_NOTREAD_SETUP_FOR_EDIT & vbCrLf & WRN_MSG_CABL_CONNECT, TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            ElseIf (ret >= 0) Then
                ret = IsMotorState(DispFixedID, 0)
                If ret = 0 Then 'READ ALL
                    Me.Cursor = Cursors.WaitCursor
                    ret = ConfigRead(DispFixedID, 1)
                    If ret >= 0 Then
                        ReadConfigFlag(DispFixedID - 1) = ReadConfigFlag(DispFixedID - 1) Or 1
                    End If
                    Me.Cursor = Cursors.Default
                End If
            Else
                Exit Sub
            End If
        End If

        SetPrintOutSetupPrm(DispFixedID)
        ' A Mainte_Mode of 1 gives the preview window the maintenance icon. Any other value gives
        ' the normal icon.
        If (Mainte_Mode = 1) Then
            pprvSetupDlg.Icon = My.Resources.SEED2ndMaintenance
        Else
            pprvSetupDlg.Icon = My.Resources.SEED2nd
        End If
        ' The print command leaves its status-dialog controller on the shared document, so
        ' clearing it here keeps that controller out of the preview.
        pdSetupPDoc.PrintController = Nothing   ' tsmiScriptPrintView_Click と同じ
        pprvSetupDlg.ShowDialog()
    End Sub

    Private Sub pdSetupPDoc_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles pdSetupPDoc.BeginPrint

        ' This runs at the start of every print job, so each job starts its text output from the
        ' initial state.
        InitSetTextOut()
    End Sub

    Private Sub lblRingBuffer_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblRingBuffer.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' A left click only refreshes the "max / CR_Counter" text. Any other button first
            ' resets max to 0.
            lblRingBuffer.Text = max.ToString & " / " & CR_Counter.ToString
        Else
            max = 0
            lblRingBuffer.Text = max.ToString & " / " & CR_Counter.ToString
        End If
    End Sub

    Public Sub nudTarget_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudTarget.Enter
        ' TrPosUpdStop stays True only while nudTarget has focus, and Leave clears it.
        TrPosUpdStop = True
    End Sub

    Public Sub nudTarget_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudTarget.Leave
        TrPosUpdStop = False
    End Sub


    ' デバック用
    Public Function DebugFunc(ByVal flag As Boolean) As Integer
        ' Returns 0 for either value of flag, since flag is never read.
        Return 0
    End Function
    ' デバック用
    Private Sub lblUndoInfo_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblUndoInfo.MouseClick
        ' The tooltip is rebuilt on each click, so it shows the Undo counters as they are at the
        ' moment of the click.
        Me.ToolTip1.SetToolTip(Me.lblUndoInfo, "UndoID    = " & Me.UndoID.ToString & vbCrLf &
                                               "UndoScrpt = " & Me.UndoScrpt.ToString & vbCrLf &
                                               "UndoStart = " & Me.UndoStart.ToString & vbCrLf &
                                               "UndoDisp  = " & Me.UndoDisp.ToString & vbCrLf &
                                               "UndoSet   = " & Me.UndoSet.ToString & vbCrLf &
                                               "UndoCount = " & Me.UndoCount.ToString)
    End Sub


    Private Sub DebugLog(ByVal flnm As String, ByVal msg As String)

    End Sub

    Private Sub CAN通信ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CAN通信ToolStripMenuItem.Click
        ' ShowDialog blocks the editor until the settings dialog closes.
        SetConfig.ShowDialog()
    End Sub

    Private Sub バージョン適合確認VToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles バージョン適合確認VToolStripMenuItem.Click
        ConformVersionDlg.ShowDialog()
    End Sub

    Private Sub btnFormAnalise_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFormAnalise.Click

        ' Show rather than ShowDialog opens the dialog modelessly, so the editor stays usable
        ' while it is open.
        PickUpTextDlg.Show()
    End Sub

    Private Sub Japanese_ToolStripMenuItem_Click(ByVal sender As System.Object,
                                                 ByVal e As System.EventArgs) Handles Japanese_ToolStripMenuItem.Click
        Japanese_ToolStripMenuItem.Checked = True
        English_ToolStripMenuItem.Checked = False
        ' DisplayLanguge 0 selects Japanese and 1 selects English. The choice is saved before the
        ' interface is relabelled.
        CommonClass.DisplayLanguge = 0
        SaveConfig()
        Language()
        ' ScriptTollTip runs after Language, so the step tooltips are assigned again once the
        ' language has changed.
        ScriptTollTip()


        ' スクリプトデータを再表示する
        ProgramDisplay(DispFixedID,
                       CInt(nudScriptNo.Value),
                       gStepNo,
                       gStepNo + DefineClass.DispLines - 1,
                       StepProgramData, 0)

    End Sub

    Private Sub English_ToolStripMenuItem_Click(ByVal sender As System.Object,
                                                ByVal e As System.EventArgs) Handles English_ToolStripMenuItem.Click
        Japanese_ToolStripMenuItem.Checked = False
        English_ToolStripMenuItem.Checked = True
        ' The script view is redrawn for lines gStepNo to gStepNo + DispLines - 1. For example,
        ' gStepNo 10 with DispLines 8 redraws 10 to 17.
        CommonClass.DisplayLanguge = 1
        SaveConfig()
        Language()
        ScriptTollTip()

        ' スクリプトデータを再表示する
        ProgramDisplay(DispFixedID,
                       CInt(nudScriptNo.Value),
                       gStepNo,
                       gStepNo + DefineClass.DispLines - 1,
                       StepProgramData, 0)


    End Sub

    Public Sub ScriptTollTip()
        '                 スクリプトのステップ数
        If Me.StepPanel.Length > 0 Then
            Dim i As Integer
            For i = 0 To Me.StepPanel.Length - 1
                ToolTip1.SetToolTip(Me.StepPanel(i), TOOLTip_SCRIPT_DOUBLECLICK)
                '              ステップのライン数
                If Me.StepLabel(i).Length > 0 Then
                    Dim j As Integer
                    For j = 0 To Me.StepLabel(i).Length - 1
                        ' Only the first label of a step gets the enter-and-double-click tooltip.
                        ' The step's other lines get the plain one.
                        If j = 0 Then
                            ToolTip1.SetToolTip(Me.StepLabel(i)(j), TOOLTip_SCRIPT_ENTER_DOUBLECLICK)
                        Else
                            ToolTip1.SetToolTip(Me.StepLabel(i)(j), TOOLTip_SCRIPT_DOUBLECLICK)
                        End If
                    Next
                End If
            Next
        End If

    End Sub


    ''' <summary>
    ''' アンドゥバッファを一面進める：表示中の面を次の面へ複写し、それを表示面・最新面にする（古い面は UNDO_SIZE 面まで）
    ''' </summary>
    Public Sub ProgressUndoBuff()
        ' The undo frames form a ring of UNDO_SIZE slots, and the next slot wraps to 0 after the
        ' last. For example, with UNDO_SIZE 5, UndoDisp 4 gives nxt 0.
        Dim nxt As Integer = (UndoDisp + 1) Mod UNDO_SIZE
        ' Copying the shown frame first leaves the old frame holding the state before the edit.
        ' The caller then edits the new frame in place, so this must run before any line changes.
        For i As Integer = 0 To DefineClass.MaxLineNo(DispFixedID - 1) - 2
            SPDUndo(nxt, i) = SPDUndo(UndoDisp, i)
        Next
        UndoDisp = nxt
        ' UndoSet moves to the new frame, so any frames that could be redone from the old position
        ' are dropped.
        UndoSet = nxt
        ' When the ring is full, the new frame overwrites the oldest one, so UndoStart moves
        ' forward by one and that state can no longer be undone.
        If nxt = UndoStart Then UndoStart = (UndoStart + 1) Mod UNDO_SIZE
        ' For example, with UNDO_SIZE 5, UndoSet 1 and UndoStart 3 give (1 - 3 + 5) Mod 5 = 3 undo
        ' steps. Adding UNDO_SIZE keeps the operand of Mod from going negative after wrap-around.
        UndoCount = (UndoSet - UndoStart + UNDO_SIZE) Mod UNDO_SIZE
    End Sub

    ''' <summary>
    ''' 編集後の更新：ラベル表を作り直し、装置との一致フラグを落として表示とボタンを更新
    ''' </summary>
    Public Sub ScriptEditRenew()
        ' Every edit, undo and redo ends here, so the label table, modify flag, view and buttons
        ' follow the frame at UndoDisp.
        Dim scr As Integer = CInt(nudScriptNo.Value)
        ' The label table for this unit and script is rebuilt from the current lines, since edits
        ' may have moved, removed or added labels.
        LabelClass.MakeLabelTable(0, DispFixedID, scr, LabelClass.LabelTable(DispFixedID - 1, scr - 1))
        ' Arrays here are indexed by unit and script minus one, because both numbers are 1-based.
        StepModifyFlag(DispFixedID - 1, scr - 1) = 0
        ProgramDisplay(DispFixedID, scr, gStepNo, gStepNo + DefineClass.DispLines - 1, StepProgramData, 0)
        ScriptButton()
    End Sub

    ''' <summary>
    ''' StartLine～EndLine 行を記憶行 ClipBoard に記憶
    ''' </summary>
    Private Sub MemoryLines(ByVal StartLine As Integer, ByVal EndLine As Integer)
        ' Cpy_StartLine keeps the source line number, and the memory-line viewer shows it next to
        ' each stored line.
        Cpy_StartLine = StartLine
        Cpy_EndLine = EndLine
        Cpy_Count = EndLine - StartLine + 1
        ' The old contents are discarded, so each copy, cut or clear replaces the memory lines
        ' instead of adding to them.
        ReDim ClipBoard(Cpy_Count - 1)
        For i As Integer = 0 To Cpy_Count - 1
            ' Line numbers are 1-based and frame indexes 0-based, so line StartLine is read from
            ' index StartLine - 1.
            ClipBoard(i) = SPDUndo(UndoDisp, StartLine - 1 + i)
        Next
    End Sub

    ''' <summary>
    ''' 行の移動：Line 行目から -Count 行を削除（Count &lt; 0、後ろの行は上へ）または Line 行目の手前に Count 行の空白行を
    ''' 挿入（末尾から溢れた行は消える）。ラベル行と分岐先は ScriptLabel で移動後の行番号に合わせ、消えたラベルへの分岐は 0 にする
    ''' </summary>
    Public Sub ScriptLineShift(ByVal Line As Integer, ByVal Count As Integer)
        ' last is the highest line number the shift works on, one below MaxLineNo.
        ' ProgressUndoBuff copies the same range.
        Dim last As Integer = DefineClass.MaxLineNo(DispFixedID - 1) - 1
        Dim buf(last - 1) As String
        Dim tbl() As ScriptLabel.LABEL_TABLE = Nothing
        Dim xr As List(Of ScriptLabel.XREF_TABLE)
        Dim i, n As Integer

        ' The label table is built before any line moves, so its label and reference line numbers
        ' are the old ones that ShiftedLine expects.
        LabelClass.MakeLabelTable(0, DispFixedID, CInt(nudScriptNo.Value), tbl)
        ' Every line is saved and then blanked, so target lines that no saved line reaches stay
        ' blank. These are the inserted gap and the tail left after a delete.
        For i = 1 To last
            buf(i - 1) = SPDUndo(UndoDisp, i - 1)
            SPDUndo(UndoDisp, i - 1) = DefineClass.BlankCommand
        Next
        For i = 1 To last
            n = ShiftedLine(i, Line, Count, last)
            ' Lines that map to 0 are deleted or pushed past last, and they are dropped.
            If n <> 0 Then SPDUndo(UndoDisp, n - 1) = buf(i - 1)
        Next
        ' Each label's references are moved the same way. References on dropped lines are removed,
        ' and XrCt is kept equal to the new array length.
        For k As Integer = 0 To tbl.Length - 1
            xr = New List(Of ScriptLabel.XREF_TABLE)
            For Each x As ScriptLabel.XREF_TABLE In tbl(k).XRTb
                x.Line = ShiftedLine(x.Line, Line, Count, last)
                If x.Line <> 0 Then xr.Add(x)
            Next
            tbl(k).XRTb = xr.ToArray()
            tbl(k).XrCt = xr.Count
            ' The label's own line is passed in its shifted form, which is 0 when the label line
            ' itself was deleted or pushed out.
            LabelClass.LabelCorrect(ShiftedLine(tbl(k).Line, Line, Count, last), tbl(k))
        Next
    End Sub

    ''' <summary>
    ''' ScriptLineShift での old 行の移動先（消える行は 0）
    ''' </summary>
    Private Function ShiftedLine(ByVal old As Integer, ByVal Line As Integer, ByVal Count As Integer, ByVal last As Integer) As Integer
        If old < Line Then Return old
        If old < Line - Count Or old + Count > last Then Return 0
        Return old + Count
    End Function

    ''' <summary>
    ''' StartLine～EndLine 行の削除（確認、記憶行へ記憶、後ろの行を上へ詰める）。Input の削除からも呼ばれる
    ''' </summary>
    Public Function CutLine(ByVal StartLine As Integer, ByVal EndLine As Integer) As DialogResult
        Dim msg As String
        ' A single line gets its own confirmation text. A range shows its first and last line
        ' numbers.
        If StartLine = EndLine Then
            msg = CNF_MSG_CUT_ONE()
        Else
            msg = String.Format(CNF_MSG_CUT_LINES(), StartLine, EndLine) & CNF_MSG_CONF()
        End If
        ' The dialog result is also returned, so a caller can tell whether the cut was done.
        CutLine = MessageBx(msg, TTL_CUT_LINES(), MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        If CutLine = DialogResult.OK Then
            ' The undo frame is advanced before the lines are stored and shifted, so undo brings
            ' the cut lines back.
            ProgressUndoBuff()
            MemoryLines(StartLine, EndLine)
            ScriptLineShift(StartLine, StartLine - EndLine - 1)
            ScriptEditRenew()
        End If
    End Function

    Private Sub 直前に戻すZToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 直前に戻すZToolStripMenuItem.Click, 直前に戻すUToolStripMenuItem.Click
        ' UndoStart is the oldest frame kept, so undo stops there.
        If UndoDisp = UndoStart Then Exit Sub
        ' Adding UNDO_SIZE - 1 instead of subtracting 1 steps back one slot without a negative
        ' Mod. For example, with UNDO_SIZE 5, frame 0 goes back to 4.
        UndoDisp = (UndoDisp + UNDO_SIZE - 1) Mod UNDO_SIZE
        ScriptEditRenew()
    End Sub

    Private Sub やり直しToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles やり直しToolStripMenuItem.Click, やり直しRToolStripMenuItem.Click
        ' UndoSet is the newest frame, so redo stops there. Any new edit moves UndoSet to the
        ' shown frame.
        If UndoDisp = UndoSet Then Exit Sub
        UndoDisp = (UndoDisp + 1) Mod UNDO_SIZE
        ScriptEditRenew()
    End Sub

    Private Sub コピーTToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles コピーTToolStripMenuItem.Click, コピーCToolStripMenuItem.Click
        MemoryLines(Sel_StartLine, Sel_EndLine)
    End Sub

    Private Sub 切り取りCToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 切り取りCToolStripMenuItem.Click, 削除DToolStripMenuItem1.Click
        CutLine(Sel_StartLine, Sel_EndLine)
    End Sub

    ''' <summary>
    ''' 貼り付け：記憶行を選択開始行から上書き（末尾を越える行は捨てる）
    ''' </summary>
    Private Sub 貼り付けPToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 貼り付けPToolStripMenuItem.Click, 貼り付けPToolStripMenuItem1.Click
        Dim cnt As Integer = Math.Min(Cpy_Count, DefineClass.MaxLineNo(DispFixedID - 1) - Sel_StartLine)
        Dim msg As String = String.Format(CNF_MSG_PASTE_LINES(), Sel_StartLine, Sel_StartLine + cnt - 1, Cpy_Count)
        ' The warning appears only when some memory lines will not be written.
        If cnt < Cpy_Count Then msg &= String.Format(WRN_MSG_PASTE_OVERFLOW_LINES(), Cpy_Count - cnt)
        If MessageBx(msg & CNF_MSG_CONF(), TTL_PASTE_LINES(), MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
            ProgressUndoBuff()
            For i As Integer = 0 To cnt - 1
                ' Paste overwrites in place and moves no lines, so labels are left to the table
                ' rebuild in ScriptEditRenew.
                SPDUndo(UndoDisp, Sel_StartLine - 1 + i) = ClipBoard(i)
            Next
            ScriptEditRenew()
        End If
    End Sub

    ''' <summary>
    ''' 挿入：選択開始行の手前に記憶行（無ければ空白行 1 行）を挿入。末尾から溢れる有効行があれば件数を添えて確認
    ''' </summary>
    Private Sub 挿入ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 挿入ToolStripMenuItem.Click, 挿入IToolStripMenuItem.Click
        Dim last As Integer = DefineClass.MaxLineNo(DispFixedID - 1) - 1
        ' With no memory lines, cnt is 1, so one blank line is inserted.
        Dim cnt As Integer = Math.Max(Cpy_Count, 1)
        Dim used As Integer = 0
        Dim msg As String = String.Format(CNF_MSG_INSERT(), Sel_StartLine, cnt)
        For i As Integer = Math.Max(last - cnt + 1, Sel_StartLine) To last
            If SPDUndo(UndoDisp, i - 1) <> DefineClass.BlankCommand Then used += 1
        Next
        If used > 0 Then msg &= String.Format(WRN_MSG_OVERFLOW_LINE(), used)
        If MessageBx(msg & CNF_MSG_CONF(), TTL_INSERT_LINES(), MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
            ProgressUndoBuff()
            ' The shift opens a blank gap of cnt lines and moves labels and references with the
            ' lines below it.
            ScriptLineShift(Sel_StartLine, cnt)
            ' The gap is filled with memory lines, limited to the lines left before last. When
            ' Cpy_Count is 0 the loop does not run and the single blank line stays.
            For i As Integer = 0 To Math.Min(Cpy_Count, last - Sel_StartLine + 1) - 1
                SPDUndo(UndoDisp, Sel_StartLine - 1 + i) = ClipBoard(i)
            Next
            ScriptEditRenew()
        End If
    End Sub

    ''' <summary>
    ''' クリア：選択行を記憶してから空白行にする
    ''' </summary>
    Private Sub 削除DToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 削除DToolStripMenuItem.Click, クリアDelToolStripMenuItem.Click
        ' Lines are stored before being blanked, so a clear can be undone and also pasted or
        ' inserted elsewhere.
        If MessageBx(CNF_MSG_SEL_BLANK() & CNF_MSG_CONF(), TTL_CLEAR_LINES(), MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
            ProgressUndoBuff()
            ' MemoryLines reads from the frame just advanced, which still holds the lines before
            ' they are blanked.
            MemoryLines(Sel_StartLine, Sel_EndLine)
            For i As Integer = Sel_StartLine To Sel_EndLine
                SPDUndo(UndoDisp, i - 1) = DefineClass.BlankCommand
            Next
            ScriptEditRenew()
        End If
    End Sub

    Private Sub 記憶行表示LToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 記憶行表示LToolStripMenuItem.Click, 記憶行表示LToolStripMenuItem1.Click
        MemLineDlg.tbxMemLines.Text = ""
        For i As Integer = 0 To Cpy_Count - 1
            ' Each stored line is shown after its source line number, passed through ZeroPlus with
            ' LineNoFig.
            MemLineDlg.tbxMemLines.Text &= ZeroPlus((Cpy_StartLine + i).ToString, LineNoFig) & " " & ClipBoard(i) & vbCrLf
        Next
        ' The count label shows how many lines are stored, with the line-unit text after it.
        MemLineDlg.lblParam.Text = Cpy_Count.ToString & UNT_LINE()
        MemLineDlg.Show()
    End Sub

    ''' <summary>
    ''' 編集メニュー・右クリックメニューの有効／無効を選択行・記憶行・アンドゥ位置から決める
    ''' </summary>
    Private Sub cmsEdit_Opened(ByVal sender As Object, ByVal e As EventArgs) Handles cmsEdit.Opened, 編集EToolStripMenuItem.MouseDown
        ' A Sel_StartLine of 0 means no selection. The same check also runs on MouseDown of the
        ' edit menu, so the items are set before it drops down. Undo and redo are enabled by the
        ' same frame limits their handlers check, and paste needs both a selection and stored
        ' lines.
        Dim sel As Boolean = (Sel_StartLine <> 0)
        直前に戻すZToolStripMenuItem.Enabled = (UndoDisp <> UndoStart)
        直前に戻すUToolStripMenuItem.Enabled = (UndoDisp <> UndoStart)
        やり直しToolStripMenuItem.Enabled = (UndoDisp <> UndoSet)
        やり直しRToolStripMenuItem.Enabled = (UndoDisp <> UndoSet)
        コピーTToolStripMenuItem.Enabled = sel
        コピーCToolStripMenuItem.Enabled = sel
        切り取りCToolStripMenuItem.Enabled = sel
        削除DToolStripMenuItem1.Enabled = sel
        貼り付けPToolStripMenuItem.Enabled = sel And Cpy_Count > 0
        貼り付けPToolStripMenuItem1.Enabled = sel And Cpy_Count > 0
        挿入ToolStripMenuItem.Enabled = sel
        挿入IToolStripMenuItem.Enabled = sel
        削除DToolStripMenuItem.Enabled = sel
        クリアDelToolStripMenuItem.Enabled = sel
        記憶行表示LToolStripMenuItem.Enabled = Cpy_Count > 0
        記憶行表示LToolStripMenuItem1.Enabled = Cpy_Count > 0
    End Sub
End Class
