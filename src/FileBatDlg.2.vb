' Holds shared state for a batch file dialog form: a character-replacement table, per-index flag
' arrays, the target and run count for the read and write work, and bilingual status-message
' tables. The constructor builds the form's controls, and Dispose frees the component container
' before the base form.
Partial Public Class FileBatDlg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pairs by index with FileNameInvalidReplaceTbl: entry i here maps to entry i there, so both
    ''' arrays must keep the same length (nine each, all mapping to underscore).
    ''' </summary>
    Public FileNameInvalidChrTbl() As String = {"""", "*", "/", ":", "<", ">", "?", "\", "|"}
    Public FileNameInvalidReplaceTbl() As String = {"_", "_", "_", "_", "_", "_", "_", "_", "_"}
    ''' <summary>
    ''' VB bounds are inclusive, so (13) gives 14 elements, indices 0 through 13, as in WMCFlag and
    ''' LockFlg's first dimension.
    ''' </summary>
    Public WBCFlag(13) As Integer                               'Write from Base ComboチェックBOXのチェック内容
    Public WMCFlag(13) As Integer                               'Write from MAP ComboチェックBOXのチェック内容
    Public AccessFolder As String = ""                          '操作対象のフォルダー名
    Public BatAbortFlag As Boolean = False                      '中断が選択されたか？
    ''' <summary>
    ''' Declares 14 by 3 elements; the second index runs 0 to 2.
    ''' </summary>
    Public LockFlg(13, 2) As Integer                            'ロックフラグ(Y:0, E:1, R:2)で
    Public ReadID As Integer = 0                                'Readスレッドの処理対象のSEED ID
    Public ReadScr As Integer = 0                               'Readスレッドの処理対象のSEED SCR
    Public ReadCounter As Integer = 0                           'Readスレッドの処理実行数
    Public WriteID As Integer = 0                               'Writeスレッドの処理対象のSEED ID
    Public WriteScr As Integer = 0                              'Writeスレッドの処理対象のSEED SCR
    Public WriteCounter As Integer = 0                          'Writeスレッドの処理実行数

    ''' <summary>
    ''' All eight message tables keep one order, so a single index picks the state in any of them: 0
    ''' in progress, 1 complete, 2 aborted.
    ''' </summary>
    Public R_INFO_J() As String = {"SEEDから読み取り中", "SEEDから読み取り完了", "SEEDから読み取り中断"}           ' SEEDからRead情報 日本語
    Public W_INFO_J() As String = {"SEEDへ書き込み中", "SEEDへ書き込み完了", "SEEDへ書き込み中断"}                  ' SEEDへWrite情報 日本語
    Public R_INFO_E() As String = {"Reading from SEED", "Complete to Read from SEED", "Abort to Read from SEED"}                  ' SEEDからRead情報 英語
    Public W_INFO_E() As String = {"Writing to SEED", "Complete to Write to SEED", "Abort to Write to SEED"}                ' SEEDへWrite情報 英語

    Public FR_INFO_J() As String = {"ファイル読み込み中", "ファイル読み込み完了", "ファイル読み込み中断"}           ' Fileから読み込み情報 日本語
    Public FW_INFO_J() As String = {"ファイル保存中", "ファイル保存完了", "ファイル保存中断"}                      ' Fileへ保存情報 日本語
    Public FR_INFO_E() As String = {"Reading File", "Complete to Read File", "Abort to Read File"}       ' Fileから読み込み情報 英語
    Public FW_INFO_E() As String = {"Writing File", "Complete to Write File", "Abort to Write File"}     ' Fileへ保存情報 英語

    Public COMPLETE_COLOR As Color = Color.MediumSpringGreen

    Private ConnectCount As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The managed container is only released on an explicit dispose, and only when it
            ' exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally makes the base form dispose even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
