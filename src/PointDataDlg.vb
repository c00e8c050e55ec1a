' Declares the designer-generated part of a Windows Forms dialog that keeps parallel arrays of
' buttons, labels, panels, numeric inputs, grids and timers, fourteen slots each (indices 0 to
' 13), so one index picks out the same slot across every array. A two-column string table holds
' Japanese text in column 0 and English in column 1. A fifteen-entry table is sized from the fixed
' number of grid lines shown. The constructor builds the designer controls, and the Dispose
' override releases the component container before the base form is disposed.
Imports System.Threading
Imports CommonModule.CommonConst

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PointDataDlg
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Public ContinuousPointGo As Boolean = False
    Public SelectedID As Integer
    ''' <summary>
    ''' A VB upper bound of 13 gives indices 0 to 13, so this is a 14 by 2 table: one row per slot
    ''' with two columns each.
    ''' </summary>
    Public CsrTbl(13, 1) As Integer
    Private iniDisp As Boolean = False
    Private PDtValidatedIgnor As Boolean = False
    Public BtnEndFlag As Boolean = False
    Public PointRangeStart As Integer
    Public PointRangeEnd As Integer
    Public PointOffset As Integer
    ''' <summary>
    ''' An upper bound of 2 yields three elements, one for each of the three names in the trailing
    ''' note.
    ''' </summary>
    Public CurDGVSel(2) As Integer   'X, Y, CornerRowCol
    Public tmContPGO(13) As System.Windows.Forms.Timer
    Private SPoint_no As Integer
    Private EPoint_no As Integer

    Public BTN_POINT_END_ENABLE_COLOR As Color = Color.PaleGreen
    ''' <summary>
    ''' RGB 232,255,232 is a lighter tint than PaleGreen (152,251,152), so the disabled shade keeps
    ''' the same hue.
    ''' </summary>
    Public BTN_POINT_END_DISABLE_COLOR As Color = Color.FromArgb(232, 255, 232)

    Private MeSizeW As Integer
    Private MeSizeH As Integer
    Private FrmMinState As Boolean = False

    Private COLUMN_DISTANCE As Integer = 200

    ''' <summary>
    ''' Each control array here starts with 14 Nothing entries, because declaring an array creates
    ''' no controls; every index must be assigned before it is used.
    ''' </summary>
    Public btnRd(13) As System.Windows.Forms.Button
    Public btnWr(13) As System.Windows.Forms.Button
    Public gbxJOG(13) As System.Windows.Forms.GroupBox
    Public lblPosTtl(13) As Label
    Public pnlNPt(13) As Panel

    Public lblNPt(13) As Label
    Public btnPDReset(13) As Button
    Public lblTPosTtl(13) As Label
    Public nudTPt(13) As NumericUpDownNoHw.NumericUpdownNoHw
    Public btnPDGo(13) As Button
    Public btnJogM(13) As Button
    Public btnJogP(13) As Button
    Public rbtPDSelSpeed1(13) As RadioButton
    Public rbtPDSelSpeed2(13) As RadioButton
    Public nudPDJOGSpeed1(13) As NumericUpDownNoHw.NumericUpdownNoHw
    Public nudPDJOGSpeed2(13) As NumericUpDownNoHw.NumericUpdownNoHw
    Public lblPDJOGSpeedUnit1(13) As Label
    Public lblPDJOGSpeedUnit2(13) As Label
    Public nudPDJOGStep(13) As NumericUpDownNoHw.NumericUpdownNoHw
    Public lblPDJOGStepUnit(13) As Label
    Public lblPDScript(13) As System.Windows.Forms.Label
    ''' <summary>
    ''' Two-dimensional, with 14 slots of 8 buttons each, addressed as (0 to 13, 0 to 7).
    ''' </summary>
    Public btnPDScript(13, 7) As System.Windows.Forms.Button
    Public pnlID(13) As System.Windows.Forms.Panel
    Public lblID(13) As System.Windows.Forms.Label

    Public pnlIDLED(13) As System.Windows.Forms.Panel
    Public cbxMaster(13) As System.Windows.Forms.CheckBox
    Public lblMasterSel(13) As System.Windows.Forms.Label

    Public pnlSelID(13) As System.Windows.Forms.Panel
    Public lblSelID(13) As System.Windows.Forms.Label
    Public SelIDf(13) As Integer
    Public pnlBackColor As Color

    Public dgvPData(13) As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Typed Object, so the False initializer is stored as a boxed Boolean rather than in a plain
    ''' Boolean field.
    ''' </summary>
    Public AllPdtScrollBusy As Object = False
    Public IndicateTopLine(13) As Integer
    Public ShiftKyDown As Boolean = False

    ''' <summary>
    ''' Sets the size of PointGoTbl: with 15 lines, that table gets indices 0 to 14.
    ''' </summary>
    Public Const DGV_DISP_LINES As Integer = 15

#Region "言語テーブル"
    Public pnlPData(13) As Panel

    Public pnlPDBackColor As Color

    ''' <summary>
    ''' Row r holds the Japanese text at (r, 0) and the English text at (r, 1). The 39 rows carry no
    ''' key and can only be reached by index, so inserting or reordering a row shifts every later
    ''' index.
    ''' </summary>
    Public PD_STR(,) As Object = {
            {"読み取り", "Read"},
            {" のSEEDからセルにポイント・データを読み取ります。", "Read Point Data to CELL."},
            {"書き込み", "Write"},
           {" のSEEDにセルのポイント・データを書き込みます。", "Write Point Data from CELL."},
           {"マニュアル操作", "Manual Operation"},
           {"11", "11"},
           {"位置", "Pos."},
           {"現在位置を示します。", "Indicate Current Position."},
            {"RST", "RST"},
            {"SEEDの位置情報をリセットします。", "Reset Position of Device."},
            {"移動先", "Dst."},
            {"GOボタンで動作する移動先位置を設定します。", "Set the Destination Position to move by [GO] Button."},
            {"ABS GO", "ABS GO"},
            {"移動先位置まで動作します。", "Move to the Destination Position."},
            {"－", "-"},
            {"マイナス方向に軸を送ります。", "Feed to Minus directioin."},
            {"＋", "+"},
            {"プラス方向に軸を送ります。", "Feed to Plus direction."},
            {"11", "11"},
            {"インチングで動作する距離をパルス単位で入力します。", "Input Inching Distance as pulse."},
            {"Pulse", "Pulse"},
            {"送り速度を選択します。", "Select Inching Speed."},
            {"送り速度をpps単位で入力します。", "Input Inching Speed as pps."},
            {"(x10)pps", "(x10)pps"},
            {"サーボモータでは現在位置、ステッピングモータでは目標位置を、カーソル位置に取り込みます。", "Set Position to Cursor CELL from Stepper Target Position or Sarvo Motor Current Position."},
            {"ｽｸﾘﾌﾟﾄ", "Script"},
            {"プログラム番号 ", "Program No."},
            {" のスクリプトを実行します。", "Execute Script"},
            {"ID ", "ID"},
            {"V", "V"},
            {"この軸IDのSEEDファームウェアバージョンを示します。", "Indicate Firmware Version."},
            {"マスター時間", "Master Time"},
            {"チェックすると、この軸の時間データを、他の全ての軸にコピーします。", "By Check, Copy from the Time data of this axis to All other axis."},
            {"colNo", "colNo"},
            {"No.", "No."},
            {"colPs", "colPs"},
            {"位置", "Pos."},
            {"colTm", "colTm"},
            {"時間", "Time"}
    }


    ''' <summary>
    ''' One entry per displayed grid line; the upper bound DGV_DISP_LINES - 1 = 14 gives exactly 15
    ''' elements.
    ''' </summary>
    Public PointGoTbl(DGV_DISP_LINES - 1) As Integer

#End Region

    ''' <summary>
    ''' InitializeComponent must run first, so that the designer-created controls exist before any
    ''' member uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure MyBase.Dispose still runs even if releasing the components throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone; a form without designer components has components set to Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
