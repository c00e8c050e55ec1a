Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Reflection
Imports QuateNex

''' <summary>
''' 印刷（SEED設定印刷）。未接続で、ファイルから読んだユニット 1 の設定を PreviewPrintController で描く
''' （Mono の PreviewPrintController はプリンタを要する：CUPS の PDF プリンタ）。
''' </summary>
<Collection("App")>
Public Class PrintTests
    Private ReadOnly Fx As AppFixture, M As EditorMain

    Public Sub New(fx As AppFixture)
        Me.Fx = fx : M = fx.Main
    End Sub

    ' 設定印刷: ファイルから読んだ固定・基本・モータ設定が pdSetupPDoc_PrintPage でページに描かれ、値が載る
    <Fact> Public Sub SettingsFromFilePrintWithTheirValues()
        Fx.Ui(Sub()
                 Fx.Connect(False)
                 M.DispFixedID = 1
                 M.ModelName(0) = EditorMain.MODEL_NAME.MC1A3
                 Dim s = M.CommonClass.SEED(0)
                 s.FSet.Model = "MC1A3" : s.FSet.Serial = New Byte() {1, 2, 3, 4, 5}
                 s.FSet.MtrCur.MaxDriver = 1234 : s.FSet.MtrEnc.Pulse = 4096
                 s.BSet.ID = 1 : s.BSet.MtCtrSt.ScriptRun = 5 : s.BSet.ErrSnd = New Common.ErrorSend   ' 前のテストの SEED2 用コードを残さない
                 s.MSet.Curst.CurLmt = 77 : s.MSet.SpdLmt = 4321 : s.MSet.CwLmt = 123456 : s.MSet.CcwLmt = -654321
                 M.CommonClass.SEED(0) = s
                 Dim files = {Path.GetTempFileName(), Path.GetTempFileName(), Path.GetTempFileName()}
                 M.FixedConfigFileWrite(1, files(0)) : M.BasicConfigFileWrite(1, files(1)) : M.MotorConfigFileWrite(1, files(2))
                 M.CommonClass.SEED(0) = New Common.SetUp With {.FSet = New Common.FixedSetup With {.Serial = New Byte(4) {}}}
                 Assert.Equal(0, M.FixedConfigFileRead(1, files(0)))
                 Assert.Equal(0, M.BasicConfigFileRead(1, files(1)))
                 Assert.Equal(0, M.MotorConfigFileRead(1, files(2)))
                 M.FixedParamPrint = True : M.BasicParamPrint = True : M.MotorParamPrint = True
                 GetType(EditorMain).GetMethod("SetPrintOutSetupPrm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(M, New Object() {1})
                 Dim lines = CType(GetType(EditorMain).GetField("SetText", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(M), String())
                 Dim text = String.Join(vbLf, lines)
                 Assert.StartsWith(M.FixedPrmTitle__.Replace("ID:_", "ID:1"), lines(0))
                 Assert.Contains(M.FixedPrmModel__ & "MC1A3", text)
                 Assert.Contains(M.FixedPrmMCuDr__ & "1234", text)
                 Assert.Contains(M.FixedPrmMDvid__ & "4096 " & M.uPLen__, text)
                 Assert.Contains(M.BasicPrmTitle__.Replace("ID:_", "ID:1"), text)
                 Assert.Contains("o   o ", text)
                 Assert.Contains(M.MotorPrmMxCur__ & "77 " & M.uPercnt, text)
                 Assert.Contains(M.MotorPrmMxVel__ & "4321 " & M.uPPS___, text)
                 Assert.Contains(M.MotorPrmLmtMn__ & "-654321 " & M.uPLen__, text)
                 Dim pc As New PreviewPrintController
                 M.pdSetupPDoc.PrintController = pc
                 M.pdSetupPDoc.Print()
                 Dim pages = pc.GetPreviewPageInfo()
                 Assert.NotEmpty(pages)
                 Dim ink = 0
                 Dim bmp As New Bitmap(pages(0).Image)
                 For y = 0 To bmp.Height - 1 Step 2
                     For x = 0 To bmp.Width - 1 Step 2
                         If bmp.GetPixel(x, y).GetBrightness() < 0.5F Then ink += 1
                     Next
                 Next
                 Assert.True(ink > 1000, "page 1 is blank: " & ink)
             End Sub)
    End Sub
End Class
