Imports System.Threading
Imports QuateNex

''' <summary>
''' 主画面を専用の UI スレッドで起動する（既定インスタンスはスレッド毎なので、操作は全てこのスレッドで行う）
''' </summary>
Public Class EditorFixture
    Implements IDisposable
    Public Main As EditorMain
    Private Failure As Exception

    Public Sub New()
        Dim ready As New ManualResetEvent(False)
        Dim ui As New Thread(Sub()
                                 Try
                                     AddHandler Application.ThreadException, Sub(o, ev) If Failure Is Nothing Then Failure = ev.Exception
                                     Main = Global.QuateNex.My.MyProject.Forms.EditorMain
                                     AddHandler Main.Shown, Sub() ready.Set()
                                     Application.Run(Main)
                                 Catch ex As Exception
                                     Failure = ex
                                     ready.Set()
                                 End Try
                             End Sub)
        ui.SetApartmentState(ApartmentState.STA)
        ui.IsBackground = True
        ui.Start()
        ready.WaitOne(60000)
        If Failure IsNot Nothing Then Throw New Exception("EditorMain start", Failure)
    End Sub

    Public Sub Ui(a As Action)
        Main.Invoke(a)
    End Sub

    ''' <summary>次に開くメッセージボックスのボタン（caption）をタイマーで押す</summary>
    Public Sub Press(caption As String)
        Dim t As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If TypeOf f Is MessageBoxDlg AndAlso f.Visible Then
                                       For Each c As Control In f.Controls
                                           If TypeOf c Is Button AndAlso c.Text = caption Then t.Stop() : CType(c, Button).PerformClick() : Return
                                       Next
                                   End If
                               Next
                           End Sub
        t.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Main.Invoke(Sub() Main.Close())
    End Sub
End Class

Public Class EditorTests
    Implements IClassFixture(Of EditorFixture)
    Private ReadOnly F As EditorFixture
    Private ReadOnly M As EditorMain
    Private Const L1 As String = "660064FFFC18"
    Private Const L2 As String = "7001F4000000"
    Private Const LBL As String = "774142434445"

    Public Sub New(fx As EditorFixture)
        F = fx
        M = fx.Main
    End Sub

    ' 表示中スクリプトの行を直接置き、選択する
    Private Sub Setup(lines As String(), selStart As Integer, selEnd As Integer)
        For i = 0 To M.DefineClass.MaxLineNo(M.DispFixedID - 1) - 2
            M.SPDUndo(M.UndoDisp, i) = If(i < lines.Length, lines(i), "000000000000")
        Next
        M.Sel_StartLine = selStart : M.Sel_EndLine = selEnd
    End Sub

    Private Function Ln(n As Integer) As String
        Return M.SPDUndo(M.UndoDisp, n - 1)
    End Function

    <Fact>
    Public Sub EditLineThroughInputChange()
        F.Ui(Sub()
                 Setup({}, 0, 0)
                 Dim t As New System.Windows.Forms.Timer With {.Interval = 100}
                 AddHandler t.Tick, Sub()
                                        For Each fm As Form In Application.OpenForms
                                            If TypeOf fm Is Input AndAlso fm.Visible Then
                                                t.Stop()
                                                Dim dlg = CType(fm, Input)
                                                dlg.DataBox2.SelectedIndex = M.DefineClass.ParamForm_Find(M.DispFixedID, 0, &H66)
                                                dlg.DataBox3_1.Text = "100" : dlg.DataBox4_1.Text = "-1000"
                                                dlg.btnCange.PerformClick()
                                                Return
                                            End If
                                        Next
                                    End Sub
                 t.Start()
                 M.ScriptStep_Click(M.StepPanel(1), Nothing)
                 Assert.Equal(L1, Ln(M.gStepNo + 1))
                 Assert.Equal("100", M.StepLabel(1)(2).Text)
                 Assert.Equal("-1000", M.StepLabel(1)(3).Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub UndoAndRedoStepThroughChanges()
        F.Ui(Sub()
                 Setup({L1, L2}, 1, 1)
                 F.Press(Global.QuateNex.My.MyProject.Forms.MessageBoxDlg.BTN_TTL_OK)
                 M.削除DToolStripMenuItem.PerformClick()      ' クリア
                 Assert.Equal("000000000000", Ln(1))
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
                 Assert.Equal(L1, M.ClipBoard(0))
             End Sub)
    End Sub

    <Fact>
    Public Sub CancelledClearLeavesLines()
        F.Ui(Sub()
                 Setup({L1, L2}, 1, 2)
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
                 File.WriteAllLines(fn, Enumerable.Repeat("ZZ0000000000", 300))
                 Setup({L1}, 0, 0)
                 Assert.NotEqual(0, M.ScriptFileRead(M.DispFixedID, CInt(M.nudScriptNo.Value), fn))
                 Assert.Equal(L1, Ln(1))
                 Assert.NotEqual("", M.tssCANStatus.Text)
             End Sub)
    End Sub
End Class
