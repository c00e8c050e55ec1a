Imports QuateNex

<Collection("App")>
Public Class StartupTests
    Private ReadOnly Fx As AppFixture

    Public Sub New(fx As AppFixture)
        Me.Fx = fx
    End Sub

    Private ReadOnly Property Ini As String
        Get
            Return Path.Combine(Fx.Folder, "QuateNex.ini")
        End Get
    End Property

    ''' <summary>Language=1 の ini で起動すると英語表示、ID ラベル 14・スクリプト 10 行。終了 X で閉じる</summary>
    <Fact>
    Public Sub StartReadsIniAndExitCloses()
        Dim em As EditorMain = AppFixture.Start(AppFixture.NewFolder("[System]" & vbCrLf & "Language=1" & vbCrLf))
        em.Invoke(Sub()
                      Assert.True(em.English_ToolStripMenuItem.Checked)
                      Assert.False(em.Japanese_ToolStripMenuItem.Checked)
                      Assert.Equal("Exit(&X)", em.終了XToolStripMenuItem.Text)
                      Assert.Equal(14, em.lblID.Length)
                      Assert.Equal("14", em.lblID(13).Text)
                      Assert.Equal(10, em.StepPanel.Length)
                      Assert.Equal(Define.BlankCommand, em.StepProgramData(13, 7, 255))
                      em.終了XToolStripMenuItem.PerformClick()
                  End Sub)
        Assert.True(em.IsDisposed OrElse Not em.Visible)
    End Sub

    ''' <summary>SaveConfig は ini が無くても全項目を書き、LoadConfig で同じ値に戻る（パスワード変更は ini を .BAK に移してから呼ぶ）</summary>
    <Fact>
    Public Sub SaveConfigWritesWholeFileAndReadsBack()
        Fx.Ui(Sub()
                  Dim c As Common = Fx.Main.CommonClass
                  Dim old As String() = {c.CANPortName, c.CANBaudRate, c.PASSWORD(3)}
                  Dim oldParity = c.CANParity, oldStop = c.CANStopBits
                  c.CANPortName = "/dev/pts/9" : c.CANBaudRate = 57600 : c.CANParity = IO.Ports.Parity.Even
                  c.CANStopBits = IO.Ports.StopBits.Two : c.PASSWORD(3) = "pw3"
                  File.Delete(Ini)
                  Fx.Main.SaveConfig()
                  c.CANPortName = "" : c.CANBaudRate = 0 : c.CANParity = IO.Ports.Parity.None : c.CANStopBits = IO.Ports.StopBits.One : c.PASSWORD(3) = ""
                  Fx.Main.LoadConfig()
                  Assert.Equal({"/dev/pts/9", "57600", "pw3"}, {c.CANPortName, c.CANBaudRate.ToString, c.PASSWORD(3)})
                  Assert.Equal(IO.Ports.Parity.Even, c.CANParity)
                  Assert.Equal(IO.Ports.StopBits.Two, c.CANStopBits)
                  Assert.Contains("BaudPort=57600", File.ReadAllText(Ini))
                  c.CANPortName = old(0) : c.CANBaudRate = old(1) : c.PASSWORD(3) = old(2) : c.CANParity = oldParity : c.CANStopBits = oldStop
                  Fx.Main.SaveConfig()
              End Sub)
    End Sub

    ''' <summary>言語メニューの選択は ini に保存され、次の読み込みで残る</summary>
    <Fact>
    Public Sub LanguageMenuIsSaved()
        Fx.Ui(Sub()
                  Fx.Main.English_ToolStripMenuItem.PerformClick()
                  Fx.Main.CommonClass.DisplayLanguge = 0
                  Fx.Main.LoadConfig()
                  Assert.Equal(1, Fx.Main.CommonClass.DisplayLanguge)
                  Fx.Main.Japanese_ToolStripMenuItem.PerformClick()
                  Fx.Main.LoadConfig()
                  Assert.Equal(0, Fx.Main.CommonClass.DisplayLanguge)
                  Assert.Equal("終了(&X)", Fx.Main.終了XToolStripMenuItem.Text)
              End Sub)
    End Sub
End Class
