' A maintenance dialog for a CAN-to-USB interface reached through the serial port owned by
' EditorMain: buttons send short ASCII commands or raw bytes and show replies, counters and buffer
' contents in tbxInfo. Each command reply is read by EditorMain.GetResponse into ResponseBuf, and
' its return value picks the branch: 0 means no reply or timeout, 7 (bell) an error reply, 13 (CR)
' a normal reply. Load measures tbxInfo's margins and sets iniFlag, and only then does Resize
' stretch the box with the window. Timer1 with Timer1Mode and Timer1Counter sends three CRs spaced
' by the timer interval.
Option Strict On

Public Class Maintenance
    ''' <summary>
    ''' Passed to EditorMain.GetResponse and then read as the reply bytes; shared by CANUSBStatus,
    ''' ResponseDisp and both clear buttons, so it holds only the latest reply.
    ''' </summary>
    Private ResponseBuf() As Byte
    ''' <summary>
    ''' Form size (h, w), text box size (th, tw) and location (lx, ly), plus the right and bottom
    ''' margins (dx, dy) that Resize keeps constant.
    ''' </summary>
    Private h, th, w, tw, lx, ly, dx, dy As Integer


#Region "width adjust during window resize"

    ''' <summary>
    ''' Resize does nothing until Load has computed dx and dy, which are zero before that and would
    ''' make the text box fill to the form edge.
    ''' </summary>
    Private iniFlag As Boolean = False      ' to get initial size and location

#End Region

    Private DispID As Integer
    Private DispScr As Integer
    ''' <summary>
    ''' Receives up to four bytes from the clear buttons' replies; CANUSBStatus writes into its own
    ''' parameter of the same name instead.
    ''' </summary>
    Private st(255) As Byte

    Private Sub Maintenance_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Resets the mode so a Timer1 tick before any button press sends nothing.
        Timer1Mode = TIMER1_MODE.NO_OPERATION
        If EditorMain.Mainte_Mode = 1 Then
            Me.Icon = My.Resources.SEED2ndMaintenance
        End If

        '初期ダイアログサイズを得る

#Region "width adjust during window resize"

        h = Me.Size.Height
        w = Me.Size.Width

        th = Me.tbxInfo.Height
        tw = Me.tbxInfo.Width

        lx = Me.tbxInfo.Location.X
        ly = Me.tbxInfo.Location.Y

        ' Example: form 400 wide, box 360 wide at x 12 gives dx = 28, so when the form becomes 500
        ' wide Resize sets the box to 500 - (12 + 28) = 460.
        dx = w - tw - lx
        dy = h - th - ly

#End Region

        iniFlag = True                      ' ready for size adjust

        DispID = EditorMain.DispFixedID         '数字4桁形式表示（０～９，Ａ―Ｆ）

        DispScr = CInt(EditorMain.nudScriptNo.Value)


    End Sub


    '2016.09.16'
    Public Function CANUSBStatus(mode As Integer, ByRef st() As Byte) As Integer
        ' Sends the F status query. Returns -1 only when the write throws; timeout and bell also
        ' return 0 and leave st untouched. A nonzero mode replaces the tbxInfo text with the
        ' timeout or bell message.
        Dim re As Integer   '応答文字数
        Dim se As Integer   'ステータスバイトの頭の桁位置
        Dim i, n As Integer
        Try
            EditorMain.SerialPort.Write("F" + vbCr)     'インターフェースのステータスを読み出す
        Catch ex As Exception
            tbxInfo.Text += ex.Message + vbCrLf         'エラー出力
            Return -1                                   '途中終了を指示
        End Try
        re = EditorMain.GetResponse(ResponseBuf)        'リターンを読み出し
        If re = 0 Then
            '改行コード以外のリターンコードが無い、もしくは、タイムオーバーが発生した時
            If mode <> 0 Then
                tbxInfo.Text = "CANUSB do not Respond ! ( Time Out " + EditorMain.TIME_OVER.ToString + " )" + vbCrLf
            End If
        ElseIf re = &H7 Then
            'ベルの応答が返ってくれば、エラーリターンの代わり。
            If mode <> 0 Then
                tbxInfo.Text = "CANUSB Respond BELL Code ! ( Time Out " + EditorMain.TIME_OVER.ToString + " )" + vbCrLf
            End If
        ElseIf re = &HD Then
            '最終文字が改行コードでステータス文字列ならステータスをstに返す

            se = Array.LastIndexOf(ResponseBuf, Convert.ToByte(&HD))
            ' Copies the last four bytes ending at the final CR, including the CR. CR at index 5
            ' copies indexes 2..5; CR at index 1 copies only 0..1; no CR at all gives -1 and
            ' copies nothing. st must hold at least four bytes.
            If se < 3 Then
                n = se
                se = 0
            Else
                n = 3
                se = se - 3
            End If

            For i = 0 To n
                st(i) = ResponseBuf(se + i)
            Next i
        End If
        Return 0        '正常終了

    End Function

    ''' <summary>
    ''' Dumps the reply bytes in hex. Returns -1 only when nothing arrived; a bell reply is flagged
    ''' but still dumped and returns 0.
    ''' </summary>
    Private Function ResponseDisp() As Integer
        Dim i, re As Integer

        tbxInfo.Text += "[Response]" + vbCrLf
        re = EditorMain.GetResponse(ResponseBuf)        'get code

        If re = 0 Then
            tbxInfo.Text += "CANUSB do not Respond ! ( Time Out " + EditorMain.TIME_OVER.ToString + " )" + vbCrLf
            Return -1
        ElseIf re = &H7 Then
            tbxInfo.Text += "CANUSB Respond BELL Code !" + vbCrLf
        End If

        For i = 0 To ResponseBuf.Length - 1
            ' Pads single-digit values, so 5 prints as "05" and the columns line up.
            If CInt(ResponseBuf(i)) < 16 Then
                tbxInfo.Text += "0" + Hex(ResponseBuf(i)) + " "
            Else
                tbxInfo.Text += Hex(ResponseBuf(i)) + " "
            End If
        Next
        tbxInfo.Text += vbCrLf

        Return 0

    End Function


    ''' <summary>
    ''' A right click on the form reports whether the serial port is open.
    ''' </summary>
    Private Sub Maintenance_MouseClick(sender As Object, e As MouseEventArgs) Handles Me.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If EditorMain.SerialPort.IsOpen = True Then
                tbxInfo.Text += "SerialPort.IsOpen = True : Opend" + vbCrLf
            Else
                tbxInfo.Text += "SerialPort.IsOpen = false : Closed" + vbCrLf

            End If

        End If

    End Sub

    Private Sub btnStatusRead_Click(sender As Object, e As EventArgs) Handles btnStatusRead.Click
        'read can usb status
        Dim st(3) As Byte
        Dim rt As Integer
        Dim display_str As String
        Dim i, n, t, f As Integer
        Dim d1 As Date

        ' Mode 1 makes CANUSBStatus show the timeout and bell messages; only a failed write gives
        ' -1.
        rt = CANUSBStatus(1, st)
        If rt <> -1 Then    'タイムアウトの時、強制終了
            d1 = DateTime.Now
            display_str = "Status " + d1.ToString + " : [" + Hex(st(0)) + " " + Hex(st(1)) + " " + Hex(st(2)) + " " + Hex(st(3)) + "]" + vbCrLf
            ' f >= 3 means the CR sits in st(3), so a full four-byte status came back. st(1) and
            ' st(2) are then two ASCII hex digits of the status byte.
            f = Array.LastIndexOf(st, CByte(&HD))
            tbxInfo.Text += display_str

            If f >= 3 Then
                display_str = System.Text.Encoding.ASCII.GetString(st, 1, 2)
                n = Convert.ToInt32(display_str, 16)  '数字の上位4ビットの16進変換：画面の上位ビットに表示する文字
                t = &H80
                display_str = "                                  "
                ' Prints bit 7 first by shifting the mask from &H80 down, with a space after the
                ' fourth bit. Example: st(1) = "2", st(2) = "1" gives &H21, printed as 0010 0001,
                ' which sets bits 5 and 0.
                For i = 0 To 7
                    If (n And t) = 0 Then
                        display_str += "0"
                    Else
                        display_str += "1"
                    End If
                    t = t >> 1
                    If i = 3 Then
                        display_str = display_str + " "
                    End If
                Next i
                tbxInfo.Text += display_str + vbCrLf +
                    "Bit 0 CAN receive FIFO queue full" + vbCrLf +
                    "Bit 1 CAN transmit FIFO queue full" + vbCrLf +
                    "Bit 2 Error warning (EI), see SJA1000 datasheet" + vbCrLf +
                    "Bit 3 Data Overrun (DOI), see SJA1000 datasheet" + vbCrLf +
                    "Bit 4 Not used." + vbCrLf +
                    "Bit 5 Error Passive (EPI), see SJA1000 datasheet" + vbCrLf +
                    "Bit 6 Arbitration Lost (ALI), see SJA1000 datasheet *" + vbCrLf +
                    "Bit 7 Bus Error (BEI), see SJA1000 datasheet **" + vbCrLf +
                    "* Arbitration lost doesn't generate a blinking RED light!" + vbCrLf +
                    "** Bus Error generates a constant RED light!" + vbCrLf
            Else
                tbxInfo.Text += "No Reply." + vbCrLf
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sends C to close the CAN channel, then dumps whatever the interface answers.
    ''' </summary>
    Private Sub btnCANClose_Click(sender As Object, e As EventArgs) Handles btnCANClose.Click
        Try
            EditorMain.SerialPort.Write("C" + vbCr)     'インターフェースをクローズする
        Catch ex As Exception
            tbxInfo.Text += ex.Message + vbCrLf         'エラー出力
            Return
        End Try

        Call ResponseDisp()

    End Sub

    Private Sub btnComClose_Click(sender As Object, e As EventArgs) Handles btnComClose.Click
        Dim rest_inbuf, rest_outbuf As Integer

        ' In debug mode, shows how many bytes are still waiting in the read and write buffers
        ' before the port is closed.
        If EditorMain.Debug_Mode <> 0 Then
            rest_inbuf = EditorMain.SerialPort.BytesToRead
            rest_outbuf = EditorMain.SerialPort.BytesToWrite
            If (rest_inbuf <> 0) Or (rest_outbuf <> 0) Then
                EditorMain.MessageBx("シリアルポート・クローズ直前で、バッファにデータが残っています。" + vbCrLf +
                               "リードバッファ：" + rest_inbuf.ToString + vbCrLf +
                               "ライトバッファ：" + rest_outbuf.ToString + vbCrLf,
                               "シリアルポート", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

        Try
            EditorMain.SerialPort.Close()
        Catch ex As Exception
            tbxInfo.Text += ex.Message + vbCrLf
            Return
        End Try

    End Sub

    Private Sub btnComOpen_Click(sender As Object, e As EventArgs) Handles btnComOpen.Click

        Try
            EditorMain.SerialPort.Open()
        Catch ex As Exception
            tbxInfo.Text += ex.Message + vbCrLf
            Return
        End Try

    End Sub

    Private Sub btnCANOpen_Click(sender As Object, e As EventArgs) Handles btnCANOpen.Click

        Try
            ' The speed command is sent and answered before O, so the channel opens at that speed;
            ' a timeout here stops before O is sent.
            EditorMain.SerialPort.Write("S8" + vbCr)     'スピードを500Kビット/秒モードで送信
        Catch ex As Exception
            tbxInfo.Text += ex.Message + vbCrLf
            Return
        End Try

        ' ResponseDisp returns -1 on timeout and 0 on success.
        If Me.ResponseDisp = -1 Then
            Return              'respond timeover or CANOpen is fail(Closed)
        End If

        ' A failure of this write does not return, so ResponseDisp still runs and reports a
        ' timeout if nothing comes back.
        Try
            EditorMain.SerialPort.Write("O" + vbCr)     'インターフェースをオープン
        Catch ex As Exception
            tbxInfo.Text += ex.Message + vbCrLf
        End Try

        Call ResponseDisp()

    End Sub

    Private Sub Maintenance_Resize(sender As Object, e As EventArgs) Handles Me.Resize
#Region "Size Adjust"
        ' ＸＹ位置は左上座標なので、変更がある場合は、Ｆｏｒｍのすべて変更。
        ' 単に下限を押さえるなど、サイズだけの場合は、一部のみ。

        If iniFlag = True Then      'after initial setting ?
            ' Keeps the bottom and right margins measured in Load.
            Me.tbxInfo.Height = Me.Size.Height - (ly + dy)
            Me.tbxInfo.Width = Me.Size.Width - (lx + dx)
        End If

#End Region
    End Sub

    Private Sub btnRDCount_Click(sender As Object, e As EventArgs) Handles btnRDCount.Click
        Dim cnt As Integer
        cnt = EditorMain.CANPortBytesToRead()
        tbxInfo.Text += "Read Data Count = " + cnt.ToString + vbCrLf
    End Sub

    Private Sub btnReadAll_Click(sender As Object, e As EventArgs) Handles btnReadAll.Click
        Dim cnt, i As Integer
        Dim b As Byte
        ' Reads exactly the count reported at this moment, one byte at a time, so the bytes are
        ' consumed. Each byte prints as its high and low nibble, one hex digit each.
        cnt = EditorMain.CANPortBytesToRead()
        tbxInfo.Text += "Read All Count = " + cnt.ToString + vbCrLf + "["
        For i = 0 To cnt - 1
            Call EditorMain.CANPortReadByte(b)
            tbxInfo.Text += Hex(b >> 4)
            tbxInfo.Text += Hex(b And &HF)
            tbxInfo.Text += " "
        Next i
        tbxInfo.Text += vbCrLf
    End Sub

    Private Sub btnDiscaredIn_Click(sender As Object, e As EventArgs) Handles btnDiscaredIn.Click
        ' Drops pending data in both directions, not only the input.
        EditorMain.SerialPort.DiscardInBuffer()
        EditorMain.SerialPort.DiscardOutBuffer()
    End Sub

    Private Sub btnRingCount_Click(sender As Object, e As EventArgs) Handles btnRingCount.Click
        tbxInfo.Text += vbCrLf
        tbxInfo.Text += "Ring Buffer Counter = " + EditorMain.CR_Counter.ToString
        tbxInfo.Text += vbCrLf
    End Sub

    Private Sub btnRingData_Click(sender As Object, e As EventArgs) Handles btnRingData.Click
        Dim get_pointer As Integer
        Dim CR_Buffer() As Byte = Nothing

        ' An empty ring buffer prints nothing.
        If EditorMain.CR_Counter = 0 Then
            Return
        End If

        ' Reads from a copy of the get pointer, so EditorMain's ring buffer is not consumed.
        ' Indexes wrap at 8192: pointer 8190 with counter 3 reads 8190, 8191, 0 and 1. Only the
        ' first CR_Counter bytes are decoded as ASCII.
        get_pointer = EditorMain.CR_GetPointer
        Dim i As Integer
        For i = 0 To EditorMain.CR_Counter
            Array.Resize(CR_Buffer, i + 1)
            CR_Buffer(i) = EditorMain.CR_Buffer(get_pointer)
            get_pointer = (get_pointer + 1) Mod 8192
        Next
        Dim Base64decodeStr As String = System.Text.Encoding.ASCII.GetString(CR_Buffer, 0, EditorMain.CR_Counter)
        tbxInfo.Text += Base64decodeStr + vbLf
    End Sub


    Private Sub btnSendClear_Click(sender As Object, e As EventArgs) Handles btnSendClear.Click
        Dim j, i, re As Integer
        Dim se As Integer   'ステータスバイトの頭の桁位置
        Dim bt(2) As Byte
        Try
            bt(0) = &H4     'マイコン側のTxBufferにcodeを格納するコマンド
            bt(1) = &HD
            bt(2) = 0
            ' Only bt(0) and bt(1) (&H4 then CR) are written; bt(2) is not sent.
            EditorMain.SerialPort.Write(bt, 0, 2)     'vbが出力しようとした文字のASCIIのbitを0~7にセットした
        Catch ex As Exception
            tbxInfo.Text += ex.Message + vbCrLf
        End Try

        ' Runs even when the write failed. Unlike CANUSBStatus, these branches replace the tbxInfo
        ' text and fill the class-level st.
        re = EditorMain.GetResponse(ResponseBuf)        'リターンを読み出し
        If re = 0 Then
            '改行コード以外のリターンコードが無い、もしくは、タイムオーバーが発生した時
            tbxInfo.Text = "CANUSB do not Respond ! ( Time Out " + EditorMain.TIME_OVER.ToString + " )" + vbCrLf
            Return
        ElseIf re = &H7 Then
            'ベルの応答が返ってくれば、エラーリターンの代わり。
            tbxInfo.Text = "CANUSB Respond BELL Code ! ( Time Out " + EditorMain.TIME_OVER.ToString + " )" + vbCrLf
        ElseIf re = &HD Then
            '最終文字が改行コードでステータス文字列ならステータスをstに返す

            se = Array.LastIndexOf(ResponseBuf, Convert.ToByte(&HD))
            If se < 3 Then
                j = se
                se = 0
            Else
                j = 3
                se = se - 3
            End If

            For i = 0 To j
                st(i) = ResponseBuf(se + i)
            Next i
        End If

    End Sub

    Private Sub btnRecieveClear_Click(sender As Object, e As EventArgs) Handles btnRecieveClear.Click
        Dim j, i, re As Integer
        Dim se As Integer   'ステータスバイトの頭の桁位置
        Dim bt(3) As Byte

        Try
            bt(0) = &HD     'TimeOutが連続３回に達すると、ベルコードを返す仕様
            bt(1) = &HD
            bt(2) = &HD
            bt(3) = 0

            ' A count of 2 writes only bt(0) and bt(1), so two CRs go out.
            EditorMain.SerialPort.Write(bt, 0, 2)     'vbが出力しようとした文字のASCIIのbitを0~7にセットした
        Catch ex As Exception
            tbxInfo.Text += ex.Message + vbCrLf
        End Try

        ' Reply handling matches btnSendClear: timeout returns, bell is reported, and a CR-ended
        ' reply copies its last four bytes into the class field st.
        re = EditorMain.GetResponse(ResponseBuf)        'リターンを読み出し
        If re = 0 Then
            '改行コード以外のリターンコードが無い、もしくは、タイムオーバーが発生した時
            tbxInfo.Text = "CANUSB do not Respond ! ( Time Out " + EditorMain.TIME_OVER.ToString + " )" + vbCrLf
            Return
        ElseIf re = &H7 Then
            'ベルの応答が返ってくれば、エラーリターンの代わり。
            tbxInfo.Text = "CANUSB Respond BELL Code ! ( Time Out " + EditorMain.TIME_OVER.ToString + " )" + vbCrLf
        ElseIf re = &HD Then
            '最終文字が改行コードでステータス文字列ならステータスをstに返す

            se = Array.LastIndexOf(ResponseBuf, Convert.ToByte(&HD))
            If se < 3 Then
                j = se
                se = 0
            Else
                j = 3
                se = se - 3
            End If

            For i = 0 To j
                st(i) = ResponseBuf(se + i)
            Next i
        End If

    End Sub

    'CR 3 times.
    Enum TIMER1_MODE As Integer
        NO_OPERATION = 0
        CR_3_TIMES = 1
    End Enum

    ''' <summary>
    ''' Selects what each Timer1 tick does; Timer1Counter counts the CRs sent in CR_3_TIMES mode.
    ''' </summary>
    Dim Timer1Mode As Integer
    Dim Timer1Counter As Integer

    Private Sub btnCr3_Click(sender As Object, e As EventArgs) Handles btnCr3.Click
        ' The first CR goes out about 100 ms after the click, followed by one more on each of the
        ' next two ticks.
        Timer1.Interval = 100
        Timer1Counter = 0
        Timer1Mode = TIMER1_MODE.CR_3_TIMES
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Select Case Timer1Mode

            Case TIMER1_MODE.NO_OPERATION
            Case TIMER1_MODE.CR_3_TIMES
                Try
                    ' A write failure stops the timer at once, so fewer than three CRs may be
                    ' sent.
                    EditorMain.SerialPort.Write(vbCr)
                Catch ex As Exception
                    tbxInfo.Text += ex.Message + vbCrLf
                    Timer1.Enabled = False
                    Return
                End Try
                Timer1Counter = Timer1Counter + 1
                ' After the third CR the timer stops, but Timer1Mode stays CR_3_TIMES until the
                ' next click.
                If Timer1Counter >= 3 Then
                    Timer1.Enabled = False
                End If
        End Select
    End Sub


    Private Sub btnTimeOutCount_Click(sender As Object, e As EventArgs) Handles btnTimeOutCount.Click
        ' Shows EditorMain's running timeout count without resetting it.
        tbxInfo.Text += vbCrLf + "TimeOutCount : " + EditorMain.CountOfTimeOut.ToString + vbCrLf
    End Sub

End Class
