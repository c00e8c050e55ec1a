Imports QuateNex

''' <summary>
''' ポイント: 書き込み→読み戻し、一括読み取り→一括書き込み（スタンドインのユニット 1, 3 相手）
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
        Assert.Equal(1, M.ConnectedID(0))
    End Sub

    Private Sub Wait(ms As Integer)
        Dim t = DateTime.Now.AddMilliseconds(ms)
        Do While DateTime.Now < t : Application.DoEvents() : Threading.Thread.Sleep(10) : Loop
    End Sub

    <Fact>
    Public Sub PointsWrittenReadBackEqualAndFileOpensAgain()
        F.Ui(Sub()
                 Connect()
                 For p = 1 To 5
                     M.PointData(0, p - 1, 0) = p * 1000 - 3500 : M.PointData(0, p - 1, 1) = 100 + p
                 Next
                 Assert.Equal(0, M.AllPointWrite(1))
                 For p = 1 To 5 : M.PointData(0, p - 1, 0) = 0 : M.PointData(0, p - 1, 1) = 0 : Next
                 Assert.Equal(0, M.AllPointRead(1))
                 Dim file = Path.GetTempFileName()
                 M.PointFileWrite(1, file)
                 For p = 1 To 5 : M.PointData(0, p - 1, 0) = 0 : Next
                 Assert.Equal(0, M.PointFileRead(1, file))
                 For p = 1 To 5
                     Assert.Equal(p * 1000 - 3500, M.PointData(0, p - 1, 0))
                     Assert.Equal(100 + p, M.PointData(0, p - 1, 1))
                 Next
             End Sub)
    End Sub



    <Fact>
    Public Sub BatchReadThenWriteLeavesUnitsEqualToTheData()
        F.Ui(Sub()
                 Connect()
                 M.MotorOnOff(1, 0) : M.MotorOnOff(3, 0)   ' モータが止まっていないと一括読み込みは黙って始まらない
                 For p = 1 To 3 : M.PointData(0, p - 1, 0) = 40 * p : M.PointData(0, p - 1, 1) = 7 : Next
                 Assert.Equal(0, M.AllPointWrite(1))
                 For p = 1 To 3 : M.PointData(0, p - 1, 0) = 0 : Next
                 Dim b = Global.QuateNex.My.MyProject.Forms.FileBatDlg
                 b.Show()
                 Dim shown As String = Nothing   ' ユニット未選択は拒否
                 F.OnForm(Of MessageBoxDlg)(Sub(m)
                                                shown = m.Text : m.Close()
                                            End Sub)
                 b.btnBatRead.PerformClick()
                 Assert.Equal(M.TTL_BATCH_READ, shown)
                 b.cbxID1.Checked = True : b.cbxID3.Checked = True
                 M.cbxContRead.Checked = True
                 F.Press(Global.QuateNex.My.MyProject.Forms.MessageBoxDlg.BTN_TTL_OK)
                 b.btnBatRead.PerformClick()
                 Do While b.btnClose.Enabled = False : Wait(50) : Loop
                 Assert.Equal(80, M.PointData(0, 1, 0))
                 Assert.Equal(b.COMPLETE_COLOR, b.cbxPoint3.BackColor)
                 ' 一括書き込み: 変更したポイントがユニットに入る
                 M.PointData(0, 1, 0) = -123
                 F.OnForm(Of Password)(Sub(p) p.OK_Button.PerformClick())   ' 設定パスワード（未設定＝空欄）
                 F.Press(Global.QuateNex.My.MyProject.Forms.MessageBoxDlg.BTN_TTL_OK)
                 b.btnBatWrite.PerformClick()
                 Do While b.btnClose.Enabled = False : Wait(50) : Loop
                 F.Press(Global.QuateNex.My.MyProject.Forms.MessageBoxDlg.BTN_TTL_OK)   ' 再起動の案内
                 b.Close()
                 M.PointData(0, 1, 0) = 0
                 Assert.Equal(0, M.AllPointRead(1))
                 Assert.Equal(-123, M.PointData(0, 1, 0))
             End Sub)
    End Sub
End Class
