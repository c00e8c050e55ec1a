' Partial class of the motor-setup form that watches for unsaved edits to the working motor
' parameters (EditorMain.MotorConfTempDt) and reacts to them. On Load it localizes the text, sizes
' the software-limit ranges, loads the working copy once, sets button visibility from connection
' and lock state, fills and enables the controls, and only then sets FormInit. Once FormInit is
' set, WndProc intercepts the window-close command and asks for confirmation when CompMotorParam
' reports a mismatch. btnRomRead_Color shows the shared modify and read flags as the read button's
' color. RenewCheckFlagSet raises reboot flags for each field group that changed, and
' MotorConfig_InitDlg repeats only the fill steps of Load.
Imports System.Threading
Imports System.IO

Partial Public Class MotorConfig
    Inherits System.Windows.Forms.Form

#Region "Partial Class for Refresh Checkbox, Showing Message when modify parameters are exist."


    '''-----------------------------------------------------------------------
    ''' <summary>
    ''' check motor parameter, setup checkbox if parameter not same
    ''' </summary>
    ''' <remarks></remarks>
    '''-----------------------------------------------------------------------
    Private Sub RenewCheckFlagSet() '02c MODIFIED

        ' Compares the committed motor settings of the displayed ID, SEED(StandId - 1).MSet, with
        ' the working copy field by field, and passes a group code to SetRebootItemFlag for each
        ' difference. StandId is 1-based, so the array index is StandId - 1. The codes group the
        ' fields: resolution and direction fields use 40, encoder timeout and tolerance use 41,
        ' and controller temperature, voltage and current limits use 42. For example, if only
        ' MotorDirection and Current differ, the calls are made with 40 and then 42. Several
        ' differences in one group call SetRebootItemFlag repeatedly with the same code.
        Dim StandId As Integer
        Dim SeedTemp As Common.MotorSetup

        StandId = EditorMain.DispFixedID
        ' SeedTemp holds the working copy that the form edits, as opposed to the committed data in
        ' CommonClass.SEED.
        SeedTemp = EditorMain.MotorConfTempDt

        If EditorMain.CommonClass.SEED(StandId - 1).MSet.MtrReso.MicroStepResolution <> SeedTemp.MtrReso.MicroStepResolution Then
            EditorMain.SetRebootItemFlag(StandId, 40) 'H28 add 再起動要求
        End If

        If EditorMain.CommonClass.SEED(StandId - 1).MSet.MtrReso.MotorDirection <> SeedTemp.MtrReso.MotorDirection Then
            EditorMain.SetRebootItemFlag(StandId, 40) 'H28 add 再起動要求
        End If

        If EditorMain.CommonClass.SEED(StandId - 1).MSet.MtrReso.EncoderDirection <> SeedTemp.MtrReso.EncoderDirection Then
            EditorMain.SetRebootItemFlag(StandId, 40) 'H28 add 再起動要求
        End If

        If EditorMain.CommonClass.SEED(StandId - 1).MSet.MtrReso.DCMotor2Direction <> SeedTemp.MtrReso.DCMotor2Direction Then
            EditorMain.SetRebootItemFlag(StandId, 40) 'H28 add 再起動要求
        End If

        If EditorMain.CommonClass.SEED(StandId - 1).MSet.MtrErSt.TimeOut <> SeedTemp.MtrErSt.TimeOut Then
            EditorMain.SetRebootItemFlag(StandId, 41) 'H28 add 再起動要求
        End If

        If EditorMain.CommonClass.SEED(StandId - 1).MSet.MtrErSt.Torelance <> SeedTemp.MtrErSt.Torelance Then
            EditorMain.SetRebootItemFlag(StandId, 41) 'H28 add 再起動要求
        End If

        If EditorMain.CommonClass.SEED(StandId - 1).MSet.MtrCtrEr.Temprature <> SeedTemp.MtrCtrEr.Temprature Then
            EditorMain.SetRebootItemFlag(StandId, 42) 'H28 add 再起動要求
        End If

        If EditorMain.CommonClass.SEED(StandId - 1).MSet.MtrCtrEr.LoVoltage <> SeedTemp.MtrCtrEr.LoVoltage Then
            EditorMain.SetRebootItemFlag(StandId, 42) 'H28 add 再起動要求
        End If

        If EditorMain.CommonClass.SEED(StandId - 1).MSet.MtrCtrEr.HiVoltage <> SeedTemp.MtrCtrEr.HiVoltage Then
            EditorMain.SetRebootItemFlag(StandId, 42) 'H28 add 再起動要求
        End If

        If EditorMain.CommonClass.SEED(StandId - 1).MSet.MtrCtrEr.Current <> SeedTemp.MtrCtrEr.Current Then
            EditorMain.SetRebootItemFlag(StandId, 42) 'H28 add 再起動要求
        End If

    End Sub

#End Region

    ''' <summary>
    ''' cancel close form
    ''' </summary>
    ''' <param name="m"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        ' Message &H112 with the low four bits of WParam masked off and equal to &HF060 is the
        ' Windows system-menu close command (title-bar X, Alt+F4). Because AndAlso binds more
        ' loosely than And, the check reads as Msg = &H112 AndAlso (command = close And FormInit).
        ' Close requests that arrive before Load has finished therefore pass straight through.
        If m.Msg = &H112 AndAlso (m.WParam.ToInt64() And &HFFF0) = &HF060 And FormInit = True Then

            ' A False result from CompMotorParam marks the displayed ID as modified and recolors
            ' the read button, whatever the user then answers in the dialog.
            If CompMotorParam(SelectedID, EditorMain.MotorConfTempDt) = False Then
                EditorMain.MotorConfigModifyFlag(EditorMain.DispFixedID - 1) = 1
                btnRomRead_Color()
                If EditorMain.MessageBx(EditorMain.WRN_MSG_RENEWED, EditorMain.TTL_WRN, MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Cancel Then
                    ' Returning without calling MyBase.WndProc discards the close command, so the
                    ' form stays open. OK falls through, and the base class then closes the form.
                    Return
                End If
            End If

        End If

        ' Every other message, and every close that is not cancelled, goes to the default form
        ' handling.
        MyBase.WndProc(m)
    End Sub          'H28

    ''' <summary>
    ''' translate form
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Language()

        ' Sets all captions and tooltips for the current display language. A value of 0 selects
        ' Japanese, and any other value falls into the English branch. Load calls this first,
        ' before any controls are filled.
        Me.Text = EditorMain.TTL_MOTOR_SETUP

        If EditorMain.CommonClass.DisplayLanguge = 0 Then '0:JP

            Me.ファイルFToolStripMenuItem.Text = "ファイル(&F)"
            Me.開くOToolStripMenuItem.Text = "ファイルから開く(&O)"
            Me.保存SToolStripMenuItem.Text = "ファイルへ保存(&S)"
            Me.終了XToolStripMenuItem.Text = "終了(&X)"

            lblNoteWriteReboot.Text = "*...変更書き込み後、SEEDの再起動が必要。"

            Me.btnUnlock.Text = "ロック解除"          'Add 2011.03.10
            ToolTip1.SetToolTip(Me.btnUnlock, "モータ初期設定のロックを解除します")

            btnROMWrite.Text = "ROM書き込み"          'Add 2012.07.13
            ToolTip1.SetToolTip(Me.btnROMWrite, "選択されたIDのSEEDに転送されたRAM上の設定パラメータをROMに書き込みます。")

            LblSelectID.Text = "選択ID："          'Add 2011.03.22
            btnSend.Text = "設定書き込み"
            ToolTip1.SetToolTip(Me.btnSend, "選択されているIDのSEEDへ設定を書き込みます。")
            btnRomRead.Text = "設定読み出し"
            ToolTip1.SetToolTip(Me.btnRomRead, "選択されているIDのSEEDのモータ初期設定を読み出します。")

            gbxError.Text = "エラー設定"
            lblMtCurLmt.Text = "電流リミット*"
            ToolTip1.SetToolTip(Me.nudHiVoltage, "SEED基板上の電圧上限リミット値。")
            ToolTip1.SetToolTip(Me.nudLoVoltage, "SEED基板上の電圧下限リミット値。")
            ToolTip1.SetToolTip(Me.nudTemperLimit, "SEED基板上の温度センサーでエラ－判定を行うリミット値。")
            ToolTip1.SetToolTip(Me.nudPulseMargin, "モータ許容誤差。")
            ToolTip1.SetToolTip(Me.nudEncTimeOut, "モータ回転中のエンコーダ読み取り不良を検知する停止時間。")

            lblVoltageLimit.Text = "電圧リミット*"
            lblTemperLimit.Text = "温度リミット*"
            lblTemperatureUnit.Text = "℃"
            lblMotorErrorSetup.Text = "モータエラー*"
            lblHiVoltUnit.Text = "V"
            lblEncTimeOutUnit.Text = "ms"
            lblLowVoltUnit.Text = "V"
            lblEncTimOut.Text = "エンコーダ非動作時間"
            lblHiVoltage.Text = "～　最大"
            lblTemperature.Text = "最大温度"
            lblPulseMargin.Text = "許容誤差"
            lblLowVoltage.Text = "最小"
            lblPulseMargineUnit.Text = "Pulse"

            gbxConfig.Text = "設定パラメータ"
            lblContAdjUnit.Text = "%"

            ToolTip1.SetToolTip(Me.nudContAdj, "連続補正値を設定します。")

            lblContAdj.Text = "連続補正"
            lblCprm3Unit.Text = "pps"
            ToolTip1.SetToolTip(Me.nudCprm4, "ドライバへの指令最大電流。定格電流からの割合。")
            ToolTip1.SetToolTip(Me.nudCprm3, "ドライバへの指令最大電流。定格電流からの割合。")
            ToolTip1.SetToolTip(Me.nudCprm2, "ドライバへの指令最大電流。定格電流からの割合。")
            ToolTip1.SetToolTip(Me.nudCprm1, "ドライバへの指令最大電流。定格電流からの割合。")
            lblCurPrm.Text = "電流パラメータ"
            ToolTip1.SetToolTip(Me.lblCurPrm, "ドライバの電流パラメータを設定します。")


            ToolTip1.SetToolTip(Me.nudCCWLimit, "マイナス方向のソフトウェアリミット。")
            ToolTip1.SetToolTip(Me.nudCWLimit, "プラス方向のソフトウェアリミット。")
            btnConfigMirror.Text = "For Debug"
            ToolTip1.SetToolTip(Me.nudPunch, "初期起動トルク。ドライバへの指令最大電流。定格電流からの割合。")
            ToolTip1.SetToolTip(Me.nudDGain, "微分ゲイン（D)")
            ToolTip1.SetToolTip(Me.nudIGain, "積分ゲイン（I）")
            ToolTip1.SetToolTip(Me.nudPGain, "比例（P）ゲイン。")
            ToolTip1.SetToolTip(Me.nudInitSpeed, "初期速度。")
            ToolTip1.SetToolTip(Me.nudDecel, "減速レート。")
            ToolTip1.SetToolTip(Me.nudAccel, "加速レート。")
            ToolTip1.SetToolTip(Me.nudSpdLmt, "最大速度。")
            ToolTip1.SetToolTip(Me.nudInposition, "目標位置到達を判定する幅。")
            ToolTip1.SetToolTip(Me.nudAutoCurrentDown, "ステッピング・モータ停止時の励磁電流。定格電流からの割合。")
            ToolTip1.SetToolTip(Me.nudCurLmt, "ドライバへの指令最大電流。定格電流からの割合。")

            lblDCMt2Dir.Text = "DCモータ2反転"
            lblAutoCurrentDown.Text = "オート・カレント・ダウン"
            lblAutoCurrentDownUnit.Text = "%"
            lblEncDir.Text = "エンコーダ反転"
            lblPGainUnit.Text = "(/1000)"
            lblPGain.Text = "比例（P）ゲイン"
            lblDGainUnit.Text = "(/100)"
            lblIGainUnit.Text = "(/100)"
            lblPunchUnit.Text = "(/10)%"
            lblPunch.Text = "パンチ"
            lblMtDir.Text = "モータ反転"
            lblPlsDiv.Text = "パルス分割数"
            ToolTip1.SetToolTip(Me.cbxPulseDivide, "マイクロステップ分割数。")
            lblInitSpeedUnit.Text = "(×10)pps"
            lblDGain.Text = "微分（D）ゲイン"
            lblIGain.Text = "積分（I）ゲイン"
            lblCCWLimitUnit.Text = "Pulse"
            lblCWLimitUnit.Text = "Pulse"
            lblSpeedRateUnit.Text = "(×10)pps/s"
            lblDirection.Text = "回転方向"
            lblPulseDivide.Text = "モータ回転*"
            ｌｂｌInpositionUnit.Text = "Pulse"
            lblSpeedUnit.Text = "(×10)pps"
            lblCurrentUnit.Text = "%"
            lblUpperCurrentLimit.Text = "モータ最大電流"
            lblCWLimit.Text = "ソフトウェアリミット（ﾌﾟﾗｽ方向）"
            lblUpperSpeedLimit.Text = "モータ最大速度"
            lblInposition.Text = "インポジション"
            lblCCWLimit.Text = "ソフトウェアリミット（ﾏｲﾅｽ方向）"
            lblSpeedRate.Text = "加減速レート(加速，減速)"
            lblInitSpeed.Text = "初期起動速度"


            ' Leaves after the Japanese texts so that the English branch is never evaluated for
            ' language 0.
            Return

        Else '1:ENG

            Me.ファイルFToolStripMenuItem.Text = "File(&F)"
            Me.開くOToolStripMenuItem.Text = "Open File(&O)"
            Me.保存SToolStripMenuItem.Text = "Save File(&S)"
            Me.終了XToolStripMenuItem.Text = "Exit(&X)"

            lblNoteWriteReboot.Text = "* ... After a change write, reboot of SEED is necessary."

            Me.btnUnlock.Text = "Unlock"                'Add 2011.03.10
            ToolTip1.SetToolTip(Me.btnUnlock, "Unlock MOTOR INITIAL SETTING.")

            btnROMWrite.Text = "Write ROM"          'Add 2012.07.13
            ToolTip1.SetToolTip(Me.btnROMWrite, "ROM writes the motor settings were transferred to the Selected ID SEED.")

            LblSelectID.Text = "ID : "
            btnSend.Text = "Write SETTING"
            ToolTip1.SetToolTip(Me.btnSend, "Write MOTOR SETTING to Selected ID SEED.")
            btnRomRead.Text = "Read SETTING"

            ToolTip1.SetToolTip(Me.btnRomRead, "Read MOTOR INITIAL SETTING from the Selected ID SEED.")

            gbxError.Text = "Error Setting"
            lblMtCurLmt.Text = "Current Limit*"
            ToolTip1.SetToolTip(Me.nudHiVoltage, "Voltage Upper Limit of the SEED Circuit on Board.")
            ToolTip1.SetToolTip(Me.nudLoVoltage, "Voltage Lower Limit of the SEED Circuit on Board.")
            ToolTip1.SetToolTip(Me.nudTemperLimit, "Temperature Upper Limit of the SEED Circuit on Board.")

            ToolTip1.SetToolTip(Me.nudPulseMargin, "Motor pulse tolerances")
            ToolTip1.SetToolTip(Me.nudEncTimeOut, "Non-work time for detecting Encoder error during motor rotation.")

            lblVoltageLimit.Text = "Voltage Limit*"
            lblTemperLimit.Text = "Temperature Limit*"
            lblTemperatureUnit.Text = "cent."

            lblMotorErrorSetup.Text = "Motor Error*"
            lblHiVoltUnit.Text = "V"
            lblEncTimeOutUnit.Text = "ms"
            lblLowVoltUnit.Text = "V"
            lblEncTimOut.Text = "Encoder non-work time"
            lblHiVoltage.Text = "-  Maximum"
            lblTemperature.Text = "Maximum"
            lblPulseMargin.Text = "Tolerances pulse"
            lblLowVoltage.Text = "Minimum"
            lblPulseMargineUnit.Text = "Pulse"
            gbxConfig.Text = "Setting Parameter"

            lblContAdjUnit.Text = "%"

            ToolTip1.SetToolTip(Me.nudContAdj, "Setup continuous correct value.")

            lblContAdj.Text = "Continuous Correction"
            lblCprm3Unit.Text = "pps"

            ToolTip1.SetToolTip(Me.nudCprm4, "The Maximum Current of Motor Driver from current rating.")
            ToolTip1.SetToolTip(Me.nudCprm3, "The Maximum Current of Motor Driver from current rating.")
            ToolTip1.SetToolTip(Me.nudCprm2, "The Maximum Current of Motor Driver from current rating.")
            ToolTip1.SetToolTip(Me.nudCprm1, "The Maximum Current of Motor Driver from current rating.")
            lblCurPrm.Text = "Current Parameter"
            ToolTip1.SetToolTip(Me.lblCurPrm, "Set the Current Parameter for Motor Driver.")

            ToolTip1.SetToolTip(Me.nudCCWLimit, "Software Limit of the Minus dirction.")
            ToolTip1.SetToolTip(Me.nudCWLimit, "Software Limit of the Plus Direction.")
            btnConfigMirror.Text = "For Debug"
            ToolTip1.SetToolTip(Me.nudPunch, "Initial Start Torque, maximum current to Motor Driver. Ratio of Rating Current.")
            ToolTip1.SetToolTip(Me.nudDGain, "Differential Gain")
            ToolTip1.SetToolTip(Me.nudIGain, "Integral Gain")
            ToolTip1.SetToolTip(Me.nudPGain, "Proportional Gain")
            ToolTip1.SetToolTip(Me.nudInitSpeed, "Initial Speed")
            ToolTip1.SetToolTip(Me.nudDecel, "Decelerate Ratio")
            ToolTip1.SetToolTip(Me.nudAccel, "Accelerate Ratio")
            ToolTip1.SetToolTip(Me.nudSpdLmt, "Maximum Speed")
            ToolTip1.SetToolTip(Me.nudInposition, "Width to detect in position.")
            ToolTip1.SetToolTip(Me.nudAutoCurrentDown, "Down Current value during Stepping Motor Stop. Ratio of Rating Current.")
            ToolTip1.SetToolTip(Me.nudCurLmt, "Maximum Current of Motor Driver. Ratio of Rating Current.")

            lblDCMt2Dir.Text = "Reverse DC Motor 2"
            lblAutoCurrentDown.Text = "Automatic Current Down"
            lblAutoCurrentDownUnit.Text = "%"
            lblEncDir.Text = "Reverse Encoder"
            lblPGainUnit.Text = "(/1000)"
            ' The second assignment on the next line overwrites this one, so the English caption
            ' is what remains.
            lblPGain.Text = "比例（P）ゲイン"
            lblPGain.Text = "Proportional Gain"
            lblDGainUnit.Text = "(/100)"
            lblIGainUnit.Text = "(/100)"
            lblPunchUnit.Text = "(/10)%"
            lblPunch.Text = "Punch"
            lblMtDir.Text = "Reverse Motor"
            lblPlsDiv.Text = "Dividing No."

            ToolTip1.SetToolTip(Me.cbxPulseDivide, "Pulse Number from Dividing Full Step")


            lblInitSpeedUnit.Text = "(×10)pps"
            lblDGain.Text = "Differential Gain"
            lblIGain.Text = "Integral Gain"
            lblCCWLimitUnit.Text = "Pulse"
            lblCWLimitUnit.Text = "Pulse"
            lblSpeedRateUnit.Text = "(×10)pps/s"
            lblDirection.Text = "Rotate Direction"
            lblPulseDivide.Text = "Motor Rotate*"
            ｌｂｌInpositionUnit.Text = "Pulse"
            lblSpeedUnit.Text = "(×10)pps"
            lblCurrentUnit.Text = "%"
            lblUpperCurrentLimit.Text = "Motor Maximum Current"
            lblCWLimit.Text = "Software Limit (Plus)"
            lblUpperSpeedLimit.Text = "Motor Maximum Speed"
            lblInposition.Text = "Inposition"
            lblCCWLimit.Text = "Software Limit (Minus)"
            lblSpeedRate.Text = "Acceleration, Deceleration"

            lblInitSpeed.Text = "Starting Speed"

        End If
    End Sub

    ''' <summary>
    ''' Colors the read button with MatchColor only when the displayed ID has no pending
    ''' modification (modify flag 0) and bit 0 or bit 1 of its read flag is set. Otherwise it uses
    ''' the default control color. For example, a read flag of 2 with modify flag 0 gives
    ''' MatchColor, while the same read flag with modify flag 1 gives SystemColors.Control. It
    ''' indexes by DispFixedID, not SelectedID.
    ''' </summary>
    Private Sub btnRomRead_Color()
        ' Read
        If EditorMain.MotorConfigModifyFlag(EditorMain.DispFixedID - 1) = 0 And _
                  ((EditorMain.ReadMotorConfigFlag(EditorMain.DispFixedID - 1) And &H1) = &H1 Or _
                   (EditorMain.ReadMotorConfigFlag(EditorMain.DispFixedID - 1) And &H2) = &H2) Then
            btnRomRead.BackColor = EditorMain.DefineClass.MatchColor

        Else
            btnRomRead.BackColor = SystemColors.Control
        End If
    End Sub

    ''' <summary>
    ''' form Load Event
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub MotorConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Runs before the controls are filled so that every caption is already localized when the
        ' form first appears.
        Language()  'Add 2011.06.07

        Dim CurrentID As Integer
        Dim ModeName As Integer

        CurrentID = EditorMain.DispFixedID

        ModeName = EditorMain.CommonClass.SEED(CurrentID - 1).FSet.MtrCtrlType.Mode

        ' Models 3 to 6 use a narrower soft-limit range unless the control mode is 3 or 4. The
        ' narrow range is the signed 22-bit span from -2^21 = -2097152 to 2^21 - 1 = 2097151. All
        ' other cases get the signed 24-bit span from -8388608 to 8388607. The ranges are set
        ' before ItemsInit fills the controls.
        If ((EditorMain.ModelName(CurrentID - 1) = 3 Or EditorMain.ModelName(CurrentID - 1) = 4 Or EditorMain.ModelName(CurrentID - 1) = 5 Or EditorMain.ModelName(CurrentID - 1) = 6) _
            And ModeName <> 3 And ModeName <> 4) Then
            Me.nudCWLimit.Minimum = -2097152
            Me.nudCWLimit.Maximum = 2097151
            Me.nudCCWLimit.Minimum = -2097152
            Me.nudCCWLimit.Maximum = 2097151
        Else
            Me.nudCWLimit.Minimum = -8388608
            Me.nudCWLimit.Maximum = 8388607
            Me.nudCCWLimit.Minimum = -8388608
            Me.nudCCWLimit.Maximum = 8388607
        End If

        EditorMain.GetManagementParam(Param)


        If EditorMain.Mainte_Mode = 1 Then
            Me.Icon = My.Resources.SEED2ndMaintenance
        End If


        ' ReDim Preserve sizes the array to four entries (indices 0 to 3) and keeps any existing
        ' elements. Each entry pairs a setting name with its item number.
        ReDim Preserve OldItemsName(3)

        '上限電流リミット 2       上限速度リミット 3       ＣＷ回転方向限界 14       ＣＣＷ回転方向限界 15
        OldItemsName(0).Name = "上限電流リミット設定"
        OldItemsName(0).No = 2
        OldItemsName(1).Name = "上限速度リミット設定"
        OldItemsName(1).No = 3
        OldItemsName(2).Name = "ＣＷ回転方向限界設定"
        OldItemsName(2).No = 14
        OldItemsName(3).Name = "ＣＣＷ回転方向限界設定"
        OldItemsName(3).No = 15


        ' SelectedID is captured from DispFixedID once here. The later calls to ItemsInit,
        ' SeedEnable and CompMotorParam all use this value.
        SelectedID = EditorMain.DispFixedID
        txtSelectID.Text = CStr(SelectedID)

        '--- EditorMain モータ初期設定の読み込みをしていなければ読み込む
        If EditorMain.MotorConfTempFlg = False Then
            ' The working copy is read only when the shared flag is still False. Reopening the
            ' form therefore keeps earlier unsaved edits instead of overwriting them.
            EditorMain.GetMotorParam(SelectedID, EditorMain.MotorConfTempDt)
            EditorMain.MotorConfTempFlg = True
        End If


        'Mode
        CtlrMD = EditorMain.CommonClass.SEED(SelectedID - 1).FSet.MtrCtrlType.Mode
        EncMD = EditorMain.CommonClass.SEED(SelectedID - 1).FSet.MtrCtrlType.FeadbackMode


        ' With no connection to the selected ID, every device button and the ID display are
        ' hidden, so nothing can be read, written or unlocked.
        If (EditorMain.ConnectedID(SelectedID - 1) = 0) Then   '0:未接続
            btnRomRead.Visible = False
            btnUnlock.Visible = False
            btnSend.Visible = False
            LblSelectID.Visible = False
            txtSelectID.Visible = False

        Else
            btnRomRead.Visible = True
            btnSend.Visible = True
            LblSelectID.Visible = True
            txtSelectID.Visible = True

            '~~~~~　モータパラメータロック　~~~~~
            If EditorMain.LockComSend(SelectedID, 1, 2, 0) <> 1 Then
                btnSend.Visible = False
                btnUnlock.Visible = True                                 'Add 2011.03.10
                Me.pbxLock.Image = My.Resources.Locked_Red32
            Else
                btnSend.Visible = True
                btnUnlock.Visible = False
                Me.pbxLock.Image = My.Resources.Unlocked_Green32
            End If

        End If


        ' The controls are filled and enabled before FormInit becomes True. Until then, WndProc
        ' does not intercept close requests.
        ItemsInit(SelectedID)

        SeedEnable(SelectedID)

        FormInit = True

        ' A mismatch that exists right after loading, such as unsaved edits kept from an earlier
        ' session, is flagged at once, so the button color below already reflects it.
        If CompMotorParam(SelectedID, EditorMain.MotorConfTempDt) = False Then
            EditorMain.MotorConfigModifyFlag(EditorMain.DispFixedID - 1) = 1
        End If
        btnRomRead_Color()
    End Sub

    ''' <summary>
    ''' private form initialize
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub MotorConfig_InitDlg()

        ' Public re-initialization for when the displayed ID changes. It re-reads SelectedID and
        ' the two modes and refills and re-enables the controls. It leaves the limit ranges,
        ' button visibility, lock state, FormInit and button color unchanged, so those stay as
        ' Load last set them.
        SelectedID = EditorMain.DispFixedID
        CtlrMD = EditorMain.CommonClass.SEED(SelectedID - 1).FSet.MtrCtrlType.Mode

        EncMD = EditorMain.CommonClass.SEED(SelectedID - 1).FSet.MtrCtrlType.FeadbackMode


        ItemsInit(SelectedID)
        SeedEnable(SelectedID)

    End Sub

End Class
