Imports QuateNex

''' <summary>
''' ポイント: 書き込み→読み戻し、ポイントGO/NEXT、一括読み取り→フォルダ保存→ファイル変更→フォルダから開く→一括書き込み（スタンドインのユニット 1, 3 相手）
''' </summary>
<Collection("App")>
Public Class PointsTests
    Private ReadOnly F As AppFixture
    Private ReadOnly M As EditorMain

    Public Sub New(fx As AppFixture)
        F = fx
        M = fx.Main
    End Sub

    Private Sub Connect()
        F.Connect()
        ' The fixture's connection must report unit 1 as the first connected ID.
        Assert.Equal(1, M.ConnectedID(0))
    End Sub

    ''' <summary>
    ''' Messages are pumped while waiting, so work the batch dialog does on the UI thread can go on;
    ''' a plain Sleep would freeze it.
    ''' </summary>
    Private Sub Wait(ms As Integer)
        Dim t = DateTime.Now.AddMilliseconds(ms)
        Do While DateTime.Now < t : Application.DoEvents() : Threading.Thread.Sleep(10) : Loop
    End Sub

    <Fact>
    Public Sub PointsWrittenReadBackEqualAndFileOpensAgain()
        F.Ui(Sub()
                 Connect()
                 For p = 1 To 5
                     ' Points 1 to 5 get positions -2500, -1500, -500, 500, 1500 and second values
                     ' 101 to 105, so negative and positive positions are both sent.
                     M.PointData(0, p - 1, 0) = p * 1000 - 3500 : M.PointData(0, p - 1, 1) = 100 + p
                 Next
                 Assert.Equal(0, M.AllPointWrite(1))
                 ' Both values are zeroed before the read, so the read must fill them from the
                 ' unit.
                 For p = 1 To 5 : M.PointData(0, p - 1, 0) = 0 : M.PointData(0, p - 1, 1) = 0 : Next
                 Assert.Equal(0, M.AllPointRead(1))
                 Dim file = Path.GetTempFileName()
                 M.PointFileWrite(1, file)
                 ' Only positions are cleared before reading the file, and both columns are then
                 ' checked.
                 For p = 1 To 5 : M.PointData(0, p - 1, 0) = 0 : Next
                 Assert.Equal(0, M.PointFileRead(1, file))
                 For p = 1 To 5
                     Assert.Equal(p * 1000 - 3500, M.PointData(0, p - 1, 0))
                     Assert.Equal(100 + p, M.PointData(0, p - 1, 1))
                 Next
             End Sub)
    End Sub



    ''' <summary>フォルダ選択（Mono の FolderBrowserDialog のフォーム）に dir を入れて OK を押す</summary>
    Private Sub ChooseFolder(b As FileBatDlg, dir As String)
        ' The path is set, then the folder dialog is accepted through the fixture.
        F.AcceptDialog(Sub() b.FolderBrowserDialog1.SelectedPath = dir)
    End Sub

    <Fact>
    Public Sub BatchReadSaveChangeOpenWriteLeavesUnitsEqualToTheFiles()
        F.Ui(Sub()
                 Connect()
                 M.MotorOnOff(1, 0) : M.MotorOnOff(3, 0)   ' モータが止まっていないと一括読み込みは黙って始まらない
                 ' Points 1 to 3 get positions 40, 80, 120 and a second value of 7.
                 For p = 1 To 3 : M.PointData(0, p - 1, 0) = 40 * p : M.PointData(0, p - 1, 1) = 7 : Next
                 Assert.Equal(0, M.AllPointWrite(1))
                 For p = 1 To 3 : M.PointData(0, p - 1, 0) = 0 : Next
                 Dim b = Global.QuateNex.My.MyProject.Forms.FileBatDlg
                 Dim ok = Global.QuateNex.My.MyProject.Forms.MessageBoxDlg.BTN_TTL_OK
                 b.Show()
                 ' The first read, with no unit ticked, must be refused with the select-first
                 ' warning.
                 Dim shown As String = Nothing   ' ユニット未選択は拒否
                 F.OnForm(Of MessageBoxDlg)(Sub(m)
                                                shown = m.msg : m.Close()
                                            End Sub)
                 b.btnBatRead.PerformClick()
                 Assert.Equal(M.WRN_MSG_SEL_BEFORE, shown)
                 b.cbxID1.Checked = True : b.cbxID3.Checked = True
                 M.cbxContRead.Checked = True
                 F.Press(ok)
                 b.btnBatRead.PerformClick()
                 ' The close button stays disabled while a batch runs, so polling it waits for the
                 ' batch to end.
                 Do While b.btnClose.Enabled = False : Wait(50) : Loop
                 Assert.Equal(80, M.PointData(0, 1, 0))
                 Assert.Equal(b.COMPLETE_COLOR, b.cbxPoint3.BackColor)
                 ' フォルダへ保存：ユニットごとの ID<n>_SNo.* にスクリプト・設定・ポイント
                 Dim dir = AppFixture.NewFolder("")
                 ChooseFolder(b, dir) : F.Press(ok)
                 b.保存SToolStripMenuItem.PerformClick()
                 Do While b.btnClose.Enabled = False : Wait(50) : Loop
                 For Each id In {1, 3}
                     ' Single requires exactly one folder per unit, so a missing or duplicated
                     ' folder fails here.
                     Dim unitDir = Directory.GetDirectories(dir, "ID" & id & "_SNo.*").Single()
                     For Each kind In {"_BaseParam", "_MotorParam", "_Sc1", "_PointData"}
                         Assert.True(File.Exists(Path.Combine(unitDir, "ID" & id & kind)), "ID" & id & kind)
                     Next
                 Next
                 ' ファイルを 1 つ変えてフォルダから開き、一括書き込み：変えたポイントがユニットに入る
                 Dim pointFile = Path.Combine(Directory.GetDirectories(dir, "ID1_SNo.*").Single(), "ID1_PointData")
                 Dim lines = File.ReadAllLines(pointFile)
                 ' The second line of the file is point 2; its position becomes -123 and its
                 ' second value stays 7.
                 lines(1) = "-123,7"
                 File.WriteAllLines(pointFile, lines)
                 M.PointData(0, 1, 0) = 0
                 ChooseFolder(b, dir) : F.Press(ok)
                 b.開くOToolStripMenuItem.PerformClick()
                 Do While b.btnClose.Enabled = False : Wait(50) : Loop
                 Assert.Equal(-123, M.PointData(0, 1, 0))
                 ' The password and OK answers are queued before the batch write, which asks for
                 ' both.
                 F.OnForm(Of Password)(Sub(p) p.OK_Button.PerformClick())   ' 設定パスワード（未設定＝空欄）
                 F.Press(ok)
                 b.btnBatWrite.PerformClick()
                 Do While b.btnClose.Enabled = False : Wait(50) : Loop
                 F.Press(ok)   ' 再起動の案内
                 b.btnClose.PerformClick()
                 Assert.False(b.Visible)
                 ' Point 2 is zeroed and read back from unit 1, to prove the file's -123 reached
                 ' the unit.
                 M.PointData(0, 1, 0) = 0
                 Assert.Equal(0, M.AllPointRead(1))
                 Assert.Equal(-123, M.PointData(0, 1, 0))
             End Sub, 180)
    End Sub
    <Fact>
    Public Sub PointGoMovesToThePointNextToTheFollowingOneAndReleaseEndsTheForcedStop()
        F.Ui(Sub()
                 Connect()
                 ' Only points 2 and 3 are set: GO to point 2 must reach 1500, and NEXT must step
                 ' to point 3 at -700.
                 M.PointData(0, 1, 0) = 1500 : M.PointData(0, 1, 1) = 20000
                 M.PointData(0, 2, 0) = -700 : M.PointData(0, 2, 1) = 20000
                 Assert.Equal(0, M.AllPointWrite(1))
                 Dim d = Global.QuateNex.My.MyProject.Forms.PointDataDlg
                 d.Show()
                 Dim shown As String = Nothing   ' ユニット未選択は拒否
                 F.OnForm(Of MessageBoxDlg)(Sub(m)
                                                shown = m.msg : m.Close()
                                            End Sub)
                 d.btnPointGo.PerformClick()
                 Assert.Equal(M.CNF_MSG_NOT_SELECTED_ID, shown)
                 ' Unit 1 is selected only for this test and cleared at the end, so later tests
                 ' start with no unit selected.
                 d.SelIDf(0) = 1
                 d.ckbPCExecute.Checked = False
                 d.nudPtNo.Value = 2
                 F.Press(Global.QuateNex.My.MyProject.Forms.MessageBoxDlg.BTN_TTL_OK)   ' モータ OFF なら ON の確認
                 d.btnPointGo.PerformClick()
                 ' After a fixed pause for the move, NowPosDisp(1) refreshes NPosTbl(0) with the
                 ' unit's position.
                 Threading.Thread.Sleep(800)
                 M.NowPosDisp(1)
                 Assert.Equal(1500, M.NPosTbl(0))
                 d.btnNext.PerformClick()
                 Threading.Thread.Sleep(800)
                 M.NowPosDisp(1)
                 Assert.Equal(3, CInt(d.nudPtNo.Value))
                 Assert.Equal(-700, M.NPosTbl(0))
                 M.btnAStop_Click(M.btnAStop, EventArgs.Empty)
                 ' The release button of this window must also end the forced stop set from the
                 ' main form, as the main button's colour shows.
                 d.btnAllReset.PerformClick()   ' 強制停止解除（点データ画面）
                 Assert.Equal(M.NORMAL_ASTOP_BCOLOR, M.btnAStop.BackColor)
                 d.SelIDf(0) = 0
                 d.Close()
             End Sub)
    End Sub

    ''' <summary>点データ画面を開く（ソフトリミットを広げる）</summary>
    Private Function OpenPointWindow() As PointDataDlg
        Connect()
        ' The limits are widened to plus and minus 8000000 after the read, so the test values are
        ' not refused by the soft limit.
        Assert.Equal(0, M.ConfigRead(1, 1))   ' 画面を開くときと同じくユニットの設定を読む
        M.CommonClass.SEED(0).MSet.CwLmt = 8000000 : M.CommonClass.SEED(0).MSet.CcwLmt = -8000000
        Dim d = Global.QuateNex.My.MyProject.Forms.PointDataDlg
        d.Show()
        Return d
    End Function

    <Fact>
    Public Sub ValueTypedInTheGridIsStoredAsPointData()
        F.Ui(Sub()
                 M.PointData(0, 0, 0) = 0
                 Dim g = OpenPointWindow().dgvPData(0)
                 ' Moving the current cell to the next row commits the typed text before the
                 ' window closes.
                 g.CurrentCell = g.Item(1, 0)
                 g.BeginEdit(True)
                 g.EditingControl.Text = "1000"
                 g.CurrentCell = g.Item(1, 1)
                 g.FindForm().Close()
                 Assert.Equal(1000, M.PointData(0, 0, 0))
             End Sub)
    End Sub

    <Fact>
    Public Sub RefilledGridHoldsOneRowPerPoint()
        F.Ui(Sub()
                 Dim d = OpenPointWindow()
                 M.PointData(0, 1, 0) = -2000
                 d.OneIDPointDisp(1)   ' ファイルから開いた後と同じ表示し直し
                 ' The grid must have exactly MaxPoint rows after refilling, with point 2 in row
                 ' 1.
                 Assert.Equal(M.DefineClass.MaxPoint, d.dgvPData(0).Rows.Count)
                 Assert.Equal("-2000", d.dgvPData(0).Item(1, 1).Value)
                 d.Close()
             End Sub)
    End Sub

    ' 連続ポイントGO（起動オプション /contpgo で ContinuousPointGO）：開始 1・終了 3 で、ユニットはポイント 1, 2, 3 と動く
    <Fact>
    Public Sub ContinuousPointGoMovesThroughThePoints()
        F.Ui(Sub()
                 Connect()
                 ' Points 1 to 3 get positions 500, 1500 and -700, so passing point 2 shows as the
                 ' highest position.
                 For p = 1 To 3 : M.PointData(0, p - 1, 0) = {500, 1500, -700}(p - 1) : M.PointData(0, p - 1, 1) = 20000 : Next
                 Assert.Equal(0, M.AllPointWrite(1))
                 M.ContinuousPointGO = True
                 Dim d = Global.QuateNex.My.MyProject.Forms.PointDataDlg
                 d.Show()
                 d.SelIDf(0) = 1 : d.ckbPCExecute.Checked = False
                 d.btnEnd.PerformClick()
                 ' ValidateChildren commits the typed 3s; the start is then retyped as 1 without
                 ' validating, to check that the shown number is used.
                 TypeIn(d.nudPtNo, "3") : TypeIn(d.nudEndPtNo, "3") : d.ValidateChildren()   ' 打ち込んで Tab
                 TypeIn(d.nudPtNo, "1")   ' 開始を打ち直す：表示中の数が使われる
                 F.Press(Global.QuateNex.My.MyProject.Forms.MessageBoxDlg.BTN_TTL_OK)   ' モータ OFF なら ON の確認
                 ' highest only starts tracking once the position reaches 500 (point 1), so
                 ' positions before the run are ignored.
                 Dim highest As Integer = Integer.MinValue   ' ポイント 1 に着いてからの最高位置
                 F.OnForm(Of PointDataDlg)(Sub(x)   ' 連続ポイントGO のタイマーの間に現在位置を見る
                                               M.NowPosDisp(1)
                                               ' With every:=True this handler runs on each timer
                                               ' tick, not just once.
                                               If M.NPosTbl(0) = 500 OrElse highest > Integer.MinValue Then highest = Math.Max(highest, M.NPosTbl(0))
                                           End Sub, every:=True)
                 d.btnPointGo.PerformClick()
                 ' After point 1, a highest value of 1500 before settling at -700 shows that the
                 ' unit went through point 2.
                 Assert.True(F.WaitFor(Function() highest > Integer.MinValue AndAlso M.NPosTbl(0) = -700))
                 Assert.Equal(1500, highest)   ' ポイント 2 を通った
                 d.SelIDf(0) = 0
                 d.Close()
                 M.ContinuousPointGO = False
             End Sub)
    End Sub

    ''' <summary>数値ボックスに打ち込む（中の TextBox に文字を入れる）</summary>
    Private Shared Sub TypeIn(n As NumericUpDown, text As String)
        ' Single requires the NumericUpDown to hold exactly one TextBox.
        n.Controls.OfType(Of TextBox)().Single().Text = text
    End Sub

    ' 受け付けない値（入力可能な範囲を越える）は表から消えて記憶値に戻り、ポイント・オフセットは記憶値から計算する
    <Fact>
    Public Sub RefusedValueGoesBackToTheStoredOneAndOffsetStartsFromIt()
        F.Ui(Sub()
                 M.PointData(0, 0, 0) = 600
                 Dim d = OpenPointWindow(), g = d.dgvPData(0)
                 d.OneIDPointDisp(1)
                 ' The warning for the refused value is answered with OK beforehand, so the edit
                 ' can finish.
                 F.OnForm(Of WarningDlg)(Sub(w) w.OK_Button.PerformClick())
                 g.CurrentCell = g.Item(1, 0)
                 g.BeginEdit(True)
                 ' 3000000 is refused, so the cell must show the stored 600 again.
                 g.EditingControl.Text = "3000000"
                 g.CurrentCell = g.Item(1, 1)
                 Assert.True(F.WaitFor(Function() CStr(g.Item(1, 0).FormattedValue) = "600"), CStr(g.Item(1, 0).FormattedValue))
                 F.OnForm(Of PointRangeDlg)(Sub(r)
                                                ' The offset of -60000 is applied to point 1 only,
                                                ' starting from the stored 600: 600 - 60000 =
                                                ' -59400.
                                                r.nudStart.Value = 1 : r.nudEnd.Value = 1 : r.nudOffset.Value = -60000
                                                r.OK_Button.PerformClick()
                                            End Sub)
                 ' 表の右クリック（WM_CONTEXTMENU）と同じく、メニューの SourceControl を表にする
                 GetType(ContextMenuStrip).GetMethod("SetSourceControl", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(d.cmsPDtEdit, {g})
                 d.ポイントオフセットOToolStripMenuItem.PerformClick()
                 Assert.Equal(-59400, M.PointData(0, 0, 0))
                 d.Close()
             End Sub)
    End Sub

    ' 別のユニットの表のセルに入ると、そのセルが現在のセルのままキー入力を受ける（Mono はパネルを作り直して先頭のセルに戻す）
    <Fact>
    Public Sub CellEnteredInAnotherUnitsGridKeepsTheCellAndTheKeys()
        F.Ui(Sub()
                 Dim d = OpenPointWindow(), g = d.dgvPData(2)
                 ' Focus starts in unit 1's grid, then the current cell is set in another unit's
                 ' grid at row 2, column 1, and must stay there with focus.
                 d.dgvPData(0).Focus()
                 g.CurrentCell = g.Item(1, 2)
                 Assert.True(F.WaitFor(Function() g.Focused AndAlso g.CurrentCell.RowIndex = 2 AndAlso g.CurrentCell.ColumnIndex = 1))
                 d.Close()
             End Sub)
    End Sub

    ' 1 点の画面（/contpgo 無し）でも 強制停止・強制停止解除・一括書き込み・一括読み込み は重ならず、どこを押してもそのボタン
    <Fact>
    Public Sub OperationButtonsLieApartInTheSinglePointLayout()
        F.Ui(Sub()
                 Dim d = OpenPointWindow()
                 For Each b In {d.btnAllStop, d.btnAllReset, d.btnAllWrite, d.btnAllRead}
                     ' Each button is probed 8 pixels from its left edge, at its middle and 8
                     ' pixels from its right edge, at half height; the hit must be that button
                     ' itself.
                     For Each x In {8, b.Width \ 2, b.Width - 8}
                         Assert.Same(b, d.pnlOperation.GetChildAtPoint(New Drawing.Point(b.Left + x, b.Top + b.Height \ 2)))
                     Next
                 Next
                 d.Close()
             End Sub)
    End Sub

    ' 閉じる時（Mono はフォームの全コントロールを検証する）に JOG 速度の警告を出さない
    <Fact>
    Public Sub ClosingWindowsRaisesNoSpeedWarning()
        F.Ui(Sub()
                 Connect()
                 Dim shown As New List(Of String)
                 ' Every message box raised while the windows close is recorded, and the list must
                 ' stay empty.
                 F.OnForm(Of MessageBoxDlg)(Sub(m)
                                                shown.Add(m.msg) : m.Close()
                                            End Sub, every:=True)
                 Dim d = Global.QuateNex.My.MyProject.Forms.PointDataDlg
                 d.Show()
                 d.Close()
                 ' Validating the main form's controls mirrors what happens when it closes, and
                 ' must raise no JOG speed warning.
                 M.ValidateChildren()
                 Assert.Empty(shown)
             End Sub)
    End Sub
End Class
