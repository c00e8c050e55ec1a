' Switches every caption and tooltip of the main editor window between Japanese and English,
' depending on whether DisplayLanguge is 0 or any other value. Language first refreshes the CAN
' connect button and status-strip captions through BTN_CONNECT_TTL and TSS_CONNECT_TTL. Those two
' functions index a Japanese or English text array by CANConnectState. It then has the point-data,
' settings, register, motor-status, memory-line and warning dialogs relabel themselves, and
' refreshes the script grid and ID tooltips. Finally one of two large branches assigns the
' language-specific text. It reads shared state: DisplayLanguge, CANConnectState, PointDispOn,
' TargetPosToMonit, DispFixedID and ModelName.
Option Strict On
Option Explicit On

Imports MotorAndIoInfo

Partial Public Class EditorMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    '''  言語切り替え
    ''' </summary>
    Public Sub Language()

        ' Both connection captions depend on the language and on CANConnectState, so they are set
        ' before the branch. For example, with CANConnectState = 1 and Japanese active, the button
        ' shows element 1 of BTN_CONNECT_TTL_J and the status strip shows element 1 of
        ' TSS_CONNECT_TTL_J.
        Me.btnCANConnect.Text = BTN_CONNECT_TTL(CANConnectState)
        Me.tssCANConnect.Text = TSS_CONNECT_TTL(CANConnectState)

        ' The point-data dialog is relabelled only while PointDispOn is set. Otherwise it keeps
        ' its previous text until this method runs again with the flag on.
        If PointDispOn Then
            ' The dialog's panel text is relabelled first, then the rest of the dialog, in this
            ' fixed order on the same instance.
            Call PointDataDlg.PointPanelLanguage()
            Call PointDataDlg.Language()
        End If
        ' These dialog calls run before and outside the language branch, so each of these windows
        ' switches language whenever the main window does.
        Call SetConfig.Language()
        Call RegisterDlg.Language()
        Call MotorStatusDlg.Language()
        Call MemLineDlg.Language()
        Call WarningLabelDlg.Language()

        '=== スクリプトパネルのツールチップテキスト
        Dim strToolTipText As String : If DisplayLanguge = 0 Then
            ' Every script value cell shows the same double-click hint, so the text is chosen once
            ' here and reused by the loop below.
            strToolTipText = TOOLTip_SCRIPT_DOUBLECLICK_J
        Else
            strToolTipText = TOOLTip_SCRIPT_DOUBLECLICK_E
        End If

        ' Rows 1..10 map to StepLabel(0..9), and only columns 2..7 are touched. Columns 0 and 1 of
        ' each row keep whatever tooltip they already had. For example, ii = 1 and jj = 2 set
        ' StepLabel(0)(2).
        For ii As Integer = 1 To 10  ' 行
            For jj As Integer = 2 To 7   ' 値
                ToolTip1.SetToolTip(StepLabel(ii - 1)(jj), strToolTipText)
            Next
        Next

        '=== ＩＤのtooltip 
        For ii As Integer = 1 To 14
            ' lblID is zero-based while the shown IDs are one-based, so ID 14 is written into
            ' lblID(13) with the text "14". SetIDToolTip is passed the one-based ID.
            lblID(ii - 1).Text = ii.ToString()
            Call SetIDToolTip(ii)
        Next

        ' Only the value 0 selects Japanese. Any other value of DisplayLanguge, not just 1, falls
        ' through to the English branch.
        If DisplayLanguge = 0 Then
            Me.Text = "SEED Editor"
            ' The "&" in each menu caption marks the following letter as the access key, so "(&N)"
            ' makes N the mnemonic for this item.
            Me.新規作成NToolStripMenuItem.Text = "新規作成(&N)"
            Me.ファイルFToolStripMenuItem.Text = "ファイル(&F)"
            Me.ファイルから読込みRToolStripMenuItem.Text = "ファイルから開く(&O)"
            Me.ファイルへ保存WToolStripMenuItem.Text = "ファイルへ保存(&W)"
            Me.ファイル一括読み書きAToolStripMenuItem.Text = "一括 読み/書き(&A)"
            Me.tsmiScriptPRange.Text = "印刷範囲設定(&R)"
            Me.tsmiScriptPrintPageSetup.Text = "ぺージ設定(&U)"
            Me.tsmiScriptPrintout.Text = "印刷(&P)"
            Me.tsmiScriptPrintView.Text = "印刷プレビュー(&V)"
            Me.終了XToolStripMenuItem.Text = "終了(&X)"
            Me.編集EToolStripMenuItem.Text = "編集(&E)"
            Me.直前に戻すZToolStripMenuItem.Text = "直前に戻す(&U) "
            Me.やり直しToolStripMenuItem.Text = "やり直し(&R)"
            Me.コピーTToolStripMenuItem.Text = "コピー(&C)"
            Me.切り取りCToolStripMenuItem.Text = "削除(&D)"
            Me.貼り付けPToolStripMenuItem.Text = "貼り付け(&P)"
            Me.挿入ToolStripMenuItem.Text = "挿入(&I)"
            Me.削除DToolStripMenuItem.Text = "クリア(Del)"
            Me.記憶行表示LToolStripMenuItem.Text = "記憶行表示(&L)"
            Me.設定SToolStripMenuItem.Text = "設定(&S)"
            Me.CAN通信ToolStripMenuItem.Text = "CAN通信(&C)"
            Me.SEED設定ToolStripMenuItem.Text = "SEED設定(&S)"
            Me.固定設定表示BToolStripMenuItem.Text = "固定設定表示(&F)"
            Me.基本設定MToolStripMenuItem.Text = "基本設定(&B)"
            Me.モータ設定LToolStripMenuItem.Text = "モータ初期設定(&M)"
            Me.ToolStripMenuItem2.Text = "SEED設定印刷(&P)"
            Me.設定印刷ページ設定.Text = "ページ設定(&U)"
            Me.選択設定ToolStripMenuItem.Text = "選択設定(&S)"
            Me.設定印刷PToolStripMenuItem.Text = "印刷(&P)"
            Me.印刷プレビューToolStripMenuItem.Text = "印刷プレビュー(&V)"
            Me.メモリロック設定LToolStripMenuItem.Text = "メモリ・ロック設定(&L)"
            Me.ID変更IToolStripMenuItem.Text = "ID変更(&I)"
            Me.パスワード変更PToolStripMenuItem.Text = "パスワード変更(&P)"
            ' The language menu keeps the same bilingual caption in both branches, so it stays
            ' recognisable whichever language is active.
            Me.言語_ToolStripMenuItem.Text = "言語;Language(&L)"
            Me.Japanese_ToolStripMenuItem.Text = "Japanese"
            Me.English_ToolStripMenuItem.Text = "English"
            Me.バージョン適合確認VToolStripMenuItem.Text = "バージョン適合確認(&V)"
            Me.SEEDEDITORのバージョン情報AToolStripMenuItem.Text = "SEED EDITOR のバージョン情報(&A)"
            Me.直前に戻すUToolStripMenuItem.Text = "直前に戻す(&U)"
            Me.やり直しRToolStripMenuItem.Text = "やり直し(&R)"
            Me.コピーCToolStripMenuItem.Text = "コピー(&C)"
            Me.削除DToolStripMenuItem1.Text = "削除(&D)"
            Me.貼り付けPToolStripMenuItem1.Text = "貼り付け(&P)"
            Me.挿入IToolStripMenuItem.Text = "挿入(&I)"
            Me.クリアDelToolStripMenuItem.Text = "クリア(Del)"
            Me.記憶行表示LToolStripMenuItem1.Text = "記憶行表示(&L)"

            Me.btnCANConnect.Text = BTN_CONNECT_TTL(CANConnectState)
            ' The button caption was already set before the branch. Here the Japanese tooltip for
            ' the same button is added.
            Me.ToolTip1.SetToolTip(Me.btnCANConnect, "CANの接続/切断を行います。")

            Me.lblIDTitle.Text = "ID"
            Me.ToolTip1.SetToolTip(Me.lblIDTitle, "IDの状態：接続している ID は青い表示。未接続は白。強制停止中は橙。エラーは赤の表示。選択された ID は青いバー表示。")

            Me.btnAStop.Text = "強制停止"
            Me.ToolTip1.SetToolTip(Me.btnAStop, "スクリプトとモーターの動作を強制停止します。")

            Me.btnReleaseAStop.Text = "強制停止解除"
            Me.ToolTip1.SetToolTip(Me.btnReleaseAStop, "スクリプトとモーターの強制停止を解除します。")

            Me.btnRegRef.Text = "レジスタ参照"
            Me.ToolTip1.SetToolTip(Me.btnRegRef, "レジスタの内容を表示します。")

            Me.btnDispChange.Text = "ポイント　データ"
            Me.ToolTip1.SetToolTip(Me.btnDispChange, "Point Data を表示します。")

            Me.lblMainTitle.Text = "SEED Editor"

            Me.btnErrorReset.Text = " エラー リセット"
            Me.ToolTip1.SetToolTip(Me.btnErrorReset, "接続中のSEEDにリセットコマンドを送信します。")

            Me.btnMotorOn.Text = "モータON"
            Me.ToolTip1.SetToolTip(Me.btnMotorOn, "モーターを励磁します。")

            Me.btnMotorOff.Text = "モータOFF"
            Me.ToolTip1.SetToolTip(Me.btnMotorOff, "モーターの励磁解除します。")

            Me.lblExecLine.Text = "実行ｽｸﾘﾌﾟﾄ行"
            Me.lblExecScriptNo.Text = "実行ｽｸﾘﾌﾟﾄNo."
            Me.lblExecPntNo.Text = "実行ﾎﾟｲﾝﾄNo"

            Me.cbxPrgStatus.Text = "LINK"
            Me.ToolTip1.SetToolTip(Me.cbxPrgStatus, "実行中のスクリプト番号、行番号モニターON/OFFを指定します。")

            ' The bit headers are hex bit numbers, identical in both languages. Each row lists
            ' eight bits from highest to lowest: the 10..17 row reads 17 down to 10, with a wider
            ' gap after the first four.
            Me.lblIOBit282F.Text = "2F 2E 2D 2C   2B 2A 29 28"
            Me.lblIOBit2027.Text = "27 26 25 24   23 22 21 20"
            Me.lblIOBit181F.Text = "1F 1E 1D 1C   1B 1A 19 18"
            Me.lblIObit1017.Text = "17 16 15 14   13 12 11 10"

            Me.lblIOBank4.Text = "IO Bank 4"
            Me.lblIOBank3.Text = "IO Bank 3"
            Me.lblIOBank2.Text = "IO Bank 2"
            Me.lblIOBank1.Text = "IO Bank 1"

            Me.cbxIOMonitor.Text = "LINK"
            Me.ToolTip1.SetToolTip(Me.cbxIOMonitor, "I/OとADのモニターON/OFFを指定します。")

            Me.lblIO0.Text = "IO0"
            Me.lblIO1.Text = "IO1"
            Me.lblIO2.Text = "IO2"
            Me.lblIO3.Text = "IO3"

            Me.lblAD0.Text = "AD0"
            Me.lblAD1.Text = "AD1"
            Me.lblAD2.Text = "AD2"
            Me.lblAD3.Text = "AD3"

            ' AD3 gets a Z-phase caption when the model code for the displayed ID is 3 or 4.
            ' ModelName is read zero-based, so DispFixedID = 1 reads ModelName(0), and an
            ' out-of-range DispFixedID would throw here.
            If (ModelName(CInt(DispFixedID - 1)) = 3) Or (ModelName(CInt(DispFixedID - 1)) = 4) Then
                Me.lblAD3.Text = "Z相"
            Else
                Me.lblAD3.Text = "AD3"
            End If

            Me.lblAD5.Text = "AD5"

            Me.gbxJOG.Text = "マニュアル操作"

            Me.ToolTip1.SetToolTip(Me.nudJOGSpeed1, "送り速度をpps単位で入力します。")
            Me.ToolTip1.SetToolTip(Me.nudJOGSpeed2, "送り速度をpps単位で入力します。")
            Me.ToolTip1.SetToolTip(Me.rbtSpeed1, "送り速度を選択します。")
            Me.ToolTip1.SetToolTip(Me.rbtSpeed2, "送り速度を選択します。")
            Me.ToolTip1.SetToolTip(Me.nudJOGStep, "インチングで動作する距離をパルス単位で入力します。")
            ' TargetPosToMonit only changes the wording for nudTarget and btnGo, from target
            ' position to destination. The button text itself is "ABS GO" in both cases.
            If TargetPosToMonit = False Then
                Me.ToolTip1.SetToolTip(Me.nudTarget, "[ABS GO]ボタンで動作する目標位置を設定します。")
                Me.btnGo.Text = "ABS GO"
                Me.ToolTip1.SetToolTip(Me.btnGo, "目標位置まで、指定された速度で動作します。")
            Else
                Me.ToolTip1.SetToolTip(Me.nudTarget, "[ABS GO]ボタンで動作する移動先を設定します。")
                Me.btnGo.Text = "ABS GO"
                Me.ToolTip1.SetToolTip(Me.btnGo, "移動先まで、指定された速度で動作します。")
            End If
            Me.lblJOGSpeed1.Text = "速度1"
            Me.lblJOGSpeed2.Text = "速度2"
            Me.lblJOGPuls.Text = "距離"
            ' Every pulse-unit label in both branches takes its text from the shared
            ' PULSE_UNIT_STR constant, so the unit is changed in one place.
            Me.lblPulsUnit.Text = PULSE_UNIT_STR
            Me.lblJOGSpeedUnit.Text = "(x10)pps"
            Me.btnOneReset.Text = "RST"
            Me.ToolTip1.SetToolTip(Me.btnOneReset, "選択されているIDのSEEDの位置情報をリセットします。")
            Me.ToolTip1.SetToolTip(Me.btnJOGPlus, "プラス方向に軸を送ります。")
            Me.ToolTip1.SetToolTip(Me.btnJOGMinus, "マイナス方向に軸を送ります。")

            ' When TargetPosToMonit is True, the input is labelled as the destination and
            ' lblTarget gets its own caption. When it is False, only lblDestination is set and
            ' lblTarget keeps its previous text.
            If TargetPosToMonit = False Then
                Me.lblDestination.Text = "目標"
            Else
                Me.lblDestination.Text = "移動先"
                Me.lblTarget.Text = "目標"
            End If
            Me.lblMathCurrent.Text = "電流値"
            Me.lblDeviationUnit.Text = PULSE_UNIT_STR
            Me.lblSpeedUnit.Text = "(x10)pps"
            Me.lblNowPosUnit.Text = PULSE_UNIT_STR
            ' Voltage and temperature captions come from shared Japanese parameter-name constants
            ' rather than literals, so they match the parameter naming used by those constants
            ' elsewhere.
            Me.lblVolt.Text = PRM_NAME_VOLT_J
            Me.lblVoltUnit.Text = "V"
            Me.lblMsrCurUnit.Text = "mA"
            Me.lblOpCurUnit.Text = "%"
            Me.lblStatus.Text = "状態"
            Me.lblTemprature.Text = PRM_NAME_TEMP_J
            Me.lblCurrent.Text = "指令電流"
            Me.lblDeviation.Text = "偏差"
            Me.lblSpeed.Text = "速度"
            Me.lblTmprtUnit.Text = "ﾟC"
            Me.cbxMonitorON.Text = "LINK"
            Me.ToolTip1.SetToolTip(Me.cbxMonitorON, "モニターON/OFFを指定します。")
            Me.lblNowPos.Text = "位置"
            Me.gbxAction.Text = "スクリプト実行"

            ' Script buttons 1..8 live in btnScript(0..7). The tooltip embeds the one-based
            ' number, so ii = 3 sets btnScript(2) to "3" and its tooltip to start script 3.
            For ii As Integer = 1 To 8
                Me.btnScript(ii - 1).Text = ii.ToString()
                Me.ToolTip1.SetToolTip(Me.btnScript(ii - 1), "スクリプト " & ii.ToString & " の動作をスタートします。")
            Next
            Me.btnScrptStop.Text = "一時停止"
            ToolTip1.SetToolTip(btnScrptStop, "スクリプトを一時停止します。")
            ' The script-edit group title is taken from the TTL_SCRP_EDIT_J constant. The English
            ' branch uses a literal "Edit Script" instead.
            Me.gbxScriptView.Text = TTL_SCRP_EDIT_J

            gbxDataInput.Text = "スクリプト選択・操作"

            ToolTip1.SetToolTip(Me.lblExcLine, "実行中の行番号を表示。")
            ToolTip1.SetToolTip(Me.lblExecScrp, "実行中のスクリプト番号を表示。")
            ToolTip1.SetToolTip(Me.lblExcLine, "実行中のポイント番号を表示。")

            ToolTip1.SetToolTip(Me.lblIOBank1Data, "拡張 I/O Bank1 を表示します。")
            ToolTip1.SetToolTip(Me.lblIOBank2Data, "拡張 I/O Bank2 を表示します。")
            ToolTip1.SetToolTip(Me.lblIOBank3Data, "拡張 I/O Bank3 を表示します。")
            ToolTip1.SetToolTip(Me.lblIOBank4Data, "拡張 I/O Bank4 を表示します。")
            ToolTip1.SetToolTip(Me.lblAD0Data, "AD ｃｈ0の値を示します。")
            ToolTip1.SetToolTip(Me.lblAD1Data, "AD ｃｈ1の値を示します。")
            ToolTip1.SetToolTip(Me.lblAD2Data, "AD ｃｈ2の値を示します。")
            ToolTip1.SetToolTip(Me.lblAD3Data, "AD ｃｈ3の値を示します。")
            ToolTip1.SetToolTip(Me.lblAD4Data, "AD ｃｈ4の値を示します。")
            ToolTip1.SetToolTip(Me.lblAD5Data, "AD ｃｈ5の値を示します。")
            ToolTip1.SetToolTip(Me.lblIOBit0, "Ｉ/Ｏビット0の状態を表示します。")
            ToolTip1.SetToolTip(Me.lblIOBit1, "Ｉ/Ｏビット1の状態を表示します。")
            ToolTip1.SetToolTip(Me.lblIOBit2, "Ｉ/Ｏビット2の状態を表示します。")
            ToolTip1.SetToolTip(Me.lblIOBit3, "Ｉ/Ｏビット3の状態を表示します。")
            ToolTip1.SetToolTip(Me.lblMotorStatus, "モータの状態を示します。マウスをクリックすると一覧で表示。")
            ToolTip1.SetToolTip(Me.lblVoltData, "選択されているIDのSEEDの電圧。")
            ToolTip1.SetToolTip(Me.lblMsrCurData, "選択されているIDのSEEDのモータ駆動電流の測定値。")
            ToolTip1.SetToolTip(Me.lblDeviationData, "現在の位置偏差を表示します。")
            ToolTip1.SetToolTip(Me.lblSpeedData, "現在の速度を表示します。")
            ToolTip1.SetToolTip(Me.pnlOutCurrent, "モータードライバへの出力指令の割合。")
            ToolTip1.SetToolTip(Me.lblOutCurrentData, "モータードライバへの出力指令の割合。")
            ToolTip1.SetToolTip(Me.lblTmprtData, "選択されているIDのSEEDのSEED基板上の温度センサーの値。")
            ToolTip1.SetToolTip(Me.lblNowPosData, "エンコーダの現在位置を示します。")
            ' lblTargetData receives a tooltip only in the mode where it shows the control target.
            ' In the other mode its tooltip is left untouched.
            If TargetPosToMonit = True Then
                ToolTip1.SetToolTip(Me.lblTargetData, "モータ制御の目標位置を示します。")
            End If

            Me.ToolTip1.SetToolTip(Me.nudScriptNo, "スクリプトを切り替えます。")
            ' vbCrLf splits the button caption over two lines, for example "スクリプト" above "書き込み".
            Me.btnScriptWrite.Text = "スクリプト" & vbCrLf & "書き込み"
            Me.ToolTip1.SetToolTip(Me.btnScriptWrite, "選択されているIDの選択されているスクリプトを書き込みます。")
            Me.lblScriptNo.Text = "ｽｸﾘﾌﾟﾄ"
            Me.btnScriptRead.Text = "スクリプト" & vbCrLf & "読み取り"
            Me.ToolTip1.SetToolTip(Me.btnScriptRead, "選択されているIDの選択されているスクリプトを読み取ります。")

        Else
            ' The English branch assigns the same set of controls, sometimes in a different order.
            ' Each assignment is independent, so the order does not affect the result.
            Me.Text = "SEED Editor"
            Me.ファイルFToolStripMenuItem.Text = "File(&F)"
            Me.新規作成NToolStripMenuItem.Text = "New(&N)"
            Me.ファイルから読込みRToolStripMenuItem.Text = "File Open(&O)"
            Me.ファイルへ保存WToolStripMenuItem.Text = "File Save(&W)"
            Me.ファイル一括読み書きAToolStripMenuItem.Text = "Batch Read/Write(&A)"
            Me.tsmiScriptPRange.Text = "Print Range(&R)"
            Me.tsmiScriptPrintPageSetup.Text = "Page Setup(&U)"
            Me.tsmiScriptPrintout.Text = "Print(&P)"
            Me.tsmiScriptPrintView.Text = "Print Preview(&V)"
            Me.終了XToolStripMenuItem.Text = "Exit(&X)"
            Me.編集EToolStripMenuItem.Text = "Edit(&E)"
            Me.直前に戻すZToolStripMenuItem.Text = "Undo(&U) "
            Me.やり直しToolStripMenuItem.Text = "Redo(&R)"
            Me.コピーTToolStripMenuItem.Text = "Copy(&C)"
            Me.切り取りCToolStripMenuItem.Text = "Cut(&D)"
            Me.貼り付けPToolStripMenuItem.Text = "Paste(&P)"
            Me.挿入ToolStripMenuItem.Text = "Insert(&I)"
            Me.削除DToolStripMenuItem.Text = "Clear(Del)"
            Me.記憶行表示LToolStripMenuItem.Text = "View Memory Line(&L)"
            Me.設定SToolStripMenuItem.Text = "Setup(&S)"
            Me.CAN通信ToolStripMenuItem.Text = "CAN Port Setup(&C)"
            Me.SEED設定ToolStripMenuItem.Text = "SEED Setup(&S)"
            Me.固定設定表示BToolStripMenuItem.Text = "Fixed Setup View(&F)"
            Me.基本設定MToolStripMenuItem.Text = "Basic Setup(&B)"
            Me.モータ設定LToolStripMenuItem.Text = "Motor Initial Setup(&M)"
            Me.ToolStripMenuItem2.Text = "Print Setup Parameter(&P)"
            Me.選択設定ToolStripMenuItem.Text = "Print Select(&S)"
            Me.設定印刷ページ設定.Text = "Page Setup(&U)"
            Me.設定印刷PToolStripMenuItem.Text = "Print(&P)"
            Me.印刷プレビューToolStripMenuItem.Text = "Print Preview(&V)"
            Me.メモリロック設定LToolStripMenuItem.Text = "Memory Lock Setup(&L)"
            Me.ID変更IToolStripMenuItem.Text = "Change ID(&I)"
            Me.パスワード変更PToolStripMenuItem.Text = "Password Setup(&P)"
            ' The language menu caption matches the Japanese branch exactly, so a user can always
            ' find the switch back.
            Me.言語_ToolStripMenuItem.Text = "言語;Language(&L)"
            Me.Japanese_ToolStripMenuItem.Text = "Japanese"
            Me.English_ToolStripMenuItem.Text = "English"
            Me.バージョン適合確認VToolStripMenuItem.Text = "Confirm Version(&V)"
            Me.SEEDEDITORのバージョン情報AToolStripMenuItem.Text = "About(&A)"
            Me.直前に戻すUToolStripMenuItem.Text = "Undo(&U)"
            Me.やり直しRToolStripMenuItem.Text = "Redo(&R)"
            Me.コピーCToolStripMenuItem.Text = "Copy(&C)"
            Me.削除DToolStripMenuItem1.Text = "Cut(&D)"
            Me.貼り付けPToolStripMenuItem1.Text = "Paste(&P)"
            Me.挿入IToolStripMenuItem.Text = "Insert(&I)"
            Me.クリアDelToolStripMenuItem.Text = "Clear(Del)"
            Me.記憶行表示LToolStripMenuItem1.Text = "View Memory Line(&L)"

            Me.btnRegRef.Text = "View Register"
            Me.ToolTip1.SetToolTip(Me.btnRegRef, "Display Register A-F.")

            Me.btnReleaseAStop.Text = "Release Forced Outage"
            Me.ToolTip1.SetToolTip(Me.btnReleaseAStop, "Release the Forced Outage of Script and Motor.")

            Me.btnErrorReset.Text = "Error Reset"
            Me.ToolTip1.SetToolTip(Me.btnErrorReset, "Send Reset Command to the Connected Device.")

            ' The button caption again comes from BTN_CONNECT_TTL. With a non-zero DisplayLanguge
            ' it reads BTN_CONNECT_TTL_E at index CANConnectState.
            Me.btnCANConnect.Text = BTN_CONNECT_TTL(CANConnectState)
            Me.ToolTip1.SetToolTip(Me.btnCANConnect, "Connect/Disconnect CAN.")

            Me.lblIDTitle.Text = "ID"
            Me.ToolTip1.SetToolTip(Me.lblIDTitle, "State of ID : Connected ID is Blue. Disconnected ID is White. Forced Outage is Orange. Selected ID's Underline is Blue.")
            Me.lblMainTitle.Text = "SEED Editor"

            Me.btnDispChange.Text = "Point Data"
            Me.ToolTip1.SetToolTip(Me.btnDispChange, "Display and Edit the Point Data.")

            Me.btnMotorOn.Text = "Motor ON"
            Me.ToolTip1.SetToolTip(Me.btnMotorOn, "the Motor Excitation.")

            Me.btnAStop.Text = "Forced Outage"
            Me.ToolTip1.SetToolTip(Me.btnAStop, "Forced Outage for Script and Motor.")

            Me.btnMotorOff.Text = "Motor OFF"
            Me.ToolTip1.SetToolTip(Me.btnMotorOff, "Stop the Motor Excitation.")

            Me.lblExecLine.Text = "Running Line"
            Me.lblExecScriptNo.Text = "Running Script"
            Me.lblExecPntNo.Text = "Running Popint"

            Me.cbxPrgStatus.Text = "LINK"
            Me.ToolTip1.SetToolTip(Me.cbxPrgStatus, "ON/OFF Indicate Running Script No. and Line No.")

            ' The bit-number headers are the same hex sequences as in the Japanese branch, because
            ' they carry no language-specific text.
            Me.lblIOBit282F.Text = "2F 2E 2D 2C   2B 2A 29 28"
            Me.lblIOBit2027.Text = "27 26 25 24   23 22 21 20"
            Me.lblIOBit181F.Text = "1F 1E 1D 1C   1B 1A 19 18"
            Me.lblIObit1017.Text = "17 16 15 14   13 12 11 10"

            Me.lblIOBank4.Text = "IO Bank 4"
            Me.lblIOBank3.Text = "IO Bank 3"
            Me.lblIOBank2.Text = "IO Bank 2"
            Me.lblIOBank1.Text = "IO Bank 1"

            Me.cbxIOMonitor.Text = "LINK"
            Me.ToolTip1.SetToolTip(Me.cbxIOMonitor, "ON/OFF Indicate I/O and AD.")

            Me.lblIO0.Text = "IO0"
            Me.lblIO1.Text = "IO1"
            Me.lblIO3.Text = "IO3"
            Me.lblIO2.Text = "IO2"

            Me.lblAD0.Text = "AD0"
            Me.lblAD1.Text = "AD1"
            Me.lblAD2.Text = "AD2"
            ' The same model test as the Japanese branch applies: codes 3 or 4 for
            ' ModelName(DispFixedID - 1) switch AD3 to the Z-phase caption, and any other code
            ' restores "AD3".
            If (ModelName(DispFixedID - 1) = 3) Or (ModelName(DispFixedID - 1) = 4) Then
                Me.lblAD3.Text = "Z-Phase"
            Else
                Me.lblAD3.Text = "AD3"
            End If

            Me.lblAD4.Text = "AD4"
            Me.lblAD5.Text = "AD5"

            Me.gbxJOG.Text = "Operation Panel"
            Me.ToolTip1.SetToolTip(Me.nudJOGSpeed1, "Feed Speed as pps unit.")
            Me.ToolTip1.SetToolTip(Me.nudJOGSpeed2, "Feed Speed as pps unit.")
            Me.ToolTip1.SetToolTip(Me.rbtSpeed1, "Select Feed Speed.")
            Me.ToolTip1.SetToolTip(Me.rbtSpeed2, "Select Feed Speed.")
            Me.ToolTip1.SetToolTip(Me.nudJOGStep, "Inching Distance as Pulse unit.")
            ' The wording choice between target and destination mirrors the Japanese branch and
            ' depends only on TargetPosToMonit.
            If TargetPosToMonit = False Then
                Me.ToolTip1.SetToolTip(Me.nudTarget, "Target Position with [ABS GO] button.")
                Me.btnGo.Text = "ABS GO"
                Me.ToolTip1.SetToolTip(Me.btnGo, "Feed to Target Position with Feed Speed.")
            Else
                Me.ToolTip1.SetToolTip(Me.nudTarget, "Destination Position with [ABS GO] button.")
                Me.btnGo.Text = "ABS GO"
                Me.ToolTip1.SetToolTip(Me.btnGo, "Feed to Destination Position with Feed Speed.")
            End If

            Me.lblJOGSpeed1.Text = "Spd.1"
            Me.lblJOGSpeed2.Text = "Spd.2"
            Me.lblJOGPuls.Text = "Dist."
            Me.lblPulsUnit.Text = PULSE_UNIT_STR
            Me.lblJOGSpeedUnit.Text = "(x10)pps"
            Me.btnOneReset.Text = "RST"
            Me.ToolTip1.SetToolTip(Me.btnOneReset, "Reset Position to Selected ID.")
            Me.ToolTip1.SetToolTip(Me.btnJOGPlus, "Feed to plus.")
            Me.ToolTip1.SetToolTip(Me.btnJOGMinus, "Feed to minus.")

            ' As in the Japanese branch, lblTarget is given a caption only when TargetPosToMonit
            ' is True. Otherwise it keeps its previous text.
            If TargetPosToMonit = False Then
                Me.lblDestination.Text = "Tgt."
            Else
                Me.lblDestination.Text = "Dst."
                Me.lblTarget.Text = "Tgt."
            End If

            Me.lblMathCurrent.Text = "Cur."
            Me.lblDeviationUnit.Text = PULSE_UNIT_STR
            Me.lblSpeedUnit.Text = "(x10)pps"
            Me.lblNowPosUnit.Text = PULSE_UNIT_STR
            ' Voltage uses the English parameter-name constant, while the temperature caption here
            ' is a literal.
            Me.lblVolt.Text = PRM_NAME_VOLT_E
            Me.lblVoltUnit.Text = "V"
            Me.lblMsrCurUnit.Text = "mA"
            Me.lblOpCurUnit.Text = "%"
            Me.lblStatus.Text = "State"
            Me.lblTemprature.Text = "Temp."
            Me.lblCurrent.Text = "Cmd Cur."
            Me.lblDeviation.Text = "Dev."
            Me.lblSpeed.Text = "Spd."
            Me.lblTmprtUnit.Text = "C"
            Me.cbxMonitorON.Text = "LINK"
            Me.ToolTip1.SetToolTip(Me.cbxMonitorON, "ON/OFF Indicate")
            Me.lblNowPos.Text = "Pos."
            Me.gbxAction.Text = "Run Script"

            ' The script button mapping is the same as in the Japanese branch: ii = 1..8 writes
            ' btnScript(ii - 1) with the one-based number in both the caption and the tooltip.
            For ii As Integer = 1 To 8
                Me.btnScript(ii - 1).Text = ii.ToString()
                Me.ToolTip1.SetToolTip(Me.btnScript(ii - 1), "Start Script " & ii.ToString & ".")
            Next
            Me.btnScrptStop.Text = "Pause"
            ToolTip1.SetToolTip(btnScrptStop, "Pause Script.")
            Me.gbxScriptView.Text = "Edit Script"

            gbxDataInput.Text = "Select and Read/Write Script"

            ToolTip1.SetToolTip(Me.lblExcLine, "Indicate Runing Line no.")
            ToolTip1.SetToolTip(Me.lblExecScrp, "Indicate Runing Script No.")
            ToolTip1.SetToolTip(Me.lblExcLine, "Indicate Runing Point No.")

            ToolTip1.SetToolTip(Me.lblIOBank4Data, "Indicate Extended I/O Bank 4")
            ToolTip1.SetToolTip(Me.lblIOBank3Data, "Indicate Extended I/O Bank 3")
            ToolTip1.SetToolTip(Me.lblIOBank2Data, "Indicate Extended I/O Bank 2")
            ToolTip1.SetToolTip(Me.lblIOBank1Data, "Indicate Extended I/O Bank 1")

            ToolTip1.SetToolTip(Me.lblAD5Data, "Indicate AD ch5.")
            ToolTip1.SetToolTip(Me.lblAD4Data, "Indicate AD ch4.")
            ToolTip1.SetToolTip(Me.lblAD3Data, "Indicate AD ch3.")
            ToolTip1.SetToolTip(Me.lblAD0Data, "Indicate AD ch0.")
            ToolTip1.SetToolTip(Me.lblAD1Data, "Indicate AD ch1.")
            ToolTip1.SetToolTip(Me.lblAD2Data, "Indicate AD ch2.")

            ToolTip1.SetToolTip(Me.lblIOBit2, "Indicate I/O Bit2.")
            ToolTip1.SetToolTip(Me.lblIOBit3, "Indicate I/O Bit3.")
            ToolTip1.SetToolTip(Me.lblIOBit0, "Indicate I/O Bit0.")
            ToolTip1.SetToolTip(Me.lblIOBit1, "Indicate I/O Bit1.")

            ToolTip1.SetToolTip(Me.lblMotorStatus, "Indicate Motor State. Display in list form by Mouse Click.")
            ToolTip1.SetToolTip(Me.lblVoltData, "Indicate Voltage of the Selected ID Device.")
            ToolTip1.SetToolTip(Me.lblMsrCurData, "Indicate Mortor Drive Current of the Selected ID Device.")
            ToolTip1.SetToolTip(Me.lblDeviationData, "Deviation of a current position with a Encoder.")
            ToolTip1.SetToolTip(Me.lblSpeedData, "Indicate Actual Speed.")
            ToolTip1.SetToolTip(Me.pnlOutCurrent, "Indicate Current Rate of the Mortor Drive.")
            ToolTip1.SetToolTip(Me.lblOutCurrentData, "Indicate Current Rate of the Mortor Drive.")
            ToolTip1.SetToolTip(Me.lblTmprtData, "Indicate Temperature of the Selected ID Device on PCB.")
            ToolTip1.SetToolTip(Me.lblNowPosData, "Indicate Actual Count of Encoder.")
            ' lblTargetData gets an English tooltip only when TargetPosToMonit is True, the same
            ' condition as in the Japanese branch.
            If TargetPosToMonit = True Then
                ToolTip1.SetToolTip(Me.lblTargetData, "Indicate Target Position of motor Control.")
            End If

            Me.ToolTip1.SetToolTip(Me.nudScriptNo, "Switch Script No.")
            ' vbCrLf puts "Script" and "Write" on separate lines to fit the button in the same way
            ' as the Japanese caption.
            Me.btnScriptWrite.Text = "Script" & vbCrLf & "Write"
            Me.ToolTip1.SetToolTip(Me.btnScriptWrite, "Write Script to the Selected ID Device.")
            Me.lblScriptNo.Text = "Script"
            Me.btnScriptRead.Text = "Script" & vbCrLf & "Read"
            Me.ToolTip1.SetToolTip(Me.btnScriptRead, "Read Script from th Selected ID Device.")

        End If

    End Sub

    ''' <summary>
    ''' BTN_CONNECT_TTLの配列要素から返す
    ''' </summary>
    Public Function BTN_CONNECT_TTL(ByVal stat As Integer) As String

        ' The function returns element stat of the Japanese or English connect-title array, chosen
        ' by whether CommonClass.DisplayLanguge is 0. Assigning to the function name sets the
        ' return value. stat is used directly as the index, so it must be within the bounds of
        ' whichever array is selected, or an IndexOutOfRangeException is raised.
        If CommonClass.DisplayLanguge = 0 Then
            BTN_CONNECT_TTL = BTN_CONNECT_TTL_J(stat)
        Else
            BTN_CONNECT_TTL = BTN_CONNECT_TTL_E(stat)
        End If

    End Function

    ''' <summary>
    ''' TSS_CONNECT_TTLの配列要素から返す
    ''' </summary>
    Public Function TSS_CONNECT_TTL(ByVal stat As Integer) As String

        ' This uses the same selection rule as BTN_CONNECT_TTL, applied to the status-strip
        ' arrays. For example, stat = 0 with English active returns TSS_CONNECT_TTL_E(0). Any
        ' non-zero language value picks the English array.
        If CommonClass.DisplayLanguge = 0 Then
            TSS_CONNECT_TTL = TSS_CONNECT_TTL_J(stat)
        Else
            TSS_CONNECT_TTL = TSS_CONNECT_TTL_E(stat)
        End If

    End Function

End Class
