' Edits the fixed parameters of one unit, the entry SEED(DispId - 1).FSet in
' EditorMain.CommonClass, through form controls, file open/save and a device read. Each edit
' writes into FSet and echoes the stored field back to its control. After each edit, file open or
' device read, CompFixedParam checks FSet against the snapshot FixedConfTempDt. A difference sets
' FixedConfigModifyFlag, and btnRead_Color is called. File read, file write and a successful
' device read OR bits 4, 8 and 1 into ReadFixedConfigFlag. A device read also retakes the
' snapshot, which Exit uses to warn before closing.
Partial Public Class FixedInfo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves every editable control: each branch stores the sender's value in FSet,
    ''' then writes the stored field back, so the control shows what the field holds. Setting a
    ''' NumericUpDown or ComboBox to its current value raises no change event, so the echo does not
    ''' re-enter endlessly.
    ''' </summary>
    Private Sub tbxModelData_Validated(sender As Object, e As EventArgs) Handles tbxModelData.Validated, tbxSerialData.Validated, tbxFirmVerUpper.Validated, tbxConformEditorVerUpper.Validated, cbxModeData.SelectedIndexChanged, cbxFeedbackData.SelectedIndexChanged, nudInstantCurData.ValueChanged, nudMaxADRateData.ValueChanged, nudInstantTimeData.ValueChanged, nudPulseData.ValueChanged, nudMotorVoaltageData.ValueChanged, nudMotorTypeData.ValueChanged, nudMotorMaxCurData.ValueChanged, nudMaxRevData.ValueChanged, nudMaxCurData.ValueChanged

        If DispBusy Then Exit Sub
        ' 表示モードでは隠れた空の入力欄を取り込まない（Mono は隠れた欄にも Validated を送る）
        If EditorMain.Debug_Mode = 0 And EditorMain.Mainte_Mode = 0 Then Exit Sub

        If sender.Equals(tbxModelData) Then

            ' Padding keeps Substring(0, 5) from throwing: the loop appends 6 - Length spaces, so
            ' "AB" becomes "AB    " and is stored as "AB   ". An empty box stores five spaces, and
            ' text of six or more characters is cut to its first five.
            If tbxModelData.Text.Length <= 5 Then
                For j As Integer = 0 To 5 - tbxModelData.Text.Length
                    tbxModelData.Text += " "
                Next
            End If

            EditorMain.CommonClass.SEED(DispId - 1).FSet.Model = tbxModelData.Text.Substring(0, 5)
            tbxModelData.Text = EditorMain.CommonClass.SEED(DispId - 1).FSet.Model
            ' RenewModelFromModelStr always receives the stored five-character string, not the raw
            ' box text.
            EditorMain.RenewModelFromModelStr(DispId, EditorMain.CommonClass.SEED(DispId - 1).FSet.Model)

        End If
        If sender.Equals(tbxSerialData) Then
            ' The loop below reads ten characters, so the text returned by ZeroPlus must be at
            ' least ten long or Substring throws.
            tbxSerialData.Text = EditorMain.ZeroPlus(tbxSerialData.Text, 10)
            Dim Data As String = ""
            ' Each character is handled on its own: a hex digit is rewritten in upper case through
            ' Hex, and anything else becomes "0". For example, "12ab34cd5g" becomes "12AB34CD50".
            For i As Integer = 0 To 9
                If EditorMain.Fnc.isHex(tbxSerialData.Text.Substring(i, 1)) Then
                    Data += Hex(Convert.ToInt32(tbxSerialData.Text.Substring(i, 1), 16))
                Else
                    Data += "0"
                End If
            Next
            ' Pairs at i*2 fill the five Serial bytes, so "12AB34CD50" is split into 12, AB, 34,
            ' CD and 50 before ConvertToInt32X.
            For i As Integer = 0 To 4
                EditorMain.CommonClass.SEED(DispId - 1).FSet.Serial(i) = Convert.ToByte(EditorMain.Fnc.ConvertToInt32X(Data.Substring(i * 2, 2)))
            Next

            ' Rebuilds the box from the stored bytes, each padded to two digits, so it shows what
            ' Serial actually holds.
            tbxSerialData.Text = ""
            For i As Integer = 0 To 4
                tbxSerialData.Text += EditorMain.PadZeroM(Hex(EditorMain.CommonClass.SEED(DispId - 1).FSet.Serial(i)), 2)
            Next

        End If

        If sender.Equals(tbxFirmVerUpper) Or sender.Equals(tbxFirmVerUpper) Then
            tbxFirmVerUpper.Text = EditorMain.PadZeroM(tbxFirmVerUpper.Text, 10)

            ' The firmware version is kept as one number; the box is rewritten from it as Hex
            ' padded to ten digits.
            EditorMain.CommonClass.SEED(DispId - 1).FSet.FirmVer.Ver = EditorMain.Fnc.ConvertToUInt64X(tbxFirmVerUpper.Text)
            tbxFirmVerUpper.Text = EditorMain.PadZeroM(Hex(EditorMain.CommonClass.SEED(DispId - 1).FSet.FirmVer.Ver), 10)

        End If

        If sender.Equals(tbxConformEditorVerUpper) Or sender.Equals(tbxConformEditorVerUpper) Then
            tbxConformEditorVerUpper.Text = EditorMain.PadZeroM(tbxConformEditorVerUpper.Text, 10)

            EditorMain.CommonClass.SEED(DispId - 1).FSet.EditorVer.Ver = EditorMain.Fnc.ConvertToUInt64X(tbxConformEditorVerUpper.Text)
            tbxConformEditorVerUpper.Text = EditorMain.PadZeroM(Hex(EditorMain.CommonClass.SEED(DispId - 1).FSet.EditorVer.Ver), 10)

            ' With the ten-digit text 0000010203, index 5 is "1" and indexes 6–7 are "02", giving
            ' "V1.02".
            EditorMain.FirmToEditorVersion = "V" & tbxConformEditorVerUpper.Text.Substring(5, 1) & "." & tbxConformEditorVerUpper.Text.Substring(6, 2)
            ' The message splits Ver into the bits above 16 and the low 16 bits in four digits;
            ' for &H10203 that is "1" and "0203". The button pressed is not examined, so the new
            ' version stays stored either way.
            If Not EditorMain.isFirmEditorVersion(DispId) Then
                lblSerialData.ForeColor = Color.Red
                tbxConformEditorVerUpper.ForeColor = Color.Red
                EditorMain.MessageBx(String.Format(EditorMain.WRN_MSG_EDT_MISSMATCH,
                                                  DispId,
                                                  Hex((EditorMain.CommonClass.SEED(DispId - 1).FSet.EditorVer.Ver And &HFFFFFF0000) >> 16),
                                                  EditorMain.PadZeroM(Hex(EditorMain.CommonClass.SEED(DispId - 1).FSet.EditorVer.Ver And &HFFFF), 4)),
                                                  EditorMain.TTL_EDIT_MISMATCH,
                                                  MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)
            Else
                ' A matching version turns both controls back to black after an earlier mismatch.
                lblSerialData.ForeColor = Color.Black
                tbxConformEditorVerUpper.ForeColor = Color.Black
            End If

        End If


        ' The motor, mode and current fields below follow the same store-then-echo pattern. The
        ' ComboBox branches store SelectedIndex, so each list's order must line up with the
        ' numbers kept in Mode and FeadbackMode.
        If sender.Equals(nudMotorTypeData) Then
            EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrType.Type = nudMotorTypeData.Value
            nudMotorTypeData.Value = EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrType.Type

        End If

        If sender.Equals(nudMotorVoaltageData) Then
            EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrType.Voltage = nudMotorVoaltageData.Value
            nudMotorVoaltageData.Value = EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrType.Voltage

        End If

        If sender.Equals(cbxModeData) Then
            EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrCtrlType.Mode = cbxModeData.SelectedIndex
            cbxModeData.SelectedIndex = EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrCtrlType.Mode

        End If

        If sender.Equals(cbxFeedbackData) Then
            EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrCtrlType.FeadbackMode = cbxFeedbackData.SelectedIndex
            cbxFeedbackData.SelectedIndex = EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrCtrlType.FeadbackMode

        End If

        If sender.Equals(nudMaxCurData) Then
            EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrCur.MaxDriver = nudMaxCurData.Value
            nudMaxCurData.Value = EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrCur.MaxDriver

        End If

        If sender.Equals(nudMotorMaxCurData) Then
            EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrCur.MaxMotor = nudMotorMaxCurData.Value
            nudMotorMaxCurData.Value = EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrCur.MaxMotor

        End If

        If sender.Equals(nudMaxADRateData) Then
            EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrCur.MaxADRate = nudMaxADRateData.Value
            nudMaxADRateData.Value = EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrCur.MaxADRate

        End If

        If sender.Equals(nudInstantCurData) Then
            EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrPk.Current = nudInstantCurData.Value
            nudInstantCurData.Value = EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrPk.Current

        End If

        If sender.Equals(nudInstantTimeData) Then
            EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrPk.Time = nudInstantTimeData.Value
            nudInstantTimeData.Value = EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrPk.Time

        End If

        If sender.Equals(nudPulseData) Then
            EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrEnc.Pulse = nudPulseData.Value
            nudPulseData.Value = EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrEnc.Pulse

        End If

        If sender.Equals(nudMaxRevData) Then
            EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrEnc.MaxSpeed = nudMaxRevData.Value
            nudMaxRevData.Value = EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrEnc.MaxSpeed

        End If

        ' Any difference from the snapshot sets the modify flag, indexed by DispFixedID rather
        ' than DispId. This method never clears it; only a successful device read below resets it
        ' to 0.
        If Not CompFixedParam(DispId, EditorMain.FixedConfTempDt) Then
            EditorMain.FixedConfigModifyFlag(EditorMain.DispFixedID - 1) = 1
        End If
        ' Recolouring runs after every accepted edit, whether or not the flag changed.
        btnRead_Color()

    End Sub

    Private Sub OpenOToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenOToolStripMenuItem.Click
        With OpenFileDialog
            .Filter = EditorMain.OPEN_FILE_FILTER()
            .Title = String.Format(EditorMain.CNF_MSG_OPEN_FIXED_FILE, DispId.ToString)
            .FileName = ""

            If (.ShowDialog() = DialogResult.OK) Then
                ' -4 以外はファイルから読み込んだ印 4 を立てる（モータ設定の開くと同じ）
                If EditorMain.FixedConfigFileRead(DispId, .FileName) <> -4 Then
                    EditorMain.ReadFixedConfigFlag(DispId - 1) = EditorMain.ReadFixedConfigFlag(DispId - 1) Or 4
                End If
                DispFixParam(DispId)
                If Not CompFixedParam(DispId, EditorMain.FixedConfTempDt) Then
                    EditorMain.FixedConfigModifyFlag(EditorMain.DispFixedID - 1) = 1
                End If
                btnRead_Color()
            End If
        End With
    End Sub

    Private Sub SaveSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveSToolStripMenuItem.Click
        Dim MsgResult As DialogResult

        ' On a version mismatch the user must press OK before the save dialog appears; Cancel ends
        ' the command without saving.
        If Not EditorMain.isFirmEditorVersion(DispId) Then
            MsgResult = EditorMain.MessageBx(String.Format(EditorMain.WRN_MSG_EDT_MISSMATCH,
                                                  DispId,
                                                  Hex((EditorMain.CommonClass.SEED(DispId - 1).FSet.EditorVer.Ver And &HFFFFFF0000) >> 16),
                                                  EditorMain.PadZeroM(Hex(EditorMain.CommonClass.SEED(DispId - 1).FSet.EditorVer.Ver And &HFFFF), 4)),
                                                  EditorMain.TTL_EDIT_MISMATCH,
                                                  MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)
        Else
            MsgResult = DialogResult.OK
        End If

        If MsgResult = DialogResult.OK Then
            With SaveFileDialog
                .Filter = EditorMain.OPEN_FILE_FILTER()
                .Title = String.Format(EditorMain.CNF_MSG_SAVE_FIXED_FILE, DispId.ToString)
                .FileName = ""

                If (.ShowDialog() = DialogResult.OK) Then
                    ' Only in debug or maintenance mode is UpdateAllData called before
                    ' FixedConfigFileWrite. A result other than -4 ORs bit 8 into
                    ' ReadFixedConfigFlag.
                    If EditorMain.Debug_Mode <> 0 Or EditorMain.Mainte_Mode <> 0 Then UpdateAllData()
                    If EditorMain.FixedConfigFileWrite(DispId, .FileName) <> -4 Then
                        EditorMain.ReadFixedConfigFlag(DispId - 1) = EditorMain.ReadFixedConfigFlag(DispId - 1) Or 8
                    End If
                End If
            End With
        End If
    End Sub


    Private Sub btnRead_Click(sender As Object, e As EventArgs) Handles btnRead.Click

        ' When IsReceiveMotorCont is true, the handler returns before the cursor or buttons are
        ' touched.
        If EditorMain.IsReceiveMotorCont() Then EditorMain.MessageBx(EditorMain.CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE,
                                                                     EditorMain.TTL_COM_PORT,
                                                                     MessageBoxButtons.OK,
                                                                     MessageBoxIcon.Information) : Exit Sub

        Cursor = Cursors.WaitCursor
        ' Both buttons stay disabled during the read and are re-enabled at the end on every path
        ' that returns normally, so no second Send or Read can start meanwhile.
        btnSend.Enabled = False
        btnRead.Enabled = False
        Dim Ret As Integer
        ' Results 1 and 2 warn about script access, and -1 warns about a CAN error. Results 0 and
        ' 3 or more go on, while values below -1 fall through with no message.
        Ret = EditorMain.IsScriptState(DispId)
        If Ret = 1 Or Ret = 2 Then
            EditorMain.MessageBx(EditorMain.WRN_MSG_SCRP_ACSS,
                                EditorMain.TTL_WRN,
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Warning)
        ElseIf Ret = -1 Then
            EditorMain.MessageBx(EditorMain.WRN_MSG_CAN_ERROR,
                                EditorMain.TTL_WRN,
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Warning)
        ElseIf Ret >= 0 Then
            ' The parameter read starts only when IsMotorState returns 0.
            Ret = EditorMain.IsMotorState(DispId, 0)
            If Ret = 0 Then
                Ret = EditorMain.FixParamRead(DispId)
                ' A successful read sets bit 1 and clears the modify flag. It then refreshes
                ' tooltips, including the point dialog's when PointDispOn is set, and redraws
                ' program lines gStepNo through gStepNo + DispLines - 1.
                If Ret = 0 Then
                    EditorMain.ReadFixedConfigFlag(DispId - 1) = EditorMain.ReadFixedConfigFlag(DispId - 1) Or 1
                    EditorMain.FixedConfigModifyFlag(EditorMain.DispFixedID - 1) = 0
                    EditorMain.SetIDToolTip(DispId)
                    If EditorMain.PointDispOn Then
                        PointDataDlg.SetIDToolTip(DispId)
                    End If
                    EditorMain.ProgramDisplay(DispId, EditorMain.nudScriptNo.Value, EditorMain.gStepNo, EditorMain.gStepNo + EditorMain.DefineClass.DispLines - 1, EditorMain.StepProgramData, 0)

                End If
                ' These steps run even when FixParamRead fails, so the new snapshot holds whatever
                ' FSet contains after the attempt.
                btnRead_Color()
                DispFixParam(DispId)
                btnCancel.Visible = True
                ' FixedConfTempDt becomes the reference every CompFixedParam call in this form
                ' compares against, and FixedConfTempFlg is set True.
                EditorMain.GetFixedParam(DispId, EditorMain.FixedConfTempDt)
                EditorMain.FixedConfTempFlg = True
                ' In debug or maintenance mode the fresh snapshot is compared at once and the
                ' button recoloured.
                If EditorMain.Debug_Mode <> 0 Or EditorMain.Mainte_Mode <> 0 Then

                    If Not CompFixedParam(DispId, EditorMain.FixedConfTempDt) Then
                        EditorMain.FixedConfigModifyFlag(EditorMain.DispFixedID - 1) = 1
                    End If
                    btnRead_Color()
                End If
            End If
        End If
        btnSend.Enabled = True
        btnRead.Enabled = True

        Cursor = Cursors.Default
    End Sub

    Private Sub ExitXToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitXToolStripMenuItem.Click
        Dim MsgResult As DialogResult
        ' When FSet differs from the snapshot, the flag is set and a warning asks to confirm.
        ' Cancel keeps the form open; OK, or no difference, clears DispInitFlag and closes.
        If Not CompFixedParam(DispId, EditorMain.FixedConfTempDt) Then
            EditorMain.FixedConfigModifyFlag(EditorMain.DispFixedID - 1) = 1
            btnRead_Color()

            MsgResult = EditorMain.MessageBx(EditorMain.WRN_MSG_RENEWED(),
                          EditorMain.TTL_WRN,
                          MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)
            If MsgResult = DialogResult.Cancel Then
                Exit Sub
            End If
        End If

        DispInitFlag = False
        Me.Close()
    End Sub

    Private Sub Button1_MouseClick(sender As Object, e As MouseEventArgs)
        ' Setup(13) declares 14 elements, indices 0 to 13, for GetManagementParam to fill.
        Dim Setup(13) As Common.SetUp
        EditorMain.GetManagementParam(Setup)
    End Sub

    ''' <summary>
    ''' Turns a duty value passed as text into an Integer count of tenths of an ampere, chosen by
    ''' the stored control Mode. It returns "→ a.b[A]" as Object, since no return type is declared.
    ''' </summary>
    Private Function PWMtoCurrent(ByVal PWMDuty As String)

        Dim DumpCurrent(2) As String

        Dim dutyFsc As Double
        Dim MaxDuty As Integer
        Dim Current As Integer

        Select Case EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrCtrlType.Mode

            ' Cases 1 and 4 pick MaxDuty from the model box text including its trailing space:
            ' "ST1A " gives 47 and "ST3A " gives 23. Any other text leaves MaxDuty 0, so the
            ' division yields Infinity or NaN. Assigning that to Integer throws, and the Catch
            ' returns 0.
            Case 1 'dual

                Try
                    If (tbxModelData.Text = "ST1A ") Then   'MODEL_ST1A
                        MaxDuty = 47
                    Else
                        If (tbxModelData.Text = "ST3A ") Then 'MODEL_ST3A
                            MaxDuty = 23
                        End If
                    End If

                    ' For "ST1A " and duty 94: 94 / 0.47 = 200, and 200 × 0.004887585532746823 ×
                    ' 10 ≈ 9.78. The Integer assignment rounds this to 10, shown as "→ 1.0[A]".
                    dutyFsc = PWMDuty / (MaxDuty / 100)
                    Current = dutyFsc * 0.004887585532746823 * 10    'VCC>PWM>Current
                Catch
                    Current = 0
                End Try

            Case 2 'PCM

                MaxDuty = 33
                ' PCM halves the duty: 66 gives 0.5 × 66 / 0.33 = 100, then ≈ 4.89, rounded to 5,
                ' shown as "→ 0.5[A]". This case has no Try, so text that is not numeric throws to
                ' the caller.
                dutyFsc = 0.5 * PWMDuty / (MaxDuty / 100)
                Current = dutyFsc * 0.004887585532746823 * 10    'VCC>PWM>Current

            Case 3 'Micro-Step

                ' Micro-step uses 47 whatever the model text is.
                MaxDuty = 47
                dutyFsc = PWMDuty / (MaxDuty / 100)
                Current = dutyFsc * 0.004887585532746823 * 10    'VCC>PWM>Current

            Case 4 'Direct-PWM    'ST1A or ST3A

                Try
                    If (tbxModelData.Text = "ST1A ") Then 'MODEL_ST1A
                        MaxDuty = 47
                    Else
                        If (tbxModelData.Text = "ST3A ") Then 'MODEL_ST3A
                            MaxDuty = 23
                        End If
                    End If
                    dutyFsc = PWMDuty / (MaxDuty / 100)
                    Current = dutyFsc * 0.004887585532746823 * 10    'VCC>PWM>Current
                Catch
                    Current = 0
                End Try

            Case Else '未定義

                ' An undefined mode shows "→ 0.0[A]".
                Current = 0

        End Select

        ' The integer part and the tenths digit come from Current: 25 gives "2" and "5", and 10
        ' gives "1" and "0".
        DumpCurrent(0) = Int(Current / 10)
        DumpCurrent(1) = Int(Current - DumpCurrent(0) * 10)

        Return "→ " & DumpCurrent(0) & "." & DumpCurrent(1) & "[A]"

    End Function

    Private Sub nudMaxCurData_ValueChanged(sender As Object, e As EventArgs) Handles nudMaxCurData.ValueChanged
        ' The converted current is shown only when ModelName for DispFixedID is 2; otherwise the
        ' label is blanked. This event is also handled by the shared store handler above, and
        ' PWMtoCurrent reads Mode from FSet.
        If EditorMain.ModelName(EditorMain.DispFixedID - 1) = 2 Then
            lblDMaxCurrent.Text = PWMtoCurrent(nudMaxCurData.Value)
        Else
            lblDMaxCurrent.Text = ""
        End If

    End Sub

    Private Sub nudMotorMaxCurData_ValueChanged(sender As Object, e As EventArgs) Handles nudMotorMaxCurData.ValueChanged
        ' The motor maximum-current label follows the same model-2 rule.
        If EditorMain.ModelName(EditorMain.DispFixedID - 1) = 2 Then
            lblMMaxCurrent.Text = PWMtoCurrent(nudMotorMaxCurData.Value)
        Else
            lblMMaxCurrent.Text = ""
        End If

    End Sub

    Private Sub nudInstantCurData_ValueChanged(sender As Object, e As EventArgs) Handles nudInstantCurData.ValueChanged
        ' The instant-current label follows the same model-2 rule.
        If EditorMain.ModelName(EditorMain.DispFixedID - 1) = 2 Then
            lblODCurrent.Text = PWMtoCurrent(nudInstantCurData.Value)
        Else
            lblODCurrent.Text = ""
        End If

    End Sub
End Class
