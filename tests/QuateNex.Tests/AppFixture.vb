Imports System.Threading
Imports QuateNex

' GUI・カレントフォルダ・ポートを共有するので、テストは並列に走らせない
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' アプリの起動：新しいフォルダに QuateNex.ini を書き、そこをカレント（EditorMain.CurrentFolder）にして、
''' EditorMain の既定インスタンスを専用の UI スレッドで開く。[Collection("App")] のテストで共有する。
''' </summary>
Public Class AppFixture
    Implements IDisposable
    Public Folder As String
    Public Main As EditorMain

    Public Sub New()
        Folder = NewFolder("[System]" & vbCrLf & "Language=0" & vbCrLf)
        Main = Start(Folder)
    End Sub

    ''' <summary>ini の内容を書いた新しいフォルダ</summary>
    Public Shared Function NewFolder(ini As String) As String
        Dim d As String = Path.Combine(Path.GetTempPath(), "qn_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(d)
        File.WriteAllText(Path.Combine(d, "QuateNex.ini"), ini)
        Return d
    End Function

    ''' <summary>folder をカレントにして EditorMain の既定インスタンスを新しい UI スレッドで開く（表示まで待つ）</summary>
    Public Shared Function Start(folder As String) As EditorMain
        Dim main As EditorMain = Nothing, failure As Exception = Nothing
        Dim ready As New ManualResetEvent(False)
        Dim ui As New Thread(Sub()
                                 Try
                                     AddHandler Application.ThreadException, Sub(o, ev)
                                                                                          failure = ev.Exception : ready.Set()
                                                                                      End Sub
                                     Environment.CurrentDirectory = folder
                                     main = Global.QuateNex.My.MyProject.Forms.EditorMain
                                     AddHandler main.Shown, Sub() ready.Set()
                                     Application.Run(main)
                                 Catch ex As Exception
                                     failure = ex : ready.Set()
                                 End Try
                             End Sub)
        ui.SetApartmentState(ApartmentState.STA) : ui.IsBackground = True : ui.Start()
        If Not ready.WaitOne(60000) OrElse failure IsNot Nothing Then Throw New Exception("EditorMain start", failure)
        Return main
    End Function

    ''' <summary>主画面の UI スレッドで実行する</summary>
    Public Sub Ui(a As Action)
        Main.Invoke(a)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Try : Main.Invoke(Sub() Main.Close()) : Catch : End Try
    End Sub
End Class

<CollectionDefinition("App")>
Public Class AppCollection
    Implements ICollectionFixture(Of AppFixture)
End Class
