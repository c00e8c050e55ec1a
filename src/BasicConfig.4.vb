' Localizes every caption and tooltip on the basic-settings form and colours the read button to
' reflect per-ID flags. Language picks Japanese when EditorMain.CommonClass.DisplayLanguge is 0
' and English for any other value. Both branches assign the same controls, so calling it again
' fully switches the language in place. btnRomRead_Color reads two per-ID flag arrays on
' EditorMain, using EditorMain.DispFixedID as a one-based index, and sets only the button's
' background. Neither method changes any setting value; each writes only text, tooltips or one
' colour.
Option Explicit On
Imports System
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports System.IO

Partial Public Class BasicConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 表示言語チェック処理
    ''' </summary>
    Public Sub Language()
        '-----------------------------------------------------------------------
        '   表示言語チェック
        '-----------------------------------------------------------------------
        '   タイトル
        Me.Text = EditorMain.TTL_BASIC_SETUP()
        ' The window title is set before this test, so it follows TTL_BASIC_SETUP in either
        ' language. Only the exact value 0 selects Japanese. Any other value, including an
        ' unexpected one such as 2 or -1, falls through to the English branch, so no control is
        ' ever left without text.
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            '-------------------------------------------------------------------
            '   日本語
            '-------------------------------------------------------------------
            ファイルFToolStripMenuItem.Text = "ファイル(&F)"
            開くOToolStripMenuItem.Text = "ファイルから開く(&O)"
            保存SToolStripMenuItem.Text = "ファイルへ保存(&S)"
            終了XToolStripMenuItem.Text = "終了(&X)"
            ' Every control assigned in this branch must also be assigned in the English branch.
            ' Otherwise a control keeps the previous language's text when the language is switched
            ' and Language runs again.
            lblNoteWriteReboot.Text = "書き込み後、SEEDの再起動が必要。"
            ' Only the caption of the ID selector label changes here. The selected ID itself lives
            ' elsewhere and is read by btnRomRead_Color through EditorMain.DispFixedID.
            LblSelectID.Text = "選択ID："
            btnUnlock.Text = "ロック解除"
            ' ToolTip.SetToolTip replaces any tip already attached to the control. Repeated calls
            ' to Language therefore swap the text instead of stacking tips.
            ToolTip1.SetToolTip(btnUnlock, "基本設定のロックを解除します")
            btnSend.Text = "設定書き込み"
            ToolTip1.SetToolTip(btnSend, "選択されているIDのSEEDへ表示している設定を転送します。")
            btnRomRead.Text = "設定読み出し"
            ToolTip1.SetToolTip(btnRomRead, "選択されているIDのSEEDの基本設定を読み出します。")
            gbxMSExtendedIO.Text = "MS拡張I/O"
            ' The & operator joins the continued lines into one tooltip string. The text names the
            ' five modes offered per bank: pull-up, standard input, pull-down, output and AD
            ' input.
            ToolTip1.SetToolTip(gbxMSExtendedIO, "MS拡張I/O BANKごとの、プルアップ入力、標準入力、" &
                                                                "プルダウン入力、出力、AD入力の設定。")
            ' The bank captions are identical in both languages but are still assigned in each
            ' branch, which keeps the two branches symmetric.
            lblBank4.Text = "BANK4"
            lblBank3.Text = "BANK3"
            lblBank2.Text = "BANK2"
            lblBank1.Text = "BANK1"

            ' The script group covers three things: the auto-start combo, the eight script enable
            ' boxes and the point-go enable box.
            gbxScriptSetup.Text = "スクリプト動作設定"
            ToolTip1.SetToolTip(cbxScrAutoStart, "電源投入後、自動実行するスクリプトＮｏ．を指定します。")
            ' A single label carries the headers for all nine enable columns, with runs of spaces
            ' between them. The number and order of the entries here should match ckbEnScript1 to
            ' ckbEnScript8 followed by ckbEnPointGo.
            lblScrpt1.Text = "スクリプトNo. 1   2   3   4   5   6   7   8   ポイントＧｏ"
            lblProgramEn.Text = "有効動作"
            ToolTip1.SetToolTip(lblProgramEn, "各スクリプト、ポイントＧｏ、それぞれの動作を有効にするかどうか設定")
            ' All nine enable check boxes get the same tooltip, one call each. The calls run out
            ' of numeric order (1, 2, point go, 3, 8, 4, 7, 5, 6), but every box is covered.
            ToolTip1.SetToolTip(ckbEnScript1, "チェックマークは動作許可されます。")
            ToolTip1.SetToolTip(ckbEnScript2, "チェックマークは動作許可されます。")
            lblScrMd.Text = "自動起動"
            ' vbCrLf splits the tooltip into two lines. The first describes auto-start on
            ' power-up; the second says the choice runs from disabled to a script number.
            ToolTip1.SetToolTip(lblScrMd, "電源投入時に、自動的にスクリプトを起動するかどうか設定" & vbCrLf &
                                                                "自動起動無効～自動起動スクリプト番号の選択")
            ToolTip1.SetToolTip(ckbEnPointGo, "チェックマークは動作許可されます。")
            ToolTip1.SetToolTip(ckbEnScript3, "チェックマークは動作許可されます。")
            ToolTip1.SetToolTip(ckbEnScript8, "チェックマークは動作許可されます。")
            ToolTip1.SetToolTip(ckbEnScript4, "チェックマークは動作許可されます。")
            ToolTip1.SetToolTip(ckbEnScript7, "チェックマークは動作許可されます。")
            ToolTip1.SetToolTip(ckbEnScript5, "チェックマークは動作許可されます。")
            ToolTip1.SetToolTip(ckbEnScript6, "チェックマークは動作許可されます。")
            ' The error group holds the error-handling script combo and four error-action combos:
            ' voltage, OT, motor and temperature.
            gbxConfig.Text = "エラー設定"
            ToolTip1.SetToolTip(cbxErrScript, "エラー処理を行うスクリプト番号の選択")
            ' In VB, a doubled quote inside a string literal yields one literal quote mark. The
            ' tooltip explains the codes shown in the combo: 01 self stop, 02 forced stop, n3 and
            ' n4 which also drive I/O channel n, and 6_ and 7_ which drive AD2 and AD3 instead of
            ' I/O.
            ToolTip1.SetToolTip(cbxErVoltage, """01：自己停止""ではスクリプト、モータともに停止し、" &
                                                                "動作情報取得コマンドのレスポンスを送信する。" & vbCrLf &
                                                                """02：強制停止""では強制停止コマンドを送信する。" & vbCrLf &
                                                                """n3:...""ではI/Oのnチャネルを出力して自己停止、" & vbCrLf &
                                                                """n4:...""ではI/Oのnチャネルを出力して" &
                                                                "強制停止コマンドを送信する。" & vbCrLf &
                                                                "SEED2 ""6_:..."",""7_:...""では、" &
                                                                "AD2,AD3をI/Oの代わりに出力する。")
            ' This is the same tooltip text as on cbxErVoltage. The four error combos share it
            ' verbatim, so a wording change must be repeated four times in each language branch.
            ToolTip1.SetToolTip(cbxErOt, """01：自己停止""ではスクリプト、モータともに停止し、" &
                                                                "動作情報取得コマンドのレスポンスを送信する。" & vbCrLf &
                                                                """02：強制停止""では強制停止コマンドを送信する。" & vbCrLf &
                                                                """n3:...""ではI/Oのnチャネルを出力して自己停止、" & vbCrLf &
                                                                """n4:...""ではI/Oのnチャネルを出力して" &
                                                                "強制停止コマンドを送信する。" & vbCrLf &
                                                                "SEED2 ""6_:..."",""7_:...""では、" &
                                                                "AD2,AD3をI/Oの代わりに出力する。")
            ' This is an identical copy for the motor error combo.
            ToolTip1.SetToolTip(cbxErMotor, """01：自己停止""ではスクリプト、モータともに停止し、" &
                                                                "動作情報取得コマンドのレスポンスを送信する。" & vbCrLf &
                                                                """02：強制停止""では強制停止コマンドを送信する。" & vbCrLf &
                                                                """n3:...""ではI/Oのnチャネルを出力して自己停止、" & vbCrLf &
                                                                """n4:...""ではI/Oのnチャネルを出力して" &
                                                                "強制停止コマンドを送信する。" & vbCrLf &
                                                                "SEED2 ""6_:..."",""7_:...""では、" &
                                                                "AD2,AD3をI/Oの代わりに出力する。")
            ' This is an identical copy for the temperature error combo.
            ToolTip1.SetToolTip(cbxErTemp, """01：自己停止""ではスクリプト、モータともに停止し、" &
                                                                "動作情報取得コマンドのレスポンスを送信する。" & vbCrLf &
                                                                """02：強制停止""では強制停止コマンドを送信する。" & vbCrLf &
                                                                """n3:...""ではI/Oのnチャネルを出力して自己停止、" & vbCrLf &
                                                                """n4:...""ではI/Oのnチャネルを出力して" &
                                                                "強制停止コマンドを送信する。" & vbCrLf &
                                                                "SEED2 ""6_:..."",""7_:...""では、" &
                                                                "AD2,AD3をI/Oの代わりに出力する。")
            ' The label and cbxErrScript carry the same tooltip, so hovering over either explains
            ' the script-number choice.
            lblErrScript.Text = "エラー処理スクリプト番号"
            ToolTip1.SetToolTip(lblErrScript, "エラー処理を行うスクリプト番号の選択")
            lblErVoltage.Text = "電圧"
            lblErOT.Text = "OT"
            lblFStopIO.Text = "強制停止"
            ' The tooltip covers two settings: whether I/O input can trigger a forced stop, and
            ' the Hi/Lo level of each of the four I/O bits used.
            ToolTip1.SetToolTip(lblFStopIO, "Ｉ/Ｏ入力による強制停止の有効/無効の選択" & vbCrLf &
                                                                "及び、使用する４ビットのＩＯ信号のＨｉ/Ｌｏの選択")
            lblErMotor.Text = "モータ"
            lblErTemp.Text = "温度"
            ' The overtravel label's tooltip names both directions and the per-bit Hi/Lo choice.
            ' The bit header and Hi/Lo captions are set further below through Label1 to Label8.
            lblOvrRMd.Text = "オーバートラベル"
            ToolTip1.SetToolTip(lblOvrRMd, "オーバートラベル検知の有効/無効と、マイナス側、" &
                                                                "プラス側、それぞれどのＩＯビットのＨｉ/Ｌｏに対応するか設定")
            ' This row concerns whether temperature, motor, OT and voltage errors are reported
            ' over the communication link.
            lblErrorSend.Text = "エラー時動作"
            ToolTip1.SetToolTip(lblErrorSend, "温度エラー、モータエラー、ＯＴ、電圧エラーの" &
                                                                "４つの項目で、エラー発生時に通信により" &
                                                                "通知するかどうか設定")
            ' The standard I/O group configures four I/O bits plus the AD pins, each with the same
            ' five modes as the extended banks.
            gbxIO.Text = "標準I/O設定"
            ToolTip1.SetToolTip(gbxIO, "４ビットのＩ/Ｏ、SEED2 ADそれぞれに、プルアップ入力、" &
                                                                "標準入力、プルダウン入力、出力、AD入力の設定。")
            lblOutputD.Text = "出力(外部変更不可)"
            ' Only AD3 and AD2 appear as columns. The tooltip states that AD0 and AD1 are fixed as
            ' analog inputs, so they have no selectable mode.
            lblADBit1.Text = "AD 3    2"
            ToolTip1.SetToolTip(lblADBit1, "※AD0,AD1はアナログ入力固定")
            ' The spacing in the header places the bit numbers 3 to 0 from left to right. The same
            ' pattern is repeated in the Bit headers further down.
            lblIOBit1.Text = "I/O 3    2    1    0"
            '-------------------------------------------------------------------
            lblADIn.Text = "アナログ入力"
            ' There are two output captions. This one is output that external commands may change;
            ' lblOutputD above is output they may not change.
            lblOutputE.Text = "出力(外部変更可)"
            lblPulDown.Text = "プルダウン"
            lblStandard.Text = "標準"
            lblPulUp.Text = "プルアップ"
            ' The external command group enables or disables the acceptance of I/O commands, motor
            ' commands, echo-back response and stop requests.
            gbxEnMotion.Text = "外部コマンド設定"
            ' All five enable check boxes get the same caption. Their meaning comes from the row
            ' labels assigned just after.
            ckbRespMd.Text = "有効"
            ckbScriptStopEn.Text = "有効"
            ckbIOEn.Text = "有効"
            ckbMotorStopEn.Text = "有効"
            ckbMotorComEn.Text = "有効"
            lblIOEn.Text = "I/O操作コマンド"
            ToolTip1.SetToolTip(lblIOEn, "Ｉ/Ｏ入力を受け付けるかどうか設定")
            lblMotorComEn.Text = "モータ動作コマンド"
            ToolTip1.SetToolTip(lblMotorComEn, "外部からのモータ動作コマンドを受け付けるかどうか設定")
            lblRespMd.Text = "レスポンス"
            ToolTip1.SetToolTip(lblRespMd, "外部からの通信コマンドをエコーバックするかどうか設定")
            ' The stop-mode row has two check boxes: ckbMotorStopEn for motor motion and
            ' ckbScriptStopEn for script execution, captioned by the next two labels.
            lblStpModeEn.Text = "停止モード受付"
            ToolTip1.SetToolTip(lblStpModeEn, "外部からの停止指令の受付、モータ動作、スクリプト動作、" &
                                                                "それぞれ、有効/無効の選択")
            lblMotorStop.Text = "モータ"
            lblScriptStop.Text = "スクリプト"
            ' The MS-suffixed forced-stop controls form a second set next to the plain ones
            ' handled near the end of this branch. Both sets get parallel text.
            lblFStopRsetActionMS.Text = "I/Oリセット時動作"
            ToolTip1.SetToolTip(lblFStopRsetActionMS, "強制停止処理を行うスクリプト番号の選択")

            lblFstpIOSet.Text = "I/O 設定"
            ToolTip1.SetToolTip(lblFstpIOSet, "強制停止に割り付けるI/Oの設定")
            ' The accept-mode caption goes on this label. The codes themselves are explained in
            ' the cbxFSTopModeMS tooltip below.
            lblFSTopIOSelMS.Text = "強制停止受付モード"
            ToolTip1.SetToolTip(lblFSTopIOSelMS, "Ｉ/Ｏ入力による強制停止の有効/無効の選択")
            lblFstpIONo.Text = "I/O No."
            ToolTip1.SetToolTip(lblFstpIONo, "強制停止に割り付けるI/O選択")
            ToolTip1.SetToolTip(cbxFStopRsetActionMS, "強制停止処理を行うスクリプト番号の選択")
            ToolTip1.SetToolTip(cbxFstpIOSet, "強制停止に割り付けるI/Oの設定")
            ' The tooltip lists the mode codes: 00 disabled, 01 enabled, and 11 to 81 to run
            ' script 1 to 8. The leading digit gives the script number.
            ToolTip1.SetToolTip(cbxFSTopModeMS, "強制停止受付と動作を選択。" & vbCrLf &
                                                                "00:無効、01：有効、11：スクリプト１実行" &
                                                                "～81：スクリプト８実行")
            ToolTip1.SetToolTip(cbxFstpIONo, "強制停止に割り付けるI/O選択")
            '-------------------------------------------------------------------
            lblOvrIOSet.Text = "I/O 設定"
            ToolTip1.SetToolTip(lblOvrIOSet, "オーバートラベルに割り付ける I/O の設定")
            lblOvrPIONo.Text = "プラス方向 I/O No."
            ToolTip1.SetToolTip(lblOvrPIONo, "オーバートラベルのプラス方向に割り付ける I/O No.")
            lblOvrMIONo.Text = "マイナス方向 I/O No."
            ToolTip1.SetToolTip(lblOvrMIONo, "オーバートラベルのマイナス方向に割り付ける I/O No.")
            ' The MS overtravel enable box reuses the generic enabled caption.
            ckbOverRunModeMS.Text = "有効"
            ToolTip1.SetToolTip(cbxOvrIOSet, "オーバートラベルに割り付ける I/O の設定")
            ToolTip1.SetToolTip(cbxOvrPIONo, "オーバートラベルのプラス方向に割り付ける I/O No.")
            ToolTip1.SetToolTip(cbxOvrMIONo, "オーバートラベルのマイナス方向に割り付ける I/O No.")
            '-------------------------------------------------------------------
            Label5.Text = "Lo."
            Label1.Text = "Hi."
            lblOvrunOrg.Text = "マイナス方向"
            ' Label3 and Label7 both show the four-bit header, one for each overtravel direction
            ' row.
            Label3.Text = "Bit  3    2    1    0"
            Label7.Text = "Bit  3    2    1    0"
            Label8.Text = "Lo."
            Label6.Text = "Hi."
            '-------------------------------------------------------------------
            ckbOverRunMode.Text = "有効"
            lblOTSide.Text = "プラス方向"
            ' The non-MS forced-stop mode combo gets the same code list as cbxFSTopModeMS.
            ToolTip1.SetToolTip(cbxFSTopMode, "強制停止受付と動作を選択。" & vbCrLf &
                                                                "00:無効、01：有効、11：スクリプト１実行～" &
                                                                "81：スクリプト８実行")
            ToolTip1.SetToolTip(cbxFStopRsetAction, "強制停止処理を行うスクリプト番号の選択")
            lblFSTopIOSel.Text = "強制停止受付モード"
            ToolTip1.SetToolTip(lblFSTopIOSel, "Ｉ/Ｏ入力による強制停止の有効/無効の選択")
            ' The reset-action label and cbxFStopRsetAction share the script-number tooltip.
            lblFStopRsetAction.Text = "I/Oリセット時動作"
            ToolTip1.SetToolTip(lblFStopRsetAction, "強制停止処理を行うスクリプト番号の選択")
            Label4.Text = "Lo."
            Label2.Text = "Hi."
            ' This bit header belongs to the forced-stop Hi/Lo rows labelled by Label2 and Label4.
            lblFStopHBit.Text = "Bit  3    2    1    0"
        Else
            '-------------------------------------------------------------------
            '   English
            '-------------------------------------------------------------------
            ファイルFToolStripMenuItem.Text = "File(&F)"
            開くOToolStripMenuItem.Text = "Open File(&O)"
            保存SToolStripMenuItem.Text = "Save File(&S)"
            終了XToolStripMenuItem.Text = "Exit(&X)"
            ' The English branch assigns the same controls in largely the same order as the
            ' Japanese branch. Keep the two in step when adding a control.
            lblNoteWriteReboot.Text = "After a write, reboot of SEED is necessary."
            ' The English ID caption is shorter than the Japanese one.
            LblSelectID.Text = "ID："
            btnUnlock.Text = "Unlock"
            ' As in the Japanese branch, SetToolTip overwrites whatever tip was set before.
            ToolTip1.SetToolTip(btnUnlock, "Unlock BASIC SETTING.")
            btnSend.Text = "Write SETTING"
            ToolTip1.SetToolTip(btnSend, "Send SETTING to selected SEED ID.")
            btnRomRead.Text = "Read SETTING"
            ToolTip1.SetToolTip(btnRomRead, "Read SETTING from selected SEED ID.")
            gbxMSExtendedIO.Text = "MS Extended I/O"
            ' Here the five modes are spelled out as Pull-up, Standard, Pull-down, Output and
            ' AD-in.
            ToolTip1.SetToolTip(gbxMSExtendedIO, "MS Extended I/O BANK SETTING, " &
                                                                "Pull-up, Standard, Pull-down, Output, AD-in.")
            lblBank4.Text = "BANK4"
            lblBank3.Text = "BANK3"
            lblBank2.Text = "BANK2"
            lblBank1.Text = "BANK1"

            gbxScriptSetup.Text = "Script Setting"
            ToolTip1.SetToolTip(cbxScrAutoStart, "Setup Automatic Run Script No. After Power ON.")
            ' A leading space and spaced-out numbers keep this header in the same single-label,
            ' column-spaced form as its Japanese counterpart.
            lblScrpt1.Text = " Script No. 1   2   3   4   5   6   7   8   Point Go"
            lblProgramEn.Text = "Program Enable to Run"
            ToolTip1.SetToolTip(lblProgramEn, "SETTING Enable / Disable to run the each " &
                                                                "Script and the Point Go Data.")
            ' This is the shared enable tooltip for all nine check boxes, again set one control at
            ' a time.
            ToolTip1.SetToolTip(ckbEnScript1, "The Checked Box is mean enable to run.")
            ToolTip1.SetToolTip(ckbEnScript2, "The Checked Box is mean enable to run.")
            lblScrMd.Text = "Automatic Run"
            ' The tooltip wraps at vbCrLf into a power-on sentence and a selection sentence.
            ToolTip1.SetToolTip(lblScrMd, "SETUP Automatic run the Script after Power On." & vbCrLf &
                                                                "Select Script no. Disable or Enable " &
                                                                "automatically to run.")
            ToolTip1.SetToolTip(ckbEnPointGo, "The Checked Box is mean enable to run.")
            ToolTip1.SetToolTip(ckbEnScript3, "The Checked Box is mean enable to run.")
            ToolTip1.SetToolTip(ckbEnScript8, "The Checked Box is mean enable to run.")
            ToolTip1.SetToolTip(ckbEnScript4, "The Checked Box is mean enable to run.")
            ToolTip1.SetToolTip(ckbEnScript7, "The Checked Box is mean enable to run.")
            ToolTip1.SetToolTip(ckbEnScript5, "The Checked Box is mean enable to run.")
            ToolTip1.SetToolTip(ckbEnScript6, "The Checked Box is mean enable to run.")
            gbxConfig.Text = "Error Setting"
            ToolTip1.SetToolTip(cbxErrScript, "Select Error Service Script No.")
            ' The English error-action tooltip has the same code structure as the Japanese one:
            ' 01, 02, n3, n4, 6_ and 7_. The line breaks in the source only split the literal and
            ' do not change the text.
            ToolTip1.SetToolTip(cbxErVoltage, """01:Self Outage"" is mean to outage Script and Motor, " &
                                                                "and send the response of Motion Information Command. " &
                                                                        vbCrLf &
                                                                """02:Forced Outage"" is mean to send the " &
                                                                "Forced Outage Command. " & vbCrLf &
                                                                """n3:..."" is mean to output I/O n Ch. and " &
                                                                "Self Outage. " & vbCrLf &
                                                                """n4:..."" is mean to output I/O n Ch. and to " &
                                                                "send Forced Outage Command. " & vbCrLf &
                                                                "SEED2 ""6_:..."",""7_:..."" is mean to output " &
                                                                "AD2,AD3 as I/O.")
            ' The same text for the OT combo, split at different points in the source. The runtime
            ' string is the same.
            ToolTip1.SetToolTip(cbxErOt, """01:Self Outage"" is mean to outage Script and Motor, " &
                                                                "and send the response of Motion " &
                                                                        "Information Command. " & vbCrLf &
                                                                """02:Forced Outage"" is mean to send the Forced " &
                                                                        "Outage Command. " & vbCrLf &
                                                                """n3:..."" is mean to output I/O n Ch. " &
                                                                        "and Self Outage. " & vbCrLf &
                                                                """n4:..."" is mean to output I/O n Ch. " &
                                                                        "and to send Forced Outage Command. " & vbCrLf &
                                                                "SEED2 ""6_:..."",""7_:..."" is mean to output " &
                                                                        "AD2,AD3 as I/O.")
            ' The same text for the motor combo.
            ToolTip1.SetToolTip(cbxErMotor, """01:Self Outage"" is mean to outage Script and Motor, " &
                                                                "and send the response of Motion " &
                                                                        "Information Command. " & vbCrLf &
                                                                """02:Forced Outage"" is mean to send the Forced " &
                                                                        "Outage Command. " & vbCrLf &
                                                                """n3:..."" is mean to output I/O n Ch. " &
                                                                        "and Self Outage. " & vbCrLf &
                                                                """n4:..."" is mean to output I/O n Ch. and to send " &
                                                                        "Forced Outage Command. " & vbCrLf &
                                                                "SEED2 ""6_:..."",""7_:..."" is mean to output " &
                                                                        "AD2,AD3 as I/O.")
            ' The same text for the temperature combo.
            ToolTip1.SetToolTip(cbxErTemp, """01:Self Outage"" is mean to outage Script and Motor, " &
                                                                "and send the response of Motion Information Command. " &
                                                                        vbCrLf &
                                                                """02:Forced Outage"" is mean to send the Forced " &
                                                                        "Outage Command. " & vbCrLf &
                                                                """n3:..."" is mean to output I/O n Ch. and " &
                                                                        "Self Outage. " & vbCrLf &
                                                                """n4:..."" is mean to output I/O n Ch. " &
                                                                        "and to send Forced Outage Command. " & vbCrLf &
                                                                "SEED2 ""6_:..."",""7_:..."" is mean to output " &
                                                                        "AD2,AD3 as I/O.")
            lblErrScript.Text = "Error Service Script No."
            ToolTip1.SetToolTip(lblErrScript, "Select Service Script No.")
            lblErVoltage.Text = "Voltage"
            lblErOT.Text = "OT"
            lblFStopIO.Text = "Forced Outage"
            ' A vbCrLf inside the concatenation starts a second tooltip line about signal level.
            ToolTip1.SetToolTip(lblFStopIO, "Select Enable / Disable Forced Outage " &
                                                                "by the I/O input " & vbCrLf &
                                                                "and I/O Signal Level")
            lblErMotor.Text = "Motor"
            lblErTemp.Text = "Temperature"
            lblOvrRMd.Text = "Over Travel"
            ToolTip1.SetToolTip(lblOvrRMd, "Setting for Enable / Disable Over Travel, and I/O Signal Level.")
            lblErrorSend.Text = "Error Action"
            ' This tooltip names CAN communication as the reporting path for the four error types.
            ToolTip1.SetToolTip(lblErrorSend, "Setting to post Temperature Error, Motor Error, " &
                                                                        "OT Error and Voltage Error by CAN " &
                                                                        "Communication, and select Error " &
                                                                        "service Script No.")
            gbxIO.Text = "Standard I/O Setting"
            ToolTip1.SetToolTip(gbxIO, "Setting Standard 4 bit I/O and SEED2 AD Pull-up, Standard, " &
                                                                        "Pull-down, Output, AD-in.")
            ' The two output captions are distinguished by whether external commands are refused
            ' or accepted.
            lblOutputD.Text = "Output(Refuse Ext.com.)"
            lblADBit1.Text = "AD 3    2"
            ' The AD note mirrors the Japanese one: only AD3 and AD2 have selectable modes.
            ToolTip1.SetToolTip(lblADBit1, "* AD0,AD1 Analog Input only.")
            lblIOBit1.Text = "I/O 3    2    1    0"
            '-------------------------------------------------------------------
            lblADIn.Text = "Analog Input"
            lblOutputE.Text = "Output(Accept Ext.com.)"
            lblPulDown.Text = "Pull-down"
            lblStandard.Text = "Standard"
            lblPulUp.Text = "Pull-up"
            gbxEnMotion.Text = "Command Input Setting"
            ' The same single Enable caption goes on all five command-input check boxes.
            ckbRespMd.Text = "Enable"
            ckbScriptStopEn.Text = "Enable"
            ckbIOEn.Text = "Enable"
            ckbMotorStopEn.Text = "Enable"
            ckbMotorComEn.Text = "Enable"
            lblIOEn.Text = "Input Signal"
            ToolTip1.SetToolTip(lblIOEn, "Setting Enable Input Signal")
            lblMotorComEn.Text = "Motor Command"
            ' The motor-command and response tooltips both refer to CAN communication.
            ToolTip1.SetToolTip(lblMotorComEn, "Setting Enable Input Motor Command from CAN " &
                                                                        "Communication.")
            lblRespMd.Text = "Response"
            ToolTip1.SetToolTip(lblRespMd, "Setting Enable Echo-back Command from " &
                                                                        "CAN Communication.")
            lblStpModeEn.Text = "Accept Stop Mode"
            ToolTip1.SetToolTip(lblStpModeEn, "Select Accept Stop Mode for Motor Motion and " &
                                                                        "Script Run.")
            lblMotorStop.Text = "Motor"
            lblScriptStop.Text = "Script"
            ' Captions and tooltips for the MS forced-stop set begin here.
            lblFStopRsetActionMS.Text = "Action of I/O Reset"
            ToolTip1.SetToolTip(lblFStopRsetActionMS, "Select Forced Ourage Service Script No.")

            lblFstpIOSet.Text = "I/O Setting"
            ToolTip1.SetToolTip(lblFstpIOSet, "I/O Level for Forced Outrage")
            lblFSTopIOSelMS.Text = "Accept Forced Outrage"
            ToolTip1.SetToolTip(lblFSTopIOSelMS, "Enable / Disable Accept Forced Outrage " &
                                                                            "from Input Signal.")
            lblFstpIONo.Text = "I/O No."
            ToolTip1.SetToolTip(lblFstpIONo, "I/O Assign for Forced Outrage")
            ToolTip1.SetToolTip(cbxFStopRsetActionMS, "Select Forced Outage Service Script No.")
            ToolTip1.SetToolTip(cbxFstpIOSet, "Setup Forced Outage I/O Signal Level")
            ' The mode codes are the same as in the Japanese tooltip: 00, 01, and 11 to 81 for
            ' scripts 1 to 8.
            ToolTip1.SetToolTip(cbxFSTopModeMS, "Select to accept Forced Outage and Action." &
                                                                    vbCrLf &
                                                                    "00:Disable, 01:Enable, " &
                                                                    "11:Run Script 1 - 81:Run Script 8")
            ToolTip1.SetToolTip(cbxFstpIONo, "Assign Forced Outage I/O.")
            '-------------------------------------------------------------------
            lblOvrIOSet.Text = "Input Signal Level"
            ToolTip1.SetToolTip(lblOvrIOSet, "Input Signal Level for Over Travel.")
            lblOvrPIONo.Text = "Plus Direction I/O No."
            ToolTip1.SetToolTip(lblOvrPIONo, "Assign I/O No. for Over Travel Plus Direction.")
            lblOvrMIONo.Text = "Minus Direction I/O No."
            ToolTip1.SetToolTip(lblOvrMIONo, "Assign I/O No. for Over Travel Minus Direction.")
            ckbOverRunModeMS.Text = "Enable"
            ToolTip1.SetToolTip(cbxOvrIOSet, "Setup Over travel I/O Signal Level.")
            ToolTip1.SetToolTip(cbxOvrPIONo, "Assign Plus Direction Over Travel I/O.")
            ToolTip1.SetToolTip(cbxOvrMIONo, "Assign Minus Direction Over Travel I/O.")
            '-------------------------------------------------------------------
            Label5.Text = "Lo."
            Label1.Text = "Hi."
            lblOvrunOrg.Text = "Minus Direction"
            Label3.Text = "Bit  3    2    1    0"
            Label7.Text = "Bit  3    2    1    0"
            Label8.Text = "Lo."
            Label6.Text = "Hi."
            '-------------------------------------------------------------------
            ckbOverRunMode.Text = "Enable"
            lblOTSide.Text = "Plus Direction"
            ' The non-MS forced-stop combo gets the same code list as its MS counterpart.
            ToolTip1.SetToolTip(cbxFSTopMode, "Select to Accept Forced Outage and Action." & vbCrLf &
                                                                    "00:Disable, 01:Enable, " &
                                                                    "11:Run Script 1 - 81:Run Script 8")
            ToolTip1.SetToolTip(cbxFStopRsetAction, "Select Forced Outage Service Script No.")
            lblFSTopIOSel.Text = "Forced Outrage Accept Mode"
            ToolTip1.SetToolTip(lblFSTopIOSel, "Select Enable / Disable Input Signal " &
                                                                    "for Forced Outrage")
            lblFStopRsetAction.Text = "I/O Reset Action"
            ToolTip1.SetToolTip(lblFStopRsetAction, "Select Forced Outrage Service Script No.")
            ' These are the last assignments. After this point every control touched by the
            ' Japanese branch has English text.
            Label4.Text = "Lo."
            Label2.Text = "Hi."
            lblFStopHBit.Text = "Bit  3    2    1    0"
        End If
    End Sub

    ''' <summary>
    ''' The read button gets the match colour only when the selected ID has no unsaved edits and its
    ''' read flag has bit 0 or bit 1 set. The index DispFixedID - 1 assumes a one-based ID, so
    ''' DispFixedID must be at least 1 and within both arrays, or an IndexOutOfRangeException is
    ''' raised. VB's And and Or do not short-circuit, so all three array reads always run. For
    ''' example, modify flag 0 and read flag 2 gives MatchColor; read flag 4 gives the default
    ''' colour; a modify flag of 1 gives the default colour whatever the read flag.
    ''' </summary>
    Private Sub btnRomRead_Color()
        If ((EditorMain.BasicConfigModifyFlag(EditorMain.DispFixedID - 1) = 0) And
            (((EditorMain.ReadBasicConfigFlag(EditorMain.DispFixedID - 1) And 1) = 1) Or
            ((EditorMain.ReadBasicConfigFlag(EditorMain.DispFixedID - 1) And 2) = 2))) Then
            ' DefineClass.MatchColor marks the "matches" state. No other colour besides the
            ' default one below is ever used here.
            btnRomRead.BackColor = EditorMain.DefineClass.MatchColor
        Else
            ' SystemColors.Control restores the normal button face. This clears a match colour
            ' left from an earlier call once edits are made or the flags change.
            btnRomRead.BackColor = System.Drawing.SystemColors.Control
        End If
    End Sub

End Class
