Imports QuateNex

''' <summary>代役のユニット 1 (MC1A3) に接続して、スクリプトの書き込み・実行・停止、JOG とモニタ</summary>
<Collection("App")>
Public Class OnlineTests
    ''' <summary>
    ''' M is the shared main form from the fixture.
    ''' </summary>
    Private ReadOnly Fx As AppFixture, M As EditorMain

    Public Sub New(fx As AppFixture)
        Me.Fx = fx : M = fx.Main
        ' Each test connects first, then forces a stop and releases it, so it starts with the unit
        ' stopped.
        fx.Ui(Sub()
                  fx.Connect() : StopAll()
              End Sub)
    End Sub

    ' 表示中 ID 1 のスクリプト n に行を置いて書き込む（verify 付きならベリファイ結果の文を返す）
    Private Function WriteScript(n As Integer, lines As String(), verify As Boolean) As String
        Dim result As String = ""
        M.nudScriptNo.Value = n
        ' Index 0 is ID 1; lines past the given ones are filled with Define.BlankCommand.
        For i = 0 To M.DefineClass.MaxLineNo(0) - 2
            M.SPDUndo(M.UndoDisp, i) = If(i < lines.Length, lines(i), Define.BlankCommand)
        Next
        ' All three dialog handlers are registered before the write click: password, write
        ' confirmation with the verify choice, and the verify result.
        Dim t1 = Fx.OnForm(Of Password)(Sub(d) d.OK_Button.PerformClick())
        Dim t2 = Fx.OnForm(Of SeedWrConfDlg)(Sub(d)
                                     d.rbtWrite.Checked = True : d.cbxVerify.Checked = verify : d.btnYes.PerformClick()
                                 End Sub)
        Dim t3 = Fx.OnForm(Of VerifyResultDlg)(Sub(d)
                                       result = d.tbxResult.Text : d.Close()
                                   End Sub)
        M.btnScriptWrite.PerformClick()
        ' The handlers are stopped after the click, so one whose form never appeared (the verify
        ' result when verify is False) cannot act on later forms.
        t1.Stop() : t2.Stop() : t3.Stop()
        Return result
    End Function

    ' 強制停止と解除でユニットを停止状態に戻す
    Private Sub StopAll()
        M.btnAStop_Click(M.btnAStop, EventArgs.Empty)
        M.btnReleaseAStop_Click(M.btnReleaseAStop, EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub ScriptWrittenWithVerifyReadsBack()
        Fx.Ui(Sub()
                 Dim result = WriteScript(1, {"6303E80003E8", "7F0000000000"}, True)
                 ' The verify report must state an error count of 0.
                 Assert.Contains(M.CNF_MSG_VERIFY_ERR_COUNT() & "0", result)
                 ' Both lines are blanked, so the values seen after reading must have come back
                 ' from the unit.
                 M.SPDUndo(M.UndoDisp, 0) = Define.BlankCommand : M.SPDUndo(M.UndoDisp, 1) = Define.BlankCommand
                 ' This answers the confirmation that the read raises.
                 Fx.Press()
                 M.btnScriptRead.PerformClick()
                 Assert.Equal("6303E80003E8", M.SPDUndo(M.UndoDisp, 0))
                 Assert.Equal("7F0000000000", M.SPDUndo(M.UndoDisp, 1))
             End Sub)
    End Sub

    <Fact>
    Public Sub ScriptRunsAndPausesOnStopButton()
        Fx.Ui(Sub()
                 WriteScript(2, {"79FFFF000000"}, False)
                 ' The program-status box is turned on for the run, so the running script number
                 ' shows in lblExecScrp and is awaited.
                 M.cbxPrgStatus.Checked = True
                 M.btnScript2.PerformClick()
                 Assert.True(Fx.WaitFor(Function() M.lblExecScrp.Text = "2"))
                 M.btnScrptStop.PerformClick()
                 ' After the stop button the script state is 3 and the button shows its second
                 ' title; forcing a stop and releasing it brings the state back to 0.
                 Assert.Equal(3, M.IsScriptState(1))
                 Assert.Equal(M.BTN_SCRIPTSTOP_TTL()(1), M.btnScrptStop.Text)
                 M.btnAStop_Click(M.btnAStop, EventArgs.Empty)
                 Assert.Equal(M.ACTIVE_ASTOP_BCOLOR, M.btnAStop.BackColor)
                 M.btnReleaseAStop_Click(M.btnReleaseAStop, EventArgs.Empty)
                 Assert.Equal(M.NORMAL_ASTOP_BCOLOR, M.btnAStop.BackColor)
                 Assert.Equal(0, M.IsScriptState(1))
                 M.cbxPrgStatus.Checked = False
             End Sub)
    End Sub

    <Fact>
    Public Sub WriteRefusedWhileScriptRuns()
        Fx.Ui(Sub()
                 WriteScript(2, {"79FFFF000000"}, False)
                 ' The script started here is still running when the second write is tried, so
                 ' that write must raise the access warning.
                 M.btnScript2.PerformClick()
                 Dim msg As String = ""
                 Fx.OnForm(Of MessageBoxDlg)(Sub(d)
                                              msg = d.msg : d.Close()
                                          End Sub)
                 WriteScript(2, {"7F0000000000"}, False)
                 ' The unit is stopped before the assert, so a failing assert does not leave the
                 ' script running.
                 StopAll()
                 Assert.Equal(M.WRN_MSG_SCRP_ACSS(), msg)
             End Sub)
    End Sub

    <Fact>
    Public Sub JogMoveSeenByMonitor()
        Fx.Ui(Sub()
                 M.cbxMonitorON.Checked = True
                 ' A JOG step of 1000 at speed 1 is expected to move the monitored position to
                 ' exactly 1000.
                 M.nudJOGSpeed1.Value = 5000 : M.nudJOGStep.Value = 1000 : M.rbtSpeed1.Checked = True
                 M.btnJOGPlus.PerformClick()
                 Assert.True(Fx.WaitFor(Function() M.lblNowPosData.Text = "1000"))
                 M.cbxMonitorON.Checked = False
             End Sub)
    End Sub
End Class
