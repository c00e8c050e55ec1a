' Receives bytes from the CAN interface's serial port into a ring buffer, frames them into CR- or
' BEL-terminated lines, and builds the command/response exchanges and status displays on top of
' that. CR_Buffer is shared state: CR_SetPointer is where the next received byte is written,
' CR_GetPointer is where the next one is read, and CR_Counter is how many bytes lie between them,
' all wrapping modulo CR_BF_SIZE. CANPortPoll runs the receive handler, and CANPortGetToCR uses it
' to wait for a whole line, which it then pulls out through GetRingBuff. GetResponse,
' GetPacketResponse and CANPortPacketRead sort those lines into interface replies and 't' packets.
' GetInfoData sends a query and matches the reply, and the state and position readers use it to
' fill the per-ID tables that the display routines paint. The connect sequence must run before any
' query, because CheckConnectID and the readers depend on COMEnable, CANEnable and TIME_OVER.
Partial Public Class EditorMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Removes the newest D_Counter bytes by moving the write pointer back, leaving CR_GetPointer
    ''' alone. For example, with CR_BF_SIZE 100, CR_SetPointer 3 and D_Counter 5, the pointer wraps
    ''' to 100 - (5 - 3) = 98. CR_Counter drops by 5.
    ''' </summary>
    Public Function DiscardOnePacket(D_Counter) As Object

        Dim D_I As Integer
        Dim D_Count_W As Integer
        Dim D_Get_Ptr_W As Integer

        Dim D_Buf() As Byte
        Dim D_SetPtr As Integer
        Dim D_Ptr As Integer


        ' In debug mode the counter and read pointer are captured before anything changes, so the
        ' log shows the state as it was before the discard.
        If Debug_Mode <> 0 Then
            D_Count_W = CR_Counter
            D_Get_Ptr_W = CR_GetPointer
            ' These three cases compute (CR_SetPointer - D_Counter) modulo CR_BF_SIZE without
            ' producing a negative index.
            If CR_SetPointer = D_Counter Then
                D_SetPtr = 0
            ElseIf CR_SetPointer < D_Counter Then
                D_SetPtr = CR_BF_SIZE - (D_Counter - CR_SetPointer)
            ElseIf CR_SetPointer > D_Counter Then
                D_SetPtr = CR_SetPointer - D_Counter
            End If
            D_Ptr = D_SetPtr
            ' ReDim Preserve on the still-empty array simply allocates D_Counter bytes.
            ReDim Preserve D_Buf(CInt(D_Counter) - 1)
            ' Copies the discarded bytes starting at the rewound position, wrapping past the end
            ' of the buffer with Mod.
            For D_I = 0 To D_Counter - 1
                D_Buf(D_I) = CR_Buffer(D_Ptr)
                D_Ptr = (D_Ptr + 1) Mod CR_BF_SIZE
            Next
            DebugPacketLog(D_Buf, D_Counter, D_Get_Ptr_W, D_Count_W)

            ' The write pointer is moved only after the copy, so the copy reads the region that is
            ' about to be discarded.
            CR_SetPointer = D_SetPtr

        Else
            If CR_SetPointer = D_Counter Then
                CR_SetPointer = 0
            ElseIf CR_SetPointer < D_Counter Then
                CR_SetPointer = CR_BF_SIZE - (D_Counter - CR_SetPointer)
            ElseIf CR_SetPointer > D_Counter Then
                CR_SetPointer = CR_SetPointer - D_Counter
            End If
        End If

        ' Both branches lower the count by the same amount, which keeps CR_Counter consistent with
        ' the pointer distance.
        CR_Counter = CR_Counter - D_Counter
    End Function

    Public Sub DebugPacketLog(ByVal rData() As Byte, ByVal count As Integer, ByVal t_Point As Integer, ByVal t_Count As Integer)


    End Sub

    Public Sub RingCountMaxDisp(ByVal cnt As Integer)
        lblRingBuffer.Text = cnt.ToString
    End Sub

    ''' <summary>
    ''' Stops monitoring and reports a communication error. The report combines the last command
    ''' sent, the caller's message, and a dump of the first p_Counter bytes of p_ComBuf in hex and
    ''' ASCII, followed by the code. For bytes 0x74 0x0D with code 5, tSt becomes "[74 0D  t.](05)".
    ''' </summary>
    Public Sub ErrCodeStatusDisplay(ByVal code As Byte, ByVal Mes As String)
        Dim ldx As Integer
        Dim rBuf As String
        Dim cBuf As String
        Dim tSt As String
        Dim wrkDt As String
        Dim msSt As String
        Dim SWR As System.IO.StreamWriter
        Dim now_t As System.DateTime

        ' MonitorStop is set before anything is displayed, so the monitor stops even while the
        ' modal dialog below is still open.
        MonitorStop = True
        rBuf = ""
        cBuf = ""
        If p_Counter <> 0 Then
            For ldx = 0 To p_Counter - 1
                ' ZeroPlus(…, 2) makes every byte exactly two hex digits, so 0x0D prints as "0D".
                cBuf = cBuf & ZeroPlus(Hex(p_ComBuf(ldx)), 2) & " "
                ' Only printable ASCII (0x20–0x7E) is shown as itself; every other byte appears as
                ' '.', which keeps CR and BEL from breaking the dialog text.
                If p_ComBuf(ldx) >= &H20 And p_ComBuf(ldx) <= &H7E Then
                    wrkDt = System.Text.Encoding.ASCII.GetString(p_ComBuf, ldx, 1)
                Else
                    wrkDt = "."
                End If
                rBuf = rBuf & wrkDt
            Next
            tSt = "[" & cBuf & " " & rBuf & "]" & "(" & ZeroPlus(Hex(code), 2) & ")"
        End If

        ldx = LastSendCommand.IndexOf(vbCr)
        If ldx >= 0 Then
            msSt = LastSendCommand.Substring(0, ldx) & "<CR>"
        Else
            msSt = LastSendCommand & "<CR>"
        End If
        now_t = System.DateTime.Now

        ' In debug mode the same text is appended (the True argument) to CANPortWrite.txt in
        ' CurrentFolder, with a timestamp in front.
        If Debug_Mode <> 0 Then
            now_t = System.DateTime.Now
            SWR = New System.IO.StreamWriter(CurrentFolder & "\CANPortWrite.txt", True, System.Text.Encoding.Default)
            SWR.WriteLine(now_t.ToString & String.Format(ERR_MSG_COMM_CMD, LastSendCommand) & Mes & StrCrLf & StrCrLf & tSt)
            SWR.Close()
        End If


        Call MessageBx(String.Format(ERR_MSG_COMM_CMD, LastSendCommand) & Mes & StrCrLf & StrCrLf & tSt, _
                      TTL_SERIAL_PORT_READ_INTERRUPT, System.Windows.Forms.MessageBoxButtons.OK, _
                      System.Windows.Forms.MessageBoxIcon.Error)

    End Sub

    ' メッセージボックス：MessageBoxDlg に文言・タイトル・ボタン・アイコンを渡してモーダル表示し、押されたボタンを返す
    Public Function MessageBx(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon) As DialogResult
        MessageBoxDlg.msg = text
        MessageBoxDlg.ttl = caption
        MessageBoxDlg.btn = buttons
        MessageBoxDlg.ico = icon
        ' The same dialog instance is reused: its fields are set first, and its result is kept in
        ' key as well as returned.
        MessageBoxDlg.key = MessageBoxDlg.ShowDialog()
        Return MessageBoxDlg.key
    End Function

    ' ステータスバーへのメッセージ表示（errDispDelegate と同じ形）
    Public Sub StatusDisplay(ByVal Message As String)
        tssCANStatus.Text = Message
    End Sub

    ' ステータスバーのメッセージ消去
    Public Sub StatusDisplayClear()
        tssCANStatus.Text = ""
    End Sub

    ''' <summary>
    ''' Stores one received byte at CR_SetPointer and advances the pointer, wrapping modulo
    ''' CR_BF_SIZE, then returns 1. When the buffer is full the byte is dropped, an overflow message
    ''' is shown, and 0 is returned.
    ''' </summary>
    Public Function SetRingBuff(ByVal bdt As Byte) As Integer
        ' BEL (7), CR (13) and 't' (0x74) also raise CR_PacketFlag and record their position in
        ' CR_TPointer. All other bytes are only stored.
        Select Case bdt
            Case &H7
                CR_PacketFlag = True
                ' The full test uses the count, not pointer equality. With CR_BF_SIZE 100 and
                ' CR_SetPointer 99, a write wraps the pointer to 0.
                If CR_Counter < CR_BF_SIZE Then
                    CR_Buffer(CR_SetPointer) = bdt
                    CR_TPointer = CR_SetPointer
                    CR_Counter = CR_Counter + 1
                    CR_SetPointer = (CR_SetPointer + 1) Mod CR_BF_SIZE
                    SetRingBuff = 1
                Else
                    Call StatusDisplay(ERR_MSG_INT_CAN_READ_BUFFER_OVERFLOW)
                    SetRingBuff = 0
                End If
            Case &HD
                CR_PacketFlag = True
                If CR_Counter < CR_BF_SIZE Then
                    CR_Buffer(CR_SetPointer) = bdt
                    CR_TPointer = CR_SetPointer
                    CR_Counter = CR_Counter + 1
                    CR_SetPointer = (CR_SetPointer + 1) Mod CR_BF_SIZE
                    SetRingBuff = 1
                Else
                    Call StatusDisplay(ERR_MSG_INT_CAN_READ_BUFFER_OVERFLOW)
                    SetRingBuff = 0
                End If
            Case &H74  '"t"
                CR_PacketFlag = True
                If CR_Counter < CR_BF_SIZE Then
                    CR_Buffer(CR_SetPointer) = bdt
                    CR_TPointer = CR_SetPointer
                    CR_Counter = CR_Counter + 1
                    CR_SetPointer = (CR_SetPointer + 1) Mod CR_BF_SIZE
                    SetRingBuff = 1
                Else
                    Call StatusDisplay(ERR_MSG_INT_CAN_READ_BUFFER_OVERFLOW)
                    SetRingBuff = 0
                End If
            Case Else
                If CR_Counter < CR_BF_SIZE Then
                    CR_Buffer(CR_SetPointer) = bdt
                    CR_Counter = CR_Counter + 1
                    CR_SetPointer = (CR_SetPointer + 1) Mod CR_BF_SIZE
                    SetRingBuff = 1
                Else
                    Call StatusDisplay(ERR_MSG_INT_CAN_READ_BUFFER_OVERFLOW)
                    SetRingBuff = 0
                End If
        End Select

    End Function

    ''' <summary>
    ''' Reads one byte from CR_GetPointer into bdt and returns 1. While CR_Busy is nonzero it waits,
    ''' up to TIME_OVER seconds. On timeout it returns 0 without reading. An empty buffer also
    ''' returns 0 and leaves bdt unchanged.
    ''' </summary>
    Public Function GetRingBuff(ByRef bdt As Byte) As Integer

        Dim Now_Ms As Integer
        Dim SWR As System.IO.StreamWriter
        Dim now_t, old_T As System.DateTime
        Dim mlsc As System.TimeSpan
        Dim rData() As Byte = Nothing
        Dim ldx As Integer
        Dim wrkPt As Integer
        Dim wrkST As String
        Dim wrkData As String

        'Return: リングバッファから1文字読み出し

        If CR_Counter > 0 Then
            old_T = System.DateTime.Now
            ' The loop is Do…Loop Until, so the timeout test always runs once before CR_Busy is
            ' looked at.
            Do
                now_t = System.DateTime.Now
                mlsc = now_t.Subtract(old_T)
                Now_Ms = CInt(mlsc.TotalMilliseconds)
                ' TIME_OVER is in seconds. A value of 2 gives up once more than 2000 ms have
                ' passed.
                If CDbl(Now_Ms) > (TIME_OVER * 1000#) Then
                    ' Only Debug_Mode 1 writes the pending buffer contents to the log file. The
                    ' monitor checkboxes are cleared and the status is shown in every debug mode.
                    If Debug_Mode = 1 Then
                        now_t = System.DateTime.Now
                        SWR = New System.IO.StreamWriter(CurrentFolder & "\CANPortWrite.txt", True, System.Text.Encoding.Default)
                        SWR.WriteLine(now_t.ToString & " " & _
                                      ZeroPlus((now_t.Millisecond Mod 1000).ToString, 3) & " bf(" & _
                                      CR_Counter.ToString & ") > " & TIME_OVER.ToString & ERR_MSG_NOT_GET_RECEIVE_DATA_SECOND_BUSY)
                        If CR_Counter <> 0 Then
                            wrkPt = CR_GetPointer
                            For ldx = 0 To CR_Counter
                                ReDim Preserve rData(ldx)
                                rData(ldx) = CR_Buffer(wrkPt)
                                wrkPt = (wrkPt + 1) Mod CR_BF_SIZE
                            Next
                            wrkData = System.Text.Encoding.ASCII.GetString(rData, 0, CR_Counter)
                            SWR.WriteLine("[" & wrkData & "]" & StrLF)
                        End If
                        SWR.Close()
                    End If
                    ' Clearing these three checkboxes turns off IO, program-status and position
                    ' monitoring after a receive timeout.
                    cbxIOMonitor.Checked = False
                    cbxPrgStatus.Checked = False
                    cbxMonitorON.Checked = False
                    Call StatusDisplay(TIME_OVER.ToString & ERR_MSG_NOT_GET_RECEIVE_DATA_SECOND_BUSY)
                    GetRingBuff = 0
                    Exit Function
                End If
            Loop Until CR_Busy = 0

            ' The byte is read before the count and pointer change, and the pointer wraps modulo
            ' CR_BF_SIZE exactly as the writer's does.
            bdt = CR_Buffer(CR_GetPointer)
            CR_Counter -= 1
            CR_GetPointer = (CR_GetPointer + 1) Mod CR_BF_SIZE
            ' Above Debug_Mode 1, a negative count is reported on the status bar. The last two
            ' characters of the hex form are the byte's two digits.
            If Debug_Mode > 1 Then
                If (CR_Counter < 0) Then
                    SerialPort.RtsEnable = False
                    wrkST = bdt.ToString("X2")
                    Call StatusDisplay(ERR_MSG_UNDER_FLOW_RING_BUFFER_RECEIVE & wrkST.Substring((wrkST.Length - 2), 2))
                    SerialPort.RtsEnable = True
                End If
            End If
            GetRingBuff = 1
        Else
            Call StatusDisplay(ERR_MSG_RING_BUFFER_NO_DATA)
            GetRingBuff = 0
        End If

    End Function

    ''' <summary>
    ''' Resets both pointers and the count. The old bytes stay in CR_Buffer but can no longer be
    ''' reached, because CR_Counter is 0.
    ''' </summary>
    Public Sub ClrRingBuff()

        Try
            CR_GetPointer = 0
            CR_SetPointer = 0
            CR_Counter = 0

        Catch ex As Exception
            COMEnable = False
            Call StatusDisplay(ERR_MSG_CAN_PORT_BUFFER_CLEAR_EX & "[CANPortDiscared()]: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Mono は DataReceived を発生しないので、受信データがあれば受信割り込み処理を直接呼ぶ（ポーリング）
    ''' </summary>
    Private Sub CANPortPoll()
        Try
            ' AndAlso means BytesToRead is read only when the port exists and is open. The handler
            ' is passed Nothing as its event arguments.
            If SerialPort IsNot Nothing AndAlso SerialPort.IsOpen AndAlso SerialPort.BytesToRead > 0 Then SerialPort_DataReceived(SerialPort, Nothing)
        Catch ex As Exception
            COMEnable = False
        End Try
    End Sub

    ''' <summary>
    ''' リングバッファ先頭から CR(または BEL)までを取り出す。待つ種類（tPacket: t パケット／
    ''' それ以外: インターフェース応答）でない古いデータは読み捨て、TIME_OVER 秒までポーリングして待つ。
    ''' zAck なら z+CR の受付（z_AckCount）が来た時点で 0 を返す。戻り値：取り出したバイト数（0 = 無し）
    ''' </summary>
    Private Function CANPortGetToCR(ByRef buf() As Byte, ByVal tPacket As Boolean, Optional ByVal zAck As Boolean = False) As Integer
        ' The deadline is set once on entry. Lines of the wrong kind are read and thrown away
        ' without extending it.
        Dim limit As DateTime = DateTime.Now.AddMilliseconds(TIME_OVER * 1000)
        Dim i, n As Integer
        Do
            CANPortPoll()
            ' In zAck mode, an acceptance already counted by the receive side ends the wait at
            ' once and returns 0. GetPacketResponse then decides the result from z_AckCount.
            If zAck And z_AckCount > 0 Then Return 0
            n = 0
            ' Scans the CR_Counter buffered bytes from the read pointer for the first CR or BEL. n
            ' is the line length including that terminator.
            For i = 0 To CR_Counter - 1
                If CR_Buffer((CR_GetPointer + i) Mod CR_BF_SIZE) = 13 Or CR_Buffer((CR_GetPointer + i) Mod CR_BF_SIZE) = 7 Then n = i + 1 : Exit For
            Next
            If n > 0 Then
                ReDim buf(n - 1)
                ' Each byte is removed with GetRingBuff, so the line leaves the ring buffer
                ' whether it is kept or not. For example, "V1234" + CR gives n = 6, buf(0) = 'V',
                ' and it is returned when tPacket is False.
                For i = 0 To n - 1 : GetRingBuff(buf(i)) : Next
                ' A line is returned only when "starts with t" equals tPacket. Otherwise the loop
                ' continues immediately, without sleeping, to drain the next line.
                If (buf(0) = &H74) = tPacket Then Return n
            Else
                System.Threading.Thread.Sleep(1)
            End If
        Loop While DateTime.Now < limit
        Return 0
    End Function

    ''' <summary>CAN ポートへ文字列を送信する。0 = 正常, -1 = 送信エラー</summary>
    Public Function CANPortWrite(ByVal data As String) As Integer
        ' The command and time are recorded before sending, so even a failed write is what
        ' ErrCodeStatusDisplay reports.
        LastSendCommand = data
        LastSendCommandTime = DateTime.Now
        ' 送信コマンド番号 = t パケットの b2（ヘッダ "t30N8FN00" の次の２桁）
        If data.StartsWith("t") And data.Length >= 11 Then LastSendCommandNo = CByte(Convert.ToInt32(data.Substring(9, 2), 16))
        Try
            SerialPort.Write(data)
        Catch ex As Exception
            ' A write failure clears COMEnable, shows a modal error and returns -1. The debug log
            ' line below is written only after a successful send.
            COMEnable = False
            MessageBx(ERR_MSG_CAN_PORT_WRITE() & StrCrLf & ex.Message, TTL_SERIAL_PORT(), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return -1
        End Try
        If Debug_Mode <> 0 Then RingBufferLog(" W:" & data.Replace(vbCr, "<CR>"))
        Return 0
    End Function

    ''' <summary>
    ''' 最後の送信に対するインターフェースの応答を待つ。13 = 受付(z+CR または CR), 7 = BEL, 0 = タイムアウト
    ''' </summary>
    Public Function GetPacketResponse() As Integer
        ' The acceptance counter is checked before the timeout. A "z" acceptance that arrived
        ' during the wait therefore counts as success, and each call uses up exactly one
        ' acceptance.
        Dim buf() As Byte = Nothing
        Dim n As Integer = CANPortGetToCR(buf, False, True)
        If n = 0 And z_AckCount > 0 Then
            ' z+CR は受信処理で読み捨てられるので、その数で受付を判定する
            z_AckCount -= 1
            Return 13
        End If
        If n = 0 Then
            CountOfTimeOut += 1
            Return 0
        End If
        ' Otherwise the result is the line's terminator: 13 for CR or 7 for BEL.
        Return buf(n - 1)
    End Function

    ''' <summary>
    ''' 受信した１パケット（t…CR）を buf(offset～) にコピーする。戻り値：CR を含むバイト数, 0 = 受信なし
    ''' </summary>
    Public Function CANPortPacketRead(ByRef buf() As Byte, ByVal offset As Integer, ByVal count As Integer) As Integer
        Dim pkt() As Byte = Nothing
        ' Waits only for a line starting with 't'. Interface replies received in the meantime are
        ' discarded.
        Dim n As Integer = CANPortGetToCR(pkt, True)
        ' buf grows (keeping its contents) only when it is too small for offset + count. A larger
        ' buffer is left as it is.
        If buf Is Nothing OrElse buf.Length < offset + count Then ReDim Preserve buf(offset + count - 1)
        ' At most count bytes are copied. A longer packet is cut off and its CR is lost. When
        ' nothing arrived, n is 0 and pkt is never touched.
        n = Math.Min(n, count)
        If n > 0 Then Array.Copy(pkt, 0, buf, offset, n)
        Return n
    End Function

    ''' <summary>受信データ（ポート・リングバッファ）を捨てる。0 = 正常</summary>
    Public Function CANPortDiscared() As Integer
        ' The driver's input is discarded first, then the ring buffer and the packet parser state.
        ' If the port discard fails, -1 is returned and the ring buffer is left as it was.
        Try
            SerialPort.DiscardInBuffer()
        Catch ex As Exception
            COMEnable = False
            Call StatusDisplay(ERR_MSG_CAN_PORT_BUFFER_CLEAR_EX & "[CANPortDiscared()]: " & ex.Message)
            Return -1
        End Try
        ClrRingBuff()
        p_Flag = 0 : p_Counter = 0 : z_Flag = 0 : z_Counter = 0 : z_AckCount = 0
        Return 0
    End Function

    ''' <summary>パケットのデータ部（先頭 "t"+ID+DLC の５文字の後～CR の前）を文字列で返す</summary>
    Public Function GetPacketString(ByVal pkt() As Byte) As String
        ' Stops at the first CR, or at the end of the array if there is none. Assuming
        ' PacketHeaderLen is 5, "t1238ABCDEF" + CR has its CR at index 11, so 11 - 5 = 6
        ' characters are taken and the result is "ABCDEF".
        Dim n As Integer = Array.IndexOf(pkt, CByte(13))
        If n < 0 Then n = pkt.Length
        If n <= Define.PacketHeaderLen Then Return ""
        Return System.Text.Encoding.ASCII.GetString(pkt, Define.PacketHeaderLen, n - Define.PacketHeaderLen)
    End Function

    ''' <summary>インターフェースコマンドの応答（CR まで）を buf に返す。13 = 正常, 7 = BEL, 0 = タイムアウト</summary>
    Public Function GetResponse(ByRef buf() As Byte) As Integer
        ' On timeout buf becomes a zero-length array, not Nothing, and the timeout counter goes
        ' up. Otherwise the terminator byte (13 or 7) is returned.
        Dim n As Integer = CANPortGetToCR(buf, False)
        If n = 0 Then
            ReDim buf(-1)
            CountOfTimeOut += 1
            Return 0
        End If
        Return buf(n - 1)
    End Function

    Public Function CANPortBytesToRead() As Integer
        Return SerialPort.BytesToRead
    End Function

    ''' <summary>
    ''' Reads straight from the port, bypassing the ring buffer. It returns 1 once a byte has been
    ''' read.
    ''' </summary>
    Public Function CANPortReadByte(ByRef b As Byte) As Integer
        b = CByte(SerialPort.ReadByte())
        Return 1
    End Function

    Public Sub CANPortClose()
        ' An error while closing is only shown on the status bar. Both enable flags are cleared
        ' either way.
        Try
            SerialPort.Close()
        Catch ex As Exception
            Call StatusDisplay(ex.Message)
        End Try
        COMEnable = False : CANEnable = False
    End Sub

    ''' <summary>ms ミリ秒待つ（その間も受信をポーリングする）</summary>
    Public Sub Delay(ByVal ms As Integer)
        ' Polls the port during the wait so incoming data keeps reaching the ring buffer. At least
        ' one poll runs even when ms is 0 or negative.
        Dim limit As DateTime = DateTime.Now.AddMilliseconds(ms)
        Do
            CANPortPoll()
            System.Threading.Thread.Sleep(1)
        Loop While DateTime.Now < limit
    End Sub

    ''' <summary>CommonClass の CAN ポート設定を SerialPort に反映する（開いていれば CAN を閉じてから）。0 = 正常, -1 = ポート名が使えない（報告済み）</summary>
    Public Function CANSerialConfiguration() As Integer
        ' The port is created on first use, and the error handler is attached only then, so it is
        ' never attached twice.
        If SerialPort Is Nothing Then
            SerialPort = New System.IO.Ports.SerialPort()
            AddHandler SerialPort.ErrorReceived, AddressOf SerialPort_ErrorReceived
        End If
        If SerialPort.IsOpen Then
            ' 接続中なら切断ボタンと同じ処理で切断する
            If CANConnectState <> 0 Then btnCANConnect_Click(btnCANConnect, EventArgs.Empty)
            Try
                SerialPort.Close()
            Catch ex As Exception
                MessageBx(ERR_MSG_CANUSB_SETUP_CLOSE() & StrCrLf & ex.Message, TTL_SERIAL_PORT(), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        ' Only ArgumentException is caught here. An invalid port name is reported as a failure to
        ' open and returns -1.
        Try
            With CommonClass
                SerialPort.PortName = .CANPortName : SerialPort.BaudRate = .CANBaudRate : SerialPort.Parity = .CANParity
                SerialPort.DataBits = .CANDataBits : SerialPort.StopBits = .CANStopBits : SerialPort.Handshake = .CANHandshake
                SerialPort.ReadBufferSize = .CANReadBuffer : SerialPort.WriteBufferSize = .CANWriteBuffer
            End With
        Catch ex As ArgumentException
            ' 空などの使えないポート名（設定の OK・起動時・接続時）：ポートを開けない時と同じく知らせる
            MessageBx(ERR_MSG_CAN_PORT_OPEN() & StrCrLf & CommonClass.CANPortName & " : " & ex.Message, TTL_ERR_CAN_PORT_CONNECT(), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return -1
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' ポートを開き、USB-CAN インターフェースを CAN バスに接続する（C → S8 → V → O）。0 = 正常, -1 = 失敗
    ''' </summary>
    Public Function CANConnectsub() As Integer
        Dim rBuf() As Byte = Nothing
        Dim cmd() As String = {"S8", "V", "O"}
        Dim i As Integer
        Try
            ' A configuration failure clears both enable flags before SerialPort.Open is
            ' attempted.
            If CANSerialConfiguration() <> 0 Then COMEnable = False : CANEnable = False : Return -1
            SerialPort.Open()
        Catch ex As Exception
            COMEnable = False : CANEnable = False
            MessageBx(ERR_MSG_CAN_PORT_OPEN() & StrCrLf & CommonClass.CANPortName & " : " & ex.Message, TTL_ERR_CAN_PORT_CONNECT(), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return -1
        End Try
        ' OPEN_SQ stays True for the whole open sequence and is cleared on both the failure and
        ' the success path.
        COMEnable = True : OPEN_SQ = True
        ' Stale bytes from before the port was opened are discarded, so the first reply read
        ' belongs to the close command.
        CANPortDiscared()
        ' 前回オープンのままなら閉じておく（応答は問わない）
        CANPortWrite("C" & vbCr) : GetResponse(rBuf)
        For i = 0 To cmd.Length - 1
            ' With OrElse, no reply is waited for when the write itself failed. Index i selects
            ' the matching message: 0 for S8, 1 for V, 2 for O.
            If CANPortWrite(cmd(i) & vbCr) <> 0 OrElse GetResponse(rBuf) <> 13 Then
                OPEN_SQ = False
                MessageBx({ERR_MSG_CANUSB_S8_FAIL(), ERR_MSG_CANUSB_V_FAIL(), ERR_MSG_CANUSB_O_FAIL()}(i), TTL_ERR_CAN_PORT_CONNECT(), MessageBoxButtons.OK, MessageBoxIcon.Error)
                CANPortClose()
                Return -1
            End If
            ' The version reply is kept without its terminator. For example, "V1234" + CR is
            ' stored as "V1234".
            If cmd(i) = "V" Then VComStr = System.Text.Encoding.ASCII.GetString(rBuf, 0, rBuf.Length - 1)
        Next
        ' Only after all three commands succeed does CANEnable become True and the button and
        ' status-bar titles switch to index 1.
        OPEN_SQ = False : CANEnable = True
        CANConnectState = 1 : btnCANConnect.Text = BTN_CONNECT_TTL(1) : tssCANConnect.Text = TSS_CONNECT_TTL(1)
        Return 0
    End Function

    ''' <summary>CAN バスから切り離し（C）、ポートを閉じる</summary>
    Public Sub CANCutsub()
        ' The close reply is awaited with GetPacketResponse, so a "z" acceptance also counts. The
        ' result is ignored, and the port is closed regardless.
        CANPortWrite("C" & vbCr) : GetPacketResponse()
        CANPortClose()
        CANConnectState = 0 : btnCANConnect.Text = BTN_CONNECT_TTL(0) : tssCANConnect.Text = TSS_CONNECT_TTL(0)
    End Sub

    ''' <summary>USB-CAN インターフェースのステータス（F）を読む（Maintenance の処理をモード 0 で使う）</summary>
    Public Function CANUSBStatus(ByRef st() As Byte) As Integer
        Return Maintenance.CANUSBStatus(0, st)
    End Function

    ''' <summary>ID 1～14 の接続を調べる</summary>
    Public Sub ScanID()
        ' IDs are checked one after another, and each check can block for up to its timeouts.
        For ID As Integer = 1 To MAX_CTRL_OBJ
            CheckConnectID(ID)
        Next
    End Sub

    ''' <summary>
    ''' ID の接続を確認する：ファームウェア・バージョン（固定情報 03）を SCAN_TIME_OVER で読み、
    ''' 応答があれば接続とし、新たに接続したユニットは固定情報（機種・バージョン）を読む。
    ''' </summary>
    Public Sub CheckConnectID(ByVal ID As Integer)
        Dim Packet As String = ""
        Dim rBuf() As Byte = Nothing
        ' The normal timeout is saved here so it can be restored after the shorter scan timeout
        ' has been used.
        Dim stem As Double = TIME_OVER
        ' The previous state is kept so that a newly connected or newly lost unit can be detected
        ' below.
        Dim Old As Integer = ConnectedID(ID - 1)
        Dim s As String
        ' Nothing is sent unless both the serial port and the CAN bus are enabled, and ConnectedID
        ' is then left untouched.
        If Not (COMEnable And CANEnable) Then Exit Sub
        ScriptClass.CANHeaderSetting(ID, Packet, 6)
        ' The ID is marked unconnected before the query, so any failure from here on leaves it
        ' unconnected.
        ConnectedID(ID - 1) = UNCONNECTED_
        CANPortDiscared()
        If CANPortWrite(Packet & "400303000000" & vbCr) = 0 AndAlso GetPacketResponse() = 13 Then
            ' CANPortGetToCR reads TIME_OVER when it starts waiting, so packet reads in this loop
            ' use SCAN_TIME_OVER. The normal value is restored right after the loop.
            TIME_OVER = SCAN_TIME_OVER
            ' Packets that do not match, such as those from other IDs, are skipped. The loop ends
            ' on a match or when a read times out.
            Do While CANPortPacketRead(rBuf, 0, 256) > 0
                s = GetPacketString(rBuf)
                ' 応答は "<ID>F 00 03 <版数 10 桁>"
                If s.Length >= 16 AndAlso Convert.ToInt32(s.Substring(0, 1), 16) = ID AndAlso s.Substring(4, 2) = "03" Then
                    FVerTbl(ID - 1) = Fnc.ConvertToUInt64X(s.Substring(6, 10))
                    ConnectedID(ID - 1) = CONNECT.OK
                    Exit Do
                End If
            Loop
            TIME_OVER = stem
        End If
        ' A unit that has just connected has its fixed parameters read. A unit that has just been
        ' lost gets a timeout message. An unchanged state only refreshes the label.
        If ConnectedID(ID - 1) = CONNECT.OK And Old <> CONNECT.OK Then
            FixParamRead(ID)
            ' 機種で行数が変わる：表示中の ID ならスクロール範囲も（FileBatDlg の固定設定読み込みと同じ）
            If ID = DispFixedID Then vsbScriptScroll.Maximum = DefineClass.MaxLineNo(ID - 1) : LineNoFig = (DefineClass.MaxLineNo(ID - 1) - 1).ToString.Length
        ElseIf ConnectedID(ID - 1) <> CONNECT.OK And Old = CONNECT.OK Then
            StatusDisplay(String.Format(ERR_MSG_VERGET_TIMEOUT(), ID, SCAN_TIME_OVER))
        End If
        IndicateIDLabel(ID)
    End Sub

    ''' <summary>切断時：全 ID を未接続にして ID 表示を戻す</summary>
    Public Sub ResetConnectedStatus()
        For ID As Integer = 1 To MAX_CTRL_OBJ
            ConnectedID(ID - 1) = UNCONNECTED_
            IndicateIDLabel(ID)
        Next
    End Sub

    ''' <summary>機種名文字列（固定情報 01）から ModelName(ID-1) を更新する</summary>
    Public Sub RenewModelFromModelStr(ByVal ID As Integer, ByVal model As String)
        Dim m As MODEL_NAME
        ' The trimmed text must parse as a MODEL_NAME member. If it does not, the model and line
        ' count are left unchanged.
        If Not [Enum].TryParse(Of MODEL_NAME)(Trim(model), m) Then Exit Sub
        ModelName(ID - 1) = m
        ' スクリプト行数は機種毎
        DefineClass.MaxLineNo(ID - 1) = If(m <= MODEL_NAME.SEED2, Define.MaxScriptSEED2, If(m >= MODEL_NAME.MS1A, Define.MaxScriptMS, Define.MaxScriptSEED3))
    End Sub

    ''' <summary>
    ''' バージョン文字列（例 "Ver0.706"）を版数値にする：主版数 × 10000h ＋ 小数部 4 桁（16進）
    ''' </summary>
    Public Function ConvertVerTxtToInt64(ByVal s As String) As Long
        ' TrimStart removes any leading run of the characters V, e, r and space, and the rest is
        ' split at '.'. The part before the dot is hex and is shifted left 16 bits.
        Dim v() As String = s.TrimStart("V"c, "e"c, "r"c, " "c).Split("."c)
        ConvertVerTxtToInt64 = Convert.ToInt64(v(0), 16) << 16
        ' The part after the dot is padded or cut to exactly 4 hex digits. "Ver0.706" becomes 0 <<
        ' 16 plus 0x7060 = 28768, and "Ver1.2" becomes 0x10000 + 0x2000 = 0x12000.
        If v.Length > 1 Then ConvertVerTxtToInt64 += Convert.ToInt64(v(1).PadRight(4, "0"c).Substring(0, 4), 16)
    End Function

    ''' <summary>ユニットが求めるエディタ版数（固定情報 04）が本エディタに適合するか（設定ファイルと同じ比較）</summary>
    Public Function isFirmEditorVersion(ByVal ID As Integer) As Boolean
        ' Only bits 24–39 are compared, so values that differ only in their low six hex digits
        ' still match. For example, 0x000123456789 and 0x000123FFFFFF are treated as compatible.
        Return (CommonClass.SEED(ID - 1).FSet.EditorVer.Ver And &HFFFF000000L) = (EditorVersion And &HFFFF000000L)
    End Function

    ''' <summary>
    ''' Reads one byte per call, with the same timeout and empty-buffer results as GetRingBuff. It
    ''' also holds CR_Busy at 1 while it changes the buffer, so readers that wait on CR_Busy do not
    ''' run in the middle of the update.
    ''' </summary>
    Public Function GetToCRRingBuff(ByRef bdt As Byte) As Integer
        Dim Now_Ms As Integer
        Dim mlsc As System.TimeSpan
        Dim SWR As System.IO.StreamWriter
        Dim now_t, old_T As System.DateTime
        Dim rData() As Byte = Nothing
        Dim ldx As Integer
        Dim wrkPt As Integer
        Dim wrkData As String


        'Return: リングバッファから１コマンドまでのデータ全てをコピーする
        If CR_Counter > 0 Then
            old_T = System.DateTime.Now
            Do
                now_t = System.DateTime.Now
                mlsc = now_t.Subtract(old_T)
                Now_Ms = CInt(mlsc.TotalMilliseconds)
                If CDbl(Now_Ms) > (TIME_OVER * 1000#) Then
                    If Debug_Mode = 1 Then
                        now_t = System.DateTime.Now
                        SWR = New System.IO.StreamWriter(CurrentFolder & "\CANPortWrite.txt", True, System.Text.Encoding.Default)
                        SWR.WriteLine(now_t.ToString & " " & _
                                      ZeroPlus((now_t.Millisecond Mod 1000).ToString, 3) & " bf(" & _
                                      CR_Counter.ToString & ") > " & TIME_OVER.ToString & ERR_MSG_NOT_GET_RECEIVE_DATA_SECOND_BUSY)
                        If CR_Counter <> 0 Then
                            ' CR_Busy is raised while the debug copy walks the buffer, then
                            ' lowered again before the log line is written.
                            CR_Busy = 1
                            wrkPt = CR_GetPointer
                            For ldx = 0 To CR_Counter
                                ReDim Preserve rData(ldx)
                                rData(ldx) = CR_Buffer(wrkPt)
                                wrkPt = (wrkPt + 1) Mod CR_BF_SIZE
                            Next
                            wrkData = System.Text.Encoding.ASCII.GetString(rData, 0, CR_Counter)
                            CR_Busy = 0
                            SWR.WriteLine("[" & wrkData & "]" & StrLF)
                        End If
                        SWR.Close()
                    End If
                    cbxIOMonitor.Checked = False
                    cbxPrgStatus.Checked = False
                    cbxMonitorON.Checked = False
                    Call StatusDisplay(TIME_OVER.ToString & ERR_MSG_NOT_GET_RECEIVE_DATA_SECOND_BUSY)
                    GetToCRRingBuff = 0
                    Exit Function
                End If
            Loop Until CR_Busy = 0

            ' The byte read, count decrement and pointer advance happen together while CR_Busy is
            ' 1.
            CR_Busy = 1
            bdt = CR_Buffer(CR_GetPointer)
            CR_Counter -= 1
            CR_GetPointer = (CR_GetPointer + 1) Mod CR_BF_SIZE
            CR_Busy = 0
            ' Above Debug_Mode 1, a negative count is written to the log file rather than shown on
            ' the status bar.
            If Debug_Mode > 1 Then
                If (CR_Counter < 0) Then
                    SWR = New System.IO.StreamWriter(CurrentFolder & "\CANPortWrite.txt", True, System.Text.Encoding.Default)
                    SWR.WriteLine("受信バッファ・アンダーフロー？[" & bdt & "]" & StrCrLf)
                    SWR.Close()
                End If
            End If
            GetToCRRingBuff = 1
        Else
            Call StatusDisplay(ERR_MSG_RING_BUFFER_NO_DATA)
            GetToCRRingBuff = 0
        End If
    End Function

    Public Sub RingBufferLog(ByVal mes As String)
        Dim SWR As System.IO.StreamWriter
        Dim now_t As System.DateTime

        ' Each entry records the time with a three-digit millisecond field, CR_Busy, and the three
        ' buffer indexes padded to four digits (CR_GetPointer 12 is written as "0012"), followed
        ' by the caller's text.
        If Debug_Mode <> 0 Then
            SWR = New System.IO.StreamWriter(CurrentFolder & "\CANPortWrite.txt", True, System.Text.Encoding.Default)
            now_t = System.DateTime.Now
            SWR.WriteLine(now_t.ToString & " " & _
                          ZeroPlus((now_t.Millisecond Mod 1000).ToString, 3) & " CR_Busy = " & _
                          CR_Busy.ToString & ", CR_GetPointer = " & String.Format("{0:D4}, ", CR_GetPointer) & _
                          "CR_Counter = " & String.Format("{0:D4}, ", CR_Counter) & "CR_SetPointer = " & _
                          String.Format("{0:D4} : Ring Buffer Log ", CR_SetPointer) & mes)
            SWR.Close()
        End If
    End Sub


    Private Sub lblMotorStatus_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMotorStatus.MouseClick
        MotorStatusDlg.Show()
    End Sub

    Private Sub lblScriptNo_MouseClick(sender As Object, e As MouseEventArgs) Handles lblScriptNo.MouseClick
        ' Only a right click opens the verify dialog, and only while the port is enabled.
        ' Otherwise a warning is shown.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If Not COMEnable Then
                Call MessageBx(WRN_MSG_NOT_EXECUTE_UNCONNECT, TTL_VERIFY, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            VerifyDlg.Show()
        End If
    End Sub

    Public Sub ExLineSel(ByVal Line As Integer)
        If Line = 0 Then Exit Sub

        If (Line < gStepNo) Or (Line > (gStepNo + (DispLines - 1))) Then
            ' Lines near the top start the view at 1, and lines within six of the last line pin
            ' the view to the end. In every other case the line appears fifth from the top.
            If Line < 5 Then
                gStepNo = 1
            ElseIf (Line > MaxLineNo(DispFixedID - 1) - 6) Then
                gStepNo = MaxLineNo(DispFixedID - 1) - DispLines
            Else
                gStepNo = Line - 4
            End If
            Call ProgramDisplay(DispFixedID, CInt(Val(nudScriptNo.Value)), gStepNo, (gStepNo + (DispLines - 1)), StepProgramData, 0)
        End If

        ' LastExSel -1 means nothing is highlighted yet. Otherwise the previous panel goes back to
        ' white before the new one is marked.
        If LastExSel <> -1 Then StepPanel(LastExSel).BackColor = System.Drawing.Color.White
        ExSel = Line - gStepNo
        StepPanel(ExSel).BackColor = System.Drawing.Color.Turquoise
        LastExSel = ExSel
    End Sub

    ''' <summary>
    ''' Three cases come from CtrlTbl for the ID. A mechanical stop makes the all-stop button active
    ''' and colors the ID label and panel. A script stop makes the script-stop button active and
    ''' sets ScriptState to STOPED. Any other state resets both buttons. When PointDispOn is set,
    ''' the point dialog mirrors the button colors.
    ''' </summary>
    Public Sub ControlStatusDisp(ByVal r_id As Integer)


        If CtrlTbl(r_id - 1) = MACHINE_CONTROL_STATUS.MECHASTOP_ Then
            btnAStop.BackColor = ACTIVE_ASTOP_BCOLOR
            btnAStop.ForeColor = ACTIVE_ASTOP_FCOLOR
            btnScrptStop.BackColor = NORMAL_SSTOP_BCOLOR
            btnScrptStop.ForeColor = NORMAL_SSTOP_FCOLOR
            lblID(r_id - 1).BackColor = ASTOP_IDLABEL_BCOLOR
            pnlID(r_id - 1).BackColor = ASTOP_IDLABEL_BCOLOR
            If PointDispOn Then
                PointDataDlg.btnAllStop.BackColor = ACTIVE_ASTOP_BCOLOR
                PointDataDlg.btnAllStop.ForeColor = ACTIVE_ASTOP_FCOLOR
                PointDataDlg.pnlSelID(r_id - 1).BackColor = ASTOP_IDLABEL_BCOLOR
                PointDataDlg.lblSelID(r_id - 1).BackColor = ASTOP_IDLABEL_BCOLOR
            End If
            ScriptState = SCRIPT_STOP_STATUS.NORMAL
            ' The button text and tooltip are looked up by ScriptState, so ScriptState must be set
            ' before these two lines.
            btnScrptStop.Text = BTN_SCRIPTSTOP_TTL(ScriptState)
            ToolTip1.SetToolTip(btnScrptStop, BTN_SCRIPTSTOP_TOOLTIP(ScriptState))
        ElseIf CtrlTbl(r_id - 1) = MACHINE_CONTROL_STATUS.SCRIPTSTOP_ Then
            btnAStop.BackColor = NORMAL_ASTOP_BCOLOR
            btnAStop.ForeColor = NORMAL_ASTOP_FCOLOR
            btnScrptStop.BackColor = ACTIVE_SSTOP_BCOLOR
            btnScrptStop.ForeColor = ACTIVE_SSTOP_FCOLOR
            If PointDispOn Then
                PointDataDlg.btnAllStop.BackColor = NORMAL_ASTOP_BCOLOR
                PointDataDlg.btnAllStop.ForeColor = NORMAL_ASTOP_FCOLOR
            End If
            ScriptState = SCRIPT_STOP_STATUS.STOPED
            btnScrptStop.Text = BTN_SCRIPTSTOP_TTL(ScriptState)
            ToolTip1.SetToolTip(btnScrptStop, BTN_SCRIPTSTOP_TOOLTIP(ScriptState))
        Else
            btnAStop.BackColor = NORMAL_ASTOP_BCOLOR
            btnAStop.ForeColor = NORMAL_ASTOP_FCOLOR
            btnScrptStop.BackColor = NORMAL_SSTOP_BCOLOR
            btnScrptStop.ForeColor = NORMAL_SSTOP_FCOLOR
            If PointDispOn Then
                PointDataDlg.btnAllStop.BackColor = NORMAL_ASTOP_BCOLOR
                PointDataDlg.btnAllStop.ForeColor = NORMAL_ASTOP_FCOLOR
            End If
            ScriptState = SCRIPT_STOP_STATUS.NORMAL
            btnScrptStop.Text = BTN_SCRIPTSTOP_TTL(ScriptState)
            ToolTip1.SetToolTip(btnScrptStop, BTN_SCRIPTSTOP_TOOLTIP(ScriptState))
        End If
    End Sub

    ''' <summary>
    ''' Refreshes every ID label by calling the single-ID overload for IDs 1 to MAX_CTRL_OBJ.
    ''' </summary>
    Public Sub IndicateIDLabel()
        Dim r_id As Integer

        For r_id = 1 To MAX_CTRL_OBJ
            Call IndicateIDLabel(r_id)
        Next
    End Sub

    ''' <summary>
    ''' An unconnected ID gets the unconnected color. A connected ID gets a color for its control
    ''' state, or for its model when the state is normal. A motor state of 11 or more overrides
    ''' either with the error color. The point dialog labels follow when PointDispOn is set.
    ''' </summary>
    Public Sub IndicateIDLabel(ByRef id As Integer)
        Dim st_color As Color
        Dim bk_color As Color

        If ConnectedID(id - 1) = UNCONNECTED_ Then
            pnlID(id - 1).BackColor = NCNCT_IDLABEL_BCOLOR
            lblID(id - 1).BackColor = NCNCT_IDLABEL_BCOLOR
            lblID(id - 1).ForeColor = LABELCOLOR_MOTOR_NORMAL
            If PointDispOn Then
                PointDataDlg.pnlSelID(id - 1).BackColor = NCNCT_IDLABEL_BCOLOR
                PointDataDlg.lblSelID(id - 1).BackColor = NCNCT_IDLABEL_BCOLOR
                PointDataDlg.lblSelID(id - 1).ForeColor = LABELCOLOR_MOTOR_NORMAL
            End If
        Else
            Select Case CtrlTbl(id - 1)
                Case MACHINE_CONTROL_STATUS.SCRIPTSTOP_
                    bk_color = StateColor(MACHINE_CONTROL_STATUS.SCRIPTSTOP_)
                Case MACHINE_CONTROL_STATUS.MECHASTOP_
                    bk_color = StateColor(MACHINE_CONTROL_STATUS.MECHASTOP_)
                Case Else
                    ' In the normal control state, the two MS109 stepper models use their own
                    ' background color and every other model uses the DR color.
                    If (ModelName(id - 1) = STEPPER_MS109B) Or (ModelName(id - 1) = STEPPER_MS109C) Then
                        bk_color = CNECT_IDLABEL_MS_BCOLOR
                    Else
                        bk_color = CNECT_IDLABEL_DR_BCOLOR
                    End If
            End Select
            If (MTStTbl(id - 1) >= 11) Then
                st_color = LABELCOLOR_MOTOR_ERROR
                lblID(id - 1).BackColor = st_color
                pnlID(id - 1).BackColor = st_color
                If PointDispOn Then
                    PointDataDlg.lblSelID(id - 1).BackColor = st_color
                    PointDataDlg.pnlSelID(id - 1).BackColor = st_color
                End If
            Else
                st_color = LABELCOLOR_MOTOR_NORMAL
                lblID(id - 1).BackColor = bk_color
                pnlID(id - 1).BackColor = bk_color
                If PointDispOn Then
                    PointDataDlg.lblSelID(id - 1).BackColor = bk_color
                    PointDataDlg.pnlSelID(id - 1).BackColor = bk_color
                End If
            End If
        End If
    End Sub

    Public Sub ProgramStatusDisp(ByVal sw As Boolean)
        ' Shows the executing script number and line for the displayed ID only when it is
        ' connected and not mechanically stopped. The point number is shown only when PointMonit
        ' is on and ModelName is neither 1 nor 2.
        If sw Then
            If (ConnectedID(DispFixedID - 1) <> UNCONNECTED_) And (CtrlTbl(DispFixedID - 1) <> MACHINE_CONTROL_STATUS.MECHASTOP_) Then
                lblExecScrp.Text = ExSNTbl(DispFixedID - 1).ToString
                lblExcLine.Text = ExSLTbl(DispFixedID - 1).ToString
                If PointMonit AndAlso (ModelName(DispFixedID - 1) <> 2) And (ModelName(DispFixedID - 1) <> 1) Then
                    lblExcPnt.Text = ExPTTbl(DispFixedID - 1).ToString
                End If
            End If
        Else
            lblExecScrp.Text = ""
            lblExcLine.Text = ""
            lblExcPnt.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Fills or clears the monitor labels for DispFixedID from the per-ID tables. A motor state of
    ''' 3 or less counts as normal. Anything higher turns the panel red and shows the state name on
    ''' the status bar. The point labels in the point dialog are cleared in both modes.
    ''' </summary>
    Public Sub MonitorDisp(ByVal sw As Boolean)
        Dim id_loop As Integer
        Dim wrColor As Integer

        If sw Then    ''処理中の表示設定
            If ConnectedID(DispFixedID - 1) <> UNCONNECTED_ Then
                If (TargetPosToMonit) Then  '次の目的地情報切り替え
                    lblTargetData.Text = TPosTbl(DispFixedID - 1).ToString
                End If
                lblNowPosData.Text = NPosTbl(DispFixedID - 1).ToString
                lblSpeedData.Text = SpdTbl(DispFixedID - 1).ToString
                lblDeviationData.Text = DiffTbl(DispFixedID - 1).ToString
                lblOutCurrentData.Text = OCurTbl(DispFixedID - 1).ToString
                lblMsrCurData.Text = MCurTbl(DispFixedID - 1).ToString
                lblVoltData.Text = PVolTbl(DispFixedID - 1).ToString
                lblTmprtData.Text = TmprTbl(DispFixedID - 1).ToString
                If (MTStTbl(DispFixedID - 1) <= 3) Then
                    pnlStatus.BackColor = Color.White
                    pnlStatus.ForeColor = Color.Black
                    lblMotorStatus.Text = MOTOR_STATUS(MTStTbl(DispFixedID - 1))
                Else
                    Dim now_t = System.DateTime.Now
                    pnlStatus.BackColor = Color.Red
                    pnlStatus.ForeColor = Color.White
                    ' State values beyond the end of MOTOR_STATUS are shown as "Unknown" instead
                    ' of causing an index error.
                    If UBound(MOTOR_STATUS) >= MTStTbl(DispFixedID - 1) Then
                        lblMotorStatus.Text = MOTOR_STATUS(MTStTbl(DispFixedID - 1))
                    Else
                        lblMotorStatus.Text = "Unknown"
                    End If
                    wrColor = 0
                    ' The status bar is rewritten only when it is empty or does not already start
                    ' with this state name. Repeated refreshes therefore keep the time at which
                    ' the state first changed.
                    If tssCANStatus.Text = "" Then
                        wrColor += 1
                    ElseIf tssCANStatus.Text.StartsWith(lblMotorStatus.Text, StringComparison.Ordinal) = False Then
                        wrColor += 1
                    End If
                    If wrColor <> 0 Then tssCANStatus.Text = lblMotorStatus.Text & " : " & MTStDtTbl(DispFixedID - 1).ToString

                End If
            End If

            If PointDispOn Then
                For id_loop = 1 To MAX_CTRL_OBJ
                    PointDataDlg.lblNPt(id_loop - 1).Text = ""
                Next
            End If

        Else   ''停止時の表示設定
            If (TargetPosToMonit) Then lblTargetData.Text = ""
            lblNowPosData.Text = ""
            lblSpeedData.Text = ""
            lblDeviationData.Text = ""
            lblOutCurrentData.Text = ""
            lblMsrCurData.Text = ""
            lblVoltData.Text = ""
            lblTmprtData.Text = ""
            ' Stopping the monitor clears the values but keeps an abnormal motor state visible in
            ' red.
            If (MTStTbl(DispFixedID - 1) <= 3) Then
                pnlStatus.BackColor = Color.White
                lblMotorStatus.Text = ""
            Else
                Dim now_t = System.DateTime.Now
                pnlStatus.BackColor = Color.Red
                pnlStatus.ForeColor = Color.White
                If UBound(MOTOR_STATUS) >= MTStTbl(DispFixedID - 1) Then
                    lblMotorStatus.Text = MOTOR_STATUS(MTStTbl(DispFixedID - 1))
                Else
                    lblMotorStatus.Text = "Unknown"
                End If
                wrColor = 0
                If tssCANStatus.Text = "" Then
                    wrColor += 1
                ElseIf tssCANStatus.Text.StartsWith(lblMotorStatus.Text, StringComparison.Ordinal) = False Then
                    wrColor += 1
                End If
                If wrColor <> 0 Then tssCANStatus.Text = lblMotorStatus.Text & " : " & MTStDtTbl(DispFixedID - 1).ToString
            End If

            If PointDispOn Then
                For id_loop = 1 To MAX_CTRL_OBJ
                    PointDataDlg.lblNPt(id_loop - 1).Text = ""
                Next
            End If

        End If

    End Sub

    Public Sub IODisp(ByVal sw As Boolean)
        Dim ad_sw As UInteger
        Dim ad_ptr As Integer
        Dim ad_loop As Integer


        If (sw = True) Then    ''処理中の表示設定
            If (ConnectedID(DispFixedID - 1) <> UNCONNECTED_) Then
                ' The four AD values are shown only for a connected unit.
                For ad_ptr = 0 To 3
                    lblADData(ad_ptr).Text = ADdtTbl(DispFixedID - 1, ad_ptr)
                Next
            End If
            ' The mask starts at 1 and doubles each pass, testing bits 0–3. For example, DIOdTbl 5
            ' (binary 0101) shows H, L, H, L.
            ad_sw = 1
            For ad_loop = 0 To 3                          'DIOの表示
                If (DIOdTbl(DispFixedID - 1) And ad_sw) = 0 Then
                    lbldgio(ad_loop).Text = "L"
                Else
                    lbldgio(ad_loop).Text = "H"
                End If
                ad_sw <<= 1
            Next
        Else
            lblAD0Data.Text = ""
            lblAD1Data.Text = ""
            lblAD2Data.Text = ""
            lblAD3Data.Text = ""
            lblIOBit0.Text = ""
            lblIOBit1.Text = ""
            lblIOBit2.Text = ""
            lblIOBit3.Text = ""
            lblAD4Data.Text = ""
            lblAD5Data.Text = ""
            lblIOBank1Data.Text = ""
            lblIOBank2Data.Text = ""
            lblIOBank3Data.Text = ""
            lblIOBank4Data.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' 情報取得コマンド(0x41～0x48)を送り、応答の値(24bit符号付)を Value に返す。
    ''' 要求 "CC ID SEL 000000"、応答 "IDF 00 CC SEL 値(3byte) 00"。0:正常 -1:エラー(Value は変えない)
    ''' </summary>
    Public Function GetInfoData(ByVal ID As Integer, ByVal Cmd As Integer, ByVal Sel As Integer, ByRef Value As Integer) As Integer
        Dim CANLine As String = "" : Dim RBuf(256) As Byte : Dim RStr As String : Dim Ret As Integer : Dim i As Integer : Dim t As Integer
        ScriptClass.CANHeaderSetting(ID, CANLine, 6)
        ' The request is the header followed by Cmd, ID and Sel as two hex digits each and six
        ' zeros. For example, Cmd 0x41, ID 3 and Sel 0 give "410300000000" + CR.
        CANLine = CANLine & ZeroPlus(Hex(Cmd), 2) & ZeroPlus(Hex(ID), 2) & ZeroPlus(Hex(Sel), 2) & "000000" & vbCr
        CANPortDiscared()
        ' Tries OVER_LIMIT + 1 times. A failed write or a missing interface acceptance aborts with
        ' -1 at once, while a missing or non-matching reply packet leads to another try.
        For i = 0 To OVER_LIMIT
            If CANPortWrite(CANLine) <> 0 Then Return -1
            If GetPacketResponse() <> 13 Then Return -1
            Ret = CANPortPacketRead(RBuf, 0, 256)
            If Ret > 0 Then
                ' 最後の "t" からの応答パケットを見る
                RStr = System.Text.Encoding.ASCII.GetString(RBuf, 0, Ret)
                ' Only the last 't' in the received text is examined. From there, offset 5 is the
                ' ID digit, 9–10 the command, 11–12 the selector and 13–18 the six-digit value, so
                ' at least 19 characters are required.
                t = RStr.LastIndexOf("t"c)
                If t >= 0 AndAlso RStr.Length >= t + 19 AndAlso RStr.Substring(t + 5, 1) = Hex(ID) AndAlso
                        Convert.ToInt32(RStr.Substring(t + 9, 2), 16) = Cmd AndAlso Convert.ToInt32(RStr.Substring(t + 11, 2), 16) = Sel Then
                    Value = Convert.ToInt32(RStr.Substring(t + 13, 6), 16)
                    ' Sign-extends the 24-bit value. "FFFFFE" is 0xFFFFFE, which is above
                    ' 0x7FFFFF, so ORing it with &HFF000000 gives -2.
                    If Value > &H7FFFFF Then Value = Value Or &HFF000000
                    Return 0
                End If
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' スクリプト状態 0:停止 1:実行中 2:デバッグ 3:一時停止/強制停止 -1:CANエラー
    ''' </summary>
    Public Function IsScriptState(ByVal ID As Integer) As Integer
        Dim Sts As Integer
        ' Selector 1 of the motor-state command returns the script state. A communication failure
        ' returns ERROR_BUFFER.
        If GetInfoData(ID, Define.COM_READ_MTST, 1, Sts) <> 0 Then Return ERROR_BUFFER
        Return Sts
    End Function

    ''' <summary>
    ''' モータ状態を MTStTbl に読み込む。駆動中(1)・異常(11以上)はその値、それ以外は NORMAL_CHECK、-1:CANエラー
    ''' </summary>
    Public Function IsMotorState(ByVal ID As Integer, ByVal mode As Integer) As Integer
        ' The value is read straight into MTStTbl through ByRef. On failure the entry keeps its
        ' old value.
        If GetInfoData(ID, Define.COM_READ_MTST, 0, MTStTbl(ID - 1)) <> 0 Then Return ERROR_BUFFER
        ' The raw value is returned for MOTOR_ON and for TMPR_ERROR and above. All other states
        ' collapse to NORMAL_CHECK.
        If (MTStTbl(ID - 1) = Define.MotorState.MOTOR_ON) Or (MTStTbl(ID - 1) >= Define.MotorState.TMPR_ERROR) Then Return MTStTbl(ID - 1)
        Return NORMAL_CHECK
    End Function

    ''' <summary>
    ''' モータ状態・制御状態を読み込み、制御状態が変わった時(または CtrlStatusDispOn の時)停止ボタン表示を、毎回IDラベルを更新する
    ''' </summary>
    Public Sub MotionStateDisp(ByVal ID As Integer, ByVal mode As Integer)
        ' The old values are saved so that changes can be detected after both tables have been
        ' overwritten by the reads below.
        Dim OldSt As Integer = MTStTbl(ID - 1) : Dim OldCtrl As Integer = CtrlTbl(ID - 1)
        If GetInfoData(ID, Define.COM_READ_MTST, 0, MTStTbl(ID - 1)) <> 0 Then Exit Sub
        ' MTStDtTbl records when the motor state last changed. MonitorDisp shows this time next to
        ' an error name.
        If MTStTbl(ID - 1) <> OldSt Then MTStDtTbl(ID - 1) = DateTime.Now
        ' Selector 5 returns the control state. If either read fails, the method exits before the
        ' label refresh.
        If GetInfoData(ID, Define.COM_READ_MTST, 5, CtrlTbl(ID - 1)) <> 0 Then Exit Sub
        ' CtrlStatusDispOn forces one redraw of the stop buttons even when nothing changed, and is
        ' then cleared.
        If CtrlStatusDispOn(ID - 1) Or (CtrlTbl(ID - 1) <> OldCtrl) Then
            CtrlStatusDispOn(ID - 1) = False : ControlStatusDisp(ID)
        End If
        IndicateIDLabel(ID)
    End Sub

    ''' <summary>
    ''' 現在位置を NPosTbl に読み込み、表示中のIDならモニタに表示する。0:正常 -1:エラー
    ''' </summary>
    Public Function NowPosDisp(ByVal ID As Integer) As Integer
        ' The table is always updated on success. The label is updated only for the displayed ID
        ' while monitoring is checked.
        If GetInfoData(ID, Define.COM_READ_NPSN, 0, NPosTbl(ID - 1)) <> 0 Then Return -1
        If (ID = DispFixedID) And cbxMonitorON.Checked Then lblNowPosData.Text = NPosTbl(ID - 1).ToString
        Return 0
    End Function

    ''' <summary>
    ''' 目標位置を TPosTbl に読み込み、表示中のIDならモニタに表示する
    ''' </summary>
    Public Sub TrgPosDisp(ByVal ID As Integer)
        If GetInfoData(ID, Define.COM_READ_TPSN, 0, TPosTbl(ID - 1)) <> 0 Then Exit Sub
        ' The target label is also gated by TargetPosToMonit, the same flag MonitorDisp uses.
        If (ID = DispFixedID) And cbxMonitorON.Checked And TargetPosToMonit Then lblTargetData.Text = TPosTbl(ID - 1).ToString
    End Sub

    ''' <summary>
    ''' Left-pads str with zeros to fig characters. A longer string keeps its rightmost fig
    ''' characters, so "7" with fig 2 gives "07" and "1A3" with fig 2 gives "A3".
    ''' </summary>
    Public Function ZeroPlus(ByVal str As String, ByVal fig As Integer) As String

        '入力文字列の上位にゼロパディングするZeroPlus= strをfig桁数にする
        Dim dt_u As Integer
        Dim lpc As Integer

        ZeroPlus = str
        dt_u = (fig - str.Length)
        If dt_u > 0 Then
            ZeroPlus = str
            For lpc = 0 To dt_u - 1
                ZeroPlus = "0" & ZeroPlus
            Next
        ElseIf dt_u < 0 Then
            ZeroPlus = str.Substring((str.Length - fig), fig)
        End If
    End Function

    ''' <summary>
    ''' Left-pads with zeros like ZeroPlus, but a longer string keeps its leftmost fig characters:
    ''' "123" with fig 2 gives "12".
    ''' </summary>
    Public Function PadZeroM(ByVal src As String, ByVal fig As Integer) As String

        '入力文字列の上位にゼロパディングするPadZeroM= str

        Dim str_len As Integer
        Dim lpc As Integer

        str_len = src.Length
        If str_len < fig Then
            PadZeroM = ""
            For lpc = 0 To (fig - str_len - 1)
                PadZeroM += "0"
            Next
            PadZeroM += src
        Else
            PadZeroM = src.Substring(0, fig)
        End If
    End Function

    ''' <summary>
    ''' Pads with zeros on the right: "12" with fig 4 gives "1200". A longer string is cut to its
    ''' first fig characters.
    ''' </summary>
    Public Function PadZeroL(ByVal src As String, ByVal fig As Integer) As String

        '入力文字列の下位にゼロパディングするPadZeroL= str

        Dim str_len As Integer
        Dim lpc As Integer

        str_len = src.Length
        If str_len < fig Then
            PadZeroL = src
            For lpc = 0 To (fig - str_len - 1)
                PadZeroL += "0"
            Next
        Else
            PadZeroL = src.Substring(0, fig)
        End If
    End Function

    ''' <summary>
    ''' Pads with spaces on the right up to fig characters. A longer string is cut to its first fig
    ''' characters.
    ''' </summary>
    Public Function PadSpcL(ByVal src As String, ByVal fig As Integer) As String

        '入力文字列の下位に半角スペースをパディングするPadSpcL= str
        Dim str_len As Integer
        Dim lpc As Integer

        str_len = src.Length
        If str_len < fig Then
            PadSpcL = src
            For lpc = 0 To (fig - str_len - 1)
                PadSpcL += " "
            Next
        Else
            PadSpcL = src.Substring(0, fig)
        End If
    End Function

End Class
