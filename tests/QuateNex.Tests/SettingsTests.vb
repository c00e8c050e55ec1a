Imports QuateNex

''' <summary>
''' 設定（固定・基本・モータ初期設定、ファイル、パスワード、メモリ・ロック）。装置の代役のユニット 1 (MC1A3) を使う。
''' </summary>
<Collection("App")>
Public Class SettingsTests
    Private ReadOnly Fx As AppFixture, M As EditorMain

    Public Sub New(fx As AppFixture)
        Me.Fx = fx : M = fx.Main
        fx.Ui(Sub() fx.Connect())
    End Sub

    Private Sub Enter(d As Password, text As String)
        d.tbxPassword.Text = text
        d.OK_Button.PerformClick()
    End Sub

    Private Sub Press(d As LockUnlock, code As Integer)
        d.nudReleaseCode.Value = code
        d.btnLock.PerformClick()
    End Sub

    ' 基本設定: ファイルから読んだ SEED2 の設定が画面に出て、閉じても残り、同じ内容で保存される（未接続）
    <Fact> Public Sub BasicSettingsFileShownAndSavedBackIdentically()
        Fx.Ui(Sub()
                 Fx.Connect(False)
                 M.DispFixedID = 1
                 Dim keep = M.CommonClass.SEED(0).BSet, keepModel = M.ModelName(0)   ' 後のテストのユニット 1（応答モードなど）のため最後に戻す
                 M.ModelName(0) = EditorMain.MODEL_NAME.SEED2
                 Dim b As Common.BasicSetup
                 b.ID = 1
                 b.FstpMd.Mode = &H31 : b.FstpMd.IOSet = &H21 : b.FstpMd.ResetMode = &H11
                 b.StpMd.Motor = 1
                 b.MtCtrSt.AutoStart = 3 : b.MtCtrSt.ScriptRun = &HA5 : b.MtCtrSt.PointGo = 1 : b.MtCtrSt.Motor = 1
                 b.OvrMd.Mode = 1 : b.OvrMd.Org = &H12 : b.OvrMd.OT = &H84
                 b.ErrSnd.Temperature = &H52 : b.ErrSnd.Motor = &H63 : b.ErrSnd.OT = &H14
                 b.RespMd = 1
                 b.IOMd.Ch1 = 1 : b.IOMd.Ch2 = 2 : b.IOMd.Ch3 = 3 : b.IOMd.Ch4 = 4
                 b.ADMd.Ch1 = 5 : b.ADMd.Ch2 = 5 : b.ADMd.Ch3 = 1 : b.ADMd.Ch4 = 3
                 M.CommonClass.SEED(0).BSet = b
                 Dim fileA = Path.GetTempFileName(), fileB = Path.GetTempFileName()
                 M.BasicConfigFileWrite(1, fileA)
                 M.CommonClass.SEED(0).BSet = New Common.BasicSetup With {.ID = 1}
                 Assert.Equal(0, M.BasicConfigFileRead(1, fileA))
                 Dim f = Global.QuateNex.My.MyProject.Forms.BasicConfig
                 f.Show()
                 Application.DoEvents()
                 Assert.Equal(3, f.cbxScrAutoStart.SelectedIndex)
                 Assert.True(f.rbtCh4OutputD.Checked AndAlso f.ckbFStopH2.Checked AndAlso f.ckbOROTH4.Checked)
                 f.Close()
                 M.BasicConfigFileWrite(1, fileB)
                 ' 表にない IO 名の欄は知らせて前の値のまま読み、次の保存も最後の行まで書ける
                 Dim lines = File.ReadAllLines(fileA)
                 Dim io = Array.FindIndex(lines, Function(l) l.StartsWith(f.BasicConfigItems()(9) & M.SEPERATOR))
                 Dim v = lines(io).Split(M.SEPERATOR) : v(2) = "Open drain" : lines(io) = String.Join(M.SEPERATOR, v)
                 Dim fileC = Path.GetTempFileName()
                 File.WriteAllLines(fileC, lines)
                 Fx.Press()
                 Assert.Equal(0, M.BasicConfigFileRead(1, fileC))
                 Assert.Equal(2, M.CommonClass.SEED(0).BSet.IOMd.Ch2)
                 Assert.Equal(0, M.BasicConfigFileWrite(1, fileC))
                 M.CommonClass.SEED(0).BSet = keep : M.ModelName(0) = keepModel
                 Assert.Equal(File.ReadAllText(fileA), File.ReadAllText(fileB))
             End Sub)
    End Sub

    ' MS 拡張IO: 各IOにBANKのモードが出て、IOを変えるとBANKの8本が従い、OKでBANKのコンボとExIoMdへ入る。キャンセルでは変わらない（未接続）
    <Fact> Public Sub ExtendedIOShowsAndStoresBankModes()
        Fx.Ui(Sub()
                 Fx.Connect(False)
                 M.DispFixedID = 1
                 M.ModelName(0) = EditorMain.MODEL_NAME.MS1A
                 M.CommonClass.SEED(0).BSet.ExIoMd = New Common.BankSet With {.Bnk1 = 1, .Bnk3 = 3}
                 Dim f = Global.QuateNex.My.MyProject.Forms.BasicConfig
                 f.Show()
                 Application.DoEvents()
                 Dim shown, follows As Boolean
                 Fx.OnForm(Of ExtendedIO)(Sub(d)
                                              shown = d.rbtCh17PulUp.Checked AndAlso d.RadioButton97.Checked AndAlso d.rbtCh2FStandard.Checked   ' RadioButton97: IO 23 の出力
                                              d.rbtCh1APullDown.Checked = True
                                              d.rbtCh2FPulUp.Checked = True
                                              follows = d.rbtCh18PullDown.Checked AndAlso d.rbtCh28PulUp.Checked
                                              d.btnOK.PerformClick()
                                          End Sub)
                 Dim click = Sub() f.btnExtendedIO.PerformClick()
                 click()
                 Assert.True(shown AndAlso follows)
                 Assert.Equal({1, 2, 3, 1}, {f.cbxBank1.SelectedIndex, f.cbxBank2.SelectedIndex, f.cbxBank3.SelectedIndex, f.cbxBank4.SelectedIndex})
                 Assert.Equal(New Common.BankSet With {.Bnk1 = 1, .Bnk2 = 2, .Bnk3 = 3, .Bnk4 = 1}, M.CommonClass.SEED(0).BSet.ExIoMd)
                 Fx.OnForm(Of ExtendedIO)(Sub(d)
                                              d.rbtCh10Standard.Checked = True
                                              d.btnCancel.PerformClick()
                                          End Sub)
                 click()
                 Assert.Equal(1, M.CommonClass.SEED(0).BSet.ExIoMd.Bnk1)
                 f.Close()
             End Sub)
    End Sub

    ' 基本設定: 読み込み → 変更 → 書き込み → 読み込みで変更後の値になる
    <Fact> Public Sub BasicSettingWrittenReadsBack()
        Fx.Ui(Sub()
                 Assert.Equal(0, M.ConfigRead(1, 1))
                 Dim v As Integer = 1 - M.CommonClass.SEED(0).BSet.StpMd.Motor
                 M.CommonClass.SEED(0).BSet.StpMd.Motor = v
                 Assert.Equal(0, M.BasicParamWrite(1, 0))
                 M.CommonClass.SEED(0).BSet.StpMd.Motor = 9
                 Assert.Equal(0, M.BasicParamRead(1))
                 Assert.Equal(v, M.CommonClass.SEED(0).BSet.StpMd.Motor)
                 ' 監視を止めている間に未接続のユニット 2 へ書き込むと、何も送らず監視も止めたまま
                 M.MonitorStop = True
                 Fx.Press()
                 Assert.Equal(-1, M.BasicParamWrite(2, 0))
                 Assert.True(M.MonitorStop)
                 M.MonitorStop = False
             End Sub)
    End Sub

    ' モータ初期設定: 書き込んだ値（負の24ビットのリミットを含む）が読み戻せる
    <Fact> Public Sub MotorSettingWrittenReadsBack()
        Fx.Ui(Sub()
                 Assert.Equal(0, M.ConfigRead(1, 1))
                 Assert.Equal(4000, M.CommonClass.SEED(0).MSet.SpdLmt)
                 M.CommonClass.SEED(0).MSet.SpdLmt = 3210
                 M.CommonClass.SEED(0).MSet.CcwLmt = -123456
                 Assert.Equal(0, M.MotorParamWrite(1))
                 M.CommonClass.SEED(0).MSet = New Common.MotorSetup
                 Assert.Equal(0, M.MotorParamRead(1))
                 Assert.Equal(3210, M.CommonClass.SEED(0).MSet.SpdLmt)
                 Assert.Equal(-123456, M.CommonClass.SEED(0).MSet.CcwLmt)
             End Sub)
    End Sub

    ' モータ初期設定ファイル: 保存したファイルを開くと同じ設定に戻る
    <Fact> Public Sub MotorSettingsFileRoundTrip()
        Fx.Ui(Sub()
                 Dim file = Path.GetTempFileName()
                 M.CommonClass.SEED(0).MSet.AR.Acc = 1234
                 M.CommonClass.SEED(0).MSet.CwLmt = -77
                 M.CommonClass.SEED(0).MSet.MtrCtrEr.HiVoltage = 48
                 Dim saved = M.CommonClass.SEED(0).MSet
                 Assert.Equal(0, M.MotorConfigFileWrite(1, file))
                 M.CommonClass.SEED(0).MSet = New Common.MotorSetup
                 Assert.Equal(0, M.MotorConfigFileRead(1, file))
                 Assert.Equal(saved.AR.Acc, M.CommonClass.SEED(0).MSet.AR.Acc)
                 Assert.Equal(saved.CwLmt, M.CommonClass.SEED(0).MSet.CwLmt)
                 Assert.Equal(saved.MtrCtrEr.HiVoltage, M.CommonClass.SEED(0).MSet.MtrCtrEr.HiVoltage)
             End Sub)
    End Sub

    ' モータ初期設定: 右寄せの数字の欄はスピンボタンの左に収まり、ユニットから読んだ 4000 を隠さない
    <Fact> Public Sub MotorWindowNumbersLieClearOfTheSpinButtons()
        Fx.Ui(Sub()
                 Dim edit, spin As Drawing.Rectangle, shown As String = Nothing
                 Fx.OnForm(Of MotorConfig)(Sub(d)
                                               Dim n = d.nudSpdLmt
                                               edit = n.Controls.OfType(Of TextBox).Single().Bounds
                                               spin = n.Controls.Cast(Of Control).Single(Function(c) TypeOf c IsNot TextBox).Bounds
                                               shown = n.Text
                                               d.Close()
                                           End Sub)
                 M.モータ設定LToolStripMenuItem.PerformClick()
                 Assert.Equal("4000", shown)
                 Assert.True(edit.Right <= spin.Left, edit.ToString() & " under " & spin.ToString())
             End Sub)
    End Sub

    ' 固定設定表示（表示モード）: 閉じて開き直してもユニットの固定値はそのまま
    <Fact> Public Sub FixedSettingsViewKeepsTheUnitsValues()
        Fx.Ui(Sub()
                 M.DispFixedID = 1
                 Dim before = M.CommonClass.SEED(0).FSet
                 Fx.OnForm(Of FixedInfo)(Sub(f) f.Close())
                 M.固定設定表示BToolStripMenuItem.PerformClick()
                 Assert.Equal("MC1A3", M.CommonClass.SEED(0).FSet.Model.Trim())
                 Assert.Equal(before.FirmVer.Ver, M.CommonClass.SEED(0).FSet.FirmVer.Ver)
             End Sub)
    End Sub

    ' パスワード: 誤ったパスワードは拒否され、正しいパスワードは通る
    <Fact> Public Sub WrongPasswordIsRefused()
        Fx.Ui(Sub()
                 Dim old = M.CommonClass.PASSWORD(Common.PasswordSet.KeyMotorPassword)
                 M.CommonClass.PASSWORD(Common.PasswordSet.KeyMotorPassword) = "m0tor"
                 Fx.OnForm(Of Password)(Sub(d) Enter(d, "motor"))
                 Fx.Press()
                 M.PasswordResult = False
                 Assert.NotEqual(DialogResult.OK, M.ConfigPassword(0, 2))
                 Assert.False(M.PasswordResult)
                 Fx.OnForm(Of Password)(Sub(d) Enter(d, "m0tor"))
                 Assert.Equal(DialogResult.OK, M.ConfigPassword(0, 2))
                 Assert.True(M.PasswordResult)
                 M.CommonClass.PASSWORD(Common.PasswordSet.KeyMotorPassword) = old
             End Sub)
    End Sub

    ' メモリ・ロック: プログラム領域をロックすると、違う解除コードでは解除されず、設定したコードで解除される
    <Fact> Public Sub WrongUnlockCodeIsRefused()
        Fx.Ui(Sub()
                 Dim lockDlg As New LockUnlock With {.FuncName = Global.QuateNex.My.MyProject.Forms.LockSetup.ButtonTitle()(2), .SelectedID = 1}
                 Fx.OnForm(Of LockUnlock)(Sub(d) Press(d, 4321))
                 lockDlg.ShowDialog()
                 Assert.Equal(0, M.LockComSend(1, 2, 2, 0))   ' 0 = ロック中
                 Dim unlockDlg As New LockUnlock With {.FuncName = Global.QuateNex.My.MyProject.Forms.LockSetup.ButtonTitle()(2), .SelectedID = 1}
                 Dim refused As Boolean
                 Fx.OnForm(Of LockUnlock)(Sub(d)
                                                    Fx.Press()
                                                    Press(d, 1)
                                                    refused = d.Visible AndAlso M.LockComSend(1, 2, 2, 0) = 0
                                                    Press(d, 4321)
                                                End Sub)
                 unlockDlg.ShowDialog()
                 Assert.True(refused)
                 Assert.Equal(1, M.LockComSend(1, 2, 2, 0))
             End Sub)
    End Sub

    ' 保守モード（起動オプション /mainte で Mainte_Mode = 1）: 固定設定の機種・シリアルを変えてユニット 1 へ送信すると、電源を入れ直した後も同じ値が読める（最後に戻す）
    <Fact> Public Sub FixedSettingsSentInMaintenanceModeReadBackAfterPowerCycle()
        Dim old As String() = Nothing, back As String() = Nothing
        Dim click = Sub(c As Button) c.PerformClick()
        For Each v As String() In {({"MC3A3", "0102030405"}), Nothing}
            Fx.Ui(Sub()
                      M.Mainte_Mode = 1 : M.DispFixedID = 1 : M.MotorOnOff(1, 0)
                      Fx.OnForm(Of MessageBoxDlg)(Sub(m) m.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick(), every:=True)
                      Fx.OnForm(Of Password)(Sub(p) Enter(p, ""), every:=True)
                      Fx.OnForm(Of FixedInfo)(Sub(d)
                                                  click(d.btnRead)
                                                  If v Is Nothing Then back = {d.tbxModelData.Text, d.tbxSerialData.Text} Else old = {d.tbxModelData.Text, d.tbxSerialData.Text}
                                                  Dim put = If(v, old)
                                                  d.tbxModelData.Text = put(0) : d.tbxSerialData.Text = put(1)
                                                  click(d.btnSend)
                                                  d.Close()
                                              End Sub)
                      M.固定設定表示BToolStripMenuItem.PerformClick()
                      M.Mainte_Mode = 0
                      Fx.Unit("off 1") : Fx.Unit("on 1")   ' UI スレッドの中で：モニタが電源断を見て未接続にしないように
                  End Sub)
        Next
        Assert.Equal({"MC3A3", "0102030405"}, back)
    End Sub

    ' ID変更: ユニット 1 の ID を 5 に変えると、電源を入れ直して再接続した後は ID 5 として接続される（最後に 1 へ戻す）
    <Fact> Public Sub ChangedIDShowsAfterReconnect()
        ' 確認でキャンセルすると ID は変えず、モニタは止める前のまま
        Fx.Ui(Sub()
                  M.DispFixedID = 1 : M.MonitorStop = False
                  Fx.OnForm(Of IDChangeDlg)(Sub(d)
                                                d.cbxID.SelectedIndex = 4
                                                Fx.OnForm(Of Password)(Sub(p)
                                                                           Enter(p, "")
                                                                           Fx.Press("ｷｬﾝｾﾙ")
                                                                       End Sub)
                                                d.OK_Button.PerformClick()
                                                d.Cancel_Button.PerformClick()
                                            End Sub)
                  M.ID変更IToolStripMenuItem.PerformClick()
                  Assert.False(M.MonitorStop)
              End Sub)
        For Each ids As Integer() In {({1, 5}), ({5, 1})}
            Fx.Ui(Sub()
                      M.DispFixedID = ids(0)
                      Fx.OnForm(Of IDChangeDlg)(Sub(d)
                                                    d.cbxID.SelectedIndex = ids(1) - 1
                                                    Fx.OnForm(Of Password)(Sub(p)
                                                                               Enter(p, "")
                                                                               Fx.OnForm(Of MessageBoxDlg)(Sub(m)
                                                                                                               m.Controls.OfType(Of Button).First(Function(c) c.Text = "OK").PerformClick()
                                                                                                               Fx.Press()
                                                                                                           End Sub)
                                                                           End Sub)
                                                    d.OK_Button.PerformClick()
                                                End Sub)
                      M.ID変更IToolStripMenuItem.PerformClick()
                  End Sub)
            Fx.Unit("off " & ids(0)) : Fx.Unit("on " & ids(0))
            Fx.Ui(Sub()
                      Fx.Connect(False) : Fx.Connect()
                      Assert.Equal(1, M.ConnectedID(ids(1) - 1))
                      Assert.Equal(0, M.ConnectedID(ids(0) - 1))
                  End Sub)
        Next
    End Sub

End Class
