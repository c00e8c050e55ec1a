' Runs when the serial port reports incoming bytes: it copies each byte into the shared ring
' buffer CR_Buffer and tracks two packet kinds inside the byte stream. A 't' byte opens a packet
' that is mirrored into p_ComBuf until a carriage return. A 'z' byte opens a packet that is only
' counted until its carriage return. A BEL byte turns the link off and is removed from the ring.
' Finished 't' packets with a '3' in position 1 are decoded from ASCII hex into a command ID and a
' slot number, which set motor, motion-end and status-display flags. IsReceiveMotorCont and
' IsReceiveMotorContTi later read those motor flags. Every failure path stops monitoring and
' reports through the UI thread.
Imports System.IO.Ports
Partial Public Class EditorMain
    Inherits System.Windows.Forms.Form

    '受信バッファサイズ
    '受信バッファ

    Private Sub SerialPort_DataReceived(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs)
        '受信データあり
        Dim errDisp As New errDispDelegate(AddressOf StatusDisplay)
        ' The SerialPort DataReceived event is raised on a thread other than the UI thread, so
        ' every message, error code and packet dump below goes to the form through BeginInvoke
        ' with one of these delegates, never through a direct call.
        Dim errCodeDisp As New errCodeDispDelegate(AddressOf ErrCodeStatusDisplay)
        ' PacketStr turns p_ComBuf into readable text for the ring buffer underflow message, which
        ' is shown only when Debug_Mode is above 1.
        Dim PacketStr As New PacketString(AddressOf BytesToString)
        ' Starts as Nothing and is resized to two slots only when a BEL byte is seen: slot 0 holds
        ' the byte and slot 1 holds the message, and both go to ErrCodeStatusDisplay together.
        Dim qpara() As Object = Nothing
        Dim i As Integer
        Dim Receive_ID As Integer
        Dim Data As Byte
        Dim Data_B As Byte
        Dim Resp_Data As Byte
        Dim rlen As Integer
        Dim rchar As Byte
        Dim t1 As DateTime
        Dim t2 As DateTime
        Dim t3 As DateTime
        Dim tsp As TimeSpan
        Dim Str As String = Nothing

        ' t1 marks when the handler starts, so the handler's total time can be measured at the
        ' end. RcvCnt counts handler calls. CR_Busy stays 1 while the handler runs, and every exit
        ' path, normal or error, sets it back to 0.
        t1 = System.DateTime.Now
        RcvCnt += 1
        CR_Busy = 1
        Try
            '受信バッファ内の受信バイト数を取得
            rlen = SerialPort.BytesToRead
        Catch ex As Exception
            ' This is the error pattern used for every failure in the handler. It sets MonitorStop
            ' and clears CANEnable, queues the message on the UI thread, releases CR_Busy and
            ' leaves at once. Bytes already stored stay in the ring buffer, and any half-received
            ' packet state is kept as it is.
            MonitorStop = True
            CANEnable = False
            BeginInvoke(errDisp, ERR_MSG_INT_CAN_PORT_BYTES_TO_READ_EX() & ex.Message)
            CR_Busy = 0
            Exit Sub
        End Try
        ' The loop reads one byte per pass and reads BytesToRead again after each byte. The
        ' handler therefore drains everything that arrives while it runs, not only the count seen
        ' on entry.
        If Not rlen = 0 Then
            While rlen > 0
                Try
                    '1バイトを受信
                    rchar = CByte(SerialPort.ReadByte)
                Catch ex As Exception
                    MonitorStop = True
                    CANEnable = False
                    BeginInvoke(errDisp, ERR_MSG_INT_CAN_PORT_READ_BYTE_EX() & ex.Message)
                    CR_Busy = 0
                    Exit Sub
                End Try
                Try
                    '受信バッファ内の受信バイト数を取得
                    rlen = SerialPort.BytesToRead
                Catch ex As Exception
                    MonitorStop = True
                    CANEnable = False
                    BeginInvoke(errDisp, ERR_MSG_INT_CAN_PORT_BYTES_TO_READ_LOOP_EX() & ex.Message)
                    CR_Busy = 0
                    Exit Sub
                End Try
                ' CR_Counter is the number of unread bytes in the ring. When it has reached
                ' CR_BF_SIZE, the byte just read is dropped without being stored, an overflow
                ' message is queued, and reading goes on.
                If CR_Counter < CR_BF_SIZE Then
                    'データをバッファに格納
                    CR_Buffer(CR_SetPointer) = rchar
                    ' CR_TPointer keeps the slot of the byte just stored. The packet start code
                    ' copies it into p_ComPoit or z_Point so that the packet's first byte can be
                    ' found in the ring later.
                    CR_TPointer = CR_SetPointer
                    CR_Counter += 1
                    ' The write index wraps. For example, with CR_BF_SIZE 1024 and CR_SetPointer
                    ' 1023, the next byte goes to slot 0.
                    CR_SetPointer = (CR_SetPointer + 1) Mod CR_BF_SIZE
                    ' max keeps the highest fill level seen, which shows how close the ring has
                    ' come to overflowing.
                    If max < CR_Counter Then
                        max = CR_Counter
                    End If
                    ' A 't' packet is open. Its bytes are stored in the ring as above and are also
                    ' mirrored into p_ComBuf for decoding.
                    If p_Flag Then
                        ' Bytes past the end of p_ComBuf are not stored, but p_Counter still
                        ' counts them. DiscardOnePacket is therefore always given the real packet
                        ' length, while the decoder sees only the first UBound+1 bytes.
                        If p_Counter <= UBound(p_ComBuf) Then
                            p_ComBuf(p_Counter) = rchar
                        End If
                        p_Counter += 1
                        ' A carriage return ends the packet. p_Counter now includes both the
                        ' leading 't' and the CR.
                        If rchar = 13 Then
                            ' A packet needs more than 10 bytes before positions 9 and 10 can be
                            ' read. Shorter packets are discarded in the final Else branch without
                            ' being decoded.
                            If p_Counter > 10 Then '// Destinate to a Particular Serial Port // 
                                Try
                                    ' Positions 9 and 10 are two ASCII hex digits: the high nibble
                                    ' and then the low nibble of the command ID. A byte below &H3A
                                    ' is a digit and has '0' taken away. Any other byte has &H37
                                    ' taken away, so that 'A' becomes 10. For example, "5E" gives
                                    ' (&H35-&H30)<<4 = &H50, plus &H45-&H37 = &HE, so the ID is
                                    ' &H5E. Only digits and uppercase A–F give values from 0 to
                                    ' 15.
                                    Receive_ID = 0
                                    If p_ComBuf(9) < &H3A Then
                                        Receive_ID = (p_ComBuf(9) - &H30) << 4
                                    Else
                                        Receive_ID = (p_ComBuf(9) - &H37) << 4
                                    End If
                                    If p_ComBuf(10) < &H3A Then
                                        Receive_ID += (p_ComBuf(10) - &H30)
                                    Else
                                        Receive_ID += (p_ComBuf(10) - &H37)
                                    End If
                                    ' Position 3 is a single hex digit, Data, from 0 to 15. The
                                    ' branches below use Data as a slot number (1 to 14 picks one
                                    ' slot, 0 means all 14) or as the special value 15. A byte
                                    ' below '0' makes the result negative, which CByte rejects by
                                    ' throwing, and the catch then stops monitoring.
                                    If p_ComBuf(3) < &H3A Then
                                        Data = CByte(p_ComBuf(3) - CByte(&H30))
                                    Else
                                        Data = CByte(p_ComBuf(3) - CByte(&H37))
                                    End If
                                Catch ex As Exception
                                    MonitorStop = True
                                    CANEnable = False
                                    BeginInvoke(errDisp, ERR_MSG_INT_CHECK_CMD_ID_EX() & ex.Message)
                                    CR_Busy = 0
                                    Exit Sub
                                End Try
                                ' Only packets whose position 1 is the character '3' (&H33) go
                                ' through the command branches. Every other finished packet goes
                                ' to the status-display Else branch further down.
                                If p_ComBuf(1) = &H33 Then
                                    ' For IDs &H67 and &H68, the motor-continue flags are set and
                                    ' timestamped so that IsReceiveMotorCont can time them out
                                    ' later. The flags are left unchanged in maintenance mode or
                                    ' during a forced outage. Like every branch below, this one is
                                    ' skipped while LastSendCommandNo is &H30. VB And and Or do
                                    ' not short-circuit, so every part of each condition is
                                    ' evaluated.
                                    If (Receive_ID = &H67 Or Receive_ID = &H68) And Not (LastSendCommandNo = &H30) Then
                                        Try
                                            If (Mainte_Mode = 0) AndAlso ForcedOutegeFlag = False Then
                                                ' When Data is 0, all 14 slots are marked. Otherwise
                                                ' only slot Data-1 is marked, so Data 3 sets
                                                ' ReceiveMotorCont(2).
                                                If Data = 0 Then
                                                    For i = 1 To 14
                                                        ReceiveMotorCont(i - 1) = True
                                                        ReceiveMotorContTime(i - 1) = System.DateTime.Now
                                                    Next
                                                Else
                                                    ReceiveMotorCont(Data - 1) = True
                                                    ReceiveMotorContTime(Data - 1) = System.DateTime.Now
                                                End If
                                            End If
                                            '1パケット分を読み捨てる
                                            DiscardOnePacket(p_Counter)
                                            ' An underflow can only show up here, right after
                                            ' DiscardOnePacket has lowered CR_Counter. The
                                            ' contents of p_ComBuf are formatted on the UI thread
                                            ' and reported along with the message.
                                            If Debug_Mode > 1 Then
                                                If CR_Counter < 0 Then
                                                    BeginInvoke(PacketStr, p_ComBuf, Str)
                                                    BeginInvoke(errDisp, "リング・バッファ・アンダー・フロー、受信：" & Str)
                                                End If
                                            End If
                                            ' Clearing p_Counter and p_Flag sends the next byte
                                            ' back to the start-detection code, which waits for a
                                            ' new 't' or 'z'.
                                            p_Counter = 0
                                            p_Flag = 0 ' // Reset the Serial Detect Buffer ... // 
                                        Catch ex As Exception
                                            MonitorStop = True
                                            CANEnable = False
                                            BeginInvoke(errDisp, ERR_MSG_INT_RECEIVE_UNEXPECTED_CMD_EX() & ex.Message)
                                            CR_Busy = 0
                                            Exit Sub
                                        End Try
                                    ElseIf Receive_ID = &H44 And Not (LastSendCommandNo = &H30) And Not (LastSendCommandNo = &H44) And Data = &HF Then
                                        Try
                                            '1パケット分を読み捨てる
                                            DiscardOnePacket(p_Counter)
                                            If Debug_Mode > 1 Then
                                                If CR_Counter < 0 Then
                                                    BeginInvoke(PacketStr, p_ComBuf, Str)
                                                    BeginInvoke(errDisp, "リング・バッファ・アンダー・フロー、受信：" & Str)
                                                End If
                                            End If
                                            p_Counter = 0
                                            p_Flag = 0 ' // Reset the Serial Detect Buffer ... // 
                                        Catch ex As Exception
                                            MonitorStop = True
                                            CANEnable = False
                                            BeginInvoke(errDisp, ERR_MSG_INT_RECEIVE_UNEXPECTED_CMD_EX() & ex.Message)
                                            CR_Busy = 0
                                            Exit Sub
                                        End Try
                                        ' SCRIPT実行応答 ... SCRIPT LOAD (SCRL) is Received ... // 
                                    ElseIf Not (LastSendCommandNo = &H30) And Receive_ID = &H5E Then
                                        Try
                                            If p_ComBuf(12) < &H3A Then
                                                Data_B = CByte(p_ComBuf(12) - CByte(&H30))
                                            Else
                                                Data_B = CByte(p_ComBuf(12) - CByte(&H37))
                                            End If
                                            If p_ComBuf(13) < &H3A Then
                                                Resp_Data = CByte((p_ComBuf(13) - &H30) << 4)
                                            Else
                                                Resp_Data = CByte((p_ComBuf(13) - &H37) << 4)
                                            End If
                                            If p_ComBuf(14) < &H3A Then
                                                Resp_Data = CByte(Resp_Data + (p_ComBuf(14) - &H30))
                                            Else
                                                Resp_Data = CByte(Resp_Data + (p_ComBuf(14) - &H37))
                                            End If
                                            ' The packet is discarded whatever the response byte
                                            ' is. MotionEndFlag for slot Data_B-1 is set only when
                                            ' Resp_Data equals COM_MOTR_CONT_TIME_MAX, and then
                                            ' only if that slot's ModelName is neither 7 nor 8.
                                            If Resp_Data = COM_MOTR_CONT_TIME_MAX Then
                                                '1パケット分を読み捨てる
                                                DiscardOnePacket(p_Counter)
                                                If Debug_Mode > 1 Then
                                                    If CR_Counter < 0 Then
                                                        BeginInvoke(PacketStr, p_ComBuf, Str)
                                                        BeginInvoke(errDisp, "リング・バッファ・アンダー・フロー、受信：" & Str)
                                                    End If
                                                End If
                                                p_Counter = 0
                                                p_Flag = 0 ' // Reset the Serial Detect Buffer ... // 
                                                ' Data_B is used as a 1-based slot number here. A
                                                ' slot digit of 0 would index -1, which throws, and
                                                ' the catch then stops monitoring.
                                                If ModelName(Data_B - 1) <> 7 And ModelName(Data_B - 1) <> 8 Then
                                                    MotionEndFlag(Data_B - 1) = True
                                                End If
                                            Else
                                                '1パケット分を読み捨てる
                                                DiscardOnePacket(p_Counter)
                                                If Debug_Mode > 1 Then
                                                    If CR_Counter < 0 Then
                                                        BeginInvoke(PacketStr, p_ComBuf, Str)
                                                        BeginInvoke(errDisp, "リング・バッファ・アンダー・フロー、受信：" & Str)
                                                    End If
                                                End If
                                                p_Counter = 0
                                                p_Flag = 0 ' // Reset the Serial Detect Buffer ... // 
                                            End If
                                        Catch ex As Exception
                                            MonitorStop = True
                                            CANEnable = False
                                            BeginInvoke(errDisp, ERR_MSG_INT_RESPONSE_SCRP_EX() & ex.Message)
                                            CR_Busy = 0
                                            Exit Sub
                                        End Try
                                        ' 位置コマンド実行応答 ... SCRIPT LOAD (SCRL) is Received ... // 
                                    ElseIf Not (LastSendCommandNo = &H30) And Receive_ID = &H5C Then
                                        Try
                                            If p_ComBuf(12) < &H3A Then
                                                Data_B = CByte(p_ComBuf(12) - CByte(&H30))
                                            Else
                                                Data_B = CByte(p_ComBuf(12) - CByte(&H37))
                                            End If
                                            If p_ComBuf(13) < &H3A Then
                                                Resp_Data = CByte((p_ComBuf(13) - &H30) << 4)
                                            Else
                                                Resp_Data = CByte((p_ComBuf(13) - &H37) << 4)
                                            End If
                                            If p_ComBuf(14) < &H3A Then
                                                Resp_Data = CByte(Resp_Data + (p_ComBuf(14) - &H30))
                                            Else
                                                Resp_Data = CByte(Resp_Data + (p_ComBuf(14) - &H37))
                                            End If
                                            If Resp_Data = COM_MOTR_CONT_TIME_MAX Then
                                                '1パケット分を読み捨てる
                                                DiscardOnePacket(p_Counter)
                                                If Debug_Mode > 1 Then
                                                    If CR_Counter < 0 Then
                                                        BeginInvoke(PacketStr, p_ComBuf, Str)
                                                        BeginInvoke(errDisp, "リング・バッファ・アンダー・フロー、受信：" & Str)
                                                    End If
                                                End If
                                                p_Counter = 0
                                                p_Flag = 0 ' // Reset the Serial Detect Buffer ... // 
                                                If ModelName(Data_B - 1) <> 7 And ModelName(Data_B - 1) <> 8 Then
                                                    MotionEndFlag(Data_B - 1) = True
                                                End If
                                            Else
                                                '1パケット分を読み捨てる
                                                DiscardOnePacket(p_Counter)
                                                If Debug_Mode > 1 Then
                                                    If CR_Counter < 0 Then
                                                        BeginInvoke(PacketStr, p_ComBuf, Str)
                                                        BeginInvoke(errDisp, "リング・バッファ・アンダー・フロー、受信：" & Str)
                                                    End If
                                                End If
                                                p_Counter = 0
                                                p_Flag = 0 ' // Reset the Serial Detect Buffer ... // 
                                            End If
                                        Catch ex As Exception
                                            MonitorStop = True
                                            CANEnable = False
                                            ' Unlike the other failure paths, this one reports
                                            ' with Invoke. The handler thread therefore waits
                                            ' until the UI thread has shown the message, and only
                                            ' then releases CR_Busy.
                                            Invoke(errDisp, ERR_MSG_INT_RESPONSE_POINTGO_EX() & ex.Message)
                                            CR_Busy = 0
                                            Exit Sub
                                        End Try
                                        ' SCRIPT実行応答 ... SCRIPT RUN (SCRU) is Received ... // 
                                    ElseIf Not (LastSendCommandNo = &H30) And Receive_ID = &H5F Then
                                        Try
                                            '1パケット分を読み捨てる
                                            DiscardOnePacket(p_Counter)
                                            If Debug_Mode > 1 Then
                                                If CR_Counter < 0 Then
                                                    BeginInvoke(PacketStr, p_ComBuf, Str)
                                                    BeginInvoke(errDisp, "リング・バッファ・アンダー・フロー、受信：" & Str)
                                                End If
                                            End If
                                            p_Counter = 0
                                            p_Flag = 0 ' // Reset the Serial Detect Buffer ... // 
                                        Catch ex As Exception
                                            MonitorStop = True
                                            CANEnable = False
                                            BeginInvoke(errDisp, ERR_MSG_INT_EXECUTE_SCRIPT_EX() & ex.Message)
                                            CR_Busy = 0
                                            Exit Sub
                                        End Try
                                        ' 位置コマンド実行応答 ... SCRIPT RUN (SCRU) is Received ... // 
                                    ElseIf Not (LastSendCommandNo = &H30) And Receive_ID = &H5D Then
                                        Try
                                            '1パケット分を読み捨てる
                                            DiscardOnePacket(p_Counter)
                                            If Debug_Mode > 1 Then
                                                If CR_Counter < 0 Then
                                                    BeginInvoke(PacketStr, p_ComBuf, Str)
                                                    BeginInvoke(errDisp, "リング・バッファ・アンダー・フロー、受信：" & Str)
                                                End If
                                            End If
                                            p_Counter = 0
                                            p_Flag = 0 ' // Reset the Serial Detect Buffer ... // 
                                        Catch ex As Exception
                                            MonitorStop = True
                                            CANEnable = False
                                            BeginInvoke(errDisp, ERR_MSG_INT_EXECUTE_POINTGO_EX() & ex.Message)
                                            CR_Busy = 0
                                            Exit Sub
                                        End Try
                                        '強制アウテージ受信, 受信と発信が重複した際に、無視する場合があり
                                    ElseIf (Not (LastSendCommandNo = P_BF_SIZE) And Not (LastSendCommandNo = &H3A) And Not (LastSendCommandNo = &H30) And (Receive_ID = &H44 Or Receive_ID = &H53 Or Receive_ID = &H54) And Data = 0) Then
                                        Try
                                            ' Position 5 is read as one hex digit. Any value from
                                            ' 0 to 14 marks every connected slot (ConnectedID not
                                            ' 0) for a status display refresh, because the outage
                                            ' message applies to the whole bus.
                                            If p_ComBuf(5) < &H3A Then
                                                Data_B = CByte(p_ComBuf(5) - CByte(&H30))
                                            Else
                                                Data_B = CByte(p_ComBuf(5) - CByte(&H37))
                                            End If
                                            If (Data_B >= 0 And Data_B <= 14) Then
                                                For i = 1 To 14
                                                    If ConnectedID(i - 1) <> 0 Then
                                                        CtrlStatusDispOn(i - 1) = True
                                                    End If
                                                Next
                                            End If
                                            ' For &H53, the motor-continue flags are cleared. The
                                            ' branch condition requires Data to be 0, so all 14
                                            ' slots are cleared, and IsReceiveMotorContTi then
                                            ' reports False.
                                            If Receive_ID = &H53 Then
                                                If Data = 0 Then
                                                    For i = 1 To 14
                                                        ReceiveMotorCont(i - 1) = False
                                                    Next
                                                Else
                                                    ReceiveMotorCont(Data - 1) = False
                                                End If
                                            End If
                                            '1パケット分を読み捨てる
                                            DiscardOnePacket(p_Counter)
                                            If Debug_Mode > 1 Then
                                                If CR_Counter < 0 Then
                                                    BeginInvoke(PacketStr, p_ComBuf, Str)
                                                    BeginInvoke(errDisp, "リング・バッファ・アンダー・フロー、受信：" & Str)
                                                End If
                                            End If
                                            p_Counter = 0
                                            p_Flag = 0 ' // Reset the Serial Detect Buffer ... // 
                                        Catch ex As Exception
                                            MonitorStop = True
                                            CANEnable = False
                                            BeginInvoke(errDisp, ERR_MSG_INT_STETUS_FOCED_OUTAGE_EX() & ex.Message)
                                            CR_Busy = 0
                                            Exit Sub
                                        End Try
                                    ElseIf Not (LastSendCommandNo = P_BF_SIZE) And Not (LastSendCommandNo = &H3A) And Not (LastSendCommandNo = &H30) And (Receive_ID = &H53 Or Receive_ID = &H54) And Data >= 0 And Data <= 14 Then
                                        Try
                                            If ConnectedID(Data - 1) <> 0 Then
                                                CtrlStatusDispOn(Data - 1) = True
                                            End If
                                            '1パケット分を読み捨てる
                                            DiscardOnePacket(p_Counter)
                                            If Debug_Mode > 1 Then
                                                If CR_Counter < 0 Then
                                                    BeginInvoke(PacketStr, p_ComBuf, Str)
                                                    BeginInvoke(errDisp, "リング・バッファ・アンダー・フロー、受信：" & Str)
                                                End If
                                            End If
                                            p_Counter = 0
                                            p_Flag = 0 ' // Reset the Serial Detect Buffer ... // 
                                        Catch ex As Exception
                                            MonitorStop = True
                                            CANEnable = False
                                            BeginInvoke(errDisp, ERR_MSG_INT_TRG_FOCED_OUTAGE_EX() & ex.Message)
                                            CR_Busy = 0
                                            Exit Sub
                                        End Try
                                    ElseIf Not (LastSendCommandNo = P_BF_SIZE) And Not (LastSendCommandNo = &H3A) And Not (LastSendCommandNo = &H30) And Not (LastSendCommandNo = Receive_ID) Then ' Any other Data ...
                                        Try
                                            '1パケット分を読み捨てる
                                            DiscardOnePacket(p_Counter)
                                            If Debug_Mode > 1 Then
                                                If CR_Counter < 0 Then
                                                    BeginInvoke(PacketStr, p_ComBuf, Str)
                                                    BeginInvoke(errDisp, "リング・バッファ・アンダー・フロー、受信：" & Str)
                                                End If
                                            End If
                                            p_Counter = 0
                                            p_Flag = 0 ' // Reset the Serial Detect Buffer ... // 
                                        Catch ex As Exception
                                            MonitorStop = True
                                            CANEnable = False
                                            BeginInvoke(errDisp, String.Format(ERR_MSG_INT_CMD_EX(), Receive_ID.ToString("X2")) & ex.Message)
                                            CR_Busy = 0
                                            Exit Sub
                                        End Try
                                    End If
                                    ' SeedId = 15 is All Papket ...
                                    If Data <> 15 Then
                                        ' For every Data value except 15, DiscardOnePacket is
                                        ' called once more with the current p_Counter, and the
                                        ' packet state is reset again. Any branch that ran above
                                        ' has already set p_Counter to 0.
                                        Try
                                            '1パケット分を読み捨てる
                                            DiscardOnePacket(p_Counter)
                                            If Debug_Mode > 1 Then
                                                If CR_Counter < 0 Then
                                                    BeginInvoke(PacketStr, p_ComBuf, Str)
                                                    BeginInvoke(errDisp, "リング・バッファ・アンダー・フロー、受信：" & Str)
                                                End If
                                            End If
                                            p_Counter = 0
                                            p_Flag = 0 ' // Reset the Serial Detect Buffer ... // 
                                        Catch ex As Exception
                                            MonitorStop = True
                                            CANEnable = False
                                            BeginInvoke(errDisp, String.Format(ERR_MSG_INT_CMD_EX(), Receive_ID.ToString("X2")) & ex.Message)
                                            CR_Busy = 0
                                            Exit Sub
                                        End Try
                                    Else
                                        ' When Data is 15, the packet is not discarded through
                                        ' DiscardOnePacket. Instead p_ComBuf is filled with zeros,
                                        ' with p_Counter itself serving as the loop index, and the
                                        ' counters are then reset. Its bytes stay in the ring
                                        ' buffer.
                                        p_Flag = 0
                                        For p_Counter = 0 To UBound(p_ComBuf) Step 1
                                            p_ComBuf(p_Counter) = 0
                                        Next p_Counter
                                        p_Counter = 0
                                    End If
                                Else
                                    ' A finished packet without '3' at position 1 is handled here.
                                    ' For IDs &H44, &H53 and &H54 it marks every connected slot
                                    ' for a status display refresh when position 5 decodes to a
                                    ' value from 0 to 14. The packet is then discarded.
                                    Try
                                        ' 状態のモデルネームと略図表示 ...
                                        If (Receive_ID = &H44 Or Receive_ID = &H53 Or Receive_ID = &H54) Then
                                            If p_ComBuf(5) < &H3A Then
                                                Data_B = CByte(p_ComBuf(5) - CByte(&H30))
                                            Else
                                                Data_B = CByte(p_ComBuf(5) - CByte(&H37))
                                            End If
                                            If (Data_B >= 0 And Data_B <= 14) Then
                                                For i = 1 To 14
                                                    If ConnectedID(i - 1) <> 0 Then
                                                        CtrlStatusDispOn(i - 1) = True
                                                    End If
                                                Next
                                            End If
                                        End If
                                        If p_ComBuf(12) < &H3A Then
                                            Data_B = CByte(p_ComBuf(12) - CByte(&H30))
                                        Else
                                            Data_B = CByte(p_ComBuf(12) - CByte(&H37))
                                        End If
                                        '1パケット分を読み捨てる
                                        DiscardOnePacket(p_Counter)
                                        If Debug_Mode > 1 Then
                                            If CR_Counter < 0 Then
                                                BeginInvoke(PacketStr, p_ComBuf, Str)
                                                BeginInvoke(errDisp, "リング・バッファ・アンダー・フロー、受信：" & Str)
                                            End If
                                        End If
                                        p_Counter = 0
                                        p_Flag = 0 ' // Reset the Serial Detect Buffer ... // 
                                    Catch ex As Exception
                                        MonitorStop = True
                                        CANEnable = False
                                        BeginInvoke(errDisp, ERR_MSG_INT_IGNORE_SHORT_MSG_EX() & ex.Message)
                                        CR_Busy = 0
                                        Exit Sub
                                    End Try
                                End If
                            Else ' // ************* Ring Buffer Read ... *************** //// 
                                ' This handles packets of 10 bytes or fewer, counting the 't' and
                                ' the CR. They are discarded from the ring without being decoded.
                                Try
                                    '1パケット分を読み捨てる
                                    DiscardOnePacket(p_Counter)
                                    If Debug_Mode > 1 Then
                                        If CR_Counter < 0 Then
                                            BeginInvoke(PacketStr, p_ComBuf, Str)
                                            BeginInvoke(errDisp, "リング・バッファ・アンダー・フロー、受信：" & Str)
                                        End If
                                    End If
                                    p_Counter = 0
                                    p_Flag = 0 ' // Reset the Serial Detect Buffer ... // 
                                Catch ex As Exception
                                    MonitorStop = True
                                    CANEnable = False
                                    BeginInvoke(errDisp, ERR_MSG_INT_IGNORE_SHORT_PACKET_EX() & ex.Message)
                                    CR_Busy = 0
                                    Exit Sub
                                End Try
                            End If
                        ElseIf rchar = 7 Then
                            ' A BEL byte inside an open 't' packet disables both CAN and COM and
                            ' sends the code and message to ErrCodeStatusDisplay. The packet stays
                            ' open, so later bytes keep adding to it until a CR arrives.
                            CANEnable = False
                            COMEnable = False
                            Array.Resize(qpara, 2)
                            qpara(0) = rchar
                            qpara(1) = ERR_MSG_INT_CANUSB_RESPONSE_BEL()
                            BeginInvoke(errCodeDisp, qpara)
                            ' The write index is stepped back by one so the BEL byte drops out of
                            ' the ring. It wraps from 0 to CR_BF_SIZE-1. The BEL stays in p_ComBuf
                            ' at its old position, but p_Counter is lowered, so the next byte
                            ' overwrites it.
                            If CR_Counter > 0 Then
                                If CR_SetPointer <= 0 Then
                                    CR_SetPointer = CR_BF_SIZE - 1
                                Else
                                    CR_SetPointer -= 1
                                End If
                                CR_Counter -= 1
                                p_Counter -= 1
                                If Debug_Mode > 1 Then
                                    If CR_Counter < 0 Then
                                        BeginInvoke(PacketStr, p_ComBuf, Str)
                                        BeginInvoke(errDisp, "リング・バッファ・アンダー・フロー、受信：" & Str)
                                    End If
                                End If
                            End If
                        End If
                    ElseIf z_Flag Then
                        ' A 'z' packet is only counted. None of its bytes go into p_ComBuf.
                        ' z_Counter starts at 1 so that it includes the leading 'z'.
                        z_Counter += 1
                        If rchar = 13 Then '// Destinate to a Particular Serial Port // 
                            '1パケット分を読み捨てる
                            DiscardOnePacket(z_Counter)
                            ' Each CR that closes a 'z' packet removes the whole packet from the
                            ' ring and adds one to z_AckCount.
                            z_AckCount += 1
                            If Debug_Mode > 1 Then
                                If CR_Counter < 0 Then
                                    BeginInvoke(PacketStr, p_ComBuf, Str)
                                    BeginInvoke(errDisp, "リング・バッファ・アンダー・フロー、受信：" & Str)
                                End If
                            End If
                            z_Counter = 0
                            z_Flag = 0 ' // Reset the Serial Detect Buffer ... // 
                        End If
                    Else
                        Try
                            ' While no packet is open, 't' (&H74) starts a mirrored packet: it is
                            ' written to p_ComBuf(0) and p_Counter becomes 1, which lines up the
                            ' decoder positions above. All other bytes except 'z' and BEL stay in
                            ' the ring and are not tracked.
                            If rchar = &H74 Then '//UNSIGNED SHORT int //
                                p_Flag = 1
                                ' p_ComPoit remembers which ring slot holds the 't' that starts
                                ' the packet.
                                p_ComPoit = CR_TPointer
                                p_Counter = 0
                                p_ComBuf(p_Counter) = rchar
                                p_Counter += 1
                            ElseIf rchar = &H7A Then
                                ' 'z' (&H7A) starts a counted packet, and z_Point remembers which
                                ' ring slot holds its first byte.
                                z_Flag = 1
                                z_Point = CR_TPointer
                                z_Counter = 1
                            ElseIf rchar = 7 Then
                                ' A BEL byte outside a packet always clears CANEnable. When
                                ' OPEN_SQ is set, the BEL is neither reported nor removed, and it
                                ' stays in the ring. Unlike a BEL inside a packet, this path
                                ' leaves COMEnable unchanged.
                                CANEnable = False
                                If Not OPEN_SQ Then
                                    Array.Resize(qpara, 2)
                                    qpara(0) = rchar
                                    qpara(1) = ERR_MSG_INT_CANUSB_RESPONSE_BEL()
                                    BeginInvoke(errCodeDisp, qpara)
                                    If CR_Counter > 0 Then
                                        If CR_SetPointer <= 0 Then
                                            CR_SetPointer = CR_BF_SIZE - 1
                                        Else
                                            CR_SetPointer -= 1
                                        End If
                                        CR_Counter -= 1
                                        If Debug_Mode > 1 Then
                                            If CR_Counter < 0 Then
                                                BeginInvoke(PacketStr, p_ComBuf, Str)
                                                BeginInvoke(errDisp, "リング・バッファ・アンダー・フロー、受信：" & Str)
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Catch ex As Exception
                            MonitorStop = True
                            CANEnable = False
                            BeginInvoke(errDisp, ERR_MSG_INT_DETECT_PACKET_START_EX() & ex.Message)
                            CR_Busy = 0
                            Exit Sub
                        End Try
                    End If
                    t3 = DateTime.Now
                    ' While a 't' packet is open and no bytes are waiting, the handler keeps
                    ' polling BytesToRead for up to TIME_OVER seconds from t3, so the rest of the
                    ' packet can be read in the same call. On timeout, rlen is still 0 and the
                    ' outer loop ends. p_Flag stays set, so the next DataReceived call carries on
                    ' with the same packet.
                    While (p_Flag <> 0) And (rlen <= 0)
                        t2 = DateTime.Now
                        tsp = t2.Subtract(t3)
                        If tsp.TotalMilliseconds >= TIME_OVER * 1000 Then
                            Exit While
                        End If
                        Try
                            '受信バッファ内の受信バイト数を取得
                            rlen = SerialPort.BytesToRead
                        Catch ex As Exception
                            MonitorStop = True
                            CANEnable = False
                            BeginInvoke(errDisp, ERR_MSG_INT_CAN_PORT_BYTES_TO_READ_LOOP_EX() & ex.Message)
                            CR_Busy = 0
                            Exit Sub
                        End Try
                    End While
                Else
                    ' This only reports the overflow. The byte already read is lost, and the loop
                    ' goes on with the next byte.
                    BeginInvoke(errDisp, ERR_MSG_INT_CAN_READ_BUFFER_OVERFLOW())
                End If
            End While
        Else
        End If

        If p_Flag Then
            p_Flag = p_Flag
        End If
        ' RcvTsp keeps the longest time any single call of this handler has taken, including time
        ' spent in the wait loop.
        t2 = DateTime.Now
        tsp = t2.Subtract(t1)
        If RcvTsp < tsp Then
            RcvTsp = tsp
        End If
        CR_Busy = 0
    End Sub
    '************* End of SerialPort.DataReceivedHandler ****************//

    Public Function IsReceiveMotorCont() As Boolean
        ' Reports whether any motor-continue flag is still within COM_MOTR_CONT_TIME_MAX
        ' milliseconds of its timestamp. Flags that have run out are cleared along the way. Slots
        ' are checked in order from 1 to 14, and the check stops at the first live flag, so
        ' expired flags after that slot are not cleared during this call.
        Dim i As Integer
        Dim tdiff As Double
        Dim t As DateTime

        t = System.DateTime.Now
        IsReceiveMotorCont = False
        For i = 1 To 14
            If ReceiveMotorCont(i - 1) Then
                ' Remaining time is the timestamp plus the limit, minus now. For example, with a
                ' limit of 1000 ms, a flag stamped 1200 ms ago gives -200 and is cleared, while
                ' one stamped 300 ms ago gives 700 and makes the result True.
                tdiff = ReceiveMotorContTime(i - 1).AddMilliseconds(COM_MOTR_CONT_TIME_MAX).Subtract(t).TotalMilliseconds
                ' An expired flag is cleared and the search continues. The result stays False
                ' unless a later slot is still live.
                If tdiff < 0 Then
                    IsReceiveMotorCont = False
                    ReceiveMotorCont(i - 1) = False
                Else
                    IsReceiveMotorCont = True
                    Exit For
                End If
            End If
        Next
    End Function

    ''' <summary>
    ''' Reports whether any motor-continue flag is set, without checking timestamps and without
    ''' clearing anything. Unlike IsReceiveMotorCont, it therefore stays True for a stale flag until
    ''' IsReceiveMotorCont or a forced outage for &amp;H53 clears it.
    ''' </summary>
    Public Function IsReceiveMotorContTi() As Boolean
        Dim i As Integer

        IsReceiveMotorContTi = False
        For i = 1 To 14
            ' The loop stops at the first set flag, and all 14 slots are checked only when none is
            ' set.
            If ReceiveMotorCont(i - 1) Then
                IsReceiveMotorContTi = True
                Exit For
            End If
        Next
    End Function

End Class
