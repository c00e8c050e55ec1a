' Loads and saves one axis's fixed settings as a text file of separator-delimited lines, and
' handles the jog and motor on/off buttons plus lock commands sent over the CAN port. Every
' routine indexes the shared CommonClass.SEED table with a 1-based axis id, so id must be at least
' 1. The file routines work as a pair: FixedConfigFileWrite emits nine key lines in the order of
' FixedConfigItems(), and FixedConfigFileRead parses the same keys back. Each CAN exchange sets
' MonitorStop to True before sending and restores the saved value afterward, so background
' monitoring pauses during the exchange. Each exchange then follows the same order: discard
' pending input, write, call GetPacketResponse, and read the reply packet only when one is
' expected.
Partial Public Class EditorMain
    Inherits System.Windows.Forms.Form

    Public Function FixedConfigFileRead(id As Integer, filename As String) As Integer
        ' The reader is opened before the Try, so a missing or locked file throws straight to the
        ' caller. Once it is open, the Finally block closes it even when a conversion below
        ' throws.
        Dim fp As New System.IO.StreamReader(filename)
        ' Returns 0, or -4 if any item line had too few fields. Reading continues after a bad
        ' line, so later items are still applied.
        Dim ret As Integer = 0
        Dim BFRead() As String
        Dim ReadCnt As Integer
        Dim DispLangeOld As Integer
        Dim MachSer As String
        Dim TempVal As Integer
        Dim ItemExist As Boolean
        Dim CheckCnt As Integer
        Dim ItemIndx As Integer
        Try
        ' Reads at most as many lines as FixedConfigItems() has entries. Extra lines are ignored,
        ' and the loop stops early at end of file.
        For index As Integer = 0 To UBound(FixedInfo.FixedConfigItems())
            If fp.EndOfStream Then
                Exit For
            End If
            BFRead = fp.ReadLine().Split(SEPERATOR)
            ReadCnt = UBound(BFRead)
            ' A line with no separator (ReadCnt 0) is skipped silently, as is a line whose key
            ' matches none of items 0 to 8.
            If ReadCnt > 0 Then
                ' DisplayLanguge is set to 0 and then 1 before each FixedConfigItems() lookup, so
                ' the key can match the item name as produced under either setting. The original
                ' language is restored afterwards.
                DispLangeOld = CommonClass.DisplayLanguge
                ItemExist = False
                For ItemIndx = 0 To 8
                    For CheckCnt = 0 To 1
                        CommonClass.DisplayLanguge = CheckCnt
                        If FixedInfo.FixedConfigItems()(ItemIndx).Equals(BFRead(0)) Then
                            ItemExist = True
                            Exit For
                        End If
                    Next
                    If ItemExist Then
                        Exit For
                    End If
                Next
                CommonClass.DisplayLanguge = DispLangeOld
                If ItemExist Then
                    ' ItemIndx keeps the index at which the inner search exited, so it selects the
                    ' item whose name matched.
                    Select Case ItemIndx
                        Case 0
                            ' This test always passes, because lines with ReadCnt 0 never reach
                            ' here. The model text is applied straight away through
                            ' RenewModelFromModelStr.
                            If ReadCnt > 0 Then
                                CommonClass.SEED(id - 1).FSet.Model = BFRead(1)
                                RenewModelFromModelStr(id, CommonClass.SEED(id - 1).FSet.Model)
                            Else
                                MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT(), FixedInfo.FixedConfigItems()(0)),
                                    TTL_ERR_PARAM_FILE_READ, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                ret = -4
                            End If
                        Case 1
                            ' The serial accepts two layouts. Five decimal byte fields (ReadCnt 5)
                            ' are used as-is. A single hex field (ReadCnt 1) is the form
                            ' FixedConfigFileWrite produces.
                            If ReadCnt = 5 Then
                                For CheckCnt = 1 To 5
                                    CommonClass.SEED(id - 1).FSet.Serial(CheckCnt - 1) = Convert.ToByte(BFRead(CheckCnt))
                                Next
                            ElseIf ReadCnt = 1 Then
                                ' テキストから取得する文字列の規定バイトサイズへの補填とHex文字列→Hex数値文字列へ変換
                                BFRead(1) = ZeroPlus(BFRead(1), 10)
                                MachSer = ""
                                For CheckCnt = 0 To 9
                                    If Fnc.isHex(BFRead(1).Substring(CheckCnt, 1)) Then
                                        MachSer = MachSer & Hex(Convert.ToInt32(BFRead(1).Substring(CheckCnt, 1), 16))
                                    Else
                                        MachSer = MachSer & "0"
                                    End If
                                Next
                                'Hex形式
                                For CheckCnt = 0 To 4
                                    CommonClass.SEED(id - 1).FSet.Serial(CheckCnt) = Convert.ToByte(Fnc.ConvertToInt32X(MachSer.Substring(CheckCnt * 2, 2)))
                                Next
                            Else
                                MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT(), FixedInfo.FixedConfigItems()(1)),
                                    TTL_ERR_PARAM_FILE_READ, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                ret = -4
                            End If
                        Case 2
                            If ReadCnt > 0 Then
                                ' The version is read back with Fnc.ConvertToUInt64X, to match the
                                ' ten-digit Hex text that FixedConfigFileWrite writes.
                                CommonClass.SEED(id - 1).FSet.FirmVer.Ver = Fnc.ConvertToUInt64X(BFRead(1))
                            Else
                                MessageBx(String.Format(ERR_MSG_PARAM_SHORT(), FixedInfo.FixedConfigItems()(2)),
                                    TTL_ERR_PARAM_FILE_READ, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                ret = -4
                            End If
                        Case 3
                            If ReadCnt > 0 Then
                                CommonClass.SEED(id - 1).FSet.EditorVer.Ver = Fnc.ConvertToUInt64X(BFRead(1))
                                ' A mismatch between the editor version and the firmware only
                                ' shows a warning. Loading continues whichever button the user
                                ' picks, and ret is unchanged.
                                If Not isFirmEditorVersion(id) Then
                                    ' The message receives the axis id plus two hex parts of
                                    ' EditorVer.Ver: the masked value shifted right by 16, and the
                                    ' low 16 bits padded to four digits.
                                    MessageBx(String.Format(WRN_MSG_EDT_MISSMATCH,
                                        id, Hex((CommonClass.SEED(id - 1).FSet.EditorVer.Ver And 1099511562240) >> 16),
                                        PadZeroM(Hex(CommonClass.SEED(id - 1).FSet.EditorVer.Ver And 65535), 4)),
                                        TTL_EDIT_MISMATCH, MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)
                                End If
                            Else
                                MessageBx(String.Format(ERR_MSG_PARAM_SHORT(), FixedInfo.FixedConfigItems()(3)),
                                    TTL_ERR_PARAM_FILE_READ, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                ret = -4
                            End If
                        Case 4
                            ' Items 4, 5, 7 and 8 need two values after the key (ReadCnt above 1).
                            ' Item 6 needs three. Non-numeric text makes Convert.ToInt32 throw out
                            ' of this function.
                            If ReadCnt > 1 Then
                                TempVal = Convert.ToInt32(BFRead(1))
                                CommonClass.SEED(id - 1).FSet.MtrType.Type = TempVal
                                TempVal = Convert.ToInt32(BFRead(2))
                                CommonClass.SEED(id - 1).FSet.MtrType.Voltage = TempVal
                            Else
                                MessageBx(String.Format(ERR_MSG_PARAM_SHORT(), FixedInfo.FixedConfigItems()(4)),
                                    TTL_ERR_PARAM_FILE_READ, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                ret = -4
                            End If
                        Case 5
                            If ReadCnt > 1 Then
                                TempVal = Convert.ToInt32(BFRead(1))
                                CommonClass.SEED(id - 1).FSet.MtrCtrlType.Mode = TempVal
                                TempVal = Convert.ToInt32(BFRead(2))
                                CommonClass.SEED(id - 1).FSet.MtrCtrlType.FeadbackMode = TempVal
                            Else
                                MessageBx(String.Format(ERR_MSG_PARAM_SHORT(), FixedInfo.FixedConfigItems()(5)),
                                    TTL_ERR_PARAM_FILE_READ, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                ret = -4
                            End If
                        Case 6
                            If ReadCnt > 2 Then
                                CommonClass.SEED(id - 1).FSet.MtrCur.MaxDriver = Convert.ToInt32(BFRead(1))
                                CommonClass.SEED(id - 1).FSet.MtrCur.MaxMotor = Convert.ToInt32(BFRead(2))
                                CommonClass.SEED(id - 1).FSet.MtrCur.MaxADRate = Convert.ToInt32(BFRead(3))
                            Else
                                MessageBx(String.Format(ERR_MSG_PARAM_SHORT(), FixedInfo.FixedConfigItems()(6)),
                                    TTL_ERR_PARAM_FILE_READ, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                ret = -4
                            End If
                        Case 7
                            If ReadCnt > 1 Then
                                CommonClass.SEED(id - 1).FSet.MtrPk.Current = Convert.ToInt32(BFRead(1))
                                CommonClass.SEED(id - 1).FSet.MtrPk.Time = Convert.ToInt32(BFRead(2))
                            Else
                                MessageBx(String.Format(ERR_MSG_PARAM_SHORT(), FixedInfo.FixedConfigItems()(7)),
                                    TTL_ERR_PARAM_FILE_READ, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                ret = -4
                            End If
                        Case 8
                            If ReadCnt > 1 Then
                                CommonClass.SEED(id - 1).FSet.MtrEnc.Pulse = Convert.ToInt32(BFRead(1))
                                CommonClass.SEED(id - 1).FSet.MtrEnc.MaxSpeed = Convert.ToInt32(BFRead(2))
                            Else
                                MessageBx(String.Format(ERR_MSG_PARAM_SHORT(), FixedInfo.FixedConfigItems()(8)),
                                    TTL_ERR_PARAM_FILE_READ, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                ret = -4
                            End If
                    End Select
                End If
            End If
        Next
        Finally
            fp.Close()
        End Try
        Return ret
    End Function
    Public Function FixedConfigFileWrite(id As Integer, filename As String) As Integer
        ' The writer overwrites any existing file.
        Dim sFile As New System.IO.StreamWriter(filename)
        Dim WriteData As String
        Dim ret As Integer = 0

        ' Each item is written inside its own Try. A failure on one line is reported with the item
        ' name and sets ret to -4, and the remaining lines are still attempted. Lines follow the
        ' index order 0 to 8 that the reader uses.
        Try
            WriteData = FixedInfo.FixedConfigItems()(0) + SEPERATOR + CommonClass.SEED(id - 1).FSet.Model
            sFile.WriteLine(WriteData)
        Catch ex As Exception
            MessageBx(String.Format(ERR_MSG_FILE_SAVE(), FixedInfo.FixedConfigItems()(0)) & ex.Message,
                TTL_ERR_PARAM(), MessageBoxButtons.OK, MessageBoxIcon.Error)
            ret = -4
        End Try

        Try
            WriteData = FixedInfo.FixedConfigItems()(1) + SEPERATOR
            ' The five serial bytes are each written as two hex digits with no separators, giving
            ' the ten-character form parsed by the reader's single-field branch. For example,
            ' bytes 1, 171, 0, 16, 255 become "01AB0010FF".
            For index As Integer = 0 To 4
                WriteData += ZeroPlus(Hex(CommonClass.SEED(id - 1).FSet.Serial(index)), 2)
            Next
            sFile.WriteLine(WriteData)
        Catch ex As Exception
            MessageBx(String.Format(ERR_MSG_FILE_SAVE(), FixedInfo.FixedConfigItems()(1)) & ex.Message,
                TTL_ERR_PARAM(), MessageBoxButtons.OK, MessageBoxIcon.Error)
            ret = -4
        End Try

        Try
            ' Firmware and editor versions are written as hex padded to ten digits.
            WriteData = FixedInfo.FixedConfigItems()(2) + SEPERATOR + ZeroPlus(Hex(CommonClass.SEED(id - 1).FSet.FirmVer.Ver), 10)
            sFile.WriteLine(WriteData)
        Catch ex As Exception
            MessageBx(String.Format(ERR_MSG_FILE_SAVE(), FixedInfo.FixedConfigItems()(2)) & ex.Message,
                TTL_ERR_PARAM(), MessageBoxButtons.OK, MessageBoxIcon.Error)
            ret = -4
        End Try

        Try
            WriteData = FixedInfo.FixedConfigItems()(3) + SEPERATOR + ZeroPlus(Hex(CommonClass.SEED(id - 1).FSet.EditorVer.Ver), 10)
            sFile.WriteLine(WriteData)
        Catch ex As Exception
            MessageBx(String.Format(ERR_MSG_FILE_SAVE(), FixedInfo.FixedConfigItems()(3)) & ex.Message,
                TTL_ERR_PARAM(), MessageBoxButtons.OK, MessageBoxIcon.Error)
            ret = -4
        End Try

        Try
            WriteData = FixedInfo.FixedConfigItems()(4) + SEPERATOR + CommonClass.SEED(id - 1).FSet.MtrType.Type.ToString() + SEPERATOR +
                CommonClass.SEED(id - 1).FSet.MtrType.Voltage.ToString()
            sFile.WriteLine(WriteData)
        Catch ex As Exception
            MessageBx(String.Format(ERR_MSG_FILE_SAVE(), FixedInfo.FixedConfigItems()(4)) & ex.Message,
                TTL_ERR_PARAM(), MessageBoxButtons.OK, MessageBoxIcon.Error)
            ret = -4
        End Try

        Try
            WriteData = FixedInfo.FixedConfigItems()(5) + SEPERATOR + CommonClass.SEED(id - 1).FSet.MtrCtrlType.Mode.ToString() + SEPERATOR +
                CommonClass.SEED(id - 1).FSet.MtrCtrlType.FeadbackMode.ToString()
            sFile.WriteLine(WriteData)
        Catch ex As Exception
            MessageBx(String.Format(ERR_MSG_FILE_SAVE(), FixedInfo.FixedConfigItems()(5)) & ex.Message,
                TTL_ERR_PARAM(), MessageBoxButtons.OK, MessageBoxIcon.Error)
            ret = -4
        End Try

        Try
            WriteData = FixedInfo.FixedConfigItems()(6) + SEPERATOR + CommonClass.SEED(id - 1).FSet.MtrCur.MaxDriver.ToString() + SEPERATOR +
                CommonClass.SEED(id - 1).FSet.MtrCur.MaxMotor.ToString() + SEPERATOR + CommonClass.SEED(id - 1).FSet.MtrCur.MaxADRate.ToString()
            sFile.WriteLine(WriteData)
        Catch ex As Exception
            MessageBx(String.Format(ERR_MSG_FILE_SAVE(), FixedInfo.FixedConfigItems()(6)) & ex.Message,
                TTL_ERR_PARAM(), MessageBoxButtons.OK, MessageBoxIcon.Error)
            ret = -4
        End Try

        Try
            WriteData = FixedInfo.FixedConfigItems()(7) + SEPERATOR + CommonClass.SEED(id - 1).FSet.MtrPk.Current.ToString() + SEPERATOR +
                CommonClass.SEED(id - 1).FSet.MtrPk.Time.ToString()
            sFile.WriteLine(WriteData)
        Catch ex As Exception
            MessageBx(String.Format(ERR_MSG_FILE_SAVE(), FixedInfo.FixedConfigItems()(7)) & ex.Message,
                TTL_ERR_PARAM(), MessageBoxButtons.OK, MessageBoxIcon.Error)
            ret = -4
        End Try

        Try
            WriteData = FixedInfo.FixedConfigItems()(8) + SEPERATOR + CommonClass.SEED(id - 1).FSet.MtrEnc.Pulse.ToString() + SEPERATOR +
                CommonClass.SEED(id - 1).FSet.MtrEnc.MaxSpeed.ToString()
            sFile.WriteLine(WriteData)
        Catch ex As Exception
            MessageBx(String.Format(ERR_MSG_FILE_SAVE(), FixedInfo.FixedConfigItems()(8)) & ex.Message,
                TTL_ERR_PARAM(), MessageBoxButtons.OK, MessageBoxIcon.Error)
            ret = -4
        End Try

        sFile.Close()
        Return ret
    End Function
    Public Function CheckScriptSupportCommand(ComLine As String) As Integer
        ' The command name is the first two characters of the line, so ComLine must be at least
        ' two characters long. Fnc.ConvertToInt32X converts them to a number.
        Dim ComName As String = ComLine.Substring(0, 2)
        Dim ComNameVal As Integer = Fnc.ConvertToInt32X(ComName)
        Dim WndID As Integer
        ' Codes from &H41 to &H4F are looked up with GetInfoParamForm_Find2, and all other codes
        ' with ParamForm_Find2, both for the displayed axis DispFixedID. For example, "4A" is in
        ' range and uses the info lookup, while "63" uses ParamForm_Find2.
        If ComNameVal >= &H41 And ComNameVal <= &H4F Then
            WndID = DefineClass.GetInfoParamForm_Find2(DispFixedID, 0, ComNameVal)
        Else
            WndID = DefineClass.ParamForm_Find2(DispFixedID, 0, ComNameVal)
        End If

        ' The window id found by the lookup is returned unchanged.
        Return WndID
    End Function
    Public Function LockComSend(id As Integer, sel As Integer, lock As Integer, Code As Integer) As Integer
        Dim WCmd As String
        Dim CmdCode As Integer
        Dim BFRead(256) As Byte
        Dim ReadStr As String
        Dim ReadVal As Integer
        Dim Rtn As Integer
        Dim int As Integer
        Dim i As Integer
        Dim monStop As Boolean
        ' sel picks the command code: 0 gives &H1E, 1 gives &H2E, and 2 gives &H3E. Any other
        ' value leaves CmdCode at 0.
        Select Case sel
            Case 0
                CmdCode = &H1E
            Case 1
                CmdCode = &H2E
            Case 2
                CmdCode = &H3E
        End Select
        ' The caller's MonitorStop value is saved so it can be restored on exit, whatever the
        ' outcome.
        monStop = MonitorStop
        MonitorStop = True
        ' If a monitor is enabled and was still running, the code sleeps for one monitor interval.
        ' This gives the running monitor cycle time to see the stop flag before the bus is used.
        If cbxPrgStatus.Checked Or cbxMonitorON.Checked Or cbxIOMonitor.Checked Then
            If monStop = False Then
                System.Threading.Thread.Sleep(Convert.ToInt32(nudMonitorTime.Value))
            End If
        End If
        ' lock 0 or 1 sends a set command: code, lock and Code in hex, then "0000". For example,
        ' sel 0, lock 1, Code 18 gives "1E" "01" "0012" "0000" after the header. lock 2 sends a
        ' query: P_BF_SIZE, then the code twice, then "000000".
        If lock <> 2 Then

            ' CANHeaderSetting fills WCmd with the axis header for a six-byte payload, and the
            ' command fields are appended after it.
            ScriptClass.CANHeaderSetting(id, WCmd, 6)

            WCmd = WCmd + ZeroPlus(Hex(CmdCode), 2) + ZeroPlus(Hex(lock), 2) + ZeroPlus(Hex(Code), 4) + "0000" + vbCr
        Else
            ScriptClass.CANHeaderSetting(id, WCmd, 6)

            WCmd = WCmd + ZeroPlus(Hex(P_BF_SIZE), 2) + ZeroPlus(Hex(CmdCode), 2) + ZeroPlus(Hex(CmdCode), 2) + "000000" + vbCr
        End If
        ' Stale input is discarded so the reply that is read belongs to this command.
        Rtn = CANPortDiscared()
        ReadVal = -1
        ' The command is resent only when CANPortWrite returns -1. Every other outcome leaves the
        ' loop on the first pass, so there are up to OVER_LIMIT + 1 attempts.
        For i = 0 To OVER_LIMIT Step 1
            Rtn = CANPortWrite(WCmd)
            If Rtn <> -1 Then
                Rtn = GetPacketResponse()
                If Rtn = 13 Then
                    ' A reply packet is read only for model 2 or for a query. Other models
                    ' acknowledge a set command with the response alone and yield 0.
                    If ModelName(id - 1) = 2 Or lock = 2 Then
                        Rtn = CANPortPacketRead(BFRead, 0, 256)
                        If Rtn > 0 Then
                            ' Sixteen ASCII characters from byte 5 are decoded. Character 0 is the
                            ' replying axis in hex, characters 4 and 5 echo the command code, and
                            ' characters 6 and 7 hold the returned value.
                            ReadStr = System.Text.Encoding.ASCII.GetString(BFRead, 5, 16)
                            int = Convert.ToInt32(ReadStr.Substring(0, 1), 16)
                            ' The value is taken only if both the echoed code and the axis match.
                            ' Otherwise ReadVal stays -1.
                            If Convert.ToInt32(ReadStr.Substring(4, 2), 16) = CmdCode And int = id Then
                                ReadVal = Convert.ToInt32(ReadStr.Substring(6, 2), 16)
                                Exit For
                            Else
                                Exit For
                            End If
                        Else
                            Exit For
                        End If
                    Else
                        ReadVal = 0
                        Exit For
                    End If
                Else
                    Exit For
                End If
            End If
        Next
        ' The result is -1 on any failure, 0 for an acknowledged set on a model that gives no
        ' data, or otherwise the returned value.
        LockComSend = ReadVal
        MonitorStop = monStop
    End Function
    ''' <summary>
    ''' プログラムメモリーのロック確認。ロック中(問い合わせ応答が 1 以外)はメッセージを出して Cancel を返す
    ''' </summary>
    Public Function PrgLockCheck(ByVal ID As Integer) As DialogResult
        ' sel 2 with lock 2 sends the &H3E query. A communication failure returns -1, so it is
        ' treated the same as a locked memory.
        If LockComSend(ID, 2, 2, 0) = 1 Then Return DialogResult.OK
        MessageBx(CNF_MSG_PRG_LOCK(), TTL_CNF_MEM_LOCK(), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Return DialogResult.Cancel
    End Function
    ''' <summary>
    ''' パスワード入力画面(Password)を表示し、item(Common.PasswordSet)の領域のパスワードを照合する。
    ''' 一致した時のみ PasswordResult = True とし OK を返す。mode は Define.PasswordMode（入力画面は共通）。
    ''' </summary>
    Public Function ConfigPassword(mode As Integer, item As Integer) As DialogResult
        ' The requested area is stored in the shared PasswordSel before the modal dialog opens, so
        ' it is already set when the Password form is displayed.
        PasswordSel = item
        Return Password.ShowDialog()
    End Function
    Public Function UnlockCommandCall(id As Integer, sel As Integer, lock As Integer, Code As Integer)

        Exit Function
    End Function
    Private Sub btnMinus_Click(sender As Object, e As EventArgs) Handles btnJOGMinus.Click
        Dim WCmd, WSub(6) As String
        Dim TContent(256) As Byte
        Dim DispFix As Integer
        Dim wID As Integer
        Dim ScpStr As String
        Dim Rtn As Integer
        Dim Speed As Integer
        Dim mon_bak As Boolean
        ' Jogging is refused while motor control is being received.
        If IsReceiveMotorCont() Then
            MessageBx(CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE(),
                TTL_COM_PORT(), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' IsScriptState gives 0 when this editor may drive the axis. Codes 1 and 2, 3 and -1 each
        ' get their own warning below.
        Rtn = IsScriptState(DispFixedID)
        If Rtn = 0 Then
            ' The jog runs only when the axis status table value is below 11. A value of 0 first
            ' switches the motor on.
            If MTStTbl(DispFixedID - 1) < 11 Then
                If MTStTbl(DispFixedID - 1) = 0 Then
                    MotorOnOff(DispFixedID, 1)
                End If

                ' The speed comes from whichever speed preset is selected, and a speed of 0 aborts
                ' with a prompt.
                If rbtSpeed1.Checked Then
                    Speed = Convert.ToInt32(nudJOGSpeed1.Value)
                Else
                    Speed = Convert.ToInt32(nudJOGSpeed2.Value)
                End If

                If Speed <> 0 Then
                    StatusDisplayClear()
                    mon_bak = MonitorStop
                    ' Monitoring is paused for the exchange. Sleep(0) only yields the thread, and
                    ' every exit from here restores mon_bak.
                    MonitorStop = True
                    If mon_bak = False Then
                        System.Threading.Thread.Sleep(0)
                    End If
                    For wID = 0 To 5
                        WSub(wID) = ""
                    Next wID
                    DispFix = DispFixedID
                    ' A jog distance of 0 is rejected. Otherwise the step is negated, so the minus
                    ' button moves in the negative direction. For example, speed 100 and step 50
                    ' give WSub(0) "100" and WSub(1) "-50".
                    If Convert.ToInt32(nudJOGStep.Value) <> 0 Then
                        WSub(0) = Speed.ToString
                        WSub(1) = (Convert.ToInt32(nudJOGStep.Value) * -1).ToString
                        ' ResistSequenceDataLine builds command &H63 from the speed and distance
                        ' into WCmd. The CAN header is then put in front of it and a carriage
                        ' return is added.
                        CommonClass.ResistSequenceDataLine(DispFix, WCmd, &H63, WSub, 0)
                    Else
                        StatusDisplay(CNF_MSG_INPUT_DISTANCE())
                        MonitorStop = mon_bak
                        Exit Sub
                    End If

                    ScriptClass.CANHeaderSetting(DispFix, ScpStr, 6)
                    WCmd = ScpStr + WCmd + vbCr

                    CANPortDiscared()
                    Rtn = CANPortWrite(WCmd)
                    ' Here success from CANPortWrite is 0. Only after the response check does the
                    ' motion count as started.
                    If Rtn = 0 Then
                        Rtn = GetPacketResponse()
                        If Rtn = 13 Then
                            ' When the axis is set to response mode 1, a data packet follows the
                            ' response. It is read here so it does not remain in the input buffer.
                            If CommonClass.SEED(DispFix - 1).BSet.RespMd = 1 Then
                                CANPortPacketRead(TContent, 0, 256)
                            End If

                            ' MotionEndFlag is set for every model except 7 and 8.
                            If ((ModelName(DispFixedID - 1) <> 7) And (ModelName(DispFixedID - 1) <> 8)) Then
                                MotionEndFlag(DispFixedID - 1) = True
                            End If
                            MonitorStop = mon_bak
                            Exit Sub
                        End If
                    End If
                    MonitorStop = mon_bak
                Else
                    StatusDisplay(CNF_MSG_INPUT_SPEED())
                    Exit Sub
                End If
            End If
        Else
            If (Rtn = 1) Or (Rtn = 2) Then
                MessageBx(WRN_MSG_SCRP_EXEC(),
                    TTL_WRN(), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ElseIf Rtn = 3 Then
                MessageBx(WRN_MSG_FOUT_EXEC(),
                    TTL_WRN(), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ElseIf Rtn = -1 Then
                MessageBx(WRN_MSG_CAN_ERROR(),
                    TTL_WRN(), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
    End Sub

    Private Sub btnPlus_Click(sender As Object, e As EventArgs) Handles btnJOGPlus.Click
        Dim WCmd, WSub(6) As String
        Dim TContent(256) As Byte
        Dim DispFix As Integer
        Dim wID As Integer
        Dim ScpStr As String
        Dim Rtn As Integer
        Dim mon_bak As Boolean
        Dim Speed As Integer
        If IsReceiveMotorCont() Then
            MessageBx(CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE(),
                TTL_COM_PORT(), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Rtn = IsScriptState(DispFixedID)
        If Rtn = 0 Then
            If MTStTbl(DispFixedID - 1) < 11 Then
                If MTStTbl(DispFixedID - 1) = 0 Then
                    MotorOnOff(DispFixedID, 1)
                End If

                ' The speed check has two steps: nudJOGSpeed1 must be non-zero whichever preset is
                ' chosen, and then the selected preset must also be non-zero.
                If Convert.ToInt32(nudJOGSpeed1.Value) <> 0 Then
                    StatusDisplayClear()
                    mon_bak = MonitorStop
                    MonitorStop = True
                    If mon_bak = False Then
                        System.Threading.Thread.Sleep(0)
                    End If
                    For wID = 0 To 5
                        WSub(wID) = ""
                    Next wID
                    DispFix = DispFixedID

                    If rbtSpeed1.Checked Then
                        Speed = Convert.ToInt32(nudJOGSpeed1.Value)
                    Else
                        Speed = Convert.ToInt32(nudJOGSpeed2.Value)
                    End If

                    If Speed = 0 Then
                        StatusDisplay(CNF_MSG_INPUT_DISTANCE())
                        MonitorStop = mon_bak
                        Exit Sub
                    End If
                    WSub(0) = Speed.ToString
                    ' Unlike the minus handler, the step is passed as entered without a zero
                    ' check. A positive value gives the plus direction.
                    WSub(1) = Convert.ToInt32(nudJOGStep.Value).ToString
                    CommonClass.ResistSequenceDataLine(DispFix, WCmd, &H63, WSub, 0)

                    ScriptClass.CANHeaderSetting(DispFix, ScpStr, 6)
                    WCmd = ScpStr + WCmd + vbCr

                    CANPortDiscared()
                    Rtn = CANPortWrite(WCmd)
                    If Rtn = 0 Then
                        Rtn = GetPacketResponse()
                        If Rtn = 13 Then
                            If CommonClass.SEED(DispFix - 1).BSet.RespMd = 1 Then
                                CANPortPacketRead(TContent, 0, 256)
                            End If

                            If ((ModelName(DispFixedID - 1) <> 7) And (ModelName(DispFixedID - 1) <> 8)) Then
                                MotionEndFlag(DispFixedID - 1) = True
                            End If
                            MonitorStop = mon_bak
                            Exit Sub
                        End If
                    End If
                    MonitorStop = mon_bak
                Else
                    StatusDisplay(CNF_MSG_INPUT_SPEED())
                    Exit Sub
                End If
            End If
        Else
            If (Rtn = 1) Or (Rtn = 2) Then
                MessageBx(WRN_MSG_SCRP_ACSS(),
                    TTL_WRN(), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ElseIf Rtn = 3 Then
                MessageBx(WRN_MSG_FOUT_EXEC(),
                    TTL_WRN(), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ElseIf Rtn = -1 Then
                MessageBx(WRN_MSG_CAN_ERROR(),
                    TTL_WRN(), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both buttons, and sender decides whether the command is on (1) or off
    ''' (0).
    ''' </summary>
    Private Sub btnMotorOn_Click(sender As Object, e As EventArgs) Handles btnMotorOn.Click, btnMotorOff.Click
        If IsReceiveMotorCont() Then
            MessageBx(CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE(),
                TTL_COM_PORT(), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim Rtn As Integer
        Dim OnOff As Integer
        Rtn = IsScriptState(DispFixedID)
        If Rtn = 0 Then 'モーターON/OFFスクリプト実行権があるとき
            ' A non-zero motor state blocks the command. For Off, the user may confirm to proceed.
            ' For On, nothing is sent.
            Rtn = IsMotorState(DispFixedID, 0)
            If sender.Equals(btnMotorOff) And Rtn <> 0 Then
                If MessageBx(WRN_MSG_MOTOR_OFF_CONFIRM(),
                    TTL_WRN(), MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
                    Rtn = 0
                End If
            End If
            If Rtn = 0 Then
                If sender.Equals(btnMotorOff) Then
                    OnOff = 0
                Else
                    OnOff = 1
                End If
                MotorOnOff(DispFixedID, OnOff)
            End If
        Else
            ' Script-related states 1 and 2 share one warning, state 3 gets another, and -1
            ' reports a CAN error. Any other code is ignored silently.
            If (Rtn = 1) Or (Rtn = 2) Then
                MessageBx(WRN_MSG_SCRP_ACSS(),
                    TTL_WRN(), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ElseIf Rtn = 3 Then
                MessageBx(WRN_MSG_FOUT_ACSS(),
                    TTL_WRN(), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ElseIf Rtn = -1 Then
                MessageBx(WRN_MSG_CAN_ERROR(),
                    TTL_WRN(), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

        End If

    End Sub
End Class
