' Lets the user edit the motor settings of the selected unit (SelectedID, 1-based) in a form, load
' them from or save them to a file, send them to the device, read them back, and commit them to
' ROM. Every path into the device first rejects the operation while motor-control reception is
' active, then checks script state and motor state before calling into EditorMain. UpdateAllData
' copies the control values into CommonClass.SEED(SelectedID - 1).MSet, so it runs before each
' save, send, exit and close. After a load, read or send, the form refreshes a snapshot in
' MotorConfTempDt and compares it with CompMotorParam to set the modified flag. It also ORs bits
' into ReadMotorConfigFlag: 4 for a file load, 1 for a device read and 2 for a device write.
Imports QuateNex.EditorMain
Imports QuateNex.Common
Imports System.Threading
Imports System.Threading.Thread
Imports System.Runtime.InteropServices

Partial Public Class MotorConfig
    Inherits System.Windows.Forms.Form

#Region " Mrmber "
#End Region

#Region " Localv Method "

    ''' <summary>
    ''' Turns the three device buttons on only when ConnectedID for this 1-based ID equals 1, so ID
    ''' 1 reads element 0; any other value turns all three off.
    ''' </summary>
    Private Sub SeedEnable(ByVal ID As Integer)
        If EditorMain.ConnectedID(ID - 1) = 1 Then
            btnRomRead.Enabled = True
            btnROMWrite.Enabled = True
            btnSend.Enabled = True
        Else
            btnRomRead.Enabled = False
            btnROMWrite.Enabled = False
            btnSend.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Loads a motor settings file into the selected unit's data, then rebuilds the controls with
    ''' ItemsInit and compares them against the MotorConfTempDt snapshot, so a file that differs is
    ''' marked as modified.
    ''' </summary>
    Private Sub 開くOToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 開くOToolStripMenuItem.Click

        OpenFileDialog.Title = String.Format(EditorMain.CNF_MSG_OPEN_MOTOR_FILE, SelectedID.ToString)
        OpenFileDialog.Filter = EditorMain.OPEN_FILE_FILTER()
        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim ret As Integer = EditorMain.MotorConfigFileRead(SelectedID, OpenFileDialog.FileName)
            ' Only a return of -4 skips the flag, so other nonzero results still set it; the value
            ' 4 is ORed in, and a flag of 1 becomes 5.
            If ret <> -4 Then
                EditorMain.ReadMotorConfigFlag(SelectedID - 1) = EditorMain.ReadMotorConfigFlag(SelectedID - 1) Or 4
            End If

            ItemsInit(SelectedID)
            If CompMotorParam(SelectedID, EditorMain.MotorConfTempDt) = False Then
                ' The modified flag is written at the DispFixedID index, not the SelectedID index.
                EditorMain.MotorConfigModifyFlag(EditorMain.DispFixedID - 1) = 1
            End If
            btnRomRead_Color()

        End If

    End Sub

    ''' <summary>
    ''' When isFirmEditorVersion reports a mismatch, the user must accept a warning before the save
    ''' dialog opens; Cancel ends the handler with nothing written.
    ''' </summary>
    Private Sub 保存SToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 保存SToolStripMenuItem.Click
        Dim result As DialogResult

        If EditorMain.isFirmEditorVersion(SelectedID) = False Then
            ' The message shows the version in two parts: bits above 16 and the low 16 bits padded
            ' to four hex digits. For example, Ver &H12345 gives "1" and "2345".
            result = EditorMain.MessageBx(String.Format(EditorMain.WRN_MSG_EDT_MISSMATCH, SelectedID, Hex((EditorMain.CommonClass.SEED(SelectedID - 1).FSet.EditorVer.Ver And &HFFFFFF0000) >> 16), EditorMain.PadZeroM(Hex(EditorMain.CommonClass.SEED(SelectedID - 1).FSet.EditorVer.Ver And &HFFFF), 4)), EditorMain.TTL_EDIT_MISMATCH, MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)
        Else
            result = Windows.Forms.DialogResult.OK
        End If

        If result = Windows.Forms.DialogResult.OK Then
            SaveFileDialog.Filter = EditorMain.OPEN_FILE_FILTER()
            SaveFileDialog.Title = String.Format(EditorMain.CNF_MSG_SAVE_MOTOR_FILE, SelectedID.ToString)
            SaveFileDialog.FileName = ""
            If SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Pushes the edited control values into SEED before writing, so the file holds
                ' what is on screen; UpdateAllData copies nothing when the unit is not connected.
                UpdateAllData()
                EditorMain.MotorConfigFileWrite(SelectedID, SaveFileDialog.FileName)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the motor parameters from the device, then reloads the controls and the comparison
    ''' snapshot from the result.
    ''' </summary>
    Private Sub btnRomRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRomRead.Click
        Dim ChkFlg As Integer
        Dim data() As Byte

        ReDim data(255)


        ' Device access is refused while motor-control reception is active, before any control is
        ' disabled.
        If EditorMain.IsReceiveMotorCont = True Then
            EditorMain.MessageBx(EditorMain.CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE, EditorMain.TTL_COM_PORT, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' The settings group and buttons stay disabled during the exchange and are re-enabled at
        ' the end whatever the outcome.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        gbxConfig.Enabled = False
        btnRomRead.Enabled = False
        btnROMWrite.Enabled = False
        btnSend.Enabled = False

        ' IsScriptState 1 or 2 means script access is blocked, and -1 means a CAN error. Any other
        ' non-negative value lets the read go ahead; negatives other than -1 end silently.
        ChkFlg = EditorMain.IsScriptState(SelectedID)
        If ChkFlg = 1 Or ChkFlg = 2 Then
            EditorMain.MessageBx(EditorMain.WRN_MSG_SCRP_ACSS, EditorMain.TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf ChkFlg = -1 Then
            EditorMain.MessageBx(EditorMain.WRN_MSG_CAN_ERROR, EditorMain.TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf ChkFlg >= 0 Then
            ' The read goes ahead only when IsMotorState for channel 0 returns 0.
            ChkFlg = EditorMain.IsMotorState(SelectedID, 0)
            If ChkFlg = 0 Then
                ChkFlg = EditorMain.MotorParamRead(SelectedID)
                If ChkFlg = 0 Then
                    ' A successful read sets bit 1, clears the modified flag and resets the reboot
                    ' item flags.
                    EditorMain.ReadMotorConfigFlag(SelectedID - 1) = EditorMain.ReadMotorConfigFlag(SelectedID - 1) Or 1
                    EditorMain.MotorConfigModifyFlag(SelectedID - 1) = 0
                    EditorMain.ResetRebootItemFlag(SelectedID)
                End If
                ' Runs before the snapshot so the colours reflect the read flags, and runs again
                ' afterwards at the end of this block to reflect the modified state. ItemsInit and
                ' the snapshot refresh also run when the read failed.
                btnRomRead_Color()
                ItemsInit(SelectedID)
                ' The snapshot is taken right after ItemsInit, so the comparison that follows
                ' checks the freshly loaded controls against it.
                EditorMain.GetMotorParam(SelectedID, EditorMain.MotorConfTempDt)
                EditorMain.MotorConfTempFlg = True
                If CompMotorParam(SelectedID, EditorMain.MotorConfTempDt) = False Then
                    EditorMain.MotorConfigModifyFlag(EditorMain.DispFixedID - 1) = 1
                End If
                btnRomRead_Color()
            End If
        End If

        ' Restores the cursor and controls in every case, including the warning branches.
        Me.Cursor = System.Windows.Forms.Cursors.Default
        gbxConfig.Enabled = True
        btnRomRead.Enabled = True
        btnROMWrite.Enabled = True
        btnSend.Enabled = True
    End Sub

    ''' <summary>
    ''' Sends the edited settings to the device after version confirmation, script and motor checks,
    ''' and a password prompt.
    ''' </summary>
    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        Dim ChkFlg As Integer
        Dim data() As Byte
        Dim result As DialogResult

        ReDim data(255)


        If EditorMain.IsReceiveMotorCont = True Then
            EditorMain.MessageBx(EditorMain.CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE, EditorMain.TTL_COM_PORT, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' Same version confirmation as saving; choosing Cancel skips everything, including the
        ' cursor and control changes.
        If EditorMain.isFirmEditorVersion(SelectedID) = False Then
            result = EditorMain.MessageBx(String.Format(EditorMain.WRN_MSG_EDT_MISSMATCH, SelectedID, Hex((EditorMain.CommonClass.SEED(SelectedID - 1).FSet.EditorVer.Ver And &HFFFFFF0000) >> 16), EditorMain.PadZeroM(Hex(EditorMain.CommonClass.SEED(SelectedID - 1).FSet.EditorVer.Ver And &HFFFF), 4)), EditorMain.TTL_EDIT_MISMATCH, MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)
        Else
            result = Windows.Forms.DialogResult.OK
        End If

        If result = Windows.Forms.DialogResult.OK Then
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            gbxConfig.Enabled = False
            btnRomRead.Enabled = False
            btnROMWrite.Enabled = False
            btnSend.Enabled = False

            ' When the unit is not connected, the handler only disables and then re-enables the
            ' controls.
            If EditorMain.ConnectedID(SelectedID - 1) = 1 Then
                ChkFlg = EditorMain.IsScriptState(SelectedID)
                If ChkFlg = 1 Or ChkFlg = 2 Then
                    EditorMain.MessageBx(EditorMain.WRN_MSG_SCRP_ACSS, EditorMain.TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ElseIf ChkFlg = -1 Then
                    EditorMain.MessageBx(EditorMain.WRN_MSG_CAN_ERROR, EditorMain.TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ElseIf ChkFlg >= 0 Then
                    ChkFlg = EditorMain.IsMotorState(SelectedID, 0)
                    If ChkFlg = 0 Then
                        ' Form values go into SEED, and RenewCheckFlagSet runs before the password
                        ' prompt, so they are stored even if the password is cancelled.
                        UpdateAllData()
                        RenewCheckFlagSet()
                        ' PasswordResult is cleared before the dialog so an earlier success cannot
                        ' pass, and cleared again once used so the next operation must prompt
                        ' anew.
                        EditorMain.PasswordResult = False
                        If EditorMain.ConfigPassword(0, 2) = Windows.Forms.DialogResult.OK Then
                            If EditorMain.PasswordResult = True Then
                                EditorMain.PasswordResult = False
                                ' A 0 result sets bit 2, clears the modified flag and, when
                                ' CheckReboot returns 1, sets MtrCnfReboot, which the close
                                ' handler later reports.
                                ChkFlg = EditorMain.MotorParamWrite(SelectedID)
                                If ChkFlg = 0 Then
                                    EditorMain.ReadMotorConfigFlag(SelectedID - 1) = EditorMain.ReadMotorConfigFlag(SelectedID - 1) Or 2
                                    EditorMain.MotorConfigModifyFlag(SelectedID - 1) = 0
                                    If EditorMain.CheckReboot(SelectedID) = 1 Then
                                        EditorMain.MtrCnfReboot(SelectedID - 1) = 1
                                    End If
                                End If
                                btnRomRead_Color()
                            End If
                        End If
                        ' The snapshot and comparison run even when the password was rejected or
                        ' the write failed.
                        EditorMain.GetMotorParam(SelectedID, EditorMain.MotorConfTempDt)
                        EditorMain.MotorConfTempFlg = True
                        If CompMotorParam(SelectedID, EditorMain.MotorConfTempDt) = False Then
                            EditorMain.MotorConfigModifyFlag(EditorMain.DispFixedID - 1) = 1
                        End If
                        btnRomRead_Color()
                    End If
                End If
            End If

            Me.Cursor = System.Windows.Forms.Cursors.Default
            gbxConfig.Enabled = True
            btnRomRead.Enabled = True
            btnROMWrite.Enabled = True
            btnSend.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Commits settings already sent to the device to ROM; it checks neither ConnectedID nor the
    ''' version, and it asks for an OK confirmation first.
    ''' </summary>
    Private Sub btnROMWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnROMWrite.Click
        Dim ChkFlg As Integer

        If EditorMain.IsReceiveMotorCont = True Then
            EditorMain.MessageBx(EditorMain.CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE, EditorMain.TTL_COM_PORT, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' SEEDのRAM上に転送済みのモータ初期設定をROMに書き込む
        If EditorMain.MessageBx(EditorMain.CNF_MSG_SETUP_WRITE_ROM, EditorMain.TTL_MOTOR_SETUP, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        gbxConfig.Enabled = False
        btnRomRead.Enabled = False
        btnROMWrite.Enabled = False
        btnSend.Enabled = False

        ' A write goes ahead only for a non-negative script state other than 1 or 2, together with
        ' motor state 0.
        ChkFlg = EditorMain.IsScriptState(SelectedID)
        If ChkFlg = 1 Or ChkFlg = 2 Then
            EditorMain.MessageBx(EditorMain.WRN_MSG_SCRP_ACSS, EditorMain.TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf ChkFlg = -1 Then
            EditorMain.MessageBx(EditorMain.WRN_MSG_CAN_ERROR, EditorMain.TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf ChkFlg >= 0 AndAlso EditorMain.IsMotorState(SelectedID, 0) = 0 Then
            ' 設定書き込みと同じくモータ初期設定のパスワードを照合する
            EditorMain.PasswordResult = False
            ' AndAlso means PasswordResult is checked only after the dialog returns OK. The return
            ' value of MotorParamRomWrite is not used, so no flags change here.
            If EditorMain.ConfigPassword(0, 2) = Windows.Forms.DialogResult.OK AndAlso EditorMain.PasswordResult = True Then
                EditorMain.PasswordResult = False
                EditorMain.MotorParamRomWrite(SelectedID)
            End If
        End If

        Me.Cursor = System.Windows.Forms.Cursors.Default
        gbxConfig.Enabled = True
        btnRomRead.Enabled = True
        btnROMWrite.Enabled = True
        btnSend.Enabled = True
    End Sub

    ''' <summary>
    ''' Stores the form values and compares them with the snapshot. When they differ, it marks the
    ''' unit modified and asks the user; Cancel keeps the form open.
    ''' </summary>
    Private Sub 終了XToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了XToolStripMenuItem.Click

        UpdateAllData()

        If CompMotorParam(SelectedID, EditorMain.MotorConfTempDt) = False Then
            EditorMain.MotorConfigModifyFlag(EditorMain.DispFixedID - 1) = 1
            btnRomRead_Color()
            If EditorMain.MessageBx(EditorMain.WRN_MSG_RENEWED, EditorMain.TTL_WRN, MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
        End If

        ' Closing raises FormClosed, which runs UpdateAllData and RenewCheckFlagSet again.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Runs however the form closes. It clears FormInit and MotorConfigDispOn, and when
    ''' MtrCnfReboot is set it shows a reconnect notice with the Switch image.
    ''' </summary>
    Private Sub MotorConfig_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        UpdateAllData()
        RenewCheckFlagSet()
        FormInit = False
        EditorMain.MotorConfigDispOn = False
        If EditorMain.MtrCnfReboot(SelectedID - 1) = 1 Then
            MessageBoxDlg.img = My.Resources.Switch
            EditorMain.MessageBx(String.Format(EditorMain.CNF_MSG_CHANGE_X_OF_MOTOR_SETUP, SelectedID.ToString) & ControlChars.CrLf & EditorMain.CNF_MSG_CON_MSG_RECONECT, EditorMain.TTL_RESTART_NOTICE, MessageBoxButtons.OK, MessageBoxIcon.None)
        End If
    End Sub

    ''' <summary>
    ''' Copies every control into SEED(SelectedID - 1).MSet, so the same control can feed different
    ''' fields depending on ModelName and CtlrMD.
    ''' </summary>
    Private Sub UpdateAllData()

        If EditorMain.ConnectedID(SelectedID - 1) <> 1 Then
            Exit Sub
        End If
        EditorMain.CommonClass.SEED(SelectedID - 1).MSet.Curst.CurLmt = nudCurLmt.Value
        EditorMain.CommonClass.SEED(SelectedID - 1).MSet.Curst.CurDwn = nudAutoCurrentDown.Value
        EditorMain.CommonClass.SEED(SelectedID - 1).MSet.SpdLmt = nudSpdLmt.Value

        ' For models 3 to 6, a CtlrMD other than 3 or 4 fills the four CPS3 fields; otherwise
        ' nudCprm1 to nudCprm3 fill the three IDG3 fields. Other models skip both sets.
        If EditorMain.ModelName(SelectedID - 1) = 3 Or _
           EditorMain.ModelName(SelectedID - 1) = 4 Or _
           EditorMain.ModelName(SelectedID - 1) = 5 Or _
           EditorMain.ModelName(SelectedID - 1) = 6 Then
            If CtlrMD <> 3 And CtlrMD <> 4 Then
                EditorMain.CommonClass.SEED(SelectedID - 1).MSet.CPS3.CERateA = nudCprm1.Value
                EditorMain.CommonClass.SEED(SelectedID - 1).MSet.CPS3.CERateB = nudCprm2.Value
                EditorMain.CommonClass.SEED(SelectedID - 1).MSet.CPS3.CEDiffSpeed = nudCprm3.Value
                EditorMain.CommonClass.SEED(SelectedID - 1).MSet.CPS3.OC = nudCprm4.Value
            Else
                EditorMain.CommonClass.SEED(SelectedID - 1).MSet.IDG3.IGain = nudCprm1.Value
                EditorMain.CommonClass.SEED(SelectedID - 1).MSet.IDG3.DGain = nudCprm2.Value
                EditorMain.CommonClass.SEED(SelectedID - 1).MSet.IDG3.SwThr = nudCprm3.Value
            End If
        End If
        EditorMain.CommonClass.SEED(SelectedID - 1).MSet.AR.Acc = nudAccel.Value
        EditorMain.CommonClass.SEED(SelectedID - 1).MSet.AR.Dec = nudDecel.Value
        EditorMain.CommonClass.SEED(SelectedID - 1).MSet.Inp = nudInposition.Value


        ' Model 3 with CtlrMD 3 stores nudPunch as GMS3.StartRate, while model 1 with CtlrMD 1
        ' stores nudInitSpeed as Gain.Proportion.
        If EditorMain.ModelName(SelectedID - 1) <> 3 And _
           EditorMain.ModelName(SelectedID - 1) <> 4 And _
           EditorMain.ModelName(SelectedID - 1) <> 5 And _
           EditorMain.ModelName(SelectedID - 1) <> 6 Then
            If CtlrMD <> 3 And CtlrMD <> 4 Then
                EditorMain.CommonClass.SEED(SelectedID - 1).MSet.Gain.Proportion = nudInitSpeed.Value
            Else
                EditorMain.CommonClass.SEED(SelectedID - 1).MSet.Gain.Proportion = nudPGain.Value
                EditorMain.CommonClass.SEED(SelectedID - 1).MSet.Gain.Integral = nudIGain.Value
                EditorMain.CommonClass.SEED(SelectedID - 1).MSet.Gain.Differential = nudDGain.Value
                EditorMain.CommonClass.SEED(SelectedID - 1).MSet.Gain.Punch = nudPunch.Value
            End If
        Else
            If CtlrMD <> 3 And CtlrMD <> 4 Then
                EditorMain.CommonClass.SEED(SelectedID - 1).MSet.GMS3.StartRate = nudInitSpeed.Value
                EditorMain.CommonClass.SEED(SelectedID - 1).MSet.GMS3.SpeedGain = nudPGain.Value
                EditorMain.CommonClass.SEED(SelectedID - 1).MSet.GMS3.ContinueRate = nudContAdj.Value
            Else
                EditorMain.CommonClass.SEED(SelectedID - 1).MSet.GMS3.StartRate = nudPunch.Value
                EditorMain.CommonClass.SEED(SelectedID - 1).MSet.GMS3.SpeedGain = nudPGain.Value
                EditorMain.CommonClass.SEED(SelectedID - 1).MSet.GMS3.ContinueRate = nudContAdj.Value
            End If
        End If

        EditorMain.CommonClass.SEED(SelectedID - 1).MSet.CwLmt = nudCWLimit.Value
        EditorMain.CommonClass.SEED(SelectedID - 1).MSet.CcwLmt = nudCCWLimit.Value
        ' Micro-step resolution is stored only when CtlrMD is 2; Convert.ToInt32 parses the
        ' selected item, so an item "16" gives 16.
        If CtlrMD = 2 Then
            EditorMain.CommonClass.SEED(SelectedID - 1).MSet.MtrReso.MicroStepResolution = Convert.ToInt32(cbxPulseDivide.SelectedItem)
        End If
        ' Check boxes map to 1 when checked and 0 when not.
        If ckbMotorDir.Checked = True Then
            EditorMain.CommonClass.SEED(SelectedID - 1).MSet.MtrReso.MotorDirection = 1
        Else
            EditorMain.CommonClass.SEED(SelectedID - 1).MSet.MtrReso.MotorDirection = 0
        End If
        ' Encoder direction is written only when EncMD is 1; otherwise the stored value is left as
        ' it was.
        If EncMD = 1 Then
            If ckbEncDir.Checked = True Then
                EditorMain.CommonClass.SEED(SelectedID - 1).MSet.MtrReso.EncoderDirection = 1
            Else
                EditorMain.CommonClass.SEED(SelectedID - 1).MSet.MtrReso.EncoderDirection = 0
            End If
        End If
        If ckbDCMotor2Dir.Checked Then
            EditorMain.CommonClass.SEED(SelectedID - 1).MSet.MtrReso.DCMotor2Direction = 1
        Else
            EditorMain.CommonClass.SEED(SelectedID - 1).MSet.MtrReso.DCMotor2Direction = 0
        End If
        EditorMain.CommonClass.SEED(SelectedID - 1).MSet.MtrErSt.TimeOut = nudEncTimeOut.Value
        EditorMain.CommonClass.SEED(SelectedID - 1).MSet.MtrErSt.Torelance = nudPulseMargin.Value
        EditorMain.CommonClass.SEED(SelectedID - 1).MSet.MtrCtrEr.Temprature = nudTemperLimit.Value
        EditorMain.CommonClass.SEED(SelectedID - 1).MSet.MtrCtrEr.LoVoltage = nudLoVoltage.Value
        EditorMain.CommonClass.SEED(SelectedID - 1).MSet.MtrCtrEr.HiVoltage = nudHiVoltage.Value
        ' The motor current limit is stored only for models 3 to 6.
        If EditorMain.ModelName(SelectedID - 1) = 3 Or _
           EditorMain.ModelName(SelectedID - 1) = 4 Or _
           EditorMain.ModelName(SelectedID - 1) = 5 Or _
           EditorMain.ModelName(SelectedID - 1) = 6 Then
            EditorMain.CommonClass.SEED(SelectedID - 1).MSet.MtrCtrEr.Current = nudMtCurLmt.Value
        End If
    End Sub

#End Region

End Class
