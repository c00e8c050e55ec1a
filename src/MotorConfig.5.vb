' Keeps the selected device's settings record in step with the motor configuration editors and
' runs the unlock flow for that device. One shared change handler finds which control fired and
' writes its value into EditorMain.CommonClass.SEED(SelectedID - 1). Model number and CtlrMD
' choose which field a control feeds. After each accepted change it compares the record with
' EditorMain.MotorConfTempDt through CompMotorParam, sets a modify flag on a mismatch and
' refreshes the ROM read button colour. A current limit above 100 can be clamped, with its warning
' deferred to Application.Idle. Unlock checks the communication and script state, shows a modal
' dialog, sends a lock command and swaps the Send and Unlock buttons and the lock icon by the
' result.
Partial Public Class MotorConfig
    Inherits Form

    Private Sub nudCurLmt_ValueChanged(sender As Object, e As EventArgs) Handles nudCurLmt.ValueChanged, _
        nudCprm1.ValueChanged, nudCprm2.ValueChanged, nudCprm3.ValueChanged, nudCprm4.ValueChanged, _
        nudAutoCurrentDown.ValueChanged, nudSpdLmt.ValueChanged, nudInposition.ValueChanged, _
        nudAccel.ValueChanged, nudDecel.ValueChanged, _
        nudInitSpeed.ValueChanged, nudPGain.ValueChanged, nudContAdj.ValueChanged, nudIGain.ValueChanged, nudDGain.ValueChanged, _
        nudPunch.ValueChanged, nudCWLimit.ValueChanged, nudCCWLimit.ValueChanged, _
        cbxPulseDivide.SelectedIndexChanged, ckbMotorDir.CheckedChanged, ckbEncDir.CheckedChanged, ckbDCMotor2Dir.CheckedChanged, _
        nudEncTimeOut.ValueChanged, nudPulseMargin.ValueChanged, nudTemperLimit.ValueChanged, _
        nudLoVoltage.ValueChanged, nudHiVoltage.ValueChanged, nudMtCurLmt.ValueChanged

        Try

            ' Changes raised while DispBusy is true or before FormInit is set are ignored, so in
            ' those states nothing is written, compared or flagged.
            If DispBusy Or Not FormInit Then
                Exit Sub
            End If

            ' Each branch writes one field of the same record, always at index SelectedID - 1, so
            ' SelectedID must be 1 or more and within SEED.
            If sender.Equals(nudCurLmt) Then

                Dim Lmt As Integer = CInt(nudCurLmt.Value)

                ' The clamp applies only when MaxMotor is at least MtrPk.Current and the request
                ' is above 100. For example, entering 120 resets the control to 100, and a request
                ' of 90 is stored unchanged by the Else branch.
                If EditorMain.CommonClass.SEED(SelectedID - 1).FSet.MtrCur.MaxMotor >= EditorMain.CommonClass.SEED(SelectedID - 1).FSet.MtrPk.Current And _
                    Lmt > 100 Then

                    ' Setting Value here raises ValueChanged again for nudCurLmt. The nested call
                    ' sees 100, which is not above 100, so it stores 100 through the Else branch
                    ' before this call stores it again.
                    nudCurLmt.Value = CDec(100)
                    EditorMain.CommonClass.SEED(SelectedID - 1).MSet.Curst.CurLmt = CInt(nudCurLmt.Value)
                    ' The warning is queued for the next idle moment instead of shown inside the
                    ' value change; nudCurWarnMsg unregisters itself, so each clamp gives one
                    ' message.
                    AddHandler Application.Idle, AddressOf nudCurWarnMsg

                Else

                    EditorMain.CommonClass.SEED(SelectedID - 1).MSet.Curst.CurLmt = Lmt

                End If

            ElseIf sender.Equals(nudCprm1) Then

                ' Only models 3 to 6 store the four Cprm values; for any other model these
                ' controls change nothing in the record. Within those models, CtlrMD 3 or 4 sends
                ' the value to IDG3 and any other mode sends it to CPS3.
                If EditorMain.ModelName(SelectedID - 1) = 3 Or EditorMain.ModelName(SelectedID - 1) = 4 Or EditorMain.ModelName(SelectedID - 1) = 5 Or EditorMain.ModelName(SelectedID - 1) = 6 Then                'I shape
                    If CtlrMD <> 3 And CtlrMD <> 4 Then

                        EditorMain.CommonClass.SEED(SelectedID - 1).MSet.CPS3.CERateA = CInt(nudCprm1.Value)

                    Else

                        EditorMain.CommonClass.SEED(SelectedID - 1).MSet.IDG3.IGain = CInt(nudCprm1.Value)

                    End If
                End If

            ElseIf sender.Equals(nudCprm2) Then

                If EditorMain.ModelName(SelectedID - 1) = 3 Or EditorMain.ModelName(SelectedID - 1) = 4 Or EditorMain.ModelName(SelectedID - 1) = 5 Or EditorMain.ModelName(SelectedID - 1) = 6 Then
                    If CtlrMD <> 3 And CtlrMD <> 4 Then

                        EditorMain.CommonClass.SEED(SelectedID - 1).MSet.CPS3.CERateB = CInt(nudCprm2.Value)

                    Else

                        EditorMain.CommonClass.SEED(SelectedID - 1).MSet.IDG3.DGain = CInt(nudCprm2.Value)

                    End If
                End If

            ElseIf sender.Equals(nudCprm3) Then

                If EditorMain.ModelName(SelectedID - 1) = 3 Or EditorMain.ModelName(SelectedID - 1) = 4 Or EditorMain.ModelName(SelectedID - 1) = 5 Or EditorMain.ModelName(SelectedID - 1) = 6 Then
                    If CtlrMD <> 3 And CtlrMD <> 4 Then

                        EditorMain.CommonClass.SEED(SelectedID - 1).MSet.CPS3.CEDiffSpeed = CInt(nudCprm3.Value)

                    Else

                        EditorMain.CommonClass.SEED(SelectedID - 1).MSet.IDG3.SwThr = CInt(nudCprm3.Value)

                    End If
                End If

            ElseIf sender.Equals(nudCprm4) Then

                If EditorMain.ModelName(SelectedID - 1) = 3 Or EditorMain.ModelName(SelectedID - 1) = 4 Or EditorMain.ModelName(SelectedID - 1) = 5 Or EditorMain.ModelName(SelectedID - 1) = 6 Then
                    ' nudCprm4 has only a CPS3 target, so with CtlrMD 3 or 4 its value is not
                    ' stored.
                    If CtlrMD <> 3 And CtlrMD <> 4 Then
                        EditorMain.CommonClass.SEED(SelectedID - 1).MSet.CPS3.OC = CInt(nudCprm4.Value)
                    End If
                End If

            ElseIf sender.Equals(nudAutoCurrentDown) Then

                EditorMain.CommonClass.SEED(SelectedID - 1).MSet.Curst.CurDwn = CInt(nudAutoCurrentDown.Value)

            ElseIf sender.Equals(nudSpdLmt) Then

                EditorMain.CommonClass.SEED(SelectedID - 1).MSet.SpdLmt = CInt(nudSpdLmt.Value)

            ElseIf sender.Equals(nudInposition) Then

                EditorMain.CommonClass.SEED(SelectedID - 1).MSet.Inp = CInt(nudInposition.Value)

            ElseIf sender.Equals(nudAccel) Then

                EditorMain.CommonClass.SEED(SelectedID - 1).MSet.AR.Acc = CInt(nudAccel.Value)

            ElseIf sender.Equals(nudDecel) Then

                EditorMain.CommonClass.SEED(SelectedID - 1).MSet.AR.Dec = CInt(nudDecel.Value)

            ElseIf sender.Equals(nudInitSpeed) Then

                ' Models outside 3 to 6 store this value in Gain.Proportion, while models 3 to 6
                ' store it in GMS3.StartRate.
                If EditorMain.ModelName(SelectedID - 1) <> 3 And EditorMain.ModelName(SelectedID - 1) <> 4 _
                    And EditorMain.ModelName(SelectedID - 1) <> 5 And EditorMain.ModelName(SelectedID - 1) <> 6 Then                'I shape
                    EditorMain.CommonClass.SEED(SelectedID - 1).MSet.Gain.Proportion = CInt(nudInitSpeed.Value)
                Else
                    EditorMain.CommonClass.SEED(SelectedID - 1).MSet.GMS3.StartRate = CInt(nudInitSpeed.Value)
                End If

            ElseIf sender.Equals(nudPGain) Then

                ' The model test picks the target field: Gain.Proportion outside models 3 to 6,
                ' GMS3.SpeedGain inside them.
                If EditorMain.ModelName(SelectedID - 1) <> 3 And EditorMain.ModelName(SelectedID - 1) <> 4 _
                    And EditorMain.ModelName(SelectedID - 1) <> 5 And EditorMain.ModelName(SelectedID - 1) <> 6 Then                'I shape
                    EditorMain.CommonClass.SEED(SelectedID - 1).MSet.Gain.Proportion = CInt(nudPGain.Value)
                Else
                    EditorMain.CommonClass.SEED(SelectedID - 1).MSet.GMS3.SpeedGain = CInt(nudPGain.Value)
                End If

            ElseIf sender.Equals(nudContAdj) Then

                EditorMain.CommonClass.SEED(SelectedID - 1).MSet.GMS3.ContinueRate = CInt(nudContAdj.Value)

            ElseIf sender.Equals(nudIGain) Then

                EditorMain.CommonClass.SEED(SelectedID - 1).MSet.Gain.Integral = CInt(nudIGain.Value)

            ElseIf sender.Equals(nudDGain) Then

                EditorMain.CommonClass.SEED(SelectedID - 1).MSet.Gain.Differential = CInt(nudDGain.Value)

            ElseIf sender.Equals(nudPunch) Then

                ' Models outside 3 to 6 store the punch value in Gain.Punch, while models 3 to 6
                ' store it in GMS3.StartRate.
                If EditorMain.ModelName(SelectedID - 1) <> 3 And EditorMain.ModelName(SelectedID - 1) <> 4 _
                    And EditorMain.ModelName(SelectedID - 1) <> 5 And EditorMain.ModelName(SelectedID - 1) <> 6 Then                'I shape
                    EditorMain.CommonClass.SEED(SelectedID - 1).MSet.Gain.Punch = CInt(nudPunch.Value)
                Else
                    EditorMain.CommonClass.SEED(SelectedID - 1).MSet.GMS3.StartRate = CInt(nudPunch.Value)
                End If

            ElseIf sender.Equals(nudCWLimit) Then

                EditorMain.CommonClass.SEED(SelectedID - 1).MSet.CwLmt = CInt(nudCWLimit.Value)

            ElseIf sender.Equals(nudCCWLimit) Then

                EditorMain.CommonClass.SEED(SelectedID - 1).MSet.CcwLmt = CInt(nudCCWLimit.Value)

            ElseIf sender.Equals(cbxPulseDivide) Then

                ' CInt converts the selected item. No selection converts Nothing to 0, and an item
                ' that is not numeric throws, which the Catch below reports.
                EditorMain.CommonClass.SEED(SelectedID - 1).MSet.MtrReso.MicroStepResolution = CInt(cbxPulseDivide.SelectedItem)

            ElseIf sender.Equals(ckbMotorDir) Then

                ' Each of the three direction check boxes is stored as 1 when checked and 0 when
                ' cleared.
                If ckbMotorDir.Checked Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).MSet.MtrReso.MotorDirection = 1
                Else
                    EditorMain.CommonClass.SEED(SelectedID - 1).MSet.MtrReso.MotorDirection = 0
                End If

            ElseIf sender.Equals(ckbEncDir) Then

                If ckbEncDir.Checked Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).MSet.MtrReso.EncoderDirection = 1
                Else
                    EditorMain.CommonClass.SEED(SelectedID - 1).MSet.MtrReso.EncoderDirection = 0
                End If

            ElseIf sender.Equals(ckbDCMotor2Dir) Then

                If ckbDCMotor2Dir.Checked Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).MSet.MtrReso.DCMotor2Direction = 1
                Else
                    EditorMain.CommonClass.SEED(SelectedID - 1).MSet.MtrReso.DCMotor2Direction = 0
                End If

            ElseIf sender.Equals(nudEncTimeOut) Then

                EditorMain.CommonClass.SEED(SelectedID - 1).MSet.MtrErSt.TimeOut = CInt(nudEncTimeOut.Value)

            ElseIf sender.Equals(nudPulseMargin) Then

                EditorMain.CommonClass.SEED(SelectedID - 1).MSet.MtrErSt.Torelance = CInt(nudPulseMargin.Value)

            ElseIf sender.Equals(nudTemperLimit) Then

                EditorMain.CommonClass.SEED(SelectedID - 1).MSet.MtrCtrEr.Temprature = CInt(nudTemperLimit.Value)

            ElseIf sender.Equals(nudLoVoltage) Then

                EditorMain.CommonClass.SEED(SelectedID - 1).MSet.MtrCtrEr.LoVoltage = CInt(nudLoVoltage.Value)

            ElseIf sender.Equals(nudHiVoltage) Then

                EditorMain.CommonClass.SEED(SelectedID - 1).MSet.MtrCtrEr.HiVoltage = CInt(nudHiVoltage.Value)

            ElseIf sender.Equals(nudMtCurLmt) Then

                ' This limit is kept only for models 3 to 6; for other models the control's value
                ' is not stored.
                If EditorMain.ModelName(SelectedID - 1) = 3 Or EditorMain.ModelName(SelectedID - 1) = 4 Or EditorMain.ModelName(SelectedID - 1) = 5 Or EditorMain.ModelName(SelectedID - 1) = 6 Then                'I shape

                    EditorMain.CommonClass.SEED(SelectedID - 1).MSet.MtrCtrEr.Current = CInt(nudMtCurLmt.Value)    'Motor Current Limit

                End If

            End If


            ' This runs after every branch, including those that stored nothing for the current
            ' model. The flag is indexed by DispFixedID - 1, not SelectedID - 1, and is only ever
            ' set to 1 here, never cleared.
            If CompMotorParam(SelectedID, EditorMain.MotorConfTempDt) = False Then
                EditorMain.MotorConfigModifyFlag(EditorMain.DispFixedID - 1) = 1
            End If

            ' The button colour is refreshed after every accepted change, whether or not the flag
            ' was set.
            btnRomRead_Color()

        Catch ex As Exception

            ' Any exception, such as an out-of-range SelectedID or a failed conversion, is shown
            ' as its full text and the handler returns without setting the flag.
            MessageBox.Show(ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Runs once on the first idle after a clamp to 100. It removes itself from Application.Idle
    ''' before showing the box, so the handler is not still registered for a later idle event.
    ''' </summary>
    Private Sub nudCurWarnMsg(sender As Object, e As EventArgs)

        RemoveHandler Application.Idle, AddressOf nudCurWarnMsg

        ' The title comes from the third entry of MotorConfigItems().
        MessageBox.Show(EditorMain.WRN_MSG_MOTOR_MAX_CURRENT, MotorConfigItems()(2), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

    End Sub

    Private Sub btnConfigMirror_Click(sender As Object, e As EventArgs) Handles btnConfigMirror.Click

        ' Hands this form's Param to EditorMain.GetManagementParam; no control or record on this
        ' form is changed here.
        EditorMain.GetManagementParam(Param)

    End Sub

    Private Sub btnUnlock_Click(sender As Object, e As EventArgs) Handles btnUnlock.Click

        ' The checks run in order, motor-control reception first and then script state, and any
        ' failure ends the click before the dialog opens.
        If EditorMain.IsReceiveMotorCont() Then
            EditorMain.MessageBx(EditorMain.CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE, EditorMain.TTL_COM_PORT, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Exit Sub
        End If

        Dim ScriptState As Integer = EditorMain.IsScriptState(SelectedID)

        ' A script state of 1 or 2 blocks unlocking with a warning, -1 reports a CAN error, and
        ' any other value goes on to the dialog.
        If ScriptState = 1 Or ScriptState = 2 Then
            EditorMain.MessageBx(EditorMain.WRN_MSG_SCRP_ACSS, EditorMain.TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If ScriptState = -1 Then
            EditorMain.MessageBx(EditorMain.WRN_MSG_CAN_ERROR, EditorMain.TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' The dialog opens with LockState 0 and the title from the second ButtonTitle entry. It is
        ' modal, so disposal and the command below wait until it closes.
        Dim frmUnlock As New LockUnlock With {.FuncName = LockSetup.ButtonTitle()(1), .SelectedID = SelectedID, .LockState = 0}
        frmUnlock.ShowDialog()
        frmUnlock.Dispose()

        ' Only a return of 1 from LockComSend counts as unlocked. Any other value keeps Send
        ' hidden and Unlock visible and sets the red locked icon.
        If EditorMain.LockComSend(SelectedID, 1, 2, 0) <> 1 Then
            btnSend.Visible = False
            btnUnlock.Visible = True
            pbxLock.Image = My.Resources.Locked_Red32
            Exit Sub
        End If

        ' On success the controls switch round: Send is shown, Unlock is hidden and the green
        ' unlocked icon is set.
        btnSend.Visible = True
        btnUnlock.Visible = False
        pbxLock.Image = My.Resources.Unlocked_Green32

    End Sub

End Class
