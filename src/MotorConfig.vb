' Backs a motor configuration form by holding the text it displays: parallel Japanese and English
' item-name tables, unit suffix strings, fixed choice lists for pulse division and direction, and
' two-dimensional label and tooltip tables for current parameters. It also keeps per-form state
' such as the selected ID, mode values, busy and initialization flags, and layout widths.
' Construction runs the designer's InitializeComponent, and Dispose releases the designer's
' component container before the base form.
Imports QuateNex.Common

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MotorConfig
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is checked for Nothing before it is disposed, and disposing is False
            ' on the finalizer path, where managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This call sits in Finally so the base form is still disposed if releasing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' VB array bounds are inclusive, so this holds fourteen SetUp entries, indexed 0 through 13.
    ''' </summary>
    Dim Param(13) As SetUp
    Dim DispBusy As Boolean = False
    Dim FormInit As Boolean = False
    Const LockStates As Integer = 1

    ''' <summary>
    ''' Both name tables hold 19 entries in the same order, so one index picks the matching Japanese
    ''' or English text.
    ''' </summary>
    Public MotorConfigItems_J() As String = {
        "ファームウェアバージョン",
        "エディタバージョン",
        "モータ最大電流",
        "モータ最大速度",
        "電流係数",
        "インポジション",
        "加減速レート",
        "初期起動速度",
        "ゲイン",
        "比例(P)ゲイン",
        "積分(I)ゲイン",
        "微分(D)ゲイン",
        "パンチ",
        "連続補正",
        "ソフトウェアリミット（＋方向）",
        "ソフトウェアリミット（－方向）",
        "モータ回転エンコーダ分割数",
        "モータエラー",
        "リミット"
        }
    Public MotorConfigItems_E() As String = {
        "Firmware Version",
        "Editor Version",
        "Motor Maximum Current",
        "Motor Maximum Speed",
        "Current Coefficieant",
        "Inposition",
        "Acceleration/Deceleration",
        "Initial Start Speed",
        "Gain",
        "Proportional Gain",
        "Integral Gain",
        "Differential Gain",
        "Punch",
        "Continuous Correct",
        "Software Limit (Plus)",
        "Software Limit (Minus)",
        "Motor Rotate Encoder Dividing Number",
        "Motor Error",
        "Limit"
        }
    Public OldItemsName() As ItemsTable
    ''' <summary>
    ''' The divider choices are powers of two from 1 to 16, stored as strings.
    ''' </summary>
    Public PulseDivideItems() As String = {"1", "2", "4", "8", "16"}
    Public MotorDirectionItems() As String = {"CW", "CCW"}

    Private Const ST_ACCELERATION_UNIT As String = "(×10)pps/s"
    Private Const DC_ACCELERATION_UNIT As String = "(1/100)%/ms"
    Private Const BL3_ACCELERATION_UNT As String = "(×10)pps/s"
    Private Const SEED2_PGAIN_UNIT As String = "(1/1000)"
    Private Const SEED3_PGAIN_UNIT As String = "        "
    Public SEED3_TL_BL_GAIN_J As String = "ゲイン"
    Public SEED3_TL_BL_GAIN_E As String = "Gain"
    Public SEED3_TL_BL_PGAIN As String = "P"
    Public SEED3_TL_BL_IGAIN As String = "I"
    Public SEED3_TL_BL_DGAIN As String = "D"
    Public SEED3_TL_BL_SWTHR_J As String = "制御切り替え"
    Public SEED3_TL_BL_SWTHR_E As String = "Switch Control"
    Public SEED3_TL_BL_SWTUN As String = "%"
    Public SEED3_TL_ST_CURPR_J As String = "電流パラメータ"
    Public SEED3_TL_ST_CURPR_E As String = "Current Parameter"

    Dim btnDefaultColor As Color
    Dim SelectedID As Integer
    Dim CtlrMD As Integer
    Dim EncMD As Integer
    ''' <summary>
    ''' Unlike LockStates, these widths and this spacing are ordinary fields rather than constants,
    ''' so they can be reassigned at run time.
    ''' </summary>
    Dim NUD8_WIDTH As Integer = 49
    Dim NUD16_WIDTH As Integer = 95
    Dim UNIT_LOCATE_SPACE As Integer = 8

    ''' <summary>
    ''' Each label table is two rows by four columns, and empty strings fill the second-row slots
    ''' that have no label.
    ''' </summary>
    Public CurrentParamLabel_J(,) As String = {
        {"逆起係数Ａ", "逆起係数Ｂ", "逆起変化速度", "ＯＣ"},
        {"電流増加率", "電流減少率", "", ""}
        }
    Public CurrentParamLabel_E(,) As String = {
        {"Counter EMF Coef A", "Coef B", "Differential Speed", "OC(Over Current)"},
        {"Cur. Incremental Ratio", "Cur. Decremental Ratio", "", ""}
        }
    ''' <summary>
    ''' The tooltip tables have a third row, so they are three by four while the label tables are
    ''' two by four.
    ''' </summary>
    Public CurrentParamToolTip_J(,) As String = {
        {"逆起係数Ａを設定します。", "逆起係数Ｂを設定します。", "逆起変化速度を設定します。", "ＯＣ（オーバー・カレント）を設定します。"},
        {"電流増加率を設定します。", "電流増加率を設定します。", "", ""},
        {"I（微分）ゲインを設定します。", "D（積分）ゲインを設定します。", "", ""}
        }
    Public CurrentParamToolTip_E(,) As String = {
        {"Setup Counter Electromotive Coefficient A.", "Setup Counter Electromotive Coefficient B.", "Setup Counter Electromotive Differential Speed", "Setup Over Current"},
        {"Setup Current Incremental Ratio.", "Setup Current Decremental Ratio.", "", ""},
        {"Setup Integral Gain", "Setup Differential Gain", "", ""}
        }

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
