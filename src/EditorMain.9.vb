Imports System.IO
Imports System.Text
Imports System.Threading

Partial Public Class EditorMain
    Inherits System.Windows.Forms.Form

    ''' <summary>モータのON/OFFを行う</summary>
    Public Sub MotorOnOff(ByVal sID As Integer, ByVal sw As Integer)
        ' sw=0: OFF      sw=1:ON
        Dim Param(6) As String : Dim ParamStr As String : Dim FuncStr As String : Dim CANLine As String : Dim PRCnt As Integer
        Dim xBuf(256) As Byte

        ' The same guard opens every command sender here except btnAStop_Click and AllReset. When
        ' it trips, nothing is sent and MonitorStop keeps its value.
        If IsReceiveMotorCont() Then
            MessageBx(CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE(), TTL_COM_PORT(), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' Every command sender here first clears the status display, then raises MonitorStop, and
        ' only then builds and sends its line.
        StatusDisplayClear()
        ' Raise MonitorStop before touching the port so the monitor timer stays off the line
        ' during this exchange. Sleep(0) gives up the rest of the time slice only when the monitor
        ' was running.
        Dim OldStop As Boolean = MonitorStop : MonitorStop = True : If Not OldStop Then Thread.Sleep(0)
        ' Param has seven slots (0 to 6) and only 0 to 5 are blanked. ResistSequenceDataLine turns
        ' these strings into ParamStr, which becomes the body of CANLine.
        For PRCnt = 0 To 5 : Param(PRCnt) = "" : Next
        ' Param(0) carries the target ID as decimal text. For example, sID 3 gives "3".
        Param(0) = sID.ToString
        ' Only sw 0 means off. Any other value, not just 1, takes the on branch.
        If sw = 0 Then
            ' Both branches use sequence 80 and differ only in Param(1).
            Param(1) = "0" : CommonClass.ResistSequenceDataLine(sID, ParamStr, 80, Param, 0)
        Else
            Param(1) = "1" : CommonClass.ResistSequenceDataLine(sID, ParamStr, 80, Param, 0)
        End If
        '--- CAN Header Setting START
        ScriptClass.CANHeaderSetting(sID, FuncStr, 6) : CANLine = FuncStr & ParamStr & vbCr
        '--- CAN Header Setting END
        CANPortDiscared()
        ' A return of 0 from CANPortWrite counts as a successful write. Any other value ends the
        ' method with MonitorStop still True.
        If CANPortWrite(CANLine) = 0 Then
            ' Only a return of 13 continues. 13 is the carriage-return code, the same terminator
            ' appended to CANLine. Any other result leaves the status and monitor flags untouched.
            If GetPacketResponse() = 13 Then
                ' With RespMd 1 the extra reply is read. xBuf has 257 elements, so a 256-byte read
                ' fits.
                If CommonClass.SEED(sID - 1).BSet.RespMd = 1 Then Call CANPortPacketRead(xBuf, 0, 256)
                ' The flag is indexed by sID-1, so sID must be at least 1. It marks this unit for
                ' a control status refresh.
                CtrlStatusDispOn(sID - 1) = True
                ' On success the monitor resumes even if it was stopped on entry. On any failure
                ' MonitorStop stays True.
                MonitorStop = False
            End If
        End If
    End Sub
    ''' <summary>読込ボタン用リセット処理</summary>
    Private Sub btnOneReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOneReset.Click
        ' This handler acts only on the displayed ID, and it needs no arguments from the caller.
        Dim Param(6) As String : Dim ParamStr As String : Dim FuncStr As String : Dim CANLine As String : Dim PRCnt As Integer : Dim sID As Integer
        Dim xBuf(256) As Byte
        ' DispFixedID is the ID shown in the editor. EditorMain_Load starts it at 1.
        sID = DispFixedID
        ' Only a ConnectedID value of exactly 1 allows the reset.
        If ConnectedID(sID - 1) = 1 Then
            ' The reception check comes after the connection test. A click on an ID that is not
            ' connected therefore does nothing and shows no message.
            If IsReceiveMotorCont() Then
                MessageBx(CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE(), TTL_COM_PORT(), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            StatusDisplayClear()
            Dim OldStop As Boolean = MonitorStop : MonitorStop = True : If Not OldStop Then Thread.Sleep(0)
            For PRCnt = 0 To 5 : Param(PRCnt) = "" : Next
            ' Sequence 111 is sent with all parameters empty.
            CommonClass.ResistSequenceDataLine(sID, ParamStr, 111, Param, 0)
            '--- CAN Header Setting START
            ScriptClass.CANHeaderSetting(sID, FuncStr, 6) : CANLine = FuncStr & ParamStr & vbCr
            '--- CAN Header Setting END
            CANPortDiscared()
            ' On a failed write or a reply other than 13, the handler returns with MonitorStop
            ' still True and the target display not refreshed.
            If CANPortWrite(CANLine) = 0 Then
                If GetPacketResponse() = 13 Then
                    ' The extra reply is read into xBuf only for a unit whose RespMd is 1.
                    ' Otherwise only the 13 response is consumed.
                    If CommonClass.SEED(sID - 1).BSet.RespMd = 1 Then Call CANPortPacketRead(xBuf, 0, 256)
                    ' Refresh the target display, then put the monitor back as it was.
                    TrgPosDisp(sID) : MonitorStop = OldStop
                End If
            End If
        End If
    End Sub
    ''' <summary>全IDリセット処理</summary>
    Public Sub AllReset()
        ' btnReleaseAStop_Click calls this and then flags every connected ID for a status refresh.
        Dim Param(6) As String : Dim PRCnt As Integer : Dim ParamStr As String : Dim CANLine As String : Dim FuncStr As String
        ' No IsReceiveMotorCont check is made here, so the reset is sent even while
        ' motor-controller reception is active.
        StatusDisplayClear()
        Dim OldStop As Boolean = MonitorStop : MonitorStop = True : If Not OldStop Then Thread.Sleep(0)
        ' Param(0) is "0" and Param(1) is blank. These are the same parameters btnErrorReset_Click
        ' sends with sequence 84.
        For PRCnt = 0 To 5 : Param(PRCnt) = "" : Next : Param(0) = "0" : Param(1) = ""
        ' CANHeaderSetting receives ID 0 here, the same form btnErrorReset_Click uses.
        CommonClass.ResistSequenceDataLine(DispFixedID, ParamStr, 111, Param, 0)
        '--- CAN Header Setting START
        ScriptClass.CANHeaderSetting(0, FuncStr, 6) : CANLine = FuncStr & ParamStr & vbCr
        '--- CAN Header Setting END
        CANPortDiscared()
        ' On a failed write or a reply other than 13, MonitorStop stays True. AllReset reports
        ' neither case to its caller, because it returns no value.
        If CANPortWrite(CANLine) = 0 Then
            ' The monitor is restored only after a 13 response.
            If GetPacketResponse() = 13 Then MonitorStop = OldStop
        End If
    End Sub
    ''' <summary>強制停止ボタン 全IDへ強制停止を送る(PointDataDlg の強制停止からも呼ばれる)</summary>
    Public Sub btnAStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAStop.Click
        ' Param is built inline with seven entries: "0" in the first slot, "1" in the second, and
        ' five empty slots after them.
        Dim CANLine As String = "" : Dim ID As Integer : Dim Param() As String = {"0", "1", "", "", "", "", ""} : Dim ParamStr As String = ""
        ' 強制停止はモータ連続指令受信中でも送る
        StatusDisplayClear()
        ' This is the same stop-then-yield step the other senders use. Here the saved value is put
        ' back at the end whatever the outcome.
        Dim OldStop As Boolean = MonitorStop : MonitorStop = True : If Not OldStop Then Thread.Sleep(0)
        ' 53 00(全ID) 01(停止)
        CommonClass.ResistSequenceDataLine(DispFixedID, ParamStr, Define.COM_FORC_STOP, Param, 0)
        ' CANHeaderSetting writes the header straight into CANLine, which starts as "". ParamStr
        ' and a carriage return are then appended to it.
        ScriptClass.CANHeaderSetting(0, CANLine, 6) : CANLine = CANLine & ParamStr & vbCr
        CANPortDiscared()
        ' A failed write skips the display refresh and the forced-outage timer, but still reaches
        ' the restore of MonitorStop at the end.
        If CANPortWrite(CANLine) = 0 Then
            If GetPacketResponse() = 13 Then
                ' The stop went to every ID. So every ID from 1 to MAX_CTRL_OBJ that is not
                ' UNCONNECTED_ gets its status display flagged and its motion state shown.
                For ID = 1 To MAX_CTRL_OBJ
                    If ConnectedID(ID - 1) <> UNCONNECTED_ Then CtrlStatusDispOn(ID - 1) = True : MotionStateDisp(ID, 0)
                Next
                ' tmForcedOutage is started only after a 13 reply.
                tmForcedOutage.Enabled = True
            End If
        End If
        ' Unlike MotorOnOff, the monitor state is restored here even when the write or the reply
        ' fails.
        MonitorStop = OldStop
    End Sub
    ''' <summary>強制停止解除ボタン 全IDリセットで解除する(PointDataDlg の強制停止解除からも呼ばれる)</summary>
    Public Sub btnReleaseAStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReleaseAStop.Click
        Dim ID As Integer
        ' AllReset does the sending and restores MonitorStop only on a 13 reply. The loop below
        ' runs whatever the outcome.
        Call AllReset()
        ' This is the same display refresh as in btnAStop_Click, so both buttons leave every
        ' connected ID flagged.
        For ID = 1 To MAX_CTRL_OBJ
            If ConnectedID(ID - 1) <> UNCONNECTED_ Then CtrlStatusDispOn(ID - 1) = True : MotionStateDisp(ID, 0)
        Next
    End Sub
    ''' <summary>スクリプト一時停止/再開ボタン 表示中IDへ 52 ID 01(一時停止)/02(再開) を送る</summary>
    Private Sub btnScrptStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScrptStop.Click
        ' CANLine starts empty because CANHeaderSetting writes the header into it. xBuf takes the
        ' extra reply when RespMd is 1.
        Dim CANLine As String = "" : Dim sID As Integer = DispFixedID : Dim xBuf(256) As Byte
        If IsReceiveMotorCont() Then
            MessageBx(CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE(), TTL_COM_PORT(), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        StatusDisplayClear()
        Dim OldStop As Boolean = MonitorStop : MonitorStop = True : If Not OldStop Then Thread.Sleep(0)
        ' ScriptState NORMAL(0) → 一時停止(1)、STOPED(1) → 再開(2)
        ScriptClass.CANHeaderSetting(sID, CANLine, 6)
        ' The line is built by hand rather than through ResistSequenceDataLine. It is "52", then
        ' sID and ScriptState+1 as hex text passed through ZeroPlus with width 2, then "000000",
        ' then a carriage return. For example, sID 10 with ScriptState 0 gives Hex values "A" and
        ' "1".
        CANLine = CANLine & "52" & ZeroPlus(Hex(sID), 2) & ZeroPlus(Hex(ScriptState + 1), 2) & "000000" & vbCr
        CANPortDiscared()
        If CANPortWrite(CANLine) = 0 Then
            If GetPacketResponse() = 13 Then
                ' This is the same extra read for RespMd 1 as in MotorOnOff.
                If CommonClass.SEED(sID - 1).BSet.RespMd = 1 Then Call CANPortPacketRead(xBuf, 0, 256)
                ' 制御状態を読み直してボタンの表題・色を切り替える
                CtrlStatusDispOn(sID - 1) = True : MotionStateDisp(sID, 0)
            End If
        End If
        ' MonitorStop is restored on every path after the port was used, as in btnAStop_Click.
        MonitorStop = OldStop
    End Sub
    ''' <summary>スクリプト1～8の実行ボタン btnScript(0) がスクリプト1</summary>
    Private Sub btnScript1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScript1.Click, btnScript2.Click, btnScript3.Click, btnScript4.Click, btnScript5.Click, btnScript6.Click, btnScript7.Click, btnScript8.Click
        ' This handler serves all eight script buttons. IsScriptState decides the branch: 0 runs
        ' the script, 1 to 3 and -1 each warn, and any other value does nothing.
        Dim Rtn As Integer
        If IsReceiveMotorCont() Then
            MessageBx(CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE(), TTL_COM_PORT(), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Rtn = IsScriptState(DispFixedID)
        If Rtn = 0 Then
            ' モータ動作中は何もしない
            If IsMotorState(DispFixedID, 0) = 0 Then
                StatusDisplayClear()
                Dim OldStop As Boolean = MonitorStop : MonitorStop = True : If Not OldStop Then Thread.Sleep(0)
                ' Array.IndexOf gives 0 for btnScript1 through 7 for btnScript8, so the index
                ' equals the script number minus one. btnScript is filled in EditorMain_Load.
                ScriptClass.ProgramExecute(DispFixedID, Array.IndexOf(btnScript, sender), 0, 0, 0)
                ' The outcome of ProgramExecute is not examined. MonitorStop goes back to its
                ' saved value in every case.
                MonitorStop = OldStop
            End If
        ElseIf (Rtn = 1) Or (Rtn = 2) Then
            MessageBx(WRN_MSG_SCRP_EXEC(), TTL_WRN(), MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ElseIf Rtn = 3 Then
            MessageBx(WRN_MSG_FOUT_EXEC(), TTL_WRN(), MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ElseIf Rtn = -1 Then
            MessageBx(WRN_MSG_CAN_ERROR(), TTL_WRN(), MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub
    ''' <summary>マウスの右クリックが押された場合　CANSendウインドウを表示する(途中)</summary>
    Private Sub lblMainTitle_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMainTitle.MouseClick
        ' Only a right click opens CANSend.
        If e.Button = Windows.Forms.MouseButtons.Right Then CANSend.Show()
    End Sub
    ''' <summary>プログラムステータス取得IOモニタ同時でのONは使用できないようにする。</summary>
    Private Sub cbxPrgStatus_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxPrgStatus.CheckedChanged
        ' While any monitor is on, clear the step highlights and reset both selection indexes to
        ' -1.
        If cbxMonitorON.Checked Or cbxIOMonitor.Checked Or cbxPrgStatus.Checked Then
            ' ExSel and LastExSel are StepPanel indexes, with -1 meaning none. In the single-line
            ' If, the repaint and the reset to -1 run together, and only when the index is set.
            If ExSel <> -1 Then StepPanel(ExSel).BackColor = Color.White : ExSel = -1
            If LastExSel <> -1 Then StepPanel(LastExSel).BackColor = Color.White : LastExSel = -1
        End If
        ' ProgramStatusDisp takes the new check state, so unchecking switches the display off
        ' before the counter is lowered.
        ProgramStatusDisp(cbxPrgStatus.Checked)
        ' The three monitor check boxes share one counter. Each check adds 1 and each uncheck
        ' subtracts 1, so with two monitors on MonitorCount is 2. Every change of Checked must
        ' pass through these handlers to keep it balanced.
        If cbxPrgStatus.Checked Then : MonitorCount += 1 : Else : MonitorCount -= 1 : End If

        ' Keep copies of the three check states for code that reads the flags instead of the
        ' controls.
        cbxIOMonitorChecked = cbxIOMonitor.Checked : cbxMonitorONChecked = cbxMonitorON.Checked : cbxPrgStatusChecked = cbxPrgStatus.Checked
    End Sub
    ''' <summary>モニタオンオフ 2010.0426 モニタが動作中なのか停止中であるのか確認するためにカウントを入れるように</summary>
    Private Sub cbxMonitorON_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxMonitorON.CheckedChanged
        ' Same counting rule as cbxPrgStatus_CheckedChanged. Increment on check, decrement on
        ' uncheck.
        MonitorDisp(cbxMonitorON.Checked) : If cbxMonitorON.Checked Then : MonitorCount += 1 : Else : MonitorCount -= 1 : End If
    End Sub
    ''' <summary>IOモニタオンオフ 2010.0426 モニタが動作中なのか停止中であるのか確認するためにカウントを入れるように</summary>
    Private Sub cbxIOMonitor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxIOMonitor.CheckedChanged
        ' Same counting rule as cbxPrgStatus_CheckedChanged. Increment on check, decrement on
        ' uncheck.
        IODisp(cbxIOMonitor.Checked) : If cbxIOMonitor.Checked Then : MonitorCount += 1 : Else : MonitorCount -= 1 : End If
    End Sub
    ''' <summary>右クリックでメンテ画面表示</summary>
    Private Sub lblVersion_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblVersion.MouseClick
        ' Only a right click opens the maintenance window.
        If e.Button = Windows.Forms.MouseButtons.Right Then Maintenance.Show()
    End Sub
    ''' <summary>時間設定 2009.03.20</summary>
    Private Sub nudMonitorTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Timer interval in milliseconds, taken straight from the spin box.
        tmMonit.Interval = CInt(nudMonitorTime.Value)
    End Sub
    ''' <summary>モニタタイマ 接続中の全IDの状態と、表示中IDの LINK された項目を読み込んで表示する</summary>
    Private Sub tmMonit_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmMonit.Tick
        Dim ID As Integer : Dim i As Integer
        ' The pass is skipped while a command handler holds MonitorStop or CAN is not enabled.
        ' EditorMain_Load starts with MonitorStop True, so no pass runs until a connect clears it.
        If MonitorStop Or Not CANEnable Then Exit Sub
        ' Raising the flag here marks the port as in use for the whole pass. tmMonitStart is the
        ' base for tmMonitLapse at the end.
        MonitorStop = True : tmMonitStart = DateTime.Now
        ' Every connected unit gets its connection checked and its motion state refreshed, not
        ' only the displayed one.
        For ID = 1 To MAX_CTRL_OBJ
            ' 応答しなくなったユニットは ID ラベルのクリックと同じく（CheckConnectID）報告して未接続にし、他の ID を続ける
            If ConnectedID(ID - 1) <> UNCONNECTED_ Then CheckConnectID(ID) : If ConnectedID(ID - 1) = UNCONNECTED_ And ID = DispFixedID Then DispIDControlEnable()
            ' The connection is tested again after CheckConnectID, so an ID dropped in this pass
            ' is not asked for its motion state.
            If ConnectedID(ID - 1) <> UNCONNECTED_ Then MotionStateDisp(ID, 0)
        Next
        ' The detailed reads below cover only the displayed ID, and only the groups whose check
        ' box is ticked.
        ID = DispFixedID
        If ConnectedID(ID - 1) <> UNCONNECTED_ Then
            If cbxMonitorON.Checked Then
                NowPosDisp(ID) : TrgPosDisp(ID)
                ' Each GetInfoData call fills the table slot for this ID. MonitorDisp redraws once
                ' after all six items have been read.
                GetInfoData(ID, Define.COM_READ_NPSN, 1, SpdTbl(ID - 1)) : GetInfoData(ID, Define.COM_READ_NPSN, 2, DiffTbl(ID - 1))
                GetInfoData(ID, Define.COM_READ_CURR, 0, OCurTbl(ID - 1)) : GetInfoData(ID, Define.COM_READ_CURR, 1, MCurTbl(ID - 1))
                GetInfoData(ID, Define.COM_READ_SENS, 0, TmprTbl(ID - 1)) : GetInfoData(ID, Define.COM_READ_SENS, 1, PVolTbl(ID - 1))
                MonitorDisp(True)
            End If
            If cbxIOMonitor.Checked Then
                ' Items 0 to 3 fill ADdtTbl(ID-1, 0) to ADdtTbl(ID-1, 3). The second bound is 5 in
                ' EditorMain_Load, so slots 4 and 5 are not touched here.
                For i = 0 To 3 : GetInfoData(ID, Define.COM_READ_ADDT, i, ADdtTbl(ID - 1, i)) : Next
                GetInfoData(ID, Define.COM_READ_DGIO, 0, DIOdTbl(ID - 1))
                IODisp(True)
            End If
            If cbxPrgStatus.Checked Then
                ' COM_READ_MTST items 2, 3 and 4 fill ExSNTbl, ExSLTbl and ExPTTbl.
                ' ProgramStatusDisp shows these, and the script-number test below uses ExSNTbl.
                GetInfoData(ID, Define.COM_READ_MTST, 2, ExSNTbl(ID - 1)) : GetInfoData(ID, Define.COM_READ_MTST, 3, ExSLTbl(ID - 1)) : GetInfoData(ID, Define.COM_READ_MTST, 4, ExPTTbl(ID - 1))
                ProgramStatusDisp(True)
                ' 実行中の行は表示中のスクリプトの時だけ選択表示する
                If ExSNTbl(ID - 1) = CInt(nudScriptNo.Value) Then ExLineSel(ExSLTbl(ID - 1))
            End If
        End If
        ' The motor status dialog's LEDs are refreshed only while MotorStatusDlgOn is set.
        If MotorStatusDlgOn Then MotorStatusDlg.DispMotorLED(1)
        ' tmMonitLapse is the length of this pass. A pass starts only when MonitorStop was False,
        ' so clearing it here returns the flag to its state on entry.
        tmMonitLapse = DateTime.Now - tmMonitStart : MonitorStop = False
    End Sub
    ''' <summary>起動時の初期化（クラス・配列・コントロール配列・表示の準備と設定ファイルの読み込み）</summary>
    Private Sub EditorMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' i, j and k are reused by the setup loops below.
        Dim i, j, k As Integer
        '=== クラスの生成と設定ファイルの読み込み
        CommonClass = New Common : DefineClass = New Define : ScriptClass = New SEEDScript : Fnc = New Fnc
        ' CurDir returns the process's current directory, which need not be the program's folder.
        ' The settings file and the debug log are both placed in it.
        CurrentFolder = CurDir() : CommonClass.CurrentFolder = CurrentFolder
        ' 起動オプション（保守モードは読む設定ファイルを決めるので LoadConfig の前）：/mainte 保守, /debug デバッグ, /contpgo 連続ポイントGO。無ければ通常モード
        Dim args() As String = Environment.GetCommandLineArgs()
        ' Options are matched case-insensitively and in any position in the argument list.
        Mainte_Mode = If(args.Contains("/mainte", StringComparer.OrdinalIgnoreCase), 1, 0) : Debug_Mode = If(args.Contains("/debug", StringComparer.OrdinalIgnoreCase), 1, 0)
        ' ContinuousPointGO is a Boolean. Mainte_Mode and Debug_Mode are integers that are only
        ' ever 0 or 1 here.
        ContinuousPointGO = args.Contains("/contpgo", StringComparer.OrdinalIgnoreCase)
        LoadConfig()
        ' If the file for the current mode is missing, SaveConfig creates it from the values now
        ' in CommonClass. These are the Common initial values, since LoadConfig found no keys to
        ' read.
        If Not File.Exists(CurrentFolder & "\" & If(Mainte_Mode = 1, Define.CommonFileNameMainte, Define.CommonFileName)) Then SaveConfig()
        '=== ユニット毎の配列（ID-1 で参照、受信した ID は 1～15）
        ReDim ModelName(14), ConnectedID(14), ExistID(14), CtrlStatusDispOn(14), MotionEndFlag(14), ReceiveMotorCont(14), ReceiveMotorContTime(14)
        ReDim MTStTbl(14), MTStDtTbl(14), CtrlTbl(14), NPosTbl(14), TPosTbl(14), ExSNTbl(14), ExSLTbl(14), ExPTTbl(14)
        ' ADdtTbl gets 15 rows of 6 AD slots each.
        ReDim TmprTbl(14), OCurTbl(14), PVolTbl(14), DIOdTbl(14), SpdTbl(14), MCurTbl(14), DiffTbl(14), FVerTbl(14), ADdtTbl(14, 5)
        ReDim ReadConfigFlag(14), ReadFixedConfigFlag(14), ReadBasicConfigFlag(14), ReadMotorConfigFlag(14), MtrCnfReboot(14), PointModifyFlag(14)
        ReDim FixedConfigModifyFlag(14), BasicConfigModifyFlag(14), MotorConfigModifyFlag(14)
        ' ModelStr lists the MODEL_NAME names in declaration order.
        ModelStr = [Enum].GetNames(GetType(MODEL_NAME))
        ' 再起動が必要な設定項目（モータ設定 28h～2Ah）、(0,0) の行が終端
        ReDim RenewRebootItem(13, 3, 1)
        ' Each ID from 1 to MAX_CTRL_OBJ has its management parameters cleared and its model set
        ' to SEED2. RenewRebootItem has 14 ID rows, so index i-1 must stay within 0 to 13.
        For i = 1 To MAX_CTRL_OBJ
            ManagementParamClear(i)
            ModelName(i - 1) = MODEL_NAME.SEED2
            ' Rows 0 to 2 take three consecutive codes starting at COM_MOTOR_CFG_MTDV. Row 3 and
            ' every second-column slot stay 0, so each list ends at row 3.
            For j = 0 To 2 : RenewRebootItem(i - 1, j, 0) = Define.COM_MOTOR_CFG_MTDV + j : Next
        Next
        '=== スクリプト・ポイント・アンドゥのバッファ（スクリプト行は空白コマンド）
        ReDim StepProgramData(13, Define.MaxScriptNo - 1, Define.MaxScriptMS - 1), SPDUndo(UNDO_SIZE, Define.MaxScriptMS - 1), StepModifyFlag(13, Define.MaxScriptNo - 1)
        ' PointData and OrgPointData hold 14 IDs (0 to 13), MaxPointMS points, and two values per
        ' point. The script arrays use the same 14-ID bound.
        ReDim PointData(13, Define.MaxPointMS - 1, 1), OrgPointData(13, Define.MaxPointMS - 1, 1)
        For i = 0 To Define.MaxScriptMS - 1
            ' Every line of every script of every ID starts as Define.BlankCommand.
            For j = 0 To 13 : For k = 0 To Define.MaxScriptNo - 1 : StepProgramData(j, k, i) = Define.BlankCommand : Next : Next
            ' The undo buffer has UNDO_SIZE+1 rows, and all of them start blank.
            For j = 0 To UNDO_SIZE : SPDUndo(j, i) = Define.BlankCommand : Next
        Next
        ' ReDim to N-1 gives exactly N elements, so CR_Buffer has CR_BF_SIZE entries and p_ComBuf
        ' has P_BF_SIZE. ClrRingBuff follows once both exist.
        ReDim CR_Buffer(CR_BF_SIZE - 1), p_ComBuf(P_BF_SIZE - 1)
        ClrRingBuff()
        '=== コントロール配列
        lblID = {lblID1, lblID2, lblID3, lblID4, lblID5, lblID6, lblID7, lblID8, lblID9, lblID10, lblID11, lblID12, lblID13, lblID14}
        pnlID = {pnlID1, pnlID2, pnlID3, pnlID4, pnlID5, pnlID6, pnlID7, pnlID8, pnlID9, pnlID10, pnlID11, pnlID12, pnlID13, pnlID14}
        pnlIDLED = {pnlIDLED1, pnlIDLED2, pnlIDLED3, pnlIDLED4, pnlIDLED5, pnlIDLED6, pnlIDLED7, pnlIDLED8, pnlIDLED9, pnlIDLED10, pnlIDLED11, pnlIDLED12, pnlIDLED13, pnlIDLED14}
        ' The order here matters, because btnScript1_Click uses each button's index as the script
        ' number minus one.
        btnScript = {btnScript1, btnScript2, btnScript3, btnScript4, btnScript5, btnScript6, btnScript7, btnScript8}
        lblADData = {lblAD0Data, lblAD1Data, lblAD2Data, lblAD3Data}
        lbldgio = {lblIOBit0, lblIOBit1, lblIOBit2, lblIOBit3}
        '=== 表題・色・区切り・タイムアウト・印刷
        BTN_CONNECT_TTL_J = {"CAN 接続", "CAN 切断"} : BTN_CONNECT_TTL_E = {"CAN Connect", "CAN Disconnect"}
        TSS_CONNECT_TTL_J = {"未接続   ", "接続中   "} : TSS_CONNECT_TTL_E = {"Disconnected", "Connected"}
        BTN_SCRIPTSTOP_TTL_J = {"一時停止", "再開"} : BTN_SCRIPTSTOP_TTL_E = {"Pause", "Resume"}
        BTN_SCRIPTSTOP_TOOLTIP_J = {"スクリプトを一時停止します。", "スクリプトを再開します。"} : BTN_SCRIPTSTOP_TOOLTIP_E = {"Pause Script.", "Resume Script."}
        NORMAL_ASTOP_BCOLOR = Color.LightCoral : NORMAL_ASTOP_FCOLOR = SystemColors.WindowText : ACTIVE_ASTOP_BCOLOR = Color.Red : ACTIVE_ASTOP_FCOLOR = Color.White
        NORMAL_SSTOP_BCOLOR = Color.FromArgb(255, 192, 128) : NORMAL_SSTOP_FCOLOR = Color.Black : ACTIVE_SSTOP_BCOLOR = Color.Yellow : ACTIVE_SSTOP_FCOLOR = Color.Black
        TX_NORMAL_COLOR = SystemColors.ControlText : TX_UPDATE_COLOR = Color.Red
        CNECT_IDLABEL_DR_BCOLOR = Color.DeepSkyBlue : CNECT_IDLABEL_MS_BCOLOR = Color.LimeGreen : NCNCT_IDLABEL_BCOLOR = Color.White
        ALARM_IDLABEL_BCOLOR = Color.Red : PAUSE_IDLABEL_BCOLOR = Color.Yellow : ASTOP_IDLABEL_BCOLOR = Color.Orange
        LABELCOLOR_MOTOR_NORMAL = SystemColors.ControlText : LABELCOLOR_MOTOR_ERROR = Color.Red
        StateColor = {Color.White, Color.White, PAUSE_IDLABEL_BCOLOR, ASTOP_IDLABEL_BCOLOR}
        SEPERATOR = ","c
        TIME_OVER = 1 : BLOCK_READ_TIME_OVER = 3 : SCAN_TIME_OVER = 0.2 : OVER_LIMIT = 10 : RETRY_COUNT = 3 : WAIT_AFTER_DATA_WRITE = 20
        printFont = New Font("ＭＳ ゴシック", 10) : PRINT_SEPERATOR = " " : PRINT_CLM_COM = 16 : PRINT_CLM_INF_COM = 16
        ParamSeparator_ = New String("-"c, 60) : ParamTtlSpacer_ = ""
        EditorVersion = ConvertVerTxtToInt64(lblVersion.Text)
        '=== 表示中の ID・スクリプト行
        DispFixedID = 1 : gStepNo = 1 : ExSel = -1 : LastExSel = -1 : MonitorStop = True
        LineNoFig = (DefineClass.MaxLineNo(DispFixedID - 1) - 1).ToString.Length : Print_StartLine = 1 : Print_EndLine = DefineClass.MaxLineNo(DispFixedID - 1) - 1   ' 印刷範囲：全て
        ' スクリプト行の配置（最小サイズのフォームで 10 行、スクロールバーの左に収める）
        MainSizeBase = Me.Size
        ' ScrPnlPitch equals the panel height of 30, so step panels stack with no gap between
        ' them.
        ScrGbxBlankHeight = 25 : ScrPnlLocationBase = New Point(6, 16) : ScrPnlSizeBase = New Size(782, 30) : ScrPnlPitch = 30
        ' Each column starts at the previous X plus its width plus 2. For example, 54 = 2 + 50 +
        ' 2, 208 = 54 + 152 + 2 and 302 = 208 + 92 + 2.
        ScrItemLocation = {New Point(2, 2), New Point(54, 2), New Point(208, 2), New Point(302, 2), New Point(396, 2), New Point(490, 2), New Point(584, 2), New Point(678, 2)}
        ScrItemSize = {New Size(50, 24), New Size(152, 24), New Size(92, 24), New Size(92, 24), New Size(92, 24), New Size(92, 24), New Size(92, 24), New Size(92, 24)}
        ScrItemDefTxt = {"", "", "", "", "", "", "", ""}
        ScrItemFColr = {Color.Black, Color.Black, Color.Black, Color.Black, Color.Black, Color.Black, Color.Black, Color.Black}
        ScrItemBColr = {Color.WhiteSmoke, Color.White, Color.White, Color.White, Color.White, Color.White, Color.White, Color.White} : BK_SELECT_COLOR = Color.LightSteelBlue
        ' The step panel arrays and ls_Table start empty, and DispLines starts at 0, before the
        ' first EditorMain_Resize call.
        StepPanel = New Panel() {} : StepLabel = New TextBox()() {} : ls_Table = New Integer()() {}
        DefineClass.DispLines = 0 : FormInit = True
        ' The handler is added only after the layout bases are set, and EditorMain_Resize is then
        ' called once directly for the current size.
        AddHandler Me.Resize, AddressOf EditorMain_Resize
        EditorMain_Resize(Me, EventArgs.Empty)
        '=== Handles の無いイベント
        AddHandler Me.FormClosed, AddressOf EditorMain_FormClosed
        AddHandler nudMonitorTime.ValueChanged, AddressOf nudMonitorTime_ValueChanged
        CANSerialConfiguration()
        LabelClass = New ScriptLabel
        '=== 言語・ID 表示・モニタ表示
        Japanese_ToolStripMenuItem.Checked = (DisplayLanguge = 0) : English_ToolStripMenuItem.Checked = (DisplayLanguge <> 0)
        Language()
        ScriptTollTip()
        IndicateIDLabel()
        SelLamp(DispFixedID)
        ' 表示中の ID・スクリプトをアンドゥバッファへ読み込む
        UndoBuffLoad()
        ' All three monitor displays start in the off state.
        MonitorDisp(False) : IODisp(False) : ProgramStatusDisp(False)
    End Sub

    ''' <summary>設定ファイル（QuateNex.ini、保守モードは QuateNexMainte.ini）を読み込む。無いキーは Common の初期値のまま</summary>
    Public Sub LoadConfig()
        ' With a capacity of 256, GetPrivateProfileString returns at most 255 characters per
        ' value.
        Dim sb As New StringBuilder(256)
        ' Maintenance mode reads its own file, so Mainte_Mode must be set before this runs.
        Dim ini As String = CommonClass.CurrentFolder & "\" & If(Mainte_Mode = 1, Define.CommonFileNameMainte, Define.CommonFileName)
        With CommonClass
            ' The current value is passed as the default, so a missing key leaves CANPortName
            ' unchanged.
            GetPrivateProfileString(Define.SectionCAN, Define.KeyCom, .CANPortName, sb, sb.Capacity, ini) : .CANPortName = sb.ToString
            ' GetPrivateProfileInt likewise takes the current value as its default. The same rule
            ' holds for every integer key below.
            .CANBaudRate = GetPrivateProfileInt(Define.SectionCAN, Define.KeyBaudRate, .CANBaudRate, ini)
            .CANParity = GetPrivateProfileInt(Define.SectionCAN, Define.KeyParity, .CANParity, ini)
            .CANDataBits = GetPrivateProfileInt(Define.SectionCAN, Define.KeyDataBits, .CANDataBits, ini)
            .CANStopBits = GetPrivateProfileInt(Define.SectionCAN, Define.KeyStopBits, .CANStopBits, ini)
            .CANReadBuffer = GetPrivateProfileInt(Define.SectionCAN, Define.KeyReadBuffer, .CANReadBuffer, ini)
            .CANWriteBuffer = GetPrivateProfileInt(Define.SectionCAN, Define.KeyWriteBuffer, .CANWriteBuffer, ini)
            .DisplayLanguge = GetPrivateProfileInt(Define.SectionSys, Define.KeyLanguage, .DisplayLanguge, ini)
            ' The loop runs from 0 to PasswordItemsNo inclusive, so it reads PasswordItemsNo+1
            ' keys. A missing password becomes "" rather than keeping its previous value.
            For i As Integer = 0 To Common.PasswordItemsNo
                GetPrivateProfileString(Define.SectionSys, DefineClass.PassWordKey(i), "", sb, sb.Capacity, ini) : .PASSWORD(i) = sb.ToString
            Next
        End With
    End Sub

    ''' <summary>設定ファイルへ全項目を書き込む（PasswordChange はファイルを .BAK に移してから呼ぶ）</summary>
    Public Sub SaveConfig()
        ' This is the same file LoadConfig reads, chosen by Mainte_Mode.
        Dim ini As String = CommonClass.CurrentFolder & "\" & If(Mainte_Mode = 1, Define.CommonFileNameMainte, Define.CommonFileName)
        With CommonClass
            WritePrivateProfileString(Define.SectionCAN, Define.KeyCom, .CANPortName, ini)
            WritePrivateProfileString(Define.SectionCAN, Define.KeyBaudRate, .CANBaudRate.ToString, ini)
            ' Parity and stop bits pass through CInt so they are stored as numbers, which
            ' LoadConfig reads back with GetPrivateProfileInt.
            WritePrivateProfileString(Define.SectionCAN, Define.KeyParity, CInt(.CANParity).ToString, ini)
            WritePrivateProfileString(Define.SectionCAN, Define.KeyDataBits, .CANDataBits.ToString, ini)
            WritePrivateProfileString(Define.SectionCAN, Define.KeyStopBits, CInt(.CANStopBits).ToString, ini)
            WritePrivateProfileString(Define.SectionCAN, Define.KeyReadBuffer, .CANReadBuffer.ToString, ini)
            WritePrivateProfileString(Define.SectionCAN, Define.KeyWriteBuffer, .CANWriteBuffer.ToString, ini)
            WritePrivateProfileString(Define.SectionSys, Define.KeyLanguage, .DisplayLanguge.ToString, ini)
            ' Every password slot is written, empty ones included, under the keys LoadConfig
            ' reads.
            For i As Integer = 0 To Common.PasswordItemsNo
                WritePrivateProfileString(Define.SectionSys, DefineClass.PassWordKey(i), .PASSWORD(i), ini)
            Next
        End With
    End Sub

    ''' <summary>フォームが閉じられる時に行われる処理</summary>
    Private Sub EditorMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        ' The disconnect runs only when the button caption shows the connected text.
        If btnCANConnect.Text.Equals(BTN_CONNECT_TTL(1)) Then Call CANCutsub()
        Dim InBf As Integer : Dim OutBf As Integer : Dim PrOpn As Boolean
        ' If IsOpen throws, try to close the port anyway. PrOpn then stays False, so the closing
        ' sequence below is skipped.
        Try : PrOpn = SerialPort.IsOpen : Catch ex As Exception : Dim dummy As String = ex.Message : Try : SerialPort.Close() : Catch ex2 As Exception : Dim dummy2 As String = ex2.Message : End Try : End Try
        If PrOpn Then
            ' "C" plus a carriage return is sent, and its reply is read without being checked.
            ' Setting CANEnable False keeps tmMonit_Tick off the port.
            CANPortWrite("C" & vbCr) : GetPacketResponse() : CANEnable = False
            ' Wait one monitor interval, in milliseconds like tmMonit.Interval, for the reply to
            ' drain before closing. A value of 100 gives 100 ms. The "* 1" does not change the
            ' value.
            Thread.Sleep(CInt(nudMonitorTime.Value) * 1)
            ' Debug_Mode is the 0 or 1 set from /debug, and any non-zero value counts as true.
            If Debug_Mode Then
                ' In debug mode, report any bytes still queued in either direction before the port
                ' is closed.
                InBf = SerialPort.BytesToRead : OutBf = SerialPort.BytesToWrite
                If (InBf <> 0) Or (OutBf <> 0) Then
                    MessageBx(String.Format(ERR_MSG_SERIAL_CLOSE_BUFFER_LEFT(), InBf.ToString, OutBf.ToString), TTL_SERIAL_PORT(), MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
            CANPortClose()
        End If
        ' Leave the monitor stopped whether or not the port was open.
        MonitorStop = True
    End Sub
    ''' <summary>CAN通信開始終了を行う</summary>
    Private Sub btnCANConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCANConnect.Click
        ' TBf is the buffer passed to CANUSBStatus in both the connect and the disconnect branch.
        Dim ConSts As Integer : Dim TBf(3) As Byte
        ' With /debug, one line with the date, time and milliseconds is appended to
        ' CANPortWrite.txt in CurrentFolder, using the system default encoding. Millisecond is
        ' already 0 to 999, so Mod 1000 leaves it unchanged; 7 stays 7.
        If Debug_Mode Then
            Dim StartTimeUSB As Date : StartTimeUSB = DateTime.Now
            Dim PortWriteWriter As New StreamWriter((CurrentFolder & "\CANPortWrite.txt"), True, System.Text.Encoding.Default)
            PortWriteWriter.WriteLine((StartTimeUSB.ToString & " " & ZeroPlus((StartTimeUSB.Millisecond Mod 1000).ToString, 3) & " : " & "Clicked btnCANConnect"))
            PortWriteWriter.Close()
        End If
        ' While UnHoldedFlag is set, connecting and disconnecting are both refused.
        If UnHoldedFlag Then
            ' MessageBox.Show is used here directly. The button is not yet disabled, so nothing
            ' needs restoring.
            MessageBox.Show(ERR_MSG_UNEXPECTED_COMM_PROBREM(), TTL_ERR_CAN_PORT_CONNECT(), MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
        End If
        ' The caption is taken before the button is changed, so the test below sees the caption at
        ' click time.
        Dim CurText As String = btnCANConnect.Text
        ' The button stays disabled with a wait cursor until the click is finished. Every Exit Sub
        ' below must restore colour, Enabled and Cursor, as the ones at 155, 168 and 262 do.
        btnCANConnect.BackColor = Color.Gold : btnCANConnect.Enabled = False : Cursor = Cursors.WaitCursor

        ' The caption decides the action. BTN_CONNECT_TTL(0) means connect, anything else means
        ' disconnect. FormClosed tests BTN_CONNECT_TTL(1) to decide whether to disconnect.
        If CurText.Equals(BTN_CONNECT_TTL(0)) Then
            '通信開始ボタンの処理　USB通信開始/USB&Motor通信開始をする
            If COMEnable And CANEnable Then
                ' Already connected while motor-controller reception is active, so refuse and
                ' restore the button.
                If (IsReceiveMotorCont()) Then
                    MessageBx(CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE(), TTL_COM_PORT(), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    btnCANConnect.BackColor = Color.White : btnCANConnect.Enabled = True : Cursor = Cursors.Default
                    ActiveControl = btnCANConnect
                    Exit Sub
                End If
            End If
            ' Wait COM_MOTR_CONT_TIME_MAX after connecting before checking IsReceiveMotorCont, so
            ' the check sees the state after connection.
            ConSts = CANConnectsub() : Delay(COM_MOTR_CONT_TIME_MAX)
            ' After the delay, reception is checked again. If it is active, the connect is
            ' abandoned, with a different message depending on whether COMEnable and CANEnable are
            ' both set.
            If IsReceiveMotorCont() Then
                If COMEnable And CANEnable Then
                    ' The caption stays on the connect text, but the stop, script-stop and
                    ' error-reset buttons are enabled anyway.
                    btnCANConnect.Text = BTN_CONNECT_TTL(0) : btnAStop.Enabled = True : btnScrptStop.Enabled = True : btnErrorReset.Enabled = True : btnReleaseAStop.Enabled = True
                    MessageBx(CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE(), TTL_COM_PORT(), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBx(CNF_MSG_MS_MOTOR_CONT_RECEIVE_NOT_ACCESS(), TTL_COM_PORT(), MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                btnCANConnect.BackColor = Color.White : btnCANConnect.Enabled = True : Cursor = Cursors.Default
                ActiveControl = btnCANConnect
                Exit Sub
            End If
            ' Stop the monitor before scanning. If ConSts is -1 it stays stopped and no controls
            ' are enabled.
            MonitorStop = True
            ' A ConSts of -1 from CANConnectsub skips scanning. Any other value goes on to the
            ' scan.
            If ConSts <> -1 Then
                StatusDisplayClear()
                ' Scanning and the monitor start happen only when COMEnable is set.
                If COMEnable Then
                    ' ScanID runs before the monitor timer is enabled, so the scan has the port to
                    ' itself.
                    Call ScanID() : Call CANUSBStatus(TBf)
                    btnAStop.Enabled = True : btnReleaseAStop.Enabled = True
                    ' tmMonitStart is reset at the moment MonitorStop is cleared.
                    tmMonit.Enabled = True : tmMonitStart = DateTime.Now : MonitorStop = False
                    ' DispIDControlEnable sets the controls from the displayed ID's connection
                    ' state. In the connected state it also clears MonitorStop and flags the ID.
                    Call DispIDControlEnable()
                End If
            End If
        Else
            ' Stop the timer before disconnecting so no monitor tick uses the port while it is
            ' being cut.
            tmMonit.Enabled = False
            ' CANUSBStatus is read before CANCutsub, while the link is still up.
            CANUSBStatus(TBf) : CANCutsub()
            ' IDs 1 to 14 map to indices 0 to 13, as in every ID array here.
            For PRCnt As Integer = 1 To 14 : ReceiveMotorCont(PRCnt - 1) = False : Next
            Call ResetConnectedStatus() : Call ResetAllRebootItemFlag()
            ' Every command button is disabled here, and DispIDControlEnable re-enables them after
            ' the next connect.
            btnAStop.Enabled = False : btnMotorOn.Enabled = False : btnMotorOff.Enabled = False : btnErrorReset.Enabled = False : btnScrptStop.Enabled = False : btnReleaseAStop.Enabled = False : btnRegRef.Enabled = False
            btnAStop.BackColor = NORMAL_ASTOP_BCOLOR : btnAStop.ForeColor = NORMAL_ASTOP_FCOLOR
            btnScrptStop.BackColor = NORMAL_SSTOP_BCOLOR : btnScrptStop.ForeColor = NORMAL_SSTOP_FCOLOR
            ' PointDataDlg's stop button is recoloured only once the dialog has been opened.
            ' btnDispChange_Click sets PointDispOn when it shows the dialog.
            If (PointDispOn = True) Then
                PointDataDlg.btnAllStop.BackColor = NORMAL_ASTOP_BCOLOR : PointDataDlg.btnAllStop.ForeColor = NORMAL_ASTOP_FCOLOR
            End If
            pnlStatus.BackColor = Color.White : pnlStatus.ForeColor = Color.Black : lblMotorStatus.Text = ""
            ' ScriptState 0 selects the first caption and tooltip, the pause text. MonitorStop is
            ' left True after disconnecting.
            ScriptState = 0 : btnScrptStop.Text = BTN_SCRIPTSTOP_TTL()(ScriptState) : ToolTip1.SetToolTip(btnScrptStop, BTN_SCRIPTSTOP_TOOLTIP()(ScriptState)) : MonitorStop = True
        End If
        ' This common exit restores the button for both the connect and the disconnect path.
        btnCANConnect.BackColor = Color.White : btnCANConnect.Enabled = True : Cursor = Cursors.Default : ActiveControl = btnCANConnect
    End Sub
    ''' <summary>表示中の ID(DispFixedID) の接続・機種に合わせて操作部を有効／無効にする</summary>
    Private Sub DispIDControlEnable()
            ' Model codes 3 and 4 label AD3 as the Z phase. DisplayLanguge 0 selects the
            ' Japanese text.
            If (ModelName(DispFixedID - 1) = 3) Or (ModelName(DispFixedID - 1) = 4) Then
                If (CommonClass.DisplayLanguge = 0) Then lblAD3.Text = "Z相" Else lblAD3.Text = "Z-phase"
            Else
                lblAD3.Text = "AD3"
            End If
            ' Controls are enabled only when the displayed ID is connected. Otherwise the
            ' same controls are disabled and script state is reset to 0.
            If ConnectedID(DispFixedID - 1) = 1 Then
                btnScriptRead.Enabled = True : btnScriptWrite.Enabled = True
                btnScript1.Enabled = True : btnScript2.Enabled = True : btnScript3.Enabled = True : btnScript4.Enabled = True
                btnScript5.Enabled = True : btnScript6.Enabled = True : btnScript7.Enabled = True : btnScript8.Enabled = True
                btnRegRef.Enabled = True
                gbxJOG.Enabled = True : gbxMonitor.Enabled = True : gbxIO.Enabled = True : gbxAction.Enabled = True : gbxProgramStatus.Enabled = True
                btnMotorOn.Enabled = True : btnMotorOff.Enabled = True : btnErrorReset.Enabled = True : btnScrptStop.Enabled = True : btnReleaseAStop.Enabled = True
                btnGo.Enabled = True : btnJOGPlus.Enabled = True : btnJOGMinus.Enabled = True : nudTarget.Enabled = True : nudJOGStep.Enabled = True : nudJOGSpeed1.Enabled = True
                btnOneReset.Enabled = True : lblDestination.Enabled = True : lblJOGPuls.Enabled = True : lblJOGSpeed1.Enabled = True : lblPulsUnit.Enabled = True : lblJOGSpeedUnit.Enabled = True
                cbxMonitorON.Enabled = True : lblNowPos.Enabled = True : lblSpeed.Enabled = True : lblDeviation.Enabled = True
                lblNowPosData.Enabled = True : lblSpeedData.Enabled = True : lblDeviationData.Enabled = True
                lblNowPosUnit.Enabled = True : lblSpeedUnit.Enabled = True : lblDeviationUnit.Enabled = True : lblCurrent.Enabled = True
                lblMathCurrent.Enabled = True
                ' The target-position items are only enabled here, never disabled. When
                ' TargetPosToMonit is not True, they keep their previous Enabled state.
                If (TargetPosToMonit = True) Then
                    lblTarget.Enabled = True : pnlTarget.Enabled = True : lblTargetData.Enabled = True : lblTargetUnit.Enabled = True
                End If
                ' Model 2 shows voltage only in control modes 3 and 4.
                If (ModelName(DispFixedID - 1) = 2) And (CommonClass.SEED(DispFixedID - 1).FSet.MtrCtrlType.Mode <> 3) And (CommonClass.SEED(DispFixedID - 1).FSet.MtrCtrlType.Mode <> 4) Then
                    lblVolt.Enabled = False : lblVoltData.Enabled = False : lblVoltUnit.Enabled = False
                Else
                    lblVolt.Enabled = True : lblVoltData.Enabled = True : lblVoltUnit.Enabled = True
                End If
                lblOutCurrentData.Enabled = True : lblMsrCurData.Enabled = True : lblTemprature.Enabled = True : lblTmprtData.Enabled = True : lblOpCurUnit.Enabled = True : lblMsrCurUnit.Enabled = True : lblTmprtUnit.Enabled = True : lblStatus.Enabled = True
                pnlStatus.Enabled = True : cbxIOMonitor.Enabled = True : lblAD3.Enabled = True
                ' Model 4 has no AD2 display.
                If (ModelName(DispFixedID - 1) = 4) Then
                    lblAD2.Enabled = False : pnlAD2.Enabled = False
                Else
                    lblAD2.Enabled = True : pnlAD2.Enabled = True
                End If
                lblAD1.Enabled = True : lblAD0.Enabled = True : lblIO3.Enabled = True : lblIO2.Enabled = True : lblIO1.Enabled = True : lblIO0.Enabled = True : cbxPrgStatus.Enabled = True
                lblExecScriptNo.Enabled = True : lblExecLine.Enabled = True
                ' Models 1 and 2 do not show the executing point number.
                If (ModelName(DispFixedID - 1) <> 2) And (ModelName(DispFixedID - 1) <> 1) Then lblExecPntNo.Enabled = True Else lblExecPntNo.Enabled = False
                ' The four extra I/O banks are shown only for models 7 and 8.
                If (ModelName(DispFixedID - 1) = 7) Or (ModelName(DispFixedID - 1) = 8) Then
                    lblIOBank1.Enabled = True : lblIObit1017.Enabled = True : pnlIOBank1.Enabled = True : lblIOBank1Data.Enabled = True
                    lblIOBank2.Enabled = True : lblIOBit181F.Enabled = True : pnlIOBank2.Enabled = True : lblIOBank2Data.Enabled = True
                    lblIOBank3.Enabled = True : lblIOBit2027.Enabled = True : pnlIOBank3.Enabled = True : lblIOBank3Data.Enabled = True
                    lblIOBank4.Enabled = True : lblIOBit282F.Enabled = True : pnlIOBank4.Enabled = True : lblIOBank4Data.Enabled = True
                Else
                    lblIOBank1.Enabled = False : lblIObit1017.Enabled = False : pnlIOBank1.Enabled = False : lblIOBank1Data.Enabled = False
                    lblIOBank2.Enabled = False : lblIOBit181F.Enabled = False : pnlIOBank2.Enabled = False : lblIOBank2Data.Enabled = False
                    lblIOBank3.Enabled = False : lblIOBit2027.Enabled = False : pnlIOBank3.Enabled = False : lblIOBank3Data.Enabled = False
                    lblIOBank4.Enabled = False : lblIOBit282F.Enabled = False : pnlIOBank4.Enabled = False : lblIOBank4Data.Enabled = False
                End If
                ' In the connected state, this always flags the displayed ID and clears
                ' MonitorStop, so calling the method also lets the monitor run.
                CtrlStatusDispOn(DispFixedID - 1) = True : MonitorStop = False
            Else
                ' The disconnected branch disables the command controls, recolours the stop
                ' buttons and resets the script state.
                btnScriptRead.Enabled = False : btnScriptWrite.Enabled = False
                btnScript1.Enabled = False : btnScript2.Enabled = False : btnScript3.Enabled = False : btnScript4.Enabled = False
                btnScript5.Enabled = False : btnScript6.Enabled = False : btnScript7.Enabled = False : btnScript8.Enabled = False
                btnRegRef.Enabled = False
                gbxJOG.Enabled = False : gbxMonitor.Enabled = False : gbxIO.Enabled = False : gbxAction.Enabled = False : gbxProgramStatus.Enabled = False
                btnMotorOn.Enabled = False : btnMotorOff.Enabled = False : btnErrorReset.Enabled = False : btnScrptStop.Enabled = False
                btnAStop.BackColor = NORMAL_ASTOP_BCOLOR : btnAStop.ForeColor = NORMAL_ASTOP_FCOLOR
                btnScrptStop.BackColor = NORMAL_SSTOP_BCOLOR : btnScrptStop.ForeColor = NORMAL_SSTOP_FCOLOR
                If (PointDispOn = True) Then
                    PointDataDlg.btnAllStop.BackColor = NORMAL_ASTOP_BCOLOR : PointDataDlg.btnAllStop.ForeColor = NORMAL_ASTOP_FCOLOR
                End If
                pnlStatus.BackColor = Color.White : pnlStatus.ForeColor = Color.Black : lblMotorStatus.Text = ""
                lblIOBank1.Enabled = False : lblIObit1017.Enabled = False : pnlIOBank1.Enabled = False : lblIOBank1Data.Enabled = False
                lblIOBank2.Enabled = False : lblIOBit181F.Enabled = False : pnlIOBank2.Enabled = False : lblIOBank2Data.Enabled = False
                lblIOBank3.Enabled = False : lblIOBit2027.Enabled = False : pnlIOBank3.Enabled = False : lblIOBank3Data.Enabled = False
                lblIOBank4.Enabled = False : lblIOBit282F.Enabled = False : pnlIOBank4.Enabled = False : lblIOBank4Data.Enabled = False
                ' ScriptState goes back to 0, so btnScrptStop shows the pause caption and tooltip.
                ScriptState = 0 : btnScrptStop.Text = BTN_SCRIPTSTOP_TTL()(ScriptState) : ToolTip1.SetToolTip(btnScrptStop, BTN_SCRIPTSTOP_TOOLTIP()(ScriptState))
            End If
    End Sub
    ''' <summary>ディスチェンジボタン操作 2009.03.13</summary>
    Private Sub btnDispChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDispChange.Click
        Dim ID As Integer : Dim ReadRtn As Integer : Dim MstSts As Integer : Dim SctSts As Integer
        ' All 14 IDs are visited. A setup read happens at most once per connected ID before the
        ' point dialog opens.
        For ID = 1 To 14
            ' Read setup only for connected IDs whose ReadConfigFlag bit 0 is clear. Any refusal
            ' below leaves the whole loop, and the dialog is not shown.
            If (ConnectedID(ID - 1) <> 0) And (ReadConfigFlag(ID - 1) = 0) Then
                ' The reception check sits inside the loop, so it is made only when at least one
                ' ID still needs a read.
                If (IsReceiveMotorCont()) Then
                    MessageBx(CNF_MSG_MS_MOTOR_CONT_RECEIVE_NOT_ACCESS_SETUP_DATA(), TTL_COM_PORT(), MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Sub
                End If
                SctSts = IsScriptState(ID)
                ' Script states 1 and 2 block the read. Negative values mean the state could not
                ' be obtained.
                If (SctSts = 1) Or (SctSts = 2) Then
                    MessageBx(WRN_MSG_ACTIVE_NOTREAD_SCRP(), TTL_WRN(), MessageBoxButtons.OK, MessageBoxIcon.Warning) : Exit Sub
                ElseIf (SctSts < 0) Then
                    MessageBx(ERR_MSG_CAN_NOTREAD_SETUP_FOR_EDIT(), TTL_WRN(), MessageBoxButtons.OK, MessageBoxIcon.Warning) : Exit Sub
                End If
                ' IsMotorState is called with 2 here, while the script buttons pass 0.
                MstSts = IsMotorState(ID, 2)
                ' Only motor state 0 allows the setup read.
                If (MstSts = 0) Then
                    ' Or 1 sets bit 0 and keeps other bits, so the next open skips this ID.
                    Cursor = Cursors.WaitCursor : ReadRtn = ConfigRead(ID, 1)
                    ' A negative ConfigRead result leaves bit 0 clear, so the read is tried again
                    ' the next time the dialog is opened. The loop still goes on to the next ID.
                    If ReadRtn >= 0 Then ReadConfigFlag(ID - 1) = ReadConfigFlag(ID - 1) Or 1
                    Cursor = Cursors.Default
                Else
                    MessageBx(WRN_MSG_ACTIVE_MOTOR_NO_READ_PARAM_FOR_EDIT(), TTL_WRN(), MessageBoxButtons.OK, MessageBoxIcon.Warning) : Exit Sub
                End If
            End If
        Next : PointDispOn = True : PointDataDlg.Show()
    End Sub
    ''' <summary>IDごとに異なるToolTipを書き込むようにするサブルーチン</summary>
    Public Sub SetIDToolTip(ByVal ID As Integer)
        ' The loop rewrites the text and tooltip of all 14 ID labels.
        For ID = 1 To 14
            ' The label text is the ID number. The tooltip combines the ID, the model and serial
            ' strings from FixedInfo, and the two ToolTipID texts on a new line.
            lblID(ID - 1).Text = ID.ToString : ToolTip1.SetToolTip(lblID(ID - 1), "ID " & ID.ToString & " : " & (FixedInfo.GetModelString(ID)) & " ,  SNo. : " & (FixedInfo.GetSerialString(ID)) & vbNewLine & ToolTipID_L() & ToolTipID_R())
        Next
    End Sub
    ''' <summary>エラーリセットBTNが押された時の処理</summary>
    Private Sub btnErrorReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnErrorReset.Click
        Dim Param(6) As String : Dim PRCnt As Integer : Dim ParamStr As String : Dim CANLine As String : Dim FuncStr As String
        Dim ID As Integer : Dim ByteData(256) As Byte
        If IsReceiveMotorCont() Then
            MessageBx(CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE(), TTL_COM_PORT(), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        StatusDisplayClear()
        Dim OldStop As Boolean = MonitorStop : MonitorStop = True : If Not OldStop Then Thread.Sleep(0)
        ' These are the same parameters as AllReset, here with sequence 84.
        For PRCnt = 0 To 5 : Param(PRCnt) = "" : Next : Param(0) = "0" : Param(1) = ""
        ' The header goes to ID 0 rather than DispFixedID, which matches the loop below that
        ' re-enables status display on every connected ID.
        CommonClass.ResistSequenceDataLine(DispFixedID, ParamStr, 84, Param, 0)
        '--- CAN Header Setting START
        ScriptClass.CANHeaderSetting(0, FuncStr, 6) : CANLine = FuncStr & ParamStr & vbCr
        '--- CAN Header Setting END
        CANPortDiscared()
        ' On a failed write or a reply other than 13, MonitorStop stays True, as in MotorOnOff.
        If CANPortWrite(CANLine) = 0 Then
            If GetPacketResponse() = 13 Then
                ' IDs 1 to 14 map to indices 0 to 13. MonitorStop is cleared once, after the loop.
                For ID = 1 To 14
                    ' Only IDs with a non-zero ConnectedID get their status display turned back
                    ' on.
                    If ConnectedID(ID - 1) <> 0 Then CtrlStatusDispOn(ID - 1) = True
                Next : MonitorStop = False
            End If
        End If
    End Sub
    ''' <summary>Goボタンの処理</summary>
    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click
        Dim PRCnt As Integer : Dim Param(6) As String : Dim ParamStr As String : Dim CANLine As String
        Dim FuncStr As String : Dim sID As Integer : Dim IntReturn As Integer
        Dim ByteData(256) As Byte
        If IsReceiveMotorCont() Then
            MessageBx(CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE(), TTL_COM_PORT(), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' IntReturn first holds the script state, and is later reused for the write result and the
        ' reply.
        IntReturn = IsScriptState(DispFixedID)
        If IntReturn = 0 Then
            ' Motor state 1, or 11 and above, ends the click silently. State 0 switches the motor
            ' on first.
            If (MTStTbl(DispFixedID - 1) >= 11) Or (MTStTbl(DispFixedID - 1) = 1) Then Exit Sub
            ' MotorOnOff clears MonitorStop on success, so OldStop captured below is usually
            ' False.
            If MTStTbl(DispFixedID - 1) = 0 Then MotorOnOff(DispFixedID, 1)
            ' A speed of zero shows a status message and sends nothing.
            If nudJOGSpeed1.Value <> 0 Then
                StatusDisplayClear()
                Dim OldStop As Boolean = MonitorStop : MonitorStop = True : If Not OldStop Then Thread.Sleep(0)
                For PRCnt = 0 To 5 : Param(PRCnt) = "" : Next : sID = DispFixedID
                ' rbtSpeed1 picks the speed box, and nudJOGSpeed2 is used whenever rbtSpeed1 is
                ' not checked.
                If rbtSpeed1.Checked Then
                    ' CInt rounds to even on .5, so 2.5 becomes 2 and 3.5 becomes 4.
                    Param(0) = CInt(nudJOGSpeed1.Value).ToString
                Else
                    Param(0) = CInt(nudJOGSpeed2.Value).ToString
                End If
                ' The target position is rounded the same way, so 1234.5 becomes 1234.
                Param(1) = CInt(nudTarget.Value).ToString
                ' Sequence 102 takes the speed in Param(0) and the target position in Param(1).
                CommonClass.ResistSequenceDataLine(sID, ParamStr, 102, Param, 0)
                '--- CAN Header Setting START
                ScriptClass.CANHeaderSetting(sID, FuncStr, 6) : CANLine = FuncStr & ParamStr & vbCr
                '--- CAN Header Setting END
                CANPortDiscared()
                IntReturn = CANPortWrite(CANLine)
                If IntReturn = 0 Then
                    IntReturn = GetPacketResponse()
                    If IntReturn = 13 Then
                        ' This is the same extra read for RespMd 1 as in MotorOnOff.
                        If CommonClass.SEED(sID - 1).BSet.RespMd = 1 Then Call CANPortPacketRead(ByteData, 0, 256)
                        ' Models 7 and 8 never get MotionEndFlag set here.
                        If (ModelName(DispFixedID - 1) <> 7) And (ModelName(DispFixedID - 1) <> 8) Then MotionEndFlag(DispFixedID - 1) = True
                        ' Restore the monitor only after a 13 response. On failure it stays
                        ' stopped.
                        MonitorStop = OldStop : Exit Sub
                    End If
                End If
            Else
                StatusDisplay(CNF_MSG_INPUT_SPEED()) : Exit Sub
            End If
        Else
            ' Script states 1 and 2 and 3 each get their own warning. -1 means a CAN error.
            If (IntReturn = 2) Or (IntReturn = 1) Then MessageBx(WRN_MSG_SCRP_EXEC(), TTL_WRN(), MessageBoxButtons.OK, MessageBoxIcon.Warning) : Exit Sub
            If IntReturn = 3 Then MessageBx(WRN_MSG_FOUT_EXEC(), TTL_WRN(), MessageBoxButtons.OK, MessageBoxIcon.Warning) : Exit Sub
            If IntReturn = -1 Then MessageBx(WRN_MSG_CAN_ERROR(), TTL_WRN(), MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub
    ''' <summary> レジスタ参照メニューが選択された時の処理 2013.0719</summary>
    Private Sub btnRegRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegRef.Click
        If (IsReceiveMotorCont()) Then
            MessageBx(CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE(), TTL_COM_PORT(), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' RegisterDlg opens modeless, so this handler returns while it is still open.
        RegisterDlg.Show()
    End Sub
    ''' <summary>スクリプト読み取りボタン 表示中のスクリプトを SEED から読み込む</summary>
    Private Sub btnScriptRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScriptRead.Click
        ' ScrNo comes from nudScriptNo and starts at 1. StepModifyFlag is indexed with ScrNo-1.
        Dim Rtn As Integer : Dim i As Integer : Dim sID As Integer = DispFixedID : Dim ScrNo As Integer = CInt(nudScriptNo.Value)
        Dim LastLine As Integer = DefineClass.MaxLineNo(sID - 1) - 1
        If IsReceiveMotorCont() Then
            MessageBx(CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE(), TTL_COM_PORT(), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The user must confirm with OK before anything is read.
        If MessageBx(CNF_MSG_SCRP_READ(), TTL_SCRP_READ(), MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then Exit Sub
        Rtn = IsScriptState(sID)
        If (Rtn = 1) Or (Rtn = 2) Then
            MessageBx(WRN_MSG_SCRP_ACSS(), TTL_WRN(), MessageBoxButtons.OK, MessageBoxIcon.Warning) : Exit Sub
        ElseIf Rtn < 0 Then
            MessageBx(WRN_MSG_CAN_ERROR(), TTL_WRN(), MessageBoxButtons.OK, MessageBoxIcon.Warning) : Exit Sub
        End If
        ' MonitorStop is raised here without the Sleep(0) the command senders use.
        Dim OldStop As Boolean = MonitorStop : MonitorStop = True
        Cursor = Cursors.WaitCursor : tssCANStatus.Text = TSS_READING()
        ' ProgressUndoBuff is called before either kind of read.
        ProgressUndoBuff()
        If cbxContRead.Checked Then
            ' ReadData has LastLine+1 slots. Line i goes to slot i-1, so the last slot is not
            ' filled.
            Dim ReadData(LastLine) As String
            ScriptClass.AllDataReadCont(sID, ScrNo, ReadData, 1, LastLine)
            For i = 1 To LastLine : If ReadData(i - 1) IsNot Nothing Then SPDUndo(UndoDisp, i - 1) = ReadData(i - 1)   ' 途中で終わった読み込みは残りを変えない
            Next
        Else
            ' 空でない行も読み直す
            CANPortDiscared() : ScrptReadFlag = True
            ' This path writes into StepProgramData, while the continuous path writes into
            ' SPDUndo(UndoDisp, ...). ScrptReadFlag is set only while AllDataRead runs.
            ScriptClass.AllDataRead(sID, ScrNo, StepProgramData, 1, LastLine)
            ScrptReadFlag = False
        End If
        ' Both read paths mark this ID's script with 1, which the write handler also sets after
        ' writing.
        StepModifyFlag(sID - 1, ScrNo - 1) = 1
        Call ProgramDisplay(sID, ScrNo, gStepNo, gStepNo + DispLines - 1, StepProgramData, 0) : Call ScriptButton()
        ' The status text, cursor and monitor flag are restored together. Every early exit above
        ' comes before any of them was changed.
        tssCANStatus.Text = TSS_COMPLETE_TO_READ() : Cursor = Cursors.Default : MonitorStop = OldStop
    End Sub
    ''' <summary>スクリプト書き込みボタン 表示中のスクリプトを SEED へ書き込み、読み返して比較する</summary>
    Private Sub btnScriptWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScriptWrite.Click
        Dim Rtn As Integer : Dim i As Integer : Dim sID As Integer = DispFixedID : Dim ScrNo As Integer = CInt(nudScriptNo.Value)
        Dim LastLine As Integer = DefineClass.MaxLineNo(sID - 1) - 1
        ' RBuf holds one read-back line of up to 100 bytes. Dmy receives outputs whose values are
        ' not used.
        Dim RBuf(99) As Byte : Dim RLen As Integer : Dim Dmy As Integer : Dim RStr As String
        If IsReceiveMotorCont() Then
            MessageBx(CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE(), TTL_COM_PORT(), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' ラベル・分岐命令のチェック
        LabelClass.MakeLabelTable(0, sID, ScrNo, LabelClass.LabelTable(sID - 1, ScrNo - 1))
        ' A non-zero CheckLabelError result blocks the write before any password prompt or port
        ' access.
        If LabelClass.CheckLabelError(sID, LabelClass.LabelTable(sID - 1, ScrNo - 1)) <> 0 Then
            MessageBx(WRN_MSG_LABEL_BRANCH_ERROR_WRITE(), TTL_WRN(), MessageBoxButtons.OK, MessageBoxIcon.Warning) : Exit Sub
        End If
        PasswordResult = False
        ' A password dialog not answered with OK, or a Cancel from PrgLockCheck, ends the click
        ' with no message of its own.
        If ConfigPassword(2, 3) <> DialogResult.OK Then Exit Sub
        If PrgLockCheck(sID) = DialogResult.Cancel Then Exit Sub
        Rtn = IsScriptState(sID)
        If (Rtn = 1) Or (Rtn = 2) Then
            MessageBx(WRN_MSG_SCRP_ACSS(), TTL_WRN(), MessageBoxButtons.OK, MessageBoxIcon.Warning) : Exit Sub
        ElseIf Rtn < 0 Then
            MessageBx(WRN_MSG_CAN_ERROR(), TTL_WRN(), MessageBoxButtons.OK, MessageBoxIcon.Warning) : Exit Sub
        End If
        ' Any result other than NORMAL_CHECK from IsMotorState ends the click silently.
        If IsMotorState(sID, NORMAL_CHECK) <> NORMAL_CHECK Then Exit Sub
        ' 全行が空なら上書きの確認
        For i = 1 To LastLine
            ' The loop stops at the first line that is neither empty nor BlankCommand. If there is
            ' none, it ends with i = LastLine+1, for example 100 when LastLine is 99.
            If (SPDUndo(UndoDisp, i - 1) <> vbNullString) AndAlso (SPDUndo(UndoDisp, i - 1) <> Define.BlankCommand) Then Exit For
        Next
        ' The user is asked to confirm only when every line is blank, and any answer but Yes
        ' cancels.
        If (i > LastLine) AndAlso (MessageBx(CNF_MSG_BLANK_SCRIPT(), TTL_SCRPT_NO_INPUT(), MessageBoxButtons.YesNo, MessageBoxIcon.Warning) <> DialogResult.Yes) Then Exit Sub
        ' WVerifyKey is preset to No, so the write goes ahead only if it is Yes after
        ' SeedWrConfDlg closes.
        WVerifyKey = DialogResult.No : SeedWrConfDlg.ShowDialog()
        If WVerifyKey <> DialogResult.Yes Then Exit Sub
        Dim OldStop As Boolean = MonitorStop : MonitorStop = True
        Cursor = Cursors.WaitCursor
        ' With WVerifySel set, only verification runs and the write is skipped.
        If Not WVerifySel Then
            tssCANStatus.Text = TSS_WRITEING()
            CANPortDiscared()
            ' RespFlag chooses between AllDataSend and AllDataWrite. Both get the same arguments.
            If RespFlag Then
                ScriptClass.AllDataSend(sID, ScrNo, 1, LastLine, StepProgramData, 0)
            Else
                ScriptClass.AllDataWrite(sID, ScrNo, 1, LastLine, StepProgramData, 0)
            End If
            StepModifyFlag(sID - 1, ScrNo - 1) = 1 : Call ScriptButton()
            tssCANStatus.Text = TSS_COMPLETE_TO_WRITE()
        End If
        ' Verification runs when verify-only was chosen, or after a write when WVerifyFlag is set.
        If WVerifySel Or WVerifyFlag Then
            ' 読み返した行と表示中のスクリプトを比較し、違う行を vLDt に集める
            tssCANStatus.Text = TSS_VERIFYING()
            ' vLDt gets LastLine+1 slots, enough for every line to differ. WVerifyErCount both
            ' counts the differences and gives the next free slot.
            WVerifyErCount = 0 : ReDim vLDt(LastLine)
            CANPortDiscared()
            For i = 1 To LastLine
                ' RBuf is zeroed before each line, so bytes left from a longer earlier line cannot
                ' mix in.
                Array.Clear(RBuf, 0, RBuf.Length)
                RLen = ScriptClass.ProgramReadControl(sID, ScrNo, i, Dmy, RBuf, Dmy)
                If RLen > 0 Then
                    ' Only the first RLen bytes are decoded, as ASCII.
                    RStr = System.Text.Encoding.ASCII.GetString(RBuf, 0, RLen)
                    If SPDUndo(UndoDisp, i - 1) <> RStr Then
                        ' Each entry is the line number passed through ZeroPlus with width 3, a
                        ' space, the displayed text, a hyphen and the read-back text.
                        vLDt(WVerifyErCount) = ZeroPlus(i.ToString, 3) & " " & SPDUndo(UndoDisp, i - 1) & "-" & RStr : WVerifyErCount += 1
                    End If
                ElseIf MessageBx(String.Format(WRN_MSG_COULD_NOT_READ_SCRPT_LINE(), i.ToString), TTL_VERIFY(), MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.No Then
                    ' Answering No stops the checking, and Yes moves on to the next line. In both
                    ' cases the result dialog is still shown.
                    Exit For
                End If
            Next
            tssCANStatus.Text = TSS_COMPLETE_TO_VRIFY()
            ' VerifyResultDlg.ID is set before the modal dialog opens.
            VerifyResultDlg.ID = sID : VerifyResultDlg.ShowDialog()
        End If
        ' MonitorStop is restored only here. The early exits above all come before it was raised.
        Cursor = Cursors.Default : MonitorStop = OldStop
    End Sub
    ''' <summary>現在選択中のIDのBLUELEDを設定する。</summary>
    Public Sub SelLamp(ByVal ID As Integer)
        ' Repaint only on change. LampID 0 means no lamp is lit yet. ID must be 1 to 14.
        If LampID <> ID Then
            ' The new lamp is lit before the previous one is turned back to silver.
            pnlIDLED(ID - 1).BackColor = Color.SteelBlue
            If LampID <> 0 Then pnlIDLED(LampID - 1).BackColor = Color.Silver
            LampID = ID
        End If
    End Sub
End Class
