' Copies the basic-configuration form's controls into the shared per-device settings record and
' handles its Send, Unlock and Exit actions. Send first checks that motor-control data is not
' being received, that the editor and firmware versions match, and the script and motor states. It
' then runs UpdateAllData, asks for a password and writes the parameters. Afterwards it reads the
' parameters back into BasicConfTempDt and compares them with the form to flag unsaved changes.
' Unlock opens a LockUnlock dialog, then queries the lock state to choose between the Send and
' Unlock buttons. Every member indexes the per-device arrays with SelectedID - 1, so SelectedID is
' 1-based.
Partial Public Class BasicConfig
    Inherits System.Windows.Forms.Form

    '------------------------------------------------------------------------------------
    '   I/O Signal, AD Signal ラジオボタン操作
    '------------------------------------------------------------------------------------

    Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.Click
        Dim snd_data As Byte()
        Dim state As Integer
        Dim choice As DialogResult

        ReDim snd_data(255)

        ' Checked before anything else, so no dialog is shown and no control changes while
        ' motor-control data is being received.
        If EditorMain.IsReceiveMotorCont() Then
            EditorMain.MessageBx(EditorMain.CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE, EditorMain.TTL_COM_PORT, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If EditorMain.isFirmEditorVersion(SelectedID) = False Then
            ' The version word is split for display. Bits 16 and up form the first part, and the
            ' low 16 bits, zero-padded to four hex digits, form the second; for example Ver =
            ' &H10203 gives "1" and "0203". Choosing Cancel skips the whole send.
            choice = EditorMain.MessageBx(String.Format(EditorMain.WRN_MSG_EDT_MISSMATCH, SelectedID, Hex((EditorMain.CommonClass.SEED(SelectedID - 1).FSet.EditorVer.Ver And &HFFFFFF0000L) >> 16),
                              EditorMain.PadZeroM(Hex(EditorMain.CommonClass.SEED(SelectedID - 1).FSet.EditorVer.Ver And &HFFFFL), 4)), EditorMain.TTL_EDIT_MISMATCH,
                              MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)
        Else
            ' When the versions match, no question is asked and the send goes ahead.
            choice = DialogResult.OK
        End If
        If choice = DialogResult.OK Then
            ' The controls are disabled during the write so that no second click starts another
            ' one. Nothing inside this block exits early, so the re-enabling steps below always
            ' run once it is entered.
            Cursor = Cursors.WaitCursor
            gbxConfig.Enabled = False
            btnRomRead.Enabled = False
            btnUnlock.Enabled = False
            btnSend.Enabled = False

            ' Only a device whose connection entry is 1 is written; for any other device the block
            ' just restores the cursor and controls.
            If EditorMain.ConnectedID(SelectedID - 1) = 1 Then
                state = EditorMain.IsScriptState(SelectedID)
                ' Script states 1 and 2 block access and -1 reports a CAN error; any other value
                ' goes on to the motor-state check.
                If state = 1 Or state = 2 Then
                    EditorMain.MessageBx(EditorMain.WRN_MSG_SCRP_ACSS, EditorMain.TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ElseIf state = -1 Then
                    EditorMain.MessageBx(EditorMain.WRN_MSG_CAN_ERROR, EditorMain.TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    ' The write goes ahead only when IsMotorState returns 0 for this device.
                    state = EditorMain.IsMotorState(SelectedID, 0)
                    If state = 0 Then
                        ' Copies the on-screen values into the shared record before the password
                        ' prompt and the write.
                        UpdateAllData()
                        ' The flag is cleared before the prompt so a True left from an earlier
                        ' prompt cannot pass. The dialog must return OK and also set the flag, and
                        ' the flag is cleared again right after.
                        EditorMain.PasswordResult = False
                        If EditorMain.ConfigPassword(0, 1) = DialogResult.OK AndAlso EditorMain.PasswordResult = True Then
                            EditorMain.PasswordResult = False
                            state = EditorMain.BasicParamWrite(SelectedID, 0)
                            If state = 0 Then
                                ' Bit 1 (&H2) records that a write succeeded; the FormClosed
                                ' handler tests this bit to show the restart notice.
                                EditorMain.ReadBasicConfigFlag(SelectedID - 1) = EditorMain.ReadBasicConfigFlag(SelectedID - 1) Or &H2  'bit1
                                EditorMain.BasicConfigModifyFlag(SelectedID - 1) = 0
                                btnRomRead_Color()
                            End If
                        End If
                        ' Runs whether or not a write happened. The device parameters are read
                        ' back into BasicConfTempDt, and if CompBasicParam finds a difference from
                        ' the form data, the modify flag is set on the DispFixedID entry.
                        EditorMain.GetBasicParam(SelectedID, EditorMain.BasicConfTempDt)
                        EditorMain.BasicConfTempFlg = True
                        If CompBasicParam(SelectedID, EditorMain.BasicConfTempDt) = False Then
                            EditorMain.BasicConfigModifyFlag(EditorMain.DispFixedID - 1) = 1
                        End If
                        btnRomRead_Color()
                    End If
                End If
            End If

            Cursor = Cursors.Default
            gbxConfig.Enabled = True
            btnRomRead.Enabled = True
            btnUnlock.Enabled = True
            btnSend.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Applies the same receive and script-state guards as Send, but here each guard exits at once,
    ''' with no connection or version check.
    ''' </summary>
    Private Sub btnUnlock_Click(sender As Object, e As EventArgs) Handles btnUnlock.Click
        Dim state As Integer

        If EditorMain.IsReceiveMotorCont() Then
            EditorMain.MessageBx(EditorMain.CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE, EditorMain.TTL_COM_PORT, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        state = EditorMain.IsScriptState(SelectedID)
        If state = 1 Or state = 2 Then
            EditorMain.MessageBx(EditorMain.WRN_MSG_SCRP_ACSS, EditorMain.TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        ElseIf state = -1 Then
            EditorMain.MessageBx(EditorMain.WRN_MSG_CAN_ERROR, EditorMain.TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' The dialog is modal, so the lock query below runs only after it closes, and it is
        ' disposed straight away.
        Dim dlg = New LockUnlock
        dlg.FuncName = LockSetup.ButtonTitle()(0)
        dlg.SelectedID = SelectedID
        dlg.LockState = 0
        dlg.ShowDialog()
        dlg.Dispose()

        ' A result of 1 shows Send and the green unlocked image. Any other result keeps Unlock
        ' visible and shows the red locked image.
        If EditorMain.LockComSend(SelectedID, 0, 2, 0) = 1 Then
            btnSend.Visible = True
            btnUnlock.Visible = False
            pbxLock.Image = My.Resources.Unlocked_Green32
        Else
            btnSend.Visible = False
            btnUnlock.Visible = True
            pbxLock.Image = My.Resources.Locked_Red32

        End If


    End Sub

    ''' <summary>
    ''' Compares the form data with the BasicConfTempDt snapshot. On a difference it marks the entry
    ''' modified, updates the button colour and asks for confirmation; Cancel leaves the form open.
    ''' </summary>
    Private Sub 終了XToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 終了XToolStripMenuItem.Click
        If CompBasicParam(SelectedID, EditorMain.BasicConfTempDt) = False Then
            EditorMain.BasicConfigModifyFlag(EditorMain.DispFixedID - 1) = 1
            btnRomRead_Color()
            If EditorMain.MessageBx(EditorMain.WRN_MSG_RENEWED, EditorMain.TTL_WRN, MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = DialogResult.Cancel Then
                Exit Sub
            End If
        End If
        Me.Close()

    End Sub

    ''' <summary>
    ''' UpdateAllData runs here too, so control edits reach the shared record even when the form is
    ''' closed without sending.
    ''' </summary>
    Private Sub BasicConfig_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        UpdateAllData()
        FormInit = False
        DataDispInit = False

        ' Bit 1 of this flag is set only by a successful write in btnSend_Click.
        If (EditorMain.ReadBasicConfigFlag(SelectedID - 1) And 2) = 2 Then
            ' The image is assigned on MessageBoxDlg before the call, and the message itself
            ' passes MessageBoxIcon.None.
            MessageBoxDlg.img = My.Resources.Switch
            EditorMain.MessageBx(String.Format(EditorMain.CNF_MSG_CHANGE_X_OF_BASIC_SETUP, SelectedID.ToString) + vbCrLf + EditorMain.CNF_MSG_CON_MSG_RECONECT, EditorMain.TTL_RESTART_NOTICE, MessageBoxButtons.OK, MessageBoxIcon.None)
        End If

    End Sub

    ''' <summary>
    ''' Fills bParam through GetBasicParam, then writes every control into SEED(SelectedID -
    ''' 1).BSet. The form holds two control sets, one read when the model code is 2 and one read for
    ''' any other model.
    ''' </summary>
    Private Sub UpdateAllData()
        Dim ValIdx As Integer, Tmp As Integer

        EditorMain.GetBasicParam(SelectedID, bParam)
        If EditorMain.ModelName(SelectedID - 1) = 2 Then
            ValIdx = cbxFSTopMode.SelectedIndex
            ' An unselected combo box (-1) is treated as index 0, and a -1 from GetCodeFromIndex
            ' is stored as 0.
            If ValIdx = -1 Then ValIdx = 0
            Tmp = GetCodeFromIndex(FstpEnable, ValIdx)
            If Tmp = -1 Then Tmp = 0

            EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.Mode = Tmp

            'FstpMd.IOSet（ビット単位で入力）
            Tmp = 1
            ' Builds a byte from eight check boxes, with box n setting bit n; for example, boxes 0
            ' and 3 checked give 1 Or 8 = 9.
            EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.IOSet = 0
            For ValIdx = 0 To 7
                If ckbFStpBit(ValIdx).Checked Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.IOSet = _
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.IOSet Or Tmp
                End If
                Tmp <<= 1
            Next

            'FstpMd.ResetMode
            ValIdx = cbxFStopRsetAction.SelectedIndex
            If ValIdx = -1 Then ValIdx = 0
            ' ResetMode is looked up in the same FstpEnable table as Mode.
            Tmp = GetCodeFromIndex(FstpEnable, ValIdx)
            If Tmp = -1 Then Tmp = 0

            EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.ResetMode = Tmp
        Else
            ValIdx = cbxFSTopModeMS.SelectedIndex
            If ValIdx = -1 Then ValIdx = 0
            Tmp = GetCodeFromIndex(FstpEnable, ValIdx)
            If Tmp = -1 Then Tmp = 0

            EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.Mode = Tmp

            'FstpMd.IONo
            ValIdx = cbxFstpIONo.SelectedIndex
            If ValIdx = -1 Then ValIdx = 0

            ' Model codes 7 and 8 look up the I/O number in IoNoMS; any other model uses
            ' IoNoSEED3.
            If EditorMain.ModelName(SelectedID - 1) = 7 Or EditorMain.ModelName(SelectedID - 1) = 8 Then
                Tmp = GetCodeFromIndex(IoNoMS, ValIdx)
            Else
                Tmp = GetCodeFromIndex(IoNoSEED3, ValIdx)
            End If

            If Tmp = -1 Then Tmp = 0

            EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.IONo = Tmp

            'FstpMd.IOSet
            ValIdx = cbxFstpIOSet.SelectedIndex

            ' IOSet stores the selected index directly, with no -1 substitution, so an empty
            ' selection is stored as -1.
            EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.IOSet = ValIdx

            'FstpMd.ResetMode
            ValIdx = cbxFStopRsetActionMS.SelectedIndex
            If ValIdx = -1 Then ValIdx = 0
            Tmp = GetCodeFromIndex(FstpEnable, ValIdx)
            If Tmp = -1 Then Tmp = 0

            EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.ResetMode = Tmp

        End If

        If ckbMotorStopEn.Checked = False Then
            EditorMain.CommonClass.SEED(SelectedID - 1).BSet.StpMd.Motor = 0
        Else
            EditorMain.CommonClass.SEED(SelectedID - 1).BSet.StpMd.Motor = 1
        End If

        If ckbScriptStopEn.Checked = False Then
            EditorMain.CommonClass.SEED(SelectedID - 1).BSet.StpMd.Script = 0
        Else
            EditorMain.CommonClass.SEED(SelectedID - 1).BSet.StpMd.Script = 1
        End If

        'スクリプト制御:自動実行ID
        If cbxScrAutoStart.SelectedIndex <> -1 Then EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.AutoStart = cbxScrAutoStart.SelectedIndex

        'スクリプト制御:実行状態
        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.ScriptRun = 0
        ' ScriptRun is zeroed, then each of the eight boxes sets or clears its own bit. The
        ' auto-start ID above keeps its previous value when no entry is selected.
        Tmp = 1
        For ValIdx = 0 To 7
            If ckbScrptEn(ValIdx).Checked = True Then
                EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.ScriptRun = _
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.ScriptRun Or Tmp
            Else
                EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.ScriptRun = _
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.ScriptRun And (Not Tmp)
            End If
            Tmp <<= 1
        Next

        'スクリプト制御:誘導
        If ckbEnPointGo.Checked = True Then
            EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.PointGo = 1
        Else
            EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.PointGo = 0
        End If


        If ckbMotorComEn.Checked = False Then
            EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.Motor = 0
        Else
            EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.Motor = 1
        End If

        If ckbIOEn.Checked = False Then
            EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.IO = 0
        Else
            EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.IO = 1
        End If
        If EditorMain.ModelName(SelectedID - 1) = 2 Then

            'オーバーランストップ設定
            If ckbOverRunMode.Checked = False Then
                EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Mode = 0
            Else
                EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Mode = 1

            End If

            'オーバーランストップ設定:OrgIOSet（ビット単位で入力）
            Tmp = 1
            ' Org is rebuilt from eight check boxes in the same bit order as IOSet.
            EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Org = 0
            For ValIdx = 0 To 7
                If ckbORORGBit(ValIdx).Checked = True Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Org = _
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Org Or Tmp
                End If
                Tmp <<= 1
            Next


            'オーバーランストップ設定:OTIOSet（ビット単位で入力）
            Tmp = 1
            ' OT is rebuilt the same way from its own eight check boxes.
            EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.OT = 0
            For ValIdx = 0 To 7
                If ckbOROTBit(ValIdx).Checked = True Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.OT = _
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.OT Or Tmp
                End If
                Tmp <<= 1
            Next

        Else
            'オーバーランストップ設定
            If ckbOverRunModeMS.Checked = False Then
                EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Mode = 0
            Else
                EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Mode = 1
            End If

            'オーバーランストップ設定:OrgIOSet
            ValIdx = cbxOvrMIONo.SelectedIndex
            If ValIdx = -1 Then ValIdx = 0

            ' The same model-dependent table choice is used here as for the forced-stop I/O
            ' number.
            If EditorMain.ModelName(SelectedID - 1) = 7 Or EditorMain.ModelName(SelectedID - 1) = 8 Then
                Tmp = GetCodeFromIndex(IoNoMS, ValIdx)
            Else
                Tmp = GetCodeFromIndex(IoNoSEED3, ValIdx)
            End If

            If Tmp = -1 Then Tmp = 0

            EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Org = Tmp

            'オーバーランストップ設定:OTIOSet
            ValIdx = cbxOvrPIONo.SelectedIndex
            If ValIdx = -1 Then ValIdx = 0

            If EditorMain.ModelName(SelectedID - 1) = 7 Or EditorMain.ModelName(SelectedID - 1) = 8 Then
                Tmp = GetCodeFromIndex(IoNoMS, ValIdx)
            Else
                Tmp = GetCodeFromIndex(IoNoSEED3, ValIdx)
            End If

            If Tmp = -1 Then Tmp = 0
            EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.OT = Tmp

            'オーバーランストップ設定:IOSet
            ValIdx = cbxOvrIOSet.SelectedIndex
            ' Like FstpMd.IOSet, this stores the raw index, so an empty selection is stored as -1.
            EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.IOSet = ValIdx

        End If

        'エラーリアクション設定:温度,ﾓｰﾀ,OT,電圧
        ValIdx = cbxErTemp.SelectedIndex
        ' Indices 1 and 2 pack the error-script number into the high nibble: value = index Or
        ' ((script And 15) << 4). Index 2 with script 3 gives 2 Or 48 = 50, and an unselected
        ' script (-1) gives 15 in the nibble. Any other index is converted through
        ' GetErSendIndexToCode.
        If ValIdx = 1 Or ValIdx = 2 Then
            cbxErrScript.Enabled = True
            lblErrScript.Enabled = True
            EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ErrSnd.Temperature = _
            ValIdx Or ((cbxErrScript.SelectedIndex And 15) << 4)
        Else
            EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ErrSnd.Temperature = CInt(GetErSendIndexToCode(SelectedID, cbxErTemp.SelectedIndex))

        End If

        ValIdx = cbxErMotor.SelectedIndex
        ' Motor error reaction, using the same packing and enabling of the script selector as the
        ' temperature entry.
        If ValIdx = 1 Or ValIdx = 2 Then
            cbxErrScript.Enabled = True
            lblErrScript.Enabled = True
            EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ErrSnd.Motor = _
            ValIdx Or ((cbxErrScript.SelectedIndex And 15) << 4)
        Else
            EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ErrSnd.Motor = CInt(GetErSendIndexToCode(SelectedID, cbxErMotor.SelectedIndex))

        End If

        ValIdx = cbxErOt.SelectedIndex
        ' OT error reaction, using the same packing rule.
        If ValIdx = 1 Or ValIdx = 2 Then
            cbxErrScript.Enabled = True
            lblErrScript.Enabled = True
            EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ErrSnd.OT = _
            ValIdx Or ((cbxErrScript.SelectedIndex And 15) << 4)
        Else
            EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ErrSnd.OT = CInt(GetErSendIndexToCode(SelectedID, cbxErOt.SelectedIndex))

        End If

        ValIdx = cbxErVoltage.SelectedIndex
        ' Voltage error reaction, using the same packing rule.
        If ValIdx = 1 Or ValIdx = 2 Then
            cbxErrScript.Enabled = True
            lblErrScript.Enabled = True
            EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ErrSnd.Voltage = _
            ValIdx Or ((cbxErrScript.SelectedIndex And 15) << 4)
        Else
            EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ErrSnd.Voltage = CInt(GetErSendIndexToCode(SelectedID, cbxErVoltage.SelectedIndex))
        End If

        '応答設定
        If ckbRespMd.Checked = False Then
            EditorMain.CommonClass.SEED(SelectedID - 1).BSet.RespMd = 0
        Else
            EditorMain.CommonClass.SEED(SelectedID - 1).BSet.RespMd = 1
        End If

        'I/O詳細設定
        'IOMd.Ch1~Ch4
        Tmp = 0
        ' A channel's mode is the index of the first checked radio button among five (0 to 4); if
        ' none is checked the mode stays 0.
        For ValIdx = 0 To 4
            If rbtIOCh(0, ValIdx).Checked = True Then
                Tmp = ValIdx
                Exit For
            End If
        Next
        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.IOMd.Ch1 = Tmp

        ' Channel 2 uses row 1 of the radio-button array.
        Tmp = 0
        For ValIdx = 0 To 4
            If rbtIOCh(1, ValIdx).Checked = True Then
                Tmp = ValIdx
                Exit For
            End If
        Next
        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.IOMd.Ch2 = Tmp

        ' Channel 3 uses row 2 of the radio-button array.
        Tmp = 0
        For ValIdx = 0 To 4
            If rbtIOCh(2, ValIdx).Checked = True Then
                Tmp = ValIdx
                Exit For
            End If
        Next
        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.IOMd.Ch3 = Tmp

        ' Channel 4 uses row 3 of the radio-button array.
        Tmp = 0
        For ValIdx = 0 To 4
            If rbtIOCh(3, ValIdx).Checked = True Then
                Tmp = ValIdx
                Exit For
            End If
        Next
        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.IOMd.Ch4 = Tmp

        'AD詳細設定
        'ADMd.Ch1~Ch4
        Tmp = 0
        ' AD channels have six radio buttons each, so their mode ranges from 0 to 5, defaulting to
        ' 0 when none is checked.
        For ValIdx = 0 To 5
            If rbtADCh(0, ValIdx).Checked = True Then
                Tmp = ValIdx
                Exit For
            End If
        Next
        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ADMd.Ch1 = Tmp

        ' AD channel 2 uses row 1 of the radio-button array.
        Tmp = 0
        For ValIdx = 0 To 5
            If rbtADCh(1, ValIdx).Checked = True Then
                Tmp = ValIdx
                Exit For
            End If
        Next
        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ADMd.Ch2 = Tmp

        ' AD channel 3 uses row 2 of the radio-button array.
        Tmp = 0
        For ValIdx = 0 To 5
            If rbtADCh(2, ValIdx).Checked = True Then
                Tmp = ValIdx
                Exit For
            End If
        Next
        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ADMd.Ch3 = Tmp

        ' AD channel 4 uses row 3 of the radio-button array.
        Tmp = 0
        For ValIdx = 0 To 5
            If rbtADCh(3, ValIdx).Checked = True Then
                Tmp = ValIdx
                Exit For
            End If
        Next
        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ADMd.Ch4 = Tmp

    End Sub
End Class
