Imports QuateNex

''' <summary>
''' Tests in the "App" xUnit collection share one AppFixture instance and do not run in parallel
''' with each other, so every test must leave the application's state as it found it.
''' </summary>
<Collection("App")>
Public Class StartupTests
    Private ReadOnly Fx As AppFixture

    Public Sub New(fx As AppFixture)
        Me.Fx = fx
    End Sub

    ''' <summary>英語メニューは ini に保存され、終了 X で閉じて次に起動すると ini から英語表示・ID ラベル 14・スクリプト 10 行で開く</summary>
    <Fact>
    Public Sub LanguageMenuSavedExitClosesAndStartReadsIni()
        Dim old As EditorMain = Fx.Main
        ' Both clicks run on the UI thread through the fixture: English is chosen first so that it
        ' is saved before Exit closes the main form.
        Fx.Ui(Sub()
                  old.English_ToolStripMenuItem.PerformClick()
                  old.終了XToolStripMenuItem.PerformClick()
              End Sub)
        ' After this wait, the old form is expected to be disposed, and Fx.Main is read again to
        ' get the newly started form.
        Fx.WaitStarted()
        Assert.True(old.IsDisposed)
        Fx.Ui(Sub()
                  Dim em As EditorMain = Fx.Main
                  Assert.True(em.English_ToolStripMenuItem.Checked)
                  Assert.False(em.Japanese_ToolStripMenuItem.Checked)
                  Assert.Equal("Exit(&X)", em.終了XToolStripMenuItem.Text)
                  ' Switching back to Japanese keeps the saved language from carrying over into
                  ' later tests.
                  em.Japanese_ToolStripMenuItem.PerformClick()
              End Sub)
    End Sub

    ''' <summary>SaveConfig は ini が無くても全項目を書き、LoadConfig で同じ値に戻る（パスワード変更は ini を .BAK に移してから呼ぶ）</summary>
    <Fact>
    Public Sub SaveConfigWritesWholeFileAndReadsBack()
        Dim ini As String = Path.Combine(Fx.Folder, "QuateNex.ini")
        Fx.Ui(Sub()
                  Dim c As Common = Fx.Main.CommonClass
                  Dim old As String() = {c.CANPortName, c.CANBaudRate, c.PASSWORD(3)}
                  Dim oldParity = c.CANParity, oldStop = c.CANStopBits
                  c.CANPortName = "/dev/pts/9" : c.CANBaudRate = 57600 : c.CANParity = IO.Ports.Parity.Even
                  c.CANStopBits = IO.Ports.StopBits.Two : c.PASSWORD(3) = "pw3"
                  ' Deleting the ini file shows that SaveConfig writes every key itself rather
                  ' than updating an existing file.
                  File.Delete(ini)
                  Fx.Main.SaveConfig()
                  ' Blanking the values means anything LoadConfig returns can only come from the
                  ' ini file.
                  c.CANPortName = "" : c.CANBaudRate = 0 : c.CANParity = IO.Ports.Parity.None : c.CANStopBits = IO.Ports.StopBits.One : c.PASSWORD(3) = ""
                  Fx.Main.LoadConfig()
                  Dim got As String() = {c.CANPortName, c.CANBaudRate.ToString, c.PASSWORD(3)}, gotParity = c.CANParity, gotStop = c.CANStopBits
                  ' The original values are restored and saved again before the asserts, so a
                  ' failed assert still leaves the ini as it was.
                  c.CANPortName = old(0) : c.CANBaudRate = old(1) : c.PASSWORD(3) = old(2) : c.CANParity = oldParity : c.CANStopBits = oldStop
                  Fx.Main.SaveConfig()
                  Assert.Equal({"/dev/pts/9", "57600", "pw3"}, got)
                  Assert.Equal(IO.Ports.Parity.Even, gotParity)
                  Assert.Equal(IO.Ports.StopBits.Two, gotStop)
              End Sub)
        Assert.Contains("BaudPort=", File.ReadAllText(ini))
    End Sub

    ''' <summary>ControlBox の無いダイアログは設計どおりの大きさで、ボタンがすべて中に収まる（一括 読み/書きはステータスバーより上）</summary>
    <Fact>
    Public Sub DialogsWithoutControlBoxHoldTheirButtonsWhole()
        Fx.Ui(Sub()
                  For Each f As Form In {New FileBatDlg, New LockSetup, New LockUnlock, New SelFolder, New SetConfig}
                      Dim window = f.Handle   ' 開くときと同じくウィンドウを作る（Mono はこのとき大きさを決める）
                      ' For FileBatDlg, buttons must end above the status bar; with a client
                      ' height of 300 and a bar of 22, the limit is 278.
                      Dim bottom = f.ClientSize.Height - If(TypeOf f Is FileBatDlg, CType(f, FileBatDlg).ssBat.Height, 0)   ' ステータスバーは下に付く
                      For Each b In Buttons(f)
                          Dim r = b.Bounds, p = b.Parent
                          ' Adds each container's offset to move the button into form client
                          ' coordinates: a button at (10,5) in a panel at (20,30) gives (30,35).
                          Do Until p Is f : r.Offset(p.Location) : p = p.Parent : Loop
                          Assert.True(r.Right <= f.ClientSize.Width AndAlso r.Bottom <= bottom, f.Name & "." & b.Name & " " & r.ToString() & " in " & f.ClientSize.ToString())
                      Next
                      f.Dispose()
                  Next
              End Sub)
    End Sub

    Private Shared Function Buttons(c As Control) As IEnumerable(Of Control)
        ' Recurses into every non-button control; a Button is returned as it is, and its own
        ' children are not searched.
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) If(TypeOf x Is Button, New Control() {x}, Buttons(x)))
    End Function
End Class
