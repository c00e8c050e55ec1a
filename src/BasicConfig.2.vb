' Declares the data side of a Windows Forms configuration dialog: bilingual label tables, busy and
' initialisation flags, and empty control-array slots, plus the constructor and disposal. Most
' tables come in _J and _E pairs that have the same length and order, so one index picks the
' matching Japanese or English text. Many entries begin with a two-digit code, then a colon and a
' label. Field initialisers run before the constructor body, so every table is filled before
' InitializeComponent builds the controls.
Option Explicit On

Partial Public Class BasicConfig
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。

    Private Fnc As New Fnc()

    ''' <summary>
    ''' Starts False; nothing in this class changes it, so any logic that checks it sees False until
    ''' another member of the form sets it.
    ''' </summary>
    Private DispBusy As Boolean = False

    ''' <summary>
    ''' Starts False at construction, like DataDispInit below; both stay False until another member
    ''' of the form sets them.
    ''' </summary>
    Private FormInit As Boolean = False
    Private DataDispInit As Boolean = False

    ''' <summary>
    ''' Japanese captions for the twelve configuration items, in the same order as
    ''' BasicConfigItems_E, so index i names the same item in both languages.
    ''' </summary>
    Public BasicConfigItems_J() As String = {
        "ファームウェアバージョン",
        "エディタバージョン",
        "ＩＤ",
        "レスポンス",
        "停止コマンド",
        "強制停止",
        "動作設定",
        "オーバートラベル",
        "エラー時動作",
        "標準I/O",
        "標準AD",
        "拡張IO"
    }

    ''' <summary>
    ''' English captions, twelve entries, aligned index by index with BasicConfigItems_J; adding an
    ''' item means adding it to both arrays at the same position.
    ''' </summary>
    Public BasicConfigItems_E() As String = {
        "Firmware Version",
        "Editor Version",
        "ID",
        "Response",
        "Outage Command",
        "Forced Outage",
        "Script Setting",
        "Over Travel",
        "Error Action",
        "Standard I/O",
        "Standard AD",
        "Extended I/O"
    }

    ''' <summary>
    ''' Channel list for MS with 36 entries: codes 00 to 03, then 10 to 2F in hex, with 04 to 0F
    ''' skipped. A list position is therefore not the channel code; for example index 4 is code 10
    ''' and index 35 is code 2F.
    ''' </summary>
    Public IoNoMS() As String =              {"00：I/O-0",
                                              "01：I/O-1",
                                              "02：I/O-2",
                                              "03：I/O-3",
                                              "10：I/O-10",
                                              "11：I/O-11",
                                              "12：I/O-12",
                                              "13：I/O-13",
                                              "14：I/O-14",
                                              "15：I/O-15",
                                              "16：I/O-16",
                                              "17：I/O-17",
                                              "18：I/O-18",
                                              "19：I/O-19",
                                              "1A：I/O-1A",
                                              "1B：I/O-1B",
                                              "1C：I/O-1C",
                                              "1D：I/O-1D",
                                              "1E：I/O-1E",
                                              "1F：I/O-1F",
                                              "20：I/O-20",
                                              "21：I/O-21",
                                              "22：I/O-22",
                                              "23：I/O-23",
                                              "24：I/O-24",
                                              "25：I/O-25",
                                              "26：I/O-26",
                                              "27：I/O-27",
                                              "28：I/O-28",
                                              "29：I/O-29",
                                              "2A：I/O-2A",
                                              "2B：I/O-2B",
                                              "2C：I/O-2C",
                                              "2D：I/O-2D",
                                              "2E：I/O-2E",
                                              "2F：I/O-2F"}

    ''' <summary>
    ''' Channel list for SEED3 with four entries, the same as the first four entries of IoNoMS, so
    ''' here list index and code match (index 2 is code 02).
    ''' </summary>
    Public IoNoSEED3() As String =  {"00：I/O-0",
                                     "01：I/O-1",
                                     "02：I/O-2",
                                     "03：I/O-3"}

    ''' <summary>
    ''' Declared without As, so this field is typed Object, unlike the other tables; it still holds
    ''' a two-entry String array.
    ''' </summary>
    Public IOHL = New String() {"00：Low", "01：High"}
    ''' <summary>
    ''' Japanese pin-mode names, six entries aligned with IOSet_E. Output comes in two variants
    ''' here, while BankIO_J has a single Output entry, so an index into this table is not an index
    ''' into BankIO_J.
    ''' </summary>
    Public IOSet_J() As String = {
                                  "標準入力",
                                  "プルアップ入力",
                                  "プルダウン入力",
                                  "出力(外部変更可)",
                                  "出力(外部変不可)",
                                  "アナログ入力"
                                 }

    ''' <summary>
    ''' English pin-mode names, aligned index by index with IOSet_J; Output(Accept Ext.com.) is
    ''' index 3 and Output(Refuse Ext.com.) is index 4, and Analog Input is index 5.
    ''' </summary>
    Public IOSet_E() As String = {
                                  "Standard",
                                  "Pull-up",
                                  "Pull-down",
                                  "Output(Accept Ext.com.)",
                                  "Output(Refuse Ext.com.)",
                                  "Analog Input"
                                 }

    ''' <summary>
    ''' Nine start-mode choices; index 0 means no automatic start and indexes 1 to 8 name scripts 1
    ''' to 8, so index and leading digit are equal.
    ''' </summary>
    Public ScrMd_J() As String = {
                                  "0：自動起動なし",
                                  "1：No.1 スクリプト起動",
                                  "2：No.2 スクリプト起動",
                                  "3：No.3 スクリプト起動",
                                  "4：No.4 スクリプト起動",
                                  "5：No.5 スクリプト起動",
                                  "6：No.6 スクリプト起動",
                                  "7：No.7 スクリプト起動",
                                  "8：No.8 スクリプト起動"
                                 }

    ''' <summary>
    ''' English form of ScrMd_J with the same nine entries in the same order.
    ''' </summary>
    Public ScrMd_E() As String = {
                                  "0：Not Auto Start",
                                  "1：No.1 Script Start",
                                  "2：No.2 Script Start",
                                  "3：No.3 Script Start",
                                  "4：No.4 Script Start",
                                  "5：No.5 Script Start",
                                  "6：No.6 Script Start",
                                  "7：No.7 Script Start",
                                  "8：No.8 Script Start"
                                 }

    ''' <summary>
    ''' Two-entry disable/enable pair; code 00 is index 0 and 01 is index 1. These entries use an
    ''' ASCII colon, while most other tables use a full-width colon.
    ''' </summary>
    Public Enable_J As String() = New String() {
        "00:無効",
        "01:有効"}

    Public Enable_E As String() = New String() {
        "00:Disable",
        "01:Enable"}

    ''' <summary>
    ''' Ten choices. After 00 and 01, each code is the script number followed by 1, for example 31
    ''' runs script 3 at index 4, so codes are not contiguous and do not equal the index.
    ''' </summary>
    Public FstpEnable_J As String() = New String() {
        "00：無効",
        "01：有効",
        "11：スクリプト１実行",
        "21：スクリプト２実行",
        "31：スクリプト３実行",
        "41：スクリプト４実行",
        "51：スクリプト５実行",
        "61：スクリプト６実行",
        "71：スクリプト７実行",
        "81：スクリプト８実行"}

    ''' <summary>
    ''' English form of FstpEnable_J with the same ten codes in the same order.
    ''' </summary>
    Public FstpEnable_E As String() = New String() {
        "00：Disable",
        "01：Enable",
        "11：Run Script 1",
        "21：Run Script 2",
        "31：Run Script 3",
        "41：Run Script 4",
        "51：Run Script 5",
        "61：Run Script 6",
        "71：Run Script 7",
        "81：Run Script 8"}

    ''' <summary>
    ''' Fifteen error actions for SEED2. Above 02, the tens digit picks the output and the units
    ''' digit is 3 for self stop or 4 for forced stop, for example 23 is I/O-2 with self stop. Codes
    ''' 63 to 74 add AD-2 and AD-3 outputs.
    ''' </summary>
    Public ErSendSEED2_J() As String = {
                                           "00：無効",
                                           "01：自己停止",
                                           "02：強制停止",
                                           "03：I/O-0出力.自己停止",
                                           "04：I/O-0出力.強制停止",
                                           "13：I/O-1出力.自己停止",
                                           "14：I/O-1出力.強制停止",
                                           "23：I/O-2出力.自己停止",
                                           "24：I/O-2出力.強制停止",
                                           "33：I/O-3出力.自己停止",
                                           "34：I/O-3出力.強制停止",
                                           "63：AD-2出力.自己停止",
                                           "64：AD-2出力.強制停止",
                                           "73：AD-3出力.自己停止",
                                           "74：AD-3出力.強制停止"
                                          }
    ''' <summary>
    ''' English form of ErSendSEED2_J, same fifteen codes in the same order.
    ''' </summary>
    Public ErSendSEED2_E() As String = {
                                           "00：Disable",
                                           "01：Self Outage",
                                           "02：Forced Outage",
                                           "03：I/O-0 Output.Self Outage",
                                           "04：I/O-0 Output.Forced Outage",
                                           "13：I/O-1 Output.Self Outage",
                                           "14：I/O-1 Output.Forced Outage",
                                           "23：I/O-2 Output.Self Outage",
                                           "24：I/O-2 Output.Forced Outage",
                                           "33：I/O-3 Output.Self Outage",
                                           "34：I/O-3 Output.Forced Outage",
                                           "63：AD-2 Output.Self Outage",
                                           "64：AD-2 Output.Forced Outage",
                                           "73：AD-3 Output.Self Outage",
                                           "74：AD-3 Output.Forced Outage"
                                          }
    ''' <summary>
    ''' Eleven entries, the same as the first eleven of ErSendSEED2_J; the AD output codes 63 to 74
    ''' are absent, so the highest code is 34.
    ''' </summary>
    Public ErSendSEED3_J() As String = {
                                         "00：無効",
                                         "01：自己停止",
                                         "02：強制停止",
                                         "03：I/O-0出力.自己停止",
                                         "04：I/O-0出力.強制停止",
                                         "13：I/O-1出力.自己停止",
                                         "14：I/O-1出力.強制停止",
                                         "23：I/O-2出力.自己停止",
                                         "24：I/O-2出力.強制停止",
                                         "33：I/O-3出力.自己停止",
                                         "34：I/O-3出力.強制停止"
                                        }

    ''' <summary>
    ''' English form of ErSendSEED3_J, eleven entries aligned with it.
    ''' </summary>
    Public ErSendSEED3_E() As String = {
                                         "00：Disable",
                                         "01：Self Outage",
                                         "02：Forced Outage",
                                         "03：I/O-0 Output.Self Outage",
                                         "04：I/O-0 Output.Forced Outage",
                                         "13：I/O-1 Output.Self Outage",
                                         "14：I/O-1 Output.Forced Outage",
                                         "23：I/O-2 Output.Self Outage",
                                         "24：I/O-2 Output.Forced Outage",
                                         "33：I/O-3 Output.Self Outage",
                                         "34：I/O-3 Output.Forced Outage"
                                        }

    ''' <summary>
    ''' Same eleven codes and labels as ErSendSEED3_J, kept as a separate array for MS, so changing
    ''' one table does not change the other.
    ''' </summary>
    Public ErSendMS_J() As String = {
                                         "00：無効",
                                         "01：自己停止",
                                         "02：強制停止",
                                         "03：I/O-0出力.自己停止",
                                         "04：I/O-0出力.強制停止",
                                         "13：I/O-1出力.自己停止",
                                         "14：I/O-1出力.強制停止",
                                         "23：I/O-2出力.自己停止",
                                         "24：I/O-2出力.強制停止",
                                         "33：I/O-3出力.自己停止",
                                         "34：I/O-3出力.強制停止"
                                        }

    ''' <summary>
    ''' English form of ErSendMS_J; its contents equal ErSendSEED3_E entry for entry.
    ''' </summary>
    Public ErSendMS_E() As String = {
                                         "00：Disable",
                                         "01：Self Outage",
                                         "02：Forced Outage",
                                         "03：I/O-0 Output.Self Outage",
                                         "04：I/O-0 Output.Forced Outage",
                                         "13：I/O-1 Output.Self Outage",
                                         "14：I/O-1 Output.Forced Outage",
                                         "23：I/O-2 Output.Self Outage",
                                         "24：I/O-2 Output.Forced Outage",
                                         "33：I/O-3 Output.Self Outage",
                                         "34：I/O-3 Output.Forced Outage"
                                        }

    ''' <summary>
    ''' Nine choices of script to run on error; index 0 is none and index n runs script n for n from
    ''' 1 to 8.
    ''' </summary>
    Public ErrScript_J() As String = {
        "0：なし",
        "1：No.1 スクリプト起動",
        "2：No.2 スクリプト起動",
        "3：No.3 スクリプト起動",
        "4：No.4 スクリプト起動",
        "5：No.5 スクリプト起動",
        "6：No.6 スクリプト起動",
        "7：No.7 スクリプト起動",
        "8：No.8 スクリプト起動"}

    ''' <summary>
    ''' English form of ErrScript_J with the same nine entries in the same order.
    ''' </summary>
    Public ErrScript_E() As String = {
        "0：Nothing",
        "1：Run Script 1",
        "2：Run Script 2",
        "3：Run Script 3",
        "4：Run Script 4",
        "5：Run Script 5",
        "6：Run Script 6",
        "7：Run Script 7",
        "8：Run Script 8"}

    ''' <summary>
    ''' Five pin modes with one plain Output entry; Analog Input is index 4 here but index 5 in
    ''' IOSet_J.
    ''' </summary>
    Public BankIO_J As String() = New String() {
        "標準入力",
        "プルアップ入力",
        "プルダウン入力",
        "出力",
        "アナログ入力"}

    ''' <summary>
    ''' English form of BankIO_J, five entries in the same order.
    ''' </summary>
    Public BankIO_E As String() = New String() {
        "Standard Input",
        "Pull-up Input",
        "Pull-down Input",
        "Output",
        "Analog Input"}

    ''' <summary>
    ''' VB bounds are inclusive, so this holds 4 by 5, that is 20, RadioButton slots; each slot is
    ''' Nothing until a control is assigned to it.
    ''' </summary>
    Dim rbtIOCh(3, 4) As RadioButton 'IO割り当て数ラジオボタン(ContorlArray)
    ''' <summary>
    ''' Inclusive bounds give 4 by 6, that is 24, RadioButton slots, one more column than rbtIOCh;
    ''' all start as Nothing.
    ''' </summary>
    Dim rbtADCh(3, 5) As RadioButton 'AD割り当て数ラジオボタン(ContorlArray)

    ''' <summary>
    ''' Each of these four checkbox arrays has indexes 0 to 7, so eight slots each; all start as
    ''' Nothing.
    ''' </summary>
    Dim ckbScrptEn(7) As CheckBox       'スクリプト設定チェックボックス(ContorlArray)
    Dim ckbORORGBit(7) As CheckBox      'オーバーライドオリジンチェックボックス(ContorlArray)
    Dim ckbOROTBit(7) As CheckBox       'オーバートラベルイネーブルチェックボックス(ContorlArray)
    Dim ckbFStpBit(7) As CheckBox       '強制停止有効チェックボックス(ContorlArray)

    ''' <summary>
    ''' Field initialisers have already run, so all tables exist here; InitializeComponent then
    ''' creates and lays out the designer controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form releases its handle even if disposing the component
        ' container throws.
        Try
            ' disposing is False when called from finalisation, where managed objects must not be
            ' touched; components is Nothing when the designer made no container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs on every path, whether disposing is True or False, so the Form's own cleanup
            ' always happens.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
