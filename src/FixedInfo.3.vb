' Shows and, in debug or maintenance mode, edits the fixed parameters of one unit, chosen by the
' 1-based DispId and stored in the EditorMain arrays at DispId - 1. Load takes the ID from
' EditorMain.DispFixedID, keeps a one-time copy of the parameters in FixedConfTempDt, fills the
' mode and feedback lists, and picks one of two layouts: editable text boxes, up-downs and combo
' boxes, or read-only labels on panels. DispFixParam copies EditorMain.CommonClass.SEED(ID -
' 1).FSet into whichever layout is visible. When nudID changes in edit mode, UpdateAllData first
' writes the edited values back to the current ID. DispInitFlag makes nudID's handler act only
' after Load has finished, and it is cleared again on close.
Partial Public Class FixedInfo
    Inherits System.Windows.Forms.Form

    Private Sub FixedInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If (EditorMain.Mainte_Mode = 1) Then
            Me.Icon = My.Resources.SEED2ndMaintenance
        End If
        btnCancel.Visible = True
        DispId = EditorMain.DispFixedID
        ' Setting the value here raises nudID_ValueChanged, which does nothing until DispInitFlag
        ' is set at the end of this Load.
        Me.nudID.Value = CInt(DispId)
        ' The copy is taken only while FixedConfTempFlg is False, so reopening the form keeps the
        ' earlier copy that CompFixedParam later compares against.
        If EditorMain.FixedConfTempFlg = False Then
            EditorMain.GetFixedParam(DispId, EditorMain.FixedConfTempDt)
            EditorMain.FixedConfTempFlg = True
        End If

        cbxModeData.Items.Clear()
        Dim cnt2 As Integer
        ' The loop stops at UBound - 1, so the last element of Motor() is never added; if its
        ' upper bound is 4, items 0 to 3 are listed, and any Mode used as SelectedIndex must be
        ' below 4.
        For cnt2 = 0 To UBound(Motor()) - 1
            cbxModeData.Items.Add(Motor()(cnt2))

        Next

        cbxFeedbackData.Items.Clear()
        For cnt2 = 0 To UBound(Feadback()) - 1
            cbxFeedbackData.Items.Add(Feadback()(cnt2))
        Next

        ' A ConnectedID value of zero disables Send and Read for this unit; any other value
        ' enables them.
        If EditorMain.ConnectedID(DispId - 1) = 0 Then
            btnSend.Enabled = False
            btnRead.Enabled = False
        Else
            btnSend.Enabled = True
            btnRead.Enabled = True
        End If

        ' Edit layout: the input controls are shown and every pnl panel is hidden, so only one set
        ' of controls is visible at a time.
        If EditorMain.Debug_Mode <> 0 Or EditorMain.Mainte_Mode <> 0 Then
            btnSend.Visible = True
            btnOK.Visible = True
            If EditorMain.CommonClass.DisplayLanguge = 0 Then
                btnCancel.Text = "キャンセル"
            Else
                btnCancel.Text = "CANCEL"
            End If

            'Model Name
            tbxModelData.Visible = True
            tbxSerialData.Visible = True
            tbxFirmVerUpper.Visible = True
            tbxConformEditorVerUpper.Visible = True

            'NewMotorType
            nudMotorTypeData.Visible = True
            nudMotorVoaltageData.Visible = True
            cbxModeData.Visible = True
            cbxFeedbackData.Visible = True
            nudMaxCurData.Visible = True
            nudMotorMaxCurData.Visible = True
            nudMaxADRateData.Visible = True
            nudInstantCurData.Visible = True
            nudInstantTimeData.Visible = True
            nudPulseData.Visible = True
            nudMaxRevData.Visible = True

            pnlModel.Visible = False
            pnlSerial.Visible = False
            pnlFirmVer.Visible = False
            pnlConformEditorVer.Visible = False
            pnlMotorType.Visible = False
            pnlMotorVoltage.Visible = False
            pnlMode.Visible = False
            pnlFeedBack.Visible = False
            pnlMaxCur.Visible = False
            pnlMotorMaxCur.Visible = False
            pnlMaxADRate.Visible = False
            pnlInstanCur.Visible = False
            pnlInstantTime.Visible = False
            pnlPulse.Visible = False
            pnlMaxRev.Visible = False

            ' A False result from CompFixedParam sets this unit's FixedConfigModifyFlag to 1;
            ' DispFixedID - 1 is the same index as DispId - 1 here.
            If CompFixedParam(DispId, EditorMain.FixedConfTempDt) = False Then
                EditorMain.FixedConfigModifyFlag(EditorMain.DispFixedID - 1) = 1 '20220218
            End If
            ' Called after the modify flag may have changed.
            btnRead_Color()

        Else
            btnSend.Visible = False
            btnOK.Visible = False
            ' With no Send or OK button in the read-only layout, the cancel button is relabelled
            ' OK and is the only way to close.
            btnCancel.Text = "OK"


            'Model Name
            tbxModelData.Visible = False
            tbxSerialData.Visible = False
            tbxFirmVerUpper.Visible = False
            tbxConformEditorVerUpper.Visible = False

            'NewMotorType
            nudMotorTypeData.Visible = False
            nudMotorVoaltageData.Visible = False
            cbxModeData.Visible = False
            cbxFeedbackData.Visible = False
            nudMaxCurData.Visible = False
            nudMotorMaxCurData.Visible = False
            nudMaxADRateData.Visible = False
            nudInstantCurData.Visible = False
            nudInstantTimeData.Visible = False
            nudPulseData.Visible = False
            nudMaxRevData.Visible = False

            pnlModel.Visible = True
            pnlSerial.Visible = True
            pnlFirmVer.Visible = True
            pnlConformEditorVer.Visible = True
            pnlMotorType.Visible = True
            pnlMotorVoltage.Visible = True
            pnlMode.Visible = True
            pnlFeedBack.Visible = True
            pnlMaxCur.Visible = True
            pnlMotorMaxCur.Visible = True
            pnlMaxADRate.Visible = True
            pnlInstanCur.Visible = True
            pnlInstantTime.Visible = True
            pnlPulse.Visible = True
            pnlMaxRev.Visible = True

            ' The Open menu item is disabled while this unit has a nonzero ConnectedID.
            If EditorMain.ConnectedID(DispId - 1) <> 0 Then
                OpenOToolStripMenuItem.Enabled = False
            Else
                OpenOToolStripMenuItem.Enabled = True
            End If

        End If
        ' Texts are set before DispFixParam so that the values are written into controls whose
        ' language is already chosen.
        Language() '20220119 
        DispFixParam(DispId)
        DispInitFlag = True
        '20220218
        If EditorMain.Debug_Mode <> 0 Or EditorMain.Mainte_Mode <> 0 Then
            ' The comparison runs again after DispFixParam has filled the controls and
            ' DispInitFlag is set.
            If CompFixedParam(DispId, EditorMain.FixedConfTempDt) = False Then
                EditorMain.FixedConfigModifyFlag(EditorMain.DispFixedID - 1) = 1 '20220218
            End If
            btnRead_Color()
        End If

    End Sub

    Private Sub DispFixParam(ByVal ID As Integer)
        Dim cnt As Integer
        '20220208
        DispBusy = True
        ' The ConnectedID value is used directly as the index into Connect().
        lblConnect.Text = Connect()(EditorMain.ConnectedID(ID - 1))

        If EditorMain.Debug_Mode <> 0 Or EditorMain.Mainte_Mode <> 0 Then
            tbxModelData.Text = EditorMain.CommonClass.SEED(ID - 1).FSet.Model
            tbxSerialData.Text = ""
            ' The serial is five bytes, each shown as two hex digits padded by PadZeroM, giving
            ' ten characters; a byte of 10 becomes "0A".
            For cnt = 0 To 4
                tbxSerialData.Text += EditorMain.PadZeroM(Hex(EditorMain.CommonClass.SEED(ID - 1).FSet.Serial(cnt)), 2)
            Next

            ' The version value is shown in hex, padded to width 10.
            tbxFirmVerUpper.Text = EditorMain.PadZeroM(Hex(EditorMain.CommonClass.SEED(ID - 1).FSet.FirmVer.Ver), 10) 'AS05078
            tbxConformEditorVerUpper.Text = EditorMain.PadZeroM(Hex(EditorMain.CommonClass.SEED(ID - 1).FSet.EditorVer.Ver), 10) 'AS05078

            ' --- 20220204
            If EditorMain.isFirmEditorVersion(DispId) = False Then
                tbxSerialData.ForeColor = Color.Red
                tbxConformEditorVerUpper.ForeColor = Color.Red
            Else
                tbxSerialData.ForeColor = Color.Black
                tbxConformEditorVerUpper.ForeColor = Color.Black
            End If
            ' --- 20220204

            nudMotorTypeData.Value = CInt(EditorMain.CommonClass.SEED(ID - 1).FSet.MtrType.Type)
            nudMotorVoaltageData.Value = CInt(EditorMain.CommonClass.SEED(ID - 1).FSet.MtrType.Voltage)
            ' SelectedIndex must be -1 or a valid item index; a Mode past the listed items throws.
            cbxModeData.SelectedIndex = EditorMain.CommonClass.SEED(ID - 1).FSet.MtrCtrlType.Mode
            cbxFeedbackData.SelectedIndex = EditorMain.CommonClass.SEED(ID - 1).FSet.MtrCtrlType.FeadbackMode
            nudMaxCurData.Value = CInt(EditorMain.CommonClass.SEED(ID - 1).FSet.MtrCur.MaxDriver)
            nudMotorMaxCurData.Value = CInt(EditorMain.CommonClass.SEED(ID - 1).FSet.MtrCur.MaxMotor)
            nudMaxADRateData.Value = CInt(EditorMain.CommonClass.SEED(ID - 1).FSet.MtrCur.MaxADRate)
            nudInstantCurData.Value = CInt(EditorMain.CommonClass.SEED(ID - 1).FSet.MtrPk.Current)
            nudInstantTimeData.Value = CInt(EditorMain.CommonClass.SEED(ID - 1).FSet.MtrPk.Time)
            nudPulseData.Value = CInt(EditorMain.CommonClass.SEED(ID - 1).FSet.MtrEnc.Pulse)
            nudMaxRevData.Value = CInt(EditorMain.CommonClass.SEED(ID - 1).FSet.MtrEnc.MaxSpeed)
        Else
            lblModelData.Text = EditorMain.CommonClass.SEED(ID - 1).FSet.Model
            lblSerialData.Text = ""
            For cnt = 0 To 4
                lblSerialData.Text += EditorMain.PadZeroM(Hex(EditorMain.CommonClass.SEED(ID - 1).FSet.Serial(cnt)), 2)
            Next

            lblFirmVerData.Text = EditorMain.PadZeroM(Hex(EditorMain.CommonClass.SEED(ID - 1).FSet.FirmVer.Ver), 10) 'AS05078
            lblConformEditorVerData.Text = EditorMain.PadZeroM(Hex(EditorMain.CommonClass.SEED(ID - 1).FSet.EditorVer.Ver), 10) 'AS05078

            ' --- 20220204
            If EditorMain.isFirmEditorVersion(DispId) = False Then
                lblSerialData.ForeColor = Color.Red
                lblConformEditorVerData.ForeColor = Color.Red
            Else
                lblSerialData.ForeColor = Color.Black
                lblConformEditorVerData.ForeColor = Color.Black
            End If
            ' --- 20220204

            lblMotorTypeData.Text = EditorMain.CommonClass.SEED(ID - 1).FSet.MtrType.Type.ToString 'AS05078
            lblMotorVoaltageData.Text = EditorMain.CommonClass.SEED(ID - 1).FSet.MtrType.Voltage.ToString 'AS05078
            ' In the read-only layout, Mode and FeadbackMode index Motor() and Feadback() directly
            ' instead of going through the combo boxes.
            lblModeData.Text = Motor()(EditorMain.CommonClass.SEED(ID - 1).FSet.MtrCtrlType.Mode)
            lblFeedbackData.Text = Feadback()(EditorMain.CommonClass.SEED(ID - 1).FSet.MtrCtrlType.FeadbackMode)
            lblMaxCurData.Text = EditorMain.CommonClass.SEED(ID - 1).FSet.MtrCur.MaxDriver.ToString  'AS05078
            lblMotorMaxCurData.Text = EditorMain.CommonClass.SEED(ID - 1).FSet.MtrCur.MaxMotor.ToString 'AS05078
            lblMaxADRateData.Text = EditorMain.CommonClass.SEED(ID - 1).FSet.MtrCur.MaxADRate.ToString 'AS05078
            lblInstantCurData.Text = EditorMain.CommonClass.SEED(ID - 1).FSet.MtrPk.Current.ToString 'AS05078
            lblInstantTimeData.Text = EditorMain.CommonClass.SEED(ID - 1).FSet.MtrPk.Time.ToString 'AS05078
            lblPulseData.Text = EditorMain.CommonClass.SEED(ID - 1).FSet.MtrEnc.Pulse.ToString 'AS05078
            lblMaxRevData.Text = EditorMain.CommonClass.SEED(ID - 1).FSet.MtrEnc.MaxSpeed.ToString 'AS05078
        End If
        ' --- 20220131 --- Start
        If EditorMain.ModelName(ID - 1) = 2 Then
            lblDMaxCurrent.Text = PWMtoCurrent(EditorMain.CommonClass.SEED(ID - 1).FSet.MtrCur.MaxDriver.ToString)
            lblMMaxCurrent.Text = PWMtoCurrent(EditorMain.CommonClass.SEED(ID - 1).FSet.MtrCur.MaxMotor.ToString)
            lblODCurrent.Text = PWMtoCurrent(EditorMain.CommonClass.SEED(ID - 1).FSet.MtrPk.Current.ToString)
        Else
            lblDMaxCurrent.Text = ""
            lblMMaxCurrent.Text = ""
            lblODCurrent.Text = ""
        End If
        ' --- 20220131 --- end

        DispBusy = False


    End Sub

    Private Sub nudID_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudID.ValueChanged
        ' Nothing happens before Load completes, or after the form has closed, because
        ' DispInitFlag is False then.
        If DispInitFlag = True Then
            If EditorMain.Debug_Mode <> 0 Or EditorMain.Mainte_Mode <> 0 Then
                ' Edits are saved into SEED(DispId - 1) before DispId moves to the new value;
                ' doing this later would write the old screen's values into the newly selected
                ' unit.
                UpdateAllData()
            Else
                If EditorMain.ConnectedID(CInt(nudID.Value) - 1) <> 0 Then
                    OpenOToolStripMenuItem.Enabled = False
                Else
                    ' In the read-only layout, the Open menu item follows the connection state of
                    ' the newly chosen ID.
                    OpenOToolStripMenuItem.Enabled = True
                End If
            End If
            DispId = CInt(nudID.Value)
            DispFixParam(DispId)
        End If
    End Sub

    Private Sub UpdateAllData()
        Dim cnt As Integer
        If tbxModelData.Text.Length < 5 Then
            For cnt = 0 To 5 - tbxModelData.Text.Length '20201104
                tbxModelData.Text += " "
            Next
        End If
        EditorMain.CommonClass.SEED(DispId - 1).FSet.Model = tbxModelData.Text.Substring(0, 5)
        ' The text box is reset to the stored five-character value, so the user sees the trimmed
        ' or padded result.
        tbxModelData.Text = EditorMain.CommonClass.SEED(DispId - 1).FSet.Model

        ' The model field derived from the name is refreshed right after the name is stored.
        EditorMain.RenewModelFromModelStr(DispId, EditorMain.CommonClass.SEED(DispId - 1).FSet.Model)


        ' The serial text is padded to ten characters and read as five two-digit hex pairs; a
        ' non-hex pair makes Convert.ToByte throw FormatException.
        tbxSerialData.Text = EditorMain.ZeroPlus(tbxSerialData.Text, 10)
        For cnt = 0 To 4
            EditorMain.CommonClass.SEED(DispId - 1).FSet.Serial(cnt) = Convert.ToByte(tbxSerialData.Text.Substring(cnt * 2, 2), 16)
        Next

        ' The serial is rebuilt from the stored bytes, so the box shows the same normalised form
        ' that DispFixParam produces.
        tbxSerialData.Text = ""
        For cnt = 0 To 4
            tbxSerialData.Text += EditorMain.PadZeroM(Hex(EditorMain.CommonClass.SEED(DispId - 1).FSet.Serial(cnt)), 2)
        Next

        ' The hex text is parsed into the version value and shown again at width 10 through
        ' ZeroPlus; DispFixParam uses PadZeroM for the same field.
        EditorMain.CommonClass.SEED(DispId - 1).FSet.FirmVer.Ver = EditorMain.Fnc.ConvertToUInt64X(tbxFirmVerUpper.Text)
        tbxFirmVerUpper.Text = EditorMain.ZeroPlus(Hex(EditorMain.CommonClass.SEED(DispId - 1).FSet.FirmVer.Ver), 10)

        EditorMain.CommonClass.SEED(DispId - 1).FSet.EditorVer.Ver = EditorMain.Fnc.ConvertToUInt64X(tbxConformEditorVerUpper.Text)
        tbxConformEditorVerUpper.Text = EditorMain.ZeroPlus(Hex(EditorMain.CommonClass.SEED(DispId - 1).FSet.EditorVer.Ver), 10)


        ' Each field is written from its control and then read back into it, so the control always
        ' shows what was stored after any type conversion.
        EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrType.Type = CInt(nudMotorTypeData.Value)
        nudMotorTypeData.Value = CInt(EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrType.Type)
        EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrType.Voltage = CInt(nudMotorVoaltageData.Value)
        nudMotorVoaltageData.Value = CInt(EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrType.Voltage)
        ' If nothing is selected, SelectedIndex is -1 and that value is stored as the mode.
        EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrCtrlType.Mode = cbxModeData.SelectedIndex
        cbxModeData.SelectedIndex = EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrCtrlType.Mode
        EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrCtrlType.FeadbackMode = cbxFeedbackData.SelectedIndex
        cbxFeedbackData.SelectedIndex = EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrCtrlType.FeadbackMode
        EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrCur.MaxDriver = CInt(nudMaxCurData.Value)
        nudMaxCurData.Value = CInt(EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrCur.MaxDriver)
        EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrCur.MaxMotor = CInt(nudMotorMaxCurData.Value)
        nudMotorMaxCurData.Value = CInt(EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrCur.MaxMotor)
        EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrCur.MaxADRate = CInt(nudMaxADRateData.Value)
        nudMaxADRateData.Value = CInt(EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrCur.MaxADRate)
        EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrPk.Current = CInt(nudInstantCurData.Value)
        nudInstantCurData.Value = CInt(EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrPk.Current)
        EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrPk.Time = CInt(nudInstantTimeData.Value)
        nudInstantTimeData.Value = CInt(EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrPk.Time)
        EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrEnc.Pulse = CInt(nudPulseData.Value)
        nudPulseData.Value = CInt(EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrEnc.Pulse)
        EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrEnc.MaxSpeed = CInt(nudMaxRevData.Value)
        nudMaxRevData.Value = CInt(EditorMain.CommonClass.SEED(DispId - 1).FSet.MtrEnc.MaxSpeed)

    End Sub

    Private Sub FixedInfo_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Clearing the flag keeps the next Load's assignment to nudID from triggering
        ' UpdateAllData or a redisplay before setup is complete.
        DispInitFlag = False
    End Sub
End Class
