' Implements the script editor's grid of step rows and the speed-limit and reboot-flag helpers of
' the main form. Resizing the window rebuilds the grid of panels and read-only text boxes to fit
' the script group box. ProgramDisplay fills that grid from the undo buffer or the stored program
' data, and SelectDisp paints the selected line range. Mouse, key, timer and scrollbar handlers
' share gStepNo (the script line shown in the top row), Sel_StartLine/Sel_EndLine (0 means no
' selection), ls_Start, ls_Flag and ScrollCtrlFlag. Each of those handlers ends by calling
' ProgramDisplay or SelectLines, so the grid and the selection stay in step.
Imports System.IO
Imports System.IO.Ports             'COM
Imports System.Text
Imports System.Threading

Partial Public Class EditorMain
    Inherits System.Windows.Forms.Form

    '   ディスプレイの設定値


    '    チェックボックスのインデックス(CHKBOX/PROGRAM_NOより大きいインデックスは表示ROWの　1行目を含む行を指す)
    '    インデックスに入る数値は次のいずれか　1．状態表示項目     2．変更後表示項目      3．ユーザー変更項目   -1.項目以上

    '    全てのプログラム内容()
    ' SEED_", n, " Program Content　　　生成後の    プログラムデータ（再起動時の値）
    ' [SEED_n---1~70(14*5=フレーム数RSA,RSV,RSA,VNポート)][0-14～]      0～ ：内容
    '  StepMemory(x)(a) ：生ラベル                                                          　 a=0~20
    'ステップメモリー部ラベル　StepLabel(1)は　StepMemoryLabel(1)を指す（ポインター）

    'Script用変数

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the designer
        ' components throws.
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer

#End Region


    ''' <summary>
    ''' Resizes the form and recomputes how many step rows fit in the script group box, then removes
    ''' or creates rows so that StepPanel, StepLabel and ls_Table all have exactly that many rows.
    ''' Nothing happens until FormInit is set, or while the form is minimized.
    ''' </summary>
    Private Sub EditorMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs)
        If FormInit AndAlso Me.WindowState <> FormWindowState.Minimized Then
            Dim newsize As New Size
            Dim NewGroupBoxSize As New Size
            Dim NewStepPanelLocation As Point
            Dim dbuf As Double, ubuf As Double
            Dim NewDispLines, u As Integer

            ' Width is locked to MainSizeBase.Width and height cannot go below
            ' MainSizeBase.Height, so the user can only make the form taller.
            newsize = Me.Size
            If newsize.Height < MainSizeBase.Height Then newsize.Height = MainSizeBase.Height
            newsize.Width = MainSizeBase.Width
            Me.Size = newsize
            NewGroupBoxSize = gbxScriptView.Size
            '　Group box画面　デバッグ向け出力
            If Debug_Mode Then
                dbuf = Me.gbxScriptView.Size.Height
                ubuf = Me.gbxScriptView.Size.Height - ScrGbxBlankHeight
                Dim datex = ubuf / ScrPnlSizeBase.Height
                Dim dbuf2 = Math.Floor(datex)
                Dim ans = Convert.ToInt32(dbuf2)
                DebugLog(SizeLogFileName, "DispLines = " + Me.DefineClass.DispLines.ToString _
                  + " GroupBox Height = " + dbuf.ToString + ", Useable Height = " + ubuf.ToString _
                    + ", Divide = " + datex.ToString + ", Floor = " + dbuf2.ToString + ", lines" + ans.ToString)
            End If
            'ステップ行数の計算
            NewDispLines = Math.Floor((Me.gbxScriptView.Size.Height - ScrGbxBlankHeight) / ScrPnlSizeBase.Height)
            ' Worked example: a group box height of 400, a ScrGbxBlankHeight of 20 and a panel
            ' height of 30 give (400-20)/30 = 12.67, which floors to 12 rows.
            If Me.DefineClass.DispLines <> NewDispLines Then
                '行数が変わった場合
                If Me.Debug_Mode Then DebugLog(SizeLogFileName, "Change Number of Line")
                ' When shrinking, rows are taken down from the last index to NewDispLines before
                ' the arrays are truncated. Every handler is detached and every control is removed
                ' from its parent first, so no dropped control stays on screen or keeps firing
                ' events. Each step has its own Try, so one failure is only logged and the rest of
                ' the teardown still runs.
                If NewDispLines < Me.DefineClass.DispLines Then
                    '行数が減った場合
                    If Me.Debug_Mode Then DebugLog(SizeLogFileName, "Small  Number of Line")
                    '  StepLabel　＆　StepPanelを開放
                    For j As Integer = Me.StepPanel.Length - 1 To NewDispLines Step -1
                        For u = 0 To Me.ScrItemLocation.Length - 1
                            Try
                                RemoveHandler Me.StepLabel(j)(u).MouseDoubleClick, AddressOf Me.ScriptStep_Click
                                RemoveHandler Me.StepLabel(j)(u).MouseDown, AddressOf Me.Panel1_MouseDown
                                RemoveHandler Me.StepLabel(j)(u).MouseMove, AddressOf Me.Panel1_MouseMove
                                RemoveHandler Me.StepLabel(j)(u).MouseUp, AddressOf Me.Panel1_MouseUp
                            Catch ex As Exception
                                If Me.Debug_Mode Then DebugLog(Me.SizeLogFileName, _
                                                    "RemoveHandler StepLabel(lin)(col).MouseDoubleClick, AddressOf ScriptStep_Click :" _
                                                    + ex.Message)
                            End Try
                            ' Only column 0 (the line-number box) had a KeyDown handler attached,
                            ' so only column 0 detaches it.
                            If u = 0 Then
                                Try
                                    RemoveHandler Me.StepLabel(j)(u).KeyDown, AddressOf Me.StepLine1_KeyDown
                                Catch ex As Exception
                                    If Me.Debug_Mode Then DebugLog(Me.SizeLogFileName, _
                                                    "RemoveHandler StepLabel(lin)(col).KeyDown, AddressOf StepLine1_KeyDown :" _
                                                    + ex.Message)
                                End Try
                            End If
                            Try
                                StepPanel(j).Controls.Remove(StepLabel(j)(u))
                            Catch ex As Exception
                                If Me.Debug_Mode Then DebugLog(Me.SizeLogFileName, _
                                                    "StepPanel(lin).Controls.Remove(StepLabel(lin)( col)) :" + ex.Message)
                            End Try
                        Next u
                        Try
                            RemoveHandler Me.StepPanel(j).MouseDoubleClick, AddressOf ScriptStep_Click
                            RemoveHandler Me.StepPanel(j).MouseDown, AddressOf Panel1_MouseDown
                            RemoveHandler Me.StepPanel(j).MouseMove, AddressOf Panel1_MouseMove
                            RemoveHandler Me.StepPanel(j).MouseUp, AddressOf Panel1_MouseUp
                        Catch ex As Exception
                            If Me.Debug_Mode Then DebugLog(Me.SizeLogFileName, _
                                                "RemoveHandler StepPanel(lin).MouseDoubleClick, AddressOf ScriptStep_Click :" _
                                                + ex.Message)
                        End Try
                        Try
                            Me.gbxScriptView.Controls.Remove(StepPanel(j))
                        Catch ex As Exception
                            If Me.Debug_Mode Then DebugLog(Me.SizeLogFileName, _
                                    "gbxScriptView.Controls.Remove(StepPanel(lin))" + ex.Message)
                        End Try
                    Next
                    ' 領域を解放
                    Array.Resize(StepPanel, NewDispLines)
                    ' The surviving rows keep their controls and text, so this branch does not
                    ' call ProgramDisplay.
                    Array.Resize(StepLabel, NewDispLines)
                    Array.Resize(ls_Table, NewDispLines)
                    For i = 0 To 9
                        Array.Resize(StepLabel(i), ScrItemLocation.Length)
                        Array.Resize(ls_Table(i), 2)
                    Next
                    ' DispLines is updated only after the arrays are resized, because both
                    ' branches use the old DispLines as the first new row index.
                    Me.DefineClass.DispLines = NewDispLines
                ElseIf NewDispLines > Me.DefineClass.DispLines Then
                    '行数が増えた場合
                    If Me.Debug_Mode Then If NewDispLines - Me.DefineClass.DispLines > 1 Then DebugLog(SizeLogFileName, "Over 1 Line")
                    If Me.Debug_Mode Then DebugLog(SizeLogFileName, "Large  Number of Line")
                    ' Array.Resize keeps the existing rows. The new outer slots are Nothing until
                    ' the loop below allocates each row's column array and its two-entry ls_Table
                    ' row.
                    Array.Resize(StepPanel, NewDispLines)
                    Array.Resize(StepLabel, NewDispLines)
                    Array.Resize(ls_Table, NewDispLines)
                    '新しい行をテーブルに追加
                    For j As Integer = Me.DefineClass.DispLines To NewDispLines - 1
                        Array.Resize(StepLabel(j), ScrItemLocation.Length)
                        Array.Resize(ls_Table(j), 2)
                    Next
                    ' Each new panel sits one ScrPnlPitch below the previous one. For example, row
                    ' 3 goes at ScrPnlLocationBase.Y + 3*ScrPnlPitch. Its TabIndex is the row
                    ' index.
                    For j As Integer = Me.DefineClass.DispLines To NewDispLines - 1
                        StepPanel(j) = New Panel
                        Me.gbxScriptView.Controls.Add(StepPanel(j))
                        NewStepPanelLocation = Me.ScrPnlLocationBase
                        NewStepPanelLocation.Y = Me.ScrPnlLocationBase.Y + (j * Me.ScrPnlPitch)
                        StepPanel(j).Location = NewStepPanelLocation
                        StepPanel(j).Size = Me.ScrPnlSizeBase
                        StepPanel(j).BackColor = Color.White
                        StepPanel(j).BorderStyle = BorderStyle.FixedSingle
                        StepPanel(j).Cursor = Cursors.Hand
                        StepPanel(j).TabIndex = j
                        StepPanel(j).TabStop = True
                        Try
                            AddHandler StepPanel(j).MouseDoubleClick, AddressOf ScriptStep_Click
                            AddHandler StepPanel(j).MouseDown, AddressOf Panel1_MouseDown
                            AddHandler StepPanel(j).MouseMove, AddressOf Panel1_MouseMove
                            AddHandler StepPanel(j).MouseUp, AddressOf Panel1_MouseUp
                            StepPanel(j).ContextMenuStrip = cmsEdit
                            ToolTip1.SetToolTip(StepPanel(j), TOOLTip_SCRIPT_DOUBLECLICK())
                        Catch ex As Exception
                            If Me.Debug_Mode Then DebugLog(Me.SizeLogFileName, "AddHandler StepPanel(lin).MouseDoubleClick, AddressOf ScriptStep_Click" + ex.Message)
                        End Try
                        For u = 0 To Me.ScrItemLocation.Length - 1
                            StepLabel(j)(u) = New TextBox
                            ' Columns 0 and 1 (line number and command name) use the 11.25 point
                            ' font, and the parameter columns use 9 point.
                            If u < 2 Then
                                StepLabel(j)(u).Font = New Font("MS UI Gothic", 11.25, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))
                            Else
                                StepLabel(j)(u).Font = New Font("MS UI Gothic", 9.0, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))
                            End If
                            StepPanel(j).Controls.Add(StepLabel(j)(u))
                            StepLabel(j)(u).Location = Me.ScrItemLocation(u)
                            StepLabel(j)(u).Size = Me.ScrItemSize(u)
                            StepLabel(j)(u).ForeColor = Me.ScrItemFColr(u)
                            StepLabel(j)(u).BackColor = Me.ScrItemBColr(u)
                            StepLabel(j)(u).TextAlign = HorizontalAlignment.Center
                            StepLabel(j)(u).BorderStyle = BorderStyle.FixedSingle
                            StepLabel(j)(u).Cursor = Cursors.Hand
                            StepLabel(j)(u).ReadOnly = True
                            ' Column 0 shows the script line number gStepNo + j. It is the only
                            ' tab stop in the row and it receives the Enter/Delete keys.
                            If u = 0 Then
                                StepLabel(j)(u).TabStop = True
                                StepLabel(j)(u).Text = (Me.gStepNo + j).ToString
                                ToolTip1.SetToolTip(StepLabel(j)(u), TOOLTip_SCRIPT_ENTER_DOUBLECLICK())
                                Try
                                    AddHandler Me.StepLabel(j)(u).KeyDown, AddressOf Me.StepLine1_KeyDown
                                Catch ex As Exception
                                    If Me.Debug_Mode Then DebugLog(Me.SizeLogFileName, "AddHandler StepLabel(lin)(col).KeyDown, AddressOf StepLine1_KeyDown" + ex.Message)
                                End Try
                            Else
                                StepLabel(j)(u).TabStop = False
                                StepLabel(j)(u).Text = Me.ScrItemDefTxt(u)
                                ToolTip1.SetToolTip(StepLabel(j)(u), TOOLTip_SCRIPT_DOUBLECLICK())
                            End If
                            Try
                                AddHandler StepLabel(j)(u).MouseDoubleClick, AddressOf ScriptStep_Click
                                AddHandler StepLabel(j)(u).MouseDown, AddressOf Panel1_MouseDown
                                AddHandler StepLabel(j)(u).MouseMove, AddressOf Panel1_MouseMove
                                AddHandler StepLabel(j)(u).MouseUp, AddressOf Panel1_MouseUp
                                StepLabel(j)(u).ContextMenuStrip = cmsEdit
                                StepLabel(j)(u).ContextMenu = Nothing   ' Mono の TextBox は明示的に外さないと自前のメニューを出し、cmsEdit が開かない
                            Catch ex As Exception
                                If Me.Debug_Mode Then DebugLog(Me.SizeLogFileName, "AddHandler StepLabel(lin)(col).DoubleClick, AddressOf ScriptStep_Click" + ex.Message)
                            End Try
                        Next
                    Next
                    Me.DefineClass.DispLines = NewDispLines
                    ' If the taller view would run past the end of the script, the top line is
                    ' pulled back. For example, with MaxLineNo 100, 12 rows and gStepNo 95, 95+12
                    ' = 107 > 100, so gStepNo becomes 88 and the scrollbar follows.
                    If gStepNo + NewDispLines > Me.DefineClass.MaxLineNo(Me.DispFixedID - 1) Then
                        gStepNo = Me.DefineClass.MaxLineNo(Me.DispFixedID - 1) - NewDispLines
                        vsbScriptScroll.Value = Convert.ToDecimal(Me.gStepNo)
                    End If
                    ' The whole view is redrawn, because the new rows hold only default text.
                    Me.ProgramDisplay(Me.DispFixedID,
                                      Val(Me.nudScriptNo.Value),
                                      gStepNo,
                                      gStepNo + Me.DefineClass.DispLines - 1,
                                      Me.StepProgramData,
                                      0)
                End If
            Else
                If Me.Debug_Mode Then DebugLog(SizeLogFileName, "Same   Number of Line")
            End If
        End If
    End Sub


    ' 速度欄を離れた時に調べる（Mono はフォームを閉じる時に全コントロールの Validated を起こすので Validated では閉じる度に警告が出る）
    Private Sub nudJOGSpeed1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) _
                                                                Handles nudJOGSpeed1.Leave, nudJOGSpeed2.Leave
        ' Checks the entered JOG speed against the device limits when focus leaves either speed
        ' box, and shows a warning with the violated limit in PPS.
        Dim inputSpeed As Integer
        Dim mincheck As Integer
        Dim maxcheck As Integer
        Dim controlsign As Integer
        ' The check needs the limits read from the device, so it is skipped when the displayed ID
        ' is not connected. Bit 0 of ReadConfigFlag records a successful ConfigRead, so the read
        ' is tried again on later leaves until one returns a non-negative result.
        If Me.ConnectedID(DispFixedID - 1) Then
            If Me.ReadConfigFlag(DispFixedID - 1) = 0 Then
                If ConfigRead(DispFixedID, 0) >= 0 Then Me.ReadConfigFlag(DispFixedID - 1) = Me.ReadConfigFlag(DispFixedID - 1) Or 1
            End If
            '    ＊＊＊＊　最大最小設定値チェック(MinSpeedはループスライディングレートか　プロポーショナルゲインかでスタートレートかオプトカウンタ切替設定値を読み込む)　　
            Dim inputMode As Integer = CommonClass.SEED(DispFixedID - 1).FSet.MtrCtrlType.Mode
            inputSpeed = Convert.ToInt32(sender.value)
            controlsign = SpeedCheck(Me.DispFixedID, inputSpeed, mincheck, maxcheck)
            ' In modes 1 and 2 the minimum comes from the gain or the start rate (see SpeedCheck),
            ' so a different under-minimum message is shown than in the other modes, where the
            ' minimum is 1.
            If controlsign < 0 Then
                If inputMode = 2 _
                                                        Or inputMode = 1 Then
                    MessageBx(WRN_MSG_STP_SPD_UNDER_MIN() + "(" + mincheck.ToString + " " + uPPS___ + ")", _
                              TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBx(WRN_MSG_SPD_UNDER_MIN() + "(" + mincheck.ToString + " " + uPPS___ + ")", _
                              TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            ElseIf controlsign > 0 Then
                MessageBx(WRN_MSG_SPD_OVER_MAX() + "(" + maxcheck.ToString + " " + uPPS___ + ")", _
                          TTL_WRN, MessageBoxButtons.OK, MessageBoxIcon.Information)      '最大スピードチェックは2014.07.03に2013バージョンより復活2014.07.03
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns -1 if Speed is below the minimum, 1 if above the maximum, and 0 otherwise, and
    ''' passes both limits back through ByRef so the caller can show them. The minimum is tested
    ''' first. The maximum is always MSet.SpdLmt. For example, in a mode other than 1 or 2 with
    ''' SpdLmt 5000, a Speed of 0 gives -1 with MinSpeed 1, and 6000 gives 1.
    ''' </summary>
    Public Function SpeedCheck(ByVal ID As Integer, ByVal Speed As Integer, ByRef MinSpeed As Integer, ByRef MaxSpeed As Integer) As Integer
        Dim inputMode As Integer = CommonClass.SEED(ID - 1).FSet.MtrCtrlType.Mode
        '    ＊＊＊＊　最大最小設定値チェック(MinSpeedはループスライディングレートか　プロポーショナルゲインかでスタートレートかオプトカウンタ切替設定値を読み込む)　　
        MaxSpeed = CommonClass.SEED(ID - 1).MSet.SpdLmt
        ''＊値入力が終了した時点で　最大値　最小値のチェックを実行する！！
        If inputMode = 2 _
                                    Or inputMode = 1 Then
            ' In modes 1 and 2, ModelName values 3 to 6 take their minimum from GMS3.StartRate,
            ' and all other models take it from the proportional gain.
            If ModelName(ID - 1) <> 3 And ModelName(ID - 1) <> 4 _
                                           And ModelName(ID - 1) <> 5 _
                                           And ModelName(ID - 1) <> 6 Then
                MinSpeed = CommonClass.SEED(ID - 1).MSet.Gain.Proportion
            Else
                MinSpeed = CommonClass.SEED(ID - 1).MSet.GMS3.StartRate
            End If
        Else
            MinSpeed = 1
        End If
        If Speed < MinSpeed Then
            Return -1
        ElseIf Speed > MaxSpeed Then
            Return 1
        Else
            Return 0
        End If
    End Function
    Private Sub SerialPort_ErrorReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialErrorReceivedEventArgs)
        MessageBx("Serial Port Error Received!!", "SerialPort Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' Returns 1 if any recorded item of this ID has its changed flag (field 1) set, otherwise 0.
    ''' An entry whose code and flag are both 0 ends the list, so entries after it are never read.
    ''' </summary>
    Public Function CheckReboot(ByVal ID As Integer) As Integer                                                             '2016/11/04
        Dim index As Integer
        Dim kakunin As Integer = 0
        ' Length / 28 is used as the number of entries per ID. This matches an array with 14 IDs
        ' in the first dimension (the range ResetAllRebootItemFlag walks) and two fields per entry
        ' in the last.
        For index = 0 To RenewRebootItem.Length / 28 - 1
            If Me.RenewRebootItem(ID - 1, index, 0) = 0 And Me.RenewRebootItem(ID - 1, index, 1) = 0 Then Exit For
            If Me.RenewRebootItem(ID - 1, index, 1) Then
                kakunin = 1
                Exit For
            End If
        Next
        Return kakunin
    End Function
    ''' <summary>
    ''' Marks the first entry whose code equals Com as changed, and returns 1 if such an entry was
    ''' found before the terminator, otherwise 0. Only the first match is flagged.
    ''' </summary>
    Public Function SetRebootItemFlag(ByVal ID As Integer, ByVal Com As Integer) As Integer     '0=failure,1=OK
        Dim index As Integer
        Dim ParseOK As Integer = 0

        For index = 0 To RenewRebootItem.Length / 28 - 1
            If Me.RenewRebootItem(ID - 1, index, 0) = 0 And Me.RenewRebootItem(ID - 1, index, 1) = 0 Then Exit For '2016/11/02
            If Me.RenewRebootItem(ID - 1, index, 0) = Com Then
                Me.RenewRebootItem(ID - 1, index, 1) = 1
                ParseOK = 1
                Exit For
            End If
        Next
        Return ParseOK
    End Function
    ''' <summary>
    ''' Clears the changed flag of the first entry whose code equals Com, and returns 1 if it was
    ''' found, otherwise 0.
    ''' </summary>
    Public Function ResetRebootItemFlag(ByVal ID As Integer, ByVal Com As Integer) As Integer
        Dim index As Integer
        Dim ParseOK As Integer = 0

        For index = 0 To RenewRebootItem.Length / 28 - 1
            If Me.RenewRebootItem(ID - 1, index, 0) = 0 And Me.RenewRebootItem(ID - 1, index, 1) = 0 Then Exit For '2016/11/02
            If Me.RenewRebootItem(ID - 1, index, 0) = Com Then
                Me.RenewRebootItem(ID - 1, index, 1) = 0
                ParseOK = 1
                Exit For
            End If
        Next
        Return ParseOK
    End Function
    ''' <summary>
    ''' Clears the changed flag of every entry of one ID up to the terminator, so CheckReboot
    ''' returns 0 for that ID afterwards.
    ''' </summary>
    Public Sub ResetRebootItemFlag(ByVal ID As Integer)
        Dim index As Integer
        For index = 0 To RenewRebootItem.Length / 28 - 1
            If Me.RenewRebootItem(ID - 1, index, 0) = 0 And Me.RenewRebootItem(ID - 1, index, 1) = 0 Then Exit For '2016/11/02
            Me.RenewRebootItem(ID - 1, index, 1) = 0
        Next
    End Sub
    ''' <summary>
    ''' Does the same for all 14 IDs.
    ''' </summary>
    Public Sub ResetAllRebootItemFlag()
        Dim index As Integer
        For SeedNo = 1 To 14
            For index = 0 To RenewRebootItem.Length / 28 - 1
                If Me.RenewRebootItem(SeedNo - 1, index, 0) = 0 And Me.RenewRebootItem(SeedNo - 1, index, 1) = 0 Then Exit For '2016/11/02
                Me.RenewRebootItem(SeedNo - 1, index, 1) = 0
            Next
        Next
    End Sub

    Private Sub lblReceiveInterruptLapes_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
                                                            Handles lblReceiveInterruptLapes.MouseClick
        ' The receive time is only shown on demand, on a click, and is not refreshed continuously.
        lblReceiveInterruptLapes.Text = "RcvTm : " + Me.RcvTsp.TotalMilliseconds.ToString + " [mS]"
    End Sub

    Private Sub lblReceiveCount_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
                                                            Handles lblReceiveCount.Click
        ' The counter is shown and then zeroed, so each click shows the receptions counted since
        ' the previous click.
        lblReceiveCount.Text = "RcvCnt : " + Me.RcvCnt.ToString + " 回"
        Me.RcvCnt = 0
    End Sub

    Private Sub lbltmMonitLapse_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbltmMonitLapse.MouseClick
        lbltmMonitLapse.Text = "mt : " + Me.tmMonitLapse.TotalMilliseconds.ToString + " [mS]"
    End Sub

    ''' <summary>
    ''' Runs once per start, because it disables itself first. It clears ReceiveMotorCont for all 14
    ''' IDs and turns the status display back on for each connected ID.
    ''' </summary>
    Private Sub tmForcedOutage_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmForcedOutage.Tick
        Dim tm As DateTime
        Dim SWx As StreamWriter
        tmForcedOutage.Enabled = False
        For seedno = 1 To 14
            Me.ReceiveMotorCont(seedno - 1) = False
        Next
        For seedno = 1 To 14
            If Me.ConnectedID(seedno - 1) Then Me.CtrlStatusDispOn(seedno - 1) = True
        Next
        If Me.Debug_Mode Then
            tm = DateTime.Now
            ' In debug mode, appends one timestamped line with the milliseconds padded to three
            ' digits and the CR_Busy state.
            SWx = New StreamWriter(Me.CurrentFolder + "\CANPortWrite.txt", True, Encoding.Default)
            SWx.WriteLine(tm.ToString + " " + ZeroPlus(CStr(tm.Millisecond Mod 1000), 3) _
                          + " CR_Busy = " + Me.CR_Busy.ToString _
                          + " tmForcedOutage_Tick Service Complete")
            SWx.Close()
        End If
    End Sub

    ''' <summary>
    ''' スクリプト表示：firstLine 行目からの各行を表示行 StepLabel に描く。列 0 は行番号、列 1 はコマンド名、
    ''' 列 2 以降はパラメータ。表示中の ID・スクリプトはアンドゥバッファ SPDUndo(UndoDisp) から、それ以外は data から読む
    ''' </summary>
    Public Sub ProgramDisplay(ByVal ID As Integer, ByVal ScrNo As Integer, ByVal firstLine As Integer, ByVal lastLine As Integer, ByVal data(,,) As String, ByVal mode As Integer)
        ' Every row's columns are cleared first, so rows past lastLine or past the end of the
        ' script (MaxLineNo - 1) stay blank instead of showing stale text.
        Dim j, k, line, cmd, ans, lst As Integer
        Dim str As String
        Dim para As String = ""

        For j = 0 To StepPanel.Length - 1
            line = firstLine + j
            For k = 0 To ScrItemLocation.Length - 1
                StepLabel(j)(k).Text = ""
            Next
            If line > lastLine Or line > DefineClass.MaxLineNo(ID - 1) - 1 Then Continue For
            ' Line numbers are 1-based, so line n is read from index n-1.
            If ID = DispFixedID And ScrNo = CInt(nudScriptNo.Value) Then
                str = SPDUndo(UndoDisp, line - 1)
            Else
                str = data(ID - 1, ScrNo - 1, line - 1)
            End If
            ' The first two characters are the command code in hex. For example, "41..." gives
            ' 0x41, which falls in the 0x41 to 0x4F range that is looked up through the GetInfo
            ' tables instead of the normal element tables.
            cmd = Convert.ToInt32(str.Substring(0, 2), 16)
            StepLabel(j)(0).Text = line.ToString
            If cmd >= &H41 And cmd <= &H4F Then
                StepLabel(j)(1).Text = DefineClass.GetInfoElementName(ID, DefineClass.GetInfoParamForm_Find(ID, 0, cmd))
            Else
                StepLabel(j)(1).Text = DefineClass.ElementName(ID, DefineClass.ParamForm_Find(ID, 0, cmd))
            End If
            ' パラメータ：リスト選択項目はリストの名称（先頭コードを除く）、それ以外は値
            For k = 0 To Math.Min(5, ScrItemLocation.Length - 3)
                ' Up to six parameters are shown (k = 0 to 5), and fewer if there are fewer than
                ' eight columns. A negative result from PickUpSequenceData ends the row's
                ' parameters early.
                ans = CommonClass.PickUpSequenceData(ID, cmd, k, Mid(str, 3), para)
                If ans < 0 Then Exit For
                StepLabel(j)(k + 2).Text = ProgramAnalysisItem(ID, line, cmd, k, ans, str, para)
                ' A positive result marks a list-selection parameter. The text produced so far is
                ' used as an index into the parameter's combo list, and it is replaced by that
                ' item's name with its leading code removed by CutSelCode.
                If ans > 0 And StepLabel(j)(k + 2).Text <> "" Then
                    If cmd >= &H41 And cmd <= &H4F Then
                        lst = DefineClass.GetInfoParamForm(ID, DefineClass.GetInfoParamForm_Find(ID, 0, cmd), k + 1)
                    Else
                        lst = DefineClass(ID, DefineClass.ParamForm_Find(ID, 0, cmd), k + 1)
                    End If
                    StepLabel(j)(k + 2).Text = CutSelCode(DefineClass.ParamComboList(ID, lst, CInt(StepLabel(j)(k + 2).Text)))
                End If
            Next
        Next
        ' Redrawing resets each label's text but not its colour, so the selection highlight is
        ' applied again after every redraw.
        SelectDisp()
    End Sub

    ''' <summary>
    ''' 選択行（Sel_StartLine～Sel_EndLine）の背景を選択色にする
    ''' </summary>
    Private Sub SelectDisp()
        ' Row j always maps to script line gStepNo + j, whatever firstLine the last ProgramDisplay
        ' used. ls_Table keeps that line and the row's selected/normal state for each row.
        Dim line As Integer
        For j As Integer = 0 To StepPanel.Length - 1
            line = gStepNo + j
            ls_Table(j)(LS_TABLE_ASSIGN.LINE) = line
            If Sel_StartLine <> 0 And line >= Sel_StartLine And line <= Sel_EndLine Then
                ls_Table(j)(LS_TABLE_ASSIGN.STATE) = LS_TABLE_STATE.SELECTED
            Else
                ls_Table(j)(LS_TABLE_ASSIGN.STATE) = LS_TABLE_STATE.NORMAL
            End If
            For k As Integer = 0 To ScrItemLocation.Length - 1
                If ls_Table(j)(LS_TABLE_ASSIGN.STATE) = LS_TABLE_STATE.SELECTED Then
                    StepLabel(j)(k).BackColor = BK_SELECT_COLOR
                Else
                    StepLabel(j)(k).BackColor = ScrItemBColr(k)
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' 選択範囲を ls_Start と line の間にする
    ''' </summary>
    Private Sub SelectLines(ByVal line As Integer)
        Sel_StartLine = Math.Min(ls_Start, line)
        Sel_EndLine = Math.Max(ls_Start, line)
        SelectDisp()
    End Sub

    ''' <summary>
    ''' 送り主（StepPanel または StepLabel）の表示行インデックス
    ''' </summary>
    Private Function ScriptRowIndex(ByVal sender As Object) As Integer
        ' Matches either the row's panel or any of its text boxes, so a click anywhere in a row
        ' resolves to the same row. Returns -1 if the sender is in no row.
        For j As Integer = 0 To StepPanel.Length - 1
            If sender Is StepPanel(j) OrElse Array.IndexOf(StepLabel(j), sender) >= 0 Then Return j
        Next
        Return -1
    End Function

    ''' <summary>
    ''' スクリプト実行ボタン：装置と一致しない（編集された）スクリプトの番号を更新色で示す
    ''' </summary>
    Public Sub ScriptButton()
        ' Looks at the first eight script flags of the displayed ID. A flag of 1 shows the button
        ' in the normal colour, and any other value shows it in the update colour.
        For i As Integer = 0 To 7
            If StepModifyFlag(DispFixedID - 1, i) = 1 Then
                btnScript(i).ForeColor = TX_NORMAL_COLOR
            Else
                btnScript(i).ForeColor = TX_UPDATE_COLOR
            End If
        Next
    End Sub

    ''' <summary>
    ''' 行のダブルクリック：その行の編集ダイアログ(Input)を開く。閉じたら破棄する（破棄しないと Input.InputDialog は次から Nothing を返す）
    ''' </summary>
    Public Sub ScriptStep_Click(ByVal sender As Object, ByVal e As MouseEventArgs)
        Dim dlg As Input
        ' InputStepNo holds the clicked row index (not the line number) for the dialog to use.
        ' Double-clicking a row past the end of the script does nothing. This method is also
        ' called from the Enter key with e set to Nothing, and e is not read here.
        InputStepNo = ScriptRowIndex(sender)
        If gStepNo + InputStepNo > DefineClass.MaxLineNo(DispFixedID - 1) - 1 Then Exit Sub
        dlg = Input.InputDialog
        If dlg IsNot Nothing Then dlg.ShowDialog(Me) : dlg.Dispose()
    End Sub

    ''' <summary>
    ''' 行選択の開始（右クリックは選択範囲外の時だけ、その行を選択）
    ''' </summary>
    Public Sub Panel1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        ' Rows below the last script line are ignored.
        Dim line As Integer = gStepNo + ScriptRowIndex(sender)
        If line > DefineClass.MaxLineNo(DispFixedID - 1) - 1 Then Exit Sub
        ' A right click inside the current selection keeps the selection, so the context menu acts
        ' on all the selected lines. A right click outside it selects just that line.
        If e.Button = MouseButtons.Right And line >= Sel_StartLine And line <= Sel_EndLine Then Exit Sub
        ls_Start = line
        ' Only a left press starts a drag selection that MouseMove extends.
        ls_Flag = (e.Button = MouseButtons.Left)
        SelectLines(line)
    End Sub

    ''' <summary>
    ''' ドラッグで選択範囲を広げる。表示範囲の上下に出た時は tmScroll で自動スクロール
    ''' </summary>
    Public Sub Panel1_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        Dim y As Integer
        If Not ls_Flag Then Exit Sub
        ' y is measured from the top of the first row. Above the first row the view scrolls up. At
        ' or below the bottom of the last visible row (DispLines * ScrPnlPitch) it scrolls down.
        y = gbxScriptView.PointToClient(Control.MousePosition).Y - ScrPnlLocationBase.Y
        If y < 0 Then
            ScrollCtrlFlag = -1
        ElseIf y >= DefineClass.DispLines * ScrPnlPitch Then
            ScrollCtrlFlag = 1
        Else
            ScrollCtrlFlag = 0
            ' Inside the view, the row is y \ ScrPnlPitch. For example, with a pitch of 30, y = 95
            ' gives row 3, so the selection extends to gStepNo + 3, but never beyond the last
            ' script line.
            SelectLines(Math.Min(gStepNo + y \ ScrPnlPitch, DefineClass.MaxLineNo(DispFixedID - 1) - 1))
        End If
        ' The interval is reset to MAX_SCROLL_TIME only when auto-scroll starts, so moving the
        ' mouse during a scroll does not undo the speed-up that tmScroll_Tick builds.
        If ScrollCtrlFlag <> 0 And Not tmScroll.Enabled Then tmScroll.Interval = MAX_SCROLL_TIME
        tmScroll.Enabled = (ScrollCtrlFlag <> 0)
    End Sub

    Public Sub Panel1_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
        ' Releasing the button ends the drag and stops any auto-scroll.
        ls_Flag = False
        tmScroll.Enabled = False
    End Sub

    ''' <summary>
    ''' 行番号列のキー：Enter で編集ダイアログ、Delete で選択行のクリア
    ''' </summary>
    Public Sub StepLine1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' Delete acts only when a selection exists (Sel_StartLine is not 0).
        If e.KeyCode = Keys.Enter Then
            ScriptStep_Click(sender, Nothing)
        ElseIf e.KeyCode = Keys.Delete And Sel_StartLine <> 0 Then
            削除DToolStripMenuItem_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' ドラッグ中の自動スクロール：1 行ずつ送り、選択を端の行まで広げ、間隔を MIN_SCROLL_TIME まで縮める
    ''' </summary>
    Private Sub tmScroll_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmScroll.Tick
        ' The top line moves one step in the ScrollCtrlFlag direction and is kept between 1 and
        ' MaxLineNo - DispLines, so the last page stays full.
        gStepNo = Math.Max(1, Math.Min(DefineClass.MaxLineNo(DispFixedID - 1) - DefineClass.DispLines, gStepNo + ScrollCtrlFlag))
        vsbScriptScroll.Value = gStepNo
        ProgramDisplay(DispFixedID, CInt(nudScriptNo.Value), gStepNo, gStepNo + DefineClass.DispLines - 1, StepProgramData, 0)
        ' While scrolling, the selection is stretched to the row at the edge of the view in the
        ' scroll direction: the top row when going up and the bottom row when going down.
        If ScrollCtrlFlag < 0 Then
            SelectLines(gStepNo)
        Else
            SelectLines(gStepNo + DefineClass.DispLines - 1)
        End If
        ' The interval halves on each tick until it reaches MIN_SCROLL_TIME. For example, 400
        ' becomes 200 and then 100, so a long drag scrolls faster over time.
        tmScroll.Interval = Math.Max(MIN_SCROLL_TIME, tmScroll.Interval \ 2)
    End Sub

    Private Sub vsbScriptScroll_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs) Handles vsbScriptScroll.Scroll
        ' The value is capped so the last page stays full, and the capped value is written back to
        ' e.NewValue so the scrollbar thumb matches the rows shown.
        gStepNo = Math.Min(e.NewValue, DefineClass.MaxLineNo(DispFixedID - 1) - DefineClass.DispLines)
        e.NewValue = gStepNo
        ProgramDisplay(DispFixedID, CInt(nudScriptNo.Value), gStepNo, gStepNo + DefineClass.DispLines - 1, StepProgramData, 0)
    End Sub

    ''' <summary>
    ''' スクリプト行以外のクリックで行選択を解除する
    ''' </summary>
    Private Sub gbxScriptView_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles gbxScriptView.MouseClick, gbxAction.MouseClick, gbxDataInput.MouseClick, gbxIO.MouseClick, gbxJOG.MouseClick, gbxMonitor.MouseClick, gbxProgramStatus.MouseClick
        ' Setting Sel_StartLine to 0 is the "no selection" state tested by SelectDisp and
        ' StepLine1_KeyDown.
        Sel_StartLine = 0
        Sel_EndLine = 0
        SelectDisp()
    End Sub
End Class
