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
        Dim RecvData(255) As Byte
        Dim CompRecvData(8) As Byte

        Dim rtn As Integer
        Dim strTemp As String

        Dim Command As Integer
        Dim bufTemp As Integer

        BasicParamRead = 0
        Dim UnitData = CommonClass.SEED(ID - 1)
        If ConnectedID(ID - 1) = 1 Then
            Dim MonitorStopback As Boolean
            Dim ndx As Integer
            ' The caller's pause state is saved so the loop end and CancelEnd can put it back
            ' rather than clearing it.
            MonitorStopback = MonitorStop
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
            If rtn <> -1 Then
                If SEEDPC_Mode = 0 Then
                    ' 13 is the only value taken as an accepted request; outside mode 0 it is
                    ' assumed.
                    rtn = GetPacketResponse()
                Else
                    rtn = 13
                End If
                If rtn = 13 Then
                    Dim BasicParamLast As Integer
                    If ModelName(ID - 1) = 7 Or ModelName(ID - 1) = 8 Then
                        BasicParamLast = UBound(DefineClass.BasicParamTableMS)
                    Else
                        BasicParamLast = UBound(DefineClass.BasicParamTable)
                    End If
                    ' Stops at UBound - 1, so the last entry of either table is never requested or
                    ' read.
                    For ndx = 0 To BasicParamLast - 1
                        If SEEDPC_Mode <> 0 Then
                            ScriptClass.CANHeaderSetting(ID, strTemp, &H6)
                            If ModelName(ID - 1) = 7 Or ModelName(ID - 1) = 8 Then
                                ' Hex adds no leading zeros, so the frame keeps its layout only
                                ' while each table entry is &H10 or more. Example: entry &H11
                                ' gives "401111000000" after the header.
                                strTemp = strTemp & Hex(P_BF_SIZE) & Hex(DefineClass.BasicParamTableMS(ndx)) & Hex(DefineClass.BasicParamTableMS(ndx)) + "000000" & vbCr
                            Else
                                strTemp = strTemp & Hex(P_BF_SIZE) & Hex(DefineClass.BasicParamTable(ndx)) & Hex(DefineClass.BasicParamTable(ndx)) + "000000" & vbCr
                            End If

                            ' Any failure in this send, write, response sequence jumps to
                            ' CancelEnd. Blocks already parsed stay stored in the unit settings.
                            rtn = CANPortDiscared()
                            If rtn <> 0 Then
                                GoTo CancelEnd
                            End If

                            rtn = CANPortWrite(strTemp)
                            If rtn <> 0 Then
                                GoTo CancelEnd
                            End If

                            rtn = GetPacketResponse()
                            If rtn <> 13 Then
                                ' Cleared so a rejected block request ends with 0, the same as
                                ' success.
                                rtn = 0
                                GoTo CancelEnd
                            End If
                        End If
                        ' Reads at most 256 bytes, which matches RecvData(255).
                        rtn = CANPortPacketRead(RecvData, 0, 256)
                        If rtn <> 0 Then
                            strTemp = GetPacketString(RecvData)
                            ' Characters 4-5 of the packet string hold the block number in hex.
                            ' The data bytes follow from character 6, two hex digits each. For
                            ' example, "0A" at 6-7 gives 10.
                            Command = Convert.ToInt32(strTemp.Substring(4, 2), 16)
                            ' Block numbers outside 16-25 are skipped without a message.
                            Select Case Command
                                Case 16
                                    ' A reply too short for a field makes Substring throw. The
                                    ' fields stored before it keep their new values, and the
                                    ' message names the item at that BasicConfigItems index.
                                    Try
                                        bufTemp = Convert.ToInt32(strTemp.Substring(6, 2), 16)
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
                            MessageBx(String.Format(ERR_MSG_BASIC_SETUP_READ_TIMEOUT(), ID, TIME_OVER), TTL_ERR_BASIC_PARAM_READ, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Else
                            ' Reached when the packet read returns 0.
                            MessageBx(String.Format(ERR_MSG_BASIC_SETUP_READ(), ID), TTL_ERR_BASIC_PARAM_READ, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    Next
                    ' Monitoring goes back to its state before the call.
                    MonitorStop = MonitorStopback
                    Return BasicParamRead
                Else
                    Return -1
                End If
            Else
                Return -1
            End If

' Reached only from the per-block request path outside mode 0.
CancelEnd:
            MonitorStop = MonitorStopback
            BasicParamRead = 0
        Else
            ' No port access happens for an unconnected unit.
            MessageBx("ID " & ID.ToString & " " & ERR_MSG_NOT_CONNECTED, String.Format(TTL_ERR_PARAM, ""), MessageBoxButtons.OK, MessageBoxIcon.Error)
            BasicParamRead = -1
        End If
    End Function
#End Region

End Class
