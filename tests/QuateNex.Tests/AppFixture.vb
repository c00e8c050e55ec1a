Imports System.Diagnostics
Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports QuateNex

' GUI・カレントフォルダ・ポートを共有するので、テストは並列に走らせない
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' 全テスト共通（[Collection("App")]、1 回の実行で 1 度だけ起動）：装置の代役（ユニット 1=MC1A3, 3=SEED2、
''' stubs/start-standin.sh）と、Folder（QuateNex.ini: Language=0, ComPort=代役の pty）をカレントにした
''' EditorMain の既定インスタンス Main（専用 UI スレッド。閉じられると同じスレッドで開き直す → WaitStarted）。
'''   Ui(a)              UI スレッドで a を実行（60 秒で打ち切り）。後で OnForm のタイマを止め、開いたままのフォームを閉じる
''' 以下は Ui の中から呼ぶ：
'''   OnForm(Of T)(act)  次に表示される T のフォームで act を行う（every:=True なら Ui の終わりまで毎回）     Press(caption)  次の MessageBx のボタンを押す
'''   Connect(on)        btnCANConnect で接続／切断（状態が違うときだけ押す） WaitFor(cond)  UI を回しながら 10 秒待つ
'''   AcceptDialog(a)    次の Windows Forms 自身のダイアログ（フォルダ選択・印刷）で a を行って OK を押す
''' その他：Unit("off 3") 代役のユニット 3 の電源を切る（"on 3" で戻す）、NewFolder(ini) ini を書いた新しいフォルダ。
''' </summary>
Public Class AppFixture
    Implements IDisposable
    ''' <summary>
    ''' Port is the pty path read from the start script's output, and Folder is the directory made
    ''' current for the main window.
    ''' </summary>
    Public Folder, Port As String
    Public Main As EditorMain
    Private ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "qn-tests-" & Process.GetCurrentProcess().Id)
    Private ReadOnly Timers As New List(Of System.Windows.Forms.Timer)
    ''' <summary>
    ''' Each Shown of a new main window releases one WaitStarted, so a test that closes Main must
    ''' call WaitStarted to take the next signal.
    ''' </summary>
    Private ReadOnly Started As New AutoResetEvent(False)
    ''' <summary>
    ''' Failure collects exceptions from the UI thread, Closing stops the reopen loop, and Pending
    ''' keeps a Ui call that timed out.
    ''' </summary>
    Private Failure As Exception, Closing As Boolean, Pending As IAsyncResult

    Public Sub New()
        Dim repo As String = AppDomain.CurrentDomain.BaseDirectory
        ' Walks up from the test binaries' folder to the first folder that holds
        ' stubs/start-standin.sh.
        Do Until File.Exists(Path.Combine(repo, "stubs", "start-standin.sh")) : repo = Path.GetDirectoryName(repo) : Loop
        Dim p As Process = Process.Start(New ProcessStartInfo("bash", """" & Path.Combine(repo, "stubs", "start-standin.sh") & """ " & Dir) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' ReadToEnd returns only when the script closes its output, so the script must exit or
        ' detach before the constructor goes on. If several ComPort= lines appear, the last one
        ' wins.
        For Each l As String In p.StandardOutput.ReadToEnd().Split(ChrW(10))
            If l.StartsWith("ComPort=") Then Port = l.Substring(8)
        Next
        If Port Is Nothing Then Throw New Exception("stand-in did not start")
        Folder = NewFolder("[System]" & vbCrLf & "Language=0" & vbCrLf & "[CAN Port]" & vbCrLf & "ComPort=" & Port & vbCrLf)
        ' The folder is made current before the UI thread starts, so EditorMain sees it from its
        ' first load.
        Environment.CurrentDirectory = Folder
        Dim ui As New Thread(Sub()
                                 ' Unhandled exceptions on the UI thread land here instead of
                                 ' ending the run, and Ui rethrows them in the test that was
                                 ' running.
                                 AddHandler Application.ThreadException, Sub(o, ev) Failure = ev.Exception
                                 Do Until Closing
                                     Try
                                         ' Reading My.Forms.EditorMain after a close gives a new
                                         ' default instance, because VB recreates a disposed
                                         ' default form on access. Main is updated so later calls
                                         ' reach the live window.
                                         Main = Global.QuateNex.My.MyProject.Forms.EditorMain
                                         AddHandler Main.Shown, Sub() Started.Set()
                                         Application.Run(Main)
                                     Catch ex As Exception
                                         ' Releasing Started lets WaitStarted wake and throw at
                                         ' once instead of waiting the full minute.
                                         Failure = ex : Started.Set() : Exit Do
                                     End Try
                                 Loop
                             End Sub)
        ' Windows Forms needs an STA thread, and a background thread does not keep the test
        ' process alive.
        ui.SetApartmentState(ApartmentState.STA) : ui.IsBackground = True : ui.Start()
        WaitStarted()
    End Sub

    ''' <summary>主画面が表示されるまで待つ</summary>
    Public Sub WaitStarted()
        If Not Started.WaitOne(60000) OrElse Failure IsNot Nothing Then Throw New Exception("EditorMain start", Failure)
    End Sub

    Public Shared Function NewFolder(ini As String) As String
        Dim d As String = Path.Combine(Path.GetTempPath(), "qn_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(d)
        File.WriteAllText(Path.Combine(d, "QuateNex.ini"), ini)
        Return d
    End Function

    Public Sub Ui(a As Action, Optional seconds As Integer = 60)
        ' 前のテストの処理が止まったままなら、入れ子で走らせず失敗にする
        If Pending IsNot Nothing AndAlso Not Pending.AsyncWaitHandle.WaitOne(5000) Then Throw New TimeoutException("UI thread still busy with an earlier test")
        Dim err As Exception = Nothing
        ' BeginInvoke queues the work on the UI thread, and Cleanup runs in the same call after a,
        ' whether or not a threw.
        Dim r As IAsyncResult = Main.BeginInvoke(Sub()
                                                     Try : a() : Catch ex As Exception : err = ex : End Try
                                                     Cleanup()
                                                 End Sub)
        If Not r.AsyncWaitHandle.WaitOne(seconds * 1000) Then
            ' Each Cleanup closes visible forms, which ends a modal loop that a is stuck in. It
            ' tries up to three times, waiting 5 s each time.
            For i = 1 To 3   ' 閉じられないダイアログで止まっている：閉じて失敗にする
                Main.BeginInvoke(New Action(AddressOf Cleanup))
                If r.AsyncWaitHandle.WaitOne(5000) Then Exit For
            Next
            Pending = r
            Throw New TimeoutException("UI action did not finish in " & seconds & " s")
        End If
        ' Exchange takes and clears Failure, so a UI-thread exception is reported only once, and
        ' an exception from a itself takes precedence.
        If err Is Nothing Then err = Interlocked.Exchange(Failure, Nothing)
        ' ExceptionDispatchInfo rethrows with the original stack trace.
        If err IsNot Nothing Then ExceptionDispatchInfo.Capture(err).Throw()
    End Sub

    Private Sub Cleanup()
        For Each t In Timers : t.Stop() : Next
        Timers.Clear()
        ' ToList copies the forms first, because closing them changes Application.OpenForms during
        ' the loop.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f IsNot Main AndAlso f.Visible Then f.Close()
        Next
    End Sub

    Public Function OnForm(Of T As Form)(act As Action(Of T), Optional every As Boolean = False) As System.Windows.Forms.Timer
        Dim tm As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler tm.Tick, Sub()
                                For Each fm As Form In Application.OpenForms
                                    ' Enabled is set before act runs, so a one-shot handler cannot
                                    ' fire again while act shows a modal form. Only the first
                                    ' matching visible form is handled on each tick.
                                    If TypeOf fm Is T AndAlso fm.Visible Then tm.Enabled = every : act(CType(fm, T)) : Return
                                Next
                            End Sub
        Timers.Add(tm) : tm.Start()
        Return tm
    End Function

    ''' <summary>次に表示される Windows Forms 自身のダイアログ（Mono のフォルダ選択・印刷）で before を行い、その AcceptButton を押す</summary>
    Public Sub AcceptDialog(Optional before As Action = Nothing)
        Dim tm As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler tm.Tick, Sub()
                                For Each fm As Form In Application.OpenForms
                                    ' Framework dialogs are recognised by their type coming from
                                    ' the Windows Forms assembly and by having an AcceptButton.
                                    If fm.Visible AndAlso fm.AcceptButton IsNot Nothing AndAlso fm.GetType().Assembly Is GetType(Form).Assembly Then
                                        tm.Stop()
                                        If before IsNot Nothing Then before()
                                        CType(fm.AcceptButton, Button).PerformClick() : Return
                                    End If
                                Next
                            End Sub
        Timers.Add(tm) : tm.Start()
    End Sub

    Public Sub Press(Optional caption As String = "OK")
        OnForm(Of MessageBoxDlg)(Sub(d)
                                     For Each c As Control In d.Controls
                                         ' Buttons are matched by exact text, so the caption must
                                         ' be in the dialog's current language.
                                         If TypeOf c Is Button AndAlso c.Text = caption Then CType(c, Button).PerformClick() : Return
                                     Next
                                 End Sub)
    End Sub

    Public Sub Connect(Optional [on] As Boolean = True)
        ' Button text equal to BTN_CONNECT_TTL(1) is taken as the connected state. Asking for on
        ' while the text differs, or for off while it matches, presses the button once.
        If (Main.btnCANConnect.Text = Main.BTN_CONNECT_TTL(1)) <> [on] Then Main.btnCANConnect.PerformClick()
    End Sub

    Public Function WaitFor(cond As Func(Of Boolean)) As Boolean
        Dim limit As DateTime = DateTime.Now.AddSeconds(10)
        Do Until cond() OrElse DateTime.Now > limit
            ' DoEvents keeps the UI responding, so this must run on the UI thread inside Ui.
            Application.DoEvents() : Thread.Sleep(20)
        Loop
        ' Returns a final check so the caller can assert on it after the 10 s limit.
        Return cond()
    End Function

    Public Sub Unit(cmd As String)
        Dim b() As Byte = Text.Encoding.ASCII.GetBytes(cmd & vbLf)
        ' FileMode.Open does not create the file, so ctl must already exist in Dir.
        Using f As New FileStream(Path.Combine(Dir, "ctl"), FileMode.Open, FileAccess.Write)
            f.Write(b, 0, b.Length)
        End Using
        Thread.Sleep(100)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closing is set first so the UI loop does not reopen the window it is about to close.
        Closing = True
        Try : Main.BeginInvoke(Sub() Main.Close()) : Catch : End Try
        For Each f As String In {"standin.pid", "socat.pid"}
            ' Kills the processes named in the pid files in Dir, ignoring missing files and
            ' processes that are already gone.
            Try : Process.GetProcessById(CInt(File.ReadAllText(Path.Combine(Dir, f)).Trim())).Kill() : Catch : End Try
        Next
    End Sub
End Class

''' <summary>
''' xUnit creates one AppFixture for all tests marked Collection("App") and disposes it after the
''' last of them.
''' </summary>
<CollectionDefinition("App")>
Public Class AppCollection
    Implements ICollectionFixture(Of AppFixture)
End Class
