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
                    ReadConfigFlag(DispFixedID - 1) = ReadConfigFlag(DispFixedID - 1) Or 1
                    Me.Cursor = Cursors.Default
                End If
            Else
                Exit Sub
            End If
        End If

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
                    ReadConfigFlag(DispFixedID - 1) = ReadConfigFlag(DispFixedID - 1) Or 1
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
                    ReadConfigFlag(DispFixedID - 1) = ReadConfigFlag(DispFixedID - 1) Or 1
                    Me.Cursor = Cursors.Default
                End If
            Else
                Exit Sub
            End If
        End If

        SetPrintOutSetupPrm(DispFixedID)
        If (Mainte_Mode = 1) Then
            pprvSetupDlg.Icon = My.Resources.SEED2ndMaintenance
        Else
            pprvSetupDlg.Icon = My.Resources.SEED2nd
        End If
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

    Private Sub バージョン適合確認VToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles バージョン適合確認VToolStripMenuItem.Click
        ConformVersionDlg.ShowDialog()
    End Sub

    Private Sub btnFormAnalise_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFormAnalise.Click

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

End Class
