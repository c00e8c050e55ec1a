Imports QuateNex

' Define の表を、Input ダイアログと同じ呼び方（Common.ResistSequenceDataLine / PickUpSequenceData /
' EditorMain.ProgramAnalysisItem）で通す
' 主画面の ID 1 の機種・制御モードを変えるので、各テストの後で戻す
<Collection("App")>
Public Class DefineTests
    Implements IDisposable
    ''' <summary>
    ''' Saved holds the model of ID 1 and its motor-control mode, captured when the test instance is
    ''' built, so that Dispose can put both back.
    ''' </summary>
    Private ReadOnly Fx As AppFixture, Saved As Integer()

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test takes its own snapshot of the two
    ''' values it is about to change.
    ''' </summary>
    Public Sub New(fx As AppFixture)
        Me.Fx = fx
        Saved = {fx.Main.ModelName(0), fx.Main.CommonClass.SEED(0).FSet.MtrCtrlType.Mode}
    End Sub

    ''' <summary>
    ''' The restore goes through Fx.Ui because the main form's state belongs to the UI thread, like
    ''' every other change these tests make.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Fx.Ui(Sub()
                  Fx.Main.ModelName(0) = Saved(0) : Fx.Main.CommonClass.SEED(0).FSet.MtrCtrlType.Mode = Saved(1)
              End Sub)
    End Sub

    ''' <summary>
    ''' Mode is forced to 0 so that every test using this helper reads the mode-0 tables for the
    ''' chosen model, whatever the previous test left.
    ''' </summary>
    Private Function Main(ByVal model As Integer) As EditorMain
        Dim em As EditorMain = Fx.Main
        em.ModelName(0) = model
        em.CommonClass.SEED(0).FSet.MtrCtrlType.Mode = 0
        Return em
    End Function

    ' 入力欄の文字列から1行を作る（Input ダイアログの InputOn = True と同じ）
    Private Shared Function Encode(ByVal em As EditorMain, ByVal code As Integer, ByVal start As Integer, ByVal ParamArray texts As String()) As String
        ' src has seven slots, 0 to 6, and texts are placed from index start, so a start of 1
        ' leaves field 0 empty, as the get-info form expects.
        Dim src(6) As String
        For i As Integer = 0 To UBound(texts)
            src(i + start) = texts(i)
        Next
        Dim line As String = ""
        ' InputOn is set only around the call, as the Input dialog does, and is cleared again so
        ' later code does not see a dialog-style call.
        em.InputOn = True
        em.CommonClass.ResistSequenceDataLine(1, line, code, src, start)
        em.InputOn = False
        Return line
    End Function

    ' 1行を Input ダイアログと同じ手順で各パラメータの表示値に戻す
    Private Shared Function Decode(ByVal em As EditorMain, ByVal line As String) As List(Of String)
        ' The first two characters are the command code in hex, and Mid(line, 3) passes only the
        ' parameter characters after it.
        Dim code As Integer = Convert.ToInt32(line.Substring(0, 2), 16)
        Dim result As New List(Of String)
        For i As Integer = 0 To 5
            Dim para As String = ""
            Dim num As Integer = em.CommonClass.PickUpSequenceData(1, code, i, Mid(line, 3), para)
            ' A negative count means the field does not exist for this code, so a form with no
            ' parameters returns an empty list.
            If num < 0 Then Exit For
            result.Add(em.ProgramAnalysisItem(1, 1, code, i, num, line, para))
        Next
        Return result
    End Function

    <Fact>
    Public Sub ComboFormRoundTrip()
        Fx.Ui(Sub()
                  Dim em = Main(2)
                  ' 入力番号リストの 1 番目 = "02:IN2"、状態リストの 1 番目 = "01:ON"
                  Dim line = Encode(em, &H73, 0, "1", "1", "10")
                  ' Tracing the values, "10" is written as 0A, and each combo index 1 becomes the
                  ' code of the list's first entry (02 and 01).
                  Assert.Equal("7302010A0000", line)
                  Assert.Equal({"1", "1", "10"}, Decode(em, line).ToArray())
              End Sub)
    End Sub

    <Fact>
    Public Sub GetInfoFormRoundTrip()
        Fx.Ui(Sub()
                  Dim em = Main(7)
                  ' 欄0 は取得情報の選択、ID リストの 14 番目 = "0F"、AD チャンネルの 2 番目 = "02"
                  Dim line = Encode(em, &H47, 1, "14", "2")
                  Assert.Equal("470F02000000", line)
                  Assert.Equal({"14", "2"}, Decode(em, line).ToArray())
              End Sub)
    End Sub

    <Fact>
    Public Sub LineNumberZeroKeepsTheFollowingFields()
        Fx.Ui(Sub()
                  Dim em = Main(3)
                  ' ループ（回数 0、行 0、終了行 7）：行番号 0 は "01" になり、終了行はその後ろの欄に入る
                  Assert.Equal("760101070000", Encode(em, &H76, 0, "0", "0", "7"))
              End Sub)
    End Sub

    <Fact>
    Public Sub HiddenFormHasNoParameter()
        Fx.Ui(Sub()
                  Dim em = Main(1)
                  ' No texts are passed, so UBound is -1 and the copy loop never runs; every field
                  ' stays unset.
                  Dim line = Encode(em, &H7F, 0)
                  Assert.Equal("7F0000000000", line)
                  Assert.Empty(Decode(em, line))
              End Sub)
    End Sub

    <Fact>
    Public Sub EveryModelListsItsCommandsWithNames()
        Fx.Ui(Sub()
                  ' Models 0 to 9 are each checked under mode 0 and mode 3, since the command
                  ' table depends on both.
                  For model As Integer = 0 To 9
                      For Each mode As Integer In {0, 3}
                          Dim em = Main(model)
                          em.CommonClass.SEED(0).FSet.MtrCtrlType.Mode = mode
                          Dim rows As Integer = em.DefineClass.ElementName_Length(1)
                          For row As Integer = 0 To rows - 1
                              ' Column 0 of a row holds the command code, and columns 1 to 6 hold
                              ' the kind of each of the six parameter fields.
                              Dim code As Integer = em.DefineClass(1, row, 0)
                              ' Each code must be found again at its own row, so a code that also
                              ' appears on an earlier row would fail here.
                              Assert.Equal(row, em.DefineClass.ParamForm_Find(1, 0, code))
                              For col As Integer = 0 To 5
                                  ' コンボ欄のリストは空でない
                                  If em.DefineClass(1, row, col + 1) >= 2 AndAlso code <> &H41 Then
                                      Assert.NotEqual("", em.DefineClass.ParamComboList(1, em.DefineClass(1, row, col + 1), 0))
                                  End If
                              Next
                          Next
                      Next
                  Next
              End Sub)
    End Sub

    <Fact>
    Public Sub CheckRejectsCodeOutsideTheTables()
        Fx.Ui(Sub()
                  Dim em = Main(4)
                  ' Check returns 0 for a code missing from the table and row plus 1 otherwise, so
                  ' a match on row 0 cannot be confused with a miss.
                  Assert.Equal(0, em.DefineClass.ParamForm_Check(1, &H99))
                  Assert.True(em.DefineClass.ParamForm_Check(1, &H63) > 0)   ' 表にあるコードは行+1
                  Assert.Equal(0, em.DefineClass.GetInfoParamForm_Check(1, &H49))
              End Sub)
    End Sub

End Class
