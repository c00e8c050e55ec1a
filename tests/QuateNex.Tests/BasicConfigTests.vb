Imports QuateNex

Public Class BasicConfigTests
    Implements IClassFixture(Of EditorFixture)
    Private ReadOnly Fx As EditorFixture

    Public Sub New(fx As EditorFixture)
        Me.Fx = fx
    End Sub

    ' 基本設定: a SEED2 unit's settings read from a file are shown in the window, kept when it is
    ' closed, and saved to a file identically.
    <Fact> Public Sub FileSettingsShownAndSavedBackIdentically()
        Fx.Ui(Sub() RoundTrip(Fx.Main))
    End Sub

    Private Sub RoundTrip(em As EditorMain)
        em.DispFixedID = 1
        em.ModelName(0) = EditorMain.MODEL_NAME.SEED2
        em.ConnectedID(0) = 0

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
        em.CommonClass.SEED(0).BSet = b
        Dim fileA = Path.GetTempFileName(), fileB = Path.GetTempFileName()
        em.BasicConfigFileWrite(1, fileA)

        em.CommonClass.SEED(0).BSet = New Common.BasicSetup With {.ID = 1}
        Assert.Equal(0, em.BasicConfigFileRead(1, fileA))
        Dim f = QuateNex.My.MyProject.Forms.BasicConfig
        f.Show()
        Application.DoEvents()
        Assert.Equal(3, f.cbxScrAutoStart.SelectedIndex)
        Assert.True(f.rbtCh4OutputD.Checked AndAlso f.ckbFStopH2.Checked AndAlso f.ckbOROTH4.Checked)
        f.Close()

        em.BasicConfigFileWrite(1, fileB)
        Assert.Equal(File.ReadAllText(fileA), File.ReadAllText(fileB))
    End Sub

End Class
