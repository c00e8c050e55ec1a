''' <summary>
''' Builds text CAN frames and exchanges them through EditorMain's port routines to write, read,
''' erase, run and store the numbered script lines of the unit selected by ID. Each frame is "t", a
''' three-character id, one length digit, hex data and a carriage return. Every exchange discards
''' the port, writes the frame and then requires &amp;HD from GetPacketResponse; when the unit's
''' RespMd is 1, a reply frame is also read. The per-frame methods are driven by the bulk routines,
''' which move lines as 12-character hex strings between the unit and EditorMain.SPDUndo or a Data
''' array and update pbScript. A write must start with ProgramWriteStart before any ProgramWrite
''' lines, and the bulk writes end with ScriptROMWrite. CanPacketAnalysis is a separate parser for
''' received frame bytes.
''' </summary>
Public Class SEEDScript

    ''' <summary>
    ''' Overwrites Packet with the frame prefix: "t", the id, the digit Len+2, then two data bytes
    ''' "F"+ID and "00" that callers extend with Len more bytes. Example: RTC_Mode 0, ID 1, Len 6
    ''' gives ID Or (3 &lt;&lt; 8) = &amp;H301 (shift binds tighter than Or), so the prefix is
    ''' "t3018F100". CStr keeps a single digit only while Len+2 is at most 9. Hex(ID) is one
    ''' character only for ID below 16, and both fields assume that.
    ''' </summary>
    Public Sub CANHeaderSetting(ByVal ID As Integer, ByRef Packet As String, ByVal Len As Integer)

        If EditorMain.RTC_Mode = 0 Then
            ' Hex(0) is "0", so it is left-padded to the three-character id "000".
            If ID = 0 Then
                Packet = "t" + Right("00" + Hex(ID), 3) + CStr(Len + 2) + Hex(15) + Hex(ID) + "00"
            Else
                Packet = "t" + Hex(ID Or 3 << 8) + CStr(Len + 2) + Hex(15) + Hex(ID) + "00"
            End If
        Else
            ' In this mode the id is "3F" followed by the ID, and ID 0 is addressed as "3F1" while
            ' the data byte still reads "F0".
            If ID = 0 Then
                Packet = "t" + Hex(3) + Hex(15) + Hex(1) + CStr(Len + 2) + Hex(15) + Hex(ID) + "00"
            Else
                Packet = "t" + Hex(3) + Hex(15) + Hex(ID) + CStr(Len + 2) + Hex(15) + Hex(ID) + "00"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sends command byte &amp;H32 (Hex(50)) with ScriptNo, StepNo, DataNum and two zero bytes,
    ''' filling the six bytes announced to CANHeaderSetting. Example: ScriptNo 2, StepNo 1, DataNum
    ''' 3 appends "320201030000". The result is 0 after an acknowledged send, or the nonzero code
    ''' from the discard, the write or GetPacketResponse. Port 1 sends nothing and returns 0.
    ''' </summary>
    Public Function ProgramWriteStart(ByVal ID As Integer, ByVal ScriptNo As Integer, ByVal StepNo As Integer, ByVal DataNum As Integer, ByVal Port As Integer) As Integer

        Dim Packet As String = ""
        Dim RecvData(256) As Byte
        Dim Ret As Integer = 0

        Select Case Port
            Case 0
                CANHeaderSetting(ID, Packet, 6)
                ' Right(..., 2) keeps two hex digits, so values above 255 lose their upper digits.
                Packet = Packet + Hex(50) + Right("0" & Hex(ScriptNo), 2) + Right("0" & Hex(StepNo), 2) + Right("0" & Hex(DataNum), 2) + "0000" + vbCr

                Ret = EditorMain.CANPortDiscared()
                If Ret = 0 Then
                    Ret = EditorMain.CANPortWrite(Packet)
                    If Ret = 0 Then
                        Ret = EditorMain.GetPacketResponse()
                        ' Only &HD counts as an acknowledgement; any other response value is
                        ' returned to the caller unchanged.
                        If Ret = &HD Then
                            Ret = 0
                            ' With RespMd 1 the unit's reply frame is read and dropped. A positive
                            ' or zero byte count gives 0, and a negative count is returned.
                            ' SEED(ID - 1) requires ID of at least 1.
                            If EditorMain.CommonClass.SEED(ID - 1).BSet.RespMd = 1 Then
                                Ret = EditorMain.CANPortPacketRead(RecvData, 0, &H100)
                                If Ret > 0 Then ' レスポンス読み込みが成功した場合
                                    Ret = 0
                                End If
                            End If
                        End If
                    End If
                End If

            Case 1
        End Select

        Return Ret

    End Function

    ''' <summary>
    ''' Sends one script line: the trailing "00" of the prefix is replaced by the line number Lno,
    ''' followed by SendData(0) to SendData(5). The data is then F&lt;ID&gt;, Lno and six bytes,
    ''' eight bytes in all, matching the length digit for Len 6. SendData must hold at least six
    ''' elements. Results follow ProgramWriteStart, and with no As clause the return type is Object.
    ''' </summary>
    Public Function ProgramWrite(ByVal ID As Integer, ByVal Lno As Integer, ByVal SendData() As Byte, ByVal Port As Integer)

        Dim Packet As String = ""
        Dim RecvData(256) As Byte
        Dim len As Integer
        Dim Ret As Integer = 0

        Select Case Port
            Case 0
                CANHeaderSetting(ID, Packet, 6)
                len = Packet.Length
                ' len - 2 removes exactly the two "00" characters written by CANHeaderSetting.
                Packet = Packet.Substring(0, len - 2)
                Packet += EditorMain.ZeroPlus(Hex(Lno), 2)

                For i As Integer = 0 To 5
                    Packet += Right("0" & Hex(SendData(i)), 2)
                Next

                Packet += vbCr

                Ret = EditorMain.CANPortDiscared()
                If Ret = 0 Then
                    Threading.Thread.Sleep(5)
                    Ret = EditorMain.CANPortWrite(Packet)
                    If Ret = 0 Then
                        Ret = EditorMain.GetPacketResponse()
                        If Ret = &HD Then
                            Ret = 0
                            If EditorMain.CommonClass.SEED(ID - 1).BSet.RespMd = 1 Then
                                Ret = EditorMain.CANPortPacketRead(RecvData, 0, &H100)
                                If Ret > 0 Then ' レスポンス読み込みが成功した場合
                                    Ret = 0
                                End If
                            End If
                        End If
                    End If
                End If

            Case 1
        End Select

        Return Ret

    End Function

    ''' <summary>
    ''' Requests one line (command &amp;H30, count 01) and polls for the matching reply. The outer
    ''' loop resends up to OVER_LIMIT+1 times. The inner loop reads with Cnt = 1, 3, 5, ... and
    ''' leaves after the pass where Cnt exceeds 10, so each send gets at most six reads. A failed
    ''' write or a missing &amp;HD returns -1 at once. A match fills Command, Line and RecvData and
    ''' returns 12; otherwise the result is -1.
    ''' </summary>
    Public Function ProgramReadControl(ByVal ID As Integer, ByVal ProgramNum As Integer, ByVal StepNum As Integer, ByRef Command As Integer, ByRef RecvData() As Byte, ByRef Line As Integer)


        Dim Packet As String = ""
        Dim Ret As Integer


        Dim Len As Integer
        Dim Cnt As Integer
        Dim Spl As Integer

        Dim Buf(100) As Byte

        CANHeaderSetting(ID, Packet, 6)
        ' The request data is 30, ProgramNum, StepNum, 01, 00, 00, which is six bytes after the
        ' F<ID> 00 prefix.
        Packet += Hex(&H30) + Right("0" & Hex(ProgramNum), 2) + Right("0" & Hex(StepNum), 2) + "010000" + vbCr
        Dim Request As String = Packet

        ' データ送信
        EditorMain.CANPortDiscared()
        For i As Integer = 0 To EditorMain.OVER_LIMIT
            Ret = EditorMain.CANPortWrite(Request)
            If Ret <> 0 Then
                ProgramReadControl = -1
                Exit Function
            End If
            Ret = EditorMain.GetPacketResponse()
            If Ret <> &HD Then
                ProgramReadControl = -1
                Exit Function
            End If

            ' レスポンスの到着待ち
            System.Threading.Thread.Sleep(20)
            For Cnt = 1 To EditorMain.OVER_LIMIT + 1 Step 2
                Len = EditorMain.CANPortPacketRead(Buf, 0, 100)
                ' When nothing is read, Packet keeps older text, but a count of zero or less fails
                ' Len >= Spl + 21, so stale text is never parsed.
                If Len > 0 Then
                    Packet = System.Text.Encoding.ASCII.GetString(Buf, 0, Len)
                End If

                Spl = Packet.LastIndexOf("t")
                ' Offsets are taken from the last "t": the id is at Spl+1 to Spl+3, the length
                ' digit at Spl+4, the unit ID at Spl+5, the line at Spl+7 and Spl+8, and twelve
                ' payload characters at Spl+9 to Spl+20. A frame at Spl 0 therefore needs Len of
                ' at least 21.
                If Spl >= 0 And Len >= Spl + 21 Then
                    ' Only one hex character is compared with ID, so a reply can match only while
                    ' ID is below 16.
                    Dim Response As Integer = Convert.ToInt32(Packet.Substring(Spl + 5, 1), 16)
                    Line = Convert.ToInt32(Packet.Substring(Spl + 5 + 2, 2), 16)

                    If Response = ID And Line = StepNum Then

                        Command = Convert.ToInt32(Packet.Substring(Spl + 5 + 4, 2), 16)
                        ' Copies the ASCII codes of the twelve hex characters, not decoded bytes.
                        ' String and buffer offsets agree because ASCII decoding maps one byte to
                        ' one character. RecvData needs at least 12 elements, and Command is its
                        ' first two characters read as hex.
                        Array.Copy(Buf, Spl + 5 + 4, RecvData, 0, 12)
                        ProgramReadControl = 12
                        Exit Function
                    End If
                End If

                If Cnt > 10 Then
                    Exit For
                End If
            Next
        Next

        ProgramReadControl = -1

    End Function

    ''' <summary>
    ''' Sends command &amp;H34 (Hex(52)) with ProgramNum and four zero bytes. It returns 0 after
    ''' &amp;HD and a 20 ms wait, and -1 otherwise. Port is not used, and no reply frame is read
    ''' even when RespMd is 1.
    ''' </summary>
    Public Function ProgramEraseControl(ByVal ID As Integer, ByVal ProgramNum As Integer, ByVal Port As Integer)

        Dim Packet As String = ""
        Dim Ret As Integer = 0

        CANHeaderSetting(ID, Packet, 6)
        Packet = Packet + Right("0" & Hex(52), 2) + Right("0" & Hex(ProgramNum), 2) + "00000000" + vbCr
        EditorMain.CANPortDiscared()
        Ret = EditorMain.CANPortWrite(Packet)
        If Ret <> 0 Then
            ProgramEraseControl = -1
        Else
            Ret = EditorMain.GetPacketResponse()
            If Ret <> &HD Then
                ProgramEraseControl = -1
            Else
                System.Threading.Thread.Sleep(20)
                ProgramEraseControl = 0
            End If
        End If

    End Function

    ''' <summary>
    ''' The data after the prefix comes from CommonClass.ResistSequenceDataLine with code 95 and
    ''' argv holding ID, ProgramNo, "0" and empty strings. Mode, StepNum and Port are not used.
    ''' Failures are not reported, and IntCount is reset to 0 only after an acknowledged send.
    ''' </summary>
    Public Sub ProgramExecute(ByVal ID As Integer, ByVal ProgramNo As Integer, ByVal Mode As Integer, ByVal StepNum As Integer, ByVal Port As Byte)

        Dim Packet As String = ""
        Dim HexMargin As String

        '-------------------------------------
        Dim StepNo As Integer
        Dim RecvData(100) As Byte
        Dim PortRecvData(100) As Byte
        Dim argv(6) As String

        '------------------------------
        ' SEED-UNITのスクリプトを実行する
        CANHeaderSetting(ID, HexMargin, 6)

        ' argv(0) to argv(5) are cleared so the helper sees empty strings beyond the three filled
        ' entries.
        For StepNo = 0 To 5
            argv(StepNo) = ""
        Next
        argv(0) = ID.ToString
        argv(1) = ProgramNo.ToString
        argv(2) = "0"

        EditorMain.CommonClass.ResistSequenceDataLine(ID, Packet, 95, argv, 0)
        ' The CANHeaderSetting prefix held in HexMargin goes first, so the helper supplies only
        ' the command data.
        Packet = HexMargin + Packet + vbCr

        EditorMain.CANPortDiscared()
        If EditorMain.CANPortWrite(Packet) = 0 Then
            If EditorMain.GetPacketResponse() = &HD Then
                If EditorMain.CommonClass.SEED(ID - 1).BSet.RespMd = 1 Then
                    EditorMain.CANPortPacketRead(RecvData, 0, &H100)
                End If
                EditorMain.IntCount = 0
            End If
        End If
    End Sub

    'MemFlag = 0xXX:	D7:File(0)/mem(1)
    '		D6-D5-D4-D3-D2: 0（必ず）
    '		D1-D0: 00（必ず）
    Public Function ParameterChange(ByVal MemFlag As Integer, ByVal ID As Integer, ByVal Number As Byte, ByVal Data() As Byte, ByVal Len As Integer)
        ' Builds the frame without CANHeaderSetting, so RTC_Mode is ignored and there is no F<ID>
        ' prefix. The data is MemFlag, Number, Len and Data(0) to Data(Len - 1). Example: ID 1,
        ' MemFlag &H80, Number 5, Data {1, 2}, Len 2 gives "t30158005020102". The result is 0
        ' after &HD and -1 otherwise.
        Dim Packet As String
        Dim i As Integer

        If ID = 0 Then
            ' ID << 3 Or 0 is 0 for ID 0, producing the id "000".
            Packet = "t" + Right("00" & Hex(ID << 3 Or 0), 3)
        Else
            Packet = "t" + Hex(ID Or 3 << 8)
        End If

        ' Right(..., 1) keeps one hex digit of Len+3, so the length digit is exact only up to 15.
        ' Data must hold at least Len elements, and Len 0 sends just the three header bytes.
        Packet += Right(Hex(Len + 3), 1) + Right("0" & Hex(MemFlag), 2) + Right("0" & Hex(Number), 2) + Right("0" & Hex(Len), 2)

        For i = 0 To Len - 1
            Packet += Right("0" & Hex(Data(i)), 2)
        Next
        Packet += vbCr

        EditorMain.CANPortDiscared()

        If EditorMain.CANPortWrite(Packet) <> 0 Then
            Return -1
        Else
            If EditorMain.GetPacketResponse() <> &HD Then
                Return -1
            Else
                Return 0
            End If
        End If
    End Function

    ''' <summary>
    ''' Reads each line with its own ProgramReadControl request and stores the result in
    ''' SPDUndo(UndoDisp, Line - 1). The Data parameter is neither read nor written. Line numbers
    ''' are 1-based, so StartIndex must be at least 1.
    ''' </summary>
    Public Sub AllDataRead(ByVal ID As Integer, ByVal ScriptNo As Integer, ByRef Data(,,) As String, ByVal StartIndex As Integer, ByVal EndIndex As Integer)

        '-------------------------------------
        Dim StepNo As Integer
        Dim RecvData(100) As Byte
        Dim Packet As String

        Dim Line As Integer
        Dim Repeat As Integer
        Dim RepeatNum As Integer
        Dim Response As Integer

        '-------------------------------------
        Dim DateTfrom As DateTime = DateTime.Now
        Dim Rslt As DialogResult

        '正式版で表示をなくすとDispFixedID.Text =""がエラーになるため表示だけ行う
        EditorMain.StatusStrip.Text = DateTfrom.ToString
        ' More than one pass happens only in debug mode with the repeat box checked; the pass
        ' count comes from nudReadRpeatCount.
        If (EditorMain.Debug_Mode) And (EditorMain.cbxReadRepeat.Checked) Then
            RepeatNum = CInt(EditorMain.nudReadRpeatCount.Value)
        Else
            RepeatNum = 1
        End If

        For Repeat = 1 To RepeatNum
            If EditorMain.Debug_Mode Then
                EditorMain.tbxRedRepeatCount.Text = Repeat.ToString
            End If

            EditorMain.pbScript.Maximum = EndIndex
            EditorMain.pbScript.Value = 0
            EditorMain.pbScript.Visible = True

            For StepNo = StartIndex To EndIndex
                EditorMain.pbScript.Value = StepNo

                ' Only empty slots are read, unless ScrptReadFlag forces every line to be read
                ' again.
                If (EditorMain.SPDUndo(EditorMain.UndoDisp, StepNo - 1) = vbNullString) Or EditorMain.ScrptReadFlag Then
                    'エラーの場合は0バイトで終了
                    If CInt(ProgramReadControl(ID, ScriptNo, StepNo, Response, RecvData, Line)) > 0 Then 'プログラム番号が存在する場合
                        ' The slot comes from the line reported in the reply, which
                        ' ProgramReadControl has already matched against StepNo.
                        EditorMain.SPDUndo(EditorMain.UndoDisp, Line - 1) = vbNullString

                        Packet = System.Text.Encoding.ASCII.GetString(RecvData, 0, 12)  '12バイトまで有効
                        EditorMain.SPDUndo(EditorMain.UndoDisp, Line - 1) = Packet
                        '------------------------------------------------------------------------
                        'FF??FF??FF??は無視する
                        If EditorMain.SPDUndo(EditorMain.UndoDisp, Line - 1).Substring(0, 2).Equals("FF") Then
                            EditorMain.SPDUndo(EditorMain.UndoDisp, Line - 1) = "000000000000"
                        End If
                    Else
                        ' Yes moves on to the next line. No leaves this pass, but the repeat check
                        ' below still decides whether another pass runs.
                        Rslt = EditorMain.MessageBx(String.Format(EditorMain.ERR_MSG_SCRIPT_READ_N_LINE, StepNo.ToString) + vbCrLf + EditorMain.CNF_MSG_CONTINUE, EditorMain.TTL_SCRP_READ, MessageBoxButtons.YesNo, MessageBoxIcon.Error)  'スクリプトの %sh行目の読み込みに失敗しました。継続しますか？
                        If Rslt = DialogResult.No Then
                            Exit For
                        End If
                    End If
                End If
            Next

            ' 繰返しリードの表示保持用にクリアーしない
            If EditorMain.cbxReadRepeat.Checked = False Then
                Exit For
            End If

        Next

        ' Shows the start time, the end time and the elapsed h:m:s.ms in tssCANStatus.
        If EditorMain.Debug_Mode Then
            '-------------------------
            Dim DateTto As DateTime = DateTime.Now
            Dim span As TimeSpan = DateTto.Subtract(DateTfrom)

            '正式版で表示をなくすとDispFixedID.Text =""がエラーになるため表示だけ行う
            EditorMain.tssCANStatus.Text = DateTfrom.ToString + "." + EditorMain.ZeroPlus((DateTfrom.Millisecond Mod 1000).ToString, 3) + "->" +
                                     DateTto.ToString + "." + EditorMain.ZeroPlus((DateTto.Millisecond Mod 1000).ToString, 3) + "  (" +
                                     EditorMain.ZeroPlus(span.Hours.ToString, 2) + ":" +
                                     EditorMain.ZeroPlus(span.Minutes.ToString, 2) + ":" +
                                     EditorMain.ZeroPlus(span.Seconds.ToString, 2) + "." +
                                     EditorMain.ZeroPlus(span.Milliseconds.ToString, 3) + ")"
        End If
        EditorMain.pbScript.Visible = False
    End Sub

    ''' <summary>
    ''' Sends one block request for all lines from StartStep to EndStep, then expects one reply
    ''' frame per line and stores each 12-character payload in Data(Line - 1). Replies that skip
    ''' ahead or arrive out of order are handled by zero-filling slots and moving StepNo. A read
    ''' timeout ends the block.
    ''' </summary>
    Public Sub AllDataReadCont(ByVal ID As Integer, ByVal ScriptNo As Integer, ByRef Data() As String, ByVal StartStep As Integer, ByVal EndStep As Integer)

        '-------------------------------------
        Dim StepNo As Integer
        Dim RecvData(100) As Byte
        Dim Packet As String
        Dim Line As Integer
        Dim Repeat As Integer
        Dim RepeatNum As Integer
        Dim Response As Integer
        Dim DataArg(6) As String
        Dim Ret As Integer

        '-------------------------------------
        Dim DateTfrom As DateTime = DateTime.Now

        Dim Len As Integer
        Dim Spl As Integer
        Dim Rslt As DialogResult
        Dim StrHex As String
        Dim stem As Double

        '正式版で表示をなくすとDispFixedID.Text =""がエラーになるため表示だけ行う
        EditorMain.StatusStrip.Text = DateTfrom.ToString
        If (EditorMain.Debug_Mode) And (EditorMain.cbxReadRepeat.Checked) Then
            RepeatNum = CInt(EditorMain.nudReadRpeatCount.Value)
        Else
            RepeatNum = 1
        End If

        For Repeat = 1 To RepeatNum
            If EditorMain.Debug_Mode Then
                EditorMain.tbxRedRepeatCount.Text = Repeat.ToString
            End If

            'パケットData（"t"を含む）を作成する
            '先にLenを算出する
            Len = EndStep - StartStep + 1
            For StepNo = 0 To 5
                DataArg(StepNo) = ""
            Next
            DataArg(0) = ScriptNo.ToString
            DataArg(1) = StartStep.ToString
            DataArg(2) = Len.ToString

            ' Code &H30 with DataArg holding ScriptNo, StartStep and the count forms the request
            ' data; the prefix is added at 385.
            EditorMain.CommonClass.ResistSequenceDataLine(ID, Packet, &H30, DataArg, 0)   '開始StepNo, 長さ指定, データ(比較用)

            CANHeaderSetting(ID, StrHex, 6)
            Packet = StrHex + Packet + vbCr

            '-----------------------------------------------------------------------------------------
            EditorMain.CANPortDiscared()
            Ret = EditorMain.CANPortWrite(Packet)
            ' These exits happen before the progress bar and the TIME_OVER swap, so there is
            ' nothing to undo, but the debug timing is not shown either.
            If Ret <> 0 Then
                Exit Sub
            End If

            Ret = EditorMain.GetPacketResponse()
            If Ret <> &HD Then
                Exit Sub
            End If
            EditorMain.pbScript.Maximum = EndStep
            EditorMain.pbScript.Value = 0
            EditorMain.pbScript.Visible = True

            ' TIME_OVER is raised to BLOCK_READ_TIME_OVER for the block. Every Exit For in the
            ' step loop reaches the restore at 533, and GoTo while_end stays inside the loop.
            stem = EditorMain.TIME_OVER
            EditorMain.TIME_OVER = EditorMain.BLOCK_READ_TIME_OVER

            For StepNo = StartStep To EndStep
                ' レスポンスの到着待ち
while_end:
                ' A read of zero or fewer bytes is a timeout. Every path except the interactive
                ' debug retry stores the count in Ret, shows ERR_MSG_SCRIPT_READ_TIMEOUT and ends
                ' the block.
                Len = EditorMain.CANPortPacketRead(RecvData, 0, &H64)
                If Len > 0 Then
                    Packet = System.Text.Encoding.ASCII.GetString(RecvData, 0, Len)
                    Ret = 0
                Else
                    If Len > 0 Then
                        GoTo while_end
                    End If

                    If EditorMain.Debug_Mode = 0 Then
                        Ret = Len
                        EditorMain.StatusDisplay(String.Format(EditorMain.ERR_MSG_SCRIPT_READ_TIMEOUT, ID))
                        Exit For
                    ElseIf (EditorMain.Debug_Mode = 1) And (EditorMain.cbxReadRepeat.Checked = False) Then
                        Ret = Len
                        EditorMain.StatusDisplay(String.Format(EditorMain.ERR_MSG_SCRIPT_READ_TIMEOUT, ID))
                        Exit For
                    ElseIf (EditorMain.Debug_Mode = 1) And (EditorMain.cbxReadRepeat.Checked) Then
                        ' The answer is appended to CANPortWrite.txt in CurrentFolder using the
                        ' system default encoding. Yes jumps back to read again for the same
                        ' StepNo.
                        Rslt = EditorMain.MessageBx("リトライ・テスト。もう一度待ちますか(Y/N)?", "リードリトライ", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
                        Dim CanStr As String
                        Dim TS As DateTime = DateTime.Now
                        CanStr = TS.ToString + " : リトライ・テスト。もう一度待ちますか(Y/N)?"

                        If Rslt = DialogResult.Yes Then
                            CanStr = CanStr & " Yes" & vbCrLf
                        Else
                            CanStr = CanStr & " No" & vbCrLf
                        End If

                        Dim fw As New System.IO.StreamWriter(EditorMain.CurrentFolder + "\CANPortWrite.txt", True, System.Text.Encoding.Default)
                        fw.WriteLine(CanStr)
                        fw.Close()

                        If Rslt = DialogResult.No Then
                            Ret = Len
                            EditorMain.StatusDisplay(String.Format(EditorMain.ERR_MSG_SCRIPT_READ_TIMEOUT, ID))
                            Exit For
                        Else
                            GoTo while_end
                        End If
                    Else
                        Ret = Len
                        EditorMain.StatusDisplay(String.Format(EditorMain.ERR_MSG_SCRIPT_READ_TIMEOUT, ID))
                        Exit For
                    End If
                End If

                ' Uses the same layout as ProgramReadControl: the unit ID at Spl+5, the line at
                ' Spl+7, and twelve payload characters at Spl+9. The payload is kept as text here.
                Spl = Packet.LastIndexOf("t")
                If Spl >= 0 And Len >= Spl + 21 Then
                    Response = Convert.ToInt32(Packet.Substring(Spl + 5, 1), 16)
                    Line = Convert.ToInt32(Packet.Substring(Spl + 5 + 2, 2), 16)
                    ' A frame that is too short or carries another unit ID stores nothing, and the
                    ' loop moves on to the next StepNo.
                    If Response = ID And Line = StepNo Then
                        StrHex = Packet.Substring(Spl + 5 + 4, 12)
                        Data(Line - 1) = StrHex
                        '------------------------------------------------------------------------
                        'FF??FF??FF??は無視する -> to預かり
                        If Data(Line - 1).Substring(0, 2).Equals("FF") Then
                            Data(Line - 1) = "000000000000"
                        End If
                    ElseIf Response = ID And Line <> StepNo Then
                        StrHex = Packet.Substring(Spl + 5 + 4, 12)
                        If Line - StepNo > 1 Then
                            For cnt As Integer = StepNo To Line - 1
                                ' Zero-filling stops once the index passes MaxLineNo(ID - 1).
                                If cnt > EditorMain.DefineClass.MaxLineNo(ID - 1) Then
                                    Exit For
                                End If
                                Data(cnt - 1) = "000000000000"
                            Next

                            Data(Line - 1) = StrHex
                            '------------------------------------------------------------------------
                            'FF??FF??FF??は無視する -> to預かり
                            If Data(Line - 1).Substring(0, 2).Equals("FF") Then
                                Data(Line - 1) = "000000000000"
                            End If
                            EditorMain.MessageBx(String.Format(EditorMain.ERR_MSG_SCRP_MULTI_LINE_READ, ID, ScriptNo, StepNo, Line - 1), EditorMain.TTL_SCRIPT_READ, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            'ID : %dh スクリプト : %dh 行 : %dh よりサブユニットのスクリプト情報を正しく読み込めていません。スクリプト情報を正しく取得するには、行 : %dh　までを取得し再度セーブしてください。(読み込んだスクリプトは全て無効になりました。）
                            If EditorMain.Debug_Mode Then
                                Dim CanStr As String
                                Dim TS As DateTime = DateTime.Now
                                CanStr = TS.ToString + " " + EditorMain.ZeroPlus((TS.Millisecond Mod 1000).ToString, 3) + " : " + String.Format(EditorMain.ERR_MSG_SCRP_MULTI_LINE_READ, ID, ScriptNo, StepNo, Line - 1)

                                Dim fw As New System.IO.StreamWriter(EditorMain.CurrentFolder + "\CANPortWrite.txt", True, System.Text.Encoding.Default)
                                'ファイルに書き込む
                                fw.WriteLine(CanStr)
                                '閉じる
                                fw.Close()
                            End If
                            StepNo = Line
                        Else
                            ' This branch covers a reply one line ahead or behind. A Line within 1
                            ' to EndStep is stored and StepNo jumps to it. The line-read warning
                            ' is then shown and slot StepNo - 1 is set to zeros.
                            If (Line > 0) And (Line <= EndStep) Then
                                Data(Line - 1) = StrHex
                                '------------------------------------------------------------------------
                                'FF??FF??FF??は無視する -> to預かり
                                If Data(Line - 1).Substring(0, 2).Equals("FF") Then
                                    Data(Line - 1) = "000000000000"
                                End If
                                StepNo = Line
                            End If
                            'ID : %1h  スクリプト : %2d 行 %3d の情報を正しく読み込めませんでした。連続して失敗した場合は、スクリプトが壊れている可能性があります。
                            EditorMain.MessageBx(String.Format(EditorMain.ERR_MSG_SCRP_LINE_READ, ID, ScriptNo, StepNo), EditorMain.TTL_SCRIPT_READ, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Data(StepNo - 1) = "000000000000"
                            If EditorMain.Debug_Mode Then
                                Dim CanStr As String
                                Dim TS As DateTime = DateTime.Now
                                CanStr = TS.ToString + " " + EditorMain.ZeroPlus((TS.Millisecond Mod 1000).ToString, 3) + " : " + String.Format(EditorMain.ERR_MSG_SCRP_LINE_READ, ID, ScriptNo, StepNo)

                                Dim fw As New System.IO.StreamWriter(EditorMain.CurrentFolder + "\CANPortWrite.txt", True, System.Text.Encoding.Default)
                                'ファイルに書き込む
                                fw.WriteLine(CanStr)
                                '閉じる
                                fw.Close()
                            End If
                        End If

                        ' Moves StepNo to a reported line that is ahead and below MaxLineNo. A
                        ' Line beyond EndStep therefore ends the loop.
                        If (Line < EditorMain.DefineClass.MaxLineNo(ID - 1)) And Line > StepNo Then
                            StepNo = Line
                        End If
                    End If

                End If

                ' The bar's Maximum is EndStep, and its Value follows StepNo even after jumps.
                EditorMain.pbScript.Value = StepNo
            Next

            EditorMain.TIME_OVER = stem

            ' 繰返しリードの表示保持用にクリアーしない
            If EditorMain.cbxReadRepeat.Checked = False Then
                Exit For
            End If

            ' Ret is 0 after a successful last read. A negative read count stored on timeout is
            ' nonzero and stops further passes. A zero count leaves Ret at 0.
            If Ret Then
                Exit For
            End If

        Next

        If EditorMain.Debug_Mode Then
            '-------------------------------------------------------------------------------------------------
            Dim DateTto As DateTime = DateTime.Now
            Dim span As TimeSpan = DateTto.Subtract(DateTfrom)

            '正式版で表示をなくすとDispFixedID.Text =""がエラーになるため表示だけ行う
            EditorMain.tssCANStatus.Text = DateTfrom.ToString + "." + EditorMain.ZeroPlus((DateTfrom.Millisecond Mod 1000).ToString, 3) + "->" +
                                     DateTto.ToString + "." + EditorMain.ZeroPlus((DateTto.Millisecond Mod 1000).ToString, 3) + "  (" +
                                     EditorMain.ZeroPlus(span.Hours.ToString, 2) + ":" +
                                     EditorMain.ZeroPlus(span.Minutes.ToString, 2) + ":" +
                                     EditorMain.ZeroPlus(span.Seconds.ToString, 2) + "." +
                                     EditorMain.ZeroPlus(span.Milliseconds.ToString, 3) + ")"
        End If
        EditorMain.pbScript.Visible = False

    End Sub

    Public Sub AllDataWrite(ByVal ID As Integer, ByVal ScriptNo As Integer, ByVal StartIndex As Integer, ByVal StepNum As Integer, ByVal Data(,,) As String, ByVal Port As Integer)

        '-------------------------------------
        Dim StepNo As Integer
        Dim RecvData(100) As Byte
        Dim HexMargin(10) As Byte
        Dim Cnt As Integer = 0

        For StepNo = StartIndex To StartIndex + StepNum
            If Data(ID - 1, ScriptNo - 1, StepNo - 1) <> vbNullString Then
                Cnt += 1
            End If
        Next

        If Cnt > EditorMain.DefineClass.MaxLineNo(ID - 1) - 1 Then
            Cnt = EditorMain.DefineClass.MaxLineNo(ID - 1) - 1
        End If

        EditorMain.pbScript.Maximum = StartIndex + Cnt - 1 '概算で表示
        EditorMain.pbScript.Value = 0
        EditorMain.pbScript.Visible = True

        ' With SEEDPC_Mode 0, one start frame announces all Cnt lines before they are sent.
        ' Otherwise each line gets its own start frame with count 1.
        If EditorMain.SEEDPC_Mode = 0 Then
            ProgramWriteStart(ID, ScriptNo, StartIndex, Cnt, Port)

            For StepNo = StartIndex To StartIndex + Cnt - 1
                EditorMain.pbScript.Value = StepNo

                ' Empty slots and slots starting with "FF" become twelve zeros inside SPDUndo
                ' itself, so writing changes the buffer.
                If EditorMain.SPDUndo(EditorMain.UndoDisp, StepNo - 1) <> vbNullString Then
                    '------------------------------------------------------------------------
                    'FF??FF??FF??は無視する　取得側で対処
                    If EditorMain.SPDUndo(EditorMain.UndoDisp, StepNo - 1).Substring(0, 2).Equals("FF") Then
                        '------------------------------------------------------------------------
                        EditorMain.SPDUndo(EditorMain.UndoDisp, StepNo - 1) = "000000000000"
                    End If
                Else
                    EditorMain.SPDUndo(EditorMain.UndoDisp, StepNo - 1) = "000000000000"
                End If

                ' The 12-character line is converted into HexMargin with arguments 6 and 0, and
                ' ProgramWrite then sends HexMargin(0) to HexMargin(5).
                EditorMain.CommonClass.HexStringToOctBinaryArrayChange(EditorMain.SPDUndo(EditorMain.UndoDisp, StepNo - 1), HexMargin, 6, 0)
                ProgramWrite(ID, StepNo, HexMargin, Port)
            Next
        Else
            For StepNo = StartIndex To StartIndex + Cnt - 1
                ProgramWriteStart(ID, ScriptNo, StepNo, 1, Port)
                EditorMain.pbScript.Value = StepNo
                If EditorMain.SPDUndo(EditorMain.UndoDisp, StepNo - 1) <> vbNullString Then
                    '------------------------------------------------------------------------
                    'FF??FF??FF??は無視する　取得側で対処
                    If EditorMain.SPDUndo(EditorMain.UndoDisp, StepNo - 1).Substring(0, 2).Equals("FF") Then
                        EditorMain.SPDUndo(EditorMain.UndoDisp, StepNo - 1) = "000000000000"
                    End If
                Else
                    EditorMain.SPDUndo(EditorMain.UndoDisp, StepNo - 1) = "000000000000"
                End If
                EditorMain.CommonClass.HexStringToOctBinaryArrayChange(EditorMain.SPDUndo(EditorMain.UndoDisp, StepNo - 1), HexMargin, 6, 0)
                ProgramWrite(ID, StepNo, HexMargin, Port)
            Next
        End If
        EditorMain.pbScript.Visible = False
        ScriptROMWrite(EditorMain.DispFixedID)
    End Sub

    ''' <summary>
    ''' Counts and sources lines the same way as AllDataWrite. Each line gets its own start and
    ''' write with retries, the loop stops at the first failed line, and RespMd is switched to 1 for
    ''' the transfer.
    ''' </summary>
    Public Sub AllDataSend(ByVal ID As Integer, ByVal ScriptNo As Integer, ByVal StartIndex As Integer, ByVal StepNum As Integer, ByVal Data(,,) As String, ByVal Port As Integer)

        '------------------------------------------------------------------------------------------
        Dim StepNo As Integer
        Dim retry As Integer
        Dim RecvData(100) As Byte
        Dim Cnt As Integer = 0
        Dim rtn As Integer
        Dim savescript As Integer

        For StepNo = StartIndex To StartIndex + StepNum
            If Data(ID - 1, ScriptNo - 1, StepNo - 1) <> vbNullString Then
                Cnt += 1
            End If
        Next

        If Cnt > EditorMain.DefineClass.MaxLineNo(ID - 1) - 1 Then
            Cnt = EditorMain.DefineClass.MaxLineNo(ID - 1) - 1
        End If
        '------------------------------------------------------------------------------------------
        rtn = 0

        ' SendRespMode addresses DispFixedID and updates that unit's RespMd. This save and the
        ' comparison at 701 track the change only when ID equals DispFixedID.
        savescript = EditorMain.CommonClass.SEED(ID - 1).BSet.RespMd
        If savescript = 0 Then
            rtn = SendRespMode(1)
        End If

        If rtn = 0 Then

            EditorMain.pbScript.Maximum = StartIndex + Cnt - 1
            EditorMain.pbScript.Value = 0
            EditorMain.pbScript.Visible = True

            For StepNo = StartIndex To StartIndex + Cnt - 1
                Dim HexMargin(10) As Byte

                EditorMain.pbScript.Value = StepNo
                ' Up to RETRY_COUNT + 1 attempts are made. A result of 0 succeeds, -1 ends the
                ' retries, and any other code is tried again.
                For retry = 0 To EditorMain.RETRY_COUNT
                    rtn = ProgramWriteStart(ID, ScriptNo, StepNo, 1, Port)
                    If (rtn = 0) Or (rtn = -1) Then
                        Exit For
                    End If
                Next

                If rtn = 0 Then

                    For retry = 0 To EditorMain.RETRY_COUNT
                        ' An empty slot sends nothing, and rtn stays 0 from the start frame, so
                        ' the line counts as written.
                        If EditorMain.SPDUndo(EditorMain.UndoDisp, StepNo - 1) <> vbNullString Then
                            If EditorMain.SPDUndo(EditorMain.UndoDisp, StepNo - 1).Substring(0, 2).Equals("FF") Then
                                EditorMain.SPDUndo(EditorMain.UndoDisp, StepNo - 1) = "000000000000"
                            End If

                            EditorMain.CommonClass.HexStringToOctBinaryArrayChange(EditorMain.SPDUndo(EditorMain.UndoDisp, StepNo - 1), HexMargin, 6, 0)
                            rtn = ProgramWrite(ID, StepNo, HexMargin, Port)
                            If (rtn = 0) Or (rtn = -1) Then
                                Exit For
                            End If
                        End If
                    Next

                    ' The failure message reports StepNo, and no further lines are sent.
                    If rtn <> 0 Then
                        EditorMain.StatusDisplay(String.Format(EditorMain.ERR_MSG_SCRIPT_READ_N_LINE_WRITE_N_LINE, StepNo.ToString))
                        'ID : %dh サブユニットのスクリプトの %sh行目を読み込み、%2d行目に書き込もうとしましたが、失敗しました。
                        Exit For
                    End If

                Else
                    EditorMain.StatusDisplay(String.Format(EditorMain.ERR_MSG_SCRIPT_READ_N_LINE_WRITE_N_LINE, StepNo.ToString))
                    'ID : %dh サブユニットのスクリプトの %sh行目を読み込み、%2d行目に書き込もうとしましたが、失敗しました。
                    Exit For
                End If
            Next

            EditorMain.pbScript.Visible = False

            ' The ROM write and the mode restore happen only when the mode was switched and the
            ' last line succeeded. If RespMd was already 1, no ScriptROMWrite is sent here.
            If (savescript <> EditorMain.CommonClass.SEED(ID - 1).BSet.RespMd) And (rtn = 0) Then
                ScriptROMWrite(EditorMain.DispFixedID)
                SendRespMode(savescript)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends command &amp;H16 (Hex(22)), the mode byte and four zero bytes to DispFixedID; mode 1
    ''' gives "160100000000". The result is 0 on &amp;HD, and the mode is then recorded in SEED. It
    ''' is -1 on &amp;H7 and -2 on any other response. A failed write returns its own code. Unlike
    ''' the other senders, the port is not discarded first.
    ''' </summary>
    Public Function SendRespMode(mode As Integer) As Integer
        Dim RecvData(256) As Byte
        Dim ModeTx As String
        Dim Packet As String
        Dim rtn As Integer

        ModeTx = EditorMain.ZeroPlus(Hex(mode), 2) + "00000000"
        EditorMain.ScriptClass.CANHeaderSetting(EditorMain.DispFixedID, Packet, 6)
        Packet = Packet + Hex(22) + ModeTx + vbCr
        rtn = EditorMain.CANPortWrite(Packet)
        If rtn = 0 Then
            rtn = EditorMain.GetPacketResponse()
            If rtn = &HD Then
                rtn = 0
                EditorMain.CommonClass.SEED(EditorMain.DispFixedID - 1).BSet.RespMd = mode
            ElseIf rtn = &H7 Then
                rtn = -1
            Else
                rtn = -2
            End If
        End If
        Return rtn
    End Function

    ''' <summary>
    ''' Sends command &amp;H3F (Hex(63)) followed by five zero bytes to the unit id. &amp;H7 maps to
    ''' -1 and &amp;H0 to -2. On &amp;HD with RespMd 1, the reply frame is read and dropped, and a
    ''' positive or zero byte count gives 0.
    ''' </summary>
    Public Function ScriptROMWrite(ByVal id As Integer) As Integer
        Dim SendData(256) As Byte
        Dim i As Integer
        Dim Str As String
        Dim Packet As String
        Dim Ret As Integer
        Dim DataArg(6) As String

        For i = 0 To 5
            DataArg(i) = ""
        Next

        EditorMain.ScriptClass.CANHeaderSetting(id, Packet, 6)
        Str = Packet + EditorMain.ZeroPlus(Hex(63), 2) + "0000000000" + vbCr

        Ret = EditorMain.CANPortDiscared()
        If Ret = 0 Then
            Ret = EditorMain.CANPortWrite(Str)
            If Ret = 0 Then
                Ret = EditorMain.GetPacketResponse()
                If Ret = &HD Then
                    If EditorMain.CommonClass.SEED(id - 1).BSet.RespMd = 1 Then
                        Ret = EditorMain.CANPortPacketRead(SendData, 0, &H100)
                        If Ret > 0 Then ' レスポンス読み込みが成功した場合
                            Ret = 0
                        End If
                    End If
                ElseIf Ret = &H7 Then
                    Ret = -1
                ElseIf Ret = &H0 Then
                    Ret = -2
                End If
            End If
        End If
        Return Ret

    End Function

    ''' <summary>
    ''' Scans OrgData as a state machine, stopping at a zero byte or after Length bytes. Status 0
    ''' seeks "t", 1 checks the length digit, 2 skips a character, 3 matches the unit ID, 4 takes
    ''' the data length, and 5 copies the payload. Ret is -1 while a frame is partly parsed and 0
    ''' when idle or complete.
    ''' </summary>
    Public Function CanPacketAnalysis(ByVal ID As Byte, ByRef OrgData() As Byte, ByRef RecvData() As Byte, ByVal RecvOffset As Integer, ByRef Command As Integer, ByVal CommandOffset As Integer, ByRef Length As Integer) As Integer

        Dim i, j As Integer
        Dim Status As Integer
        Dim StartPos As Integer
        Dim Len As Integer
        Dim EmbOfs As Integer
        Dim Ret As Integer

        Try
            Ret = 0
            Status = 0
            EmbOfs = 0
            For i = 0 To Length - 1
                ' エンドマーク処理
                If OrgData(i) = 0 Then
                    Exit For
                End If
                Select Case Status
                    Case 0
                        Ret = 0
                        If OrgData(i) = &H74 Then
                            Status += 1     ' "t"mark がヒットした場合
                        End If

                    Case 1
                        Ret = -1
                        ' Val turns a single digit character into its value, and a non-digit gives
                        ' 0. The digit passes if any of its low three bits is set, so "0" and "8"
                        ' return to the search.
                        Dim LenBinary As Integer = Val(Chr(OrgData(i)))
                        If ((LenBinary And &H3) Or (LenBinary And &H4)) Then
                            Status += 1     ' ヘッダの長さが2,3バイトOK
                        Else
                            Status -= 1     ' 長さが異常　一つ前に戻る
                        End If

                    Case 2
                        Ret = -1
                        Status += 1        ' ログサイズはここでは使用しない

                    Case 3
                        Ret = -1
                        ' Entered at the third character after "t", so i + 2 and i + 3 are the
                        ' fifth and sixth characters after it. The sixth must be "F" and the fifth
                        ' must equal ID. A non-"F" ends with Ret 0, while "F" with another ID
                        ' stays in this state and tests the next position.
                        If Convert.ToInt32(System.Text.Encoding.ASCII.GetString(OrgData, i + 3, 1), 16) = 15 Then
                            If Convert.ToInt32(System.Text.Encoding.ASCII.GetString(OrgData, i + 2, 1), 16) = ID Then
                                Status += 1
                            End If
                        Else
                            Ret = 0
                            Exit For
                        End If

                    Case 4
                        Ret = -1
                        ' The length digit is the byte count, and the payload starts at the next
                        ' character, StartPos.
                        Len = Val(Chr(OrgData(i)))
                        Status += 1
                        StartPos = i + 1

                    Case 5
                        Ret = -1
                        ' On the first payload character with CommandOffset above 0, Command is
                        ' read from the two characters CommandOffset bytes ahead. EmbOfs then
                        ' shifts every copied character past them.
                        If CommandOffset > 0 And EmbOfs = 0 Then
                            Command = Val("&H" & Chr(OrgData(i + CommandOffset * 2)) & Chr(OrgData(i + CommandOffset * 2 + 1)))
                            EmbOfs = CommandOffset * 2

                        End If
                        If OrgData(i) = &H74 Then   ' 次のパケット開始を意味する"t"mark
                            Exit For    ' 有効文字はここまでなので強制終了処理
                        Else
                            RecvData(i - StartPos + RecvOffset) = OrgData(i + EmbOfs)

                            ' Example: Len 8 and CommandOffset 2. Command comes from characters 4
                            ' and 5 past StartPos, twelve characters are copied starting there,
                            ' and the frame completes when i - StartPos reaches 11.
                            If i - StartPos >= Len * 2 - 1 - CommandOffset * 2 Then      ' ペイロードに対して１文字のオーバーランがある
                                Ret = 0
                                Status = 0
                                EmbOfs = Len * 2
                                ' Moves the bytes after this frame to the start of OrgData, so the
                                ' next call begins at the following frame; the end of the buffer
                                ' is not cleared.
                                For j = 0 To OrgData.Length - EmbOfs - StartPos - 1
                                    OrgData(j) = OrgData(StartPos + EmbOfs + j)
                                Next
                                Exit For
                            End If
                        End If

                End Select
            Next

        Catch ex As Exception
            ' Any exception, such as a non-hex character or an index past an array, ends parsing
            ' with Ret at its current value.
            ex.ToString()
        End Try
        ' On completion Length is Len*2 - CommandOffset*2, the number of characters copied; 12 in
        ' the example above.
        Length = EmbOfs - CommandOffset * 2
        Return Ret

    End Function
End Class
