' Handles hover and click on the fourteen controller-ID labels, cleanup of cleared numeric boxes,
' reset and copy of per-ID parameters in CommonClass.SEED, and switching the script shown in the
' editor. Entering or leaving a label first restores every label colour through IndicateIDLabel.
' For each ID whose CtrlTbl entry is 3, it then repaints the stop buttons and sets ScriptState to
' 0. A left click selects that ID and ends in UndoBuffLoad, the shared hand-off that also runs
' when the script number changes. UndoBuffLoad writes the undo buffer back into StepProgramData
' for the previous UndoID/UndoScrpt, then loads the buffer for DispFixedID and nudScriptNo, so
' both must be set before it is called. The parameter routines and the click handler take 1-based
' IDs and index every array with ID - 1.
Partial Public Class EditorMain
    Inherits System.Windows.Forms.Form

    ' Class===================================================================

    'Multi Vivid Label=======================================================

    '非常停止/スクリプト停止表示色定数

    Private Sub lblID1_MouseEnter(sender As Object, e As EventArgs) Handles lblID1.MouseEnter, lblID2.MouseEnter, lblID3.MouseEnter, lblID4.MouseEnter, lblID5.MouseEnter, lblID6.MouseEnter, lblID7.MouseEnter, lblID8.MouseEnter, lblID9.MouseEnter, lblID10.MouseEnter, lblID11.MouseEnter, lblID12.MouseEnter, lblID13.MouseEnter, lblID14.MouseEnter
        Dim i As Integer
        Call IndicateIDLabel() '全てのCNo.のラベルカラーを通常色にする

        ' CtrlTbl, lblID and pnlID are indexed 0 to 13 here. The stop-button repaint runs once for
        ' each entry equal to 3, so several such IDs only repeat the same assignments, and none
        ' leaves the buttons as they were.
        For i = 0 To 13 Step 1
            If CtrlTbl(i) = 3 Then
                btnAStop.BackColor = ACTIVE_ASTOP_BCOLOR
                btnAStop.ForeColor = ACTIVE_ASTOP_FCOLOR
                btnScrptStop.BackColor = NORMAL_SSTOP_BCOLOR
                btnScrptStop.ForeColor = NORMAL_SSTOP_FCOLOR
                ' The dialog's all-stop button is repainted only while PointDispOn is True, so its
                ' colours match the main form's button only while the point window is shown.
                If (PointDispOn = True) Then
                    PointDataDlg.btnAllStop.BackColor = ACTIVE_ASTOP_BCOLOR
                    PointDataDlg.btnAllStop.ForeColor = ACTIVE_ASTOP_FCOLOR
                End If


                ' ScriptState is forced to 0, so the title and tooltip arrays below are both read
                ' at index 0 whenever any ID is in state 3.
                ScriptState = 0

                btnScrptStop.Text = BTN_SCRIPTSTOP_TTL(ScriptState)
                ToolTip1.SetToolTip(btnScrptStop, BTN_SCRIPTSTOP_TOOLTIP(ScriptState))

            End If

            ' The sender is matched against each label to find the one that fired.
            ' pnlID(i).BackColor is read after IndicateIDLabel has already reset it, so
            ' pnlBackColor receives the normal colour, not an earlier highlight.
            If sender.Equals(lblID(i)) = True Then
                pnlBackColor = pnlID(i).BackColor
                lblID(i).BackColor = Color.NavajoWhite
                pnlID(i).BackColor = Color.NavajoWhite

            End If
        Next i

    End Sub

    ''' <summary>
    ''' Repeats the reset and stop-button repaint of the MouseEnter handler but sets no highlight,
    ''' so leaving a label returns it and its panel to the colours IndicateIDLabel applies.
    ''' </summary>
    Private Sub lblID1_MouseLeave(sender As Object, e As EventArgs) Handles lblID1.MouseLeave, lblID2.MouseLeave, lblID3.MouseLeave, lblID4.MouseLeave, lblID5.MouseLeave, lblID6.MouseLeave, lblID7.MouseLeave, lblID8.MouseLeave, lblID9.MouseLeave, lblID10.MouseLeave, lblID11.MouseLeave, lblID12.MouseLeave, lblID13.MouseLeave, lblID14.MouseLeave
        Dim i As Integer
        Call IndicateIDLabel() '全てのCNo.のラベルカラーを通常色にする

        For i = 0 To 13 Step 1
            If CtrlTbl(i) = 3 Then
                btnAStop.BackColor = ACTIVE_ASTOP_BCOLOR
                btnAStop.ForeColor = ACTIVE_ASTOP_FCOLOR
                btnScrptStop.BackColor = NORMAL_SSTOP_BCOLOR
                btnScrptStop.ForeColor = NORMAL_SSTOP_FCOLOR
                If (PointDispOn = True) Then
                    PointDataDlg.btnAllStop.BackColor = ACTIVE_ASTOP_BCOLOR
                    PointDataDlg.btnAllStop.ForeColor = ACTIVE_ASTOP_FCOLOR
                End If

                ScriptState = 0
                btnScrptStop.Text = BTN_SCRIPTSTOP_TTL(ScriptState)
                ToolTip1.SetToolTip(btnScrptStop, BTN_SCRIPTSTOP_TOOLTIP(ScriptState))
            End If
        Next i

    End Sub

    ''' <summary>ID ラベル左クリック：その ID を選択し、接続を確かめて表示・操作部を切り替える（PointDataDlg.lblSelID1_MouseClick と同じ流れ）</summary>
    Private Sub lblID1_MouseClick(sender As Object, e As MouseEventArgs) Handles lblID1.MouseClick, lblID2.MouseClick, lblID3.MouseClick, lblID4.MouseClick, lblID5.MouseClick, lblID6.MouseClick, lblID7.MouseClick, lblID8.MouseClick, lblID9.MouseClick, lblID10.MouseClick, lblID11.MouseClick, lblID12.MouseClick, lblID13.MouseClick, lblID14.MouseClick
        ' Right and middle clicks are ignored, so only a left click changes the selected ID.
        If e.Button <> MouseButtons.Left Then Exit Sub
        ' The loop counts 1 to 14 because CheckConnectID, SelLamp and DispFixedID use 1-based IDs,
        ' while lblID, ConnectedID and MaxLineNo are indexed with i - 1.
        For i As Integer = 1 To 14
            If sender.Equals(lblID(i - 1)) Then
                Call CheckConnectID(i)
                ' DispFixedID must be assigned before UndoBuffLoad below, because UndoBuffLoad
                ' reads it as the new UndoID. Set after that call, the editor would reload the
                ' previous ID.
                DispFixedID = i : bDispFixedID = CByte(i)
                Call SelLamp(i)
                ' 未読み込みなら設定を読む（btnDispChange_Click と同じ判定）
                If ConnectedID(i - 1) <> 0 Then SetupConfigReadCheck()
                ' Each ID has its own line count. The scroll range therefore changes on every
                ' selection.
                vsbScriptScroll.Maximum = DefineClass.MaxLineNo(i - 1)
                ' LineNoFig is the digit count of the largest line index. For example, MaxLineNo
                ' 1000 gives 999, which is "999", so LineNoFig is 3.
                LineNoFig = (DefineClass.MaxLineNo(i - 1) - 1).ToString.Length
                ' Saves the script being edited back into StepProgramData under its old ID, then
                ' loads the newly selected ID at the current script number.
                Call UndoBuffLoad()
                Call DispIDControlEnable()
            End If
        Next
    End Sub

    ''' <summary>
    ''' NUDコントロールブレ判定
    ''' </summary>
    Private Sub nud_Leave(sender As Object, e As EventArgs) Handles nudTarget.Leave, nudScriptNo.Leave, nudJOGSpeed1.Leave, nudJOGStep.Leave
        ' An empty box or a lone minus sign cannot be read as a number. sender is late-bound here,
        ' so Text and Value are resolved at run time on whichever box lost focus.
        If sender.Text = "" Or sender.Text = "-" Then
            ' The script number is restored to 1 rather than 0 because UndoBuffLoad uses
            ' nudScriptNo.Value - 1 as an array index. Setting Value also raises ValueChanged when
            ' the value actually changes, which reloads the undo buffer.
            If sender.Equals(nudScriptNo) = True Then
                sender.Text = "1"
                sender.Value = Convert.ToDecimal("1")
            Else
                sender.Text = "0"
                sender.Value = Convert.ToDecimal("0")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes a 1-based ID. Marks that ID as unconnected in ConnectedID and returns its SEED entry
    ''' to fixed defaults.
    ''' </summary>
    Public Sub ManagementParamClear(ByVal ID As Integer)
        ConnectedID(ID - 1) = 0
        ' The model text is reset to five spaces, not an empty string.
        CommonClass.SEED(ID - 1).FSet.Model = "     "
        ' Array.Resize leaves Serial with exactly five elements, creating it if it is Nothing and
        ' trimming or extending it otherwise, so the five writes below cannot go out of range.
        Array.Resize(CommonClass.SEED(ID - 1).FSet.Serial, 5)
        CommonClass.SEED(ID - 1).FSet.Serial(0) = 0
        CommonClass.SEED(ID - 1).FSet.Serial(1) = 0
        CommonClass.SEED(ID - 1).FSet.Serial(2) = 0
        CommonClass.SEED(ID - 1).FSet.Serial(3) = 0
        CommonClass.SEED(ID - 1).FSet.Serial(4) = 0
        CommonClass.SEED(ID - 1).FSet.FirmVer.Ver = 0
        CommonClass.SEED(ID - 1).FSet.EditorVer.Ver = 0
        CommonClass.SEED(ID - 1).FSet.MtrType.Type = 0
        CommonClass.SEED(ID - 1).FSet.MtrType.Voltage = 0
        CommonClass.SEED(ID - 1).FSet.MtrCtrlType.Mode = 0
        CommonClass.SEED(ID - 1).FSet.MtrCtrlType.FeadbackMode = 0
        CommonClass.SEED(ID - 1).FSet.MtrCur.MaxDriver = 0
        CommonClass.SEED(ID - 1).FSet.MtrCur.MaxMotor = 0
        CommonClass.SEED(ID - 1).FSet.MtrCur.MaxADRate = 0
        CommonClass.SEED(ID - 1).FSet.MtrPk.Current = 0
        CommonClass.SEED(ID - 1).FSet.MtrPk.Time = 0
        CommonClass.SEED(ID - 1).FSet.MtrEnc.Pulse = 0
        CommonClass.SEED(ID - 1).FSet.MtrEnc.MaxSpeed = 0
        CommonClass.SEED(ID - 1).BSet.ID = 0
        CommonClass.SEED(ID - 1).BSet.FstpMd.Mode = 0
        CommonClass.SEED(ID - 1).BSet.FstpMd.IOSet = 0
        CommonClass.SEED(ID - 1).BSet.FstpMd.ResetMode = 0
        CommonClass.SEED(ID - 1).BSet.StpMd.Motor = 0
        CommonClass.SEED(ID - 1).BSet.StpMd.Script = 0
        CommonClass.SEED(ID - 1).BSet.MtCtrSt.AutoStart = 0
        CommonClass.SEED(ID - 1).BSet.MtCtrSt.ScriptRun = 0
        CommonClass.SEED(ID - 1).BSet.MtCtrSt.PointGo = 0
        CommonClass.SEED(ID - 1).BSet.MtCtrSt.Motor = 0
        CommonClass.SEED(ID - 1).BSet.MtCtrSt.IO = 0
        CommonClass.SEED(ID - 1).BSet.OvrMd.Mode = 0
        CommonClass.SEED(ID - 1).BSet.OvrMd.Org = 0
        CommonClass.SEED(ID - 1).BSet.OvrMd.OT = 0
        CommonClass.SEED(ID - 1).BSet.ErrSnd.Temperature = 0
        CommonClass.SEED(ID - 1).BSet.ErrSnd.Motor = 0
        CommonClass.SEED(ID - 1).BSet.ErrSnd.OT = 0
        CommonClass.SEED(ID - 1).BSet.ErrSnd.Voltage = 0
        CommonClass.SEED(ID - 1).BSet.RespMd = 0
        CommonClass.SEED(ID - 1).BSet.IOMd.Ch1 = 0
        CommonClass.SEED(ID - 1).BSet.IOMd.Ch2 = 0
        CommonClass.SEED(ID - 1).BSet.IOMd.Ch3 = 0
        CommonClass.SEED(ID - 1).BSet.IOMd.Ch4 = 0
        CommonClass.SEED(ID - 1).BSet.ADMd.Ch1 = 0
        CommonClass.SEED(ID - 1).BSet.ADMd.Ch2 = 0
        CommonClass.SEED(ID - 1).BSet.ADMd.Ch3 = 0
        CommonClass.SEED(ID - 1).BSet.ADMd.Ch4 = 0
        ' Some fields in this block reset to 1 instead of 0: CurLmt, SpdLmt, Inp, Acc, Dec,
        ' Proportion, StartRate and both resolutions.
        CommonClass.SEED(ID - 1).MSet.Curst.CurLmt = 1
        CommonClass.SEED(ID - 1).MSet.SpdLmt = 1
        CommonClass.SEED(ID - 1).MSet.CPS3.CERateA = 0
        CommonClass.SEED(ID - 1).MSet.CPS3.CERateB = 0
        CommonClass.SEED(ID - 1).MSet.CPS3.CEDiffSpeed = 0
        CommonClass.SEED(ID - 1).MSet.CPS3.OC = 0
        CommonClass.SEED(ID - 1).MSet.IDG3.IGain = 0
        CommonClass.SEED(ID - 1).MSet.IDG3.DGain = 0
        CommonClass.SEED(ID - 1).MSet.IDG3.SwThr = 0
        CommonClass.SEED(ID - 1).MSet.Inp = 1
        CommonClass.SEED(ID - 1).MSet.AR.Acc = 1
        CommonClass.SEED(ID - 1).MSet.AR.Dec = 1
        CommonClass.SEED(ID - 1).MSet.Gain.Proportion = 1
        CommonClass.SEED(ID - 1).MSet.Gain.Integral = 0
        CommonClass.SEED(ID - 1).MSet.Gain.Differential = 0
        CommonClass.SEED(ID - 1).MSet.Gain.Punch = 0
        CommonClass.SEED(ID - 1).MSet.GMS3.StartRate = 1
        CommonClass.SEED(ID - 1).MSet.GMS3.SpeedGain = 0
        CommonClass.SEED(ID - 1).MSet.GMS3.ContinueRate = 0
        CommonClass.SEED(ID - 1).MSet.CwLmt = 0
        CommonClass.SEED(ID - 1).MSet.CcwLmt = 0
        CommonClass.SEED(ID - 1).MSet.MtrReso.MicroStepResolution = 1
        CommonClass.SEED(ID - 1).MSet.MtrReso.EncoderResolutuion = 1
        CommonClass.SEED(ID - 1).MSet.MtrReso.MotorDirection = 0
        CommonClass.SEED(ID - 1).MSet.MtrReso.EncoderDirection = 0
        CommonClass.SEED(ID - 1).MSet.MtrReso.DCMotor2Direction = 0
        CommonClass.SEED(ID - 1).MSet.MtrErSt.TimeOut = 0
        CommonClass.SEED(ID - 1).MSet.MtrErSt.Torelance = 0
        CommonClass.SEED(ID - 1).MSet.MtrCtrEr.Temprature = 0
        CommonClass.SEED(ID - 1).MSet.MtrCtrEr.LoVoltage = 0
        CommonClass.SEED(ID - 1).MSet.MtrCtrEr.HiVoltage = 0
        CommonClass.SEED(ID - 1).MSet.MtrCtrEr.Current = 0
    End Sub
    '===================================================================
    Public Sub ManagementParamCopy(ByVal srcID As Integer, ByVal trgID As Integer)
        ConnectedID(trgID - 1) = ConnectedID(trgID - 1)
        ' Copies the SEED entry for srcID into trgID one field at a time. Both IDs are 1-based,
        ' and copying an ID onto itself changes nothing.
        CommonClass.SEED(trgID - 1).FSet.Model = CommonClass.SEED(srcID - 1).FSet.Model
        ' Serial is copied element by element into the target's existing array, so the two arrays
        ' stay separate. The target must already hold at least five elements, for example after
        ' ManagementParamClear has resized it.
        CommonClass.SEED(trgID - 1).FSet.Serial(0) = CommonClass.SEED(srcID - 1).FSet.Serial(0)
        CommonClass.SEED(trgID - 1).FSet.Serial(1) = CommonClass.SEED(srcID - 1).FSet.Serial(1)
        CommonClass.SEED(trgID - 1).FSet.Serial(2) = CommonClass.SEED(srcID - 1).FSet.Serial(2)
        CommonClass.SEED(trgID - 1).FSet.Serial(3) = CommonClass.SEED(srcID - 1).FSet.Serial(3)
        CommonClass.SEED(trgID - 1).FSet.Serial(4) = CommonClass.SEED(srcID - 1).FSet.Serial(4)
        CommonClass.SEED(trgID - 1).FSet.FirmVer.Ver = CommonClass.SEED(srcID - 1).FSet.FirmVer.Ver
        CommonClass.SEED(trgID - 1).FSet.EditorVer.Ver = CommonClass.SEED(srcID - 1).FSet.EditorVer.Ver
        CommonClass.SEED(trgID - 1).FSet.MtrType.Type = CommonClass.SEED(srcID - 1).FSet.MtrType.Type
        CommonClass.SEED(trgID - 1).FSet.MtrType.Voltage = CommonClass.SEED(srcID - 1).FSet.MtrType.Voltage
        CommonClass.SEED(trgID - 1).FSet.MtrCtrlType.Mode = CommonClass.SEED(srcID - 1).FSet.MtrCtrlType.Mode
        CommonClass.SEED(trgID - 1).FSet.MtrCtrlType.FeadbackMode = CommonClass.SEED(srcID - 1).FSet.MtrCtrlType.FeadbackMode
        CommonClass.SEED(trgID - 1).FSet.MtrCur.MaxDriver = CommonClass.SEED(srcID - 1).FSet.MtrCur.MaxDriver
        CommonClass.SEED(trgID - 1).FSet.MtrCur.MaxMotor = CommonClass.SEED(srcID - 1).FSet.MtrCur.MaxMotor
        CommonClass.SEED(trgID - 1).FSet.MtrCur.MaxADRate = CommonClass.SEED(srcID - 1).FSet.MtrCur.MaxADRate
        CommonClass.SEED(trgID - 1).FSet.MtrPk.Current = CommonClass.SEED(srcID - 1).FSet.MtrPk.Current
        CommonClass.SEED(trgID - 1).FSet.MtrPk.Time = CommonClass.SEED(srcID - 1).FSet.MtrPk.Time
        CommonClass.SEED(trgID - 1).FSet.MtrEnc.Pulse = CommonClass.SEED(srcID - 1).FSet.MtrEnc.Pulse
        CommonClass.SEED(trgID - 1).FSet.MtrEnc.MaxSpeed = CommonClass.SEED(srcID - 1).FSet.MtrEnc.MaxSpeed
        CommonClass.SEED(trgID - 1).BSet.ID = CommonClass.SEED(srcID - 1).BSet.ID
        CommonClass.SEED(trgID - 1).BSet.FstpMd.Mode = CommonClass.SEED(srcID - 1).BSet.FstpMd.Mode
        CommonClass.SEED(trgID - 1).BSet.FstpMd.IONo = CommonClass.SEED(srcID - 1).BSet.FstpMd.IONo
        CommonClass.SEED(trgID - 1).BSet.FstpMd.IOSet = CommonClass.SEED(srcID - 1).BSet.FstpMd.IOSet
        CommonClass.SEED(trgID - 1).BSet.FstpMd.ResetMode = CommonClass.SEED(srcID - 1).BSet.FstpMd.ResetMode
        CommonClass.SEED(trgID - 1).BSet.StpMd.Motor = CommonClass.SEED(srcID - 1).BSet.StpMd.Motor
        CommonClass.SEED(trgID - 1).BSet.StpMd.Script = CommonClass.SEED(srcID - 1).BSet.StpMd.Script
        CommonClass.SEED(trgID - 1).BSet.MtCtrSt.AutoStart = CommonClass.SEED(srcID - 1).BSet.MtCtrSt.AutoStart
        CommonClass.SEED(trgID - 1).BSet.MtCtrSt.ScriptRun = CommonClass.SEED(srcID - 1).BSet.MtCtrSt.ScriptRun
        CommonClass.SEED(trgID - 1).BSet.MtCtrSt.PointGo = CommonClass.SEED(srcID - 1).BSet.MtCtrSt.PointGo
        CommonClass.SEED(trgID - 1).BSet.MtCtrSt.Motor = CommonClass.SEED(srcID - 1).BSet.MtCtrSt.Motor
        CommonClass.SEED(trgID - 1).BSet.MtCtrSt.IO = CommonClass.SEED(srcID - 1).BSet.MtCtrSt.IO
        CommonClass.SEED(trgID - 1).BSet.OvrMd.Mode = CommonClass.SEED(srcID - 1).BSet.OvrMd.Mode
        CommonClass.SEED(trgID - 1).BSet.OvrMd.Org = CommonClass.SEED(srcID - 1).BSet.OvrMd.Org
        CommonClass.SEED(trgID - 1).BSet.OvrMd.OT = CommonClass.SEED(srcID - 1).BSet.OvrMd.OT
        CommonClass.SEED(trgID - 1).BSet.OvrMd.IOSet = CommonClass.SEED(srcID - 1).BSet.OvrMd.IOSet
        CommonClass.SEED(trgID - 1).BSet.ErrSnd.Temperature = CommonClass.SEED(srcID - 1).BSet.ErrSnd.Temperature
        CommonClass.SEED(trgID - 1).BSet.ErrSnd.Motor = CommonClass.SEED(srcID - 1).BSet.ErrSnd.Motor
        CommonClass.SEED(trgID - 1).BSet.ErrSnd.OT = CommonClass.SEED(srcID - 1).BSet.ErrSnd.OT
        CommonClass.SEED(trgID - 1).BSet.ErrSnd.Voltage = CommonClass.SEED(srcID - 1).BSet.ErrSnd.Voltage
        CommonClass.SEED(trgID - 1).BSet.RespMd = CommonClass.SEED(srcID - 1).BSet.RespMd
        CommonClass.SEED(trgID - 1).BSet.IOMd.Ch1 = CommonClass.SEED(srcID - 1).BSet.IOMd.Ch1
        CommonClass.SEED(trgID - 1).BSet.IOMd.Ch2 = CommonClass.SEED(srcID - 1).BSet.IOMd.Ch2
        CommonClass.SEED(trgID - 1).BSet.IOMd.Ch3 = CommonClass.SEED(srcID - 1).BSet.IOMd.Ch3
        CommonClass.SEED(trgID - 1).BSet.IOMd.Ch4 = CommonClass.SEED(srcID - 1).BSet.IOMd.Ch4
        CommonClass.SEED(trgID - 1).BSet.ADMd.Ch1 = CommonClass.SEED(srcID - 1).BSet.ADMd.Ch1
        CommonClass.SEED(trgID - 1).BSet.ADMd.Ch2 = CommonClass.SEED(srcID - 1).BSet.ADMd.Ch2
        CommonClass.SEED(trgID - 1).BSet.ADMd.Ch3 = CommonClass.SEED(srcID - 1).BSet.ADMd.Ch3
        CommonClass.SEED(trgID - 1).BSet.ADMd.Ch4 = CommonClass.SEED(srcID - 1).BSet.ADMd.Ch4
        CommonClass.SEED(trgID - 1).BSet.ExIoMd.Bnk1 = CommonClass.SEED(srcID - 1).BSet.ExIoMd.Bnk1
        CommonClass.SEED(trgID - 1).BSet.ExIoMd.Bnk2 = CommonClass.SEED(srcID - 1).BSet.ExIoMd.Bnk2
        CommonClass.SEED(trgID - 1).BSet.ExIoMd.Bnk3 = CommonClass.SEED(srcID - 1).BSet.ExIoMd.Bnk3
        CommonClass.SEED(trgID - 1).BSet.ExIoMd.Bnk4 = CommonClass.SEED(srcID - 1).BSet.ExIoMd.Bnk4
        CommonClass.SEED(trgID - 1).MSet.Curst.CurLmt = CommonClass.SEED(srcID - 1).MSet.Curst.CurLmt
        CommonClass.SEED(trgID - 1).MSet.Curst.CurDwn = CommonClass.SEED(srcID - 1).MSet.Curst.CurDwn
        CommonClass.SEED(trgID - 1).MSet.CPS3.CEDiffSpeed = CommonClass.SEED(srcID - 1).MSet.CPS3.CEDiffSpeed
        CommonClass.SEED(trgID - 1).MSet.CPS3.CERateA = CommonClass.SEED(srcID - 1).MSet.CPS3.CERateA
        CommonClass.SEED(trgID - 1).MSet.CPS3.CERateB = CommonClass.SEED(srcID - 1).MSet.CPS3.CERateB
        CommonClass.SEED(trgID - 1).MSet.CPS3.OC = CommonClass.SEED(srcID - 1).MSet.CPS3.OC
        CommonClass.SEED(trgID - 1).MSet.IDG3.IGain = CommonClass.SEED(srcID - 1).MSet.IDG3.IGain
        CommonClass.SEED(trgID - 1).MSet.IDG3.DGain = CommonClass.SEED(srcID - 1).MSet.IDG3.DGain
        CommonClass.SEED(trgID - 1).MSet.IDG3.SwThr = CommonClass.SEED(srcID - 1).MSet.IDG3.SwThr
        CommonClass.SEED(trgID - 1).MSet.SpdLmt = CommonClass.SEED(srcID - 1).MSet.SpdLmt
        CommonClass.SEED(trgID - 1).MSet.Inp = CommonClass.SEED(srcID - 1).MSet.Inp
        CommonClass.SEED(trgID - 1).MSet.AR.Acc = CommonClass.SEED(srcID - 1).MSet.AR.Acc
        CommonClass.SEED(trgID - 1).MSet.AR.Dec = CommonClass.SEED(srcID - 1).MSet.AR.Dec
        CommonClass.SEED(trgID - 1).MSet.Gain.Proportion = CommonClass.SEED(srcID - 1).MSet.Gain.Proportion
        CommonClass.SEED(trgID - 1).MSet.Gain.Integral = CommonClass.SEED(srcID - 1).MSet.Gain.Integral
        CommonClass.SEED(trgID - 1).MSet.Gain.Differential = CommonClass.SEED(srcID - 1).MSet.Gain.Differential
        CommonClass.SEED(trgID - 1).MSet.Gain.Punch = CommonClass.SEED(srcID - 1).MSet.Gain.Punch
        CommonClass.SEED(trgID - 1).MSet.GMS3.StartRate = CommonClass.SEED(srcID - 1).MSet.GMS3.StartRate
        CommonClass.SEED(trgID - 1).MSet.GMS3.SpeedGain = CommonClass.SEED(srcID - 1).MSet.GMS3.SpeedGain
        CommonClass.SEED(trgID - 1).MSet.GMS3.ContinueRate = CommonClass.SEED(srcID - 1).MSet.GMS3.ContinueRate
        CommonClass.SEED(trgID - 1).MSet.CwLmt = CommonClass.SEED(srcID - 1).MSet.CwLmt
        CommonClass.SEED(trgID - 1).MSet.CcwLmt = CommonClass.SEED(srcID - 1).MSet.CcwLmt
        CommonClass.SEED(trgID - 1).MSet.MtrReso.MicroStepResolution = CommonClass.SEED(srcID - 1).MSet.MtrReso.MicroStepResolution
        CommonClass.SEED(trgID - 1).MSet.MtrReso.EncoderResolutuion = CommonClass.SEED(srcID - 1).MSet.MtrReso.EncoderResolutuion
        CommonClass.SEED(trgID - 1).MSet.MtrReso.MotorDirection = CommonClass.SEED(srcID - 1).MSet.MtrReso.MotorDirection
        CommonClass.SEED(trgID - 1).MSet.MtrReso.EncoderDirection = CommonClass.SEED(srcID - 1).MSet.MtrReso.EncoderDirection
        CommonClass.SEED(trgID - 1).MSet.MtrReso.DCMotor2Direction = CommonClass.SEED(srcID - 1).MSet.MtrReso.DCMotor2Direction
        CommonClass.SEED(trgID - 1).MSet.MtrErSt.TimeOut = CommonClass.SEED(srcID - 1).MSet.MtrErSt.TimeOut
        CommonClass.SEED(trgID - 1).MSet.MtrErSt.Torelance = CommonClass.SEED(srcID - 1).MSet.MtrErSt.Torelance
        CommonClass.SEED(trgID - 1).MSet.MtrCtrEr.Temprature = CommonClass.SEED(srcID - 1).MSet.MtrCtrEr.Temprature
        CommonClass.SEED(trgID - 1).MSet.MtrCtrEr.LoVoltage = CommonClass.SEED(srcID - 1).MSet.MtrCtrEr.LoVoltage
        CommonClass.SEED(trgID - 1).MSet.MtrCtrEr.HiVoltage = CommonClass.SEED(srcID - 1).MSet.MtrCtrEr.HiVoltage
        CommonClass.SEED(trgID - 1).MSet.MtrCtrEr.Current = CommonClass.SEED(srcID - 1).MSet.MtrCtrEr.Current
    End Sub

    ''' <summary>
    ''' A change of script number goes through UndoBuffLoad, so the previously shown script is
    ''' stored before the new one is loaded.
    ''' </summary>
    Private Sub nudScriptNo_ValueChanged(sender As Object, e As EventArgs) Handles nudScriptNo.ValueChanged
        ' FormInit までは（デザイナーの初期値設定）バッファが無いので何もしない
        If FormInit Then UndoBuffLoad()
    End Sub

    ''' <summary>
    ''' 表示スクリプトの切替：編集中のスクリプト(UndoID/UndoScrpt)をアンドゥバッファから StepProgramData へ戻し、
    ''' 表示する ID(DispFixedID)・スクリプト(nudScriptNo)をアンドゥバッファへ読み込んでアンドゥをリセットする
    ''' </summary>
    Public Sub UndoBuffLoad()
        Dim i As Integer
        ' UndoID 0 means no script has been loaded into the buffer yet, so there is nothing to
        ' write back.
        If UndoID <> 0 Then
            ' The write-back uses the line count of the old ID, which can differ from the one
            ' about to be loaded.
            For i = 0 To DefineClass.MaxLineNo(UndoID - 1) - 2
                ' The buffer is read from slot UndoDisp, the slot on screen, so the version the
                ' user currently sees is the one stored, even after several undo steps.
                StepProgramData(UndoID - 1, UndoScrpt - 1, i) = SPDUndo(UndoDisp, i)
            Next
        End If
        ' DispFixedID and nudScriptNo.Value must both be at least 1, because they become the
        ' 1-based UndoID and UndoScrpt that index the arrays below.
        UndoID = DispFixedID
        UndoScrpt = CInt(nudScriptNo.Value)
        ' The loop runs from 0 to MaxLineNo - 2, which is MaxLineNo - 1 lines. For example,
        ' MaxLineNo 100 copies indices 0 to 98, 99 lines, into slot 0.
        For i = 0 To DefineClass.MaxLineNo(UndoID - 1) - 2
            SPDUndo(0, i) = StepProgramData(UndoID - 1, UndoScrpt - 1, i)
        Next
        ' Resets the undo history so it starts at the freshly loaded slot 0; older undo steps
        ' belong to the previous script and are dropped. The selection is also cleared.
        UndoStart = 0 : UndoDisp = 0 : UndoSet = 0 : UndoCount = 0
        Sel_StartLine = 0 : Sel_EndLine = 0
        ' The label table is rebuilt for the newly loaded ID and script, so label lookups match
        ' the text now in the buffer.
        LabelClass.MakeLabelTable(0, UndoID, UndoScrpt, LabelClass.LabelTable(UndoID - 1, UndoScrpt - 1))
        ProgramDisplay(UndoID, UndoScrpt, gStepNo, gStepNo + DefineClass.DispLines - 1, StepProgramData, 0)
        ' ScriptButton runs last, after UndoID and UndoScrpt already name the newly loaded script.
        ScriptButton()
    End Sub
End Class
