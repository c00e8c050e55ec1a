Imports System.Diagnostics
Imports System.Threading
Imports QuateNex

''' <summary>
''' 装置の代役（DeviceFixture、ユニット 1=MC1A3, 3=SEED2）の pty を ComPort にした QuateNex.ini のフォルダで
''' 主画面を起動（AppFixture.Start）して CAN 接続する。LD_PRELOAD に stubs/ptyshim.c の .so を付けて実行する。
''' </summary>
Public Class OnlineFixture
    Implements IDisposable
    Public Device As New DeviceFixture()
    Public Main As EditorMain

    Public Sub New()
        Main = AppFixture.Start(AppFixture.NewFolder("[CAN Port]" & vbCrLf & "ComPort=" & Device.Port & vbCrLf))
        OnlineTests.Ui(Main, Sub() Main.btnCANConnect.PerformClick())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Try : Main.BeginInvoke(Sub() Main.Close()) : Catch : End Try
        Device.Dispose()
    End Sub
End Class

Public Class OnlineTests
    Implements IClassFixture(Of OnlineFixture)
    Private ReadOnly M As EditorMain

    Public Sub New(fx As OnlineFixture)
        M = fx.Main
    End Sub

    Private Sub Ui(a As Action)
        Ui(M, a)
    End Sub

    ' 主画面の UI スレッドで実行する。60 秒で終わらなければ（閉じられないダイアログ）開いているダイアログを閉じて失敗にする
    Public Shared Sub Ui(main As EditorMain, a As Action)
        Dim r As IAsyncResult = main.BeginInvoke(a)
        If Not r.AsyncWaitHandle.WaitOne(60000) Then
            main.BeginInvoke(Sub()
                                 For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                     If f IsNot main Then f.Close()
                                 Next
                             End Sub)
            Throw New TimeoutException()
        End If
        main.EndInvoke(r)
    End Sub

    ' 次に開くメッセージボックスのボタン（caption）を押す
    Private Sub Press(caption As String)
        OnForm(Of MessageBoxDlg)(Sub(d)
                                     For Each c As Control In d.Controls
                                         If TypeOf c Is Button AndAlso c.Text = caption Then CType(c, Button).PerformClick() : Return
                                     Next
                                 End Sub)
    End Sub

    ' 次に開く T のダイアログで act を行う
    Private Function OnForm(Of T As Form)(act As Action(Of T)) As System.Windows.Forms.Timer
        Dim tm As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler tm.Tick, Sub()
                                For Each fm As Form In Application.OpenForms
                                    If TypeOf fm Is T AndAlso fm.Visible Then tm.Stop() : act(CType(fm, T)) : Return
                                Next
                            End Sub
        tm.Start()
        Return tm
    End Function

    ' UI スレッドのまま（モニタタイマを回しながら）条件を待つ
    Private Function WaitFor(cond As Func(Of Boolean)) As Boolean
        Dim limit As DateTime = DateTime.Now.AddSeconds(10)
        Do Until cond() Or DateTime.Now > limit
            Application.DoEvents() : Thread.Sleep(20)
        Loop
        Return cond()
    End Function

    ' 表示中 ID 1 のスクリプト n に行を置いて書き込む（verify 付きならベリファイ結果の文を返す）
    Private Function WriteScript(n As Integer, lines As String(), verify As Boolean) As String
        Dim result As String = ""
        M.nudScriptNo.Value = n
        For i = 0 To M.DefineClass.MaxLineNo(0) - 2
            M.SPDUndo(M.UndoDisp, i) = If(i < lines.Length, lines(i), Define.BlankCommand)
        Next
        Dim t1 = OnForm(Of Password)(Sub(d) d.OK_Button.PerformClick())
        Dim t2 = OnForm(Of SeedWrConfDlg)(Sub(d)
                                     d.rbtWrite.Checked = True : d.cbxVerify.Checked = verify : d.btnYes.PerformClick()
                                 End Sub)
        Dim t3 = OnForm(Of VerifyResultDlg)(Sub(d)
                                       result = d.tbxResult.Text : d.Close()
                                   End Sub)
        M.btnScriptWrite.PerformClick()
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
        Ui(Sub()
                 Dim result = WriteScript(1, {"6303E80003E8", "7F0000000000"}, True)
                 Assert.Contains(M.CNF_MSG_VERIFY_ERR_COUNT() & "0", result)
                 M.SPDUndo(M.UndoDisp, 0) = Define.BlankCommand : M.SPDUndo(M.UndoDisp, 1) = Define.BlankCommand
                 Press("OK")
                 M.btnScriptRead.PerformClick()
                 Assert.Equal("6303E80003E8", M.SPDUndo(M.UndoDisp, 0))
                 Assert.Equal("7F0000000000", M.SPDUndo(M.UndoDisp, 1))
             End Sub)
    End Sub

    <Fact>
    Public Sub ScriptRunsAndPausesOnStopButton()
        Ui(Sub()
                 WriteScript(2, {"79FFFF000000"}, False)
                 M.cbxPrgStatus.Checked = True
                 M.btnScript2.PerformClick()
                 Assert.True(WaitFor(Function() M.lblExecScrp.Text = "2"))
                 M.btnScrptStop.PerformClick()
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
        Ui(Sub()
                 WriteScript(2, {"79FFFF000000"}, False)
                 M.btnScript2.PerformClick()
                 Dim msg As String = ""
                 OnForm(Of MessageBoxDlg)(Sub(d)
                                              msg = d.msg : d.Close()
                                          End Sub)
                 WriteScript(2, {"7F0000000000"}, False)
                 StopAll()
                 Assert.Equal(M.WRN_MSG_SCRP_ACSS(), msg)
             End Sub)
    End Sub

    <Fact>
    Public Sub JogMoveSeenByMonitor()
        Ui(Sub()
                 StopAll()
                 M.cbxMonitorON.Checked = True
                 M.nudJOGSpeed1.Value = 5000 : M.nudJOGStep.Value = 1000 : M.rbtSpeed1.Checked = True
                 M.btnJOGPlus.PerformClick()
                 Assert.True(WaitFor(Function() M.lblNowPosData.Text = "1000"))
                 M.cbxMonitorON.Checked = False
             End Sub)
    End Sub
End Class
