' Pushes one unit's stored basic settings and motor settings from CommonClass.SEED to the device
' over the CAN link, one command at a time, and then sends a separate command that commits the
' values to ROM. BasicParamWrite and MotorParamWrite repeat the same cycle for each command: get a
' header from ScriptClass.CANHeaderSetting, append the command code, ten hex characters of payload
' and a carriage return, write the line, treat a reply of 7 as refusal, and read one extra packet
' when the unit's RespMd is 1. Each function sets the shared MonitorStop flag while it runs and
' restores the value it found on every exit. MotorParamWrite ends by calling MotorParamRomWrite,
' which saves and restores MonitorStop again while it is already True.
Imports System.Threading
Imports QuateNex.Sub_Routine1
Imports QuateNex.SendReceive
Imports QuateNex.ErrorMessage

Partial Public Class EditorMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends the basic setup blocks for unit ID as commands 0x11 to 0x18, plus 0x19 for models 7
    ''' and 8, then commit command 0x1F. ID is 1-based, so every per-unit array is indexed with ID -
    ''' 1. Returns 0 only after the commit is sent and its reply is not 7; every earlier stop
    ''' returns -1.
    ''' </summary>
    Public Function BasicParamWrite(ID As Integer, msi As Integer) As Integer
        Dim SendS As String
        Dim TempLine As String
        Dim TempPort As Object
        Dim ErrorFlg As Integer
        Dim gOldMonitorStop As Boolean

        ' Scratch buffer of 256 bytes that only absorbs the extra packet read when RespMd is 1;
        ' its contents are never examined.
        Dim dumy = New Byte(255) {}
        TempPort = CommonClass.SEED(ID - 1)
        ErrorFlg = 0
        ' Captured before the connection check, so every exit, including the not-connected one,
        ' restores MonitorStop to this value at ENDSUB.
        gOldMonitorStop = MonitorStop
        ' A unit whose ConnectedID entry is anything but 1 gets no traffic: the abort warning is
        ' shown and -1 is returned.
        If ConnectedID(ID - 1) <> 1 Then
            GoTo EROOR_RETURN_1
        End If
        'MonitorStopˆÈŠO’l‚ÌŽž‚ÉˆêŽž’âŽ~ 
        ' Monitoring is paused before any command goes out. If a monitor was active and not
        ' already stopped, the code waits nudMonitorTime milliseconds so a poll already under way
        ' can finish before the replies below are read.
        MonitorStop = True
        If (cbxPrgStatus.Checked Or cbxMonitorON.Checked Or cbxIOMonitor.Checked) And gOldMonitorStop = False Then
            Thread.Sleep(nudMonitorTime.Value)
        End If

        Try
            ' Model 2 sends no IONo byte, so its three fields are followed by four zero
            ' characters, while other models send four fields and two zeros; either way the
            ' payload is ten hex characters, five bytes.
            If ModelName(ID - 1) = 2 Then
                SendS = ZeroPlus((Hex((CommonClass.SEED(ID - 1)).BSet.FstpMd.Mode)), 2) +
                            ZeroPlus((Hex((CommonClass.SEED(ID - 1)).BSet.FstpMd.IOSet)), 2) +
                            ZeroPlus((Hex((CommonClass.SEED(ID - 1)).BSet.FstpMd.ResetMode)), 2) + "0000"
            Else
                SendS = ZeroPlus((Hex((CommonClass.SEED(ID - 1)).BSet.FstpMd.Mode)), 2) +
                            ZeroPlus((Hex((CommonClass.SEED(ID - 1)).BSet.FstpMd.IONo)), 2) +
                        ZeroPlus((Hex((CommonClass.SEED(ID - 1)).BSet.FstpMd.IOSet)), 2) +
                            ZeroPlus((Hex((CommonClass.SEED(ID - 1)).BSet.FstpMd.ResetMode)), 2) + "00"
            End If
            ' TempLine gets its header from CANHeaderSetting, then Hex(17), which is "11", and the
            ' payload are appended; every block below frames its command the same way.
            ScriptClass.CANHeaderSetting(ID, TempLine, 6)
            TempLine += Hex(17) & SendS & vbCr

            ' A -1 from CANPortWrite jumps straight to ENDSUB: the function returns -1 without the
            ' abort warning and the remaining blocks are not sent.
            ErrorFlg = CANPortWrite(TempLine)
            If ErrorFlg = -1 Then
                GoTo ENDSUB
            End If
            ' Only a reply code of 7 stops the sequence; any other value lets the next block go
            ' out.
            ErrorFlg = GetPacketResponse()
            If ErrorFlg = 7 Then
                StatusDisplay(ERR_MSG_CANUSB_ERROR_RESPONSE)
                GoTo EROOR_RETURN_1
            End If
            ' With RespMd = 1, one more packet of up to 256 bytes is read into dumy and dropped
            ' before the next command is written.
            If CommonClass.SEED(ID - 1).BSet.RespMd = 1 Then
                CANPortPacketRead(dumy, 0, 256)
            End If
        Catch ex As Exception
            'error Trap
            MessageBx(String.Format(ERR_MSG_EX_PARAM_SEND, BasicConfigClass.BasicConfigItems(5)) + ": " + ex.Message,
            TTL_ERR_PARAM_SEND, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' An exception names the failed setting group through BasicConfigItems and then joins
            ' the common abort path, so later blocks are skipped.
            GoTo EROOR_RETURN_1
        End Try
        Try
            ' Two one-byte fields and six zero characters, sent as command 0x12.
            SendS = ZeroPlus((Hex((CommonClass.SEED(ID - 1)).BSet.StpMd.Motor)), 2) +
                    ZeroPlus((Hex((CommonClass.SEED(ID - 1)).BSet.StpMd.Script)), 2) + "000000"
            ScriptClass.CANHeaderSetting(ID, TempLine, 6)
            TempLine += Hex(18) & SendS & vbCr

            ErrorFlg = CANPortWrite(TempLine)
            If ErrorFlg = -1 Then
                GoTo ENDSUB
            End If
            ErrorFlg = GetPacketResponse()
            If ErrorFlg = 7 Then
                StatusDisplay(ERR_MSG_CANUSB_ERROR_RESPONSE)
                GoTo EROOR_RETURN_1
            End If
            If CommonClass.SEED(ID - 1).BSet.RespMd = 1 Then
                CANPortPacketRead(dumy, 0, 256)
            End If
        Catch ex As Exception
            'error Trap
            MessageBx(String.Format(ERR_MSG_EX_PARAM_SEND, BasicConfigClass.BasicConfigItems(4)) + ": " + ex.Message,
            TTL_ERR_PARAM_SEND, MessageBoxButtons.OK, MessageBoxIcon.Error)
            GoTo EROOR_RETURN_1
        End Try
        Try
            ' Five one-byte fields fill all ten characters, so no zero filler is added; command
            ' 0x13.
            SendS = ZeroPlus((Hex((CommonClass.SEED(ID - 1)).BSet.MtCtrSt.AutoStart)), 2) +
                        ZeroPlus((Hex((CommonClass.SEED(ID - 1)).BSet.MtCtrSt.ScriptRun)), 2) +
                        ZeroPlus((Hex((CommonClass.SEED(ID - 1)).BSet.MtCtrSt.PointGo)), 2) +
                        ZeroPlus((Hex((CommonClass.SEED(ID - 1)).BSet.MtCtrSt.Motor)), 2) +
                        ZeroPlus((Hex((CommonClass.SEED(ID - 1)).BSet.MtCtrSt.IO)), 2)
            ScriptClass.CANHeaderSetting(ID, TempLine, 6)
            TempLine += Hex(19) & SendS & vbCr

            ErrorFlg = CANPortWrite(TempLine)
            If ErrorFlg = -1 Then
                GoTo ENDSUB
            End If
            ErrorFlg = GetPacketResponse()
            If ErrorFlg = 7 Then
                StatusDisplay(ERR_MSG_CANUSB_ERROR_RESPONSE)
                GoTo EROOR_RETURN_1
            End If
            If CommonClass.SEED(ID - 1).BSet.RespMd = 1 Then
                CANPortPacketRead(dumy, 0, 256)
            End If
        Catch ex As Exception
            'error Trap
            MessageBx(String.Format(ERR_MSG_EX_PARAM_SEND, BasicConfigClass.BasicConfigItems(6)) + ": " + ex.Message,
            TTL_ERR_PARAM_SEND, MessageBoxButtons.OK, MessageBoxIcon.Error)
            GoTo EROOR_RETURN_1
        End Try
        Try
            ' Same model split as the first block: model 2 leaves out the IOSet byte and pads with
            ' four zeros instead of two; command 0x14.
            If ModelName(ID - 1) = 2 Then
                SendS = ZeroPlus((Hex((CommonClass.SEED(ID - 1)).BSet.OvrMd.Mode)), 2) +
                ZeroPlus((Hex((CommonClass.SEED(ID - 1)).BSet.OvrMd.Org)), 2) +
                ZeroPlus((Hex((CommonClass.SEED(ID - 1)).BSet.OvrMd.OT)), 2) + "0000"
            Else
                SendS = ZeroPlus((Hex((CommonClass.SEED(ID - 1)).BSet.OvrMd.Mode)), 2) +
                        ZeroPlus((Hex((CommonClass.SEED(ID - 1)).BSet.OvrMd.Org)), 2) +
                        ZeroPlus((Hex((CommonClass.SEED(ID - 1)).BSet.OvrMd.OT)), 2) +
                        ZeroPlus((Hex((CommonClass.SEED(ID - 1)).BSet.OvrMd.IOSet)), 2) + "00"
            End If
            ScriptClass.CANHeaderSetting(ID, TempLine, 6)
            TempLine += Hex(20) & SendS & vbCr

            ErrorFlg = CANPortWrite(TempLine)
            If ErrorFlg = -1 Then
                GoTo ENDSUB
            End If
            ErrorFlg = GetPacketResponse()
            If ErrorFlg = 7 Then
                StatusDisplay(ERR_MSG_CANUSB_ERROR_RESPONSE)
                GoTo EROOR_RETURN_1
            End If
            If CommonClass.SEED(ID - 1).BSet.RespMd = 1 Then
                CANPortPacketRead(dumy, 0, 256)
            End If
        Catch ex As Exception
            'error Trap
            MessageBx(String.Format(ERR_MSG_EX_PARAM_SEND, BasicConfigClass.BasicConfigItems(7)) + ": " + ex.Message,
            TTL_ERR_PARAM_SEND, MessageBoxButtons.OK, MessageBoxIcon.Error)
            GoTo EROOR_RETURN_1
        End Try
        Try
            ' Four one-byte fields and two zeros, sent as command 0x15.
            SendS = ZeroPlus((Hex((CommonClass.SEED(ID - 1)).BSet.ErrSnd.Temperature)), 2) +
                    ZeroPlus((Hex((CommonClass.SEED(ID - 1)).BSet.ErrSnd.Motor)), 2) +
                    ZeroPlus((Hex((CommonClass.SEED(ID - 1)).BSet.ErrSnd.OT)), 2) +
                    ZeroPlus((Hex((CommonClass.SEED(ID - 1)).BSet.ErrSnd.Voltage)), 2) + "00"
            ScriptClass.CANHeaderSetting(ID, TempLine, 6)
            TempLine += Hex(21) & SendS & vbCr
            ErrorFlg = CANPortWrite(TempLine)
            If ErrorFlg = -1 Then
                GoTo ENDSUB
            End If
            ErrorFlg = GetPacketResponse()
            If ErrorFlg = 7 Then
                StatusDisplay(ERR_MSG_CANUSB_ERROR_RESPONSE)
                GoTo EROOR_RETURN_1
            End If
            If CommonClass.SEED(ID - 1).BSet.RespMd = 1 Then
                CANPortPacketRead(dumy, 0, 256)
            End If
        Catch ex As Exception
            'error Trap
            MessageBx(String.Format(ERR_MSG_EX_PARAM_SEND, BasicConfigClass.BasicConfigItems(3)) + ": " + ex.Message,
            TTL_ERR_PARAM_SEND, MessageBoxButtons.OK, MessageBoxIcon.Error)
            GoTo EROOR_RETURN_1
        End Try
        Try
            ' The stored RespMd value itself goes out as command 0x16, and the drain check after
            ' it reads the same stored value, so a value of 1 already causes the extra read for
            ' this command.
            SendS = ZeroPlus((Hex((CommonClass.SEED(ID - 1)).BSet.RespMd)), 2) + "00000000"
            ScriptClass.CANHeaderSetting(ID, TempLine, 6)
            TempLine += Hex(22) & SendS & vbCr

            ErrorFlg = CANPortWrite(TempLine)
            If ErrorFlg = -1 Then
                GoTo ENDSUB
            End If
            ErrorFlg = GetPacketResponse()
            If ErrorFlg = 7 Then
                StatusDisplay(ERR_MSG_CANUSB_ERROR_RESPONSE)
                GoTo EROOR_RETURN_1
            End If
            If CommonClass.SEED(ID - 1).BSet.RespMd = 1 Then
                CANPortPacketRead(dumy, 0, 256)
            End If
        Catch ex As Exception
            'error Trap
            MessageBx(String.Format(ERR_MSG_EX_PARAM_SEND, BasicConfigClass.BasicConfigItems(3)) + ": " + ex.Message,
            TTL_ERR_PARAM_SEND, MessageBoxButtons.OK, MessageBoxIcon.Error)
            GoTo EROOR_RETURN_1
        End Try
        Try
            ' Four channel bytes and two zeros, sent as command 0x17.
            SendS = ZeroPlus((Hex((CommonClass.SEED(ID - 1)).BSet.IOMd.Ch1)), 2) +
                    ZeroPlus((Hex((CommonClass.SEED(ID - 1)).BSet.IOMd.Ch2)), 2) +
                    ZeroPlus((Hex((CommonClass.SEED(ID - 1)).BSet.IOMd.Ch3)), 2) +
                    ZeroPlus((Hex((CommonClass.SEED(ID - 1)).BSet.IOMd.Ch4)), 2) + "00"
            ScriptClass.CANHeaderSetting(ID, TempLine, 6)
            TempLine += Hex(23) & SendS & vbCr
            ErrorFlg = CANPortWrite(TempLine)
            If ErrorFlg = -1 Then
                GoTo ENDSUB
            End If
            ErrorFlg = GetPacketResponse()
            If ErrorFlg = 7 Then
                StatusDisplay(ERR_MSG_CANUSB_ERROR_RESPONSE)
                GoTo EROOR_RETURN_1
            End If
            If CommonClass.SEED(ID - 1).BSet.RespMd = 1 Then
                CANPortPacketRead(dumy, 0, 256)
            End If
        Catch ex As Exception
            'error Trap
            MessageBx(String.Format(ERR_MSG_EX_PARAM_SEND, BasicConfigClass.BasicConfigItems(9)) + ": " + ex.Message,
            TTL_ERR_PARAM_SEND, MessageBoxButtons.OK, MessageBoxIcon.Error)
            GoTo EROOR_RETURN_1
        End Try
        Try
            ' Four channel bytes and two zeros, sent as command 0x18.
            SendS = ZeroPlus((Hex((CommonClass.SEED(ID - 1)).BSet.ADMd.Ch1)), 2) +
                    ZeroPlus((Hex((CommonClass.SEED(ID - 1)).BSet.ADMd.Ch2)), 2) +
                    ZeroPlus((Hex((CommonClass.SEED(ID - 1)).BSet.ADMd.Ch3)), 2) +
                    ZeroPlus((Hex((CommonClass.SEED(ID - 1)).BSet.ADMd.Ch4)), 2) + "00"
            ScriptClass.CANHeaderSetting(ID, TempLine, 6)
            TempLine += Hex(24) & SendS & vbCr
            ErrorFlg = CANPortWrite(TempLine)
            If ErrorFlg = -1 Then
                GoTo ENDSUB
            End If
            ErrorFlg = GetPacketResponse()
            If ErrorFlg = 7 Then
                StatusDisplay(ERR_MSG_CANUSB_ERROR_RESPONSE)
                GoTo EROOR_RETURN_1
            End If
            If CommonClass.SEED(ID - 1).BSet.RespMd = 1 Then
                CANPortPacketRead(dumy, 0, 256)
            End If
        Catch ex As Exception
            'error Trap
            MessageBx(String.Format(ERR_MSG_EX_PARAM_SEND, BasicConfigClass.BasicConfigItems(10)) + ": " + ex.Message,
            TTL_ERR_PARAM_SEND, MessageBoxButtons.OK, MessageBoxIcon.Error)
            GoTo EROOR_RETURN_1
        End Try

        ' Only models 7 and 8 get the ExIoMd block as command 0x19; all other models go straight
        ' to the commit.
        If ModelName(ID - 1) = 7 Or ModelName(ID - 1) = 8 Then
            Try
                SendS = ZeroPlus((Hex((CommonClass.SEED(ID - 1)).BSet.ExIoMd.Bnk1)), 2) +
                    ZeroPlus((Hex((CommonClass.SEED(ID - 1)).BSet.ExIoMd.Bnk2)), 2) +
                    ZeroPlus((Hex((CommonClass.SEED(ID - 1)).BSet.ExIoMd.Bnk3)), 2) +
                    ZeroPlus((Hex((CommonClass.SEED(ID - 1)).BSet.ExIoMd.Bnk4)), 2) + "00"
                ScriptClass.CANHeaderSetting(ID, TempLine, 6)
                TempLine += Hex(25) & SendS & vbCr
                ErrorFlg = CANPortWrite(TempLine)
                If ErrorFlg = -1 Then
                    GoTo ENDSUB
                End If
                ErrorFlg = GetPacketResponse()
                If ErrorFlg = 7 Then
                    StatusDisplay(ERR_MSG_CANUSB_ERROR_RESPONSE)
                    GoTo EROOR_RETURN_1
                End If
                If CommonClass.SEED(ID - 1).BSet.RespMd = 1 Then
                    CANPortPacketRead(dumy, 0, 256)
                End If
            Catch ex As Exception
                'error Trap
                MessageBx(String.Format(ERR_MSG_EX_PARAM_SEND, BasicConfigClass.BasicConfigItems(11)) + ": " + ex.Message,
                TTL_ERR_PARAM_SEND, MessageBoxButtons.OK, MessageBoxIcon.Error)
                GoTo EROOR_RETURN_1
            End Try
        End If
        ScriptClass.CANHeaderSetting(ID, TempLine, 6)
        ' Hex(31) is "1F", already two characters, followed by ten zero characters, so the commit
        ' carries five zero bytes.
        TempLine += ZeroPlus(Hex(31), 2) & "0000000000" & vbCr
        ' CANPortDiscared is called before the commit is written; its return value is overwritten
        ' at once by the write result.
        ErrorFlg = CANPortDiscared()
        ErrorFlg = CANPortWrite(TempLine)
        If ErrorFlg = -1 Then
            GoTo ENDSUB
        End If
        ErrorFlg = GetPacketResponse()
        ' A 7 here means every block was sent but the commit was refused: a ROM-specific warning
        ' is shown and the jump to ENDSUB skips the general abort message, returning -1.
        If ErrorFlg = 7 Then
            StatusDisplay(ERR_MSG_CANUSB_ERROR_RESPONSE)
            MessageBx(String.Format(ERR_MSG_RENEW_BASIC_SETUP_ROM_FAIL, ID.ToString) & vbCrLf & CNF_MSG_CON_MSG_RECONECT_CONFIRM,
            TTL_WRN_BASIC_SETUP_RENEW_FAIL, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ErrorFlg = -1
            GoTo ENDSUB
        End If
        If CommonClass.SEED(ID - 1).BSet.RespMd = 1 Then
            CANPortPacketRead(dumy, 0, 256)
        End If
        ' Reset because ErrorFlg still holds the last reply code, which may be a nonzero value
        ' other than 7.
        ErrorFlg = 0
        ' Only msi = 1 shows the success notice; other values return the code silently.
        If msi = 1 Then
            MessageBx(String.Format(CNF_MSG_RENEW_BASIC_SETUP, ID.ToString) & vbCrLf & CNF_MSG_CON_MSG_RECONECT,
            TTL_RESTART_NOTICE, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
        GoTo ENDSUB


' Reached on no connection, a reply of 7 before the commit, or an exception; after the warning,
' execution falls through into ENDSUB.
EROOR_RETURN_1:
        MessageBx(String.Format(ERR_MSG_SEND_BASIC_SETUP_ABORTED, ID.ToString) & vbCrLf & ERR_MSG_NOT_COMPLETE_RENEW_ROM & vbCrLf & CNF_MSG_CON_MSG_RECONECT,
        TTL_WRN_BASIC_SETUP_RENEW_FAIL, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ErrorFlg = -1

ENDSUB:
        ' Runs on every exit, so the earlier monitor state comes back even after an abort.
        MonitorStop = gOldMonitorStop
        Return ErrorFlg
    End Function

    ''' <summary>
    ''' ユニットIDのモータ初期設定をコマンド0x20～0x2Aで送信し、MotorParamRomWrite(0x2F)でROMに書き込む。
    ''' 各ブロックの並びは MotorParamRead と同じ。戻り値 0 = 正常、-1 = エラー。
    ''' </summary>
    Public Function MotorParamWrite(ID As Integer) As Integer
        Dim TempLine As String = ""
        Dim ErrorFlg As Integer
        Dim Cmd As Integer
        Dim SendS() As String
        ' Saved before the connection check, so the not-connected path restores the same value at
        ' ENDSUB.
        Dim gOldMonitorStop As Boolean = MonitorStop
        Dim dumy = New Byte(255) {}
        ' Md chooses the third payload: control modes 3 and 4 send the IDG3 fields, every other
        ' mode sends CPS3. It is read from FSet even though the values sent come from MSet.
        Dim Md As Integer = CommonClass.SEED(ID - 1).FSet.MtrCtrlType.Mode
        ' True for models 3 through 6, which send the GMS3 fields as the sixth payload in place of
        ' Gain; model 5 gives True, model 7 gives False.
        Dim S3 As Boolean = ModelName(ID - 1) >= 3 And ModelName(ID - 1) <= 6

        If ConnectedID(ID - 1) <> 1 Then
            GoTo EROOR_RETURN_1
        End If
        MonitorStop = True
        If (cbxPrgStatus.Checked Or cbxMonitorON.Checked Or cbxIOMonitor.Checked) And gOldMonitorStop = False Then
            Thread.Sleep(nudMonitorTime.Value)
        End If

        Try
            ' Each element adds up to ten hex characters, with wider fields taking fewer zero
            ' characters. For example, CwLmt uses six characters plus four zeros, and AR uses two
            ' four-character fields plus two zeros.
            With CommonClass.SEED(ID - 1).MSet
                ' 0x20 CRLM ～ 0x2A MTLM の順、各10桁(5バイト)
                SendS = {
                    ZeroPlus(Hex(.Curst.CurLmt), 4) & ZeroPlus(Hex(.Curst.CurDwn), 2) & "0000",
                    ZeroPlus(Hex(.SpdLmt), 4) & "000000",
                    If((Md <> 3) And (Md <> 4),
                       ZeroPlus(Hex(.CPS3.CERateA), 2) & ZeroPlus(Hex(.CPS3.CERateB), 2) & ZeroPlus(Hex(.CPS3.CEDiffSpeed), 2) & ZeroPlus(Hex(.CPS3.OC), 2) & "00",
                       ZeroPlus(Hex(.IDG3.IGain), 2) & ZeroPlus(Hex(.IDG3.DGain), 2) & ZeroPlus(Hex(.IDG3.SwThr), 2) & "0000"),
                    ZeroPlus(Hex(.Inp), 4) & "000000",
                    ZeroPlus(Hex(.AR.Acc), 4) & ZeroPlus(Hex(.AR.Dec), 4) & "00",
                    If(S3,
                       ZeroPlus(Hex(.GMS3.StartRate), 4) & ZeroPlus(Hex(.GMS3.SpeedGain), 2) & ZeroPlus(Hex(.GMS3.ContinueRate), 2) & "00",
                       ZeroPlus(Hex(.Gain.Proportion), 4) & ZeroPlus(Hex(.Gain.Integral), 2) & ZeroPlus(Hex(.Gain.Differential), 2) & ZeroPlus(Hex(.Gain.Punch), 2)),
                    ZeroPlus(Hex(.CwLmt), 6) & "0000",
                    ZeroPlus(Hex(.CcwLmt), 6) & "0000",
                    ZeroPlus(Hex(.MtrReso.MicroStepResolution), 2) & ZeroPlus(Hex(.MtrReso.EncoderResolutuion), 2) & ZeroPlus(Hex(.MtrReso.MotorDirection), 2) &
                        ZeroPlus(Hex(.MtrReso.EncoderDirection), 2) & ZeroPlus(Hex(.MtrReso.DCMotor2Direction), 2),
                    ZeroPlus(Hex(.MtrErSt.TimeOut), 4) & ZeroPlus(Hex(.MtrErSt.Torelance), 6),
                    ZeroPlus(Hex(.MtrCtrEr.Temprature), 2) & ZeroPlus(Hex(.MtrCtrEr.LoVoltage), 2) & ZeroPlus(Hex(.MtrCtrEr.HiVoltage), 2) & ZeroPlus(Hex(.MtrCtrEr.Current), 2) & "00"}
            End With
            ' The array index is also the command offset: element Cmd goes out as
            ' COM_MOTOR_CFG_CRLM + Cmd. With the 0x20 base noted above, the eleven elements map to
            ' 0x20 through 0x2A, so Cmd = 6 sends the CwLmt payload as 0x26.
            For Cmd = 0 To UBound(SendS)
                ScriptClass.CANHeaderSetting(ID, TempLine, 6)
                TempLine += Hex(Define.COM_MOTOR_CFG_CRLM + Cmd) & SendS(Cmd) & vbCr
                ErrorFlg = CANPortWrite(TempLine)
                ' A failed write skips the ROM commit and returns -1 without the abort warning.
                If ErrorFlg = -1 Then
                    GoTo ENDSUB
                End If
                ErrorFlg = GetPacketResponse()
                ' A reply of 7 to any of the eleven commands aborts before the commit, with the
                ' warning below.
                If ErrorFlg = 7 Then
                    StatusDisplay(ERR_MSG_CANUSB_ERROR_RESPONSE)
                    GoTo EROOR_RETURN_1
                End If
                If CommonClass.SEED(ID - 1).BSet.RespMd = 1 Then
                    CANPortPacketRead(dumy, 0, 256)
                End If
            Next
        Catch ex As Exception
            'error Trap
            MessageBx(ERR_MSG_FX_MOTOR_PARAM_SEND_EX + ex.Message, TTL_ERR_PARAM_SEND, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' An exception while building the payloads or sending them ends the loop, and no ROM
            ' commit is attempted.
            GoTo EROOR_RETURN_1
        End Try
        ' The commit runs only after all eleven commands got a reply other than 7, and its 0 or -1
        ' becomes this function's result. MonitorStop is True at this point, so MotorParamRomWrite
        ' skips its own sleep.
        ErrorFlg = MotorParamRomWrite(ID)
        GoTo ENDSUB

EROOR_RETURN_1:
        MessageBx(String.Format(ERR_MSG_SEND_MOTOR_SETUP_ABORTED, ID.ToString) & vbCrLf & ERR_MSG_NOT_COMPLETE_RENEW_ROM & vbCrLf & CNF_MSG_CON_MSG_RECONECT,
        TTL_WRN_MOTOR_SETUP_RENEW_FAIL, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ErrorFlg = -1

ENDSUB:
        ' Undoes the pause on every exit, including after the nested commit has restored its own
        ' saved value of True.
        MonitorStop = gOldMonitorStop
        Return ErrorFlg
    End Function

    ''' <summary>
    ''' ユニットIDのRAM上のモータ初期設定をROMに書き込む(0x2F)。BEL(7)以外の応答は成功とする。
    ''' 戻り値 0 = 正常、-1 = エラー。
    ''' </summary>
    Public Function MotorParamRomWrite(ID As Integer) As Integer
        Dim TempLine As String = ""
        Dim gOldMonitorStop As Boolean = MonitorStop
        Dim dumy = New Byte(255) {}

        ' When called from MotorParamWrite, the saved value is True and the sleep below is
        ' skipped; when called on its own, it pauses the monitor the same way the senders do.
        MonitorStop = True
        If (cbxPrgStatus.Checked Or cbxMonitorON.Checked Or cbxIOMonitor.Checked) And gOldMonitorStop = False Then
            Thread.Sleep(nudMonitorTime.Value)
        End If
        ' Set to 0 first, so every branch that does not assign -1, including a reply other than 7,
        ' reports success.
        MotorParamRomWrite = 0
        ScriptClass.CANHeaderSetting(ID, TempLine, 6)
        ' The ROM write command carries ten zero characters, five zero bytes, after the command
        ' code.
        TempLine += Hex(Define.COM_MOTOR_CFG_RMWR) & "0000000000" & vbCr
        ' Called before the write, as in the basic commit; its return value is not used.
        CANPortDiscared()
        If CANPortWrite(TempLine) = -1 Then
            MotorParamRomWrite = -1
        ElseIf GetPacketResponse() = 7 Then
            StatusDisplay(ERR_MSG_CANUSB_ERROR_RESPONSE)
            MessageBx(String.Format(ERR_MSG_RENEW_MOTOR_SETUP_ROM_FAIL, ID.ToString) & vbCrLf & CNF_MSG_CON_MSG_RECONECT_CONFIRM,
            TTL_WRN_MOTOR_SETUP_RENEW_FAIL, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            MotorParamRomWrite = -1
        ElseIf CommonClass.SEED(ID - 1).BSet.RespMd = 1 Then
            CANPortPacketRead(dumy, 0, 256)
        End If
        ' Restores the caller's MonitorStop, which on the MotorParamWrite path is still True until
        ' that function's ENDSUB.
        MonitorStop = gOldMonitorStop
    End Function

End Class
