Option Explicit On


Imports System
Imports System.Math
Imports System.Threading

Imports QuateNex.Define
Imports QuateNex.Common
Imports QuateNex.SEEDScript
Imports QuateNex.BasicConfig

Partial Public Class EditorMain
    Inherits System.Windows.Forms.Form



#Region "FUNCTION, SUB"
    '++++++++++++++++++++++++++++++++++++++++
    '   PARAM READ/WRITE START
    '   
    '++++++++++++++++++++++++++++++++++++++++
    ' 基本設定パラメータ読み込み
    ' Input     :ID     = ユニットID
    ' Output    :0      = 正常
    '           :< 0    = エラー
    Public Function BasicParamRead(ByRef ID As Integer) As Integer
        ' One 256-byte receive buffer is reused for every block. Each CANPortPacketRead overwrites
        ' it before GetPacketString turns it into text, so nothing from an earlier block may be
        ' read from it later.
        Dim RecvData(255) As Byte
        Dim CompRecvData(8) As Byte

        Dim rtn As Integer
        ' strTemp holds the outgoing frame until a packet arrives, then that packet's text. Each
        ' later request rebuilds it, starting from the unit header.
        Dim strTemp As String

        Dim Command As Integer
        Dim bufTemp As Integer

        ' The function name is the result variable. CancelEnd and the not-connected branch set it
        ' to -1 and then fall out to End Function. The other exits return directly.
        BasicParamRead = 0
        Dim UnitData = CommonClass.SEED(ID - 1)
        ' ConnectedID is indexed from zero, so unit ID 1 is slot 0. The unit counts as connected
        ' only when the slot holds exactly 1.
        If ConnectedID(ID - 1) = 1 Then
            Dim MonitorStopback As Boolean
            Dim ndx As Integer
            ' The caller's pause state is saved so the loop end and CancelEnd can put it back
            ' rather than clearing it.
            MonitorStopback = MonitorStop
            ' MonitorStop stays True for the whole exchange. Each exit that touches the port puts
            ' back the value saved just above.
            MonitorStop = True
            ' Waits one monitor interval, in milliseconds, only when a monitor option is checked
            ' and monitoring was not already paused.
            If cbxPrgStatus.Checked = True _
                Or cbxMonitorON.Checked = True _
                Or cbxIOMonitor.Checked = True Then
                If MonitorStopback = False Then
                    Thread.Sleep(CInt(nudMonitorTime.Value))
                End If
            End If

            ' In mode 0 one request is sent here, and the loop only collects the replies. Other
            ' modes send a request for each block inside the loop.
            If SEEDPC_Mode = 0 Then
                ' strTemp is passed in to receive the unit header. The request text is then
                ' appended to whatever it holds.
                ScriptClass.CANHeaderSetting(ID, strTemp, &H6)
                If ModelName(ID - 1) <> 7 And ModelName(ID - 1) <> 8 Then
                    ' The string appended is "401018000000"; models 7 and 8 send "401019000000".
                    strTemp = strTemp & Hex(&H40) & Hex(&H10) & Hex(&H18) & "000000" & vbCr
                Else
                    strTemp = strTemp & Hex(&H40) & Hex(&H10) & Hex(&H19) & "000000" & vbCr
                End If
                ' Pending input is dropped first so the next response read cannot pick up an older
                ' frame.
                rtn = CANPortDiscared()
                rtn = CANPortWrite(strTemp)
            Else
                rtn = 0
            End If
            ' Only -1 from the write stops the read here, and any other write result still goes on
            ' to wait for a response. In mode 0 the discard result is overwritten without being
            ' checked.
            If rtn <> -1 Then
                If SEEDPC_Mode = 0 Then
                    ' 13 is the only value taken as an accepted request; outside mode 0 it is
                    ' assumed.
                    rtn = GetPacketResponse()
                Else
                    rtn = 13
                End If
                ' Any other response value leaves through the Else below with -1 and shows no
                ' message.
                If rtn = 13 Then
                    Dim BasicParamLast As Integer
                    ' The same model test picks both the loop bound and, outside mode 0, the table
                    ' whose entries are requested. The table and the frames therefore always come
                    ' from the same list.
                    If ModelName(ID - 1) = 7 Or ModelName(ID - 1) = 8 Then
                        BasicParamLast = UBound(DefineClass.BasicParamTableMS)
                    Else
                        BasicParamLast = UBound(DefineClass.BasicParamTable)
                    End If
                    ' Stops at UBound - 1, so the last entry of either table is never requested or
                    ' read.
                    For ndx = 0 To BasicParamLast - 1
                        ' In mode 0 each pass only reads the next reply. Replies are matched by
                        ' the block number inside them, not by their order, so a reply in any
                        ' order still lands in the right fields.
                        If SEEDPC_Mode <> 0 Then
                            ScriptClass.CANHeaderSetting(ID, strTemp, &H6)
                            If ModelName(ID - 1) = 7 Or ModelName(ID - 1) = 8 Then
                                ' Hex adds no leading zeros, so the frame keeps its layout only
                                ' while each table entry is &H10 or more. Example: entry &H11
                                ' gives "401111000000" after the header.
                                strTemp = strTemp & Hex(P_BF_SIZE) & Hex(DefineClass.BasicParamTableMS(ndx)) & Hex(DefineClass.BasicParamTableMS(ndx)) + "000000" & vbCr
                            Else
                                ' As with ConfigBlockRead's first/last pair, the table entry
                                ' appears twice, so each request covers one block. With strings, +
                                ' acts like &.
                                strTemp = strTemp & Hex(P_BF_SIZE) & Hex(DefineClass.BasicParamTable(ndx)) & Hex(DefineClass.BasicParamTable(ndx)) + "000000" & vbCr
                            End If

                            ' Any failure in this send, write, response sequence jumps to
                            ' CancelEnd. Blocks already parsed stay stored in the unit settings.
                            rtn = CANPortDiscared()
                            ' Here the discard result is checked too. Any nonzero value aborts,
                            ' which is stricter than the single request in mode 0.
                            If rtn <> 0 Then
                                GoTo CancelEnd
                            End If

                            rtn = CANPortWrite(strTemp)
                            If rtn <> 0 Then
                                GoTo CancelEnd
                            End If

                            ' Each block waits for its own acceptance before its data packet is
                            ' read, so the send, the response and the read stay paired one block
                            ' at a time.
                            rtn = GetPacketResponse()
                            If rtn <> 13 Then
                                ' Cleared before the jump; CancelEnd reports the read as
                                ' failed.
                                rtn = 0
                                GoTo CancelEnd
                            End If
                        End If
                        ' Reads at most 256 bytes, which matches RecvData(255).
                        rtn = CANPortPacketRead(RecvData, 0, 256)
                        ' A positive count means a packet arrived. -2 gets the timeout message and
                        ' 0 or any other negative value gets the general message. In each of these
                        ' cases the loop moves on to the next block rather than stopping.
                        If rtn > 0 Then
                            ' The reply becomes text so its fields can be sliced by character
                            ' position, two characters per byte.
                            strTemp = GetPacketString(RecvData)
                            ' Characters 4-5 of the packet string hold the block number in hex.
                            ' The data bytes follow from character 6, two hex digits each. For
                            ' example, "0A" at 6-7 gives 10.
                            Try
                                ' A reply shorter than six characters, or one with non-hex text at
                                ' 4-5, gives -1, which matches no case below.
                                Command = Convert.ToInt32(strTemp.Substring(4, 2), 16)
                            Catch ex As Exception
                                Command = -1
                            End Try
                            ' Block numbers outside 16-25 are skipped without a message.
                            Select Case Command
                                Case 16
                                    ' A reply too short for a field makes Substring throw. The
                                    ' fields stored before it keep their new values, and the
                                    ' message names the item at that BasicConfigItems index.
                                    Try
                                        bufTemp = Convert.ToInt32(strTemp.Substring(6, 2), 16)
                                        ' The single data byte is stored raw as the unit's ID,
                                        ' with no marker mapping.
                                        CommonClass.SEED(ID - 1).BSet.ID = bufTemp
                                    Catch ex As Exception
                                        MessageBx(String.Format(ERR_MSG_PRM_READ_NOT_RIGHT(), ID, BasicConfigClass.BasicConfigItems()(2)) + vbCrLf + ex.Message, TTL_ERR_BASIC_PARAM_READ, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    End Try
                                Case 17
                                    Try
                                        ' Model 2 sends three bytes here, with no IONo. Mode and
                                        ' IOSet may be &HFF, meaning unset. Other models send four
                                        ' bytes and take them as read.
                                        If ModelName(ID - 1) = 2 Then
                                            bufTemp = Convert.ToInt32(strTemp.Substring(6, 2), 16)
                                            If bufTemp = COM_MOTR_CONT_TIME_MAX Then bufTemp = -1
                                            CommonClass.SEED(ID - 1).BSet.FstpMd.Mode = bufTemp

                                            bufTemp = Convert.ToInt32(strTemp.Substring(8, 2), 16)
                                            If bufTemp = COM_MOTR_CONT_TIME_MAX Then bufTemp = -1
                                            CommonClass.SEED(ID - 1).BSet.FstpMd.IOSet = bufTemp

                                            bufTemp = Convert.ToInt32(strTemp.Substring(10, 2), 16)
                                            CommonClass.SEED(ID - 1).BSet.FstpMd.ResetMode = bufTemp
                                        Else
                                            ' Other models read bytes at 6, 8, 10 and 12. A reply
                                            ' with only three data bytes makes the slice at 12
                                            ' throw after Mode, IONo and IOSet are stored, so
                                            ' ResetMode keeps its old value.
                                            bufTemp = Convert.ToInt32(strTemp.Substring(6, 2), 16)
                                            CommonClass.SEED(ID - 1).BSet.FstpMd.Mode = bufTemp

                                            bufTemp = Convert.ToInt32(strTemp.Substring(8, 2), 16)
                                            CommonClass.SEED(ID - 1).BSet.FstpMd.IONo = bufTemp

                                            bufTemp = Convert.ToInt32(strTemp.Substring(10, 2), 16)
                                            CommonClass.SEED(ID - 1).BSet.FstpMd.IOSet = bufTemp

                                            bufTemp = Convert.ToInt32(strTemp.Substring(12, 2), 16)
                                            CommonClass.SEED(ID - 1).BSet.FstpMd.ResetMode = bufTemp
                                        End If
                                    Catch ex As Exception
                                        MessageBx(String.Format(ERR_MSG_PRM_READ_NOT_RIGHT(), ID, BasicConfigClass.BasicConfigItems()(5)) + vbCrLf + ex.Message, TTL_ERR_BASIC_PARAM_READ, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    End Try
                                Case 18
                                    Try
                                        ' Two raw bytes follow, Motor at 6-7 and Script at 8-9.
                                        ' Neither is mapped.
                                        bufTemp = Convert.ToInt32(strTemp.Substring(6, 2), 16)
                                        CommonClass.SEED(ID - 1).BSet.StpMd.Motor = bufTemp

                                        bufTemp = Convert.ToInt32(strTemp.Substring(8, 2), 16)
                                        CommonClass.SEED(ID - 1).BSet.StpMd.Script = bufTemp
                                    Catch ex As Exception
                                        MessageBx(String.Format(ERR_MSG_PRM_READ_NOT_RIGHT(), ID, BasicConfigClass.BasicConfigItems()(4)) + vbCrLf + ex.Message, TTL_ERR_BASIC_PARAM_READ, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    End Try
                                Case 19
                                    Try
                                        bufTemp = Convert.ToInt32(strTemp.Substring(6, 2), 16)
                                        ' Only AutoStart uses the &HFF marker; the other four
                                        ' start fields are stored raw.
                                        If bufTemp = COM_MOTR_CONT_TIME_MAX Then bufTemp = -1
                                        CommonClass.SEED(ID - 1).BSet.MtCtrSt.AutoStart = bufTemp

                                        bufTemp = Convert.ToInt32(strTemp.Substring(8, 2), 16)
                                        CommonClass.SEED(ID - 1).BSet.MtCtrSt.ScriptRun = bufTemp

                                        bufTemp = Convert.ToInt32(strTemp.Substring(10, 2), 16)
                                        CommonClass.SEED(ID - 1).BSet.MtCtrSt.PointGo = bufTemp

                                        bufTemp = Convert.ToInt32(strTemp.Substring(12, 2), 16)
                                        CommonClass.SEED(ID - 1).BSet.MtCtrSt.Motor = bufTemp

                                        ' The fifth byte ends at character 15, so this block needs
                                        ' a reply of at least 16 characters. With a shorter reply,
                                        ' the fields read before the short one are already stored.
                                        bufTemp = Convert.ToInt32(strTemp.Substring(14, 2), 16)
                                        CommonClass.SEED(ID - 1).BSet.MtCtrSt.IO = bufTemp
                                    Catch ex As Exception
                                        MessageBx(String.Format(ERR_MSG_PRM_READ_NOT_RIGHT(), ID, BasicConfigClass.BasicConfigItems()(6)) + vbCrLf + ex.Message, TTL_ERR_BASIC_PARAM_READ, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    End Try
                                Case 20
                                    Try
                                        ' Model 2 sends three bytes with no IOSet, and only its
                                        ' Mode maps &HFF to -1.
                                        If ModelName(ID - 1) = 2 Then
                                            bufTemp = Convert.ToInt32(strTemp.Substring(6, 2), 16)
                                            If bufTemp = COM_MOTR_CONT_TIME_MAX Then bufTemp = -1
                                            CommonClass.SEED(ID - 1).BSet.OvrMd.Mode = bufTemp

                                            bufTemp = Convert.ToInt32(strTemp.Substring(8, 2), 16)
                                            CommonClass.SEED(ID - 1).BSet.OvrMd.Org = bufTemp

                                            bufTemp = Convert.ToInt32(strTemp.Substring(10, 2), 16)
                                            CommonClass.SEED(ID - 1).BSet.OvrMd.OT = bufTemp
                                        Else
                                            ' Other models read a fourth byte, IOSet, at 12-13,
                                            ' and none of their four values maps the marker.
                                            bufTemp = Convert.ToInt32(strTemp.Substring(6, 2), 16)
                                            CommonClass.SEED(ID - 1).BSet.OvrMd.Mode = bufTemp

                                            bufTemp = Convert.ToInt32(strTemp.Substring(8, 2), 16)
                                            CommonClass.SEED(ID - 1).BSet.OvrMd.Org = bufTemp

                                            bufTemp = Convert.ToInt32(strTemp.Substring(10, 2), 16)
                                            CommonClass.SEED(ID - 1).BSet.OvrMd.OT = bufTemp

                                            bufTemp = Convert.ToInt32(strTemp.Substring(12, 2), 16)
                                            CommonClass.SEED(ID - 1).BSet.OvrMd.IOSet = bufTemp
                                        End If
                                    Catch ex As Exception
                                        MessageBx(String.Format(ERR_MSG_PRM_READ_NOT_RIGHT(), ID, BasicConfigClass.BasicConfigItems()(7)) + vbCrLf + ex.Message, TTL_ERR_BASIC_PARAM_READ, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    End Try
                                Case 21
                                    Try
                                        ' All four error-send bytes use &HFF as -1.
                                        bufTemp = Convert.ToInt32(strTemp.Substring(6, 2), 16)
                                        If bufTemp = COM_MOTR_CONT_TIME_MAX Then bufTemp = -1
                                        ' Temperature is the first of four byte slots at 6, 8, 10
                                        ' and 12. The same marker test is repeated before each
                                        ' store.
                                        CommonClass.SEED(ID - 1).BSet.ErrSnd.Temperature = bufTemp

                                        bufTemp = Convert.ToInt32(strTemp.Substring(8, 2), 16)
                                        If bufTemp = COM_MOTR_CONT_TIME_MAX Then bufTemp = -1
                                        CommonClass.SEED(ID - 1).BSet.ErrSnd.Motor = bufTemp

                                        bufTemp = Convert.ToInt32(strTemp.Substring(10, 2), 16)
                                        If bufTemp = COM_MOTR_CONT_TIME_MAX Then bufTemp = -1
                                        CommonClass.SEED(ID - 1).BSet.ErrSnd.OT = bufTemp

                                        bufTemp = Convert.ToInt32(strTemp.Substring(12, 2), 16)
                                        If bufTemp = COM_MOTR_CONT_TIME_MAX Then bufTemp = -1
                                        CommonClass.SEED(ID - 1).BSet.ErrSnd.Voltage = bufTemp
                                    Catch ex As Exception
                                        MessageBx(String.Format(ERR_MSG_PRM_READ_NOT_RIGHT(), ID, BasicConfigClass.BasicConfigItems()(8)) + vbCrLf + ex.Message, TTL_ERR_BASIC_PARAM_READ, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    End Try
                                Case 22
                                    Try
                                        bufTemp = Convert.ToInt32(strTemp.Substring(6, 2), 16)
                                        ' RespMd takes one raw byte from 6-7.
                                        CommonClass.SEED(ID - 1).BSet.RespMd = bufTemp
                                    Catch ex As Exception
                                        MessageBx(String.Format(ERR_MSG_PRM_READ_NOT_RIGHT(), ID, BasicConfigClass.BasicConfigItems()(3)) + vbCrLf + ex.Message, TTL_ERR_BASIC_PARAM_READ, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    End Try
                                Case 23
                                    Try
                                        bufTemp = Convert.ToInt32(strTemp.Substring(6, 2), 16)
                                        ' IO channel modes map &HFF to 0, not -1, so an unset
                                        ' channel matches mode 0.
                                        If bufTemp = COM_MOTR_CONT_TIME_MAX Then bufTemp = 0
                                        CommonClass.SEED(ID - 1).BSet.IOMd.Ch1 = bufTemp

                                        bufTemp = Convert.ToInt32(strTemp.Substring(8, 2), 16)
                                        ' Example: the bytes marker, 02, marker, 01 give Ch1=0,
                                        ' Ch2=2, Ch3=0 and Ch4=1.
                                        If bufTemp = COM_MOTR_CONT_TIME_MAX Then bufTemp = 0
                                        CommonClass.SEED(ID - 1).BSet.IOMd.Ch2 = bufTemp

                                        bufTemp = Convert.ToInt32(strTemp.Substring(10, 2), 16)
                                        If bufTemp = COM_MOTR_CONT_TIME_MAX Then bufTemp = 0
                                        CommonClass.SEED(ID - 1).BSet.IOMd.Ch3 = bufTemp

                                        bufTemp = Convert.ToInt32(strTemp.Substring(12, 2), 16)
                                        If bufTemp = COM_MOTR_CONT_TIME_MAX Then bufTemp = 0
                                        CommonClass.SEED(ID - 1).BSet.IOMd.Ch4 = bufTemp
                                    Catch ex As Exception
                                        MessageBx(String.Format(ERR_MSG_PRM_READ_NOT_RIGHT(), ID, BasicConfigClass.BasicConfigItems()(9)) + vbCrLf + ex.Message, TTL_ERR_BASIC_PARAM_READ, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    End Try
                                Case 24
                                    Try
                                        bufTemp = Convert.ToInt32(strTemp.Substring(6, 2), 16)
                                        ' AD channel modes also map &HFF to 0.
                                        If bufTemp = COM_MOTR_CONT_TIME_MAX Then bufTemp = 0
                                        CommonClass.SEED(ID - 1).BSet.ADMd.Ch1 = bufTemp

                                        bufTemp = Convert.ToInt32(strTemp.Substring(8, 2), 16)
                                        If bufTemp = COM_MOTR_CONT_TIME_MAX Then bufTemp = 0
                                        CommonClass.SEED(ID - 1).BSet.ADMd.Ch2 = bufTemp

                                        bufTemp = Convert.ToInt32(strTemp.Substring(10, 2), 16)
                                        If bufTemp = COM_MOTR_CONT_TIME_MAX Then bufTemp = 0
                                        CommonClass.SEED(ID - 1).BSet.ADMd.Ch3 = bufTemp

                                        bufTemp = Convert.ToInt32(strTemp.Substring(12, 2), 16)
                                        If bufTemp = COM_MOTR_CONT_TIME_MAX Then bufTemp = 0
                                        CommonClass.SEED(ID - 1).BSet.ADMd.Ch4 = bufTemp
                                    Catch ex As Exception
                                        MessageBx(String.Format(ERR_MSG_PRM_READ_NOT_RIGHT(), ID, BasicConfigClass.BasicConfigItems()(10)) + vbCrLf + ex.Message, TTL_ERR_BASIC_PARAM_READ, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    End Try
                                Case 25
                                    Try
                                        ' All four expansion IO banks use &HFF as -1.
                                        bufTemp = Convert.ToInt32(strTemp.Substring(6, 2), 16)
                                        If bufTemp = COM_MOTR_CONT_TIME_MAX Then bufTemp = -1
                                        ' Example: the bytes 03, marker, 00, marker give Bnk1=3,
                                        ' Bnk2=-1, Bnk3=0 and Bnk4=-1.
                                        CommonClass.SEED(ID - 1).BSet.ExIoMd.Bnk1 = bufTemp

                                        bufTemp = Convert.ToInt32(strTemp.Substring(8, 2), 16)
                                        If bufTemp = COM_MOTR_CONT_TIME_MAX Then bufTemp = -1
                                        CommonClass.SEED(ID - 1).BSet.ExIoMd.Bnk2 = bufTemp

                                        bufTemp = Convert.ToInt32(strTemp.Substring(10, 2), 16)
                                        If bufTemp = COM_MOTR_CONT_TIME_MAX Then bufTemp = -1
                                        CommonClass.SEED(ID - 1).BSet.ExIoMd.Bnk3 = bufTemp

                                        bufTemp = Convert.ToInt32(strTemp.Substring(12, 2), 16)
                                        If bufTemp = COM_MOTR_CONT_TIME_MAX Then bufTemp = -1
                                        CommonClass.SEED(ID - 1).BSet.ExIoMd.Bnk4 = bufTemp
                                    Catch ex As Exception
                                        MessageBx(String.Format(ERR_MSG_PRM_READ_NOT_RIGHT(), ID, BasicConfigClass.BasicConfigItems()(11)) + vbCrLf + ex.Message, TTL_ERR_BASIC_PARAM_READ, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    End Try
                            End Select
                        ElseIf rtn = -2 Then
                            ' TIME_OVER fills the second slot of the timeout message, after the
                            ' unit ID.
                            MessageBx(String.Format(ERR_MSG_BASIC_SETUP_READ_TIMEOUT(), ID, TIME_OVER), TTL_ERR_BASIC_PARAM_READ, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Else
                            ' Reached when the packet read returns 0 or another error.
                            MessageBx(String.Format(ERR_MSG_BASIC_SETUP_READ(), ID), TTL_ERR_BASIC_PARAM_READ, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    Next
                    ' Monitoring goes back to its state before the call.
                    MonitorStop = MonitorStopback
                    ' Reached after every table entry up to UBound - 1 has been tried, even if
                    ' some packets timed out or failed to parse. Those cases were only reported by
                    ' message, so the result is still 0.
                    Return BasicParamRead
                Else
                    MonitorStop = MonitorStopback
                    ' The first request in mode 0 was written, but its response was not 13, so no
                    ' block is read.
                    Return -1
                End If
            Else
                MonitorStop = MonitorStopback
                ' Only the mode 0 write can give -1 here. Outside mode 0, rtn was set to 0 before
                ' the check.
                Return -1
            End If

' Reached only from the per-block request path outside mode 0.
CancelEnd:
            ' Falling through to End Function returns -1. Blocks parsed before the failure remain
            ' in the unit settings.
            MonitorStop = MonitorStopback
            BasicParamRead = -1
        Else
            ' No port access happens for an unconnected unit.
            MessageBx("ID " & ID.ToString & " " & ERR_MSG_NOT_CONNECTED, String.Format(TTL_ERR_PARAM, ""), MessageBoxButtons.OK, MessageBoxIcon.Error)
            BasicParamRead = -1
        End If
    End Function

    ' 設定ブロック[First～Last]の読み込み要求(0x40)を送り、ブロック毎の応答パケット文字列を取得する
    ' Output    :0      = 正常
    '           :-1     = 送信エラー、-2 = タイムアウト、-3 = 受信エラー
    Private Function ConfigBlockRead(ByVal ID As Integer, ByVal First As Integer, ByVal Last As Integer, ByRef Blocks() As String) As Integer
        Dim RecvData(255) As Byte
        Dim strTemp As String = ""
        Dim rtn, ndx As Integer
        ' The monitor state is saved on entry and restored at the one exit below, so every result
        ' path puts it back.
        Dim MonitorStopback As Boolean = MonitorStop

        MonitorStop = True
        If (cbxPrgStatus.Checked Or cbxMonitorON.Checked Or cbxIOMonitor.Checked) And MonitorStopback = False Then
            Thread.Sleep(CInt(nudMonitorTime.Value))
        End If
        ' Blocks gets one slot per block number, Last - First + 1 in all. For example, First 1 and
        ' Last 9 give indexes 0 to 8. It is resized before any send, so after a failure the slots
        ' not yet received are Nothing.
        ReDim Blocks(Last - First)
        ScriptClass.CANHeaderSetting(ID, strTemp, &H6)
        ' COM_READ_CNFG is followed by First and Last, each passed through ZeroPlus with width 2,
        ' and then six zeros and a CR. One request covers the whole range.
        strTemp = strTemp & Hex(COM_READ_CNFG) & ZeroPlus(Hex(First), 2) & ZeroPlus(Hex(Last), 2) & "000000" & vbCr
        ' The discard result is overwritten. Only -1 from the write skips the reads, and rtn then
        ' stays -1 as the send error.
        rtn = CANPortDiscared()
        rtn = CANPortWrite(strTemp)
        If rtn <> -1 Then
            rtn = GetPacketResponse()
            If rtn = 13 Then
                ' 要求したブロック数だけ応答パケットを読み込む
                For ndx = 0 To Last - First
                    ' Packets are stored in arrival order, so Blocks(ndx) need not hold block
                    ' First + ndx. Callers identify each packet by its characters 4-5.
                    rtn = CANPortPacketRead(RecvData, 0, 256)
                    ' Zero or any negative count becomes -2 and ends the loop. Blocks already
                    ' stored stay, and later slots stay Nothing.
                    If rtn <= 0 Then
                        rtn = -2
                        Exit For
                    End If
                    Blocks(ndx) = GetPacketString(RecvData)
                    ' rtn is reset after each good packet, so the result is 0 only when every
                    ' requested packet arrived.
                    rtn = 0
                Next
            Else
                ' A response of 0 is reported as a timeout. Any other value that is not 13 is
                ' reported as a send error.
                rtn = If(rtn = 0, -2, -1)
            End If
        End If
        MonitorStop = MonitorStopback
        Return rtn
    End Function

    ' 固定設定パラメータ読み込み (0x01～0x09)
    ' Input     :ID     = ユニットID
    ' Output    :0      = 正常
    '           :< 0    = エラー
    Public Function FixParamRead(ByVal ID As Integer) As Integer
        Dim Blocks() As String = Nothing
        Dim ndx, k As Integer
        Dim Model As String

        ' The connection is checked before any port traffic, so an unconnected unit only gets a
        ' message and -1.
        If ConnectedID(ID - 1) <> 1 Then
            MessageBx("ID " & ID.ToString & " " & ERR_MSG_NOT_CONNECTED, String.Format(TTL_ERR_PARAM, ""), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return -1
        End If
        ' The function name holds ConfigBlockRead's code. A timeout and any other error show
        ' different messages, and both become -1.
        FixParamRead = ConfigBlockRead(ID, COM_FIXED_MODEL, COM_FIXED_ENCST, Blocks)
        If FixParamRead = -2 Then
            MessageBx(String.Format(ERR_MSG_FIXED_SETUP_READ_TIMEOUT(), ID, TIME_OVER), TTL_ERR_FIXED_PARAM_READ, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return -1
        ElseIf FixParamRead <> 0 Then
            MessageBx(String.Format(ERR_MSG_FIXED_SETUP_READ(), ID), TTL_ERR_FIXED_PARAM_READ, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return -1
        End If
        ' Parsing starts only after every block arrived, so a failed read leaves FSet untouched. A
        ' parse error can still leave FSet partly updated by the blocks handled before it.
        Try
            With CommonClass.SEED(ID - 1).FSet
                ' 文字4-5がブロック番号、文字6以降が5バイトのデータ (FixedInfo の SEEDへ転送と同じ並び)
                For ndx = 0 To UBound(Blocks)
                    ' Block numbers outside the listed cases change nothing.
                    Select Case Fnc.ConvertToInt32X(Blocks(ndx).Substring(4, 2))
                        Case COM_FIXED_MODEL
                            ' Characters 6-15 are five bytes of model text. HexToASCII fills
                            ' Model, and Trim removes white space from both ends before the value
                            ' is stored.
                            Fnc.HexToASCII(Blocks(ndx).Substring(6, 10), Model)
                            .Model = Model.Trim()
                        Case COM_FIXED_SRIAL
                            ' Serial is recreated with five elements, 0 to 4, on each read. Each
                            ' element is one byte from two hex characters, so characters 8-9 hold
                            ' Serial(1).
                            ReDim .Serial(4)
                            For k = 0 To 4
                                .Serial(k) = CByte(Fnc.ConvertToInt32X(Blocks(ndx).Substring(6 + k * 2, 2)))
                            Next
                        Case COM_FIXED_FARMV
                            ' Firmware and editor versions take all five bytes as one unsigned
                            ' 64-bit number. For example, 0000010203 gives 66051.
                            .FirmVer.Ver = Fnc.ConvertToUInt64X(Blocks(ndx).Substring(6, 10))
                        Case COM_FIXED_EDITV
                            .EditorVer.Ver = Fnc.ConvertToUInt64X(Blocks(ndx).Substring(6, 10))
                        Case COM_FIXED_MTTYP
                            ' The five bytes split three and two: characters 6-11 give Type and
                            ' 12-15 give Voltage.
                            .MtrType.Type = Fnc.ConvertToInt32X(Blocks(ndx).Substring(6, 6))
                            .MtrType.Voltage = Fnc.ConvertToInt32X(Blocks(ndx).Substring(12, 4))
                        Case COM_FIXED_MTCTR
                            .MtrCtrlType.Mode = Fnc.ConvertToInt32X(Blocks(ndx).Substring(6, 2))
                            .MtrCtrlType.FeadbackMode = Fnc.ConvertToInt32X(Blocks(ndx).Substring(8, 2))
                        Case COM_FIXED_MTCUR
                            ' The fields are two two-byte values and one byte, at characters 6-9,
                            ' 10-13 and 14-15.
                            .MtrCur.MaxDriver = Fnc.ConvertToInt32X(Blocks(ndx).Substring(6, 4))
                            .MtrCur.MaxMotor = Fnc.ConvertToInt32X(Blocks(ndx).Substring(10, 4))
                            .MtrCur.MaxADRate = Fnc.ConvertToInt32X(Blocks(ndx).Substring(14, 2))
                        Case COM_FIXED_MTPKC
                            .MtrPk.Current = Fnc.ConvertToInt32X(Blocks(ndx).Substring(6, 4))
                            .MtrPk.Time = Fnc.ConvertToInt32X(Blocks(ndx).Substring(10, 4))
                        Case COM_FIXED_ENCST
                            ' Two two-byte values are read at 6-9 and 10-13. The fifth byte is not
                            ' read.
                            .MtrEnc.Pulse = Fnc.ConvertToInt32X(Blocks(ndx).Substring(6, 4))
                            .MtrEnc.MaxSpeed = Fnc.ConvertToInt32X(Blocks(ndx).Substring(10, 4))
                    End Select
                Next
            End With
        Catch ex As Exception
            ' Any slice or conversion error ends the parse with -1, and the model refresh below is
            ' then skipped.
            MessageBx(String.Format(ERR_MSG_FIXED_SETUP_READ(), ID) + vbCrLf + ex.Message, TTL_ERR_FIXED_PARAM_READ, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return -1
        End Try
        ' The model number is refreshed from the parsed model string only after a full parse. The
        ' function then returns the 0 left in its name by ConfigBlockRead.
        RenewModelFromModelStr(ID, CommonClass.SEED(ID - 1).FSet.Model)
    End Function

    ' モータ初期設定パラメータ読み込み (0x20～0x2A)
    ' Input     :ID     = ユニットID
    ' Output    :0      = 正常
    '           :< 0    = エラー
    Public Function MotorParamRead(ByVal ID As Integer) As Integer
        Dim Blocks() As String = Nothing
        Dim ndx As Integer
        Dim b As String
        ' SEED3(モデル3～6)とそれ以外でブロック0x22、0x25の中身が異なる
        Dim S3 As Boolean = ModelName(ID - 1) >= 3 And ModelName(ID - 1) <= 6
        ' Md is taken from FSet before any port traffic, so it reflects the fixed settings last
        ' read. ConfigRead reads them just before this call. Md chooses the layout of block CRCF
        ' below.
        Dim Md As Integer = CommonClass.SEED(ID - 1).FSet.MtrCtrlType.Mode

        If ConnectedID(ID - 1) <> 1 Then
            MessageBx("ID " & ID.ToString & " " & ERR_MSG_NOT_CONNECTED, String.Format(TTL_ERR_PARAM, ""), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return -1
        End If
        ' Same result handling as FixParamRead: a timeout and any other error get separate
        ' messages, and both return -1.
        MotorParamRead = ConfigBlockRead(ID, COM_MOTOR_CFG_CRLM, COM_MOTOR_CFG_MTLM, Blocks)
        If MotorParamRead = -2 Then
            MessageBx(String.Format(ERR_MSG_MOTOR_SETUP_READ_TIMEOUT(), ID, TIME_OVER), TTL_ERR_MOTOR_PARAM_READ, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return -1
        ElseIf MotorParamRead <> 0 Then
            MessageBx(String.Format(ERR_MSG_MOTOR_SETUP_READ(), ID), TTL_ERR_MOTOR_PARAM_READ, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return -1
        End If
        Try
            With CommonClass.SEED(ID - 1).MSet
                ' 並びは MotorParamWrite と同じ
                For ndx = 0 To UBound(Blocks)
                    b = Blocks(ndx)
                    ' As in FixParamRead, blocks are matched by the number in each packet, not by
                    ' their position in Blocks.
                    Select Case Fnc.ConvertToInt32X(b.Substring(4, 2))
                        Case COM_MOTOR_CFG_CRLM
                            .Curst.CurLmt = Fnc.ConvertToInt32X(b.Substring(6, 4))
                            ' CurLmt is two bytes at 6-9, and CurDwn is one byte at 10-11.
                            .Curst.CurDwn = Fnc.ConvertToInt32X(b.Substring(10, 2))
                        Case COM_MOTOR_CFG_SPLM
                            .SpdLmt = Fnc.ConvertToInt32X(b.Substring(6, 4))
                        Case COM_MOTOR_CFG_CRCF
                            ' Control modes 3 and 4 read three IDG3 bytes. Any other mode reads
                            ' four CPS3 bytes from the same positions.
                            If Md <> 3 And Md <> 4 Then
                                .CPS3.CERateA = Fnc.ConvertToInt32X(b.Substring(6, 2))
                                .CPS3.CERateB = Fnc.ConvertToInt32X(b.Substring(8, 2))
                                .CPS3.CEDiffSpeed = Fnc.ConvertToInt32X(b.Substring(10, 2))
                                .CPS3.OC = Fnc.ConvertToInt32X(b.Substring(12, 2))
                            Else
                                .IDG3.IGain = Fnc.ConvertToInt32X(b.Substring(6, 2))
                                .IDG3.DGain = Fnc.ConvertToInt32X(b.Substring(8, 2))
                                .IDG3.SwThr = Fnc.ConvertToInt32X(b.Substring(10, 2))
                            End If
                        Case COM_MOTOR_CFG_INPS
                            .Inp = Fnc.ConvertToInt32X(b.Substring(6, 4))
                        Case COM_MOTOR_CFG_SPRT
                            .AR.Acc = Fnc.ConvertToInt32X(b.Substring(6, 4))
                            .AR.Dec = Fnc.ConvertToInt32X(b.Substring(10, 4))
                        Case COM_MOTOR_CFG_ISGN
                            If S3 Then
                                .GMS3.StartRate = Fnc.ConvertToInt32X(b.Substring(6, 4))
                                .GMS3.SpeedGain = Fnc.ConvertToInt32X(b.Substring(10, 2))
                                .GMS3.ContinueRate = Fnc.ConvertToInt32X(b.Substring(12, 2))
                            Else
                                ' Proportion takes two bytes at 6-9, and the other three gains
                                ' take one byte each, at 10-11, 12-13 and 14-15.
                                .Gain.Proportion = Fnc.ConvertToInt32X(b.Substring(6, 4))
                                .Gain.Integral = Fnc.ConvertToInt32X(b.Substring(10, 2))
                                .Gain.Differential = Fnc.ConvertToInt32X(b.Substring(12, 2))
                                .Gain.Punch = Fnc.ConvertToInt32X(b.Substring(14, 2))
                            End If
                        Case COM_MOTOR_CFG_CWLM
                            ' 符号付き24ビット
                            .CwLmt = (Fnc.ConvertToInt32X(b.Substring(6, 6)) << 8) >> 8
                        Case COM_MOTOR_CFG_CCLM
                            ' CcwLmt uses the same sign extension as CwLmt. Shifting left 8 and
                            ' then arithmetic right 8 copies bit 23 into the top byte. For
                            ' example, FFFFFE gives -2, while 000010 stays 16.
                            .CcwLmt = (Fnc.ConvertToInt32X(b.Substring(6, 6)) << 8) >> 8
                        Case COM_MOTOR_CFG_MTDV
                            .MtrReso.MicroStepResolution = Fnc.ConvertToInt32X(b.Substring(6, 2))
                            .MtrReso.EncoderResolutuion = Fnc.ConvertToInt32X(b.Substring(8, 2))
                            .MtrReso.MotorDirection = Fnc.ConvertToInt32X(b.Substring(10, 2))
                            .MtrReso.EncoderDirection = Fnc.ConvertToInt32X(b.Substring(12, 2))
                            .MtrReso.DCMotor2Direction = Fnc.ConvertToInt32X(b.Substring(14, 2))
                        Case COM_MOTOR_CFG_MTER
                            .MtrErSt.TimeOut = Fnc.ConvertToInt32X(b.Substring(6, 4))
                            ' Torelance is three bytes at 10-15, and TimeOut is two at 6-9.
                            .MtrErSt.Torelance = Fnc.ConvertToInt32X(b.Substring(10, 6))
                        Case COM_MOTOR_CFG_MTLM
                            ' Four one-byte limits are read at 6, 8, 10 and 12 and stored raw.
                            .MtrCtrEr.Temprature = Fnc.ConvertToInt32X(b.Substring(6, 2))
                            .MtrCtrEr.LoVoltage = Fnc.ConvertToInt32X(b.Substring(8, 2))
                            .MtrCtrEr.HiVoltage = Fnc.ConvertToInt32X(b.Substring(10, 2))
                            .MtrCtrEr.Current = Fnc.ConvertToInt32X(b.Substring(12, 2))
                    End Select
                Next
            End With
        Catch ex As Exception
            ' A parse error returns -1, and MSet may then hold values from the blocks parsed
            ' before it.
            MessageBx(String.Format(ERR_MSG_MOTOR_SETUP_READ(), ID) + vbCrLf + ex.Message, TTL_ERR_MOTOR_PARAM_READ, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return -1
        End Try
    End Function

    ' 設定パラメータ読み込み（固定設定・基本設定・モータ初期設定）
    ' Input     :ID     = ユニットID
    '           :mode   = 読み込みモード（NORMAL_READ 等。読み込む内容は同じ）
    ' Output    :0      = 正常
    '           :< 0    = エラー
    Public Function ConfigRead(ByVal ID As Integer, ByVal mode As Integer) As Integer
        ' The reads run in order: fixed, then basic, then motor. Each runs only if the one before
        ' returned 0. The first failure's -1 is the result, and the later flags stay unchanged.
        ConfigRead = FixParamRead(ID)
        If ConfigRead = 0 Then
            ' Or 1 sets bit 0 of the unit's flag and keeps any other bits already set. The flag is
            ' set only after a successful read.
            ReadFixedConfigFlag(ID - 1) = ReadFixedConfigFlag(ID - 1) Or 1
            ConfigRead = BasicParamRead(ID)
        End If
        If ConfigRead = 0 Then
            ReadBasicConfigFlag(ID - 1) = ReadBasicConfigFlag(ID - 1) Or 1
            ' MS(モデル7,8)にはモータ初期設定なし
            If ModelName(ID - 1) <> 7 And ModelName(ID - 1) <> 8 Then
                ConfigRead = MotorParamRead(ID)
                ' The motor flag is set only on success. For models 7 and 8 the result stays 0
                ' from BasicParamRead, and the motor flag is left untouched.
                If ConfigRead = 0 Then ReadMotorConfigFlag(ID - 1) = ReadMotorConfigFlag(ID - 1) Or 1
            End If
        End If
    End Function
#End Region

End Class
