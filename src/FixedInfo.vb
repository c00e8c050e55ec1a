' A Windows Forms dialog for viewing and editing fixed parameters, split across partial classes.
' Its constructor builds the controls, and its Dispose override releases them. It keeps two
' Boolean display flags and a public display ID. It holds paired Japanese and English text tables
' in the same order, so one index picks the matching entry in either language.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FixedInfo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run before any control field is touched, or those WithEvents fields
    ''' are still Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' The container is only disposed when disposing is True and it was actually created.
            ' It stays Nothing when no designer component needs it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these controls. Assigning a new control to a field
    ''' moves its handlers to that control.
    ''' </summary>
    Friend WithEvents OpenOToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SaveSToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents ExitXToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents lblMotorPeek As Label
    Friend WithEvents lblMaxADRate As Label
    Friend WithEvents pnlMaxADRate As Panel
    Friend WithEvents lblMaxADRateData As Label
    Friend WithEvents btnRead As Button
    Friend WithEvents gbxFixedParam As GroupBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents nudInstantCurData As NumericUpDownNoHw.NumericUpdownNoHw
    Friend WithEvents nudMaxADRateData As NumericUpDownNoHw.NumericUpdownNoHw
    Friend WithEvents nudInstantTimeData As NumericUpDownNoHw.NumericUpdownNoHw
    Friend WithEvents nudPulseData As NumericUpDownNoHw.NumericUpdownNoHw
    Friend WithEvents nudMotorVoaltageData As NumericUpDownNoHw.NumericUpdownNoHw
    Friend WithEvents nudMotorTypeData As NumericUpDownNoHw.NumericUpdownNoHw
    Friend WithEvents nudMotorMaxCurData As NumericUpDownNoHw.NumericUpdownNoHw
    Friend WithEvents nudMaxRevData As NumericUpDownNoHw.NumericUpdownNoHw
    Friend WithEvents nudMaxCurData As NumericUpDownNoHw.NumericUpdownNoHw
    Friend WithEvents nudID As NumericUpDownNoHw.NumericUpdownNoHw
    Friend WithEvents lblODCurrent As Label
    Friend WithEvents lblMMaxCurrent As Label
    Friend WithEvents lblDMaxCurrent As Label
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnOK As Button

    '------------------------------------------------------------------------------------------------------------
    '変数定義
    '------------------------------------------------------------------------------------------------------------
    Dim DispBusy As Boolean = False             '表示処理中判定用
    ''' <summary>
    ''' At class level, Dim declares a private field, so this flag and DispBusy are visible only
    ''' inside the form.
    ''' </summary>
    Dim DispInitFlag As Boolean = False         '表示初期化判定用

    ''' <summary>
    ''' Being public, it can be set from outside the form. It is 0 until assigned.
    ''' </summary>
    Public DispId As Integer                    'データ受信時画面表示識別情報
    '日本語設定
    Public FixedConfigItems_J() As String = {"型番",
                                             "シリアル",
                                             "ファームバージョン",
                                             "適応エディタバージョン",
                                             "適応モータ",
                                             "モータ制御種別",
                                             "モータ電流",
                                             "モータ瞬時",
                                             "モータエンコーダ設定"}                               '固定コンフィグ項目名(日本語)
    '英語設定
    Public FixedConfigItems_E() As String = {"Model No.",
                                             "Serial",
                                             "Firmware Version",
                                             "Conformed Editor Version",
                                             "Support Motor",
                                             "Motor Control Type",
                                             "Motor Current",
                                             "Motor Peak Current",
                                             "Motor Endoder"}                                         '固定コンフィグ項目名(英語)
    ''' <summary>
    ''' Index 0 means no mode is set. Indexes 1 to 4 carry a two-digit prefix equal to their index;
    ''' for example, index 3 is "03:". The table ends with an empty entry, for six in all.
    ''' </summary>
    Public Motor_J() As String = {"未設定",
                                  "01:ステッパモード",
                                  "02:マイクロステッパモード",
                                  "03:ブラシレスモード",
                                  "04:ＤＣモータモード",
                                  ""}                                                       'モーター制御用のコンボボックス内部の表示データ(日本語)
    ''' <summary>
    ''' This follows Motor_J position for position, so a mode index gives the same mode in either
    ''' language.
    ''' </summary>
    Public Motor_E() As String = {"Nothing",
                                  "01:STEPPER Mode",
                                  "02:MICROSTEP Mode",
                                  "03:BRUSHLESS Mode",
                                  "04:DC MOTOR Mode",
                                  ""}                                                       'モーター制御用のコンボボックス内部の表示データ(英語)
    ''' <summary>
    ''' Unlike the motor table, the prefix here starts at 00 on index 0, so each index equals its
    ''' code. There are four entries, the last one empty.
    ''' </summary>
    Public Feadback_J() As String = {"00:なし",
                               "01:エンコーダ",
                               "02:ポテンショメータ",
                               ""}                                                         'モーター制御用のコンボボックス内部の表示データ(日本語)
    ''' <summary>
    ''' Same order as Feadback_J, so either table can be read with one index.
    ''' </summary>
    Public Feadback_E() As String = {"00:Nothing",
                               "01:Encoder",
                               "02:Potentiometer",
                               ""}                                                         'モーター制御用のコンボボックス内部の表示データ(英語)
    ''' <summary>
    ''' Index 0 is the disconnected text and index 1 the connected text.
    ''' </summary>
    Dim Connect_J() As String = {"未接続",
                                 "接続中"}                                                      '接続状態データ(日本語)
    ''' <summary>
    ''' This pairs with Connect_J by index and is private to the form, like Connect_J.
    ''' </summary>
    Dim Connect_E() As String = {"Disconnected",
                                 "Connected"}                                                   '接続状態データ(英語)
End Class
