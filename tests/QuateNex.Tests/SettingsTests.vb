Imports QuateNex

''' <summary>
''' 設定（固定・基本・モータ初期設定、ファイル、パスワード、メモリ・ロック）。装置の代役のユニット 1 (MC1A3) を使う。
''' </summary>
Public Class SettingsTests
    Implements IClassFixture(Of OnlineFixture)
    Private ReadOnly M As EditorMain

    Public Sub New(fx As OnlineFixture)
        M = fx.Main
    End Sub

    Private Sub Ui(a As Action)
        M.Invoke(a)
    End Sub

    ' 次に開くメッセージボックスの OK を押す
    Private Sub PressOK()
        OnForm(Of MessageBoxDlg)(Sub(d)
                                     For Each c As Control In d.Controls
                                         If TypeOf c Is Button AndAlso c.Text = "OK" Then CType(c, Button).PerformClick() : Return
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

    Private Sub Enter(d As Password, text As String)
        d.tbxPassword.Text = text
        d.OK_Button.PerformClick()
    End Sub

    Private Sub Press(d As LockUnlock, code As Integer)
        d.nudReleaseCode.Value = code
        d.btnLock.PerformClick()
    End Sub

    ' 基本設定: 読み込み → 変更 → 書き込み → 読み込みで変更後の値になる
    <Fact> Public Sub BasicSettingWrittenReadsBack()
        Ui(Sub()
                 Assert.Equal(0, M.ConfigRead(1, 1))
                 Dim v As Integer = 1 - M.CommonClass.SEED(0).BSet.StpMd.Motor
                 M.CommonClass.SEED(0).BSet.StpMd.Motor = v
                 Assert.Equal(0, M.BasicParamWrite(1, 0))
                 M.CommonClass.SEED(0).BSet.StpMd.Motor = 9
                 Assert.Equal(0, M.BasicParamRead(1))
                 Assert.Equal(v, M.CommonClass.SEED(0).BSet.StpMd.Motor)
             End Sub)
    End Sub

    ' モータ初期設定: 書き込んだ値（負の24ビットのリミットを含む）が読み戻せる
    <Fact> Public Sub MotorSettingWrittenReadsBack()
        Ui(Sub()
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
        Ui(Sub()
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
                 Assert.Equal(saved.GMS3.StartRate, M.CommonClass.SEED(0).MSet.GMS3.StartRate)
             End Sub)
    End Sub

    ' パスワード: 誤ったパスワードは拒否され、正しいパスワードは通る
    <Fact> Public Sub WrongPasswordIsRefused()
        Ui(Sub()
                 M.CommonClass.PASSWORD(Common.PasswordSet.KeyMotorPassword) = "m0tor"
                 Dim t1 = OnForm(Of Password)(Sub(d) Enter(d, "motor"))
                 PressOK()
                 M.PasswordResult = False
                 Assert.NotEqual(DialogResult.OK, M.ConfigPassword(0, 2))
                 Assert.False(M.PasswordResult)
                 Dim t2 = OnForm(Of Password)(Sub(d) Enter(d, "m0tor"))
                 Assert.Equal(DialogResult.OK, M.ConfigPassword(0, 2))
                 Assert.True(M.PasswordResult)
                 M.CommonClass.PASSWORD(Common.PasswordSet.KeyMotorPassword) = Nothing
             End Sub)
    End Sub

    ' メモリ・ロック: プログラム領域をロックすると、違う解除コードでは解除されず、設定したコードで解除される
    <Fact> Public Sub WrongUnlockCodeIsRefused()
        Ui(Sub()
                 Dim lockDlg As New LockUnlock With {.FuncName = Global.QuateNex.My.MyProject.Forms.LockSetup.ButtonTitle()(2), .SelectedID = 1}
                 Dim t1 = OnForm(Of LockUnlock)(Sub(d) Press(d, 4321))
                 lockDlg.ShowDialog()
                 Assert.NotEqual(1, M.LockComSend(1, 2, 2, 0))
                 Dim unlockDlg As New LockUnlock With {.FuncName = Global.QuateNex.My.MyProject.Forms.LockSetup.ButtonTitle()(2), .SelectedID = 1}
                 Dim refused As Boolean
                 Dim t2 = OnForm(Of LockUnlock)(Sub(d)
                                                    PressOK()
                                                    Press(d, 1)
                                                    refused = d.Visible AndAlso M.LockComSend(1, 2, 2, 0) <> 1
                                                    Press(d, 4321)
                                                End Sub)
                 unlockDlg.ShowDialog()
                 Assert.True(refused)
                 Assert.Equal(1, M.LockComSend(1, 2, 2, 0))
             End Sub)
    End Sub

End Class
