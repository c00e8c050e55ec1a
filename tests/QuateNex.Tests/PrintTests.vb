Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports QuateNex

''' <summary>
''' 印刷（SEED設定印刷）。未接続で、ファイルから読んだユニット 1 の設定を PreviewPrintController で描く
''' （Mono の PreviewPrintController はプリンタを要する：CUPS の PDF プリンタ）。
''' スクリプト印刷・SEED設定印刷を印刷ダイアログの OK でプリンタに送り、cups-pdf が書いた PDF を pdftotext で読む。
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

    ''' <summary>印刷キュー（CUPS）が空になるのを待ち、PDF プリンタ（cups-pdf）が書いた PDF の数を返す</summary>
    Private Function Printed() As Integer
        Dim dir = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Dim limit = DateTime.Now.AddSeconds(60)
        Do
            Dim p = Process.Start(New ProcessStartInfo("lpstat", "-o") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim queued = p.StandardOutput.ReadToEnd() : p.WaitForExit()
            If queued.Trim() = "" OrElse DateTime.Now > limit Then Exit Do
            Application.DoEvents() : Threading.Thread.Sleep(200)
        Loop
        Return If(Directory.Exists(dir), Directory.GetFiles(dir, "*.pdf").Length, 0)
    End Function

    ''' <summary>最後に書かれた PDF の文字（pdftotext）</summary>
    Private Function NewestPdfText() As String
        Dim pdf = New DirectoryInfo(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")).GetFiles("*.pdf").OrderBy(Function(f) f.LastWriteTimeUtc).Last()
        Dim p = Process.Start(New ProcessStartInfo("pdftotext", """" & pdf.FullName & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim text = p.StandardOutput.ReadToEnd() : p.WaitForExit()
        Return text
    End Function

    ''' <summary>印刷プレビューを開いて閉じる</summary>
    Private Sub Preview(item As System.Windows.Forms.ToolStripMenuItem)
        Fx.OnForm(Of PrintPreviewDialog)(Sub(d) d.Close())
        item.PerformClick()
    End Sub

    ' スクリプト印刷：プレビューの後の印刷はプリンタに届き、印刷の後のプレビューは印刷しない
    <Fact> Public Sub ScriptPrintAfterPreviewReachesThePrinterOnce()
        Fx.Ui(Sub()
                 Dim before = Printed()
                 Preview(M.tsmiScriptPrintView)
                 Fx.AcceptDialog()
                 M.tsmiScriptPrintout.PerformClick()
                 Preview(M.tsmiScriptPrintView)
                 Assert.Equal(before + 1, Printed())
                 Assert.Contains("ID:", NewestPdfText())
             End Sub, 120)
    End Sub

    ' SEED設定印刷：1 ページに収まらない設定も、どの行も印刷される（Mono のプリンタはポイントで置く）
    <Fact> Public Sub SettingsPrintLosesNoLine()
        Fx.Ui(Sub()
                 Fx.Connect(False)
                 M.DispFixedID = 1
                 M.FixedParamPrint = True : M.BasicParamPrint = True : M.MotorParamPrint = True
                 Dim before = Printed()
                 Fx.AcceptDialog()
                 M.設定印刷PToolStripMenuItem.PerformClick()
                 Assert.Equal(before + 1, Printed())
                 Dim lines = CType(GetType(EditorMain).GetField("SetText", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(M), String())
                 Assert.True(lines.Length > 70, lines.Length.ToString())
                 Dim text = Regex.Replace(NewestPdfText(), "\s", "")
                 For Each l In lines.Where(Function(x) Regex.IsMatch(x, "\w"))   ' 区切りの罫線（- だけの行）は pdftotext が次の行と続けて返す
                     Assert.Contains(Regex.Replace(l, "\s", ""), text)
                 Next
             End Sub, 120)
    End Sub
End Class
