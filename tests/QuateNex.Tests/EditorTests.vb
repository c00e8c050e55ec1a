Imports System.Reflection
Imports QuateNex

<Collection("App")>
Public Class EditorTests
    Private ReadOnly F As AppFixture
    Private ReadOnly M As EditorMain
    ''' <summary>
    ''' L1 is the line the Input dialog builds for command 66 with the values 100 and -1000, as
    ''' EditLineThroughInputChange shows.
    ''' </summary>
    Private Const L1 As String = "660064FFFC18"
    Private Const L2 As String = "7001F4000000"
    ''' <summary>
    ''' LBL has code 77, which the cut test uses as the label that a branch line points to.
    ''' </summary>
    Private Const LBL As String = "774142434445"

    Public Sub New(fx As AppFixture)
        F = fx
        M = fx.Main
    End Sub

    ' 表示中スクリプトの行を直接置き、選択する
    Private Sub Setup(lines As String(), selStart As Integer, selEnd As Integer)
        ' Every editable line of the displayed ID in the current undo slot is overwritten, and
        ' lines past the given ones are blank. This stops lines left by an earlier test from
        ' leaking into the next one.
        For i = 0 To M.DefineClass.MaxLineNo(M.DispFixedID - 1) - 2
            M.SPDUndo(M.UndoDisp, i) = If(i < lines.Length, lines(i), "000000000000")
        Next
        M.Sel_StartLine = selStart : M.Sel_EndLine = selEnd
    End Sub

    ''' <summary>
    ''' Ln takes a 1-based line number, so Ln(1) is index 0 of the undo slot.
    ''' </summary>
    Private Function Ln(n As Integer) As String
        Return M.SPDUndo(M.UndoDisp, n - 1)
    End Function

    <Fact>
    Public Sub EditLineThroughInputChange()
        F.Ui(Sub()
                 Setup({}, 0, 0)
                 ' The handler is registered before the click that opens the dialog, so it runs on
                 ' the Input form that the step click shows.
                 F.OnForm(Of Input)(Sub(dlg)
                                        ' The combo index is the table row of command 66, so the
                                        ' combo list is expected to follow the table order.
                                        dlg.DataBox2.SelectedIndex = M.DefineClass.ParamForm_Find(M.DispFixedID, 0, &H66)
                                        dlg.DataBox3_1.Text = "100" : dlg.DataBox4_1.Text = "-1000"
                                        dlg.btnCange.PerformClick()
                                    End Sub)
                 M.ScriptStep_Click(M.StepPanel(1), Nothing)
                 ' The click was on StepPanel(1), so the edited line is gStepNo + 1 and its value
                 ' labels show the typed numbers.
                 Assert.Equal(L1, Ln(M.gStepNo + 1))
                 Assert.Equal("100", M.StepLabel(1)(2).Text)
                 Assert.Equal("-1000", M.StepLabel(1)(3).Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub UndoAndRedoStepThroughChanges()
        F.Ui(Sub()
                 Setup({L1, L2}, 1, 1)
                 ' The OK answer is queued before the menu click so that the confirmation box it
                 ' raises is accepted.
                 F.Press(Global.QuateNex.My.MyProject.Forms.MessageBoxDlg.BTN_TTL_OK)
                 M.削除DToolStripMenuItem.PerformClick()      ' クリア
                 Assert.Equal("000000000000", Ln(1))
                 ' Undo brings back L1 and redo clears it again, so both steps are checked against
                 ' the same line.
                 M.直前に戻すZToolStripMenuItem.PerformClick()
                 Assert.Equal(L1, Ln(1))
                 M.やり直しToolStripMenuItem.PerformClick()
                 Assert.Equal("000000000000", Ln(1))
             End Sub)
    End Sub

    <Fact>
    Public Sub CopyThenPasteOverwritesFromSelection()
        F.Ui(Sub()
                 Setup({L1, L2}, 1, 2)
                 M.コピーTToolStripMenuItem.PerformClick()
                 M.Sel_StartLine = 5 : M.Sel_EndLine = 5
                 F.Press(Global.QuateNex.My.MyProject.Forms.MessageBoxDlg.BTN_TTL_OK)
                 M.貼り付けPToolStripMenuItem.PerformClick()
                 Assert.Equal(L1, Ln(5))
                 Assert.Equal(L2, Ln(6))
                 Assert.Equal(L1, Ln(1))
             End Sub)
    End Sub

    <Fact>
    Public Sub InsertBlankLineShiftsDown()
        F.Ui(Sub()
                 Setup({L1, L2}, 2, 2)
                 M.Cpy_Count = 0
                 F.Press(Global.QuateNex.My.MyProject.Forms.MessageBoxDlg.BTN_TTL_OK)
                 M.挿入ToolStripMenuItem.PerformClick()
                 Assert.Equal(L1, Ln(1))
                 Assert.Equal("000000000000", Ln(2))
                 Assert.Equal(L2, Ln(3))
             End Sub)
    End Sub

    <Fact>
    Public Sub CutShiftsUpAndKeepsBranchOnItsLabel()
        F.Ui(Sub()
                 ' 3 行目にラベル、5 行目にその行(03)への分岐
                 Setup({L1, L2, LBL, "000000000000", "7001F4030000"}, 1, 1)
                 F.Press(Global.QuateNex.My.MyProject.Forms.MessageBoxDlg.BTN_TTL_OK)
                 M.切り取りCToolStripMenuItem.PerformClick()
                 Assert.Equal(L2, Ln(1))
                 Assert.Equal(LBL, Ln(2))
                 Assert.Equal("7001F4020000", Ln(4))
                 ' The cut line is kept in ClipBoard(0), so it can be pasted later.
                 Assert.Equal(L1, M.ClipBoard(0))
             End Sub)
    End Sub

    <Fact>
    Public Sub CancelledClearLeavesLines()
        F.Ui(Sub()
                 Setup({L1, L2}, 1, 2)
                 ' With Cancel queued, the clear must not touch either selected line.
                 F.Press(Global.QuateNex.My.MyProject.Forms.MessageBoxDlg.BTN_TTL_CANCEL)
                 M.削除DToolStripMenuItem.PerformClick()
                 Assert.Equal(L1, Ln(1))
                 Assert.Equal(L2, Ln(2))
             End Sub)
    End Sub

    <Fact>
    Public Sub SaveNewAndReopenGivesSameLines()
        F.Ui(Sub()
                 Dim fn = Path.GetTempFileName()
                 Setup({L1, L2, LBL}, 0, 0)
                 Assert.Equal(0, M.ScriptFileWrite(M.DispFixedID, CInt(M.nudScriptNo.Value), fn))
                 F.Press(Global.QuateNex.My.MyProject.Forms.MessageBoxDlg.BTN_TTL_OK)
                 M.新規作成NToolStripMenuItem.PerformClick()
                 Assert.Equal("000000000000", Ln(1))
                 Assert.Equal(0, M.ScriptFileRead(M.DispFixedID, CInt(M.nudScriptNo.Value), fn))
                 Assert.Equal(L1, Ln(1))
                 Assert.Equal(L2, Ln(2))
                 Assert.Equal(LBL, Ln(3))
             End Sub)
    End Sub

    <Fact>
    Public Sub MalformedFileIsRefused()
        F.Ui(Sub()
                 Dim fn = Path.GetTempFileName()
                 ' 300 lines whose code "ZZ" is not hex make the file unreadable.
                 File.WriteAllLines(fn, Enumerable.Repeat("ZZ0000000000", 300))
                 Setup({L1}, 0, 0)
                 M.StatusDisplayClear()
                 Assert.NotEqual(0, M.ScriptFileRead(M.DispFixedID, CInt(M.nudScriptNo.Value), fn))
                 Assert.Equal(L1, Ln(1))
                 Assert.NotEqual("", M.tssCANStatus.Text)
             End Sub)
    End Sub
    <Fact>
    Public Sub MouseSelectedLinesAreCopied()
        F.Ui(Sub()
                 Setup({L1, L2, LBL, L1}, 0, 0)
                 M.gStepNo = 1 : M.ProgramDisplay(M.DispFixedID, CInt(M.nudScriptNo.Value), 1, M.DefineClass.DispLines, M.StepProgramData, 0)
                 ' 2 行目で押し、4 行目までドラッグして離す
                 M.Panel1_MouseDown(M.StepLabel(1)(1), New MouseEventArgs(MouseButtons.Left, 1, 3, 3, 0))
                 Cursor.Position = M.StepLabel(3)(1).PointToScreen(New System.Drawing.Point(3, 3))
                 M.Panel1_MouseMove(M.StepLabel(1)(1), New MouseEventArgs(MouseButtons.Left, 0, 3, 63, 0))
                 M.Panel1_MouseUp(M.StepLabel(1)(1), New MouseEventArgs(MouseButtons.Left, 0, 3, 63, 0))
                 Assert.Equal(M.BK_SELECT_COLOR, M.StepLabel(2)(1).BackColor)
                 Assert.NotEqual(M.BK_SELECT_COLOR, M.StepLabel(0)(1).BackColor)
                 M.コピーTToolStripMenuItem.PerformClick()
                 Assert.Equal(3, M.Cpy_Count)
                 Assert.Equal({L2, LBL, L1}, M.ClipBoard.Take(3).ToArray())
             End Sub)
    End Sub

    <Fact>
    Public Sub TwoLinesEnteredOneAfterTheOther()
        F.Ui(Sub()
                 Setup({}, 0, 0)
                 ' The loop runs twice so that it checks the dialog opens again for the next row
                 ' after the first one closed; row r edits line gStepNo + r.
                 For row = 0 To 1     ' 閉じた後も次の行でダイアログが開く
                     F.OnForm(Of Input)(Sub(dlg)
                                            dlg.DataBox2.SelectedIndex = M.DefineClass.ParamForm_Find(M.DispFixedID, 0, &H66)
                                            dlg.DataBox3_1.Text = "100" : dlg.DataBox4_1.Text = "-1000"
                                            dlg.btnCange.PerformClick()
                                        End Sub)
                     M.ScriptStep_Click(M.StepPanel(row), Nothing)
                     Assert.Equal(L1, Ln(M.gStepNo + row))
                 Next
             End Sub)
    End Sub

    <Fact>
    Public Sub DeleteInDialogRemovesFilledLine()
        F.Ui(Sub()
                 Setup({L1, L2}, 0, 0)
                 M.gStepNo = 1
                 F.OnForm(Of Input)(Sub(dlg)
                                        ' OK is queued inside the dialog handler, so it answers
                                        ' the confirmation raised by the delete button.
                                        F.Press(Global.QuateNex.My.MyProject.Forms.MessageBoxDlg.BTN_TTL_OK)
                                        dlg.btnDelete.PerformClick()
                                    End Sub)
                 M.ScriptStep_Click(M.StepPanel(0), Nothing)
                 Assert.Equal(L2, Ln(1))
             End Sub)
    End Sub

    <Fact>
    Public Sub EmptyWaitTimeNamesItsField()
        F.Ui(Sub()
                 Dim msg As String = Nothing
                 Setup({}, 0, 0)
                 F.OnForm(Of Input)(Sub(dlg)
                                        ' Command 79 is chosen with its first field left empty so
                                        ' that the dialog refuses the line.
                                        dlg.DataBox2.SelectedIndex = M.DefineClass.ParamForm_Find(M.DispFixedID, 0, &H79)
                                        dlg.DataBox3_1.Text = ""
                                        ' A nested handler keeps the error box's text and closes
                                        ' it. The Input dialog is then closed by hand because a
                                        ' refused entry leaves it open.
                                        F.OnForm(Of MessageBoxDlg)(Sub(b)
                                                                       msg = b.Message.Text
                                                                       b.Close()
                                                                   End Sub)
                                        dlg.btnCange.PerformClick()
                                        dlg.Close()
                                    End Sub)
                 M.ScriptStep_Click(M.StepPanel(0), Nothing)
                 Assert.Equal("パラメータ 1 に数値が入力されていません。", msg)
             End Sub)
    End Sub

    <Fact>
    Public Sub RightClickOnCellOpensEditMenu()
        F.Ui(Sub()
                 Dim opened As Boolean = False
                 ' The handler records that the menu was about to open and cancels it, so no real
                 ' menu stays on screen.
                 Dim h As System.ComponentModel.CancelEventHandler = Sub(o, ev)
                                                                         opened = True : ev.Cancel = True
                                                                     End Sub
                 AddHandler M.cmsEdit.Opening, h
                 ' セルを右クリック（ボタンを押して離す）
                 Dim wp = GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance)
                 For Each msg In {&H204, &H205}
                     ' &H204 and &H205 are WM_RBUTTONDOWN and WM_RBUTTONUP. The down message
                     ' carries MK_RBUTTON (2), and &H50005 packs x = 5 in the low word and y = 5
                     ' in the high word.
                     wp.Invoke(M.StepLabel(0)(2), New Object() {Message.Create(M.StepLabel(0)(2).Handle, msg, New IntPtr(If(msg = &H204, 2, 0)), New IntPtr(&H50005))})
                 Next
                 RemoveHandler M.cmsEdit.Opening, h
                 Assert.True(opened)
             End Sub)
    End Sub

    <Fact>
    Public Sub PrintRangeUsesTypedLines()
        F.Ui(Sub()
                 ' 2 回続けて範囲を打ち込み OK（Mono では打ち込んだ文字がまだ Value に入っていないことがある）
                 For Each r In {({6, 6}), ({2, 5})}
                     F.OnForm(Of ScriptPrintRangeDlg)(Sub(d)
                                                          d.rbtRange.Checked = True
                                                          d.nudStart.Controls.OfType(Of TextBox).First().Text = r(0).ToString
                                                          d.nudEnd.Controls.OfType(Of TextBox).First().Text = r(1).ToString
                                                          d.btnOK.PerformClick()
                                                      End Sub)
                     M.tsmiScriptPRange.PerformClick()
                     ' The range the main form keeps must equal the typed numbers on both passes.
                     Assert.Equal(r, {M.Print_StartLine, M.Print_EndLine})
                 Next
                 ' 複数行を選んで開くと、その範囲が出る（前に開いたときの範囲に引きずられない）
                 Dim sel() As Integer = {M.Sel_StartLine, M.Sel_EndLine}
                 For Each r In {({10, 20}), ({2, 5})}
                     M.Sel_StartLine = r(0) : M.Sel_EndLine = r(1)
                     Dim shown() As Integer = Nothing
                     F.OnForm(Of ScriptPrintRangeDlg)(Sub(d)
                                                          ' The values are read as the dialog opens, before
                                                          ' OK, to check that it starts from the selected
                                                          ' lines.
                                                          shown = {CInt(d.nudStart.Value), CInt(d.nudEnd.Value)}
                                                          d.btnOK.PerformClick()
                                                      End Sub)
                     M.tsmiScriptPRange.PerformClick()
                     Assert.Equal(r, shown)
                 Next
                 M.Sel_StartLine = sel(0) : M.Sel_EndLine = sel(1)
             End Sub)
    End Sub
End Class
