Imports System.Resources
Imports System.IO
Imports System.Threading
Imports QuateNex.Define
Imports System.Runtime.InteropServices
Imports System.IO.Ports
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Security.Permissions
Imports System.Drawing.Printing
Imports NumericUpDownNoHw


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class EditorMain
    Inherits System.Windows.Forms.Form

#Region " API 宣言 "

    ''' <summary>
    ''' CharSet.Auto with no ExactSpelling makes the runtime bind GetPrivateProfileStringW on
    ''' current Windows and pass strings as UTF-16. The StringBuilder is the output buffer, so its
    ''' capacity must be at least nSize characters. The return value is the count of characters
    ''' copied, without the terminating null. A value too long for the buffer is cut to nSize - 1
    ''' characters, and that count is returned. A missing section or key yields lpDefault. A file
    ''' name without a path is looked up in the Windows directory, not the current folder.
    ''' </summary>
    <DllImport("KERNEL32.DLL", EntryPoint:="GetPrivateProfileString", CharSet:=CharSet.Auto)> _
    Public Shared Function GetPrivateProfileString(ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As System.Text.StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    End Function

    ''' <summary>
    ''' No CharSet is given, so the strings go out as ANSI text in the system code page, unlike the
    ''' Unicode reads above and below. Passing Nothing as lpKeyName deletes the whole section, and
    ''' Nothing as lpString deletes just that key. The call returns 0 when the write fails. A file
    ''' name without a path is written into the Windows directory.
    ''' </summary>
    <DllImport("KERNEL32.DLL", EntryPoint:="WritePrivateProfileString")> _
    Public Shared Function WritePrivateProfileString(ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
    End Function

    ''' <summary>
    ''' Returns nDefault when the section or key is missing. Digits followed by other characters
    ''' give the value of the digits, so "12abc" reads as 12. A negative value in the file reads as
    ''' 0.
    ''' </summary>
    <DllImport("KERNEL32.DLL", EntryPoint:="GetPrivateProfileInt", CharSet:=CharSet.Auto)> _
    Public Shared Function GetPrivateProfileInt(ByVal lpAppName As String, ByVal lpKeyName As String, ByVal nDefault As Integer, ByVal lpFileName As String) As Integer
    End Function

    ''' <summary>
    ''' Declared with a String buffer where GetPrivateProfileString takes a StringBuilder. The
    ''' native call fills the buffer with the section's key=value lines, each ended by a null
    ''' character, plus one more null at the end. The return value counts the characters copied
    ''' without that last null. CharSet.Auto binds the Unicode form, as for the other reads.
    ''' </summary>
    <DllImport("KERNEL32.DLL", EntryPoint:="GetPrivateProfileSection", CharSet:=CharSet.Auto)> _
    Public Shared Function GetPrivateProfileSection(ByVal lpAppName As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    End Function

#End Region

#Region " EditorMain.DESIGNER.vb に書かれた、イベント関数以外の Editor 内部で宣言されるフィールド・プロパティー "

#Region " SerialPort タイム・スタンプ "

    ''' <summary>
    ''' SerialPort タイム・スタンプのための monitStart を取得するための Get を行った時刻
    ''' </summary>
    Public tmMonitStart As DateTime

    ''' <summary>
    ''' SerialPort タイム・スタンプのためのコマンド Get による応答 受信時刻
    ''' </summary>
    Public tmMonitWay As DateTime

    ''' <summary>
    ''' TimeSpan is a structure, so until code assigns it, this field holds TimeSpan.Zero, just as
    ''' the two DateTime fields above start at DateTime.MinValue.
    ''' </summary>
    Public tmMonitLapse As TimeSpan

    ''' <summary>
    ''' SerialPort タイム・スタンプのための コマンド Get 一回の 往復 応答時間
    ''' </summary>
    Public RcvTsp As TimeSpan

#End Region

    ''' <summary>
    ''' CAN受信完了数
    ''' </summary>
    Public RcvCnt As UInt32

    ''' <summary>
    ''' 連続指令が中断無しで継続しているフラグ
    ''' </summary>
    Public ContinuousPointGO As Boolean


    ''' <summary>
    ''' SEED2の「ポイントモニタ中」フラグ
    ''' </summary>
    Public PointMonit As Boolean

    ''' <summary>
    ''' 目標位置モニタ中フラグ
    ''' </summary>
    Public TargetPosToMonit As Boolean

    ''' <summary>
    ''' 連続位置決め指令中フラグ
    ''' </summary>
    Public MSMotorContReg As Boolean

    ''' <summary>
    ''' シリアルポート・コンポーネント
    ''' </summary>
    Public SerialPort As SerialPort

#Region " ＣＡＮ受信監視用変数 "

    ''' <summary>
    ''' ターゲットＩＤの連続モーター指令中かどうかを示す配列、シリアルポートからのクレームでON
    ''' </summary>
    Public ReceiveMotorCont() As Boolean

    ''' <summary>
    '''シリアルポートからのクレーム中を示す時刻、１分過ぎれば自動で解除しすべてアクセス可
    ''' </summary>
    Public ReceiveMotorContTime() As DateTime

    ''' <summary>
    ''' 連続モーター指令中有効時間：１分
    ''' </summary>
    Public Const COM_MOTR_CONT_TIME_MAX As Integer = 255

    ''' <summary>
    ''' モニター時連続無応答カウンター
    ''' </summary>
    Public CountOfTimeOut As UInt32

#End Region

#Region " Editor Status "

    ''' <summary>
    ''' 強制停止中フラグ
    ''' </summary>
    Public ForcedOutegeFlag As Boolean


    ''' <summary>
    ''' モニタ・タイマ動作中フラグ
    ''' </summary>
    Public InMonitTimer As Boolean

    ''' <summary>
    ''' 無駄にならないための設定書き換え完了フラグ
    ''' </summary>
    Public UnHoldedFlag As Boolean

    ''' <summary>
    ''' I/O チェックのオン・オフの状態を保持しておく
    ''' </summary>
    Public cbxIOMonitorChecked As Boolean

    ''' <summary>
    ''' モニター チェックのオン・オフの状態を保持しておく
    ''' </summary>
    Public cbxMonitorONChecked As Boolean

    ''' <summary>
    ''' プログラム進行状況モニター チェックのオン・オフの状態を保持しておく
    ''' </summary>
    Public cbxPrgStatusChecked As Boolean

    ''' <summary>
    ''' PC スリープによる COM、CAN情報リセット中であることを示すカウンター
    ''' </summary>
    Public CntResume As Integer

    ''' <summary>
    ''' PC スリープ状態解除による COM、CAN情報リセット中であることを示すカウンター
    ''' </summary>
    Public CntSuspend As Integer

    ''' <summary>
    ''' オフライン・モニター中表示
    ''' </summary>
    Public OfflineWarnFlag As Boolean

#End Region

    ''' <summary>
    ''' ログファイルの名称
    ''' </summary>
    Public SizeLogFileName As String

#End Region

    ' ********************************************************************************
    ' モデルの設定設定
    ' ********************************************************************************

#Region " Form フォーム・サイズ "

    ''' <summary>
    ''' フォーム・サイズのデフォルト値
    ''' </summary>
    Public MainSizeBase As System.Drawing.Size

    ''' <summary>
    ''' スクリプト表示領域のサイズのデフォルト値  
    ''' </summary>
    Public ScrGbxSizeBase As System.Drawing.Size

    ''' <summary>
    ''' スクリプト表示領域へのブランク行（スクロールバーが動作することをユーザーに知らしめるための空間
    ''' </summary>
    Public ScrGbxBlankHeight As Integer

    ''' <summary>
    ''' モニタ画面の表示順序を定義するためのデフォルト位置
    ''' </summary>
    Public ScrPnlLocationBase As Drawing.Point

    ''' <summary>
    ''' ScrPanel のサイズ
    ''' </summary>
    Public ScrPnlSizeBase As System.Drawing.Size

    ''' <summary>
    ''' ScrPanel のピッチ
    ''' </summary>
    Public ScrPnlPitch As Integer

    ''' <summary>
    ''' ID のロケーション
    ''' </summary>
    Public ScrItemLocation() As System.Drawing.Point

    ''' <summary>
    ''' ID のサイズ
    ''' </summary>
    Public ScrItemSize() As System.Drawing.Size

    ''' <summary>
    ''' ID の初期文字列
    ''' </summary>
    Public ScrItemDefTxt() As String

    ''' <summary>
    ''' ID の文字列色
    ''' </summary>
    Public ScrItemFColr() As System.Drawing.Color

    ''' <summary>
    ''' ID の背景色
    ''' </summary>
    Public ScrItemBColr() As System.Drawing.Color

#End Region

#Region " SEED Formal Model "

    ''' <summary>
    ''' 対応可能なモーデル
    ''' </summary>
    Public ModelName() As Integer

    ''' <summary>
    ''' デフォルトのモデル
    ''' </summary>
    Public DefaultModel As Integer

    ''' <summary>
    ''' デフォルトの最大スクリプト
    ''' </summary>
    Public DefaultMaxScript As Integer

    ''' <summary>
    ''' SEED3 モデル番号
    ''' </summary>
    Public Const SEED3_MODEL_NO As Integer = 3

    ''' <summary>
    ''' SEED Model の文字列バージョン
    ''' </summary>
    Public ModelStr() As Object

#End Region

#Region " MS / SEED 切り替え "

    ''' <summary>
    ''' MS / SEED 切り替え 文字列
    ''' </summary>
    Public Const MSStrSEED As String = "SEED"

    ''' <summary>
    ''' MS / BL (SEED+BL)
    ''' </summary>
    Public Const MSStrSEED2 As String = "SEED2"

    ''' <summary>
    ''' SEED3
    ''' </summary>
    Public Const MSStrSEED3 As String = "SEED3"

    ''' <summary>
    ''' MS / DC モーター
    ''' </summary>
    Public Const MSStrMS As String = "MS"

#End Region

#Region " Starup メニュー　PDF ファイル "

    ''' <summary>
    ''' Exact PDF file names with no wildcard, unlike the operation manual patterns below.
    ''' </summary>
    Public Const SEED_PICSEL_START_UP_PDF_J As String = "スタートアップマニュアル_SEED+Picsel_SEED3_V0.701.pdf"

    ''' <summary>
    ''' The English start-up manual name has the same text as the Japanese one, so either display
    ''' language looks for the one file.
    ''' </summary>
    Public Const SEED_PICSEL_START_UP_PDF_E As String = "スタートアップマニュアル_SEED+Picsel_SEED3_V0.701.pdf"

    ''' <summary>
    ''' A plain file name with no wildcard, so a lookup finds at most the one file with exactly this
    ''' name.
    ''' </summary>
    Public Const SEED_PICSEL_INSTRUCTION_MANUAL_J As String = "取扱説明書_SEED+Picsel_SEED3_V0.701.pdf"

    ''' <summary>
    ''' The English instruction manual name has the same text as the Japanese constant, so both
    ''' languages open the same document.
    ''' </summary>
    Public Const SEED_PICSEL_INSTRUCTION_MANUAL_E As String = "取扱説明書_SEED+Picsel_SEED3_V0.701.pdf"

    ''' <summary>
    ''' The operation manual names end in a wildcard, so they are search patterns, not file names:
    ''' any file that starts with this text and ends in .pdf matches.
    ''' </summary>
    Public Const SEED_EDITOR_OPERATION_MANUAL_J As String = "操作マニュアル_SEED Editor*.pdf"

    ''' <summary>
    ''' With the asterisk, a directory search can match several files whose names differ only
    ''' between "Editor" and ".pdf", so whatever uses this pattern gets a list, not a single name.
    ''' </summary>
    Public Const SEED_EDITOR_OPERATION_MANUAL_E As String = "OprManual_SEED Editor*.pdf"


#End Region

#Region " ID Panel ToolTips "

    ''' <summary>
    ''' The right-hand texts below start mid-sentence (" が ..."), so they read correctly only after
    ''' this left-hand text.
    ''' </summary>
    Public Const ToolTipID_L_J As String = "接続している ID"
    ''' <summary>
    ''' Paired with ToolTipID_R_E. That text starts with a space, so joining the two leaves exactly
    ''' one space after "ID".
    ''' </summary>
    Public Const ToolTipID_L_E As String = "Connected ID"
    ''' <summary>
    ''' ToolTip shows each vbCrLf as a line break, so this tip is four lines tall.
    ''' </summary>
    Public Const ToolTipID_R_J As String = " が SEED Driverは青い表示。SEED MSは緑。未接続は白。" & vbCrLf & _
                                           "強制停止中は橙。エラーは赤。一時停止は黄の表示。" & vbCrLf & _
                                           "選択された ID は青いアンダーバー表示。" & vbCrLf & _
                                           "マウス左クリックした ID が選択されます。"
    ''' <summary>
    ''' Like the Japanese right-hand text, it has three vbCrLf breaks, so it too shows as four
    ''' tooltip lines.
    ''' </summary>
    Public Const ToolTipID_R_E As String = " SEED Driver is Blue. SEED MS is Green. Unconnected is White. " & vbCrLf & _
                                           "Forced Outage is Orange. Error Is Red. Pause is yellow." & vbCrLf & _
                                           "Selected ID indicate with blue underbar." & vbCrLf & _
                                           "Select by a Mouse Left button Click."

#End Region

#Region " Point Data ID Panel ToolTips "

    ''' <summary>
    ''' The right-hand texts start mid-sentence and continue this left-hand text. The Japanese
    ''' right-hand part has no leading space, unlike the main ID panel one.
    ''' </summary>
    Public Const ToolTipPDID_L_J As String = "接続している ID"
    ''' <summary>
    ''' English left-hand part for the point data panel. ToolTipPDID_R_E starts with a space, so
    ''' simple concatenation reads correctly.
    ''' </summary>
    Public Const ToolTipPDID_L_E As String = "Connected ID"
    ''' <summary>
    ''' Only three vbCrLf breaks, so the last two sentences run together on the fourth line of the
    ''' tooltip.
    ''' </summary>
    Public Const ToolTipPDID_R_J As String = "が SEED Driverは青い表示。SEED MSは緑。未接続は白。" & vbCrLf & _
                                             "強制停止中は橙。エラーは赤。一時停止は黄の表示。" & vbCrLf & _
                                             "選択された ID は青いアンダーバー表示。" & vbCrLf & _
                                             "マウス左クリックで [ポイントGo] ボタンで動作するIDを選択。" & _
                                             "白い表示の未接続の場合は選択できません。"
    ''' <summary>
    ''' Four vbCrLf breaks make this tip five lines tall, one more than its Japanese counterpart,
    ''' which joins its last two sentences.
    ''' </summary>
    Public Const ToolTipPDID_R_E As String = " SEED Driver is Blue. SEED MS is Green. Unconnected is White." & vbCrLf & _
                                             "Forced Outage is Orange. Error Is Red. Pause is yellow." & vbCrLf & _
                                             "Selected ID indicate with blue underbar." & vbCrLf & _
                                             "Select to Run ID with [Point Go] Button by a Mouse Left Button Click. " & vbCrLf & _
                                             "the White Indication ID is Unconnected, cannot select it."


#End Region

#Region " Lock Information on Tool tip "

    ''' <summary>
    ''' No placeholder, so it can be shown for any locked item without String.Format.
    ''' </summary>
    Public Const TOOLTip_LOCKED_CANNOT_WRITE_J As String = "ロックされて書き込みは出来ません。"
    ''' <summary>
    ''' English counterpart, also free of placeholders.
    ''' </summary>
    Public Const TOOLTip_LOCKED_CANNOT_WRITE_E As String = "Can not write, because Device is Locked."

#Region " Basic Setup Lock Tooptip "
    ''' <summary>
    ''' In the lock tooltips of this block, {0} is the ID.
    ''' </summary>
    Public Const TOOLTip_UNLOCK_BASIC_SETUP_MOUSE_J As String = "マウスクリックで、ID{0}の基本設定のロックを解除します。"
    ''' <summary>
    ''' English form keeps the same single {0} ID argument, so one Format call serves both
    ''' languages.
    ''' </summary>
    Public Const TOOLTip_UNLOCK_BASIC_SETUP_MOUSE_E As String = "Unlock the ID{0} Basic Setup by Mouse Click."
    ''' <summary>
    ''' Fixed text with no ID, unlike the click-to-lock and click-to-unlock tips around it.
    ''' </summary>
    Public Const TOOLTip_UNLOCKED_J As String = "ロックは解除されています。"
    ''' <summary>
    ''' English counterpart, also without an ID placeholder.
    ''' </summary>
    Public Const TOOLTip_UNLOCKED_E As String = "Unlocked."
    ''' <summary>
    ''' Same wording as TOOLTip_BASIC_SETUP_LOCK_J joined with TOOLTip_LOCK_J, but stored as one
    ''' finished string.
    ''' </summary>
    Public Const TOOLTip_LOCK_BASIC_SETUP_MOUSE_J As String = "マウスクリックで、ID{0}の基本設定のロックを設定します。"
    ''' <summary>
    ''' Equals TOOLTip_LOCK_E joined with TOOLTip_BASIC_SETUP_LOCK_E; {0} is still the ID.
    ''' </summary>
    Public Const TOOLTip_LOCK_BASIC_SETUP_MOUSE_E As String = "Lock the ID{0} Basic Setup by Mouse Click."
#End Region

#Region " Motor Initial Setup Lock Tooptip "
    ''' <summary>
    ''' No ID placeholder. The message covers every MS device, not one ID.
    ''' </summary>
    Public Const ToolTip_MS_NO_SUPPORT_MOTOR_J As String = "MSのためモータ初期設定はサポートされていません。"
    ''' <summary>
    ''' English counterpart, with no arguments to fill.
    ''' </summary>
    Public Const ToolTip_MS_NO_SUPPORT_MOTOR_E As String = "MS is not supported Motor Initial Setup."
    ''' <summary>
    ''' Equals TOOLTip_MOTOR_SETUP_LOCK_J joined with TOOLTip_UNLOCK_J. {0} is the ID.
    ''' </summary>
    Public Const TOOLTip_UNLOCK_MOTOR_SETUP_MOUSE_J As String = "マウスクリックで、ID{0}のモータ初期設定のロックを解除します。"
    ''' <summary>
    ''' Unlock wording for the motor initial setup. {0} takes the same ID argument as the Japanese
    ''' form.
    ''' </summary>
    Public Const TOOLTip_UNLOCK_MOTOR_SETUP_MOUSE_E As String = "Unlock the ID{0} Motor Initial Setup by Mouse Click."
    ''' <summary>
    ''' Equals TOOLTip_MOTOR_SETUP_LOCK_J joined with TOOLTip_LOCK_J, so either way of building the
    ''' text gives the same result.
    ''' </summary>
    Public Const TOOLTip_LOCK_MOTOR_SETUP_MOUSE_J As String = "マウスクリックで、ID{0}のモータ初期設定のロックを設定します。"
    ''' <summary>
    ''' Lock wording for the motor initial setup. {0} is the ID.
    ''' </summary>
    Public Const TOOLTip_LOCK_MOTOR_SETUP_MOUSE_E As String = "Lock the ID{0} Motor Initial Setup by Mouse Click."
#End Region

#Region " Program Memory Lock Tooptip "
    ''' <summary>
    ''' Equals TOOLTip_PROGRAM_SETUP_LOCK_J joined with TOOLTip_UNLOCK_J. It covers script and point
    ''' data together.
    ''' </summary>
    Public Const TOOLTip_UNLOCK_PROGRAM_MOUSE_J As String = "マウスクリックで、ID{0}のスクリプトとポイント・データのロックを解除します。"
    ''' <summary>
    ''' English unlock tip for the program memory. {0} is the ID.
    ''' </summary>
    Public Const TOOLTip_UNLOCK_PROGRAM_MOUSE_E As String = "Unlock the ID{0} Script and Point Data by Mouse Click."
    ''' <summary>
    ''' Equals TOOLTip_PROGRAM_SETUP_LOCK_J joined with TOOLTip_LOCK_J.
    ''' </summary>
    Public Const TOOLTip_LOCK_PROGRAM_MOUSE_J As String = "マウスクリックで、ID{0}のスクリプトとポイント・データのロックを設定します。"
    ''' <summary>
    ''' English lock tip for the program memory. {0} is the ID.
    ''' </summary>
    Public Const TOOLTip_LOCK_PROGRAM_MOUSE_E As String = "Lock the ID{0} Script and Point Data by Mouse Click."
#End Region

    ''' <summary>
    ''' The Japanese text stops after the object particle and reads as a sentence only with
    ''' TOOLTip_LOCK_J or TOOLTip_UNLOCK_J after it. The English text starts with a space and needs
    ''' TOOLTip_LOCK_E or TOOLTip_UNLOCK_E before it. For example, "Lock" &amp; " the ID{0} Basic
    ''' Setup by Mouse Click." gives "Lock the ID{0} Basic Setup by Mouse Click.". {0} is still open
    ''' after joining.
    ''' </summary>
    Public Const TOOLTip_BASIC_SETUP_LOCK_J As String = "マウスクリックで、ID{0}の基本設定のロックを"
    ''' <summary>
    ''' The leading space lets "Lock" or "Unlock" be placed directly in front of it with no
    ''' separator added.
    ''' </summary>
    Public Const TOOLTip_BASIC_SETUP_LOCK_E As String = " the ID{0} Basic Setup by Mouse Click."
    ''' <summary>
    ''' Motor initial setup stem. Only TOOLTip_LOCK_J or TOOLTip_UNLOCK_J after it finishes the
    ''' sentence.
    ''' </summary>
    Public Const TOOLTip_MOTOR_SETUP_LOCK_J As String = "マウスクリックで、ID{0}のモータ初期設定のロックを"
    ''' <summary>
    ''' Motor initial setup stem in English, starting with a space like the basic setup stem.
    ''' </summary>
    Public Const TOOLTip_MOTOR_SETUP_LOCK_E As String = " the ID{0} Motot Initial Setup by Mouse Click."
    ''' <summary>
    ''' Program memory stem. Joined with TOOLTip_LOCK_J it equals TOOLTip_LOCK_PROGRAM_MOUSE_J
    ''' exactly.
    ''' </summary>
    Public Const TOOLTip_PROGRAM_SETUP_LOCK_J As String = "マウスクリックで、ID{0}のスクリプトとポイント・データのロックを"
    ''' <summary>
    ''' Program memory stem in English. "Unlock" in front of it gives a full sentence with {0} still
    ''' open.
    ''' </summary>
    Public Const TOOLTip_PROGRAM_SETUP_LOCK_E As String = " the ID{0} Script and point Data Setup by Mouse Click."

    ''' <summary>
    ''' Japanese endings are appended after one of the *_SETUP_LOCK_J stems. The English words
    ''' "Lock" and "Unlock" go before the matching _E stem instead, so the join order differs by
    ''' language.
    ''' </summary>
    Public Const TOOLTip_LOCK_J As String = "設定します。"
    ''' <summary>
    ''' For example, "Lock" &amp; " the ID{0} Script and point Data Setup by Mouse Click." gives the
    ''' finished English tooltip.
    ''' </summary>
    Public Const TOOLTip_LOCK_E As String = "Lock"

    ''' <summary>
    ''' For example, TOOLTip_BASIC_SETUP_LOCK_J &amp; "解除します。" gives exactly
    ''' TOOLTip_UNLOCK_BASIC_SETUP_MOUSE_J.
    ''' </summary>
    Public Const TOOLTip_UNLOCK_J As String = "解除します。"
    ''' <summary>
    ''' "Unlock" &amp; TOOLTip_BASIC_SETUP_LOCK_E gives exactly TOOLTip_UNLOCK_BASIC_SETUP_MOUSE_E,
    ''' with {0} still open.
    ''' </summary>
    Public Const TOOLTip_UNLOCK_E As String = "Unlock"


#End Region

    ''' <summary>
    ''' Tip for script lines that open for editing only on double click, unlike the variant below
    ''' that also accepts Enter.
    ''' </summary>
    Public Const TOOLTip_SCRIPT_DOUBLECLICK_J As String = "マウスのダブルクリックで編集。"
    ''' <summary>
    ''' English counterpart. It has no placeholders, so it is shown as is.
    ''' </summary>
    Public Const TOOLTip_SCRIPT_DOUBLECLICK_E As String = "By the Mouse Double Click to Editting."

    ''' <summary>
    ''' Variant naming both Enter and double click, for places where the Enter key also starts
    ''' editing.
    ''' </summary>
    Public Const TOOLTip_SCRIPT_ENTER_DOUBLECLICK_J As String = "[Enter] か、マウスのダブルクリックで編集。"
    ''' <summary>
    ''' English counterpart of the Enter-or-double-click tip.
    ''' </summary>
    Public Const TOOLTip_SCRIPT_ENTER_DOUBLECLICK_E As String = "By the Enter or the Mouse Double Click to Editting."

#Region " エラー メッセージ・ボックス "

    ''' <summary>
    ''' システム・エラー発生
    ''' </summary>
    Public Const ERR_MSG_STATUS_BAR_J As String = "エラーが発生しました。" & vbCrLf & "ステータスバーのメッセージを確認して下さい。"
    ''' <summary>
    ''' The vbCrLf puts the instruction to check the status bar on a second line of the message box.
    ''' </summary>
    Public Const ERR_MSG_STATUS_BAR_E As String = "An Error occured." & vbCrLf & "Confirm the Status Bar Message."

    ''' <summary>
    ''' アンドゥ時の異常を発見
    ''' </summary>
    Public Const ERR_MSG_UNDO_LINE_J As String = "データ異常 アンドゥ：{0} {1}行目 [{2}]"
    ''' <summary>
    ''' {0} comes before the line number and {2} is shown in square brackets. The English form keeps
    ''' the same argument order.
    ''' </summary>
    Public Const ERR_MSG_UNDO_LINE_E As String = "Data Error Undo : {0} line No. {1} [{2}]"

    ''' <summary>
    ''' アンドゥ時の異常を発見
    ''' </summary>
    Public Const ERR_MSG_UNDO_NODATA_J As String = "データ異常 アンドゥ：{0} {1}行目 データ無し"
    ''' <summary>
    ''' Takes the same {0} and {1} as ERR_MSG_UNDO_LINE but no {2}, since there is no data to show.
    ''' </summary>
    Public Const ERR_MSG_UNDO_NODATA_E As String = "Data Error Undo : {0} line No. {1} is no data"

    ''' <summary>
    ''' データ不整合発見
    ''' </summary>
    Public Const ERR_MSG_EDIT_BUFFER_MISMATCH_J As String = "Line : {0}で編集バッファの不整合を発見しました。" & vbCrLf & _
                                                            "編集を中断しますので、編集メニューの[やり直し(&R)]で、ひとつ前に戻って下さい。"
    ''' <summary>
    ''' One {0} for the line, as in the Japanese form. The second line names the menu item to use
    ''' next.
    ''' </summary>
    Public Const ERR_MSG_EDIT_BUFFER_MISMATCH_E As String = "Found the Editting Buffer Mismatch at Line : {0}." & vbCrLf & _
                                                            "Please Reverse One Step by [Redo(&R)]."

    ''' <summary>
    ''' スクリプト一括送信中の例外
    ''' </summary>
    Public Const ERR_MSG_EXCEPTION_BATCH_TRANSMIT_SCRIPT_J As String = "スクリプト送信中 : "
    ''' <summary>
    ''' Ends with " : ", so whatever detail follows is appended directly after it.
    ''' </summary>
    Public Const ERR_MSG_EXCEPTION_BATCH_TRANSMIT_SCRIPT_E As String = "Transmitting Script : "

    ''' <summary>
    ''' ファイル読み込み中の例外
    ''' </summary>
    Public Const ERR_MSG_EXCEPTION_FILE_BATCH_READ_J As String = "ファイル読み込み : "
    ''' <summary>
    ''' Lead-in for a file-read exception. The detail text goes straight after the colon and space.
    ''' </summary>
    Public Const ERR_MSG_EXCEPTION_FILE_BATCH_READ_E As String = "File Read : "

    ''' <summary>
    ''' ファイル書き込み中の例外
    ''' </summary>
    Public Const ERR_MSG_EXCEPTION_FILE_BATCH_SAVE_J As String = "一括ファイル保存中 : "
    ''' <summary>
    ''' Ends with " : ", so the exception detail follows on the same line.
    ''' </summary>
    Public Const ERR_MSG_EXCEPTION_FILE_BATCH_SAVE_E As String = "Batch File一括ファイル保存中 : "

    ''' <summary>
    ''' Two trailing spaces pad the end of the text. There are no placeholders.
    ''' </summary>
    Public Const ERR_MSG_CAN_NOTREAD_SETUP_FOR_EDIT_J As String = "CANインターフェースがエラーを返したので、編集に必要な設定パラメータの読み出しが出来ません。  "
    ''' <summary>
    ''' English counterpart, also ending in two spaces.
    ''' </summary>
    Public Const ERR_MSG_CAN_NOTREAD_SETUP_FOR_EDIT_E As String = "CAN Interface response Error. Could not read Setup Parameter for Edit.  "

    ''' <summary>
    ''' Fixed text for the case where the motor initial setup screen cannot refresh its values. No
    ''' ID placeholder.
    ''' </summary>
    Public Const ERR_MSG_CAN_MOTOR_SETUP_FORR_DISP_J As String = "接続中のSEEDはCANインターフェースのエラーを返しましたので、表示しているモータ初期設定画面の表示パラメータの読み出しが出来ません。  "
    ''' <summary>
    ''' English counterpart, with no arguments.
    ''' </summary>
    Public Const ERR_MSG_CAN_MOTOR_SETUP_FORR_DISP_E As String = "Connected CAN Interfacse response Error. Could not read Motor Initial Setup Parameter for Disp.  "

#Region " Password "

    ''' <summary>
    ''' Two vbCrLf in a row leave a blank line between the failure and its likely cause.
    ''' </summary>
    Public Const ERR_MSG_UNLOCK_FAIL_J As String = "ロック解除できませんでした。" & vbCrLf & vbCrLf & _
                                                    "解除コードが異なっています。"
    ''' <summary>
    ''' The same blank-line layout as the Japanese text.
    ''' </summary>
    Public Const ERR_MSG_UNLOCK_FAIL_E As String = "Could not Unlock." & vbCrLf & vbCrLf & _
                                                    "Maybe, Lock Code is different."

#End Region

#Region " USB-CAN Interface CAN bit rate command[S8] failed. "
    ''' <summary>
    ''' No ID, unlike ERR_MSG_CANUSB_RESP_ERR_J, which also names the ID to check.
    ''' </summary>
    Public Const ERR_MSG_CANUSB_ERROR_RESPONSE_J As String = "USB-CANインターフェースは、エラーを返しました。"
    ''' <summary>
    ''' English counterpart, with no arguments.
    ''' </summary>
    Public Const ERR_MSG_CANUSB_ERROR_RESPONSE_E As String = "USB-CAN Interface response error code."
#End Region

    ''' <summary>
    ''' Accepted range is 1 to 65535, both inclusive. 0 is rejected, and 65536 no longer fits in 16
    ''' bits.
    ''' </summary>
    Public Const ERR_MSG_MT_ENC_PULSE_J As String = "ＳＥＥＤ２では、モータパルスとエンコーダパルスは、" & vbCrLf & _
                                                    "1 - 65535 の範囲で入力して下さい。"
    ''' <summary>
    ''' Single line, while the Japanese form breaks after the first clause; both give the same
    ''' 1-65535 range.
    ''' </summary>
    Public Const ERR_MSG_MT_ENC_PULSE_E As String = "SEED2, input a motor pulse and the encoder pulse in the range of 1-65,535."

#Region " タイム アウト "
    ''' <summary>
    ''' In each timeout message of this block, {0} is the ID and {1} the number of seconds. The
    ''' English texts put {1} before {0}; String.Format placeholders are numbered, so callers pass
    ''' the arguments in the same order for both languages.
    ''' </summary>
    Public Const ERR_MSG_VERGET_TIMEOUT_J As String = "ID{0}のバージョン取得でタイムアウト( {1} 秒)が発生しました。"
    ''' <summary>
    ''' English form names {1} (seconds) before {0} (ID). Callers still pass the ID first.
    ''' </summary>
    Public Const ERR_MSG_VERGET_TIMEOUT_E As String = "Time out ({1}s) occured ID{0} during Version Information read."


    ''' <summary>
    ''' Same arguments as the version timeout: {0} is the ID and {1} the seconds.
    ''' </summary>
    Public Const ERR_MSG_TRGGET_TIMEOUT_J As String = "ID{0}の目標位置取得でタイムアウト( {1} 秒)が発生しました。"
    ''' <summary>
    ''' English form again places the seconds ahead of the ID in the text.
    ''' </summary>
    Public Const ERR_MSG_TRGGET_TIMEOUT_E As String = "Time out ({1}s) occured ID{0} during Target Position Information read."


    ''' <summary>
    ''' I/O read timeout, with {0} the ID and {1} the seconds waited.
    ''' </summary>
    Public Const ERR_MSG_IOGET_TIMEOUT_J As String = "ID{0}のIO情報取得でタイムアウト( {1} 秒)が発生しました。"
    ''' <summary>
    ''' English counterpart, with the argument order unchanged.
    ''' </summary>
    Public Const ERR_MSG_IOGET_TIMEOUT_E As String = "Time out ({1}s) occured ID{0} during I/O Information read."


    ''' <summary>
    ''' AD read timeout. The arguments match the rest of this block.
    ''' </summary>
    Public Const ERR_MSG_ADGET_TIMEOUT_J As String = "ID{0}のAD情報取得でタイムアウト( {1} 秒)が発生しました。"
    ''' <summary>
    ''' English counterpart, naming {1} before {0}.
    ''' </summary>
    Public Const ERR_MSG_ADGET_TIMEOUT_E As String = "Time out ({1}s) occured ID{0} during AD Information read."


    ''' <summary>
    ''' System sensor read timeout, with {0} the ID and {1} the seconds.
    ''' </summary>
    Public Const ERR_MSG_SENSGET_TIMEOUT_J As String = "ID{0}のシステムセンサ情報取得でタイムアウト( {1} 秒)が発生しました。"
    ''' <summary>
    ''' English counterpart, using the same two arguments.
    ''' </summary>
    Public Const ERR_MSG_SENSGET_TIMEOUT_E As String = "Time out ({1}s) occured ID{0} during System Sensor Information read."


    ''' <summary>
    ''' Current read timeout, with {0} the ID and {1} the seconds.
    ''' </summary>
    Public Const ERR_MSG_CURGET_TIMEOUT_J As String = "ID{0}の電流値取得でタイムアウト( {1} 秒)が発生しました。"
    ''' <summary>
    ''' English counterpart, using the same arguments.
    ''' </summary>
    Public Const ERR_MSG_CURGET_TIMEOUT_E As String = "Time out ({1}s) occured ID{0} during Current Information read."

#End Region

    ''' <summary>
    ''' {0} is the ID that was asked and {1} the ID that answered.
    ''' </summary>
    Public Const ERR_MSG_BAD_ID_RESPONSE_J As String = "ID{0}の動作情報取得でID{1}が応答しました。"
    ''' <summary>
    ''' English form shows {1} before {0}, so the answering ID is named first while the arguments
    ''' stay in place.
    ''' </summary>
    Public Const ERR_MSG_BAD_ID_RESPONSE_E As String = "Varied ID{1} response in Motion Information Command to ID{0}."

    ''' <summary>
    ''' {0} is the ID that may be busy sending. One argument only.
    ''' </summary>
    Public Const ERR_MSG_ID_COMM_OUT_J As String = "ID{0}は通信出力中の可能性があります。"
    ''' <summary>
    ''' English counterpart with the same single {0}.
    ''' </summary>
    Public Const ERR_MSG_ID_COMM_OUT_E As String = "ID{0} has possibilities in the communication output."

    ''' <summary>
    ''' Same arguments as ERR_MSG_BAD_ID_RESPONSE: {0} is the ID asked, {1} the ID that answered.
    ''' </summary>
    Public Const ERR_MSG_BAD_ID_BAD_RESPONSE_J As String = "ID{0}の動作情報取得でID{1}が異なった応答をしました。"
    ''' <summary>
    ''' English form leads with the answering ID {1}, as ERR_MSG_BAD_ID_RESPONSE_E does.
    ''' </summary>
    Public Const ERR_MSG_BAD_ID_BAD_RESPONSE_E As String = "Varied ID{1} response different in Motion Information Command to ID{0}."

    ''' <summary>
    ''' {0} is the ID and {1} the seconds waited for the motion information answer.
    ''' </summary>
    Public Const ERR_MSG_MT_INFO_TIMEOUT_J As String = "ID{0}の動作情報取得でタイムアウト( {1} 秒)が発生しました。"
    ''' <summary>
    ''' English form keeps {0} first, unlike most timeout texts in this class, with spaces inside
    ''' the parentheses around {1}.
    ''' </summary>
    Public Const ERR_MSG_MT_INFO_TIMEOUT_E As String = "ID{0}. Time out ( {1} s) occurd on the Command of Get Driver State."

#Region " ファイル保存 "

    ''' <summary>
    ''' Lead-in ending in " : ". The error detail is appended after it.
    ''' </summary>
    Public Const ERR_MSG_POIN_DATA_READ_J As String = "ポイントデータ読み込みエラー : "
    ''' <summary>
    ''' English counterpart, ending in " : " so the detail follows on the same line.
    ''' </summary>
    Public Const ERR_MSG_POIN_DATA_READ_E As String = "Point Data Faile Read Error : "

    ' 保存

    Public Const ERR_MSG_POINT_DATA_SAVE_J As String = "ポイントデータファイル保存エラー "
    ''' <summary>
    ''' English save lead-in ends with " : ", while the Japanese one ends with a bare space.
    ''' </summary>
    Public Const ERR_MSG_POINT_DATA_SAVE_E As String = "Point Data File Save Error : "

#End Region

    ''' <summary>
    ''' {0} is the script line that failed.
    ''' </summary>
    Public Const ERR_MSG_SCRIPT_READ_N_LINE_J As String = "{0}行目のスクリプト読み取りに失敗しました。"
    ''' <summary>
    ''' English counterpart. {0} is the line number, as in the Japanese text.
    ''' </summary>
    Public Const ERR_MSG_SCRIPT_READ_N_LINE_E As String = "An Error occured during Script read {0} line."

    ''' <summary>
    ''' Lead-in ending in " : ". The receive error detail follows it.
    ''' </summary>
    Public Const ERR_MSG_SCRIPT_RECEIVE_J As String = "スクリプト受信 : "
    ''' <summary>
    ''' English counterpart, ending in " : ".
    ''' </summary>
    Public Const ERR_MSG_SCRIPT_RECEIVE_E As String = "Script receive : "

    ''' <summary>
    ''' {0} and {1} are the counts left in the read and write buffers. The trailing vbCrLf lets more
    ''' text follow on a new line.
    ''' </summary>
    Public Const ERR_MSG_SERIAL_CLOSE_BUFFER_LEFT_J As String = "シリアルポート・クローズ直前で、バッファにデータが残っています。" & vbCrLf & _
                                                               "リードバッファ：{0}" & vbCrLf & _
                                                               "ライトバッファ：{1}" & vbCrLf
    ''' <summary>
    ''' Same text and arguments as WRN_MSG_CLOSE_LEFT_BUFFER_E, but with lowercase "serial port".
    ''' </summary>
    Public Const ERR_MSG_SERIAL_CLOSE_BUFFER_LEFT_E As String = "Just before serial port closing, data are left in the buffer." & vbCrLf & _
                                                               "Read Buffer  : {0}" & vbCrLf & _
                                                               "Write Buffer : {1}" & vbCrLf

#Region " Password "

    ''' <summary>
    ''' Plain password failure text, with no placeholders.
    ''' </summary>
    Public Const ERR_MSG_PASSWORD_J As String = "パスワードが正しくありません。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_PASSWORD_E As String = "Password is not right."

    ''' <summary>
    ''' For a mismatch between the new password and its confirmation. It ends with a trailing space.
    ''' </summary>
    Public Const ERR_CONFIRM_PASSWORD_J As String = "新しいパスワードと新しいパスワードの確認入力が異なっています！ "
    ''' <summary>
    ''' English counterpart of the confirmation mismatch.
    ''' </summary>
    Public Const ERR_CONFIRM_PASSWORD_E As String = "The confirmation input of the new password is different from a new password ! "

    ''' <summary>
    ''' For a wrong old password during a change, kept separate from the general ERR_MSG_PASSWORD
    ''' text.
    ''' </summary>
    Public Const ERR_MSG_OLD_PASSWORD_J As String = "古いパスワードが正しくありません！ "
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_OLD_PASSWORD_E As String = "the old password is not right !"

#End Region

    ''' <summary>
    ''' {0} is the ID, {1} the point number and {2} the item that came back wrong. The English form
    ''' orders them {0}, {2}, {1}; the arguments stay the same.
    ''' </summary>
    Public Const ERR_MSG_DIFFERENT_POINT_RESP_J As String = "ID{0}のSEEDが ポイント {1} に誤った {2}を返しました。"
    ''' <summary>
    ''' English form has no space before {2}, so the item text passed in should begin with a space.
    ''' </summary>
    Public Const ERR_MSG_DIFFERENT_POINT_RESP_E As String = "ID{0} SEED response wrong{2} to Point {1}."

    ''' <summary>
    ''' {0} is the ID that was asked and {1} the ID that answered.
    ''' </summary>
    Public Const ERR_MSG_DIFFERENT_ID_RESP_J As String = "ID{0}のSEEDが ID{1}を返しました。"
    ''' <summary>
    ''' English form adds the bracketed name AllPointRead() after the ID text; the Japanese form
    ''' does not.
    ''' </summary>
    Public Const ERR_MSG_DIFFERENT_ID_RESP_E As String = "ID{0} SEED response ID{1}.[AllPointRead()]"

    ''' <summary>
    ''' {0} is the ID whose connection and power should be checked.
    ''' </summary>
    Public Const ERR_MSG_CANUSB_RESP_ERR_J As String = "USB-CANインターフェースは、エラーを返しました。ID{0}のSEED接続・電源供給を確認してください。"
    ''' <summary>
    ''' English counterpart; {0} is again the ID to check.
    ''' </summary>
    Public Const ERR_MSG_CANUSB_RESP_ERR_E As String = "USB-CAN Interface response error code. Confirm ID{0} device connection and power supply."

    ''' <summary>
    ''' {0} is the number of seconds without a response.
    ''' </summary>
    Public Const ERR_MSG_NO_RESPONSE_SEC_J As String = "{0}[秒] 応答がありませんでした。"
    ''' <summary>
    ''' English counterpart; {0} is the number of seconds, shown before "[s]".
    ''' </summary>
    Public Const ERR_MSG_NO_RESPONSE_SEC_E As String = "No response for {0}[s]."

#Region "USB-CAN Interface ID Change command[R] failed. "

    ''' <summary>
    ''' No placeholders. The text names the S8 command directly.
    ''' </summary>
    Public Const ERR_MSG_CANUSB_S8_FAIL_J As String = "USB-CANインターフェース 通信レートコマンド[S8]が失敗しました。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_CANUSB_S8_FAIL_E As String = "USB-CAN Interface CAN bit rate command[S8] failed."

#End Region

#Region " Renew ROM "
    ''' <summary>
    ''' In the ROM renewal messages of this block, {0} is the ID.
    ''' </summary>
    Public Const ERR_MSG_RENEW_BASIC_SETUP_ROM_FAIL_J As String = "ID {0} の基本設定のROM更新が失敗した可能性があります。"
    ''' <summary>
    ''' English counterpart; {0} is the ID whose basic setup renewal may have failed.
    ''' </summary>
    Public Const ERR_MSG_RENEW_BASIC_SETUP_ROM_FAIL_E As String = "The Renew of the ID {0} Basic Setup might fail."
    ''' <summary>
    ''' {0} is the ID whose basic setup send was stopped.
    ''' </summary>
    Public Const ERR_MSG_SEND_BASIC_SETUP_ABORTED_J As String = "ID {0} の基本設定の送信は中断されました。"
    ''' <summary>
    ''' English counterpart, with the same {0}.
    ''' </summary>
    Public Const ERR_MSG_SEND_BASIC_SETUP_ABORTED_E As String = "The Sending of the ID {0} Basic Setup  was aborted."
    ''' <summary>
    ''' No ID, unlike the renewal messages next to it.
    ''' </summary>
    Public Const ERR_MSG_NOT_COMPLETE_RENEW_ROM_J As String = "ROMの更新は行われませんでした。"
    ''' <summary>
    ''' English counterpart, with no arguments.
    ''' </summary>
    Public Const ERR_MSG_NOT_COMPLETE_RENEW_ROM_E As String = "It's not Complete to Renew ROM."
    ''' <summary>
    ''' Ends with a full-width space for padding. No placeholders.
    ''' </summary>
    Public Const ERR_MSG_NOT_CONNECTED_J As String = "SEED は接続されていません。　"
    ''' <summary>
    ''' English counterpart, ending with two spaces.
    ''' </summary>
    Public Const ERR_MSG_NOT_CONNECTED_E As String = "SEED is not connected.  "
    ''' <summary>
    ''' {0} is the ID. The wording is the same as ERR_MSG_RENEW_BASIC_SETUP_ROM_FAIL_J.
    ''' </summary>
    Public Const ERR_MSG_RENEW_MOTOR_SETUP_ROM_FAIL_J As String = "ID {0} の基本設定のROM更新が失敗した可能性があります。"
    ''' <summary>
    ''' {0} is the ID. The text matches ERR_MSG_RENEW_BASIC_SETUP_ROM_FAIL_E.
    ''' </summary>
    Public Const ERR_MSG_RENEW_MOTOR_SETUP_ROM_FAIL_E As String = "The Renew of the ID {0} Basic Setup might fail."
    ''' <summary>
    ''' {0} is the ID whose motor initial setup send was stopped.
    ''' </summary>
    Public Const ERR_MSG_SEND_MOTOR_SETUP_ABORTED_J As String = "ID {0} のモータ初期設定の送信は中断されました。"
    ''' <summary>
    ''' English counterpart, with the same {0}.
    ''' </summary>
    Public Const ERR_MSG_SEND_MOTOR_SETUP_ABORTED_E As String = "The Sending of the ID {0} Motor Initial Setup  was aborted."

#End Region

    ''' <summary>
    ''' {0} is the ID, {1} the point, {2} the plus-direction limit and {3} the minus-direction
    ''' limit.
    ''' </summary>
    Public Const ERR_MSG_POINT_SOFTLIMIT_J As String = "ID:{0} ポイント:{1}" & vbCrLf & _
                                                       "指定位置がソフトウェアリミット（ﾌﾟﾗｽ方向） ({2}) か" & vbCrLf & _
                                                       "ソフトウェアリミット（ﾏｲﾅｽ方向） ({3}) のリミットを越えています。" & vbCrLf
    ''' <summary>
    ''' English counterpart, with the same four arguments in the same places and the same trailing
    ''' vbCrLf.
    ''' </summary>
    Public Const ERR_MSG_POINT_SOFTLIMIT_E As String = "ID:{0} Point:{1}" & vbCrLf & _
                                                       "Position is over a software limit (Plus direction) ({2}) or " & vbCrLf & _
                                                       "software limit (Minus direction) ({3})." & vbCrLf

    ''' <summary>
    ''' 65535 is 2^16 - 1, the largest unsigned 16-bit value.
    ''' </summary>
    Public Const ERR_MSG_OVER_16BIT_J As String = "値が入力可能な範囲 (65535) を超えています。"
    ''' <summary>
    ''' English counterpart. The bound 65535 is written into the text, not passed as an argument.
    ''' </summary>
    Public Const ERR_MSG_OVER_16BIT_E As String = "The value is over range (65535) of input."

    ''' <summary>
    ''' No placeholders. It is shown when input contains a character other than a digit.
    ''' </summary>
    Public Const ERR_MSG_NOT_NUMERIC_J As String = "数値以外の文字が入力されました。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_NOT_NUMERIC_E As String = "Except the numerical value was input."


#Region " USB-CAN Interface Time stamp mode command[V] failed. "

    ''' <summary>
    ''' Text names the V command. No placeholders.
    ''' </summary>
    Public Const ERR_MSG_CANUSB_V_FAIL_J As String = "USB-CANインターフェース バージョン番号取得 コマンド[V]が失敗しました。"
    ''' <summary>
    ''' English counterpart; the command letter in brackets is the same V.
    ''' </summary>
    Public Const ERR_MSG_CANUSB_V_FAIL_E As String = "USB-CAN Interface Time stamp mode command[V] failed."

#End Region

#Region "USB-CAN Interface Get Version command[Z1] failed. "

    ''' <summary>
    ''' Text names the Z1 command. No placeholders.
    ''' </summary>
    Public Const ERR_MSG_CANUSB_Z1_FAIL_J As String = "USB-CANインターフェース タイム・スタンプ・モード コマンド[Z1]が失敗しました。"
    ''' <summary>
    ''' English counterpart, naming Z1.
    ''' </summary>
    Public Const ERR_MSG_CANUSB_Z1_FAIL_E As String = "USB-CAN Interface Get Version command[Z1] failed."

#End Region

#Region "USB-CAN Interface Open command[O] failed. "

    ''' <summary>
    ''' Text names the O command. No placeholders.
    ''' </summary>
    Public Const ERR_MSG_CANUSB_O_FAIL_J As String = "USB-CANインターフェース オ－プンコマンド[O]が失敗しました。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_CANUSB_O_FAIL_E As String = "USB-CAN Interface Open command[O] failed."

#End Region

#Region " Connect "

    ''' <summary>
    ''' General CAN port connection failure, with no detail placeholder.
    ''' </summary>
    Public Const ERR_MSG_CAN_CONNECT_J As String = "CANポート接続中にエラーが発生しました。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_CAN_CONNECT_E As String = "Occured Error during CAN port connect."

    ''' <summary>
    ''' Used when closing the interface before changing serial port settings fails.
    ''' </summary>
    Public Const ERR_MSG_CANUSB_SETUP_CLOSE_J As String = "シリアルポート設定のために、CANUSBをクローズしようとしましたが、エラーが発生しました。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_CANUSB_SETUP_CLOSE_E As String = "An Error occured CANUSB Close for Serial Port Setup."


#End Region

#Region " USB-CAN Interface Get command[I] failed. "

    ''' <summary>
    ''' {0} is the ID and {1} the model shown after it.
    ''' </summary>
    Public Const ERR_MSG_CANUSB_RESP_ERR_ID_MODEL_J As String = "USB-CANインターフェースは、エラーを返しました。ID {0} {1} の接続・電源供給を確認してください。"
    ''' <summary>
    ''' English form writes ID{0} with no space, where the Japanese form has "ID {0}".
    ''' </summary>
    Public Const ERR_MSG_CANUSB_RESP_ERR_ID_MODEL_E As String = "USB-CAN Interface response error code. Confirm ID{0} {1} device connection and power supply."

    ''' <summary>
    ''' No placeholders. It is shown when the COM port is not usable.
    ''' </summary>
    Public Const ERR_MSG_COM_NOT_ENABLE_J As String = "COMポートはイネーブルになっていません。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_COM_NOT_ENABLE_E As String = "COM is not enable."

    ''' <summary>
    ''' Variant with no ID for failures that cannot be tied to one device.
    ''' </summary>
    Public Const ERR_MSG_CANUSB_RESP_ERR_NO_ID_J As String = "USB-CANインターフェースは、エラーを返しました。接続・電源供給を確認してください。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_CANUSB_RESP_ERR_NO_ID_E As String = "USB-CAN Interface response error code. Confirm device connection and power supply."

#End Region

    ''' <summary>
    ''' {0} is the number of terminator codes received before giving up on the packet.
    ''' </summary>
    Public Const ERR_MSG_NOT_COMPLETE_PACKET_J As String = "{0}回以上ターミネータコードを受け取ったがパケット受信が完結していない。"
    ''' <summary>
    ''' English counterpart; {0} is the same count of terminator codes.
    ''' </summary>
    Public Const ERR_MSG_NOT_COMPLETE_PACKET_E As String = "Reseived a Terminator cord more than {0} times, but the packet is not concluded."

#Region " CAN Port Open Error "

    ''' <summary>
    ''' Short text with no placeholders, usable as a message or a heading.
    ''' </summary>
    Public Const ERR_MSG_CAN_PORT_OPEN_J As String = "CANポートオープンエラー"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_CAN_PORT_OPEN_E As String = "CAN Port Open Error"

#End Region

#Region " Not Enable "

    ''' <summary>
    ''' A blank line after the first line, then two lines of advice, including the disconnect and
    ''' reconnect menu order.
    ''' </summary>
    Public Const ERR_MSG_CAN_PORT_NOT_ENABLE_J As String = "CANポートはイネーブルになっていません。" & vbCrLf & vbCrLf & _
                                                           "USB-CANインタフェースの接続・電源供給を確認して、" & vbCrLf & _
                                                           "[CAN切断] - [CAN接続] を試みてください。"
    ''' <summary>
    ''' English counterpart, with the same blank-line layout.
    ''' </summary>
    Public Const ERR_MSG_CAN_PORT_NOT_ENABLE_E As String = "CAN Port is not enable." & vbCrLf & vbCrLf & _
                                                           "Check the connection and power supply of the USB-CAN interface, " & vbCrLf & _
                                                           "and try [CAN Connect] - [CAN Disconnect]."

    ''' <summary>
    ''' Advice on two lines after a blank line. The user clicks OK before reconnecting.
    ''' </summary>
    Public Const ERR_MSG_CAN_PORT_WRITE_J As String = "CANポート書き込みエラー。" & vbCrLf & vbCrLf & _
                                                      "USB-CANインタフェースの接続・電源供給を確認して [OK] をクリックした後、" & vbCrLf & _
                                                      "[CAN切断] - [CAN接続] を試みてください。"
    ''' <summary>
    ''' English counterpart, with the same layout.
    ''' </summary>
    Public Const ERR_MSG_CAN_PORT_WRITE_E As String = "CAN Port write error." & vbCrLf & vbCrLf & _
                                                      "Check the connection and power supply of the USB-CAN interface, and then click [OK]," & vbCrLf & _
                                                      "and try [CAN Connect] - [CAN Disconnect]."

#End Region

#Region " Serial Port Data Confirm "

    ''' <summary>
    ''' Short label with no placeholders.
    ''' </summary>
    Public Const ERR_MSG_PORT_READ_CONFIRM_J As String = "CANポートリードデータ確認"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_PORT_READ_CONFIRM_E As String = "CAN Port Read data confirmation."

#End Region

    ''' <summary>
    ''' Short text with no placeholders, for a failed read buffer check.
    ''' </summary>
    Public Const ERR_MSG_CONFIRM_READ_BUFFER_J As String = "CANポート・読込みバッファ確認エラー"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_CONFIRM_READ_BUFFER_E As String = "CAN Port Read buffer confirmation"
    ''' <summary>
    ''' {0} is the number of seconds waited for the packet.
    ''' </summary>
    Public Const ERR_MSG_PACKET_NOT_CONCLUDE_J As String = "{0}秒以上パケット受信が完結しなかった。"
    ''' <summary>
    ''' English counterpart; {0} is the same number of seconds.
    ''' </summary>
    Public Const ERR_MSG_PACKET_NOT_CONCLUDE_E As String = "Packet recieve did not conclude more than {0} seconds."

    ''' <summary>
    ''' No placeholders. General script read failure.
    ''' </summary>
    Public Const ERR_MSG_SCRP_READ_J As String = "スクリプト読み取り中にエラーが発生しました。"
    ''' <summary>
    ''' English counterpart, ending with a trailing space.
    ''' </summary>
    Public Const ERR_MSG_SCRP_READ_E As String = "An error occured during script reading. "

    ''' <summary>
    ''' Ends with a space, so an appended detail is separated from it.
    ''' </summary>
    Public Const ERR_MSG_SCRP_WRITE_J As String = "スクリプト・データ保存エラー "
    ''' <summary>
    ''' English counterpart, also ending with a space.
    ''' </summary>
    Public Const ERR_MSG_SCRP_WRITE_E As String = "Script Data Write Error "

    ''' <summary>
    ''' Lead-in fragment ending in a comma. {0} names what was being saved.
    ''' </summary>
    Public Const ERR_MSG_FILE_SAVE_J As String = "{0} ファイル保存、"
    ''' <summary>
    ''' English lead-in ending in ", ". {0} names what was being saved.
    ''' </summary>
    Public Const ERR_MSG_FILE_SAVE_E As String = "{0} File Save, "

    ''' <summary>
    ''' {0} is the file name, shown in square brackets, followed by a trailing space.
    ''' </summary>
    Public Const ERR_MSG_SCRP_FILE_READ_J As String = "スクリプト・データ・ファイル読み込みエラー [{0}] "
    ''' <summary>
    ''' English counterpart, with the same bracketed {0}.
    ''' </summary>
    Public Const ERR_MSG_SCRP_FILE_READ_E As String = "Script Data File Read Error [{0}] "

    ''' <summary>
    ''' {0} is the file and {1} the line number.
    ''' </summary>
    Public Const ERR_MSG_SCRP_CMD_LENGTH_J As String = "スクリプト・データ・ファイル {0} コマンド長エラー ：line = {1},"
    ''' <summary>
    ''' English counterpart; the text ends with a comma after the line number so more detail can
    ''' follow.
    ''' </summary>
    Public Const ERR_MSG_SCRP_CMD_LENGTH_E As String = "Script Data File {0} Command Length Error：line = {1},"

    ''' <summary>
    ''' {0} is the file, {1} the command number and {2} the line.
    ''' </summary>
    Public Const ERR_MSG_SCRP_CMD_NO_EX_J As String = "スクリプト・データ・ファイル {0} コマンドＮＯ．エラー {1}：line = {2},"
    ''' <summary>
    ''' English counterpart, with the same three arguments in the same order.
    ''' </summary>
    Public Const ERR_MSG_SCRP_CMD_NO_EX_E As String = "Script Data File  {0} Command No. Error {1}：line = {2},"

    ''' <summary>
    ''' {0} is the file and {1} the line. The part after the blank line explains that the data does
    ''' not fit the fixed setup's model or version.
    ''' </summary>
    Public Const ERR_MSG_SCRP_CMD_NO_J As String = "スクリプト・データ・ファイル {0} コマンドＮＯ．エラー：line = {1}," & vbCrLf & vbCrLf & _
                                                   "固定設定のモデル／バージョンでは、対応していないデータです。"
    ''' <summary>
    ''' English counterpart, with the same two arguments and layout.
    ''' </summary>
    Public Const ERR_MSG_SCRP_CMD_NO_E As String = "Script Data File  {0} Command No. Error :line = {1}," & vbCrLf & vbCrLf & _
                                                   "In the model / version of the fixed setting, it is the data which do not support."

    ''' <summary>
    ''' Lead-in fragment; the check result is appended after it.
    ''' </summary>
    Public Const ERR_MSG_SCRP_FILE_CHECK_J As String = "スクリプト・ファイル・チェックで "
    ''' <summary>
    ''' English lead-in ending in ", ". The check result follows it.
    ''' </summary>
    Public Const ERR_MSG_SCRP_FILE_CHECK_E As String = "During Script file Check, "

    ''' <summary>
    ''' In the point data file messages of this block, {0} is the file and {1} the line number.
    ''' </summary>
    Public Const ERR_MSG_POIN_DATA_FILE_PARAM_NUM_J As String = "ポイント・データ・ファイル {0} パラメータ数エラー：line = {1},"
    ''' <summary>
    ''' English counterpart, with the same file and line arguments.
    ''' </summary>
    Public Const ERR_MSG_POIN_DATA_FILE_PARAM_NUM_E As String = "Point Data File {0} Number of the Parameter Error：line = {1},"

    ''' <summary>
    ''' The first parameter's data was wrong. {0} is the file and {1} the line.
    ''' </summary>
    Public Const ERR_MSG_POINT_DATA_FILE_FIRST_PARAM_DATA_J As String = "ポイント・データ・ファイル {0} 第１パラメータ・データ・エラー：line = {1},"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_POINT_DATA_FILE_FIRST_PARAM_DATA_E As String = "Point Data File {0} 1st Parameter Data Error：line = {1},"

    ''' <summary>
    ''' The first parameter was not a number, unlike the data error above. The arguments are the
    ''' same.
    ''' </summary>
    Public Const ERR_MSG_POINT_DATA_FILE_FIRST_PARAM_NUM_J As String = "ポイント・データ・ファイル {0} 第１パラメータ数値エラー：line = {1},"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_POINT_DATA_FILE_FIRST_PARAM_NUM_E As String = "Point Data File {0} 1st Parameter Numeric Error：line = {1},"

    ''' <summary>
    ''' The second parameter's data was wrong. {0} is the file and {1} the line.
    ''' </summary>
    Public Const ERR_MSG_POINT_DATA_FILE_SECOND_PARAM_DATA_J As String = "ポイント・データ・ファイル {0} 第２パラメータ・データ・エラー：line = {1},"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_POINT_DATA_FILE_SECOND_PARAM_DATA_E As String = "Point Data File {0} 2nd Parameter Data Error：line = {1},"

    ''' <summary>
    ''' The second parameter was not numeric. {0} is the file and {1} the line.
    ''' </summary>
    Public Const ERR_MSG_POINT_DATA_FILE_SECOND_PARAM_NUM_J As String = "ポイント・データ・ファイル {0} 第２パラメータ数値エラー：line = {1},"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_POINT_DATA_FILE_SECOND_PARAM_NUM_E As String = "Point Data File {0} 2nd Parameter Numeric Error：line = {1},"

    ''' <summary>
    ''' Line count error for the file. {0} is the file and {1} the line.
    ''' </summary>
    Public Const ERR_MSG_POINT_DATA_FILE_LINAGE_J As String = "ポイント・データ・ファイル {0} 行数エラー：line = {1},"
    ''' <summary>
    ''' English counterpart, with the same two arguments.
    ''' </summary>
    Public Const ERR_MSG_POINT_DATA_FILE_LINAGE_E As String = "Point Data File {0} Linage：line = {1},"

    ''' <summary>
    ''' {0} is the file and {1} the error detail.
    ''' </summary>
    Public Const ERR_MSG_POINT_DATA_FILE_READ_EX_J As String = "ポイント・データ・ファイル読み込みエラー [{0}]{1} "
    ''' <summary>
    ''' English counterpart; {1} follows the bracketed file name with no space.
    ''' </summary>
    Public Const ERR_MSG_POINT_DATA_FILE_READ_EX_E As String = "Point Data File Read Error [{0}]{1} "

#Region " Exception "

    ''' <summary>
    ''' {0} is the file and {1} the error detail, as in the read message.
    ''' </summary>
    Public Const ERR_MSG_POINT_DATA_FILE_SAVE_EX_J As String = "ポイント・データ・ファイル保存エラー [{0}]{1} "
    ''' <summary>
    ''' English counterpart, with two spaces before the bracketed file name.
    ''' </summary>
    Public Const ERR_MSG_POINT_DATA_FILE_SAVE_EX_E As String = "Point Data File Save Error  [{0}]{1} "

    ''' <summary>
    ''' {0} is the file and {1} the detail, laid out as in the point data messages.
    ''' </summary>
    Public Const ERR_MSG_BASIC_SETUP_FILE_OPEN_EX_J As String = "基本設定ファイルオープンエラー [{0}]{1} "
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_BASIC_SETUP_FILE_OPEN_EX_E As String = "Basic Setup File Open Error [{0}]{1} "

    ''' <summary>
    ''' Read failure, kept separate from the open failure above. {0} is the file and {1} the detail.
    ''' </summary>
    Public Const ERR_MSG_BASIC_SETUP_FILE_READ_EX_J As String = "基本設定ファイル読み込みエラー [{0}]{1} "
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_BASIC_SETUP_FILE_READ_EX_E As String = "Basic Setup File Read Error [{0}]{1} "

    ''' <summary>
    ''' {0} is the file and {1} the detail of the motor initial setup read failure.
    ''' </summary>
    Public Const ERR_MSG_MOTOR_SETUP_FILE_EX_J As String = "モータ初期設定ファイル読み込みエラー [{0}]{1} "
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_MOTOR_SETUP_FILE_EX_E As String = "Motor Initial Setup File Read Error [{0}]{1} "

    ''' <summary>
    ''' Two lines with no placeholders: the mismatch, then a request to use saved data of the same
    ''' version.
    ''' </summary>
    Public Const ERR_MSG_ACCORD_SAVE_EDITOR_VERSION_J As String = "保存パラメータとエディタバージョンが一致しません。 " & vbCrLf & _
                                                                  "同バージョンの保存データをご利用ください。"
    ''' <summary>
    ''' English counterpart, also on two lines.
    ''' </summary>
    Public Const ERR_MSG_ACCORD_SAVE_EDITOR_VERSION_E As String = "Editor version does not accord with a Saved Parameter." & vbCrLf & _
                                                                  "Please use the Saved Data Editor."

    ''' <summary>
    ''' Failure opening a motor initial setup file for saving. {0} is the file and {1} the detail.
    ''' </summary>
    Public Const ERR_MOTOR_SETUP_FILE_SAVE_OPEN_EX_J As String = "モータ初期設定ファイル保存オープンエラー [{0}]{1} "
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MOTOR_SETUP_FILE_SAVE_OPEN_EX_E As String = "Motor Initial Setup File Save Open Error [{0}]{1} "


#End Region

    ''' <summary>
    ''' Same arguments as the timeout block above: {0} is the ID and {1} the seconds. The English
    ''' form again names {1} first.
    ''' </summary>
    Public Const ERR_MSG_GET_TGT_TIMEOUT_J As String = "ID{0}の目標位置取得でタイムアウト( {1} 秒)が発生しました。"
    ''' <summary>
    ''' English counterpart; the seconds appear as "{1}[s]" before the ID.
    ''' </summary>
    Public Const ERR_MSG_GET_TGT_TIMEOUT_E As String = "Occurd Timeout ( {1}[s] ), during Get ID{0} Target Position."

    ''' <summary>
    ''' Current position timeout, with {0} the ID and {1} the seconds.
    ''' </summary>
    Public Const ERR_MSG_GET_CURR_POS_TIMEOUT_J As String = "ID{0}の現在位置取得でタイムアウト( {1} 秒)が発生しました。"
    ''' <summary>
    ''' English counterpart, using the same layout as the target position message.
    ''' </summary>
    Public Const ERR_MSG_GET_CURR_POS_TIMEOUT_E As String = "Occurd Timeout ( {1}[s] ), during Get ID{0} Current Position."

    ''' <summary>
    ''' Current value timeout. Same arguments.
    ''' </summary>
    Public Const ERR_MSG_GET_CURR_TIMEOUT_J As String = "ID{0}の電流値取得でタイムアウト( {1} 秒)が発生しました。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_GET_CURR_TIMEOUT_E As String = "Occurd Timeout ( {1}[s] ), during Get ID{0} Current."

    ''' <summary>
    ''' Motion information timeout. Its Japanese text matches ERR_MSG_MT_INFO_TIMEOUT_J.
    ''' </summary>
    Public Const ERR_MSG_GET_MOTION_INFO_TIMEOUT_J As String = "ID{0}の動作情報取得でタイムアウト( {1} 秒)が発生しました。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_GET_MOTION_INFO_TIMEOUT_E As String = "Occurd Timeout ( {1}[s] ), during Get ID{0} Motion Information."

    ''' <summary>
    ''' Sensor information timeout, with {0} the ID and {1} the seconds.
    ''' </summary>
    Public Const ERR_MSG_GET_SESOR_TIMEOUT_J As String = "ID{0}のシステムセンサ情報取得でタイムアウト( {1} 秒)が発生しました。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_GET_SESOR_TIMEOUT_E As String = "Occurd Timeout ( {1}[s] ), during Get ID{0} Sensor Information."

    ''' <summary>
    ''' AD information timeout. Same arguments.
    ''' </summary>
    Public Const ERR_MSG_GET_AD_TIMEOUT_J As String = "ID{0}のAD情報取得でタイムアウト( {1} 秒)が発生しました。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_GET_AD_TIMEOUT_E As String = "Occurd Timeout ( {1}[s] ), during Get ID{0} AD Information."

    ''' <summary>
    ''' I/O information timeout. Same arguments as the rest of this group.
    ''' </summary>
    Public Const ERR_MSG_GET_IO_INFO_TIMEOUT_J As String = "ID{0}のI/O情報取得でタイムアウト( {1} 秒)が発生しました。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_GET_IO_INFO_TIMEOUT_E As String = "Occurd Timeout ( {1}[s] ), during Get ID{0} IO Information."

    ''' <summary>
    ''' Lead-in ending in a colon and a full-width space. The send error detail follows it.
    ''' </summary>
    Public Const ERR_MSG_FX_MODEL_SEND_EX_J As String = "型番・パラメータ送信エラー：　"
    ''' <summary>
    ''' English counterpart, ending in " : ".
    ''' </summary>
    Public Const ERR_MSG_FX_MODEL_SEND_EX_E As String = "Model Send Error : "

    ''' <summary>
    ''' Lead-in for a serial number send failure.
    ''' </summary>
    Public Const ERR_MSG_FX_SERIAL_SEND_EX_J As String = "シリアル番号・パラメータ送信エラー：　"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_FX_SERIAL_SEND_EX_E As String = "Serial No. Send Error : "

    ''' <summary>
    ''' Lead-in for a firmware version send failure.
    ''' </summary>
    Public Const ERR_MSG_FX_FAIRM_VER_SEND_EX_J As String = "ファームウェアバージョン・パラメータ送信エラー：　"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_FX_FAIRM_VER_SEND_EX_E As String = "Fairmware Version Send Error : "

    ''' <summary>
    ''' Lead-in for a failure sending the compatible editor version.
    ''' </summary>
    Public Const ERR_MSG_FX_EDITOR_VERSION_EX_J As String = "適応エディタバージョン・パラメータ送信エラー：　"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_FX_EDITOR_VERSION_EX_E As String = "Conformed Editor Version Send Error : "

    ''' <summary>
    ''' Lead-in for a motor parameter send failure.
    ''' </summary>
    Public Const ERR_MSG_FX_MOTOR_PARAM_SEND_EX_J As String = "モータ・パラメータ送信エラー：　"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_FX_MOTOR_PARAM_SEND_EX_E As String = "Motor parameter Send Error : "

    ''' <summary>
    ''' Lead-in for a motor control type send failure.
    ''' </summary>
    Public Const ERR_MSG_FX_MOTOR_CTRL_TYPE_SEND_EX_J As String = "モータ制御種別・パラメータ送信エラー：　"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_FX_MOTOR_CTRL_TYPE_SEND_EX_E As String = "Motor Control Type Parameter Send Error : "

    ''' <summary>
    ''' Lead-in for a motor current send failure.
    ''' </summary>
    Public Const ERR_MSG_FX_MOTOR_CURR_PARAM_SEND_EX_J As String = "モータ電流・パラメータ送信エラー：　"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_FX_MOTOR_CURR_PARAM_SEND_EX_E As String = "Motor Current Parameter Send Error : "

    ''' <summary>
    ''' Lead-in for a motor peak current send failure.
    ''' </summary>
    Public Const ERR_MSG_FX_MOTOR_PEAK_PARAM_SEND_EX_J As String = "モータ瞬時電流・パラメータ送信エラー：　"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_FX_MOTOR_PEAK_PARAM_SEND_EX_E As String = "Motor Peak Current Parameter Send Error : "

    ''' <summary>
    ''' Lead-in for a motor and encoder setting send failure.
    ''' </summary>
    Public Const ERR_MSG_FX_MOTOR_ENCODER_SEND_EX_J As String = "モータエンコーダ設定・パラメータ送信エラー：　"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_FX_MOTOR_ENCODER_SEND_EX_E As String = "Motor & Encoder Parameter Send Error : "

    ''' <summary>
    ''' Unlike the other lead-ins here, it takes {0}, the number of the dummy parameter.
    ''' </summary>
    Public Const ERR_MSG_FX_DUMMY_PARAM_SEND_EX_J As String = "ダミーパラメータ {0} 送信エラー：　"
    ''' <summary>
    ''' English counterpart, with the same {0}.
    ''' </summary>
    Public Const ERR_MSG_FX_DUMMY_PARAM_SEND_EX_E As String = "Dummy Parameter {0} Send Error : "

    ''' <summary>
    ''' No placeholder. It refers to whichever ID is currently chosen.
    ''' </summary>
    Public Const ERR_MSG_ID_NOT_CONNECT_J As String = "指定されているＩＤのＳＥＥＤは接続されていません。　"
    ''' <summary>
    ''' English counterpart, ending in two spaces.
    ''' </summary>
    Public Const ERR_MSG_ID_NOT_CONNECT_E As String = "the appointed ID Device is not connected.  "

    ''' <summary>
    ''' Lead-in ending in ": ". The text names BytesToRead as the step that raised the exception.
    ''' </summary>
    Public Const ERR_MSG_INT_CAN_PORT_BYTES_TO_READ_EX_J As String = "CANポートリードデータ確認[BytesToRead]通信割り込み: "
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_INT_CAN_PORT_BYTES_TO_READ_EX_E As String = "Confirm CAN Port Read Data [BytesToRead] Serial Port Interrupt: "

    ''' <summary>
    ''' Lead-in naming ReadByte as the failing step.
    ''' </summary>
    Public Const ERR_MSG_INT_CAN_PORT_READ_BYTE_EX_J As String = "CANポートリード[ReadByte]通信割り込み: "
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_INT_CAN_PORT_READ_BYTE_EX_E As String = "CAN Port Read [ReadByte] Serial Port Interrupt: "

    ''' <summary>
    ''' Same as the BytesToRead lead-in, but marks the check made inside the read loop.
    ''' </summary>
    Public Const ERR_MSG_INT_CAN_PORT_BYTES_TO_READ_LOOP_EX_J As String = "CANポートリードデータ確認[BytesToRead,In Loop]通信割り込み: "
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_INT_CAN_PORT_BYTES_TO_READ_LOOP_EX_E As String = "Confirm CAN Port Read Data [BytesToRead,In Loop] Serial Port Interrupt: "

    ''' <summary>
    ''' Lead-in for a failure while checking the command and ID of received data.
    ''' </summary>
    Public Const ERR_MSG_INT_CHECK_CMD_ID_EX_J As String = "コマンド,ID No.確認,通信割り込み: "
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_INT_CHECK_CMD_ID_EX_E As String = "Check Command,ID No., Serial Port Interrupt: "

    ''' <summary>
    ''' Lead-in for handling an unexpected status command.
    ''' </summary>
    Public Const ERR_MSG_INT_RECEIVE_UNEXPECTED_CMD_EX_J As String = "任意ステータスコマンド（エラー）受信処理,通信割り込み: "
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_INT_RECEIVE_UNEXPECTED_CMD_EX_E As String = "Receive Service of the Unexpected Command (Error), Serial Port Interrupt: "

    ''' <summary>
    ''' Lead-in for the script response step in the receive handler.
    ''' </summary>
    Public Const ERR_MSG_INT_RESPONSE_SCRP_EX_J As String = "スクリプト応答,受信割り込み: "
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_INT_RESPONSE_SCRP_EX_E As String = "Response Script, Serial Port Interrupt: "

    ''' <summary>
    ''' Lead-in for the point go response step.
    ''' </summary>
    Public Const ERR_MSG_INT_RESPONSE_POINTGO_EX_J As String = "ポイントＧｏ応答,受信割り込み: "
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_INT_RESPONSE_POINTGO_EX_E As String = "Response Point Go, Serial Port Interrupt: "

    ''' <summary>
    ''' Lead-in for the script execution step.
    ''' </summary>
    Public Const ERR_MSG_INT_EXECUTE_SCRIPT_EX_J As String = "スクリプト実行,受信割り込み: "
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_INT_EXECUTE_SCRIPT_EX_E As String = "Execute Script, Serial Port Interrupt: "

    ''' <summary>
    ''' Lead-in for the point go execution step.
    ''' </summary>
    Public Const ERR_MSG_INT_EXECUTE_POINTGO_EX_J As String = "ポイントGO実行,受信割り込み: "
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_INT_EXECUTE_POINTGO_EX_E As String = "Execute Point Go, Serial Port Interrupt: "

    ''' <summary>
    ''' Lead-in for a forced outage broadcast status.
    ''' </summary>
    Public Const ERR_MSG_INT_STETUS_FOCED_OUTAGE_EX_J As String = "ステータス、強制停止ブロードキャスト,受信割り込み: "
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_INT_STETUS_FOCED_OUTAGE_EX_E As String = "Status, Forced Outage Broadcast, Serial Port Interrupt: "

    ''' <summary>
    ''' The "h" suffix marks hex, so {0} is given as hex digits. For example, "1F" shows as
    ''' "COMMAND:1Fh".
    ''' </summary>
    Public Const ERR_MSG_INT_CMD_EX_J As String = "COMMAND:{0}h,受信割り込み: "
    ''' <summary>
    ''' English counterpart; {0} again takes the command in hex digits before "h".
    ''' </summary>
    Public Const ERR_MSG_INT_CMD_EX_E As String = "COMMAND:{0}h, Serial Port Interrupt: "

    ''' <summary>
    ''' Lead-in for the step that skips data other than short messages.
    ''' </summary>
    Public Const ERR_MSG_INT_IGNORE_SHORT_MSG_EX_J As String = "ショートメッセージ以外の読み飛ばし,受信割り込み: "
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_INT_IGNORE_SHORT_MSG_EX_E As String = "Ignore Except the Short Message, Serial Port Interrupt: "

    ''' <summary>
    ''' Lead-in for the step that skips packets shorter than the length named in the text.
    ''' </summary>
    Public Const ERR_MSG_INT_IGNORE_SHORT_PACKET_EX_J As String = "１０バイト以下パケットの読み飛ばし,受信割り込み: "
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_INT_IGNORE_SHORT_PACKET_EX_E As String = "Ignore the Packet less than 10 bytes, Serial Port Interrupt: "

    ''' <summary>
    ''' BEL is ASCII control code 7.
    ''' </summary>
    Public Const ERR_MSG_INT_CANUSB_RESPONSE_BEL_J As String = "USB-CANインターフェースが BEL コードを返しました。"
    ''' <summary>
    ''' English counterpart. No placeholders.
    ''' </summary>
    Public Const ERR_MSG_INT_CANUSB_RESPONSE_BEL_E As String = "USB-CAN Interface Responsed BEL Code."

    ''' <summary>
    ''' Lead-in for the step that detects the packet start code.
    ''' </summary>
    Public Const ERR_MSG_INT_DETECT_PACKET_START_EX_J As String = "パケット開始コード検出,通信割り込み: "
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_INT_DETECT_PACKET_START_EX_E As String = "Detect Packet Start Code, Serial Port Interrupt: "

    ''' <summary>
    ''' Fixed text with no placeholders. A full-width space separates its two parts.
    ''' </summary>
    Public Const ERR_MSG_INT_CAN_READ_BUFFER_OVERFLOW_J As String = "CAN 受信リング・バッファ　オーバーフロー"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_INT_CAN_READ_BUFFER_OVERFLOW_E As String = "CAN Read Ring Buffer Overflow"

    ''' <summary>
    ''' Lead-in fragment: "{0}" takes the command, and the rest of the message is appended after "で"
    ''' or ", ".
    ''' </summary>
    Public Const ERR_MSG_COMM_CMD_J As String = "コマンド：{0}で"
    ''' <summary>
    ''' English counterpart ending in ", ". {0} is the command.
    ''' </summary>
    Public Const ERR_MSG_COMM_CMD_E As String = "Command : {0}, "

    ''' <summary>
    ''' Starts with the unit, so the number of seconds goes directly in front: "3" &amp; this text
    ''' gives "3秒間…".
    ''' </summary>
    Public Const ERR_MSG_NOT_GET_RECEIVE_DATA_SECOND_BUSY_J As String = "秒間リング・バッファがビジーのため、受信データを取り出せなかった。"
    ''' <summary>
    ''' English counterpart. The seconds value is again put directly in front: "3" &amp; text gives
    ''' "3Seconds Ring Buffer Busy...".
    ''' </summary>
    Public Const ERR_MSG_NOT_GET_RECEIVE_DATA_SECOND_BUSY_E As String = "Seconds Ring Buffer Busy, could not get recieved data."

    ''' <summary>
    ''' Lead-in ending in a full-width colon. What was received is appended after it.
    ''' </summary>
    Public Const ERR_MSG_UNDER_FLOW_RING_BUFFER_RECEIVE_J As String = "リング・バッファ・アンダー・フロー、受信："
    ''' <summary>
    ''' English counterpart, ending in " : ".
    ''' </summary>
    Public Const ERR_MSG_UNDER_FLOW_RING_BUFFER_RECEIVE_E As String = "Ring buffer underflow, received : "
    ''' <summary>
    ''' Fixed text for an empty receive ring buffer.
    ''' </summary>
    Public Const ERR_MSG_RING_BUFFER_NO_DATA_J As String = "CAN 受信リング・バッファ　データなし"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_RING_BUFFER_NO_DATA_E As String = "There are no data in the CAN Receive Ring Buffer."

    ''' <summary>
    ''' Fixed text for a failed port buffer clear, with no placeholders.
    ''' </summary>
    Public Const ERR_MSG_CAN_PORT_BUFFER_CLEAR_EX_J As String = "CANポートバッファクリアエラー"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_CAN_PORT_BUFFER_CLEAR_EX_E As String = "CAN Port Buffer Clear Error"

    ''' <summary>
    ''' Lead-in for an ID rewrite failure, ending in a full-width colon and space.
    ''' </summary>
    Public Const ERR_MSG_ID_CHANAGE_EX_J As String = "ＩＤ書き換え：　"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_ID_CHANAGE_EX_E As String = "ID Change : "

    ''' <summary>
    ''' Lead-in for a ROM write failure.
    ''' </summary>
    Public Const ERR_MSG_ROM_WRITE_EX_J As String = "ＲＯＭ書き込み：　"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_ROM_WRITE_EX_E As String = "ROM Write : "

    ''' <summary>
    ''' {0} is the ID, {1} the point, and {2} to {3} the valid input range.
    ''' </summary>
    Public Const ERR_MSG_POINT_NUM_OVER_J As String = "ID:{0} ポイント:{1}" & vbCrLf & _
                                                      "値が入力可能な範囲 ({2} - {3}) を越えています。" & vbCrLf
    ''' <summary>
    ''' English counterpart. It takes the same four arguments, and its first line matches the
    ''' Japanese first line.
    ''' </summary>
    Public Const ERR_MSG_POINT_NUM_OVER_E As String = "ID:{0} ポイント:{1}" & vbCrLf & _
                                                      "Input value is range over({2} - {3})." & vbCrLf


    ''' <summary>
    ''' {0} is the script line whose sending failed.
    ''' </summary>
    Public Const ERR_MSG_SCRIPT_READ_N_LINE_WRITE_N_LINE_J As String = "スクリプト・データ{0}行目送信に失敗しました。"
    ''' <summary>
    ''' English counterpart; {0} is the same line number.
    ''' </summary>
    Public Const ERR_MSG_SCRIPT_READ_N_LINE_WRITE_N_LINE_E As String = "Failed in the script data line No.{0} transmission."

    ''' <summary>
    ''' Lead-in naming ParameterRead() in brackets. The detail follows after the full-width colon
    ''' and space.
    ''' </summary>
    Public Const ERR_MSG_BYTES_TO_READ_PRMRD_J As String = "CANポート・読込みバッファ確認エラー[ParameterRead()]： "
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_BYTES_TO_READ_PRMRD_E As String = "CAN Port Read Bytes Confirmation Error [ParameterRead()]： "

    ''' <summary>
    ''' {0} is the branch command and {1} the parameter number whose branch target is undefined.
    ''' </summary>
    Public Const ERR_MSG_NO_BRANCH_J As String = "記憶行の分岐命令　[{0}]は、パラメータ{1}の分岐先が未定義のため使用できません。"
    ''' <summary>
    ''' English counterpart; {0} is the command and {1} the parameter number.
    ''' </summary>
    Public Const ERR_MSG_NO_BRANCH_E As String = "Memorised branch command [{0}] can not be used. Because a branch label as parameter {1} is not defined."

    ''' <summary>
    ''' Dashes on each side make this read as a marker line. No placeholders.
    ''' </summary>
    Public Const ERR_MSG_UNDEFINED_LABEL_J As String = "----- 未登録ラベル -----"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_UNDEFINED_LABEL_E As String = "----- Undefined Label -----"

    ''' <summary>
    ''' Marker line for a label defined more than once.
    ''' </summary>
    Public Const ERR_MSG_DOUBLE_DEFINED_LABEL_J As String = "---- ラベル二重定義 ----"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_DOUBLE_DEFINED_LABEL_E As String = "---- Double Defined Label ----"

#End Region

#Region " ボックス・タイトル "

    ''' <summary>
    ''' {0} is the label and {1} the line that already uses it.
    ''' </summary>
    Public Const ERR_MSG_LABEL_MULTI_J As String = "記憶行のラベル [{0}]は、既に、{1}行目で使用されています。"
    ''' <summary>
    ''' English counterpart; {0} is the label and {1} the line that already uses it.
    ''' </summary>
    Public Const ERR_MSG_LABEL_MULTI_E As String = "Memorised Label [{0}] is already used at line {1}."

    ''' <summary>
    ''' Fixed text asking the user to check the chosen action type.
    ''' </summary>
    Public Const ERR_MSG_SELECT_ACTION_FAIL_J As String = "動作種別が正しく選択されているか、ご確認下さい"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_SELECT_ACTION_FAIL_E As String = "Confirm whether Action is selected definitely."

    ''' <summary>
    ''' No placeholders. The insert is refused while the branch target is undefined.
    ''' </summary>
    Public Const ERR_MSG_LABEL_UNDEFIND_INSERT_J As String = "編集中の分岐先が未定義のため挿入はできません。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_LABEL_UNDEFIND_INSERT_E As String = "Could not insert line that a editing branch label is undefined."

    ''' <summary>
    ''' Pieces of one message: this lead text, then the parameter numbers joined with
    ''' ERR_MSG_NUMERIC_CHECK_2, then ERR_MSG_NUMERIC_CHECK_3. For example, with parameters 1 and 3
    ''' the text reads "パラメータ 1、3 に数値が入力されていません。".
    ''' </summary>
    Public Const ERR_MSG_NUMERIC_CHECK_1_J As String = "パラメータ "
    ''' <summary>
    ''' English lead piece; the trailing space separates it from the first number.
    ''' </summary>
    Public Const ERR_MSG_NUMERIC_CHECK_1_E As String = "Parameter "

    ''' <summary>
    ''' Separator placed between two parameter numbers in the numeric-check message.
    ''' </summary>
    Public Const ERR_MSG_NUMERIC_CHECK_2_J As String = "、"
    ''' <summary>
    ''' English separator, comma and space. For example, 1, 3 and 4 join as "1, 3, 4".
    ''' </summary>
    Public Const ERR_MSG_NUMERIC_CHECK_2_E As String = ", "

    ''' <summary>
    ''' Closing piece of the numeric-check message. The English piece starts with "; ", so the
    ''' numbers run straight into it.
    ''' </summary>
    Public Const ERR_MSG_NUMERIC_CHECK_3_J As String = " に数値が入力されていません。"
    ''' <summary>
    ''' Closing piece; "Parameter " + "1, 3" + this gives "Parameter 1, 3; Numerical value is not
    ''' input.".
    ''' </summary>
    Public Const ERR_MSG_NUMERIC_CHECK_3_E As String = "; Numerical value is not input."

    ''' <summary>
    ''' {0} names what is short of parameters. A full-width space is at the end.
    ''' </summary>
    Public Const ERR_MSG_PARAM_SHORT_J As String = "{0} パラメータが足りません。　"
    ''' <summary>
    ''' English counterpart, with a semicolon after {0}.
    ''' </summary>
    Public Const ERR_MSG_PARAM_SHORT_E As String = "{0}; Parameter is short.　"

    ''' <summary>
    ''' {0} names the item whose parameter is wrong.
    ''' </summary>
    Public Const ERR_MSG_PARAM_NOT_RIGHT_J As String = "{0} パラメータが正しくありません。　"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_PARAM_NOT_RIGHT_E As String = "{0}; Parameter is not right.  "

    ''' <summary>
    ''' {0} is the motor initial setup file that failed to open, shown in brackets.
    ''' </summary>
    Public Const ERR_MSG_FILE_OPEN_MT_SET_J As String = "モータ初期設定ファイルオープンエラー [{0}]"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_FILE_OPEN_MT_SET_E As String = "Motor Initial Setup File Open Error [{0}]"

    ''' <summary>
    ''' Two-argument form of ERR_MSG_PARAM_NOT_RIGHT: {0} and {1} both come before the wording.
    ''' </summary>
    Public Const ERR_MSG_PARAM_NOT_RIGHT_2_J As String = "{0} {1}パラメータが正しくありません。　"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_PARAM_NOT_RIGHT_2_E As String = "{0} {1}; Parameter is not right.  "

    ''' <summary>
    ''' Lead-in fragment ending in "で、" or "; ". The error detail follows it.
    ''' </summary>
    Public Const ERR_MSG_WRITE_J As String = "{0}の書き込みで、"
    ''' <summary>
    ''' English lead-in ending in "; ". {0} names what was being written.
    ''' </summary>
    Public Const ERR_MSG_WRITE_E As String = "{0} Write; "

    ''' <summary>
    ''' {0} is the ID and {1} the item read. The English form names {1} first.
    ''' </summary>
    Public Const ERR_MSG_PRM_READ_NOT_RIGHT_J As String = "ID{0} の {1} の読み取りパラメータが正しくありません。  "
    ''' <summary>
    ''' English form names the item {1} before the ID {0}. The arguments stay in order.
    ''' </summary>
    Public Const ERR_MSG_PRM_READ_NOT_RIGHT_E As String = "{1} reading parameter of ID {0} is not right.  "

    ''' <summary>
    ''' {0} names the parameter that failed to send.
    ''' </summary>
    Public Const ERR_MSG_EX_PARAM_SEND_J As String = "{0} パラメータ送信エラー"
    ''' <summary>
    ''' English counterpart, ending in a full stop.
    ''' </summary>
    Public Const ERR_MSG_EX_PARAM_SEND_E As String = "{0} Parameter Send Error."

    ''' <summary>
    ''' {0} is the ID.
    ''' </summary>
    Public Const ERR_MSG_SCRIPT_READ_TIMEOUT_J As String = "ID{0}のスクリプト読み取りでタイムアウトが発生しました。"
    ''' <summary>
    ''' English counterpart; {0} is the ID. There is no seconds argument.
    ''' </summary>
    Public Const ERR_MSG_SCRIPT_READ_TIMEOUT_E As String = "Time out occured ID{0} during reading Script."

    ''' <summary>
    ''' {0} is the ID and {1} the timeout in seconds.
    ''' </summary>
    Public Const ERR_MSG_BASIC_SETUP_READ_TIMEOUT_J As String = "ID{0}の基本設定読み込みで{1}[秒]のタイムアウトが発生しました。"
    ''' <summary>
    ''' English counterpart; {1} is again the seconds, shown before "[s]".
    ''' </summary>
    Public Const ERR_MSG_BASIC_SETUP_READ_TIMEOUT_E As String = "Time out {1}[s] occured ID{0} during reading Basic Setup."

    ''' <summary>
    ''' General error form with only {0}, the ID, and no timeout seconds.
    ''' </summary>
    Public Const ERR_MSG_BASIC_SETUP_READ_J As String = "ID{0}の基本設定読み込みでエラーが発生しました。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_BASIC_SETUP_READ_E As String = "Error occured ID{0} during reading Basic Setup."


    ''' <summary>
    ''' {0} is the ID and {1} the timeout in seconds.
    ''' </summary>
    Public Const ERR_MSG_MOTOR_SETUP_READ_TIMEOUT_J As String = "ID{0}のモータ初期設定読み込みで{1}[秒]のタイムアウトが発生しました。"
    ''' <summary>
    ''' English counterpart, with the same ID and seconds arguments.
    ''' </summary>
    Public Const ERR_MSG_MOTOR_SETUP_READ_TIMEOUT_E As String = "Time out {1}[s] occured ID{0} during reading Motor Initial Setup."

    ''' <summary>
    ''' Non-timeout form with only the ID.
    ''' </summary>
    Public Const ERR_MSG_MOTOR_SETUP_READ_J As String = "ID{0}のモータ初期設定読み込みでエラーが発生しました。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_MOTOR_SETUP_READ_E As String = "Error occured ID{0} during reading Motor Initial Setup."

    ''' <summary>
    ''' {0} is the ID and {1} the timeout in seconds.
    ''' </summary>
    Public Const ERR_MSG_FIXED_SETUP_READ_TIMEOUT_J As String = "ID{0}の固定設定読み込みで{1}[秒]のタイムアウトが発生しました。"
    ''' <summary>
    ''' English counterpart; {0} is the ID and {1} the seconds.
    ''' </summary>
    Public Const ERR_MSG_FIXED_SETUP_READ_TIMEOUT_E As String = "Time out {1}[s] occured ID{0} during reading Fixed Setup."

    ''' <summary>
    ''' Non-timeout form for the fixed setup, with only the ID.
    ''' </summary>
    Public Const ERR_MSG_FIXED_SETUP_READ_J As String = "ID{0}の固定設定読み込みでエラーが発生しました。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_FIXED_SETUP_READ_E As String = "Error occured ID{0} during reading Fixed Setup."

    ''' <summary>
    ''' A blank line separates the disconnection notice from the advice to reconnect.
    ''' </summary>
    Public Const ERR_MSG_COM_DISCONNECTED_J As String = "COMポートが切断されました。" & vbCrLf & vbCrLf & _
                                                        "通信インターフェースの接続・電源供給を確認して、接続をやり直してください。"
    ''' <summary>
    ''' English counterpart, with the same blank-line layout.
    ''' </summary>
    Public Const ERR_MSG_COM_DISCONNECTED_E As String = "COM Port was disconnected." & vbCrLf & vbCrLf & _
                                                        "Confirm connection power supply of the communication interface, and please do connection again."

    ''' <summary>
    ''' Three parts: the rule, a blank line, then two note lines. The note is indented with spaces
    ''' to line up under the first.
    ''' </summary>
    Public Const ERR_MSG_END_POINT_J As String = "連続ポイントGOでは、終了ポイントを開始ポイントより大きくしてください。" & vbCrLf & vbCrLf & _
                                                 "注･･･ [E] ボタンクリックで、終了ポイント番号を有効/無効に切り替わりす。" & vbCrLf & _
                                                 "      終了ポイント番号有効で、連続ポイントGOが実行されますす。"

    ''' <summary>
    ''' English counterpart, with the same blank-line and indent layout.
    ''' </summary>
    Public Const ERR_MSG_END_POINT_E As String = "In Continuous Point GO, please make an end point a value bigger than a start point." & vbCrLf & vbCrLf & _
                                                 "Note･･･ [E] Button Mouse Click alternate End Point Enable / Disable." & vbCrLf & _
                                                 "      In enable the End Point, the Continuous Point GO is executed."


#Region " Script Multi Line Read Error "

    ''' <summary>
    ''' {0} is the ID, {1} the script and {2}-{3} the first and last step that failed. Those steps
    ''' are filled with blank lines.
    ''' </summary>
    Public Const ERR_MSG_SCRP_MULTI_LINE_READ_J As String = "ID{0}：スクリプト{1}、ステップ{2}～{3}の読み込みに失敗しました。" & vbCrLf & _
                                                             "ブランクを挿入します。"

    ''' <summary>
    ''' English counterpart; the four arguments match the Japanese form.
    ''' </summary>
    Public Const ERR_MSG_SCRP_MULTI_LINE_READ_E As String = "ID{0} : Script{1}, Step{2}-{3} Read failse." & vbCrLf & _
                                                             "Inserted blank line."

#End Region

#Region " Script Single Line Read Error "

    ''' <summary>
    ''' {0} is the ID, {1} the script and {2} the single step that failed.
    ''' </summary>
    Public Const ERR_MSG_SCRP_LINE_READ_J As String = "ID{0}：スクリプト{1}、ステップ{2}の読み込みに失敗しました。" & vbCrLf & _
                                                             "ブランクを挿入します。"

    ''' <summary>
    ''' English counterpart; {0} is the ID, {1} the script and {2} the step.
    ''' </summary>
    Public Const ERR_MSG_SCRP_LINE_READ_E As String = "ID{0} : Script{1}, Step{2} Read failse." & vbCrLf & _
                                                             "Inserted blank line."

#End Region

#End Region

    ''' <summary>
    ''' No placeholders. It is used when closing the port fails.
    ''' </summary>
    Public Const ERR_MSG_COMPORT_CLOSE_J As String = "CANポートのクローズでエラーが発生しました。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_COMPORT_CLOSE_E As String = "Error Occured when CAN Port close."

    ''' <summary>
    ''' {0}{1} follow "error." with no separator, so any spacing or line break must come inside the
    ''' arguments. The text names [OK] and [Cancel], so it fits only an OK/Cancel box.
    ''' </summary>
    Public Const ERR_MSG_CAN_PORT_WRITE_QUERY_J As String = "CANポート書き込みエラー。{0}{1}" & vbCrLf & vbCrLf & _
                                                            "SEED 通信を継続する場合は、USB-CANインタフェースの接続・電源供給を確認して [OK] をクリックした後、" & vbCrLf & _
                                                            "[CAN切断] - [CAN接続] を試みてください。" & vbCrLf & vbCrLf & _
                                                            "SEED 通信を終了する場合は、[Cancel]をクリックしてください。"
    ''' <summary>
    ''' English counterpart, with the same {0}{1} after the first sentence and the same OK/Cancel
    ''' wording.
    ''' </summary>
    Public Const ERR_MSG_CAN_PORT_WRITE_QUERY_E As String = "CAN Port write error.{0}{1}" & vbCrLf & vbCrLf & _
                                                            "If you continue to connect with SEED, Check the connection and power supply of the USB-CAN interface, and then click [OK]," & vbCrLf & _
                                                            "and try [CAN Connect] - [CAN Disconnect]." & vbCrLf & vbCrLf & _
                                                            "If you end to connect with SEED, Click [Cancel]."


    ''' <summary>
    ''' {0} is the timeout in seconds.
    ''' </summary>
    Public Const ERR_MSG_CANUSB_COM_TIME_OUT_J As String = "CAN-USBインターフェースの応答が{0}秒でタイムアウトしました。"
    ''' <summary>
    ''' English counterpart; {0} is the same timeout in seconds.
    ''' </summary>
    Public Const ERR_MSG_CANUSB_COM_TIME_OUT_E As String = "The response of the CAN-USB interface did time-out in {0} second."

    ''' <summary>
    ''' Lead-in for the forced outage or reset step of the receive handler.
    ''' </summary>
    Public Const ERR_MSG_INT_TRG_FOCED_OUTAGE_EX_J As String = "強制停止/リセット,受信割り込み: "
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_INT_TRG_FOCED_OUTAGE_EX_E As String = "Forced Outage/Reset, Serial Port Interrupt: "

    ''' <summary>
    ''' {0}{1} sit right after "error." with no separator, as in the write-query message.
    ''' </summary>
    Public Const ERR_MSG_CAN_PORT_WRITE_CLOSED_J As String = "CANポート書き込みエラー。{0}{1}" & vbCrLf & vbCrLf & _
                                                             "USB-CANインターフェースの接続・電源供給を確認してください。"
    ''' <summary>
    ''' English counterpart. It gives only the check advice, with no OK/Cancel choice.
    ''' </summary>
    Public Const ERR_MSG_CAN_PORT_WRITE_CLOSED_E As String = "CAN Port write error.{0}{1}" & vbCrLf & vbCrLf & _
                                                             "Check the connection and power supply of the USB-CAN interface."

    ''' <summary>
    ''' One line of advice with no placeholders, shorter than ERR_MSG_COM_DISCONNECTED_J.
    ''' </summary>
    Public Const ERR_MSG_CONNECT_J As String = "通信インターフェースの接続・電源供給を確認して、接続をやり直してください。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_CONNECT_E As String = "Confirm connection power supply of the communication interface, and please do connection again."

    ''' <summary>
    ''' {0} is the parameter number and {1} the item name. The English form puts {1} first.
    ''' </summary>
    Public Const ERR_MSG_PARAM_NUMERIC_J As String = "パラメータ {0} の{1}が入力されていないか、数値以外の文字が含まれています。"
    ''' <summary>
    ''' English form puts {1} before {0}. The same two arguments serve both languages.
    ''' </summary>
    Public Const ERR_MSG_PARAM_NUMERIC_E As String = "The {1} as the Parameter {0} is not entered, or the non-numerical value is included."


    ''' <summary>
    ''' {0} is the parameter number and {1} the item. {2} and {3} are the range ends, or a range and
    ''' its unit.
    ''' </summary>
    Public Const ERR_MSG_PARAM_RANGE_J As String = "パラメータ {0} の{1}が入力可能な範囲 {2} {3}を越えています。"
    ''' <summary>
    ''' English counterpart; {2} and {3} follow "Range" separated by a space.
    ''' </summary>
    Public Const ERR_MSG_PARAM_RANGE_E As String = "The {1} as the Parameter {0} is out of the Range {2} {3}."

    ''' <summary>
    ''' Fixed notice for a time of 0, which means the move runs at the motor initial setup's maximum
    ''' speed.
    ''' </summary>
    Public Const ERR_MSG_PARAM_TIME_ZERO_J As String = "時間 = 0 のため、モータ初期設定の最大速度で動作します。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_PARAM_TIME_ZERO_E As String = "Because Time = 0, the motor works with maximum speed of the Motor Initial Setting."

    ''' <summary>
    ''' {0} is the maximum speed and {1} its multiplier. The value reads as {0} times {1} pps: for
    ''' example, 500 (x10)pps is 5000 pps.
    ''' </summary>
    Public Const ERR_MSG_PARAM_SPD_OVER_J As String = "モータ初期設定の最大速度 {0} (x{1})pps を越えています。"
    ''' <summary>
    ''' English counterpart; for example, 300 and 10 give "300 (x10)pps", which is 3000 pps.
    ''' </summary>
    Public Const ERR_MSG_PARAM_SPD_OVER_E As String = "Motor Speed is over maximum speed of the Motor Initial Setup {0} (x{1})pps."

#Region "Limit Over then Target Position "

    ''' <summary>
    ''' {2} is the plus-direction software limit and {3} the minus-direction limit.
    ''' </summary>
    Public Const ERR_MSG_PARAM_SOFT_LIMIT_J As String = "パラメータ {0} の{1}がソフトウェアリミット（ﾌﾟﾗｽ方向） ({2}) か" & vbCrLf & _
                                                        "ソフトウェアリミット（ﾏｲﾅｽ方向） ({3}) のリミットを越えています。"
    ''' <summary>
    ''' English counterpart; {2} and {3} are again the plus and minus limits.
    ''' </summary>
    Public Const ERR_MSG_PARAM_SOFT_LIMIT_E As String = "The {1} as the Parameter {0} is out of Software limit (Plus Direction) ({2}) - " & vbCrLf & _
                                                        "Software limit (Minus Direction)({3})."

#End Region

    ''' <summary>
    ''' {0} is the parameter, {1} the item and {2} the maximum current it exceeds.
    ''' </summary>
    Public Const ERR_MSG_PARAM_CURR_OVER_J As String = "パラメータ {0} の{1}がモータ初期設定の最大電流 ({2}) を越えています。モータ最大電流と瞬時最大電流の範囲で動作します。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_PARAM_CURR_OVER_E As String = "The {1} as Parameter {0} is over maximum current of the Motor Initial Setup ({2}). Motor drives in the range of a motor maximum current and an motor peek maximum allowable."

#Region "Max Speed "

    ''' <summary>
    ''' {2} is the maximum speed and {3} its multiplier, read as in ERR_MSG_PARAM_SPD_OVER: {2} ×
    ''' {3} pps.
    ''' </summary>
    Public Const ERR_MSG_PARAM_SPED_OVER_J As String = "パラメータ {0} の{1}がモータ初期設定の最大速度 {2} (x{3})pps を越えています。"
    ''' <summary>
    ''' English counterpart, reading the speed the same way: {2} times {3} pps.
    ''' </summary>
    Public Const ERR_MSG_PARAM_SPED_OVER_E As String = "the {1} as Parameter {0} is over maximum speed of the Motor Initial Setup {2} (x{3})pps."

#End Region

    ''' <summary>
    ''' {0} is the parameter number, {1} the item name and {2} the highest step. A label name is
    ''' five characters. For example, with {2} = 100, step numbers 1-100 are valid.
    ''' </summary>
    Public Const ERR_MSG_PARAM_LABEL_J As String = "パラメータ {0} の {1} には、(1 - {2}) のステップ行番号かラベル名（５文字）を入力して下さい。"
    ''' <summary>
    ''' English counterpart; for example {2} = 50 allows steps 1 to 50 or a five-character label.
    ''' </summary>
    Public Const ERR_MSG_PARAM_LABEL_E As String = "The {1} as Parameter {0} enter (1 - {2}) step line number or label name (5 characters)."

    ''' <summary>
    ''' Unlike the _CONTAIN_ZERO variant, 0 is not in the allowed range here.
    ''' </summary>
    Public Const ERR_MSG_PARAM_STEP_J As String = "パラメータ {0} の {1} には、(1 - {2}) のステップ行番号を入力して下さい。"
    ''' <summary>
    ''' English counterpart, again with 1 as the lowest step.
    ''' </summary>
    Public Const ERR_MSG_PARAM_STEP_E As String = "The {1} as Parameter {0} enter (1 - {2}) step line number."

    ''' <summary>
    ''' 0 is also allowed here and means no branch. Any other value must be a step from 1 to {2}.
    ''' </summary>
    Public Const ERR_MSG_PARAM_STEP_CONTAIN_ZERO_J As String = "パラメータ {0} の {1} には、0(分岐なし), (1 - {2}) のステップ行番号を入力して下さい。"
    ''' <summary>
    ''' English counterpart. It writes {0} without the word "Parameter" in front.
    ''' </summary>
    Public Const ERR_MSG_PARAM_STEP_CONTAIN_ZERO_E As String = "The {1} as {0} enter 0(next step line), (1 - {2}) step line number."

    ''' <summary>
    ''' {1} of parameter {0} must be at least {3} of parameter {2}, so the arguments come in pairs:
    ''' parameter number, then item.
    ''' </summary>
    Public Const ERR_MSG_PARAM_COMP_TWO_J As String = "パラメータ {0} の {1} は、パラメータ {2} の {3} 以上で入力して下さい。"
    ''' <summary>
    ''' English counterpart. The arguments are the same pairs in the same order.
    ''' </summary>
    Public Const ERR_MSG_PARAM_COMP_TWO_E As String = "The {1} as Parameter {0}, enter the value that is larger than the {3} as parameter {2}."

    ''' <summary>
    ''' Five arguments: {0} is the parameter number, {1} the item, {2} the motor setting name, and
    ''' {3} {4} its value and unit.
    ''' </summary>
    Public Const ERR_MSG_PARAM_SOFTLIMT_OVER_J As String = "パラメータ {0} の {1} がモータ初期設定の {2} [{3} {4}]を越えています。"
    ''' <summary>
    ''' English counterpart; {3} and {4} sit in square brackets as value and unit.
    ''' </summary>
    Public Const ERR_MSG_PARAM_SOFTLIMT_OVER_E As String = "The {1} as Parameter {0} is over {2} [{3} {4}] of the Motor initial Setting."

    ''' <summary>
    ''' Two hex digits cover 00 to FF, which is 0 to 255.
    ''' </summary>
    Public Const ERR_MSG_PARAM_COM_HEX_J As String = "パラメータ {0} の {1}は16進数2桁までの入力にしてください。"
    ''' <summary>
    ''' English counterpart; two hex digits cap the value at FF, which is 255.
    ''' </summary>
    Public Const ERR_MSG_PARAM_COM_HEX_E As String = "The {1} as Parameter {0} enter hexadecimal two digits."

    ''' <summary>
    ''' {0} is the parameter and {1} the item, which must hold some non-numeric characters.
    ''' </summary>
    Public Const ERR_MSG_PARAM_NON_NUMERIC_J As String = "パラメータ {0} の{1}には、数値以外の文字を含めてください。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_PARAM_NON_NUMERIC_E As String = "The {1} as the Parameter {0} include the non-numerical characters."

    ''' <summary>
    ''' Like the rule above, but spaces are refused as well.
    ''' </summary>
    Public Const ERR_MSG_PARAM_SPACE_NON_NUMERIC_J As String = "パラメータ {0} の{1}には、スペース、数値以外の文字を含めてください。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_PARAM_SPACE_NON_NUMERIC_E As String = "The {1} as the Parameter {0}, Enter except the Space, the non-numerical characters."

    ''' <summary>
    ''' {0} is the parameter, {1} the item, {2} the label, and {3} the line where that label is
    ''' already used.
    ''' </summary>
    Public Const ERR_MSG_PARAM_LABEL_DOUBLE_J As String = "パラメータ {0} の{1} [{2}]は、既に、{3}行目で使用されています。"
    ''' <summary>
    ''' English counterpart, with the same four arguments.
    ''' </summary>
    Public Const ERR_MSG_PARAM_LABEL_DOUBLE_E As String = "The {1} as {0} [{2}] is used at {3} line."

    ''' <summary>
    ''' {0} is the ID that answered twice.
    ''' </summary>
    Public Const ERR_MSG_ID_DOUBLE_RESP_J As String = "ID {0} は、応答を２度返しました。" & vbCrLf & vbCrLf & _
                                                      "複数の SEED を接続する時は、ひとつずつ異なった ID番号に設定し直して下さい。"

    ''' <summary>
    ''' English counterpart; {0} is the ID that answered twice.
    ''' </summary>
    Public Const ERR_MSG_ID_DOUBLE_RESP_E As String = "ID {0} the second reply." & vbCrLf & vbCrLf & _
                                                      "When you connect multiple SEED, please set it to different ID numbers one by one again."

    ''' <summary>
    ''' No placeholders. The end point must be at least the start point.
    ''' </summary>
    Public Const ERR_MSG_POINT_COMP_TWO_J As String = "終了ポイントは、開始ポイント以上で入力して下さい。"
    ''' <summary>
    ''' English counterpart. Full-width spaces sit inside "End Point" and "Start Point".
    ''' </summary>
    Public Const ERR_MSG_POINT_COMP_TWO_E As String = "The End　Point enter the value that is larger than the Start　Point."

    ''' <summary>
    ''' {2} is the starting speed and {3} its multiplier, read as {2} × {3} pps.
    ''' </summary>
    Public Const ERR_MSG_PARAM_SPED_UNDER_J As String = "パラメータ {0} の{1}がモータ初期設定の初期起動速度 {2} (x{3})pps 未満になっています。"
    ''' <summary>
    ''' English counterpart; {2} times {3} gives the minimum speed in pps.
    ''' </summary>
    Public Const ERR_MSG_PARAM_SPED_UNDER_E As String = "the {1} as Parameter {0} is under the Starting Speed of the Motor Initial Setup {2} (x{3})pps."

    ''' <summary>
    ''' With Z-phase chosen in parameter 1, parameter 3 accepts only 0 or 1. The text ends with
    ''' vbCrLf so more lines can follow it.
    ''' </summary>
    Public Const ERR_MSG_ZPHASE_RANGE_J As String = "パラメータ 1 で、Z-相を選んだ時には、パラメータ 3 は、0 か 1 の数値を入力して下さい。" & vbCrLf
    ''' <summary>
    ''' English counterpart, also ending in vbCrLf.
    ''' </summary>
    Public Const ERR_MSG_ZPHASE_RANGE_E As String = "the Variable as Parameter is selected Z-Phase, Parameter 3, input numerical value of 0 or 1." & vbCrLf

    ''' <summary>
    ''' Two lines after a blank line: save data, then restart. It ends with vbCrLf.
    ''' </summary>
    Public Const ERR_MSG_UNEXPECTED_COMM_PROBREM_J As String = "通信の電源切断等により、予期せぬ問題が発生しました。" & vbCrLf & vbCrLf & _
                                                               "必要なデータをファイルに保存し、エディタを再起動してください。" & vbCrLf
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_UNEXPECTED_COMM_PROBREM_E As String = "By power supply cutting of the communication, an unexpected problem occurred." & vbCrLf & vbCrLf & _
                                                               "You save necessary data in a file, and please reboot an editor." & vbCrLf

    ''' <summary>
    ''' Short no-response text. The two advice lines after it can be joined to it.
    ''' </summary>
    Public Const ERR_MSG_USBCAN_NO_RESPONSE_J As String = "USB-CAN インターフェースが応答しません。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_USBCAN_NO_RESPONSE_E As String = "USB-CAN interface does not respond."

    ''' <summary>
    ''' Advice to unplug and replug the USB cable before reconnecting.
    ''' </summary>
    Public Const ERR_MSG_USBCAN_RECONNECT_J As String = "インターフェースのUSBを 抜き差し してから接続し直してみてください。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_USBCAN_RECONNECT_E As String = "Reconnect after disconnecting the USB Connecter and plugging the USB Connecter."

    ''' <summary>
    ''' Advice to switch the interface power off and on.
    ''' </summary>
    Public Const ERR_MSG_USBCAN_POWER_J As String = "インターフェースの電源を OFF - ON してから接続し直してみてください。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const ERR_MSG_USBCAN_POWER_E As String = "Reconnect after power off and power on the USB-CAN Interface."


#Region " エディタ内に表示されるセットアップ・パラメータ "

    ''' <summary>
    ''' Display name of a setup parameter, usable as {1} in the parameter messages above.
    ''' </summary>
    Public Const PRM_NAME_AUTOCURRENTDOWN_J As String = "オート・カレント・ダウン"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const PRM_NAME_AUTOCURRENTDOWN_E As String = "Automatic Current Down"

    ''' <summary>
    ''' Display name for the acceleration rate.
    ''' </summary>
    Public Const PRM_NAME_ACCELERATION_RATE_J As String = "加速レート"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const PRM_NAME_ACCELERATION_RATE_E As String = "Acceleration Rate"

    ''' <summary>
    ''' Display name for the deceleration rate.
    ''' </summary>
    Public Const PRM_NAME_DECELERATION_RATE_J As String = "減速レート"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const PRM_NAME_DECELERATION_RATE_E As String = "Deceleration Rate"

    ''' <summary>
    ''' Display name for the counter-electromotive coefficient.
    ''' </summary>
    Public Const PRM_NAME_COUNTER_ELEC_COEF_J As String = "逆起係数"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const PRM_NAME_COUNTER_ELEC_COEF_E As String = "Counter Electromotive Coefficient"

    ''' <summary>
    ''' Generic item name for a string field.
    ''' </summary>
    Public Const PRM_NAME_STRING_J As String = "文字列"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const PRM_NAME_STRING_E As String = "String"

    ''' <summary>
    ''' Short item name for temperature.
    ''' </summary>
    Public Const PRM_NAME_TEMP_J As String = "温度"
    ''' <summary>
    ''' English counterpart, abbreviated.
    ''' </summary>
    Public Const PRM_NAME_TEMP_E As String = "Temp"

    ''' <summary>
    ''' Short item name for voltage.
    ''' </summary>
    Public Const PRM_NAME_VOLT_J As String = "電圧"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const PRM_NAME_VOLT_E As String = "Volt"

    ''' <summary>
    ''' Short item name for current.
    ''' </summary>
    Public Const PRM_NAME_CUR_J As String = "電流"
    ''' <summary>
    ''' English counterpart, abbreviated.
    ''' </summary>
    Public Const PRM_NAME_CUR_E As String = "Cur"


#Region " Motor Configration Display Title "

    ''' <summary>
    ''' Motor configuration title for the micro step division count.
    ''' </summary>
    Public Const PRM_NAME_MICRO_DIV_J As String = "マイクロ分割数"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const PRM_NAME_MICRO_DIV_E As String = "Motor Dividing Number"

    ''' <summary>
    ''' Title for the encoder division count.
    ''' </summary>
    Public Const PRM_NAME_ENC_DIV_J As String = "エンコーダ分割数"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const PRM_NAME_ENC_DIV_E As String = "Encoder Dividing Number"

    ''' <summary>
    ''' Title for the motor direction reverse setting.
    ''' </summary>
    Public Const PRM_NAME_MOTOR_REVERSE_J As String = "モータ反転パラメータ"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const PRM_NAME_MOTOR_REVERSE_E As String = "Motor Reverse Parameter"

    ''' <summary>
    ''' Title for the encoder reverse setting.
    ''' </summary>
    Public Const PRM_NAME_ENC_REVERSE_J As String = "エンコーダ反転パラメータ"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const PRM_NAME_ENC_REVERSE_E As String = "Encoder Reverse Parameter"

    ''' <summary>
    ''' Title for the second DC motor's reverse setting.
    ''' </summary>
    Public Const PRM_NAME_DC_MOTOR_2_REVERSE_J As String = "ＤＣモータ２反転パラメータ"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const PRM_NAME_DC_MOTOR_2_REVERSE_E As String = "DC Motor 2 Reverse Parameter"

    ''' <summary>
    ''' Title for the encoder setting.
    ''' </summary>
    Public Const PRM_NAME_ENC_SETTING_J As String = "エンコーダ設定"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const PRM_NAME_ENC_SETTING_E As String = "Encoder Setting"

    ''' <summary>
    ''' Title for the tolerance in pulses.
    ''' </summary>
    Public Const PRM_NAME_TOLERANCE_PULSE_J As String = "許容誤差"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const PRM_NAME_TOLERANCE_PULSE_E As String = "Tolerance Pulse"

    ''' <summary>
    ''' Title for the encoder non-work time.
    ''' </summary>
    Public Const PRM_NAME_ENC_NON_WORK_TIME_J As String = "エンコーダ非動作時間"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const PRM_NAME_ENC_NON_WORK_TIME_E As String = "Encoder Non-Work Time"

    ''' <summary>
    ''' Title for the motor error setting.
    ''' </summary>
    Public Const PRM_NAME_DC_MOTOR_ERROR_SETTING_J As String = "モータエラー設定"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const PRM_NAME_DC_MOTOR_ERROR_SETTING_E As String = "Motor Error Setting"

    ''' <summary>
    ''' Title for the temperature limit.
    ''' </summary>
    Public Const PRM_NAME_TEMPR_LIMIT_SETTING_J As String = "温度リミット設定"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const PRM_NAME_TEMPR_LIMIT_SETTING_E As String = "Temperature Limit"

    ''' <summary>
    ''' Title for the lower voltage limit. Paired with the maximum limit below.
    ''' </summary>
    Public Const PRM_NAME_VOLT_MIN_LIMIT_SETTING_J As String = "電圧最小リミット設定"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const PRM_NAME_VOLT_MIN_LIMIT_SETTING_E As String = "Voltage Minimum Limit"

    ''' <summary>
    ''' Title for the upper voltage limit.
    ''' </summary>
    Public Const PRM_NAME_VOLT_MAX_LIMIT_SETTING_J As String = "電圧最大リミット設定"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const PRM_NAME_VOLT_MAX_LIMIT_SETTING_E As String = "Voltage Maximum Limit"

    ''' <summary>
    ''' Title for the current limit.
    ''' </summary>
    Public Const PRM_NAME_CURRENT_LIMIT_SETTING_J As String = "電流リミット設定"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const PRM_NAME_CURRENT_LIMIT_SETTING_E As String = "Current Limit"

#End Region


    ''' <summary>
    ''' Item name for time, usable as {1} in the parameter messages.
    ''' </summary>
    Public Const PRM_NAME_TIME_J As String = "時間"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const PRM_NAME_TIME_E As String = "Time"

    ''' <summary>
    ''' Ordinal used to name the fifth parameter.
    ''' </summary>
    Public Const PRM_NUM_FIFTH_J As String = "第５"
    ''' <summary>
    ''' English ordinal.
    ''' </summary>
    Public Const PRM_NUM_FIFTH_E As String = "5th"

    ''' <summary>
    ''' Ordinal for the fourth parameter.
    ''' </summary>
    Public Const PRM_NUM_FOURTH_J As String = "第４"
    ''' <summary>
    ''' English ordinal.
    ''' </summary>
    Public Const PRM_NUM_FOURTH_E As String = "4th"

    ''' <summary>
    ''' Ordinal for the third parameter.
    ''' </summary>
    Public Const PRM_NUM_THIRD_J As String = "第３"
    ''' <summary>
    ''' English ordinal.
    ''' </summary>
    Public Const PRM_NUM_THIRD_E As String = "3rd"

    ''' <summary>
    ''' Ordinal for the second parameter.
    ''' </summary>
    Public Const PRM_NUM_SECOND_J As String = "第２"
    ''' <summary>
    ''' English ordinal.
    ''' </summary>
    Public Const PRM_NUM_SECOND_E As String = "2nd"

    ''' <summary>
    ''' Ordinal for the first parameter.
    ''' </summary>
    Public Const PRM_NUM_FIRST_J As String = "第１"
    ''' <summary>
    ''' English ordinal.
    ''' </summary>
    Public Const PRM_NUM_FIRST_E As String = "1st"

#End Region

#Region " TITLE : エディタのタイトル "

    ' 新規 Fixed Config ファイル設定用, フォーム・タイトル設定用
    Public Const TTL_NEW_J As String = "新規作成"
    ''' <summary>
    ''' English counterpart of the new-file title.
    ''' </summary>
    Public Const TTL_NEW_E As String = "New"

    ''' <summary>
    ''' Generic error box title.
    ''' </summary>
    Public Const TTL_ERR_J As String = "エラー"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_ERR_E As String = "Error"

    ''' <summary>
    ''' Title for errors raised while editing.
    ''' </summary>
    Public Const TTL_ERR_EDIT_J As String = "編集エラー"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_ERR_EDIT_E As String = "Edit Error"

    ''' <summary>
    ''' Generic warning title.
    ''' </summary>
    Public Const TTL_WRN_J As String = "警告"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_WRN_E As String = "Warning"

    ''' <summary>
    ''' Title for script file read boxes.
    ''' </summary>
    Public Const TTL_SCRP_FILE_READ_J As String = "スクリプトファイル読み込み"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_SCRP_FILE_READ_E As String = "Script File Read"

    ''' <summary>
    ''' Title for script edit boxes.
    ''' </summary>
    Public Const TTL_SCRP_EDIT_J As String = "スクリプト編集"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_SCRP_EDIT_E As String = "Script Edit"

    ''' <summary>
    ''' Title for the basic setup.
    ''' </summary>
    Public Const TTL_BASIC_SETUP_J As String = "基本設定"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_BASIC_SETUP_E As String = "Basic Setup"

    ''' <summary>
    ''' Title for the motor initial setup.
    ''' </summary>
    Public Const TTL_MOTOR_SETUP_J As String = "モータ初期設定"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_MOTOR_SETUP_E As String = "Motor Initial Setup"

    ' エディタタイプ以上のデータ処理でメニュー制限表示をする為のメッセージボックス・タイトル用
    Public Const TTL_EDIT_MISMATCH_J As String = "SEED EDITOR バージョン ミスマッチ"
    ''' <summary>
    ''' English counterpart of the version mismatch title.
    ''' </summary>
    Public Const TTL_EDIT_MISMATCH_E As String = "SEED EDITOR Version Mismatch"

    ' 削除用メッセージボックス
    Public Const TTL_CUT_LINES_J As String = "削除"
    ''' <summary>
    ''' English counterpart of the cut title.
    ''' </summary>
    Public Const TTL_CUT_LINES_E As String = "Cut"

    ' 貼り付け用メッセージボックス
    Public Const TTL_PASTE_LINES_J As String = "貼り付け"
    ''' <summary>
    ''' English counterpart of the paste title.
    ''' </summary>
    Public Const TTL_PASTE_LINES_E As String = "Paste"

    ' 編集内で発生するエラー用メッセージボックス
    Public Const TTL_EDIT_INTERNAL_ERROR_J As String = "編集時：内部エラー"
    ''' <summary>
    ''' English counterpart of the internal edit error title.
    ''' </summary>
    Public Const TTL_EDIT_INTERNAL_ERROR_E As String = "Editting : Internal Error"

    ' ラベル体系の分岐先自動計算用メッセージボックス
    Public Const TTL_BRANCH_AUTO_CALC_J As String = "分岐先自動計算"
    ''' <summary>
    ''' English counterpart of the branch auto-calculation title.
    ''' </summary>
    Public Const TTL_BRANCH_AUTO_CALC_E As String = "Branch Auto-Calculation"

    ' 挿入用メッセージボックス
    Public Const TTL_INSERT_LINES_J As String = "挿入"
    ''' <summary>
    ''' English counterpart of the insert title.
    ''' </summary>
    Public Const TTL_INSERT_LINES_E As String = "Insert"

    ' クリア用メッセージボックス
    Public Const TTL_CLEAR_LINES_J As String = "クリア"
    ''' <summary>
    ''' English counterpart of the clear title.
    ''' </summary>
    Public Const TTL_CLEAR_LINES_E As String = "Clear"

    ''' <summary>
    ''' Title for the memory line view.
    ''' </summary>
    Public Const TTL_VIEW_MWMORY_LINE_J As String = "記憶行"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_VIEW_MWMORY_LINE_E As String = "View Memory Line"

#Region " 一括読み込み情報 "

    ''' <summary>
    ''' Title for batch read. A space separates "一括" from the rest.
    ''' </summary>
    Public Const TTL_BATCH_READ_J As String = "一括 読み込み"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_BATCH_READ_E As String = "Batch Read"

    ''' <summary>
    ''' Title for a lock on a selected item.
    ''' </summary>
    Public Const TTL_LOCKED_SELECT_ITEM_J As String = "選択項目のロック"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_LOCKED_SELECT_ITEM_E As String = "Locked Slected Item"

#End Region

#Region " 一括書き込み情報 "
    ''' <summary>
    ''' Title for batch write.
    ''' </summary>
    Public Const TTL_BATCH_WRITE_J As String = "一括 書き込み"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_BATCH_WRITE_E As String = "Batch Write"

    ''' <summary>
    ''' Title warning that a restart is needed.
    ''' </summary>
    Public Const TTL_RESTART_NOTICE_J As String = "再起動の警告"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_RESTART_NOTICE_E As String = "Restart Notice"


#End Region

    ''' <summary>
    ''' Title for an unexpected error.
    ''' </summary>
    Public Const TTL_UNEXPECTED_ERR_J As String = "予期しなかったエラー"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_UNEXPECTED_ERR_E As String = "Unexpected Error"


    ' 一括ファイル読み込み ４ファイル情報用メッセージボックス
    Public Const TTL_BATCH_FILE_READ_J As String = "一括ファイル読み込み"
    ''' <summary>
    ''' English counterpart; it has two spaces after "Batch".
    ''' </summary>
    Public Const TTL_BATCH_FILE_READ_E As String = "Batch  File Read"

    ''' <summary>
    ''' Title for choosing a folder.
    ''' </summary>
    Public Const TTL_SEL_READ_FOLDER_J As String = "フォルダ選択"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_SEL_READ_FOLDER_E As String = "Folder Select"

    ' 一括ファイル読み込み ４ファイル情報用メッセージボックス
    Public Const TTL_READ_FOLDER_ERROR_J As String = "読み込みフォルダ選択エラー"
    ''' <summary>
    ''' English counterpart of the folder selection error title.
    ''' </summary>
    Public Const TTL_READ_FOLDER_ERROR_E As String = "Read File Select Error"

    ' 一括ファイル書き込み ４ファイル情報用メッセージボックス

    Public Const TTL_SEL_SCRIPT_J As String = "スクリプト・ファイル選択"
    ''' <summary>
    ''' English counterpart of the script file selection title.
    ''' </summary>
    Public Const TTL_SEL_SCRIPT_E As String = "Script File Select"

    ''' <summary>
    ''' Title for batch file write.
    ''' </summary>
    Public Const TTL_BATCH_FILE_WRT_J As String = "一括 ファイル書き込み"
    ''' <summary>
    ''' English counterpart, with two spaces after "Batch".
    ''' </summary>
    Public Const TTL_BATCH_FILE_WRT_E As String = "Batch  File Write"

    ' SEED Config タグ部固定設定表示
    Public Const TTL_FIXED_SETUP_J As String = "固定設定"
    ''' <summary>
    ''' English counterpart of the fixed setup title.
    ''' </summary>
    Public Const TTL_FIXED_SETUP_E As String = "Fixed Setup"

    ''' <summary>
    ''' Title for an unlock failure, shown with ERR_MSG_UNLOCK_FAIL.
    ''' </summary>
    Public Const TTL_UNLOCK_FAIL_J As String = "ロック解除失敗"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_UNLOCK_FAIL_E As String = "Unlock Failure"

    ''' <summary>
    ''' Title for the memory lock setup.
    ''' </summary>
    Public Const TTL_MEMORY_LOCK_SETUP_J As String = "メモリ・ロック設定"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_MEMORY_LOCK_SETUP_E As String = "Memory Lock Setup"

    ''' <summary>
    ''' Title used with ERR_MSG_MT_ENC_PULSE for the SEED2 pulse range.
    ''' </summary>
    Public Const TTL_ERR_MT_ENC_PULSE_J As String = "SEED2 パルス数エラー"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_ERR_MT_ENC_PULSE_E As String = "SEED2 Pulse Error"

    ''' <summary>
    ''' Title for the version information box.
    ''' </summary>
    Public Const TTL_ABOUT_EDITOR_J As String = "バージョン情報"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_ABOUT_EDITOR_E As String = "About Editor"

    ''' <summary>
    ''' Title for MS devices that do not support point data.
    ''' </summary>
    Public Const TTL_NOT_SUPPORT_MS_POINT_DATA_J As String = "ＭＳ未対応"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_NOT_SUPPORT_MS_POINT_DATA_E As String = "Not Suppoort MS point Data"

#Region " Point Data 読み込みファイル選択 "

    ''' <summary>
    ''' Title for choosing which ID to read.
    ''' </summary>
    Public Const TTL_SEL_READ_ID_J As String = "読み込むＩＤの選択"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_SEL_READ_ID_E As String = "Select Read ID"

    ''' <summary>
    ''' Generic file read title.
    ''' </summary>
    Public Const TTL_FILE_READ_J As String = "ファイル読み込み"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_FILE_READ_E As String = "File Read"
    ''' <summary>
    ''' {0} is the ID whose point data file is opened.
    ''' </summary>
    Public Const TTL_POINT_DATA_FILE_READ_J As String = "ID {0} ポイントデータファイル読み込み"
    ''' <summary>
    ''' English counterpart; {0} is the ID.
    ''' </summary>
    Public Const TTL_POINT_DATA_FILE_READ_E As String = "ID {0} Point Data File Open"

#End Region

#Region " Point Data 保存初期フォルダ選択 "

    ''' <summary>
    ''' Title for choosing which ID to save.
    ''' </summary>
    Public Const TTL_SEL_WRITE_ID_J As String = "保存するＩＤの選択"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_SEL_WRITE_ID_E As String = "Select Write ID"

    ''' <summary>
    ''' {0} is the ID whose point data is saved.
    ''' </summary>
    Public Const TTL_POINT_DATA_FILE_WRITE_J As String = "ID {0} ポイントデータ保存"
    ''' <summary>
    ''' English counterpart; {0} is the ID.
    ''' </summary>
    Public Const TTL_POINT_DATA_FILE_WRITE_E As String = "ID {0} Point Data File Save"

#End Region

    ''' <summary>
    ''' Title for deleting a point data line.
    ''' </summary>
    Public Const TTL_POINT_DATA_CUT_LINE_J As String = "行削除"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_POINT_DATA_CUT_LINE_E As String = "Line Delete"

    ''' <summary>
    ''' Title for inserting a point data line.
    ''' </summary>
    Public Const TTL_POINT_DATA_INSERT_LINE_J As String = "行挿入"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_POINT_DATA_INSERT_LINE_E As String = "Line Insert"

    ''' <summary>
    ''' Title for choosing the master axis, used with CNF_MSG_MASTER_TIME_CPOY.
    ''' </summary>
    Public Const TTL_SEL_MASTER_J As String = "マスター軸選択"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_SEL_MASTER_E As String = "Select Master ID"

    ''' <summary>
    ''' Title for verify results.
    ''' </summary>
    Public Const TTL_VERIFY_J As String = "ベリファイ"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_VERIFY_E As String = "Verify"

    ''' <summary>
    ''' Title for label errors.
    ''' </summary>
    Public Const TTL_ERR_LABEL_J As String = "ラベル・エラー"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_ERR_LABEL_E As String = "Label Error"

    ''' <summary>
    ''' Title for script read errors. Same text as TTL_SCRP_READ_ERROR_J.
    ''' </summary>
    Public Const TTL_SCRIPT_READ_J As String = "スクリプト読み取りエラー"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_SCRIPT_READ_E As String = "Script Read Error"

    ''' <summary>
    ''' Title for serial port boxes. Same text as TTL_WRN_SERIAL_PORT_J.
    ''' </summary>
    Public Const TTL_SERIAL_PORT_J As String = "シリアルポート"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_SERIAL_PORT_E As String = "Serial Port"

#Region " Password  "

    ''' <summary>
    ''' Title for changing the password.
    ''' </summary>
    Public Const TTL_PASSWORD_CHANGE_J As String = "パスワード変更"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_PASSWORD_CHANGE_E As String = "Change Password"

    ''' <summary>
    ''' Title for password errors.
    ''' </summary>
    Public Const TTL_PASWORD_ERROR_J As String = "パスワード・エラー"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_PASWORD_ERROR_E As String = "Password Error"

    ''' <summary>
    ''' Title shown when a password change completes.
    ''' </summary>
    Public Const TTL_COMPLETE_PASSWORD_CHANGE_J As String = "パスワード変更完了"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_COMPLETE_PASSWORD_CHANGE_E As String = "Complete Password Change"

    ''' <summary>
    ''' Title for an error in entering the new password.
    ''' </summary>
    Public Const TTL_ERR_NEW_PASWORD_J As String = "新しいパスワードの入力エラー"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_ERR_NEW_PASWORD_E As String = "New Password Input Error"

    ''' <summary>
    ''' Title for an error in entering the old password.
    ''' </summary>
    Public Const TTL_ERR_OLD_PASSWORD_J As String = "古いパスワードの入力エラー"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_ERR_OLD_PASSWORD_E As String = "Old Password input Error"

#End Region

    ''' <summary>
    ''' Generic information title.
    ''' </summary>
    Public Const TTL_INFO_J As String = "情報"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_INFO_E As String = "Information"

#Region " Save Setup "

    ''' <summary>
    ''' Title for saving the setup.
    ''' </summary>
    Public Const TTL_SAVE_SETUP_J As String = "設定の保存"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_SAVE_SETUP_E As String = "Save Setup"


    ''' <summary>
    ''' Title warning that a basic setup renewal failed.
    ''' </summary>
    Public Const TTL_WRN_BASIC_SETUP_RENEW_FAIL_J As String = "基本設定書き換え失敗の警告"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_WRN_BASIC_SETUP_RENEW_FAIL_E As String = "Warning of Basic Setup Renew"

    ''' <summary>
    ''' Title warning that a motor initial setup renewal failed.
    ''' </summary>
    Public Const TTL_WRN_MOTOR_SETUP_RENEW_FAIL_J As String = "モータ初期設定書き換え失敗の警告"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_WRN_MOTOR_SETUP_RENEW_FAIL_E As String = "Warning of Motor Initial Setup Renew"

#End Region

    ''' <summary>
    ''' {0} is the ID and {1} the script number.
    ''' </summary>
    Public Const TTL_SCRP_FILE_SAVE_J As String = "ID{0} No.{1} スクリプト・データ・ファイル保存"
    ''' <summary>
    ''' English counterpart; {0} is the ID and {1} the script number.
    ''' </summary>
    Public Const TTL_SCRP_FILE_SAVE_E As String = "ID{0} No.{1} Scritpt Data File Save"

    ''' <summary>
    ''' {0} is the ID and {1} the script number for the printed heading.
    ''' </summary>
    Public Const TTL_PRINT_SCRIPT_J As String = "ID:{0}, スクリプト:{1}"
    ''' <summary>
    ''' English counterpart of the print heading, with the same two arguments.
    ''' </summary>
    Public Const TTL_PRINT_SCRIPT_E As String = "ID:{0}, Script:{1}"

    ''' <summary>
    ''' Title for point data write.
    ''' </summary>
    Public Const TTL_POINT_DATA_WRITE_J As String = "ポイントデータ書き込み"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_POINT_DATA_WRITE_E As String = "Point Data Write"

    ''' <summary>
    ''' Title for a finished point data write.
    ''' </summary>
    Public Const TTL_MSG_COMPLTE_POINT_DATA_WRITE_J As String = "ポイントデータ書き込み完了"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_MSG_COMPLTE_POINT_DATA_WRITE_E As String = "Complete Point Data Write"


    ''' <summary>
    ''' Title for choosing the ID of a new file.
    ''' </summary>
    Public Const TTL_NEW_SELECT_ID_J As String = "新規作成IＤの選択"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_NEW_SELECT_ID_E As String = "Select ID for New"

#Region "CAN Port Connect Error"

    ''' <summary>
    ''' Title for a CAN port connect error.
    ''' </summary>
    Public Const TTL_ERR_CAN_PORT_CONNECT_J As String = "CANポート接続エラー"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_ERR_CAN_PORT_CONNECT_E As String = "CAN Port Connect Error"

    ''' <summary>
    ''' Title for an error while disconnecting the interface.
    ''' </summary>
    Public Const TTL_ERR_CANUSB_DISCONNECT_J As String = "USB-CANインターフェース切断エラー"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_ERR_CANUSB_DISCONNECT_E As String = "USB-CAN Interface Disconnect Error"
#End Region

    ''' <summary>
    ''' Serial port warning title. Same text as TTL_SERIAL_PORT_J.
    ''' </summary>
    Public Const TTL_WRN_SERIAL_PORT_J As String = "シリアルポート"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_WRN_SERIAL_PORT_E As String = "Serial Port"

    ''' <summary>
    ''' Setup title that includes "SEED" in Japanese.
    ''' </summary>
    Public Const TTL_SETUP_J As String = "SEED 設定"
    ''' <summary>
    ''' English counterpart, which drops "SEED".
    ''' </summary>
    Public Const TTL_SETUP_E As String = "Setup"

    ''' <summary>
    ''' Title for script read.
    ''' </summary>
    Public Const TTL_SCRP_READ_J As String = "スクリプト読み取り"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_SCRP_READ_E As String = "Script Read"

    ''' <summary>
    ''' Title for a script read error.
    ''' </summary>
    Public Const TTL_SCRP_READ_ERROR_J As String = "スクリプト読み取りエラー"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_SCRP_READ_ERROR_E As String = "Script Read Error"

    ''' <summary>
    ''' Title for a parameter send error.
    ''' </summary>
    Public Const TTL_ERR_PARAM_SEND_J As String = "パラメータ送信・エラー"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_ERR_PARAM_SEND_E As String = "Parameter Send Error"

    ''' <summary>
    ''' Title for errors raised in the receive handler, used with the ERR_MSG_INT lead-ins.
    ''' </summary>
    Public Const TTL_SERIAL_PORT_READ_INTERRUPT_J As String = "受信割り込み"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_SERIAL_PORT_READ_INTERRUPT_E As String = "Serial Port Receive Interrupt"

#Region " Change ID "

    ''' <summary>
    ''' Title for changing the ID, used with CNF_MSG_CHSNGE_ID.
    ''' </summary>
    Public Const TTL_CHANGE_ID_J As String = "ＩＤの変更"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_CHANGE_ID_E As String = "ID Change"
    ''' <summary>
    ''' Title for a finished write and verify.
    ''' </summary>
    Public Const TTL_MSG_COMPLTE_POINT_DATA_WRITE_VERIFY_J As String = "ポイントデータの書き込み・ベリファイが完了"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_MSG_COMPLTE_POINT_DATA_WRITE_VERIFY_E As String = "Complete Point data Write & Verify"

    ''' <summary>
    ''' Title for a finished verify only.
    ''' </summary>
    Public Const TTL_MSG_COMPLTE_POINT_DATA_VERIFY_J As String = "ポイントデータのベリファイが完了"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_MSG_COMPLTE_POINT_DATA_VERIFY_E As String = "Complete Point Data Verify"

#End Region

    ''' <summary>
    ''' Title for assigning a point number.
    ''' </summary>
    Public Const TTL_WRN_ASSIGN_POINT_NO_J As String = "Point指定"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_WRN_ASSIGN_POINT_NO_E As String = "Point No. Assign"

    ''' <summary>
    ''' Title for actions MS devices do not support.
    ''' </summary>
    Public Const TTL_WRN_MS_NOT_SUPPORT_J As String = "ＭＳ未対応"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_WRN_MS_NOT_SUPPORT_E As String = "MS Not Support"

    ''' <summary>
    ''' Title for a not-connected state.
    ''' </summary>
    Public Const TTL_NOT_CONNECT_J As String = "未接続"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_NOT_CONNECT_E As String = "Not Connect"

    ''' <summary>
    ''' Title used with ERR_MSG_SELECT_ACTION_FAIL.
    ''' </summary>
    Public Const TTL_ERR_SELECT_ACTION_J As String = "動作種別エラー"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_ERR_SELECT_ACTION_E As String = "Action Error"

    ''' <summary>
    ''' Title for branch destination errors.
    ''' </summary>
    Public Const TTL_ERR_BRANCH_LABEL_J As String = "分岐先エラー"
    ''' <summary>
    ''' Title of the branch destination error box, with the same text as the Japanese constant.
    ''' </summary>
    Public Const TTL_ERR_BRANCH_LABEL_E As String = "分岐先エラー"

    ''' <summary>
    ''' Title for an empty script.
    ''' </summary>
    Public Const TTL_SCRPT_NO_INPUT_J As String = "スクリプト未記入"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_SCRPT_NO_INPUT_E As String = "No Script Data"

    ''' <summary>
    ''' Title for parameter errors.
    ''' </summary>
    Public Const TTL_ERR_PARAM_J As String = "パラメータ・エラー"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_ERR_PARAM_E As String = "Parameter ERROR"

    ''' <summary>
    ''' Title for a parameter file read error.
    ''' </summary>
    Public Const TTL_ERR_PARAM_FILE_READ_J As String = "パラメータファイル読み込み・エラー"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_ERR_PARAM_FILE_READ_E As String = "Parameter File Read Error"

#Region " Parameter Read Error "

    ''' <summary>
    ''' Title for a motor parameter read error.
    ''' </summary>
    Public Const TTL_ERR_MOTOR_PARAM_READ_J As String = "モータパラメータ・読み取りエラー"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_ERR_MOTOR_PARAM_READ_E As String = "Motor Parameter Read Error"

    ''' <summary>
    ''' Title for a basic setup read error, with the same text as TTL_ERR_MOTOR_PARAM_READ_J.
    ''' </summary>
    Public Const TTL_ERR_BASIC_PARAM_READ_J As String = "モータパラメータ・読み取りエラー"
    ''' <summary>
    ''' English counterpart, with the same text as TTL_ERR_MOTOR_PARAM_READ_E.
    ''' </summary>
    Public Const TTL_ERR_BASIC_PARAM_READ_E As String = "Motor Parameter Read Error"

    ''' <summary>
    ''' Title for a fixed setup read error.
    ''' </summary>
    Public Const TTL_ERR_FIXED_PARAM_READ_J As String = "固定設定パラメータ・読み取りエラー"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_ERR_FIXED_PARAM_READ_E As String = "Fixed Parameter Read Error"

#End Region

#Region " Program Lock "

    ''' <summary>
    ''' Title for memory lock prompts.
    ''' </summary>
    Public Const TTL_CNF_MEM_LOCK_J As String = "メモリ・ロック"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_CNF_MEM_LOCK_E As String = "Memory Lock"

#End Region

    ''' <summary>
    ''' Title for script code errors.
    ''' </summary>
    Public Const TTL_ERR_SCRP_CODE_J As String = "スクリプト・コード　エラー"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_ERR_SCRP_CODE_E As String = "Script Code Error"

    ''' <summary>
    ''' Title for connect errors.
    ''' </summary>
    Public Const TTL_ERR_CONNECT_J As String = "接続エラー"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_ERR_CONNECT_E As String = "Connect Error"

    ''' <summary>
    ''' Title for checking a script file.
    ''' </summary>
    Public Const TTL_CNF_SCRP_DIFF_VER_J As String = "スクリプト・ファイル確認"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_CNF_SCRP_DIFF_VER_E As String = "Confirm Script File"

    ''' <summary>
    ''' Title for continuous point go from editor data.
    ''' </summary>
    Public Const TTL_CONT_POINT_GO_J As String = "エディタ・データの連続ポイントGO"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_CONT_POINT_GO_E As String = "Editor Data Continuous Point GO"

    ''' <summary>
    ''' Title for the point data offset range. Same text as TTL_POINT_OFFSET_J.
    ''' </summary>
    Public Const TTL_POINT_OFFSET_RANGE_J As String = "ポイント・データ・オフセット"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_POINT_OFFSET_RANGE_E As String = "Point Data Offset"

    ''' <summary>
    ''' Point data offset title, with the same text as the range title above.
    ''' </summary>
    Public Const TTL_POINT_OFFSET_J As String = "ポイント・データ・オフセット"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_POINT_OFFSET_E As String = "Point Data Offset"

    ''' <summary>
    ''' Title for over travel.
    ''' </summary>
    Public Const TTL_COORDINATE_OVER_J As String = "オ－バートラベル"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_COORDINATE_OVER_E As String = "Over Travel"

    ''' <summary>
    ''' Title for point go.
    ''' </summary>
    Public Const TTL_POINT_GO_J As String = "ポイントGO"
    ''' <summary>
    ''' English-language title; its text is the same as the Japanese constant.
    ''' </summary>
    Public Const TTL_POINT_GO_E As String = "ポイントGO"

    ''' <summary>
    ''' Title when a help file is not found.
    ''' </summary>
    Public Const TTL_HELP_FILE_UNFOUND_J As String = "ヘルプ・ファイル"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_HELP_FILE_UNFOUND_E As String = "Unfound Help File"

    ''' <summary>
    ''' Title for COM port boxes.
    ''' </summary>
    Public Const TTL_COM_PORT_J As String = "COM ポート"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_COM_PORT_E As String = "COM Port"

    ''' <summary>
    ''' Short title for motor boxes.
    ''' </summary>
    Public Const TTL_MOTOR_J As String = "モータ"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_MOTOR_E As String = "Motor"

    ''' <summary>
    ''' Title for writing all point data.
    ''' </summary>
    Public Const TTL_POINT_DATA_ALL_WRITE_J As String = "ポイント・データ 一括書き込み"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_POINT_DATA_ALL_WRITE_E As String = "Point Data All Write"

    ''' <summary>
    ''' Title for reading all point data.
    ''' </summary>
    Public Const TTL_POINT_DATA_ALL_READ_J As String = "ポイント・データ 一括読み込み"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_POINT_DATA_ALL_READ_E As String = "Point Data All Read"

    ''' <summary>
    ''' Title for blank point data.
    ''' </summary>
    Public Const TTL_POINT_NO_INPUT_J As String = "未記入ポイント・データ"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_POINT_NO_INPUT_E As String = "Blank Point Data"
    ''' <summary>
    ''' Title for choosing a file.
    ''' </summary>
    Public Const TTL_SEL_READ_FILE_J As String = "ファイル選択"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_SEL_READ_FILE_E As String = "File Select"

#Region "　Limit of Make"

    ''' <summary>
    ''' Title for software limit warnings.
    ''' </summary>
    Public Const TTL_SOFT_LIMIT_J As String = "ソフトウェア・リミット"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_SOFT_LIMIT_E As String = "Software Limit"

    ''' <summary>
    ''' Title for the voltage limit error setting.
    ''' </summary>
    Public Const TTL_VOLT_LIMIT_J As String = "エラー設定 電圧リミット"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_VOLT_LIMIT_E As String = "Error Setting : Voltage Limit"

#End Region
    ''' <summary>
    ''' Generic confirm title.
    ''' </summary>
    Public Const TTL_CONFIRM_J As String = "確認"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TTL_CONFIRM_E As String = "Confirm"

#End Region

#Region " 表示メッセージ・エラー メッセージ・ボックス "

    ''' <summary>
    ''' Two parts split by a blank line: not connected, then why display and editing may be wrong
    ''' without the fixed setup.
    ''' </summary>
    Public Const WRN_MSG_NO_FIXED_J As String = "現在選択されているＳＥＥＤは、接続されていません。  " & vbCrLf & vbCrLf & _
                                                "固定設定が読み込まれていませんので、モータや制御内容が特定できず、正しい表示・編集ができない可能性があります。 "


    ''' <summary>
    ''' English counterpart, with the same blank-line layout.
    ''' </summary>
    Public Const WRN_MSG_NO_FIXED_E As String = "Selected Device is not connected.  " & vbCrLf & vbCrLf & _
                                                "There may not be right indication, editing without being able to identify a motor and control contents because fixed setting is not read."

    ''' <summary>
    ''' {0} is the ID. {1}.{2} print as a version, for example 2 and 5 give "V 2.5". The closing
    ''' question expects a yes/no style answer.
    ''' </summary>
    Public Const WRN_MSG_EDT_MISSMATCH_J As String = "ID : {0} のＳＥＥＤには対応しておりません。    " & vbCrLf & _
                                                     "V {1}.{2} のＳＥＥＤ ＥＤＩＴＯＲをご使用ください。" & vbCrLf & vbCrLf & _
                                                     "このまま実行しますか？"
    ''' <summary>
    ''' English counterpart; {1}.{2} again print as a version number.
    ''' </summary>
    Public Const WRN_MSG_EDT_MISSMATCH_E As String = "ID : {0} Device is incompatible.    " & vbCrLf & _
                                                     "Please use V {1}.{2} SEED EDITOR." & vbCrLf & vbCrLf & _
                                                     "Do you continue ? "

#Region " Script Execute / Access "

    ''' <summary>
    ''' No placeholders. A running script blocks execution.
    ''' </summary>
    Public Const WRN_MSG_SCRP_EXEC_J As String = "スクリプトが動作中なので実行できません。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_SCRP_EXEC_E As String = "Cannot execute, because a script is running."
    ''' <summary>
    ''' Variant that blocks access instead of execution.
    ''' </summary>
    Public Const WRN_MSG_SCRP_ACSS_J As String = "スクリプトが動作中なのでアクセスできません。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_SCRP_ACSS_E As String = "Cannot access, because a script is running."

#End Region

#Region " Forced Outage "

    ''' <summary>
    ''' Forced outage blocks execution.
    ''' </summary>
    Public Const WRN_MSG_FOUT_EXEC_J As String = "強制停止中なので実行できません。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_FOUT_EXEC_E As String = "Cannot execute, because a device is forced outage."
    ''' <summary>
    ''' Forced outage blocks access.
    ''' </summary>
    Public Const WRN_MSG_FOUT_ACSS_J As String = "強制停止中なのでアクセスできません。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_FOUT_ACSS_E As String = "Cannot access, because a device is forced outage."
    ''' <summary>
    ''' Plain notice that the CAN interface returned an error.
    ''' </summary>
    Public Const WRN_MSG_CAN_ERROR_J As String = "CANインターフェースがエラーを返しました。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_CAN_ERROR_E As String = "CAN Interface response an error."

#End Region

    ''' <summary>
    ''' Starts with a space and stops mid-sentence, so the ID text goes in front of it.
    ''' </summary>
    Public Const WRN_MSG_INCONPATI_J As String = " のＳＥＥＤには対応しておりません。    "
    ''' <summary>
    ''' English counterpart, also starting with a space.
    ''' </summary>
    Public Const WRN_MSG_INCONPATI_E As String = " Device is inconpatible.    "

#Region " クリア・削除・挿入・貼り付け編集時のメッセージ "

    ''' <summary>
    ''' Each text in this block ends with vbCrLf, so when several are joined, each starts on its own
    ''' line.
    ''' </summary>
    Public Const WRN_MSG_DEL_BRANCH_UNRESOLVED_J As String = "削除後のジャンプ先 {0}行が未解決。" & vbCrLf
    ''' <summary>
    ''' English counterpart; {0} is the unresolved destination line.
    ''' </summary>
    Public Const WRN_MSG_DEL_BRANCH_UNRESOLVED_E As String = "Exist Unresolved Branch Distination line {0} After cut." & vbCrLf

    ''' <summary>
    ''' Marker line with no arguments. The vbCrLf lets it head a list.
    ''' </summary>
    Public Const WRN_MSG_BRANCH_OVERFLOW_STEP_J As String = "-- 分岐先オーバーフロー・ステップ --" & vbCrLf
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_BRANCH_OVERFLOW_STEP_E As String = "-- Branch Distination Overflow Step --" & vbCrLf

    ''' <summary>
    ''' {0} is the unresolved destination line after a paste.
    ''' </summary>
    Public Const WRN_MSG_PASTE_BRANCH_J As String = "貼り付け後のジャンプ先 {0}行が未解決。" & vbCrLf
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_PASTE_BRANCH_E As String = "Exist Unresolved Branch Distination line {0} after paste." & vbCrLf

    ''' <summary>
    ''' Marker line for steps lost off the end.
    ''' </summary>
    Public Const WRN_MSG_OVERFLOW_LOST_STEP_J As String = "-- 末尾オーバーフロー消失ステップ --" & vbCrLf
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_OVERFLOW_LOST_STEP_E As String = "-- Overflow Lost Step at Trailer --" & vbCrLf

    ''' <summary>
    ''' {0} is the number of lines with data that would be lost at the end.
    ''' </summary>
    Public Const WRN_MSG_OVERFLOW_USED_DATA_J As String = "末尾でオーバーする中に、{0}行の有効データが在ります。" & vbCrLf
    ''' <summary>
    ''' English counterpart; {0} is the same line count.
    ''' </summary>
    Public Const WRN_MSG_OVERFLOW_USED_DATA_E As String = "Exist Used {0} line data in Overflow Lost Data at Trailer." & vbCrLf

    ''' <summary>
    ''' {0} is the number of pasted lines that would run past the end.
    ''' </summary>
    Public Const WRN_MSG_PASTE_OVERFLOW_LINES_J As String = "貼り付ける {0}行で、末尾でオーバーします。" & vbCrLf
    ''' <summary>
    ''' English counterpart; {0} is the number of pasted lines.
    ''' </summary>
    Public Const WRN_MSG_PASTE_OVERFLOW_LINES_E As String = "Paste {0} lines are Overflow at Trailer." & vbCrLf


    ''' <summary>
    ''' Same wording and argument as WRN_MSG_OVERFLOW_USED_DATA_J apart from the verb spelled
    ''' "有ります".
    ''' </summary>
    Public Const WRN_MSG_OVERFLOW_LINE_J As String = "末尾でオーバーする中に、{0}行の有効データが有ります。" & vbCrLf
    ''' <summary>
    ''' English counterpart; {0} is the line count.
    ''' </summary>
    Public Const WRN_MSG_OVERFLOW_LINE_E As String = "Exist Used Data {0} Lines in Overflow Data." & vbCrLf

    ''' <summary>
    ''' {0} is the unresolved destination line after an insert.
    ''' </summary>
    Public Const WRN_MSG_INS_BRANCH_UNRESOLVED_J As String = "挿入後のジャンプ先 {0}行が未解決。" & vbCrLf
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_INS_BRANCH_UNRESOLVED_E As String = "Exist Unresolved Branch Distination line {0} After Insert." & vbCrLf

    ''' <summary>
    ''' {0} is the unresolved destination line after a clear.
    ''' </summary>
    Public Const WRN_MSG_CLR_BRANCH_UNRESOLVED_J As String = "クリア後のジャンプ先 {0}行が未解決。" & vbCrLf
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_CLR_BRANCH_UNRESOLVED_E As String = "Exist Unresolved Branch Distination line {0} After Clear." & vbCrLf

#End Region

#Region " Forgot On / Off "

    ''' <summary>
    ''' In the motor state messages of this block, {0} is the ID.
    ''' </summary>
    Public Const WRN_MSG_STEPPER_DRIVE_J As String = "接続中の ID {0} のステッパモータが 動作中です。　" & vbCrLf & _
                                                     "モータを停止後、実施してください。"
    ''' <summary>
    ''' English counterpart; {0} is the ID.
    ''' </summary>
    Public Const WRN_MSG_STEPPER_DRIVE_E As String = "A Stepper Motor of the ID {0} is driving.  " & vbCrLf & _
                                                     "Retry after stop the Motor."
    ''' <summary>
    ''' Same pattern for a brushless motor; {0} is the ID.
    ''' </summary>
    Public Const WRN_MSG_BL_DRIVE_J As String = "接続中の ID {0} のブラシレスモータが動作中です。  " & vbCrLf & _
                                                     "モータを停止後、実施してください。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_BL_DRIVE_E As String = "A Blushless Motor of the ID {0} is driving.  " & vbCrLf & _
                                                      "Retry after stop the Motor."

    ''' <summary>
    ''' Same pattern for a DC motor.
    ''' </summary>
    Public Const WRN_MSG_DC_DRIVE_J As String = "接続中の ID {0} のDCモータが動作中です。  " & vbCrLf & _
                                                      "モータを停止後、実施してください。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_DC_DRIVE_E As String = "A DC Motor of the ID {0} is driving.  " & vbCrLf & _
                                                      "Retry after stop the Motor."

    ''' <summary>
    ''' The stepper motor is off, so it must be turned on first; {0} is the ID.
    ''' </summary>
    Public Const WRN_MSG_STTEPER_ON_J As String = "接続中の ID {0} のステッパモータが OFF です。　" & vbCrLf & _
                                                     "モータ ON の後、実施してください。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_STTEPER_ON_E As String = "A Stepper Motor of the ID {0} is OFF.  " & vbCrLf & _
                                                     "Retry after Motor ON."
    ''' <summary>
    ''' Same off-state notice for a brushless motor.
    ''' </summary>
    Public Const WRN_MSG_BL_ON_J As String = "接続中の ID {0} のブラシレスモータが OFF です。　" & vbCrLf & _
                                                     "モータ ON の後、実施してください。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_BL_ON_E As String = "A Blushless Motor of the ID {0} is OFF.  " & vbCrLf & _
                                                      "Retry after Motor ON."


#End Region

    ''' <summary>
    ''' A blank line separates the state from the instruction to stop first.
    ''' </summary>
    Public Const WRN_MSG_SCRP_MOTR_RUN_J As String = "スクリプトかモータが動作中です。" & vbCrLf & vbCrLf & _
                                                         "停止してから実行してください。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_SCRP_MOTR_RUN_E As String = "Script or Motor is running." & vbCrLf & vbCrLf & _
                                                          "Retry after Stop."

    ''' <summary>
    ''' Fixed advice with no placeholders.
    ''' </summary>
    Public Const WRN_MSG_CABL_CONNECT_J As String = "ケーブル接続を確認して、再接続してから実行してください。"
    ''' <summary>
    ''' English counterpart. It also names the [Connect] button.
    ''' </summary>
    Public Const WRN_MSG_CABL_CONNECT_E As String = "Retry after Check the Cable Connect and Click the [Connect] Button."

    ''' <summary>
    ''' Two lines: why the read is refused, then stop the script or motor first.
    ''' </summary>
    Public Const WRN_MSG_ACTIVE_NOTREAD_SCRP_J As String = "接続中のSEEDはスクリプトが動作中なので、編集に必要な設定パラメータの読み出しが出来ません。  " & vbCrLf & _
                                                            "スクリプトかモータを停止後、実施してください。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_ACTIVE_NOTREAD_SCRP_E As String = "Script is running. Could not read the Setup parameter for Script Edit.  " & vbCrLf & _
                                                            "Retry after stop the Script."
    ''' <summary>
    ''' Fixed prompt to select something before starting.
    ''' </summary>
    Public Const WRN_MSG_SEL_BEFORE_J As String = "開始する前に選択してください。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_SEL_BEFORE_E As String = "Select before Start."

#Region " Batch Write / Verify "

    ''' <summary>
    ''' {0} names the data holding the locked items; the question expects a continue/stop answer.
    ''' </summary>
    Public Const WRN_MSG_BATCH_WRT_LOCK_J As String = "{0} にロックされて書き込み出来ない項目があります。    " & vbCrLf & vbCrLf & _
                                                      "このまま実行しますか？"
    ''' <summary>
    ''' English counterpart; {0} again names the data holding locked items.
    ''' </summary>
    Public Const WRN_MSG_BATCH_WRT_LOCK_E As String = "Exist Locked Item in {0}.    " & vbCrLf & vbCrLf & _
                                                      "Are you continue ?"

#Region " Not Connect "

    ''' <summary>
    ''' No placeholders. It refers to the currently selected device.
    ''' </summary>
    Public Const WRN_MSG_NO_CONNECT_J As String = "現在選択されているＳＥＥＤは、接続されていません。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_NO_CONNECT_E As String = "Selected Device is not connected."

    ''' <summary>
    ''' Notice that parameters are shown but not changed.
    ''' </summary>
    Public Const WRN_MSG_DISP_ONLY_J As String = "パラメータの表示のみ行います。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_DISP_ONLY_E As String = "Display only parameter."
#End Region

#Region " Not Connect ? "

    ''' <summary>
    ''' The device is not connected, so no change is allowed.
    ''' </summary>
    Public Const WRN_MSG_NOT_CONNECT_NO_CHANGE_J As String = "現在選択されているＳＥＥＤは、接続されていませんので、変更はできません。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_NOT_CONNECT_NO_CHANGE_E As String = "Selected Device is not Connect. Therfore Not Change."

#End Region

#Region " Not Connect to Change ? "
    ''' <summary>
    ''' Same Japanese text as WRN_MSG_NOT_CONNECT_NO_CHANGE_J.
    ''' </summary>
    Public Const WRN_MSG_UNCONNECT_NOT_CHANGE_J As String = "現在選択されているＳＥＥＤは、接続されていませんので、変更はできません。"
    ''' <summary>
    ''' English counterpart. It names an ID change as the refused action.
    ''' </summary>
    Public Const WRN_MSG_UNCONNECT_NOT_CHANGE_E As String = "Can not change ID, because selected ID is not connected."

#End Region

#End Region

#Region " Renewed "

    ''' <summary>
    ''' Four short lines joined by blank lines, ending in a yes/no question about closing.
    ''' </summary>
    Public Const WRN_MSG_RENEWED_J As String = "変更されている項目があります。" & vbCrLf & vbCrLf & _
                                                "このまま終了するとエディタに内容は保持されますが、" & vbCrLf & vbCrLf & _
                                                "エディタを終了すると失われます。" & vbCrLf & vbCrLf & _
                                                "終了してよろしいですか？"
    ''' <summary>
    ''' English counterpart, with the same blank-line layout.
    ''' </summary>
    Public Const WRN_MSG_RENEWED_E As String = "There is the modified parameter." & vbCrLf & vbCrLf & _
                                               "After exit, it is leave in the Editor." & vbCrLf & vbCrLf & _
                                               "But it will lost with the Editor shut down." & vbCrLf & vbCrLf & _
                                               "Are you sure ?"
#End Region

#Region " Motor Maximum Current "

    ''' <summary>
    ''' Explains that without a peak current in the fixed setup, maximum current is capped at 100%.
    ''' </summary>
    Public Const WRN_MSG_MOTOR_MAX_CURRENT_J As String = "固定設定のモータ瞬時許容電流が設定されていないため" & vbCrLf & vbCrLf & _
                                                         "モータ最大電流は100%がリミットとなります。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_MOTOR_MAX_CURRENT_E As String = "Motor Peak Current of Fixed Setup is not set." & vbCrLf & vbCrLf & _
                                                         "Therefor, Motor Maximum Current is limited 100 %."
#End Region

#Region " Motor ON / OFF "

    ''' <summary>
    ''' Two lines: the motor may be running, then a yes/no question about turning it off.
    ''' </summary>
    Public Const WRN_MSG_MOTOR_OFF_CONFIRM_J As String = "モーターは動作中の可能性があります。" & vbCrLf & vbCrLf & _
                                                         "モータOFFしてよろしいですか？"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_MOTOR_OFF_CONFIRM_E As String = "Motor is driving." & vbCrLf & vbCrLf & _
                                                         "Is a Motor OFF ?"
#End Region

#Region " Not Connect "

    ''' <summary>
    ''' {0} is the ID that did not answer.
    ''' </summary>
    Public Const WRN_MSG_NOT_CONNECT_J As String = "接続中のID {0} のSEEDは応答がありませんでした。  " & vbCrLf & _
                                                  "SEED 及び 接続コネクタの確認をしてください。"
    ''' <summary>
    ''' English counterpart; {0} is the ID that did not answer.
    ''' </summary>
    Public Const WRN_MSG_NOT_CONNECT_E As String = "Connected ID {0} Device did not response.  " & vbCrLf & _
                                                  "Check Device , Cable , Connecter."
#End Region

    ''' <summary>
    ''' {0} is the MS device ID that point data does not support.
    ''' </summary>
    Public Const WRN_MSG_MS_POINT_DATA_NO_SUPPORT_J As String = "ID : {0} のＭＳには対応しておりません。    "
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_MS_POINT_DATA_NO_SUPPORT_E As String = "ID : {0} Point Data of MS is not supported.    "

    ''' <summary>
    ''' Fixed notice for actions that need a CAN connection.
    ''' </summary>
    Public Const WRN_MSG_NOT_EXECUTE_UNCONNECT_J As String = "ＣＡＮ未接続のため、実行できません。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_NOT_EXECUTE_UNCONNECT_E As String = "Could not execute, becuase CAN unconnected."

    ''' <summary>
    ''' Fixed notice that no SEED is connected.
    ''' </summary>
    Public Const WRN_MSG_NO_SEED_J As String = "接続されているＳＥＥＤはありません。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_NO_SEED_E As String = "There is no connected SEED."

    ''' <summary>
    ''' System.IO.Ports.SerialPort rejects StopBits.None with ArgumentOutOfRangeException, so that
    ''' choice has to be blocked before it reaches the port.
    ''' </summary>
    Public Const WRN_MSG_STOP_BIT_NONE_J As String = "ストップビット：NONEは、Windowsでサポートされていませんので、他を選んでください。"
    ''' <summary>
    ''' English counterpart of the stop-bit notice.
    ''' </summary>
    Public Const WRN_MSG_STOP_BIT_NONE_E As String = "Stop Bits : NONE is not supported by Windows. Select others."

    ''' <summary>
    ''' Two lines: the running script blocks the setup read for editing, then stop it first.
    ''' </summary>
    Public Const WRN_MSG_ACTIVE_SCRP_NOT_READ_FOR_EDIT_J As String = "接続中のSEEDはスクリプトが実行中なので、編集に必要な設定パラメータの読み出しが出来ません。  " & vbCrLf & _
                                                                     "スクリプトを停止後、実施してください。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_ACTIVE_SCRP_NOT_READ_FOR_EDIT_E As String = "Script is running. Could not read the Setup parameter for Edit.  " & vbCrLf & _
                                                                     "Retry after stop the Script."

    ''' <summary>
    ''' Same case, but the read was for display, not editing.
    ''' </summary>
    Public Const WRN_MSG_ACTIVE_SCRP_NOT_READ_FOR_DISPLAY_J As String = "接続中のSEEDはスクリプトが実行中なので、表示する設定パラメータの読み出しが出来ません。  " & vbCrLf & _
                                                                        "スクリプトを停止後、実施してください。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_ACTIVE_SCRP_NOT_READ_FOR_DISPLAY_E As String = "Script is running. Could not read the Setup parameter for Display.  " & vbCrLf & _
                                                                        "Retry after stop the Script."
    ''' <summary>
    ''' Same text and arguments as ERR_MSG_SERIAL_CLOSE_BUFFER_LEFT_J: {0} read and {1} write buffer
    ''' counts.
    ''' </summary>
    Public Const WRN_MSG_CLOSE_LEFT_BUFFER_J As String = "シリアルポート・クローズ直前で、バッファにデータが残っています。" & vbCrLf & _
                                                         "リードバッファ：{0}" & vbCrLf & _
                                                         "ライトバッファ：{1}" & vbCrLf
    ''' <summary>
    ''' English counterpart; it ends with vbCrLf.
    ''' </summary>
    Public Const WRN_MSG_CLOSE_LEFT_BUFFER_E As String = "Just before Serial Port closing, data are left in the buffer." & vbCrLf & _
                                                         "Read Buffer  : {0}" & vbCrLf & _
                                                         "Write Buffer : {1}" & vbCrLf
    ''' <summary>
    ''' No placeholders. Label or branch errors must be fixed before running.
    ''' </summary>
    Public Const WRN_MSG_BRANCH_ERROR_J As String = "ラベル・分岐命令にエラーがありますので、解決してから実行してください。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_BRANCH_ERROR_E As String = "There are Label or Branch Command Error, retry after resolve this problem."
    ''' <summary>
    ''' {0} is the ID, {1} the model, {2} the line count of that model's mode and {3} the line count
    ''' found in the file. For example, a file of 256 lines for a 128-line mode gives {2} = 128 and
    ''' {3} = 256.
    ''' </summary>
    Public Const WRN_MSG_SCRP_MAX_LINES_J As String = "ID{0} は、固定設定により {1} で、{2}行モードで、ファイルは{3}行です。" & vbCrLf & _
                                                      "指定されたスクリプト・データ・ファイルは異なったモデル用か、古いモデルのファイルかも知れません。"
    ''' <summary>
    ''' English counterpart, with the same four arguments.
    ''' </summary>
    Public Const WRN_MSG_SCRP_MAX_LINES_E As String = "ID{0} is {1} by Fixed Setup. It is {2} lines mode. BUt, File has {3} lines." & vbCrLf & _
                                                      "An appointed script data file may be for a different model. Or it may be the file of the old model."
    ''' <summary>
    ''' Three parts split by blank lines: the heading, the mismatch, then the possible effect.
    ''' </summary>
    Public Const WRN_MSG_DIFFER_FIRM_VERSION_J As String = "ファームウェア・バージョン不一致：" & vbCrLf & vbCrLf & _
                                                             "保存したSEEDのファームウェア・バージョンと現在のバージョンが異なります。" & vbCrLf & vbCrLf & _
                                                             "SEED 及び SEED Editor が異なる動作をするかもしれません。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_DIFFER_FIRM_VERSION_E As String = "Firmware version missmatch : " & vbCrLf & vbCrLf & _
                                                             "The saved firmware version of file is different from the selected SEED version." & vbCrLf & vbCrLf & _
                                                             "SEED and SEED Editor may have different behaviors."
    ''' <summary>
    ''' Heading and effect split by one blank line.
    ''' </summary>
    Public Const WRN_MSG_DIFFER_EDITOR_VERSION_J As String = "エディタ・バージョン不一致：" & vbCrLf & vbCrLf & _
                                                             "SEED EDITOR が異なる表示や操作になる場合があります。"
    ''' <summary>
    ''' English counterpart, which uses a single line break in place of the blank line.
    ''' </summary>
    Public Const WRN_MSG_DIFFER_EDITOR_VERSION_E As String = "Editor version missmatch : " & vbCrLf & _
                                                             "SEED EDITOR may display or operate differently."
    ''' <summary>
    ''' Two lines: a running motor blocks the setup read for editing.
    ''' </summary>
    Public Const WRN_MSG_ACTIVE_MOTOR_NO_READ_PARAM_FOR_EDIT_J As String = "接続中のSEEDはモータが動作中なので、編集に必要な設定パラメータの読み出しが出来ません。  " & vbCrLf & _
                                                                           "モータを停止後、実施してください。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_ACTIVE_MOTOR_NO_READ_PARAM_FOR_EDIT_E As String = "Motor is running. Could not read the Setup parameter for Edit.    " & vbCrLf & _
                                                                           "Retry after Motor Stop."

    ''' <summary>
    ''' {0} to {1} is the range of point numbers allowed for the button.
    ''' </summary>
    Public Const WRN_MSG_BTNPTGO_PNO_J As String = "[ポイントGo] ボタンで実行できる Point番号は {0}～{1} です。"
    ''' <summary>
    ''' English counterpart; {0} and {1} are the lowest and highest point numbers.
    ''' </summary>
    Public Const WRN_MSG_BTNPTGO_PNO_E As String = "[Point Go] Button, available point no. from {0} - {1}."

    ''' <summary>
    ''' {0} to {1} is the range of point numbers allowed for [NEXT].
    ''' </summary>
    Public Const WRN_MSG_BTNNEXT_PNO_J As String = "[NEXT] ボタンで実行できる Point番号は {0}～{1} です。"
    ''' <summary>
    ''' English counterpart, with the same range arguments.
    ''' </summary>
    Public Const WRN_MSG_BTNNEXT_PNO_E As String = "[NEXT] Button, available point no. from {0} - {1}."

    ''' <summary>
    ''' {0} is the MS device ID that is not supported.
    ''' </summary>
    Public Const WRN_MSG_NO_SUPPORT_MS_J As String = "ID : {0} のＭＳには対応しておりません。    "
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_NO_SUPPORT_MS_E As String = "Not support MS of ID{0}."

    ''' <summary>
    ''' Fixed notice that the register view needs a connected ID.
    ''' </summary>
    Public Const WRN_MSG_REG_NOT_CONNECT_J As String = "メイン画面で選択されているIDは接続されていませんので、レジスタ表示はできません。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_REG_NOT_CONNECT_E As String = "Can not indicate the register, because selected ID is not connected."

#Region " Paramter No. Warning "

    ''' <summary>
    ''' FFh is 255, the largest two-digit hex code.
    ''' </summary>
    Public Const WRN_MSG_PRM2_IDFF_NOT_SUPPORT_J As String = "コマンド[{0}] のパラメータ 2 のコード（FFh）は、モデル[{1}] では対応しておりません。" & vbCrLf & _
                                                             "ご使用のモデルとコマンド・パラメータをご確認ください。" & vbCrLf & vbCrLf
    ''' <summary>
    ''' English counterpart; {0} is the command and {1} the model. It ends with two line breaks.
    ''' </summary>
    Public Const WRN_MSG_PRM2_IDFF_NOT_SUPPORT_E As String = "The Command [{0}] Parameter No. 2 Code（FFh）is not suppotred in the Model[{1}]." & vbCrLf & _
                                                             "Please Confirm the Model and the Command Paramter." & vbCrLf & vbCrLf
#End Region

    ''' <summary>
    ''' Fixed notice that label or branch errors block writing.
    ''' </summary>
    Public Const WRN_MSG_LABEL_BRANCH_ERROR_WRITE_J As String = "ラベル・分岐命令にエラーがありますので、修正をしてから書き込みを行ってください。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_LABEL_BRANCH_ERROR_WRITE_E As String = "There is a Label or Branch Error. Retry after correct the Script."

    ''' <summary>
    ''' {0} takes the rest of the first sentence, so what is passed must complete the Japanese
    ''' clause before the question.
    ''' </summary>
    Public Const WRN_MSG_COULD_NOT_READ_SCRPT_LINE_J As String = "ベリファイのためのスクリプト読み出しが、{0}" & vbCrLf & vbCrLf & _
                                                                 "継続しますか？"
    ''' <summary>
    ''' English counterpart; here {0} is only the step number.
    ''' </summary>
    Public Const WRN_MSG_COULD_NOT_READ_SCRPT_LINE_E As String = "Could not read Step no.{0}." & vbCrLf & vbCrLf & _
                                                                 "Do you continue ?"
    ''' <summary>
    ''' Fixed caution about the speed that a time and target position imply.
    ''' </summary>
    Public Const WRN_MSG_MS_TARGET_TIME_TRG_SPD_J As String = "時間と目標位置で発生する速度は、ターゲットＩＤの最大速度に注意してください。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_MS_TARGET_TIME_TRG_SPD_E As String = "The Speed occur of the Time and Target Position, be careful over the setting maximum speed of Target ID."

    ''' <summary>
    ''' {0} is the parameter and {1} the item. It cautions about the target ID's maximum speed.
    ''' </summary>
    Public Const WRN_MSG_MS_TARGET_SPD_J As String = "パラメータ {0} の{1}は、ターゲットＩＤの最大速度に注意してください。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_MS_TARGET_SPD_E As String = "The {1} as the Parameter {0}, caution to over the setting maximum speed of Target ID."

    ''' <summary>
    ''' Same arguments. It cautions about the target ID's maximum and peak current.
    ''' </summary>
    Public Const WRN_MSG_MS_TARGET_CURR_J As String = "パラメータ {0} の{1}は、ターゲットＩＤのモータ最大電流と瞬時最大電流に注意してください。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_MS_TARGET_CURR_E As String = "The {1} as the Parameter {0}, caution to over the Motor Maximum Current and the Motor Peak Current Maximum Allowable."

    ''' <summary>
    ''' Same arguments. It cautions about the target ID's range of motion.
    ''' </summary>
    Public Const WRN_MSG_MS_TARGET_TRG_J As String = "パラメータ {0} の{1}は、ターゲットＩＤの稼動範囲に注意してください。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_MS_TARGET_TRG_E As String = "The {1} as the Parameter {0}, caution to over the Motion Range of Target ID."

    ''' <summary>
    ''' {0} {1} in brackets are the maximum current value and its unit.
    ''' </summary>
    Public Const WRN_MSG_MOTOR_PEAK_J As String = "モータ初期設定のモータ最大電流 [{0} {1} ]を越えています。" & vbCrLf & _
                                                  "瞬時許容電流がモータ最大電流以上に設定されている場合はオーバードライブします。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_MOTOR_PEAK_E As String = "Over a motor maximum current [{0} {1}] of the motor Initial setting. " & vbCrLf & _
                                                  "If Motor Peak Current is set than Motor Maximum Current, the Currnt Overdrive."

    ''' <summary>
    ''' A blank line separates the over-travel notice from the advice to review the offset.
    ''' </summary>
    Public Const WRN_MSG_COORDINATE_OVER_J As String = "ソフトウェアリミットの範囲を越える位置があります。" & vbCrLf & vbCrLf & _
                                                  "オフセットの値を再検討してください。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_COORDINATE_OVER_E As String = "There is the over travel position." & vbCrLf & vbCrLf & _
                                                  "Reconsider the Offset Data."

    ''' <summary>
    ''' Two lines, ending in vbCrLf so more can be appended.
    ''' </summary>
    Public Const WRN_MSG_IO_MODE_J As String = "選択された I/O 番号は、基本設定で出力に設定されています。" & vbCrLf & _
                                               "基本設定のI/O設定 と I/O 番号を確認してください。" & vbCrLf
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_IO_MODE_E As String = "Selected I/O No. is set in the Output in the Basic Setup." & vbCrLf & _
                                               "Check the I/O Setup in the Basic Setup and the the I/O No." & vbCrLf

    ''' <summary>
    ''' {0} is the I/O bit number.
    ''' </summary>
    Public Const WRN_MSG_IO_BIT_MODE_J As String = "選択された I/O ビット{0} は、基本設定で出力に設定されています。" & vbCrLf & _
                                                   "基本設定の I/O ビット設定とI/O ビットを確認してください。" & vbCrLf
    ''' <summary>
    ''' English counterpart; {0} is the I/O bit number.
    ''' </summary>
    Public Const WRN_MSG_IO_BIT_MODE_E As String = "Selected I/O bit {0} is set in the Output in the Basic Setup." & vbCrLf & _
                                                   "Check the I/O bit Setup in the Basic Setup and the I/O bit assign." & vbCrLf

    ''' <summary>
    ''' Single line ending in vbCrLf, with no placeholders.
    ''' </summary>
    Public Const WRN_MSG_IO_MODE_OUT_J As String = "選択された ID の I/O 番号は、基本設定で出力に設定されていません。" & vbCrLf
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_IO_MODE_OUT_E As String = "The selected I/O no. of the selected ID is not set in the Output in the Basic Setup." & vbCrLf

    ''' <summary>
    ''' Follow-on line explaining that I/O of an ID without a read basic setup counts as input. It
    ''' ends in vbCrLf.
    ''' </summary>
    Public Const WRN_MSG_IO_MODE_DEFAULT_J As String = "尚、基本設定が読み込まれていない ID の I/O は、デフォルトで入力設定として判断されます。" & vbCrLf
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_IO_MODE_DEFAULT_E As String = "But the I/O of the ID that the Basic Setup is not read is judged by default as the input setting." & vbCrLf

    ''' <summary>
    ''' {0} is the ID and {1} the I/O item.
    ''' </summary>
    Public Const WRN_MSG_NOT_OUTPUT_ID_J As String = "選択された ID {0} の {1} は、基本設定で出力に設定されていません。" & vbCrLf
    ''' <summary>
    ''' English counterpart; {1} is in square brackets before the ID {0}.
    ''' </summary>
    Public Const WRN_MSG_NOT_OUTPUT_ID_E As String = "The selected [{1}] of the selected ID {0} is not set in the Output in the Basic Setup." & vbCrLf

    ''' <summary>
    ''' {0} is the ID that is unconnected or has no basic setup read.
    ''' </summary>
    Public Const WRN_MSG_UNCONNECTED_ID_J As String = "選択された ID {0} は、未接続か、基本設定が読み込まれていません。" & vbCrLf
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_UNCONNECTED_ID_E As String = "The selected ID {0} is not connected, or not read the Basic Setup Data." & vbCrLf

    ''' <summary>
    ''' {0} is the PDF file name or pattern that was searched for.
    ''' </summary>
    Public Const WRN_MSG_UNFOUND_PDF_J As String = "指定された PDF ファイル（{0}）が、フォルダに見つかりませんでした。"
    ''' <summary>
    ''' English counterpart; {0} is the name or pattern searched for.
    ''' </summary>
    Public Const WRN_MSG_UNFOUND_PDF_E As String = "An appointed PDF file ({0}) was not found in the folder."

    ''' <summary>
    ''' Fixed notice that no ID is connected.
    ''' </summary>
    Public Const WRN_MSG_NO_CONNECED_ID_J As String = "接続されている ID がありません。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_NO_CONNECED_ID_E As String = "There is no connected ID."

    ''' <summary>
    ''' Fixed notice that no ID is selected.
    ''' </summary>
    Public Const WRN_MSG_NO_SELECTED_ID_J As String = "選択されている ID がありません。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_NO_SELECTED_ID_E As String = "There is no selected ID."

    ''' <summary>
    ''' Asks for a writable item to be selected before starting.
    ''' </summary>
    Public Const WRN_MSG_SEL_WRITABLE_BEFORE_J As String = "開始する前に、書き込み可能な項目を選択してください。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_SEL_WRITABLE_BEFORE_E As String = "Select the Writable Item befor Start."

    ''' <summary>
    ''' Short form of WRN_MSG_SCRP_MOTR_RUN_J without the instruction to stop.
    ''' </summary>
    Public Const WRN_MSG_SCRP_MOTR_OR_RUN_J As String = "スクリプトかモータが動作中です。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_SCRP_MOTR_OR_RUN_E As String = "Script or Motor is running."

    ''' <summary>
    ''' The speed entered is at or below the starting speed of the motor setup.
    ''' </summary>
    Public Const WRN_MSG_STP_SPD_UNDER_MIN_J As String = "入力された速度は、モータ設定の初期起動速度以下です。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_STP_SPD_UNDER_MIN_E As String = "The input speed is lower than initial start speed of the Motor Setup."

    ''' <summary>
    ''' The speed entered is below the speed range.
    ''' </summary>
    Public Const WRN_MSG_SPD_UNDER_MIN_J As String = "入力された速度は、速度範囲以下です。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_SPD_UNDER_MIN_E As String = "The input speed is less than a speed range."

    ''' <summary>
    ''' The speed entered is above the motor maximum speed.
    ''' </summary>
    Public Const WRN_MSG_SPD_OVER_MAX_J As String = "入力された速度は、モータ初期設定のモータ最大速度を越えています。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_SPD_OVER_MAX_E As String = "The input speed exceeds motor maximum speed of the Motor Initial Setup."

    ''' <summary>
    ''' The plus limit is not above the minus limit. Paired with the reverse check below.
    ''' </summary>
    Public Const WRN_MSG_PLUS_SOFT_LIMIT_VALUE_SMALLER_J As String = "プラス方向リミットがマイナス方向リミット以下です。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_PLUS_SOFT_LIMIT_VALUE_SMALLER_E As String = "A Plus Direction Limit Value is smaller than a Minus Direction Limit Value !"

    ''' <summary>
    ''' The minus limit is not below the plus limit.
    ''' </summary>
    Public Const WRN_MSG_MINUS_SOFT_LIMIT_VALUE_BIGGER_J As String = "マイナス方向リミットがプラス方向リミット以上です。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_MINUS_SOFT_LIMIT_VALUE_BIGGER_E As String = "A Minus Direction Limit Value is bigger than a Plus Direction Limit Value !"

    ''' <summary>
    ''' The voltage limit minimum is not below the maximum.
    ''' </summary>
    Public Const WRN_MSG_MINIMUM_VOLT_LIMIT_VALUE_BIGGER_J As String = "電圧リミットの最小値が、最大値以上です。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_MINIMUM_VOLT_LIMIT_VALUE_BIGGER_E As String = "A Voltage Limit Minimum Value is bigger than a Voltage Limit Maximum Value !"

    ''' <summary>
    ''' The voltage limit maximum is not above the minimum.
    ''' </summary>
    Public Const WRN_MSG_MAXIMUM_VOLT_LIMIT_VALUE_SMALLER_J As String = "電圧リミットの最大値が、最小値以下です。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const WRN_MSG_MAXIMUM_VOLT_LIMIT_VALUE_SMALLER_E As String = "A Voltage Limit Maximum Value is smaller than a Voltage Limit Minimum Value !"

    ''' <summary>
    ''' {0} is the ID and {1} the item. It ends with vbCrLf.
    ''' </summary>
    Public Const WRN_MSG_SEED2_NOT_COMPATIBLE_ID_J As String = "選択された ID {0} の {1} は、SEED2で、このコマンドに互換性がありません。" & vbCrLf
    ''' <summary>
    ''' English counterpart, with {1} in square brackets.
    ''' </summary>
    Public Const WRN_MSG_SEED2_NOT_COMPATIBLE_ID_E As String = "The selected [{1}] of the selected ID {0} is SEED2. This Command is not compatible." & vbCrLf

    ''' <summary>
    ''' Takes only {0}, the ID, unlike the SEED2 form.
    ''' </summary>
    Public Const WRN_MSG_SEED3_NOT_COMPATIBLE_ID_J As String = "選択された ID {0} は、SEED3で、このコマンドに互換性がありません。" & vbCrLf
    ''' <summary>
    ''' English counterpart, which uses {1} where the Japanese form uses {0}.
    ''' </summary>
    Public Const WRN_MSG_SEED3_NOT_COMPATIBLE_ID_E As String = "The selected [{1}] is SEED3. This Command is not compatible." & vbCrLf

    ''' <summary>
    ''' {0} is the ID and {1} the I/O number.
    ''' </summary>
    Public Const WRN_MSG_NOT_SUPPORTED_IO_J As String = "選択された ID {0} の I/O番号 {1} は、サポートされていません。" & vbCrLf
    ''' <summary>
    ''' English counterpart; the I/O number {1} comes before the ID {0}.
    ''' </summary>
    Public Const WRN_MSG_NOT_SUPPORTED_IO_E As String = "The selected I/O No. {1} of the selected ID {0} is not supported." & vbCrLf

#End Region

#Region " 確認メッセージ・ボックス "

    ''' <summary>
    ''' Short confirmation question that can be appended to other text.
    ''' </summary>
    Public Const CNF_MSG_CONF_J As String = "よろしいですか？"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_CONF_E As String = "Are you sure ?"

#Region " ファイルを開くダイアログ "

    ''' <summary>
    ''' Warning that data being edited will be lost.
    ''' </summary>
    Public Const CNF_MSG_DAT_LOST_J As String = "編集中のデータが失われます。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_DAT_LOST_E As String = "Editing Data is lost."
#End Region

#Region " クリア・削除・挿入・貼り付け編集時のメッセージ "

    ''' <summary>
    ''' Ends with vbCrLf so more lines can follow the question.
    ''' </summary>
    Public Const CNF_MSG_CUT_ONE_J As String = "このデータを削除します。よろしいですか？" & vbCrLf
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_CUT_ONE_E As String = "Cut this line. Are you sure ? " & vbCrLf

    ''' <summary>
    ''' {0} and {1} are the first and last selected lines; the lines after them move up.
    ''' </summary>
    Public Const CNF_MSG_CUT_LINES_J As String = "選択されている {0}行目から {1}行目まで削除します。" & vbCrLf & _
                                                 "残った後ろの行は、上方にシフトされます。" & vbCrLf
    ''' <summary>
    ''' English counterpart; {0} and {1} are the first and last lines.
    ''' </summary>
    Public Const CNF_MSG_CUT_LINES_E As String = "Cut lines from line No. {0} to line No. {1}." & vbCrLf & _
                                                 "Behind lines are shift ahead." & vbCrLf

#Region " 貼り付け "

    ''' <summary>
    ''' {0} and {1} are the target lines and {2} the number of stored lines.
    ''' </summary>
    Public Const CNF_MSG_PASTE_LINES_J As String = "選択されている {0}行目から {1}行目に、" & vbCrLf & _
                                                   "コピー/削除/クリアした {2}行を貼り付けます。" & vbCrLf
    ''' <summary>
    ''' English counterpart on one line; {2} is the count and {0}, {1} the target range.
    ''' </summary>
    Public Const CNF_MSG_PASTE_LINES_E As String = "Paste {2}lines Copied, Cut or Cleared on line No. {0} to line No. {1}." & vbCrLf

#End Region

#Region " 分岐先の自動計算 "

    ''' <summary>
    ''' {0} is the line being inserted, which the branch on the line before it points to.
    ''' </summary>
    Public Const CNF_MSG_BRANCH_AUTO_CALC_J As String = "挿入しようとしている {0} 行目は、直前の行の分岐命令により呼び出されています。" & vbCrLf & vbCrLf & _
                                                        "分岐先の自動計算を行いますか？"
    ''' <summary>
    ''' English counterpart; {0} is the line being inserted.
    ''' </summary>
    Public Const CNF_MSG_BRANCH_AUTO_CALC_E As String = "Insert line no. {0} is branch distination line just befor line." & vbCrLf & vbCrLf & _
                                                        "Do you want to calculation line no. automatically."

#End Region

#Region " 挿入 "

    ''' <summary>
    ''' {0} is the line to insert before and {1} the number of stored lines.
    ''' </summary>
    Public Const CNF_MSG_INSERT_J As String = "選択されている {0}行目の手前に、" & vbCrLf & _
                                              "新しい行かコピー/削除/クリアで記憶した {1}行を挿入します。" & vbCrLf
    ''' <summary>
    ''' English counterpart on one line; {1} is the count and {0} the line.
    ''' </summary>
    Public Const CNF_MSG_INSERT_E As String = "Insert {1}lines Copied, Cut or Cleared just befor line No. {0}." & vbCrLf

#End Region

#End Region

    ''' <summary>
    ''' Two lines: data will be overwritten, then the question.
    ''' </summary>
    Public Const CNF_MSG_DAT_OVR_LOST_J As String = "編集中のデータは上書きにより失われます。" & vbCrLf & _
                                                    "実行してよろしいですか？"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_DAT_OVR_LOST_E As String = "Editting data is lost by Overwrite." & vbCrLf & _
                                                    "Are you sure ? "

    ''' <summary>
    ''' Notice that the selected lines become blank. It ends with vbCrLf.
    ''' </summary>
    Public Const CNF_MSG_SEL_BLANK_J As String = "選択された行を空白行に置き換えます。" & vbCrLf
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_SEL_BLANK_E As String = "Replace Selected lines to Blank line." & vbCrLf

#Region " Batch Read / Write "

    ''' <summary>
    ''' A blank line separates what is read from the warning that the editor's data is overwritten.
    ''' </summary>
    Public Const CNF_MSG_BATCH_READ_J As String = "選択された設定、スクリプト、ポイントを読み取ります。" & vbCrLf & vbCrLf & _
                                                  "エディタ上の選択されたデータは上書きされ失われます。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_BATCH_READ_E As String = "Read All Selected Setup, Script and Point Data." & vbCrLf & vbCrLf & _
                                                  "Editting data is lost by Overwrite."

    ''' <summary>
    ''' Three lines: what is written, that locked memory is skipped, then that the device data is
    ''' overwritten.
    ''' </summary>
    Public Const CNF_MSG_BATCH_WRITE_J As String = "エディタ上の選択された設定、スクリプト、ポイントを、ＳＥＥＤに書き込みます。" & vbCrLf & _
                                                   "ロックされたメモリは除きます。" & vbCrLf & vbCrLf & _
                                                   "ＳＥＥＤのデータは上書きされます。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_BATCH_WRITE_E As String = "Write All Selected Setup, Scipt and Point Data, " & vbCrLf & _
                                                   "except locked memory." & vbCrLf & vbCrLf & _
                                                   "Data of SEED is over write."

#End Region

    ''' <summary>
    ''' {0} is the ID whose basic setup changed.
    ''' </summary>
    Public Const CNF_MSG_CHANGE_X_OF_BASIC_SETUP_J As String = "ID {0} の基本設定が変更されました。"
    ''' <summary>
    ''' English counterpart; {0} is the ID.
    ''' </summary>
    Public Const CNF_MSG_CHANGE_X_OF_BASIC_SETUP_E As String = "Exist Changed Basic Setup on ID {0}."

    ''' <summary>
    ''' {0} is the ID whose motor initial setup changed.
    ''' </summary>
    Public Const CNF_MSG_CHANGE_X_OF_MOTOR_SETUP_J As String = "ID {0} のモータ初期設定が変更されました。"
    ''' <summary>
    ''' English counterpart; {0} is the ID.
    ''' </summary>
    Public Const CNF_MSG_CHANGE_X_OF_MOTOR_SETUP_E As String = "Exist Changed Motor Initial Setup on ID {0}."

    ''' <summary>
    ''' Asks for a disconnect and a SEED restart. It is padded with trailing spaces.
    ''' </summary>
    Public Const CNF_MSG_CON_MSG_RECONECT_J As String = "通信を切断して、SEED の再起動を行ってください。    "
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_CON_MSG_RECONECT_E As String = "Disconnect and Restart SEED by Power suplly OFF - ON.   "

    ''' <summary>
    ''' Prompt for the folder to read from.
    ''' </summary>
    Public Const CNF_MSG_READ_FOLDER_BROWSER_J As String = "読み込むファイルの保存フォルダを選択して下さい。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_READ_FOLDER_BROWSER_E As String = "Select Saved Folder for Read."

    ''' <summary>
    ''' Warning that selected editor data is overwritten.
    ''' </summary>
    Public Const CNF_MSG_SEL_DATA_LOST_J As String = "エディタ上の選択されたデータは、上書きされ失われます。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_SEL_DATA_LOST_E As String = "Selected Data in Editor is lost by Overwrite."

    ''' <summary>
    ''' Notice that files for more than one ID were found.
    ''' </summary>
    Public Const CNF_MSG_FOUND_MULTI_FILE_J As String = "複数のIDファイルが見つかりました。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_FOUND_MULTI_FILE_E As String = "Found Multi ID Files."

    ''' <summary>
    ''' Ends with the folder label, so the folder path is appended directly after it.
    ''' </summary>
    Public Const CNF_MSG_UNFOUND_FOLDER_J As String = "選択されたフォルダが存在しませんでした。" & vbCrLf & _
                                                      "フォルダ："
    ''' <summary>
    ''' English counterpart, ending in "Folder:" so the path follows with no space.
    ''' </summary>
    Public Const CNF_MSG_UNFOUND_FOLDER_E As String = "Could not found Selected Folder." & vbCrLf & _
                                                      "Folder:"

    ''' <summary>
    ''' Notice that more than one script file has the same number.
    ''' </summary>
    Public Const CNF_MSG_FOUND_SAME_SCRIPT_J As String = "同じ番号の複数のスクリプト・ファイルが見つかりました。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_FOUND_SAME_SCRIPT_E As String = "Found Same Script Number File."

    ''' <summary>
    ''' Prompt for the folder to save to.
    ''' </summary>
    Public Const CNF_MSG_SEL_FOLDER_J As String = "保存するフォルダを選択してください。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_SEL_FOLDER_E As String = "Select Save Folder."

    ''' <summary>
    ''' Warning that files of the same name in the folder are overwritten.
    ''' </summary>
    Public Const CNF_MSG_FOLDER_OVER_WRT_J As String = "フォルダ内に同じフォルダ・ファイルがある場合は、上書きされ失われます。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_FOLDER_OVER_WRT_E As String = "If there is same file name, it's Data is Lost by Over write."

#Region "Password "

    ''' <summary>
    ''' Opening fragment that ends on the topic particle. CNF_MSG_UNLOCKED_J or CNF_MSG_LOCKED_J
    ''' follows to finish the sentence. In English, "ID {0} {1} is " plus "Unlocked." reads as one
    ''' line.
    ''' </summary>
    Public Const CNF_MSG_ID_BLOCK_J As String = "ID {0} の {1} は"
    ''' <summary>
    ''' English opening ending in "is "; "ID 3 Basic Setup is " + "Unlocked." reads as one sentence.
    ''' </summary>
    Public Const CNF_MSG_ID_BLOCK_E As String = "ID {0} {1} is "

    ''' <summary>
    ''' Completes CNF_MSG_ID_BLOCK_J for the unlocked case, then gives the lock instructions after
    ''' blank lines.
    ''' </summary>
    Public Const CNF_MSG_UNLOCKED_J As String = "ロックされていません。" & vbCrLf & vbCrLf & _
                                                "ロックしたい場合は、解除コードを入力して" & vbCrLf & vbCrLf & _
                                                "[設定]ボタン をクリックして下さい。"
    ''' <summary>
    ''' English ending, starting with "Unlocked." so it follows the opening directly.
    ''' </summary>
    Public Const CNF_MSG_UNLOCKED_E As String = "Unlocked." & vbCrLf & vbCrLf & _
                                                "If you want to Lock, Input Lock Code" & vbCrLf & vbCrLf & _
                                                "and Click [Lock] Button."

    ''' <summary>
    ''' Completes CNF_MSG_ID_BLOCK_J for the locked case, with unlock instructions.
    ''' </summary>
    Public Const CNF_MSG_LOCKED_J As String = "ロックされています。" & vbCrLf & vbCrLf & _
                                              "ロック解除したい場合は、解除コードを入力して" & vbCrLf & vbCrLf & _
                                              "[解除]ボタン をクリックして下さい。"
    ''' <summary>
    ''' English ending for the locked case.
    ''' </summary>
    Public Const CNF_MSG_LOCKED_E As String = "Locked. " & vbCrLf & vbCrLf & _
                                              "If you want to Unlock, Input Lock Code" & vbCrLf & vbCrLf & _
                                              "and Click [Unlock] Button"

#End Region

    ''' <summary>
    ''' In the file dialog titles of this block, {0} is the ID.
    ''' </summary>
    Public Const CNF_MSG_SAVE_BASIC_FILE_J As String = "ID {0} 基本設定ファイル保存"
    ''' <summary>
    ''' English counterpart; {0} is the ID.
    ''' </summary>
    Public Const CNF_MSG_SAVE_BASIC_FILE_E As String = "ID {0} Basic Setup File Save"

    ''' <summary>
    ''' Save title for the motor setup file; {0} is the ID.
    ''' </summary>
    Public Const CNF_MSG_SAVE_MOTOR_FILE_J As String = "ID {0} モーター設定ファイル保存"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_SAVE_MOTOR_FILE_E As String = "ID {0} Motor Setup File Save"

    ''' <summary>
    ''' Save title for the fixed setup file; {0} is the ID.
    ''' </summary>
    Public Const CNF_MSG_SAVE_FIXED_FILE_J As String = "ID {0} 固定設定ファイル保存"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_SAVE_FIXED_FILE_E As String = "ID {0} Fixed Setup File Save"

    ''' <summary>
    ''' Open title for the basic setup file; {0} is the ID.
    ''' </summary>
    Public Const CNF_MSG_OPEN_BASIC_FILE_J As String = "ID {0} 基本設定ファイル読み込み"
    ''' <summary>
    ''' English counterpart; {0} is the ID.
    ''' </summary>
    Public Const CNF_MSG_OPEN_BASIC_FILE_E As String = "ID {0} Basic Setup File OpenSave"

    ''' <summary>
    ''' Open title for the motor setup file.
    ''' </summary>
    Public Const CNF_MSG_OPEN_MOTOR_FILE_J As String = "ID {0} モーター設定ファイル読み込み"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_OPEN_MOTOR_FILE_E As String = "ID {0} Motor Setup File Open"

    ''' <summary>
    ''' Open title for the fixed setup file.
    ''' </summary>
    Public Const CNF_MSG_OPEN_FIXED_FILE_J As String = "ID {0} 固定設定ファイル読み込み"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_OPEN_FIXED_FILE_E As String = "ID {0} Fixed Setup File open"

    ''' <summary>
    ''' {0} is the ID and {1} the line to delete.
    ''' </summary>
    Public Const CNF_MSG_POINT_DATA_DELETE_J As String = "ＩＤ {0} の {1} 行目を削除します。"
    Public Const CNF_MSG_POINT_DATA_DELETE_E As String = "Delete ID {0} - {1} Line."

    ''' <summary>
    ''' {0} is the ID and {1} the line that the new row goes in front of.
    ''' </summary>
    Public Const CNF_MSG_POINT_DATA_INSERT_J As String = "ＩＤ {0} の {1} 行目の手前に行を挿入します。"
    ''' <summary>
    ''' English counterpart, with the same two arguments.
    ''' </summary>
    Public Const CNF_MSG_POINT_DATA_INSERT_E As String = "Insert befor ID {0} - {1} Line."

    ''' <summary>
    ''' {0} is the master ID whose time data is copied.
    ''' </summary>
    Public Const CNF_MSG_MASTER_TIME_CPOY_J As String = "ＩＤ {0} をマスター軸にして、時間データを他のＩＤにコピーします。"
    ''' <summary>
    ''' English counterpart; {0} is the master ID.
    ''' </summary>
    Public Const CNF_MSG_MASTER_TIME_CPOY_E As String = "ID {0} as Master, Copy Time Data to other ID."

    ''' <summary>
    ''' The error count number is appended after "= ".
    ''' </summary>
    Public Const CNF_MSG_VERIFY_ERR_COUNT_J As String = "エラー・カウント = "
    ''' <summary>
    ''' English counterpart; the count is appended after "= ".
    ''' </summary>
    Public Const CNF_MSG_VERIFY_ERR_COUNT_E As String = "Error Count = "

    ''' <summary>
    ''' Closing line telling the user OK continues.
    ''' </summary>
    Public Const CNF_MSG_CONTINUE_OK_J As String = "よろしければ ＯＫ。"
    ''' <summary>
    ''' English counterpart, with a trailing space.
    ''' </summary>
    Public Const CNF_MSG_CONTINUE_OK_E As String = "If you want to continue, click [OK]. "

    ''' <summary>
    ''' Closing line telling the user Cancel lets them change things.
    ''' </summary>
    Public Const CNF_MSG_MODEIFY_CANCEL_J As String = "修正するには キャンセル。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_MODEIFY_CANCEL_E As String = "If you want to modify, click [CANCEL]. "

    ''' <summary>
    ''' Heading for the list of warnings.
    ''' </summary>
    Public Const CNF_MSG_ERR_LABEL_CONTENTS_J As String = "警告内容"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_ERR_LABEL_CONTENTS_E As String = "Error Contents"

    ''' <summary>
    ''' Short continue question.
    ''' </summary>
    Public Const CNF_MSG_CONTINUE_J As String = "継続しますか？"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_CONTINUE_E As String = "If you want to continue ?"

    ''' <summary>
    ''' {0} shows the new password in brackets so it can be checked before confirming.
    ''' </summary>
    Public Const CNF_MSG_PASSWORD_J As String = "新しいパスワード：[{0}]" & vbCrLf & _
                                                "変更してよろしいですか"
    ''' <summary>
    ''' English counterpart; the new password {0} is shown in brackets.
    ''' </summary>
    Public Const CNF_MSG_PASSWORD_E As String = "New Password : [{0}]" & vbCrLf & _
                                                "Do you want to Change ?"

    ''' <summary>
    ''' Notice that the password was changed.
    ''' </summary>
    Public Const CNF_MSG_PASWORD_CHANGED_J As String = "パスワードが変更されました。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_PASWORD_CHANGED_E As String = "Password was changed."

    ''' <summary>
    ''' {0} is the ID and {1} the script number.
    ''' </summary>
    Public Const CNF_MSG_SCRIPT_VERIFY_CHECK_J As String = "ID{0} スクリプト{1}　ベリファイ・チェック"
    ''' <summary>
    ''' English counterpart; {0} is the ID and {1} the script.
    ''' </summary>
    Public Const CNF_MSG_SCRIPT_VERIFY_CHECK_E As String = "ID{0} Script{1}　Verify Check"

    ''' <summary>
    ''' Same layout as CNF_MSG_VERIFY_ERR_COUNT_J: the count follows "= ".
    ''' </summary>
    Public Const CNF_MSG_ERROR_COUNT_J As String = "エラー・カウント = "
    ''' <summary>
    ''' English counterpart; the count follows "= ".
    ''' </summary>
    Public Const CNF_MSG_ERROR_COUNT_E As String = "Error Count = "

    ''' <summary>
    ''' {0} is the ID whose point data is verified.
    ''' </summary>
    Public Const CNF_MSG_POINT_VERIFY_J As String = "ID{0} ポイント・データ ベリファイチェック"
    ''' <summary>
    ''' English counterpart; {0} is the ID.
    ''' </summary>
    Public Const CNF_MSG_POINT_VERIFY_E As String = "ID{0} Point Data Verify Check"

    ''' <summary>
    ''' Notice that the setup has changed.
    ''' </summary>
    Public Const CNF_MSG_SETUP_MODIFIED_J As String = "設定が変更されています。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_SETUP_MODIFIED_E As String = "The Setup is modified."

    ''' <summary>
    ''' Notice that the changed setup will be saved. It is padded with spaces.
    ''' </summary>
    Public Const CNF_MSG_SAVE_MODIFIED_SETUP_J As String = "変更された設定は、保存されます。     "
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_SAVE_MODIFIED_SETUP_E As String = "The Modified Setup is saved.     "

    ''' <summary>
    ''' Notice that the displayed contents are discarded.
    ''' </summary>
    Public Const CNF_MSG_DISCARD_SETUP_J As String = "表示内容は破棄されます。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_DISCARD_SETUP_E As String = "The Indicate Contents is discarded."

    ''' <summary>
    ''' {0} is the ID whose basic setup was renewed.
    ''' </summary>
    Public Const CNF_MSG_RENEW_BASIC_SETUP_J As String = "ID {0} の基本設定が変更されました。"
    ''' <summary>
    ''' English counterpart; {0} is the ID.
    ''' </summary>
    Public Const CNF_MSG_RENEW_BASIC_SETUP_E As String = "ID {0} Basic Setup was renewed."

    ''' <summary>
    ''' Asks for a disconnect and SEED restart, then a check of the result.
    ''' </summary>
    Public Const CNF_MSG_CON_MSG_RECONECT_CONFIRM_J As String = "通信を切断して、SEED の再起動を行って確認してください。    "
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_CON_MSG_RECONECT_CONFIRM_E As String = "Confirm Setup after Disconnect and Restart SEED by turn OFF - ON    "

    ''' <summary>
    ''' Short notice before writing data.
    ''' </summary>
    Public Const CNF_MSG_WRITE_DATA_J As String = "データを書きこみます。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_WRITE_DATA_E As String = "Write data."

    ''' <summary>
    ''' {0} is the ID that received the point data.
    ''' </summary>
    Public Const CNF_MSG_COMPLTE_POINT_DATA_WRITE_J As String = "ID：{0} へのポイントデータの書き込みが完了しました。"
    ''' <summary>
    ''' English counterpart; {0} is the ID.
    ''' </summary>
    Public Const CNF_MSG_COMPLTE_POINT_DATA_WRITE_E As String = "ID：{0} Complete to write Point Data."

    ''' <summary>
    ''' Write and verify finished; {0} is the ID.
    ''' </summary>
    Public Const CNF_MSG_COMPLTE_POINT_DATA_WRITE_VERIFY_J As String = "ID：{0} へのポイントデータの書き込みとベリファイが完了しました。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_COMPLTE_POINT_DATA_WRITE_VERIFY_E As String = "ID：{0} Complete to write and to verify Point Data."

    ''' <summary>
    ''' Verify finished; {0} is the ID.
    ''' </summary>
    Public Const CNF_MSG_COMPLTE_POINT_DATA_VERIFY_J As String = "ID：{0} へのポイントデータのベリファイが完了しました。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_COMPLTE_POINT_DATA_VERIFY_E As String = "ID：{0} Complete to verify Point Data."

#Region " NOT USE Dialog Box "

    ''' <summary>
    ''' Prompt for a distance in pulses.
    ''' </summary>
    Public Const CNF_MSG_INPUT_DISTANCE_J As String = "距離 Pulse を設定してください。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_INPUT_DISTANCE_E As String = "Input Distance [Pulse]."

    ''' <summary>
    ''' Prompt for a speed in units of ten pps, so 50 means 500 pps.
    ''' </summary>
    Public Const CNF_MSG_INPUT_SPEED_J As String = "速度 (x10)pps を設定してください。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_INPUT_SPEED_E As String = "Input Speed [(x10)pps]."

    ''' <summary>
    ''' Advice to check the interface and then disconnect and reconnect.
    ''' </summary>
    Public Const CNF_MSG_RECONNECT_J As String = "通信インターフェースの接続・電源供給を確認して、切断-接続をやり直してください。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_RECONNECT_E As String = "Confirm connection power supply of the communication interface, and please do disconnection - connection again."

#End Region

    ''' <summary>
    ''' {0} is the ID that the setup is written to.
    ''' </summary>
    Public Const CNF_MSG_SETUP_WRITE_ID_J As String = "ID{0} の デバイスへ設定を書き込みます。   "
    ''' <summary>
    ''' English counterpart; {0} is the ID.
    ''' </summary>
    Public Const CNF_MSG_SETUP_WRITE_ID_E As String = "Write Setup Parameter to ID{0} Device.   "

    ''' <summary>
    ''' Notice before writing the setup to ROM. It is padded with spaces.
    ''' </summary>
    Public Const CNF_MSG_SETUP_WRITE_ROM_J As String = "設定を ROM に書き込みます。   "
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_SETUP_WRITE_ROM_E As String = "Write Setup Parameter to ROM of Device.   "

    ''' <summary>
    ''' Notice before reading the script.
    ''' </summary>
    Public Const CNF_MSG_SCRP_READ_J As String = "スクリプトを読み取ります。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_SCRP_READ_E As String = "Script Read."

    ''' <summary>
    ''' Question about continuing to read the file.
    ''' </summary>
    Public Const CNF_MSG_FILE_READ_CONTINUE_J As String = "ファイル読み込みを継続しますか？"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_FILE_READ_CONTINUE_E As String = "Do you continue file reading?"

    ''' <summary>
    ''' The text names はい / いいえ (YES/NO), so it fits only a Yes/No box. Here "Yes" means stop
    ''' reading.
    ''' </summary>
    Public Const CNF_MSG_BASIC_SETUP_FILE_READ_ABORT_YN_J As String = "基本設定ファイルの読み込みを中断しますか（はい / いいえ）？"
    ''' <summary>
    ''' English counterpart. Yes still means abort.
    ''' </summary>
    Public Const CNF_MSG_BASIC_SETUP_FILE_READ_ABORT_YN_E As String = "Abort to read Basic Setup File (YES/NO) ?"


    ''' <summary>
    ''' Same Yes/No wording as the basic setup abort question; "Yes" aborts.
    ''' </summary>
    Public Const CNF_MSG_MOTOR_SETUP_FILE_READ_ABORT_YN_J As String = "モータ初期設定の読み込みを中断しますか（はい / いいえ）？"
    ''' <summary>
    ''' English counterpart, with the same YES/NO meaning.
    ''' </summary>
    Public Const CNF_MSG_MOTOR_SETUP_FILE_READ_ABORT_YN_E As String = "Abort to read Motor Initial Setup File (YES/NO) ?"

    ''' <summary>
    ''' {0} is the current ID and {1} the new ID.
    ''' </summary>
    Public Const CNF_MSG_CHSNGE_ID_J As String = "現在選択されている ＩＤ {0} を ＩＤ {1} に書き換えます。"
    ''' <summary>
    ''' English counterpart; {0} is the old ID and {1} the new one.
    ''' </summary>
    Public Const CNF_MSG_CHSNGE_ID_E As String = "Selected ID {0} change to ID {1}."

    ''' <summary>
    ''' Two lines: the new ID takes effect only after disconnecting, a power cycle and reconnecting.
    ''' </summary>
    Public Const CNF_MSG_ID_CHANGE_REBOOT_J As String = "変更したＩＤは、ＣＡＮ接続を切断し、" & vbCrLf & _
                                                        "電源再投入後、再接続して有効になります。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_ID_CHANGE_REBOOT_E As String = "Disconnect changed ID CAN connection and " & vbCrLf & _
                                                        "restart by powersuplly OFF - ON, become effctive"

    ''' <summary>
    ''' Two lines: the script is blank, then whether to overwrite anyway.
    ''' </summary>
    Public Const CNF_MSG_BLANK_SCRIPT_J As String = "スクリプトを未記入のまま書き込みます。" & vbCrLf & _
                                                    "スクリプトを上書きしてもよろしいですか？"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_BLANK_SCRIPT_E As String = "The Script is no data." & vbCrLf & _
                                                    "Do you wnat to over write ? "

    ''' <summary>
    ''' A blank line separates the lock notice from the advice to unlock first.
    ''' </summary>
    Public Const CNF_MSG_PRG_LOCK_J As String = "プログラムメモリーは、ロックされています。" & vbCrLf & vbCrLf & _
                                                "ロックを解除してから実施してください。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_PRG_LOCK_E As String = "Program memory was Locked." & vbCrLf & vbCrLf & _
                                                "Try after unlock."

    ''' <summary>
    ''' Name of the motor initial setup, used inside other messages.
    ''' </summary>
    Public Const CNF_MSG_MOTOR_SETTING_J As String = "モータ初期設定"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_MOTOR_SETTING_E As String = "Motor Initial Setup"

    ''' <summary>
    ''' Three lines explaining that running from PC data only checks point positions in order.
    ''' </summary>
    Public Const CNF_MSG_ON_BOARD_OFF_CONT_POINT_GO_J As String = "PC デーたの場合は、" & vbCrLf & _
                                                                  "ポイント・データの位置の連続確認動作となり、" & vbCrLf & _
                                                                  "実際のスクリプトからの動作と異なります。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_ON_BOARD_OFF_CONT_POINT_GO_E As String = "If the PC Data is not checked, " & vbCrLf & _
                                                                  "it becomes the continuous confirmation movement of the position of point data " & vbCrLf & _
                                                                  "and is different from the practice movement from a real script."
    ''' <summary>
    ''' Notice that no ID is selected.
    ''' </summary>
    Public Const CNF_MSG_NOT_SELECTED_ID_J As String = "ID が選択されていません。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_NOT_SELECTED_ID_E As String = "There is no selected ID."

    ''' <summary>
    ''' Notice that the script file was not found.
    ''' </summary>
    Public Const CNF_MSG_UNFOUND_SCRIPT_FILE_J As String = "スクリプト・ファイルが見つかりませんでした。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_UNFOUND_SCRIPT_FILE_E As String = "Script File Unfound."

    ''' <summary>
    ''' Notice that the basic setup file was not found.
    ''' </summary>
    Public Const CNF_MSG_UNFOUND_BASIC_CONFIG_FILE_J As String = "基本設定ファイルが見つかりませんでした。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_UNFOUND_BASIC_CONFIG_FILE_E As String = "Basic Setup File Unfound."

    ''' <summary>
    ''' Blocks split by blank lines: not found, version warnings may appear, then the device is
    ''' edited as a stepper motor.
    ''' </summary>
    Public Const CNF_MSG_FIXED_FILE_UNFOUND_J As String = "固定設定ファイルが見つかりませんでした。" & vbCrLf & vbCrLf & _
                                                          "ファームウェアとエディタのバージョンで警告が出ることがありますが、" & vbCrLf & _
                                                          "操作続行は可能です。" & vbCrLf & vbCrLf & _
                                                          "モデル名、モータ・タイプが特定できませんが、ステッパー・モータとして編集できます。"
    ''' <summary>
    ''' English counterpart. Its second line repeats the first sentence before the version warning.
    ''' </summary>
    Public Const CNF_MSG_FIXED_FILE_UNFOUND_E As String = "The fixed configuration file was not found." & vbCrLf & vbCrLf & _
                                                          "The fixed configuration file was not found. The warning message about the version of firmware and editor may be displayed," & vbCrLf & _
                                                          "but the operation continuation is possible. " & vbCrLf & vbCrLf & _
                                                          "A model name and the motor type are not identified, but can edit it as Stepper motor."


    ''' <summary>
    ''' The Japanese and English texts list the same characters. Inside a VB string literal a
    ''' doubled quote ("") is one quote mark, so the first item shows as '"'. The list holds the
    ''' characters Windows does not allow in file names.
    ''' </summary>
    Public Const CNF_MSG_REPLACE_SCRP_FILE_NAME_CHAR_J As String = "スクリプトの最初の行のラベルはファイル名に付加されますが、" & vbCrLf & _
                                                                   "ファイル名に使用できない以下の文字が '_' に変換されました。" & vbCrLf & vbCrLf & _
                                                                   "    '""',  '*',  '/',  ':',  '<',  '>',  '?',  '\',  '|'"
    ''' <summary>
    ''' Same list as the Japanese text, with the doubled quote again standing for one '"'.
    ''' </summary>
    Public Const CNF_MSG_REPLACE_SCRP_FILE_NAME_CHAR_E As String = "The label of the first line of the script is added to a file name, " & vbCrLf & _
                                                                   "but the following character set which is invalid to use for a file name were converted into '_'." & vbCrLf & vbCrLf & _
                                                                   "    '""',  '*',  '/',  ':',  '<',  '>',  '?',  '\',  '|'"

    ''' <summary>
    ''' {0} is the ID whose motor is switched on.
    ''' </summary>
    Public Const CNF_MSG_MOTOR_OFF_TO_ON_J As String = "ID{0} のモータは OFF のため ON にします。"
    ''' <summary>
    ''' English counterpart; {0} is the ID.
    ''' </summary>
    Public Const CNF_MSG_MOTOR_OFF_TO_ON_E As String = "ID{0} Motor OFF, therefore turn ON automatically."

    ''' <summary>
    ''' Same text as CNF_MSG_PRG_LOCK_J.
    ''' </summary>
    Public Const CNF_MSG_PRG_LOCKED_J As String = "プログラムメモリーは、ロックされています。" & vbCrLf & vbCrLf & _
                                                  "ロックを解除してから実施してください。"
    ''' <summary>
    ''' English counterpart, the same as CNF_MSG_PRG_LOCK_E.
    ''' </summary>
    Public Const CNF_MSG_PRG_LOCKED_E As String = "Program memory was Locked." & vbCrLf & vbCrLf & _
                                                  "Try after unlock."

    ''' <summary>
    ''' {0} is placed between blank lines, so a multi-line list passed in stays separate from the
    ''' question. The text asks OK/Cancel, so it matches a box with those buttons.
    ''' </summary>
    Public Const CNF_MSG_PRG_PART_LOCKED_J As String = "いくつかプログラムメモリーは、ロックされています。" & vbCrLf & _
                                                       vbCrLf & "{0}" & vbCrLf & vbCrLf & _
                                                       "このまま操作を続けますか（ＯＫ/キャンセル）？"
    ''' <summary>
    ''' English counterpart; {0} is again framed by blank lines.
    ''' </summary>
    Public Const CNF_MSG_PRG_PART_LOCKED_E As String = "Some program memory was Locked." & vbCrLf & _
                                                       vbCrLf & "{0}" & vbCrLf & vbCrLf & _
                                                       "Do you continue ? (OK/CANCEL) ?"

    ''' <summary>
    ''' Two lines: only file reading and writing are possible, then an OK/Cancel question.
    ''' </summary>
    Public Const CNF_MSG_FILE_ONLY_J As String = "ファイルの読み書きのみ行えます。" & vbCrLf & _
                                                 "このまま操作を続けますか（ＯＫ/キャンセル）？"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_FILE_ONLY_E As String = "Only enable to Read or Write File." & vbCrLf & _
                                                 "Do you continue (OK/CANCEL) ?"

    ''' <summary>
    ''' Two lines: point data is blank, then whether to overwrite.
    ''' </summary>
    Public Const CNF_MSG_BLANK_POINT_J As String = "ポイント・データを未記入のまま書き込みます。" & vbCrLf & _
                                                    "ポイント・データを上書きしてもよろしいですか？"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_BLANK_POINT_E As String = "The Point Data is no data." & vbCrLf & _
                                                    "Do you wnat to over write ? "

    ''' <summary>
    ''' {0} is set off by blank lines like CNF_MSG_PRG_PART_LOCKED_J. The question is worded for
    ''' OK/Cancel buttons.
    ''' </summary>
    Public Const CNF_MSG_PART_BLANK_POINT_J As String = "いくつかのポイント・データは未記入のままです。" & vbCrLf & _
                                                       vbCrLf & "{0}" & vbCrLf & vbCrLf & _
                                                       "ポイント・データを上書きしてもよろしいですか（ＯＫ/キャンセル）？"
    ''' <summary>
    ''' English counterpart; {0} sits between blank lines.
    ''' </summary>
    Public Const CNF_MSG_PART_BLANK_POINT_E As String = "Some Point Data is no data." & vbCrLf & _
                                                       vbCrLf & "{0}" & vbCrLf & vbCrLf & _
                                                       "Do you wnat to over write (OK/CANCEL) ? "

    ''' <summary>
    ''' Two lines: the link was cut because the PC was suspended, then reconnect.
    ''' </summary>
    Public Const CNF_MSG_PC_SUSPENDED_DISCONNECTED_J As String = "PCが休止状態になりましたので、通信接続を切断しました。" & vbCrLf & _
                                                                 "再度、接続し直してください。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_PC_SUSPENDED_DISCONNECTED_E As String = "PC was suspended, therfore the Communication was disconnected." & vbCrLf & _
                                                                 "Reconnect as needed."

    ''' <summary>
    ''' Two lines: monitoring is not possible during continuous position commands, and LINK was
    ''' reset.
    ''' </summary>
    Public Const CNF_MSG_MS_MOTOR_CONT_RECEIVE_NOT_LINK_J As String = "連続位置指令が実行されている間は、通信負荷によりモニターできません。" & vbCrLf & _
                                                                      "LINK をリセットしました。"
    ''' <summary>
    ''' The doubled quotes put the command name in quote marks.
    ''' </summary>
    Public Const CNF_MSG_MS_MOTOR_CONT_RECEIVE_NOT_LINK_E As String = "During the Commnad ""Cont Pos Move CMD"" is executed, Editor cannot monitor it by communication load." & vbCrLf & _
                                                                      "LINK was reset."

    ''' <summary>
    ''' Two lines: only forced outage and CAN disconnect are allowed while continuous position
    ''' commands run.
    ''' </summary>
    Public Const CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE_J As String = "連続位置指令が実行されている間は、通信負荷により［強制停止］［CAN切断］以外はアクセスできません。" & vbCrLf & _
                                                                      "機械が停止してから、実行してください。"
    ''' <summary>
    ''' English counterpart. The doubled quotes show the command name in quote marks.
    ''' </summary>
    Public Const CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE_E As String = "During the Commnad ""Cont Pos Move CMD"" is executed, Editor cannot access it by communication load, except [Foueced Outage] [CAN Disconnect]." & vbCrLf & _
                                                                      "After Stop the machine, try."

    ''' <summary>
    ''' Two lines: the SEED cannot be reached, and the machine must stop before the editor starts.
    ''' </summary>
    Public Const CNF_MSG_MS_MOTOR_CONT_RECEIVE_NOT_ACCESS_J As String = "連続位置指令が実行されている間は、通信負荷過大によりSEEDへアクセスできません。" & vbCrLf & _
                                                                        "機械を停止させてから、SEED Editor を起動してください。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_MS_MOTOR_CONT_RECEIVE_NOT_ACCESS_E As String = "During the Commnad ""Cont Pos Move CMD"" is executed, Editor cannot access by communication load excessiveness." & vbCrLf & _
                                                                        "Before starting the SEED Editor, stop the machine. "

    ''' <summary>
    ''' Setup parameters for program editing cannot be read while continuous position commands run.
    ''' </summary>
    Public Const CNF_MSG_MS_MOTOR_CONT_RECEIVE_NOT_ACCESS_SETUP_DATA_J As String = "連続位置指令が実行されている間は、プログラム編集のための設定パラメータを読み出すことが出来ません。" & vbCrLf & _
                                                                                   "機械が停止してから、実行してください。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_MS_MOTOR_CONT_RECEIVE_NOT_ACCESS_SETUP_DATA_E As String = "During the Commnad ""Cont Pos Move CMD"" is executed, Editor cannot read the Setup Parameter for program edit." & vbCrLf & _
                                                                                   "After Stop the machine, edit the program."

    ''' <summary>
    ''' The state of the selected ID cannot be shown during continuous positioning.
    ''' </summary>
    Public Const CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_INDICATE_STATE_J As String = "連続位置決めが実行されている間は、通信負荷過大によりSEEDへアクセスすることが出来ません。" & vbCrLf & _
                                                                                        "選択されたIDの現在の状態は表示されません。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_INDICATE_STATE_E As String = "During the Commnad ""Cont Pos Move CMD"" is executed, Editor cannot access by communication load excessiveness." & vbCrLf & _
                                                                                        "The current state of the selected ID is not indicated."

    ''' <summary>
    ''' The memory lock state cannot be shown during continuous positioning.
    ''' </summary>
    Public Const CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_INDICATE_LOCK_J As String = "連続位置決めが実行されている間は、通信負荷過大によりSEEDへアクセスすることが出来ません。" & vbCrLf & _
                                                                                      "メモリ・ロックの状態は表示されません。"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_INDICATE_LOCK_E As String = "During the Commnad ""Cont Pos Move CMD"" is executed, Editor cannot access by communication load excessiveness." & vbCrLf & _
                                                                                      "The current memory lock state of the selected ID is not indicated."
#End Region


#Region " Dialog Box フィルター設定 "

#Region " ファイルを開くダイアログ "

    ''' <summary>
    ''' Starts with a space, so a number goes right before it: 12 &amp; " 行" gives "12 行".
    ''' </summary>
    Public Const UNT_LINE_J As String = " 行"
    ''' <summary>
    ''' English counterpart; 12 &amp; " Line" gives "12 Line".
    ''' </summary>
    Public Const UNT_LINE_E As String = " Line"

    ''' <summary>
    ''' A single description|pattern pair, so FilterIndex 1 is the only choice.
    ''' </summary>
    Public Const OPEN_FILE_FILTER_J As String = "フリー・ファイル名 (*.*)|*.*"
    ''' <summary>
    ''' English counterpart, also one pair, so FilterIndex 1 is again the only valid choice.
    ''' </summary>
    Public Const OPEN_FILE_FILTER_E As String = "Free File Name (*.*)|*.*"

#End Region

    ''' <summary>
    ''' FileDialog.Filter takes description|pattern pairs, and a string that does not split into
    ''' whole pairs throws ArgumentException. FilterIndex counts from 1, so here 1 is *.*, 2 is
    ''' *.txt, 3 is *.prn and 4 is *.csv. The text marks choices 2-4 as formats that cannot be read
    ''' back.
    ''' </summary>
    Public Const SAVE_SCRP_FILE_FILTER_J As String = "フリー・ファイル名 (*.*)|*.*|タブ区切りテキスト(読み取り不可)|*.txt" & _
                                                          "|スペース区切りテキスト(読み取り不可)|*.prn|カンマ区切り(読み取り不可)|*.csv"
    ''' <summary>
    ''' Same four pairs in the same order as the Japanese filter, so a given FilterIndex picks the
    ''' same format in both languages.
    ''' </summary>
    Public Const SAVE_SCRP_FILE_FILTER_E As String = "Free File Name (*.*)|*.*|Tab Delimited Text(Imposible to Read)|*.txt" & _
                                                      "|Space Delimited Text(Imposible to Read)|*.prn|Comma Delimited Text(Imposible to Read)|*.csv"


#End Region

#Region " Label duplication check display format "

#Region " ラベル二重定義 & 未定義 "

    ''' <summary>
    ''' {0} is the line and {1} the label in quote marks. For example, 5 and "ABC" give 5行目  "ABC".
    ''' </summary>
    Public Const LABEL_MSG_DOUBLE_DEFINE_J As String = "{0}行目  ""{1}"""
    ''' <summary>
    ''' English form has no space before "Line": 5 and "ABC" give 5Line  "ABC".
    ''' </summary>
    Public Const LABEL_MSG_DOUBLE_DEFINE_E As String = "{0}Line  ""{1}"""

    ''' <summary>
    ''' {0} is the label, shown in quote marks because of the doubled quotes.
    ''' </summary>
    Public Const LABEL_MSG_UNDEFINE_J As String = "未定義  ""{0}"""
    ''' <summary>
    ''' English counterpart, with the label again in quote marks.
    ''' </summary>
    Public Const LABEL_MSG_UNDEFINE_E As String = "Undefined  ""{0}"""

#Region " ラベル及び分岐命令クロス・リファレ・エラーメッセージ用 "

    ''' <summary>
    ''' The four leading spaces indent each cross-reference line under its heading. {0} is the line,
    ''' {1} the command, {2} the parameter number and {3} the label, shown in quote marks.
    ''' </summary>
    Public Const LABEL_MSG_XREF_J As String = "    {0}行目 {1} パラメータ{2} ""{3}"""
    ''' <summary>
    ''' English counterpart, with no space between {0} and "Line", as in LABEL_MSG_DOUBLE_DEFINE_E.
    ''' </summary>
    Public Const LABEL_MSG_XREF_E As String = "    {0}Line {1} Parameter{2} ""{3}"""

#End Region

#End Region

#End Region

#Region " ボタン、ステータス表示、タイトル等用 "

    ''' <summary>
    ''' Button caption for cancel.
    ''' </summary>
    Public Const BTN_TEXT_CANCEL_J As String = "キャンセル"
    ''' <summary>
    ''' English counterpart, in upper case.
    ''' </summary>
    Public Const BTN_TEXT_CANCEL_E As String = "CANCEL"

    ''' <summary>
    ''' Button caption for close.
    ''' </summary>
    Public Const BTN_TEXT_CLOSE_J As String = "閉じる"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const BTN_TEXT_CLOSE_E As String = "Close"

    ''' <summary>
    ''' Status strip text while writing to the SEED.
    ''' </summary>
    Public Const TSS_WRITEING_J As String = "SEEDへ書き込み中"
    ''' <summary>
    ''' English counterpart, shorter and without the device name.
    ''' </summary>
    Public Const TSS_WRITEING_E As String = "Writing"

    ''' <summary>
    ''' Status text after writing finishes.
    ''' </summary>
    Public Const TSS_COMPLETE_TO_WRITE_J As String = "SEEDへ書き込み終了"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TSS_COMPLETE_TO_WRITE_E As String = "Complete to Write"

    ''' <summary>
    ''' Status text while verifying.
    ''' </summary>
    Public Const TSS_VERIFYING_J As String = "SEEDとべリファイ中"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TSS_VERIFYING_E As String = "Verifying"

    ''' <summary>
    ''' Status text after verifying finishes.
    ''' </summary>
    Public Const TSS_COMPLETE_TO_VRIFY_J As String = "SEEDとべリファイ終了"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TSS_COMPLETE_TO_VRIFY_E As String = "Complete to Verify"

    ''' <summary>
    ''' Status text while reading.
    ''' </summary>
    Public Const TSS_READING_J As String = "SEEDへ読み込み中"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TSS_READING_E As String = "Reading"

    ''' <summary>
    ''' Status text after reading finishes.
    ''' </summary>
    Public Const TSS_COMPLETE_TO_READ_J As String = "SEEDへ読み込み終了"
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public Const TSS_COMPLETE_TO_READ_E As String = "Complete to Read"

#End Region

    Public Const SEED3_FIRMVER As Integer = 1879048192
    ''' <summary>
    ''' Boolean fields start as False until code sets them.
    ''' </summary>
    Public MessageBoxDlgFlag As Boolean
    ''' <summary>
    ''' Declared As Object, so member calls on it are bound at run time and need Option Strict Off.
    ''' </summary>
    Public LineNoFig As Object
    ''' <summary>
    ''' Long is 64-bit, so values past the Integer range still fit.
    ''' </summary>
    Public EditorVersion As Long
    ''' <summary>
    ''' String, so Nothing until assigned.
    ''' </summary>
    Public FirmToEditorVersion As String
    Public IntDebug As Integer
    Public IntCount As Integer
    ''' <summary>
    ''' Integer form of the displayed fixed-setup ID, kept next to a Byte form.
    ''' </summary>
    Public DispFixedID As Integer
    ''' <summary>
    ''' Byte holds only 0 to 255, so CByte on a larger Integer throws OverflowException.
    ''' </summary>
    Public bDispFixedID As Byte
    Public PointDispOn As Boolean
    ''' <summary>
    ''' Array field, Nothing until created with ReDim or New; indexing it before then throws
    ''' NullReferenceException.
    ''' </summary>
    Public CtrlStatusDispOn() As Boolean
    Public MotorConfigDispOn As Boolean
    Public SEEDEnableFlag As Boolean
    Public StartCANConnectFlag As Boolean
    ''' <summary>
    ''' Integer, 0 until set. The unit is not shown here.
    ''' </summary>
    Public DelayTime As Integer
    Public PasswordSel As Integer
    ''' <summary>
    ''' Color fields start as Color.Empty, which is neither a named color nor black, until code
    ''' assigns them.
    ''' </summary>
    Public LABELCOLOR_MOTOR_ERROR As System.Drawing.Color
    ''' <summary>
    ''' Pair of LABELCOLOR_MOTOR_ERROR, also Color.Empty until set.
    ''' </summary>
    Public LABELCOLOR_MOTOR_NORMAL As System.Drawing.Color
    Public Debug_Mode As Integer
    Public Mainte_Mode As Integer
    Public SEEDPC_Mode As Integer
    Public RTC_Mode As Integer
    Public RTC_Status As Integer
    Public FormInit As Boolean
    Public PasswordResult As Boolean
    Public FontExist As Boolean
    ''' <summary>
    ''' Point is a structure, so it starts at (0, 0).
    ''' </summary>
    Public DlgPos As System.Drawing.Point
    ''' <summary>
    ''' Flag paired with FixedConfTempDt beside it.
    ''' </summary>
    Public FixedConfTempFlg As Boolean
    ''' <summary>
    ''' Typed by a member of Common. Its fields are not shown here.
    ''' </summary>
    Public FixedConfTempDt As Common.FixedSetup
    ''' <summary>
    ''' Flag paired with BasicConfTempDt.
    ''' </summary>
    Public BasicConfTempFlg As Boolean
    ''' <summary>
    ''' Basic setup data typed by Common.BasicSetup.
    ''' </summary>
    Public BasicConfTempDt As Common.BasicSetup
    ''' <summary>
    ''' Flag paired with MotorConfTempDt.
    ''' </summary>
    Public MotorConfTempFlg As Boolean
    ''' <summary>
    ''' Motor setup data typed by Common.MotorSetup.
    ''' </summary>
    Public MotorConfTempDt As Common.MotorSetup
    ''' <summary>
    ''' String path, Nothing until set.
    ''' </summary>
    Public CurrentFolder As String
    Public MyName As String
    Public MyBirthDay As String
    ''' <summary>
    ''' FileInfo caches file details when first read, so Refresh is needed to see later changes.
    ''' </summary>
    Public MyInfo As System.IO.FileInfo
    ''' <summary>
    ''' Reference field, Nothing until assigned. The forwarding properties below read through it.
    ''' </summary>
    Public CommonClass As Common
    ''' <summary>
    ''' Reference field behind DispLines, MaxLineNo and MOTOR_STATUS below.
    ''' </summary>
    Public DefineClass As Define
    ''' <summary>
    ''' Reference field, Nothing until assigned.
    ''' </summary>
    Public ScriptClass As SEEDScript
    ''' <summary>
    ''' The field has the same name as its type. Inside this class an unqualified Fnc in an
    ''' expression means this field.
    ''' </summary>
    Public Fnc As Fnc
    ''' <summary>
    ''' Reference field, Nothing until assigned.
    ''' </summary>
    Public LabelClass As ScriptLabel

    ''' <summary>
    ''' CommonClass / DefineClass の同名メンバーをそのまま指す
    ''' </summary>
    Public Property DisplayLanguge As Integer
        Get
            ' Reads CommonClass directly, so if CommonClass is Nothing the getter throws
            ' NullReferenceException.
            Return CommonClass.DisplayLanguge
        End Get
        Set(value As Integer)
            ' Writes straight through to CommonClass, so this form keeps no separate copy of the
            ' language.
            CommonClass.DisplayLanguge = value
        End Set
    End Property

    ''' <summary>
    ''' No setter, so callers cannot replace the array through this property. Reading it needs
    ''' CommonClass to be set.
    ''' </summary>
    Public ReadOnly Property SEED As Common.SetUp()
        Get
            ' Indexing the result needs CommonClass set, or the read throws
            ' NullReferenceException.
            Return CommonClass.SEED
        End Get
    End Property

    ''' <summary>
    ''' Read-only pass-through to DefineClass. It throws NullReferenceException while DefineClass is
    ''' Nothing.
    ''' </summary>
    Public ReadOnly Property DispLines As Integer
        Get
            ' Each read goes back to DefineClass, so a change there shows here at once.
            Return DefineClass.DispLines
        End Get
    End Property

    ''' <summary>
    ''' Read-only pass-through that hands back DefineClass.MaxLineNo.
    ''' </summary>
    Public ReadOnly Property MaxLineNo As Integer()
        Get
            ' Needs DefineClass set before the first read.
            Return DefineClass.MaxLineNo
        End Get
    End Property

    ''' <summary>
    ''' A method, not a property, that passes the call on to DefineClass.MOTOR_STATUS.
    ''' </summary>
    Public Function MOTOR_STATUS() As String()
        ' Returns whatever DefineClass returns, with no checks of its own.
        Return DefineClass.MOTOR_STATUS()
    End Function
    ''' <summary>
    ''' Reference field, Nothing until assigned.
    ''' </summary>
    Public MotorConfigClass As MotorConfig
    ''' <summary>
    ''' Reference field, Nothing until assigned.
    ''' </summary>
    Public BasicConfigClass As BasicConfig
    ''' <summary>
    ''' Reference field, Nothing until assigned.
    ''' </summary>
    Public FixedInfoClass As FixedInfo
    ''' <summary>
    ''' Private Integer, so it starts at 0 and only this class can change it.
    ''' </summary>
    Private _brnTblNo As Integer
    ''' <summary>
    ''' Integer, 0 until set.
    ''' </summary>
    Public CANInterfaceModel As Integer
    Public VComStr As String
    ''' <summary>
    ''' String array, Nothing until created.
    ''' </summary>
    Public CANModelStr() As String
    ''' <summary>
    ''' Kept next to the number and time fields below, which describe the same last send.
    ''' </summary>
    Public LastSendCommand As String
    ''' <summary>
    ''' Byte holds 0 to 255.
    ''' </summary>
    Public LastSendCommandNo As Byte
    ''' <summary>
    ''' DateTime starts at DateTime.MinValue until the first send sets it.
    ''' </summary>
    Public LastSendCommandTime As DateTime
    ''' <summary>
    ''' False until code enables it.
    ''' </summary>
    Public COMEnable As Boolean
    ''' <summary>
    ''' False until code enables it.
    ''' </summary>
    Public CANEnable As Boolean
    ''' <summary>
    ''' Integer limit value, 0 until set.
    ''' </summary>
    Public OVER_LIMIT As Integer
    ''' <summary>
    ''' Double, so it can hold fractions such as 0.5.
    ''' </summary>
    Public TIME_OVER As Double
    ''' <summary>
    ''' Double limit kept apart from TIME_OVER for block reads.
    ''' </summary>
    Public BLOCK_READ_TIME_OVER As Double
    ''' <summary>
    ''' Double limit used for scanning.
    ''' </summary>
    Public SCAN_TIME_OVER As Double
    ''' <summary>
    ''' Separate Double scan limit for SEEDPC mode.
    ''' </summary>
    Public SCAN_TIME_OVER_SEED_PC As Double
    ''' <summary>
    ''' Integer, 0 until set.
    ''' </summary>
    Public WAIT_AFTER_DATA_WRITE As Integer
    ''' <summary>
    ''' Integer retry limit, 0 until set.
    ''' </summary>
    Public RETRY_COUNT As Integer
    ''' <summary>
    ''' Integer limit, 0 until set.
    ''' </summary>
    Public OVER_DELIMITER_COUNT As Integer
    ''' <summary>
    ''' Byte array, Nothing until created.
    ''' </summary>
    Public ResponseBuf() As Byte
    ''' <summary>
    ''' VB names are case-insensitive, so inside this class an unqualified Max or max always means
    ''' this Integer field and never a method. The Math function has to be written Math.Max here.
    ''' </summary>
    Public max As Integer
    ''' <summary>
    ''' A buffer made with this length has indices 0 to 8191.
    ''' </summary>
    Public Const CR_BF_SIZE As Integer = 8192
    ''' <summary>
    ''' Byte array, Nothing until created.
    ''' </summary>
    Public CR_Buffer() As Byte
    ''' <summary>
    ''' Integer index, 0 until set.
    ''' </summary>
    Public CR_GetPointer As Integer
    ''' <summary>
    ''' Integer index, 0 until set.
    ''' </summary>
    Public CR_SetPointer As Integer
    ''' <summary>
    ''' Integer count, 0 until set.
    ''' </summary>
    Public CR_Counter As Integer
    ''' <summary>
    ''' False until set.
    ''' </summary>
    Public CR_PacketFlag As Boolean
    Public CR_TPointer As Integer
    Public CR_TCount As Integer
    ''' <summary>
    ''' Declared Integer rather than Boolean, so it can hold values other than 0 and 1.
    ''' </summary>
    Public CR_Busy As Integer
    ''' <summary>
    ''' A buffer made with this length has indices 0 to 63.
    ''' </summary>
    Public Const P_BF_SIZE As Integer = 64
    Public p_Flag As Integer
    Public p_Counter As Integer
    ''' <summary>
    ''' Byte array, Nothing until created.
    ''' </summary>
    Public p_ComBuf() As Byte
    Public p_ComPoit As Integer
    Public z_Flag As Integer
    Public z_Point As Integer
    Public z_Counter As Integer
    ''' <summary>
    ''' 受信処理が読み捨てた z+CR（t 送信の受付）の数。GetPacketResponse が数える
    ''' </summary>
    Public z_AckCount As Integer
    ''' <summary>
    ''' Result codes: NORMAL is 0 and every failure code shown is negative, so any result below
    ''' NORMAL marks an error. Adding a code means picking the next unused negative number.
    ''' </summary>
    Public Const NORMAL As Integer = 0
    ''' <summary>
    ''' Same value as ERROR_BUFFER, so a caller cannot tell the two apart from the number alone.
    ''' </summary>
    Public Const FATAL_ERR As Integer = -1
    ''' <summary>
    ''' Timeout result code.
    ''' </summary>
    Public Const TM_OT_ERR As Integer = -2
    ''' <summary>
    ''' File format error code.
    ''' </summary>
    Public Const FILE_FRM_ERR As Integer = -3
    ''' <summary>
    ''' Fatal file error code.
    ''' </summary>
    Public Const FILE_FATAL_ERR As Integer = -4
    ''' <summary>
    ''' File data error code. ERROR_FILE_DATA is defined as this same value.
    ''' </summary>
    Public Const FILE_DATA_ERR As Integer = -5
    ''' <summary>
    ''' Code for a double packet response.
    ''' </summary>
    Public Const RESP_DOUBLE_PACKET As Integer = -6
    ''' <summary>
    ''' Code for a bad packet format.
    ''' </summary>
    Public Const PACKET_FORMAT_ERROR As Integer = -7
    ''' <summary>
    ''' Code for a closed port.
    ''' </summary>
    Public Const COM_PORT_CLOSE As Integer = -8
    ''' <summary>
    ''' Equal to FATAL_ERR (-1), so the two codes compare equal.
    ''' </summary>
    Public Const ERROR_BUFFER As Integer = -1
    ''' <summary>
    ''' Alias of FILE_DATA_ERR, so both names give -5.
    ''' </summary>
    Public Const ERROR_FILE_DATA As Integer = FILE_DATA_ERR
    ''' <summary>
    ''' The check codes start at -10, leaving -9 unused among the codes shown.
    ''' </summary>
    Public Const ERROR_CHECK_GENERAL As Integer = -10
    ''' <summary>
    ''' Check code -11.
    ''' </summary>
    Public Const ERROR_CHECK_NUM1 As Integer = -11
    ''' <summary>
    ''' Check code -12.
    ''' </summary>
    Public Const ERROR_CHECK_NUM2 As Integer = -12
    ''' <summary>
    ''' Check code -13.
    ''' </summary>
    Public Const ERROR_CHECK_NUM_DATA1 As Integer = -13
    ''' <summary>
    ''' Check code -14, the lowest code shown.
    ''' </summary>
    Public Const ERROR_CHECK_NUM_DATA2 As Integer = -14
    ''' <summary>
    ''' IsMotorState / IsScriptState / ConfigRead の引数・戻り値
    ''' </summary>
    Public Const NORMAL_CHECK As Integer = 0
    ''' <summary>
    ''' Read mode, one above NORMAL_CHECK.
    ''' </summary>
    Public Const NORMAL_READ As Integer = 1
    ''' <summary>
    ''' Write mode, value 2.
    ''' </summary>
    Public Const NORMAL_WRITE As Integer = 2
    ''' <summary>
    ''' Also 0, the same as NORMAL_CHECK and NORMAL, so a stored 0 can mean any of them.
    ''' </summary>
    Public Const NO_SCRIPT As Integer = 0
    ''' <summary>
    ''' Value 3, which FSTOP below also uses.
    ''' </summary>
    Public Const ACTIVE_NO_WRITE_READ As Integer = 3
    ''' <summary>
    ''' Taken from the CONNECT enumeration, so it follows whatever value CONNECT.NO has.
    ''' </summary>
    Public Const UNCONNECTED_ As Integer = CONNECT.NO
    ''' <summary>
    ''' A Const, so Define.MaxIDNo must itself be a compile-time constant.
    ''' </summary>
    Public Const MAX_CTRL_OBJ As Integer = Define.MaxIDNo
    ''' <summary>
    ''' Aliases MODEL_NAME.MS1A, as STEPPER_MS109B does.
    ''' </summary>
    Public Const MODEL_SD30_PS As Integer = MODEL_NAME.MS1A
    ''' <summary>
    ''' Aliases MODEL_NAME.MS3A, as STEPPER_MS109C does.
    ''' </summary>
    Public Const MODEL_SD40_PGF As Integer = MODEL_NAME.MS3A
    ''' <summary>
    ''' Same value as MODEL_SD30_PS.
    ''' </summary>
    Public Const STEPPER_MS109B As Integer = MODEL_NAME.MS1A
    ''' <summary>
    ''' Same value as MODEL_SD40_PGF.
    ''' </summary>
    Public Const STEPPER_MS109C As Integer = MODEL_NAME.MS3A
    ''' <summary>
    ''' vbCrLf is two characters, carriage return then line feed.
    ''' </summary>
    Public Const StrCrLf As String = vbCrLf
    ''' <summary>
    ''' vbLf is a single line feed, one character shorter than StrCrLf.
    ''' </summary>
    Public Const StrLF As String = vbLf
    ''' <summary>
    ''' State codes. READY shares the value 0 with NORMAL, so only the context tells which set a
    ''' stored 0 belongs to.
    ''' </summary>
    Public Const READY As Integer = 0
    ''' <summary>
    ''' State code 1.
    ''' </summary>
    Public Const BUSY As Integer = 1
    ''' <summary>
    ''' State code 2.
    ''' </summary>
    Public Const PAUSE As Integer = 2
    ''' <summary>
    ''' Value 3, the same as ACTIVE_NO_WRITE_READ.
    ''' </summary>
    Public Const FSTOP As Integer = 3
    ''' <summary>
    ''' Boolean array, Nothing until created.
    ''' </summary>
    Public MotionEndFlag() As Boolean
    ''' <summary>
    ''' Integer, 0 until set.
    ''' </summary>
    Public CANConnectState As Integer
    ''' <summary>
    ''' String array, Nothing until created. Paired with BTN_CONNECT_TTL_E.
    ''' </summary>
    Public BTN_CONNECT_TTL_J() As String
    ''' <summary>
    ''' Status strip texts, paired with TSS_CONNECT_TTL_E.
    ''' </summary>
    Public TSS_CONNECT_TTL_J() As String
    ''' <summary>
    ''' English button texts, Nothing until created.
    ''' </summary>
    Public BTN_CONNECT_TTL_E() As String
    ''' <summary>
    ''' English status texts, Nothing until created.
    ''' </summary>
    Public TSS_CONNECT_TTL_E() As String
    ''' <summary>
    ''' Control arrays stay Nothing until created and filled.
    ''' </summary>
    Public pnlID() As System.Windows.Forms.Panel
    ''' <summary>
    ''' Label array, Nothing until created.
    ''' </summary>
    Public lblID() As System.Windows.Forms.Label
    ''' <summary>
    ''' PictureBox array, Nothing until created.
    ''' </summary>
    Public pbxID() As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Panel array, Nothing until created.
    ''' </summary>
    Public pnlIDLED() As System.Windows.Forms.Panel
    ''' <summary>
    ''' Color.Empty until assigned.
    ''' </summary>
    Public pnlBackColor As System.Drawing.Color
    ''' <summary>
    ''' Color array, Nothing until created.
    ''' </summary>
    Public StateColor() As System.Drawing.Color
    ''' <summary>
    ''' Integer, 0 until set.
    ''' </summary>
    Public LampID As Integer
    ''' <summary>
    ''' Each NORMAL/ACTIVE pair in this block is Color.Empty until code assigns it.
    ''' </summary>
    Public NORMAL_ASTOP_FCOLOR As System.Drawing.Color
    ''' <summary>
    ''' Active counterpart of NORMAL_ASTOP_FCOLOR.
    ''' </summary>
    Public ACTIVE_ASTOP_FCOLOR As System.Drawing.Color
    ''' <summary>
    ''' Background pair for the same state.
    ''' </summary>
    Public NORMAL_ASTOP_BCOLOR As System.Drawing.Color
    ''' <summary>
    ''' Active background counterpart.
    ''' </summary>
    Public ACTIVE_ASTOP_BCOLOR As System.Drawing.Color
    ''' <summary>
    ''' Foreground color for the normal case.
    ''' </summary>
    Public NORMAL_ERRST_FCOLOR As System.Drawing.Color
    ''' <summary>
    ''' Active counterpart.
    ''' </summary>
    Public ACTIVE_ERRST_FCOLOR As System.Drawing.Color
    ''' <summary>
    ''' Background for the normal case.
    ''' </summary>
    Public NORMAL_ERRST_BCOLOR As System.Drawing.Color
    ''' <summary>
    ''' Active background.
    ''' </summary>
    Public ACTIVE_ERRST_BCOLOR As System.Drawing.Color
    ''' <summary>
    ''' Foreground for the normal case.
    ''' </summary>
    Public NORMAL_SSTOP_FCOLOR As System.Drawing.Color
    ''' <summary>
    ''' Active counterpart.
    ''' </summary>
    Public ACTIVE_SSTOP_FCOLOR As System.Drawing.Color
    ''' <summary>
    ''' Background for the normal case.
    ''' </summary>
    Public NORMAL_SSTOP_BCOLOR As System.Drawing.Color
    ''' <summary>
    ''' Active background.
    ''' </summary>
    Public ACTIVE_SSTOP_BCOLOR As System.Drawing.Color
    ''' <summary>
    ''' ID label background for a connected driver. ToolTipID_R text describes it as blue.
    ''' </summary>
    Public CNECT_IDLABEL_DR_BCOLOR As System.Drawing.Color
    ''' <summary>
    ''' ID label background for a connected MS, which the tooltip text calls green.
    ''' </summary>
    Public CNECT_IDLABEL_MS_BCOLOR As System.Drawing.Color
    ''' <summary>
    ''' Background for the error state, which the tooltip text calls red.
    ''' </summary>
    Public ALARM_IDLABEL_BCOLOR As System.Drawing.Color
    ''' <summary>
    ''' Background for unconnected IDs, which the tooltip text calls white.
    ''' </summary>
    Public NCNCT_IDLABEL_BCOLOR As System.Drawing.Color
    ''' <summary>
    ''' Background for pause, which the tooltip text calls yellow.
    ''' </summary>
    Public PAUSE_IDLABEL_BCOLOR As System.Drawing.Color
    ''' <summary>
    ''' Background for forced outage, which the tooltip text calls orange.
    ''' </summary>
    Public ASTOP_IDLABEL_BCOLOR As System.Drawing.Color
    ''' <summary>
    ''' False until set.
    ''' </summary>
    Public MotorStatusDlgOn As Boolean
    ''' <summary>
    ''' Integer, 0 until set. The READY to FSTOP constants above use the same Integer type.
    ''' </summary>
    Public ScriptState As Integer
    ''' <summary>
    ''' String arrays, Nothing until created.
    ''' </summary>
    Public BTN_SCRIPTSTOP_TTL_J() As String
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public BTN_SCRIPTSTOP_TTL_E() As String
    ''' <summary>
    ''' Tooltip texts, Nothing until created.
    ''' </summary>
    Public BTN_SCRIPTSTOP_TOOLTIP_J() As String
    ''' <summary>
    ''' English counterpart.
    ''' </summary>
    Public BTN_SCRIPTSTOP_TOOLTIP_E() As String
    ''' <summary>
    ''' Font is IDisposable, so a replaced instance should be disposed.
    ''' </summary>
    Private printFont As System.Drawing.Font
    ''' <summary>
    ''' Private String arrays, Nothing until created.
    ''' </summary>
    Private ScrText() As String
    ''' <summary>
    ''' Private, Nothing until created.
    ''' </summary>
    Private SetText() As String
    ''' <summary>
    ''' Private Integer, 0 until set.
    ''' </summary>
    Private PRINT_CLM_COM As Integer
    ''' <summary>
    ''' Private Integer, 0 until set.
    ''' </summary>
    Private PRINT_CLM_INF_COM As Integer
    ''' <summary>
    ''' Private String, Nothing until set.
    ''' </summary>
    Private PRINT_SEPERATOR As String
    ''' <summary>
    ''' Length and position pair for the ScrText array.
    ''' </summary>
    Private ScrTextLength As Integer
    ''' <summary>
    ''' Position paired with ScrTextLength.
    ''' </summary>
    Private ScrTextPoint As Integer
    ''' <summary>
    ''' Length and position pair for the SetText array.
    ''' </summary>
    Private SetTextLength As Integer
    ''' <summary>
    ''' Position paired with SetTextLength.
    ''' </summary>
    Private SetTextPoint As Integer
    ''' <summary>
    ''' Start and end pair for printing.
    ''' </summary>
    Public Print_StartLine As Integer
    ''' <summary>
    ''' End of the print range, paired with Print_StartLine.
    ''' </summary>
    Public Print_EndLine As Integer
    ''' <summary>
    ''' Print switch, False until set.
    ''' </summary>
    Public FixedParamPrint As Boolean
    ''' <summary>
    ''' Print switch, False until set.
    ''' </summary>
    Public BasicParamPrint As Boolean
    ''' <summary>
    ''' Print switch, False until set.
    ''' </summary>
    Public MotorParamPrint As Boolean
    ''' <summary>
    ''' String, Nothing until set.
    ''' </summary>
    Public ParamSeparator_ As String
    ''' <summary>
    ''' String, Nothing until set.
    ''' </summary>
    Public ParamTtlSpacer_ As String
    ''' <summary>
    ''' Not a Const, so code can assign other text at run time. The underscore is part of the stored
    ''' text.
    ''' </summary>
    Public FixedPrmTitle___J As String = "固定設定 ID:_ "
    ''' <summary>
    ''' Label text ending in " : ", so the value printed after it stays on the same line.
    ''' </summary>
    Public FixedPrmModel___J As String = "形番 : "
    ''' <summary>
    ''' Ends in " : " like the other labels in this block.
    ''' </summary>
    Public FixedPrmSeril___J As String = "シリアル : "
    ''' <summary>
    ''' Firmware version label.
    ''' </summary>
    Public FixedPrmFVers___J As String = "ファームバージョン : "
    ''' <summary>
    ''' Compatible editor version label.
    ''' </summary>
    Public FixedPrmEVers___J As String = "適応エディタバージョン : "
    ''' <summary>
    ''' Motor type label.
    ''' </summary>
    Public FixedPrmMtTyp___J As String = "適応モータ 種類 : "
    ''' <summary>
    ''' Motor voltage label.
    ''' </summary>
    Public FixedPrmMtVol___J As String = "適応モータ 電圧 : "
    ''' <summary>
    ''' Control mode label.
    ''' </summary>
    Public FixedPrmMtMod___J As String = "モータ制御種別 モード : "
    ''' <summary>
    ''' Feedback label.
    ''' </summary>
    Public FixedPrmMtFbk___J As String = "モータ制御種別 フィードバック : "
    ''' <summary>
    ''' Driver maximum current label.
    ''' </summary>
    Public FixedPrmMCuDr___J As String = "モータ電流 ドライバ最大 : "
    ''' <summary>
    ''' Motor maximum current label.
    ''' </summary>
    Public FixedPrmMCuRs___J As String = "モータ電流 モータ最大 : "
    ''' <summary>
    ''' Label for converting to actual current.
    ''' </summary>
    Public FixedPrmMCuMx___J As String = "モータ電流 実電流変換 : "
    ''' <summary>
    ''' Peak current maximum label.
    ''' </summary>
    Public FixedPrmPCuMx___J As String = "モータ瞬時電流 許容最大 : "
    ''' <summary>
    ''' Peak current time label.
    ''' </summary>
    Public FixedPrmPCuTm___J As String = "モータ瞬時電流 許容時間 : "
    ''' <summary>
    ''' Motor pulse count label.
    ''' </summary>
    Public FixedPrmMDvid___J As String = "モータエンコーダ モータパルス数 : "
    ''' <summary>
    ''' Encoder pulse count label.
    ''' </summary>
    Public FixedPrmEDvid___J As String = "モータエンコーダ エンコーダパルス数 : "
    ''' <summary>
    ''' English title. It keeps the same "ID:_ " text as the Japanese title.
    ''' </summary>
    Public FixedPrmTitle___E As String = "Fixed Setup ID:_ "
    ''' <summary>
    ''' English labels from here on match the Japanese ones in the same order.
    ''' </summary>
    Public FixedPrmModel___E As String = "Model No. : "
    ''' <summary>
    ''' English serial label.
    ''' </summary>
    Public FixedPrmSeril___E As String = "Serial : "
    ''' <summary>
    ''' English firmware label.
    ''' </summary>
    Public FixedPrmFVers___E As String = "Firmware Version : "
    ''' <summary>
    ''' English editor version label.
    ''' </summary>
    Public FixedPrmEVers___E As String = "Compatible Editor Version : "
    ''' <summary>
    ''' English motor type label.
    ''' </summary>
    Public FixedPrmMtTyp___E As String = "Support Motor Type : "
    ''' <summary>
    ''' English voltage label.
    ''' </summary>
    Public FixedPrmMtVol___E As String = "Support Motor Voltage : "
    ''' <summary>
    ''' English control mode label.
    ''' </summary>
    Public FixedPrmMtMod___E As String = "Motor Control Type Mode : "
    ''' <summary>
    ''' English feedback label.
    ''' </summary>
    Public FixedPrmMtFbk___E As String = "Motor Control Type Feedback : "
    ''' <summary>
    ''' English driver current label.
    ''' </summary>
    Public FixedPrmMCuDr___E As String = "Motor Current Driver Max. : "
    ''' <summary>
    ''' English motor current label.
    ''' </summary>
    Public FixedPrmMCuRs___E As String = "Motor Current Motor Max. : "
    ''' <summary>
    ''' English conversion label.
    ''' </summary>
    Public FixedPrmMCuMx___E As String = "Motor Current Convert Actual Current : "
    ''' <summary>
    ''' English peak current label.
    ''' </summary>
    Public FixedPrmPCuMx___E As String = "Motor Peak Current Max.Allowable : "
    ''' <summary>
    ''' English peak time label.
    ''' </summary>
    Public FixedPrmPCuTm___E As String = "Motor Peak Current Allowable Time : "
    ''' <summary>
    ''' English motor pulse label.
    ''' </summary>
    Public FixedPrmMDvid___E As String = "Motor Encoder Motor Pulse : "
    ''' <summary>
    ''' English encoder pulse label.
    ''' </summary>
    Public FixedPrmEDvid___E As String = "Motor Encoder Encoder Pulse : "
    ''' <summary>
    ''' Basic setup title, laid out like FixedPrmTitle___J.
    ''' </summary>
    Public BasicPrmTitle___J As String = "基本設定 ID:_ "
    ''' <summary>
    ''' Section heading with no " : " ending, unlike the item labels.
    ''' </summary>
    Public BasicPrmExtCmTl_J As String = "外部コマンド設定"
    ''' <summary>
    ''' Item label ending in " : ".
    ''' </summary>
    Public BasicPrmRespM___J As String = "レスポンス : "
    ''' <summary>
    ''' Stop mode label for the motor.
    ''' </summary>
    Public BasicPrmEStpM___J As String = "停止モード受付 モータ : "
    ''' <summary>
    ''' Stop mode label for the script.
    ''' </summary>
    Public BasicPrmEStpS___J As String = "停止モード受付 スクリプト : "
    ''' <summary>
    ''' Motor command label.
    ''' </summary>
    Public BasicPrmEMtCm___J As String = "モータ動作コマンド : "
    ''' <summary>
    ''' I/O command label.
    ''' </summary>
    Public BasicPrmEIOCm___J As String = "I/O操作コマンド : "
    ''' <summary>
    ''' Section heading with no colon.
    ''' </summary>
    Public BasicPrmErSetTl_J As String = "エラー設定"
    ''' <summary>
    ''' Forced outage mode label.
    ''' </summary>
    Public BasicPrmEFStp___J As String = "強制停止受付モード : "
    ''' <summary>
    ''' Forced outage I/O label.
    ''' </summary>
    Public BasicPrmEFSIO___J As String = "強制停止 I/O : "
    ''' <summary>
    ''' I/O reset action label.
    ''' </summary>
    Public BasicPrmIORst___J As String = "I/Oリセット時動作 : "
    ''' <summary>
    ''' Forced outage I/O number label.
    ''' </summary>
    Public BasicPrmIONo____J As String = "強制停止 I/O No. : "
    ''' <summary>
    ''' I/O setting label.
    ''' </summary>
    Public BasicPrmIOLg____J As String = "I/O 設定 : "
    ''' <summary>
    ''' Error action label for temperature.
    ''' </summary>
    Public BasicPrmErTmp___J As String = "エラー時動作 温度 : "
    ''' <summary>
    ''' Error action label for the motor.
    ''' </summary>
    Public BasicPrmErMtr___J As String = "エラー時動作 モータ : "
    ''' <summary>
    ''' Error action label for OT.
    ''' </summary>
    Public BasicPrmErOT____J As String = "エラー時動作 OT : "
    ''' <summary>
    ''' Error action label for voltage.
    ''' </summary>
    Public BasicPrmErVol___J As String = "エラー時動作 電圧 : "
    ''' <summary>
    ''' Error script number label.
    ''' </summary>
    Public BasicPrmErScr___J As String = "エラー処理スクリプト番号 : "
    ''' <summary>
    ''' Over travel label.
    ''' </summary>
    Public BasicPrmOvrTr___J As String = "オーバートラベル : "
    ''' <summary>
    ''' Minus direction over travel label.
    ''' </summary>
    Public BasicPrmOvrTM___J As String = "オーバートラベル マイナス方向 : "
    ''' <summary>
    ''' Plus direction over travel label.
    ''' </summary>
    Public BasicPrmOvrTP___J As String = "オーバートラベル プラス方向 : "
    ''' <summary>
    ''' Minus direction I/O number label.
    ''' </summary>
    Public BasicPrmOvrTMNo_J As String = "マイナス方向 I/O No. : "
    ''' <summary>
    ''' Plus direction I/O number label.
    ''' </summary>
    Public BasicPrmOvrTPNo_J As String = "プラス方向 I/O No. : "
    ''' <summary>
    ''' Section heading with no colon.
    ''' </summary>
    Public BasicPrmScrStTl_J As String = "スクリプト動作設定"
    ''' <summary>
    ''' Auto start label.
    ''' </summary>
    Public BasicPrmAutSt___J As String = "自動起動 : "
    ''' <summary>
    ''' The digits 1 to 8 each take two characters with their space, so a row printed under them
    ''' needs the same spacing to line up.
    ''' </summary>
    Public BasicPrmEnScT___J As String = "1 2 3 4 5 6 7 8   ポイントGo"
    ''' <summary>
    ''' Row label with no colon.
    ''' </summary>
    Public BasicPrmEnScSet_J As String = "有効動作"
    ''' <summary>
    ''' Section heading.
    ''' </summary>
    Public BasicPrmStdIOTl_J As String = "標準I/O設定"
    ''' <summary>
    ''' Section heading.
    ''' </summary>
    Public BasicPrmIOSetTl_J As String = "I/O 設定"
    ''' <summary>
    ''' Labels for I/O 0 to 3, each ending in " : ".
    ''' </summary>
    Public BasicPrmIO0_____J As String = "I/O 0 : "
    ''' <summary>
    ''' Label for I/O 1.
    ''' </summary>
    Public BasicPrmIO1_____J As String = "I/O 1 : "
    ''' <summary>
    ''' Label for I/O 2.
    ''' </summary>
    Public BasicPrmIO2_____J As String = "I/O 2 : "
    ''' <summary>
    ''' Label for I/O 3.
    ''' </summary>
    Public BasicPrmIO3_____J As String = "I/O 3 : "
    ''' <summary>
    ''' Section heading.
    ''' </summary>
    Public BasicPrmADSetTl_J As String = "AD 設定"
    ''' <summary>
    ''' Labels for AD 0 to 3.
    ''' </summary>
    Public BasicPrmAD0_____J As String = "AD 0 : "
    ''' <summary>
    ''' Label for AD 1.
    ''' </summary>
    Public BasicPrmAD1_____J As String = "AD 1 : "
    ''' <summary>
    ''' Label for AD 2.
    ''' </summary>
    Public BasicPrmAD2_____J As String = "AD 2 : "
    ''' <summary>
    ''' Label for AD 3.
    ''' </summary>
    Public BasicPrmAD3_____J As String = "AD 3 : "
    ''' <summary>
    ''' Section heading.
    ''' </summary>
    Public BasicPrmExpIOTl_J As String = "MS拡張I/O"
    ''' <summary>
    ''' Labels for BANK1 to BANK4, the same in both languages.
    ''' </summary>
    Public BasicPrmExBk1___J As String = "BANK1 : "
    ''' <summary>
    ''' Label for BANK2.
    ''' </summary>
    Public BasicPrmExBk2___J As String = "BANK2 : "
    ''' <summary>
    ''' Label for BANK3.
    ''' </summary>
    Public BasicPrmExBk3___J As String = "BANK3 : "
    ''' <summary>
    ''' Label for BANK4.
    ''' </summary>
    Public BasicPrmExBk4___J As String = "BANK4 : "
    ''' <summary>
    ''' English title, with the same "ID:_ " text.
    ''' </summary>
    Public BasicPrmTitle___E As String = "Basic Setup ID:_ "
    ''' <summary>
    ''' English section heading.
    ''' </summary>
    Public BasicPrmExtCmTl_E As String = "Command Input Setting"
    ''' <summary>
    ''' English response label.
    ''' </summary>
    Public BasicPrmRespM___E As String = "Response : "
    ''' <summary>
    ''' English motor stop mode label.
    ''' </summary>
    Public BasicPrmEStpM___E As String = "Accept Stop Mode Motor : "
    ''' <summary>
    ''' English script stop mode label.
    ''' </summary>
    Public BasicPrmEStpS___E As String = "Accept Stop Mode Script : "
    ''' <summary>
    ''' English motor command label.
    ''' </summary>
    Public BasicPrmEMtCm___E As String = "Motor Command : "
    ''' <summary>
    ''' English I/O command label.
    ''' </summary>
    Public BasicPrmEIOCm___E As String = "Input Signal : "
    ''' <summary>
    ''' English section heading.
    ''' </summary>
    Public BasicPrmErSetTl_E As String = "Error Setting"
    ''' <summary>
    ''' English forced outage label.
    ''' </summary>
    Public BasicPrmEFStp___E As String = "Accept Forced Outage : "
    ''' <summary>
    ''' English forced outage I/O label.
    ''' </summary>
    Public BasicPrmEFSIO___E As String = "Forced Outage I/O : "
    ''' <summary>
    ''' English I/O reset label.
    ''' </summary>
    Public BasicPrmIORst___E As String = "Action of I/O Reset : "
    ''' <summary>
    ''' English I/O number label.
    ''' </summary>
    Public BasicPrmIONo____E As String = "Forced Outage I/O No. : "
    ''' <summary>
    ''' English I/O setting label.
    ''' </summary>
    Public BasicPrmIOLg____E As String = "I/O Setting : "
    ''' <summary>
    ''' English temperature action label.
    ''' </summary>
    Public BasicPrmErTmp___E As String = "Error Action Temperature : "
    ''' <summary>
    ''' English motor action label.
    ''' </summary>
    Public BasicPrmErMtr___E As String = "Error Action Motor : "
    ''' <summary>
    ''' English OT action label.
    ''' </summary>
    Public BasicPrmErOT____E As String = "Error Action OT : "
    ''' <summary>
    ''' English voltage action label.
    ''' </summary>
    Public BasicPrmErVol___E As String = "Error Action Voltage : "
    ''' <summary>
    ''' English error script label.
    ''' </summary>
    Public BasicPrmErScr___E As String = "Error Service Script No. : "
    ''' <summary>
    ''' English over travel label.
    ''' </summary>
    Public BasicPrmOvrTr___E As String = "Over Travel : "
    ''' <summary>
    ''' English minus direction label.
    ''' </summary>
    Public BasicPrmOvrTM___E As String = "Over Travel Minus Direction : "
    ''' <summary>
    ''' English plus direction label.
    ''' </summary>
    Public BasicPrmOvrTP___E As String = "Over Travel Plus Direction : "
    ''' <summary>
    ''' English minus I/O number label.
    ''' </summary>
    Public BasicPrmOvrTMNo_E As String = "Minus Direction I/O No. : "
    ''' <summary>
    ''' English plus I/O number label.
    ''' </summary>
    Public BasicPrmOvrTPNo_E As String = "Plus Direction I/O No. : "
    ''' <summary>
    ''' English section heading.
    ''' </summary>
    Public BasicPrmScrStTl_E As String = "Script Setting"
    ''' <summary>
    ''' English auto run label.
    ''' </summary>
    Public BasicPrmAutSt___E As String = "Automatic Run : "
    ''' <summary>
    ''' Same digit spacing as the Japanese header, so the columns match in both languages.
    ''' </summary>
    Public BasicPrmEnScT___E As String = "1 2 3 4 5 6 7 8   Point Go"
    ''' <summary>
    ''' English row label.
    ''' </summary>
    Public BasicPrmEnScSet_E As String = "Program Enable to Run"
    ''' <summary>
    ''' English section heading.
    ''' </summary>
    Public BasicPrmStdIOTl_E As String = "Standard I/O Setting"
    ''' <summary>
    ''' English section heading.
    ''' </summary>
    Public BasicPrmIOSetTl_E As String = "I/O Setting"
    ''' <summary>
    ''' English I/O 0 label.
    ''' </summary>
    Public BasicPrmIO0_____E As String = "I/O 0 : "
    ''' <summary>
    ''' English I/O 1 label.
    ''' </summary>
    Public BasicPrmIO1_____E As String = "I/O 1 : "
    ''' <summary>
    ''' English I/O 2 label.
    ''' </summary>
    Public BasicPrmIO2_____E As String = "I/O 2 : "
    ''' <summary>
    ''' English I/O 3 label.
    ''' </summary>
    Public BasicPrmIO3_____E As String = "I/O 3 : "
    ''' <summary>
    ''' English section heading.
    ''' </summary>
    Public BasicPrmADSetTl_E As String = "AD Setting"
    ''' <summary>
    ''' English AD 0 label.
    ''' </summary>
    Public BasicPrmAD0_____E As String = "AD 0 : "
    ''' <summary>
    ''' English AD 1 label.
    ''' </summary>
    Public BasicPrmAD1_____E As String = "AD 1 : "
    ''' <summary>
    ''' English AD 2 label.
    ''' </summary>
    Public BasicPrmAD2_____E As String = "AD 2 : "
    ''' <summary>
    ''' English AD 3 label.
    ''' </summary>
    Public BasicPrmAD3_____E As String = "AD 3 : "
    ''' <summary>
    ''' English section heading.
    ''' </summary>
    Public BasicPrmExpIOTl_E As String = "MS Extended I/O"
    ''' <summary>
    ''' BANK labels, the same as the Japanese ones.
    ''' </summary>
    Public BasicPrmExBk1___E As String = "BANK1 : "
    ''' <summary>
    ''' BANK2 label.
    ''' </summary>
    Public BasicPrmExBk2___E As String = "BANK2 : "
    ''' <summary>
    ''' BANK3 label.
    ''' </summary>
    Public BasicPrmExBk3___E As String = "BANK3 : "
    ''' <summary>
    ''' BANK4 label.
    ''' </summary>
    Public BasicPrmExBk4___E As String = "BANK4 : "
    ''' <summary>
    ''' Motor initial setup title, with the same "ID:_ " text as the other print titles.
    ''' </summary>
    Public MotorPrmTitle___J As String = "モータ初期設定 ID:_ "
    ''' <summary>
    ''' Section heading.
    ''' </summary>
    Public MotorPrmSetupTl_J As String = "設定パラメータ"
    ''' <summary>
    ''' Maximum current label.
    ''' </summary>
    Public MotorPrmMxCur___J As String = "モータ最大電流 : "
    ''' <summary>
    ''' Auto current down label.
    ''' </summary>
    Public MotorPrmCurDn___J As String = "オート・カレント・ダウン : "
    ''' <summary>
    ''' Control switch label.
    ''' </summary>
    Public MotorPrmSwThr___J As String = "制御切り替え : "
    ''' <summary>
    ''' Maximum speed label.
    ''' </summary>
    Public MotorPrmMxVel___J As String = "モータ最大速度 : "
    ''' <summary>
    ''' Coefficient A label, paired with B below.
    ''' </summary>
    Public MotorPrmCurCERA_J As String = "逆起係数Ａ : "
    ''' <summary>
    ''' Coefficient B label.
    ''' </summary>
    Public MotorPrmCurCERB_J As String = "逆起係数Ｂ : "
    ''' <summary>
    ''' Label for the coefficient's change speed.
    ''' </summary>
    Public MotorPrmCurCEDS_J As String = "逆起変化速度 : "
    ''' <summary>
    ''' OC label.
    ''' </summary>
    Public MotorPrmCurOC___J As String = "ＯＣ : "
    Public MotorPrmIGain___J As String = "積分（I）ゲイン : "
    ''' <summary>
    ''' D gain label. Its value reads with uDGain_, divided by 100.
    ''' </summary>
    Public MotorPrmDGain___J As String = "微分（D）ゲイン : "
    ''' <summary>
    ''' In-position label.
    ''' </summary>
    Public MotorPrmInpos___J As String = "インポジション : "
    ''' <summary>
    ''' One label for both acceleration and deceleration.
    ''' </summary>
    Public MotorPrmADCel___J As String = "加減速レート(加速，減速) : "
    ''' <summary>
    ''' Starting speed label.
    ''' </summary>
    Public MotorPrmStVel___J As String = "初期起動速度 : "
    ''' <summary>
    ''' P gain label. Its value reads with uPGain_, divided by 1000.
    ''' </summary>
    Public MotorPrmPGain___J As String = "比例（P）ゲイン : "
    ''' <summary>
    ''' Gain label.
    ''' </summary>
    Public MotorPrmGain____J As String = "ゲイン : "
    ''' <summary>
    ''' Punch label. Its value reads with uPunch_, divided by 10, as a percent.
    ''' </summary>
    Public MotorPrmPunch___J As String = "パンチ : "
    ''' <summary>
    ''' Continuous correction label.
    ''' </summary>
    Public MotorPrmCont____J As String = "連続補正 : "
    ''' <summary>
    ''' Plus limit label, using half-width katakana.
    ''' </summary>
    Public MotorPrmLmtPl___J As String = "ソフトウェアリミット（ﾌﾟﾗｽ方向） : "
    ''' <summary>
    ''' Minus limit label.
    ''' </summary>
    Public MotorPrmLmtMn___J As String = "ソフトウェアリミット（ﾏｲﾅｽ方向） : "
    ''' <summary>
    ''' Pulse division label.
    ''' </summary>
    Public MotorPrmPlsDv___J As String = "パルス分割数 : "
    ''' <summary>
    ''' Heading with no colon.
    ''' </summary>
    Public MotorPrmRoTat___J As String = "モータ回転"
    ''' <summary>
    ''' Rotation direction label. Its value text comes from stCW____J.
    ''' </summary>
    Public MotorPrmRotWs___J As String = "回転方向 : "
    ''' <summary>
    ''' Section heading.
    ''' </summary>
    Public MotorPrmErSetTl_J As String = "エラー設定"
    ''' <summary>
    ''' Encoder non-work time label.
    ''' </summary>
    Public MotorPrmErEncTm_J As String = "エンコーダ非動作時間 : "
    ''' <summary>
    ''' Tolerance label.
    ''' </summary>
    Public MotorPrmErMgn___J As String = "許容誤差 : "
    ''' <summary>
    ''' Temperature limit label.
    ''' </summary>
    Public MotorPrmErTemp__J As String = "温度リミット 最大温度 : "
    ''' <summary>
    ''' Voltage limit label.
    ''' </summary>
    Public MotorPrmErVol___J As String = "電圧リミット : "
    ''' <summary>
    ''' Current limit label.
    ''' </summary>
    Public MotorPrmErCur___J As String = "電流リミット : "
    ''' <summary>
    ''' English title.
    ''' </summary>
    Public MotorPrmTitle___E As String = "Motor Initial Setup ID:_ "
    ''' <summary>
    ''' English section heading.
    ''' </summary>
    Public MotorPrmSetupTl_E As String = "Setting Parameter"
    ''' <summary>
    ''' English maximum current label.
    ''' </summary>
    Public MotorPrmMxCur___E As String = "Motor Maximum Current : "
    ''' <summary>
    ''' English current down label.
    ''' </summary>
    Public MotorPrmCurDn___E As String = "Automatic Current Down : "
    ''' <summary>
    ''' English control switch label.
    ''' </summary>
    Public MotorPrmSwThr___E As String = "Switch Control : "
    ''' <summary>
    ''' English maximum speed label.
    ''' </summary>
    Public MotorPrmMxVel___E As String = "Motor Maximum Speed : "
    ''' <summary>
    ''' English coefficient A label.
    ''' </summary>
    Public MotorPrmCurCERA_E As String = "Counter EMF Coef A : "
    ''' <summary>
    ''' English coefficient B label.
    ''' </summary>
    Public MotorPrmCurCERB_E As String = "Counter EMF Coef B : "
    ''' <summary>
    ''' English change speed label.
    ''' </summary>
    Public MotorPrmCurCEDS_E As String = "Differential Speed : "
    ''' <summary>
    ''' English OC label.
    ''' </summary>
    Public MotorPrmCurOC___E As String = "OC(Over Current) : "
    Public MotorPrmIGain___E As String = "Integral Gain : "
    ''' <summary>
    ''' English D gain label.
    ''' </summary>
    Public MotorPrmDGain___E As String = "Differential Gain : "
    ''' <summary>
    ''' English in-position label.
    ''' </summary>
    Public MotorPrmInpos___E As String = "Inposition : "
    ''' <summary>
    ''' English acceleration and deceleration label.
    ''' </summary>
    Public MotorPrmADCel___E As String = "Acceleration, Deceleration : "
    ''' <summary>
    ''' English starting speed label.
    ''' </summary>
    Public MotorPrmStVel___E As String = "Starting Speed : "
    ''' <summary>
    ''' English P gain label.
    ''' </summary>
    Public MotorPrmPGain___E As String = "Proportional Gain : "
    ''' <summary>
    ''' English gain label.
    ''' </summary>
    Public MotorPrmGain____E As String = "Gain : "
    ''' <summary>
    ''' English punch label.
    ''' </summary>
    Public MotorPrmPunch___E As String = "Punch : "
    ''' <summary>
    ''' English correction label.
    ''' </summary>
    Public MotorPrmCont____E As String = "Continuous Correction : "
    ''' <summary>
    ''' English plus limit label.
    ''' </summary>
    Public MotorPrmLmtPl___E As String = "Software Limit (Plus) : "
    ''' <summary>
    ''' English minus limit label.
    ''' </summary>
    Public MotorPrmLmtMn___E As String = "Software Limit (Minus) : "
    ''' <summary>
    ''' English division label.
    ''' </summary>
    Public MotorPrmPlsDv___E As String = "Dividing No. : "
    ''' <summary>
    ''' English heading.
    ''' </summary>
    Public MotorPrmRoTat___E As String = "Motor Rotate"
    ''' <summary>
    ''' English direction label.
    ''' </summary>
    Public MotorPrmRotWs___E As String = "Rotate Direction : "
    ''' <summary>
    ''' English section heading.
    ''' </summary>
    Public MotorPrmErSetTl_E As String = "Error Setting"
    ''' <summary>
    ''' English encoder time label.
    ''' </summary>
    Public MotorPrmErEncTm_E As String = "Encoder non-work time : "
    ''' <summary>
    ''' English tolerance label.
    ''' </summary>
    Public MotorPrmErMgn___E As String = "Tolerances pulse : "
    ''' <summary>
    ''' English temperature label.
    ''' </summary>
    Public MotorPrmErTemp__E As String = "Temperature Limit Maximum : "
    ''' <summary>
    ''' English voltage label.
    ''' </summary>
    Public MotorPrmErVol___E As String = "Voltage Limit : "
    ''' <summary>
    ''' English current label.
    ''' </summary>
    Public MotorPrmErCur___E As String = "Current Limit : "
    ''' <summary>
    ''' Shared by both languages, so there are no _J and _E forms.
    ''' </summary>
    Public stHi___ As String = "Hi."
    ''' <summary>
    ''' Pair of stHi___.
    ''' </summary>
    Public stLo___ As String = "Lo."
    ''' <summary>
    ''' Word for motor, paired with stEnc___J.
    ''' </summary>
    Public stMtr___J As String = "モータ"
    ''' <summary>
    ''' Word for encoder.
    ''' </summary>
    Public stEnc___J As String = "エンコーダ"
    ''' <summary>
    ''' Index 0 is normal and 1 is reverse, so the index must be 0 or 1 or an
    ''' IndexOutOfRangeException follows.
    ''' </summary>
    Public stCW____J() As String = {"正転", "反転"}
    ''' <summary>
    ''' Index 0 is disabled and 1 enabled. CInt(True) is -1 in VB, so a Boolean cannot be used
    ''' directly as the index.
    ''' </summary>
    Public stDsEn__J() As String = {"無効", "有効"}
    ''' <summary>
    ''' English word for motor.
    ''' </summary>
    Public stMtr___E As String = "Motor"
    ''' <summary>
    ''' English word for encoder.
    ''' </summary>
    Public stEnc___E As String = "Encoder"
    ''' <summary>
    ''' Same 0 and 1 order as the Japanese array.
    ''' </summary>
    Public stCW____E() As String = {"Normal", "Reverse"}
    ''' <summary>
    ''' Same order: index 0 Disable, 1 Enable.
    ''' </summary>
    Public stDsEn__E() As String = {"Disable", "Enable"}
    ''' <summary>
    ''' The value is in tenths of a volt: 240 reads as 24.0 V.
    ''' </summary>
    Public uMTVolt As String = "(x0.1)V"
    ''' <summary>
    ''' Milliseconds unit text.
    ''' </summary>
    Public umsTime As String = "ms"
    ''' <summary>
    ''' Set from the PULSE_UNIT_STR constant declared below. Constants can be used before their
    ''' declaration, so this gives "Pulse".
    ''' </summary>
    Public uPLen__ As String = PULSE_UNIT_STR
    ''' <summary>
    ''' Percent unit text.
    ''' </summary>
    Public uPercnt As String = "%"
    ''' <summary>
    ''' The value is multiplied by ten: 300 reads as 3000 pps.
    ''' </summary>
    Public uPPS___ As String = "(×10)pps"
    ''' <summary>
    ''' Acceleration unit, also times ten: 50 reads as 500 pps/s.
    ''' </summary>
    Public uPPSPS_ As String = "(×10)pps/s"
    ''' <summary>
    ''' Plain volts, with no scaling.
    ''' </summary>
    Public uVolt__ As String = "V"
    ''' <summary>
    ''' Divide by 1000: 1500 reads as 1.5.
    ''' </summary>
    Public uPGain_ As String = "(/1000)"
    ''' <summary>
    ''' Divide by 100: 250 reads as 2.5.
    ''' </summary>
    Public uIGain_ As String = "(/100)"
    ''' <summary>
    ''' Divide by 100, the same as uIGain_.
    ''' </summary>
    Public uDGain_ As String = "(/100)"
    ''' <summary>
    ''' Degree Celsius sign for Japanese text.
    ''' </summary>
    Public uCDgree_J As String = "℃"
    ''' <summary>
    ''' English unit text for degrees.
    ''' </summary>
    Public uCDgree_E As String = "cent."
    ''' <summary>
    ''' Divide by 10, as a percent: 125 reads as 12.5%.
    ''' </summary>
    Public uPunch_ As String = "(/10)%"
    ''' <summary>
    ''' Three-dimensional Integer array, Nothing until created with its bounds.
    ''' </summary>
    Public PointData(,,) As Integer
    ''' <summary>
    ''' Same type as PointData. It is a separate array only if created on its own.
    ''' </summary>
    Public OrgPointData(,,) As Integer
    ''' <summary>
    ''' Integer array, Nothing until created.
    ''' </summary>
    Public PointModifyFlag() As Integer
    ''' <summary>
    ''' Two-dimensional Integer array, Nothing until created.
    ''' </summary>
    Public CsrTbl(,) As Integer
    ''' <summary>
    ''' Private, False until set.
    ''' </summary>
    Private PDtValidatedIgnor As Boolean
    ''' <summary>
    ''' Private, False until set.
    ''' </summary>
    Private iniDisp As Boolean
    ''' <summary>
    ''' False until set.
    ''' </summary>
    Public OPEN_SQ As Boolean
    ''' <summary>
    ''' False until set.
    ''' </summary>
    Public ID_SCAN As Boolean
    ''' <summary>
    ''' A Char starts as ChrW(0), not a space, until assigned.
    ''' </summary>
    Public SEPERATOR As Char
    ''' <summary>
    ''' Integer ID, 0 until set.
    ''' </summary>
    Public MonitorID As Integer
    ''' <summary>
    ''' Integer, 0 until set.
    ''' </summary>
    Public PaddingTime As Integer
    ''' <summary>
    ''' Integer ID, 0 until set.
    ''' </summary>
    Public EditID As Integer
    ''' <summary>
    ''' Integer array, Nothing until created.
    ''' </summary>
    Public ExistID() As Integer
    ''' <summary>
    ''' Integer array, Nothing until created.
    ''' </summary>
    Public ConnectedID() As Integer
    ''' <summary>
    ''' ULong is 64-bit unsigned, so it cannot hold negative values.
    ''' </summary>
    Public FVerTbl() As ULong
    ''' <summary>
    ''' Integer tables in this group are Nothing until created.
    ''' </summary>
    Public NPosTbl() As Integer
    ''' <summary>
    ''' Nothing until created.
    ''' </summary>
    Public NSpdTbl() As Integer
    ''' <summary>
    ''' Nothing until created.
    ''' </summary>
    Public TPosTbl() As Integer
    ''' <summary>
    ''' Nothing until created.
    ''' </summary>
    Public TSpdTbl() As Integer
    ''' <summary>
    ''' Nothing until created.
    ''' </summary>
    Public MTStTbl() As Integer
    ''' <summary>
    ''' Nothing until created.
    ''' </summary>
    Public ExSNTbl() As Integer
    ''' <summary>
    ''' Nothing until created.
    ''' </summary>
    Public ExSLTbl() As Integer
    ''' <summary>
    ''' Nothing until created.
    ''' </summary>
    Public ExPTTbl() As Integer
    ''' <summary>
    ''' Nothing until created.
    ''' </summary>
    Public CtrlTbl() As Integer
    ''' <summary>
    ''' Nothing until created.
    ''' </summary>
    Public TmprTbl() As Integer
    ''' <summary>
    ''' Nothing until created.
    ''' </summary>
    Public OCurTbl() As Integer
    ''' <summary>
    ''' Nothing until created.
    ''' </summary>
    Public PVolTbl() As Integer
    ''' <summary>
    ''' Nothing until created.
    ''' </summary>
    Public DIOdTbl() As Integer
    ''' <summary>
    ''' Two-dimensional, so each read needs two indices.
    ''' </summary>
    Public ADdtTbl(,) As Integer
    ''' <summary>
    ''' Nothing until created.
    ''' </summary>
    Public SpdTbl() As Integer
    ''' <summary>
    ''' Nothing until created.
    ''' </summary>
    Public MCurTbl() As Integer
    ''' <summary>
    ''' Nothing until created.
    ''' </summary>
    Public DiffTbl() As Integer
    ''' <summary>
    ''' UInteger is 32-bit unsigned, holding 0 to 4294967295.
    ''' </summary>
    Public ExIOTbl() As UInteger
    ''' <summary>
    ''' Integer flag array, Nothing until created.
    ''' </summary>
    Public ReadConfigFlag() As Integer
    ''' <summary>
    ''' Nothing until created.
    ''' </summary>
    Public ReadFixedConfigFlag() As Integer
    ''' <summary>
    ''' Nothing until created.
    ''' </summary>
    Public ReadBasicConfigFlag() As Integer
    ''' <summary>
    ''' Nothing until created.
    ''' </summary>
    Public ReadMotorConfigFlag() As Integer
    ''' <summary>
    ''' Nothing until created.
    ''' </summary>
    Public MtrCnfReboot() As Integer
    ''' <summary>
    ''' Three-dimensional Integer array.
    ''' </summary>
    Public RenewRebootItem(,,) As Integer
    ''' <summary>
    ''' Label array, Nothing until created.
    ''' </summary>
    Public lbldgio() As System.Windows.Forms.Label
    ''' <summary>
    ''' False until set.
    ''' </summary>
    Public MotionDispFlag As Boolean
    ''' <summary>
    ''' False until set.
    ''' </summary>
    Public MonitorStop As Boolean
    ''' <summary>
    ''' Integer, 0 until set.
    ''' </summary>
    Public MonitorCount As Integer
    ''' <summary>
    ''' False until set.
    ''' </summary>
    Public TrPosUpdStop As Boolean
    ''' <summary>
    ''' Integer, 0 until set.
    ''' </summary>
    Public SelScript As Integer
    ''' <summary>
    ''' Private Integer, paired with LastExSel.
    ''' </summary>
    Private ExSel As Integer
    ''' <summary>
    ''' Private. It keeps the previous value of ExSel.
    ''' </summary>
    Private LastExSel As Integer
    ''' <summary>
    ''' DateTime array. Each element starts at DateTime.MinValue once the array is created.
    ''' </summary>
    Public MTStDtTbl() As DateTime
    ''' <summary>
    ''' Nothing until created.
    ''' </summary>
    Public FixedConfigModifyFlag() As Integer
    ''' <summary>
    ''' Nothing until created.
    ''' </summary>
    Public BasicConfigModifyFlag() As Integer
    ''' <summary>
    ''' Nothing until created.
    ''' </summary>
    Public MotorConfigModifyFlag() As Integer
    ''' <summary>
    ''' False until set.
    ''' </summary>
    Public InputOn As Boolean
    ''' <summary>
    ''' Integer, 0 until set.
    ''' </summary>
    Public InputStepNo As Integer
    ''' <summary>
    ''' Three-dimensional String array. Its elements are Nothing, not empty strings, until assigned.
    ''' </summary>
    Public StepProgramData(,,) As String
    ''' <summary>
    ''' Two-dimensional Integer array.
    ''' </summary>
    Public StepModifyFlag(,) As Integer
    ''' <summary>
    ''' False until set.
    ''' </summary>
    Public ScrptReadFlag As Boolean
    ''' <summary>
    ''' Label array, Nothing until created.
    ''' </summary>
    Public lblADData() As System.Windows.Forms.Label
    ''' <summary>
    ''' Button array, Nothing until created.
    ''' </summary>
    Public btnScript() As System.Windows.Forms.Button
    ''' <summary>
    ''' Jagged array: each inner array is Nothing until it is created on its own. Rows can therefore
    ''' differ in length, and a row must exist before its elements are read.
    ''' </summary>
    Public StepLabel()() As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Panel array, Nothing until created.
    ''' </summary>
    Public StepPanel() As System.Windows.Forms.Panel
    ''' <summary>
    ''' Integer, 0 until set.
    ''' </summary>
    Public gStepNo As Integer
    ''' <summary>
    ''' Private TextBox array, Nothing until created.
    ''' </summary>
    Private LineLabel() As System.Windows.Forms.TextBox
    ''' <summary>
    ''' String array, paired with EdtLine and EdtCnt.
    ''' </summary>
    Public EdtStr() As String
    ''' <summary>
    ''' Integer array beside EdtStr.
    ''' </summary>
    Public EdtLine() As Integer
    ''' <summary>
    ''' Integer count beside EdtStr and EdtLine.
    ''' </summary>
    Public EdtCnt As Integer
    ''' <summary>
    ''' Integer array paired with WrnCnt.
    ''' </summary>
    Public WrnLine() As Integer
    ''' <summary>
    ''' Count beside WrnLine.
    ''' </summary>
    Public WrnCnt As Integer
    ''' <summary>
    ''' String array, Nothing until created.
    ''' </summary>
    Public vLDt() As String
    ''' <summary>
    ''' Read by the uPLen__ initializer above.
    ''' </summary>
    Public Const PULSE_UNIT_STR As String = "Pulse"
    ''' <summary>
    ''' A factor of 1, so multiplying by it leaves a value unchanged.
    ''' </summary>
    Public Const UNIT_PULSE As Integer = 1
    ''' <summary>
    ''' Also 1, so it leaves values unchanged.
    ''' </summary>
    Public Const PUPSE_RATE As Integer = 1
    ''' <summary>
    ''' Array of DIST_UNIT_CONVERT, a type not declared in this class. Nothing until created.
    ''' </summary>
    Public DUnitTable() As DIST_UNIT_CONVERT
    ''' <summary>
    ''' Upper bound of a pair with MIN_SCROLL_TIME. The two values differ by 440.
    ''' </summary>
    Public Const MAX_SCROLL_TIME As Integer = 500
    ''' <summary>
    ''' Lower bound of the pair.
    ''' </summary>
    Public Const MIN_SCROLL_TIME As Integer = 60
    ''' <summary>
    ''' Integer, 0 until set.
    ''' </summary>
    Public ScrollCounter As Integer
    ''' <summary>
    ''' Integer, 0 until set.
    ''' </summary>
    Public ScrollCtrlFlag As Integer
    ''' <summary>
    ''' False until set.
    ''' </summary>
    Public ls_Flag As Boolean
    ''' <summary>
    ''' Start and end pair for the selection.
    ''' </summary>
    Public Sel_StartLine As Integer
    ''' <summary>
    ''' End of the selection pair.
    ''' </summary>
    Public Sel_EndLine As Integer
    ''' <summary>
    ''' Start and end pair for the copy range, with Cpy_Count below.
    ''' </summary>
    Public Cpy_StartLine As Integer
    ''' <summary>
    ''' End of the copy range.
    ''' </summary>
    Public Cpy_EndLine As Integer
    ''' <summary>
    ''' Count kept beside the copy range.
    ''' </summary>
    Public Cpy_Count As Integer
    ''' <summary>
    ''' Integer, 0 until set.
    ''' </summary>
    Public ls_Start As Integer
    ''' <summary>
    ''' Integer, 0 until set.
    ''' </summary>
    Public ls_CurBase As Integer
    ''' <summary>
    ''' Integer, paired with last_ls_Current.
    ''' </summary>
    Public ls_Current As Integer
    ''' <summary>
    ''' Keeps the earlier ls_Current.
    ''' </summary>
    Public last_ls_Current As Integer
    ''' <summary>
    ''' Jagged, like StepLabel: every row needs its own New before use, and reading an element of a
    ''' missing row throws NullReferenceException.
    ''' </summary>
    Public ls_Table()() As Integer
    ''' <summary>
    ''' Background colors, Color.Empty until set.
    ''' </summary>
    Public BK_NORMAL_COLOR As System.Drawing.Color
    ''' <summary>
    ''' Paired with BK_NORMAL_COLOR.
    ''' </summary>
    Public BK_SELECT_COLOR As System.Drawing.Color
    ''' <summary>
    ''' Text colors, Color.Empty until set.
    ''' </summary>
    Public TX_NORMAL_COLOR As System.Drawing.Color
    ''' <summary>
    ''' Paired with TX_NORMAL_COLOR.
    ''' </summary>
    Public TX_UPDATE_COLOR As System.Drawing.Color
    ''' <summary>
    ''' Integer, 0 until set.
    ''' </summary>
    Public STEP_PITCH As Integer
    ''' <summary>
    ''' Integer, paired with STEP_AR_DN.
    ''' </summary>
    Public STEP_AR_UP As Integer
    ''' <summary>
    ''' Integer, paired with STEP_AR_UP.
    ''' </summary>
    Public STEP_AR_DN As Integer
    ''' <summary>
    ''' Integer, 0 until set.
    ''' </summary>
    Public EXPAND_SCROLL_AREA_LINE As Integer
    ''' <summary>
    ''' 20 entries; an array made with this size would have indices 0 to 19.
    ''' </summary>
    Public Const UNDO_SIZE As Integer = 20
    ''' <summary>
    ''' Integer, 0 until set.
    ''' </summary>
    Public UndoID As Integer
    ''' <summary>
    ''' Integer, 0 until set.
    ''' </summary>
    Public UndoScrpt As Integer
    ''' <summary>
    ''' Integer, 0 until set.
    ''' </summary>
    Public UndoStart As Integer
    ''' <summary>
    ''' Integer, 0 until set.
    ''' </summary>
    Public UndoDisp As Integer
    ''' <summary>
    ''' Integer, 0 until set.
    ''' </summary>
    Public UndoSet As Integer
    ''' <summary>
    ''' Integer, 0 until set.
    ''' </summary>
    Public UndoCount As Integer
    ''' <summary>
    ''' Two-dimensional String array. Its elements are Nothing until set.
    ''' </summary>
    Public SPDUndo(,) As String
    ''' <summary>
    ''' Integer array, Nothing until created.
    ''' </summary>
    Public gSTUndo() As Integer
    ''' <summary>
    ''' A String array on the form. It is not the Windows clipboard.
    ''' </summary>
    Public ClipBoard() As String
    ''' <summary>
    ''' False until set.
    ''' </summary>
    Public WVerifySel As Boolean
    ''' <summary>
    ''' DialogResult starts at None, which is 0, until a dialog result is stored.
    ''' </summary>
    Public WVerifyKey As System.Windows.Forms.DialogResult
    ''' <summary>
    ''' False until set.
    ''' </summary>
    Public WVerifyFlag As Boolean
    ''' <summary>
    ''' Integer count, 0 until set.
    ''' </summary>
    Public WVerifyErCount As Integer
    ''' <summary>
    ''' False until set.
    ''' </summary>
    Public RespFlag As Boolean
    ''' <summary>
    ''' Same layout as WVerifySel, kept as a separate set.
    ''' </summary>
    Public PWVerifySel As Boolean
    ''' <summary>
    ''' Starts at DialogResult.None.
    ''' </summary>
    Public PWVerifyKey As System.Windows.Forms.DialogResult
    ''' <summary>
    ''' False until set.
    ''' </summary>
    Public PWVerifyFlag As Boolean
    ''' <summary>
    ''' String, Nothing until set.
    ''' </summary>
    Public IDToolTipSave As String
    ''' <summary>
    ''' Two-dimensional Color array. Its elements are Color.Empty once the array is created.
    ''' </summary>
    Public colorIDLabelBc(,) As System.Drawing.Color

    ''' <summary>
    ''' Container for designer-made components such as the timers and the tooltip. Disposing the
    ''' container disposes everything added to it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets handler methods marked Handles bind to it and rebind when the field is
    ''' reassigned.
    ''' </summary>
    Friend WithEvents pnlExcPnt As System.Windows.Forms.Panel
    ''' <summary>
    ''' Designer control. Handlers attach through WithEvents.
    ''' </summary>
    Friend WithEvents lblExecPntNo As System.Windows.Forms.Label
    ''' <summary>
    ''' Designer control.
    ''' </summary>
    Friend WithEvents lblExcPnt As System.Windows.Forms.Label
    ''' <summary>
    ''' Designer check box.
    ''' </summary>
    Friend WithEvents cbxReadRepeat As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Control type from the imported NumericUpDownNoHw library.
    ''' </summary>
    Friend WithEvents nudReadRpeatCount As Global.NumericUpDownNoHw.NumericUpdownNoHw
    ''' <summary>
    ''' Designer text box.
    ''' </summary>
    Friend WithEvents tbxRedRepeatCount As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Same control type as nudReadRpeatCount.
    ''' </summary>
    Friend WithEvents nudJOGSpeed2 As Global.NumericUpDownNoHw.NumericUpdownNoHw
    ''' <summary>
    ''' Designer label.
    ''' </summary>
    Friend WithEvents lblJOGSpeedUnit2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Radio buttons in the same container act as a group, so checking one clears the others.
    ''' </summary>
    Friend WithEvents rbtSpeed2 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Designer label.
    ''' </summary>
    Friend WithEvents lblJOGSpeed2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Grouped with rbtSpeed2 when both sit in the same container.
    ''' </summary>
    Friend WithEvents rbtSpeed1 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Designer label.
    ''' </summary>
    Friend WithEvents lblTargetUnit As System.Windows.Forms.Label
    ''' <summary>
    ''' Designer label.
    ''' </summary>
    Friend WithEvents lblTarget As System.Windows.Forms.Label
    ''' <summary>
    ''' Designer panel.
    ''' </summary>
    Friend WithEvents pnlTarget As System.Windows.Forms.Panel
    ''' <summary>
    ''' Designer label.
    ''' </summary>
    Friend WithEvents lblTargetData As System.Windows.Forms.Label
    ''' <summary>
    ''' Designer label.
    ''' </summary>
    Friend WithEvents lblSuspend As System.Windows.Forms.Label
    ''' <summary>
    ''' Designer label.
    ''' </summary>
    Friend WithEvents lblResume As System.Windows.Forms.Label
    ''' <summary>
    ''' Designer label.
    ''' </summary>
    Friend WithEvents lblReceiveInterruptLapes As System.Windows.Forms.Label
    ''' <summary>
    ''' Designer label.
    ''' </summary>
    Friend WithEvents lblReceiveCount As System.Windows.Forms.Label
    ''' <summary>
    ''' Designer label.
    ''' </summary>
    Friend WithEvents lbltmMonitLapse As System.Windows.Forms.Label
    ''' <summary>
    ''' Ticks on the UI thread like tmMonit. Work done here competes with tmMonit's handler, and the
    ''' two handlers never run in parallel.
    ''' </summary>
    Friend WithEvents tmForcedOutage As System.Windows.Forms.Timer

#Region " デリゲート "

    ''' <summary>
    ''' Signature with the receiving ID first and the data second. An instance passed to
    ''' Control.Invoke or BeginInvoke runs on the UI thread, which is the only thread allowed to
    ''' touch the form's controls.
    ''' </summary>
    Private Delegate Sub RtcTmpEchoBackReceiveFx(ByVal RcvID As Integer, ByVal RcvData As Integer)

#End Region


End Class
