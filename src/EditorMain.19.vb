' Supplies every piece of user-facing text the editor form shows: dialog titles, warnings,
' confirmations, error messages, status-bar and tooltip text, and file-dialog filters, each in
' Japanese or English. Each function reads CommonClass.DisplayLanguge when it is called, and the
' value 0 selects Japanese while any other value selects English. Most functions return one of a
' paired _J/_E member; a few write the text inline as literals instead. Nothing is cached and no
' function depends on another, so they can be called in any order. A language change takes effect
' on the next call.
Partial Public Class EditorMain
	Inherits System.Windows.Forms.Form

#Region "言語依存文字列取得関数"
	''/' <summary>エラー用タイトルの取得</summary>
	Public Function TTL_ERR() As String
		' Only the exact value 0 selects Japanese. The values 1, 2, -1 or any other value fall to
		' the Else branch and yield English, so adding a third language would need a new branch in
		' every function here. A string a caller kept from an earlier call stays in the language
		' that was active then.
		If (CommonClass.DisplayLanguge = 0) Then
			Return TTL_ERR_J
		Else
			Return TTL_ERR_E
		End If
	End Function

	''/' <summary>ステータスバー用文字列の取得</summary>
	Public Function ERR_MSG_STATUS_BAR() As String
		' The status-bar error text follows the same two-way choice. A caller that fills the
		' status bar once and keeps the text must call again after a language switch to get the
		' other wording.
		If (CommonClass.DisplayLanguge = 0) Then
			Return ERR_MSG_STATUS_BAR_J
		Else
			Return ERR_MSG_STATUS_BAR_E
		End If
	End Function

	''/' <summary>ステータスバー用文字列の取得</summary>
	Public Function ToolTipID_L() As String
		' The left-hand ID tooltip is written inline rather than taken from a _J/_E pair, so
		' changing its wording means editing these two literals. ToolTipPDID_L returns exactly the
		' same two strings.
		If (CommonClass.DisplayLanguge = 0) Then
			Return "接続している ID"
		Else
			Return "Connected ID"
		End If
	End Function

	''/' <summary>ステータスバー用文字列の取得</summary>
	Public Function ToolTipID_R() As String
		' The right-hand ID tooltip comes from the paired members. Its left-hand partner is
		' inline, so the two halves of one tooltip are edited in different places.
		If (CommonClass.DisplayLanguge = 0) Then
			Return ToolTipID_R_J
		Else
			Return ToolTipID_R_E
		End If
	End Function

	''/' <summary>ステータスバー用文字列の取得</summary>
	Public Function ToolTipPDID_L() As String
		' These are the same literals as in ToolTipID_L. Editing one function without the other
		' makes the two left-hand tooltips differ.
		If (CommonClass.DisplayLanguge = 0) Then
			Return "接続している ID"
		Else
			Return "Connected ID"
		End If
	End Function

	''/' <summary>ステータスバー用文字列の取得</summary>
	Public Function ToolTipPDID_R() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return ToolTipPDID_R_J
		Else
			Return ToolTipPDID_R_E
		End If
	End Function

	''/' <summary>ボタンのツールチップ(スクリプトビュー用)取得関数</summary>
	Public Function BTN_SCRIPTSTOP_TTL() As String()
		' Returns a String array rather than a single string, and the language setting decides
		' which array is handed back. Any index a caller reads must exist in both the Japanese and
		' the English array, or it will fail under only one language.
		If (CommonClass.DisplayLanguge = 0) Then
			Return BTN_SCRIPTSTOP_TTL_J
		Else
			Return BTN_SCRIPTSTOP_TTL_E
		End If
	End Function

	''/' <summary>ボタンのツールチップ(スクリプトビュー用)取得関数</summary>
	Public Function BTN_SCRIPTSTOP_TOOLTIP() As String()
		' Goes with BTN_SCRIPTSTOP_TTL: that function gives the button titles and this one the
		' tooltips. Because both read the same setting at call time, calls made without a language
		' change between them return matching languages.
		If (CommonClass.DisplayLanguge = 0) Then
			Return BTN_SCRIPTSTOP_TOOLTIP_J
		Else
			Return BTN_SCRIPTSTOP_TOOLTIP_E
		End If
	End Function

	''/' <summary>警告用タイトルの取得</summary>
	Public Function TTL_WRN() As String
		' The warning title is chosen like the error title in TTL_ERR. A dialog that mixes a title
		' and a message fetched at different moments could show two languages if the setting
		' changes in between.
		If (CommonClass.DisplayLanguge = 0) Then
			Return TTL_WRN_J
		Else
			Return TTL_WRN_E
		End If
	End Function

	''/' <summary>警告メッセージ　スクリプト実行中に、ダウンロードは取得関数</summary>
	Public Function WRN_MSG_SCRP_EXEC() As String
		' This and WRN_MSG_SCRP_ACSS form one group for a running script: one covers a download
		' attempt, the other a general operation. The firmware pair below follows the same layout.
		If (CommonClass.DisplayLanguge = 0) Then
			Return WRN_MSG_SCRP_EXEC_J
		Else
			Return WRN_MSG_SCRP_EXEC_E
		End If
	End Function

	''/' <summary>警告メッセージ　スクリプト実行中操作　取得関数</summary>
	Public Function WRN_MSG_SCRP_ACSS() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return WRN_MSG_SCRP_ACSS_J
		Else
			Return WRN_MSG_SCRP_ACSS_E
		End If
	End Function

	''/' <summary>警告メッセージ　ファームウェア　ダウンロード中に、ダウンロードは取得関数</summary>
	Public Function WRN_MSG_FOUT_EXEC() As String
		' The firmware-download counterpart of WRN_MSG_SCRP_EXEC, selected by the same rule.
		If (CommonClass.DisplayLanguge = 0) Then
			Return WRN_MSG_FOUT_EXEC_J
		Else
			Return WRN_MSG_FOUT_EXEC_E
		End If
	End Function

	''/' <summary>警告メッセージ　ファームウェア　ダウンロード中に　操作の取得関数</summary>
	Public Function WRN_MSG_FOUT_ACSS() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return WRN_MSG_FOUT_ACSS_J
		Else
			Return WRN_MSG_FOUT_ACSS_E
		End If
	End Function


	''/' <summary>警告メッセージ　初期設定読み込み中　メッセージ取得関数</summary>
	Public Function WRN_MSG_CAN_ERROR() As String
		' Despite its name, this function returns the WRN_MSG_CAN_ERROR pair exactly as selected,
		' with no extra formatting applied here.
		If (CommonClass.DisplayLanguge = 0) Then
			Return WRN_MSG_CAN_ERROR_J
		Else
			Return WRN_MSG_CAN_ERROR_E
		End If
	End Function

	''/' <summary>確認用タイトルの取得</summary>
	Public Function CNF_MSG_CONF() As String
		' This confirmation title is chosen at call time like every other text in this class.
		If (CommonClass.DisplayLanguge = 0) Then
			Return CNF_MSG_CONF_J
		Else
			Return CNF_MSG_CONF_E
		End If
	End Function

	''/' <summary>確認メッセージ　読み込まれているデータが失われます。読み込みを行いますか？</summary>
	Public Function CNF_MSG_DAT_LOST() As String
		' The data-loss confirmation; CNF_MSG_DAT_OVR_LOST and CNF_MSG_SEL_DATA_LOST are separate
		' pairs with their own wording.
		If (CommonClass.DisplayLanguge = 0) Then
			Return CNF_MSG_DAT_LOST_J
		Else
			Return CNF_MSG_DAT_LOST_E
		End If
	End Function

	''/' <summary>スクリプト新規作成の場合メッセージ</summary>
	Public Function TTL_NEW() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return TTL_NEW_J
		Else
			Return TTL_NEW_E
		End If
	End Function

	''/' <summary>スクリプトファイルタイトル</summary>
	Public Function TTL_SCRP_FILE_READ() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return TTL_SCRP_FILE_READ_J
		Else
			Return TTL_SCRP_FILE_READ_E
		End If
	End Function


	''/' <summary>エラーメッセージ　確定されていない状態で保存はできません</summary>
	Public Function WRN_MSG_NO_FIXED() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return WRN_MSG_NO_FIXED_J
		Else
			Return WRN_MSG_NO_FIXED_E
		End If
	End Function

	''/' <summary>タイトル    スクリプト編集</summary>
	Public Function TTL_SCRP_EDIT() As String
		' Titles for the script editor, the basic setup and the motor setup come from three
		' different sources. The first two use paired members, while TTL_MOTOR_SETUP writes its
		' text inline.
		If (CommonClass.DisplayLanguge = 0) Then
			Return TTL_SCRP_EDIT_J
		Else
			Return TTL_SCRP_EDIT_E
		End If
	End Function

	''/' <summary>タイトル    基本設定　モータ設定</summary>
	Public Function TTL_BASIC_SETUP() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return TTL_BASIC_SETUP_J
		Else
			Return TTL_BASIC_SETUP_E
		End If
	End Function

		''/' <summary>タイトル    基本設定　モータ設定</summary>
	Public Function TTL_MOTOR_SETUP() As String
		' The motor initial-setup title is an inline literal pair, so its wording is edited here
		' rather than alongside the other titles.
		If (CommonClass.DisplayLanguge = 0) Then
			Return "モータ初期設定"
		Else
			Return "Motor Initial Setup"
		End If
	End Function

	''/' <summary>初期設定パラメータが、ソフトウェアのバージョンとおいて、互換性がない場合の警告メッセージ</summary>
	Public Function WRN_MSG_INCONPATI() As String
		' Returns the incompatibility warning text as stored, with no formatting applied here.
		If (CommonClass.DisplayLanguge = 0) Then
			Return WRN_MSG_INCONPATI_J
		Else
			Return WRN_MSG_INCONPATI_E
		End If
	End Function

	''/' <summary>警告メッセージ　　編集中のデータに不整合がある場合</summary>
	Public Function WRN_MSG_EDT_MISSMATCH() As String
		' WRN_MSG_EDT_MISSMATCH gives the message and TTL_EDIT_MISMATCH the title for a data
		' mismatch during editing. Both choose their language by the same rule.
		If (CommonClass.DisplayLanguge = 0) Then
			Return WRN_MSG_EDT_MISSMATCH_J
		Else
			Return WRN_MSG_EDT_MISSMATCH_E
		End If
	End Function

	''/' <summary>警告メッセージ　スクリプトデータ不整合</summary>
	Public Function TTL_EDIT_MISMATCH() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return TTL_EDIT_MISMATCH_J
		Else
			Return TTL_EDIT_MISMATCH_E
		End If
	End Function

	''/' <summary>確認メッセージ　　すでに読み込まれているデータがあったとき</summary>
	Public Function CNF_MSG_DAT_OVR_LOST() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return CNF_MSG_DAT_OVR_LOST_J
		Else
			Return CNF_MSG_DAT_OVR_LOST_E
		End If
	End Function

	''/' <summary>ダイアログのファイルフィルター</summary>
	Public Function OPEN_FILE_FILTER() As String
		' If a caller assigns this to a FileDialog.Filter, both the Japanese and the English text
		' must keep the description|pattern pair layout, or the dialog rejects the value with an
		' ArgumentException. MSG_FREE_FILE_NAME returns this same pair.
		If (CommonClass.DisplayLanguge = 0) Then
			Return OPEN_FILE_FILTER_J
		Else
			Return OPEN_FILE_FILTER_E
		End If
	End Function

	''/' <summary>タイトル 編集時のエラー</summary>
	Public Function TTL_ERR_EDIT() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return TTL_ERR_EDIT_J
		Else
			Return TTL_ERR_EDIT_E
		End If
	End Function

	''/' <summary>タイトル 編集時のエラー</summary>
	Public Function ERR_MSG_UNDO_LINE() As String
		' Returns the undo-line error message. ERR_MSG_UNDO_NODATA below has its own pair for the
		' case where there is no undo data at all.
		If (CommonClass.DisplayLanguge = 0) Then
			Return ERR_MSG_UNDO_LINE_J
		Else
			Return ERR_MSG_UNDO_LINE_E
		End If
	End Function

	''/' <summary>編集時のもと戻すデータがないときのメッセージ</summary>
	Public Function ERR_MSG_UNDO_NODATA() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return ERR_MSG_UNDO_NODATA_J
		Else
			Return ERR_MSG_UNDO_NODATA_E
		End If
	End Function

	''/' <summary>切り取り　単一行の時　切り取ってよろしいですか？のメッセージ</summary>
	Public Function CNF_MSG_CUT_ONE() As String
		' Cutting has two confirmation texts: CNF_MSG_CUT_ONE for a single line and
		' CNF_MSG_CUT_LINES for a multi-line selection. The caller picks between them by selection
		' size; nothing here counts lines.
		If (CommonClass.DisplayLanguge = 0) Then
			Return CNF_MSG_CUT_ONE_J
		Else
			Return CNF_MSG_CUT_ONE_E
		End If
	End Function

	''/' <summary>切り取り　複数行選択の時　切り取ってよろしいですか？のメッセージ</summary>
	Public Function CNF_MSG_CUT_LINES() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return CNF_MSG_CUT_LINES_J
		Else
			Return CNF_MSG_CUT_LINES_E
		End If
	End Function

	''/' <summary>切り取りの時に、切り取り開始行に分岐のある性のメッセージ </summary>
	Public Function WRN_MSG_DEL_BRANCH_UNRESOLVED() As String
		' The cut, insert and clear operations each have their own unresolved-branch warning (DEL,
		' INS and CLR). Changing the wording of one does not change the other two.
		If (CommonClass.DisplayLanguge = 0) Then
			Return WRN_MSG_DEL_BRANCH_UNRESOLVED_J
		Else
			Return WRN_MSG_DEL_BRANCH_UNRESOLVED_E
		End If
	End Function

	''/' <summary>切り取りの時に、切り取る行が複数行のタイトロー</summary>
	Public Function TTL_CUT_LINES() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return TTL_CUT_LINES_J
		Else
			Return TTL_CUT_LINES_E
		End If
	End Function


	''/' <summary>貼り付けの時に、確認メッセージ</summary>
	Public Function CNF_MSG_PASTE_LINES() As String
		' Paste has the most messages: a confirmation, branch warnings, two kinds of step overflow
		' and two kinds of line overflow, plus the TTL_PASTE_LINES title. Each is a separate pair
		' chosen independently.
		If (CommonClass.DisplayLanguge = 0) Then
			Return CNF_MSG_PASTE_LINES_J
		Else
			Return CNF_MSG_PASTE_LINES_E
		End If
	End Function

	''/' <summary>貼り付けの時に、分岐において、現在のステップ数を超える段数が必要の警告メッセージ</summary>
	Public Function WRN_MSG_BRANCH_OVERFLOW_STEP() As String
		' This branch-overflow warning and WRN_MSG_OVERFLOW_LOST_STEP are separate texts. The code
		' here does no step arithmetic; it only selects text.
		If (CommonClass.DisplayLanguge = 0) Then
			Return WRN_MSG_BRANCH_OVERFLOW_STEP_J
		Else
			Return WRN_MSG_BRANCH_OVERFLOW_STEP_E
		End If
	End Function

	''/' <summary>貼り付けの時に、確認開始行や終了行に分岐条件が合った時のメッセージ</summary>
	Public Function WRN_MSG_PASTE_BRANCH() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return WRN_MSG_PASTE_BRANCH_J
		Else
			Return WRN_MSG_PASTE_BRANCH_E
		End If
	End Function

	''/' <summary>貼り付けの時に、分岐条件を満たせなくなる場合本当に貼り付けてよいかの警告メッセージ</summary>
	Public Function WRN_MSG_OVERFLOW_LOST_STEP() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return WRN_MSG_OVERFLOW_LOST_STEP_J
		Else
			Return WRN_MSG_OVERFLOW_LOST_STEP_E
		End If
	End Function

	''/' <summary>貼り付けの時に、指定行数以降のステップがすでに代入されている場合本当によいかを問う警告メッセージ</summary>
	Public Function WRN_MSG_OVERFLOW_USED_DATA() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return WRN_MSG_OVERFLOW_USED_DATA_J
		Else
			Return WRN_MSG_OVERFLOW_USED_DATA_E
		End If
	End Function

	''/' <summary>貼り付けの時に、タイトル</summary>
	Public Function TTL_PASTE_LINES() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return TTL_PASTE_LINES_J
		Else
			Return TTL_PASTE_LINES_E
		End If
	End Function

	''/' <summary>貼り付けの時に、行数が超えてしまった場合の警告メッセージ</summary>
	Public Function WRN_MSG_PASTE_OVERFLOW_LINES() As String
		' This and WRN_MSG_OVERFLOW_LINE are two distinct overflow messages with their own pairs,
		' so both need updating if the wording about line limits changes.
		If (CommonClass.DisplayLanguge = 0) Then
			Return WRN_MSG_PASTE_OVERFLOW_LINES_J
		Else
			Return WRN_MSG_PASTE_OVERFLOW_LINES_E
		End If
	End Function


	''/' <summary>背貼り付けの時に、超える２</summary>
	Public Function WRN_MSG_OVERFLOW_LINE() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return WRN_MSG_OVERFLOW_LINE_J
		Else
			Return WRN_MSG_OVERFLOW_LINE_E
		End If
	End Function

	''' <summary>
	''' 編集バッファ／切り取りバッファにとじこまれしたデータ不整合
	''' </summary>
	Public Function ERR_MSG_EDIT_BUFFER_MISMATCH() As String
		' Returns the edit-buffer mismatch error, and TTL_EDIT_INTERNAL_ERROR gives the matching
		' title. Both are selected by the same rule.
		If (CommonClass.DisplayLanguge = 0) Then
			Return ERR_MSG_EDIT_BUFFER_MISMATCH_J
		Else
			Return ERR_MSG_EDIT_BUFFER_MISMATCH_E
		End If
	End Function

	''/' <summary>スクリプトデータ不整合</summary>
	Public Function TTL_EDIT_INTERNAL_ERROR() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return TTL_EDIT_INTERNAL_ERROR_J
		Else
			Return TTL_EDIT_INTERNAL_ERROR_E
		End If
	End Function

	''/' <summary>分岐アドレス自動計算　タイトル</summary>
	Public Function TTL_BRANCH_AUTO_CALC() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return TTL_BRANCH_AUTO_CALC_J
		Else
			Return TTL_BRANCH_AUTO_CALC_E
		End If
	End Function

	''/' <summary>分岐アドレス自動計算 確認メッセージ</summary>
	Public Function CNF_MSG_BRANCH_AUTO_CALC() As String
		' The branch-address auto-calculation confirmation goes with the TTL_BRANCH_AUTO_CALC
		' title just above.
		If (CommonClass.DisplayLanguge = 0) Then
			Return CNF_MSG_BRANCH_AUTO_CALC_J
		Else
			Return CNF_MSG_BRANCH_AUTO_CALC_E
		End If
	End Function

	''/' <summary>挿入の時に、確認メッセージ</summary>
	Public Function CNF_MSG_INSERT() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return CNF_MSG_INSERT_J
		Else
			Return CNF_MSG_INSERT_E
		End If
	End Function

	''/' <summary>挿入の時に、分岐において、開始行や終了行に分岐条件が合った時のメッセージ</summary>
	Public Function WRN_MSG_INS_BRANCH_UNRESOLVED() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return WRN_MSG_INS_BRANCH_UNRESOLVED_J
		Else
			Return WRN_MSG_INS_BRANCH_UNRESOLVED_E
		End If
	End Function

	''/' <summary>挿入の時に、タイトル</summary>
	Public Function TTL_INSERT_LINES() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return TTL_INSERT_LINES_J
		Else
			Return TTL_INSERT_LINES_E
		End If
	End Function

	''/' <summary>行クリアーの時</summary>
	Public Function CNF_MSG_SEL_BLANK() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return CNF_MSG_SEL_BLANK_J
		Else
			Return CNF_MSG_SEL_BLANK_E
		End If
	End Function

	''/' <summary>行クリアの時に、分岐において、開始行や終了行に分岐条件が合った時のメッセージ</summary>
	Public Function WRN_MSG_CLR_BRANCH_UNRESOLVED() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return WRN_MSG_CLR_BRANCH_UNRESOLVED_J
		Else
			Return WRN_MSG_CLR_BRANCH_UNRESOLVED_E
		End If
	End Function

	''/' <summary>挿入の時に、タイトル</summary>
	Public Function TTL_CLEAR_LINES() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return TTL_CLEAR_LINES_J
		Else
			Return TTL_CLEAR_LINES_E
		End If
	End Function

	''/' <summary>初期設定パラメータは変更してないのに変更点ありとして警告（ステッピングモータドライブ）</summary>
	Public Function WRN_MSG_STEPPER_DRIVE() As String
		' Five warnings cover initial-setup parameters reported as changed: stepper drive,
		' brushless drive, DC drive, stepper ON and brushless ON. Each has its own pair, with no
		' shared wording between them.
		If (CommonClass.DisplayLanguge = 0) Then
			Return WRN_MSG_STEPPER_DRIVE_J
		Else
			Return WRN_MSG_STEPPER_DRIVE_E
		End If
	End Function

	''/' <summary>初期設定パラメータは変更してないのに変更点ありとして警告（ブラシレスDCドライブ）</summary>
	Public Function WRN_MSG_BL_DRIVE() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return WRN_MSG_BL_DRIVE_J
		Else
			Return WRN_MSG_BL_DRIVE_E
		End If
	End Function

	''/' <summary>初期設定パラメータは変更してないのに変更点ありとして警告（DCドライブ）</summary>
	Public Function WRN_MSG_DC_DRIVE() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return WRN_MSG_DC_DRIVE_J
		Else
			Return WRN_MSG_DC_DRIVE_E
		End If
	End Function

	''/' <summary>初期設定パラメータは変更してないのに変更点ありとして警告（ステッピングモータON指令）</summary>
	Public Function WRN_MSG_STTEPER_ON() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return WRN_MSG_STTEPER_ON_J
		Else
			Return WRN_MSG_STTEPER_ON_E
		End If
	End Function

	''/' <summary>初期設定パラメータは変更してないのに変更点ありとして警告（ブラシレスON指令）</summary>
	Public Function WRN_MSG_BL_ON() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return WRN_MSG_BL_ON_J
		Else
			Return WRN_MSG_BL_ON_E
		End If
	End Function

	''' <summary>
	''' 編集中のデータを参照のタイトル
	''' </summary>
	Public Function TTL_VIEW_MWMORY_LINE() As String
		' Returns the memory-line view title; UNT_LINE below supplies the unit word for lines,
		' also by language.
		If (CommonClass.DisplayLanguge = 0) Then
			Return TTL_VIEW_MWMORY_LINE_J
		Else
			Return TTL_VIEW_MWMORY_LINE_E
		End If
	End Function

	''' <summary>
	''' 行
	''' </summary>
	Public Function UNT_LINE() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return UNT_LINE_J
		Else
			Return UNT_LINE_E
		End If
	End Function



	''/' <summary>スクリプト実行中の場合の警告メッセージ</summary>
	Public Function WRN_MSG_SCRP_MOTR_RUN() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return WRN_MSG_SCRP_MOTR_RUN_J
		Else
			Return WRN_MSG_SCRP_MOTR_RUN_E
		End If
	End Function


	''/' <summary>CANケーブル未接続の場合にウィンドウズメッセージ</summary>
	Public Function WRN_MSG_CABL_CONNECT() As String
		' Returns the warning for an unconnected CAN cable, chosen by the same rule as the other
		' warnings.
		If (CommonClass.DisplayLanguge = 0) Then
			Return WRN_MSG_CABL_CONNECT_J
		Else
			Return WRN_MSG_CABL_CONNECT_E
		End If
	End Function


	''/' <summary>編集されているスクリプトが保存されてないエラーメッセージ</summary>
	Public Function WRN_MSG_ACTIVE_NOTREAD_SCRP() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return WRN_MSG_ACTIVE_NOTREAD_SCRP_J
		Else
			Return WRN_MSG_ACTIVE_NOTREAD_SCRP_E
		End If
	End Function

	''' <summary>
	''' 確認メッセージ　一括読込みの確認　メッセージ　すべてのデータを読み込みますか？
	''' </summary>
	Public Function CNF_MSG_BATCH_READ() As String
		' The batch-read confirmation pairs with TTL_BATCH_READ, and the batch-write confirmation
		' with TTL_BATCH_WRITE further down. Each is chosen independently at call time.
		If (CommonClass.DisplayLanguge = 0) Then
			Return CNF_MSG_BATCH_READ_J
		Else
			Return CNF_MSG_BATCH_READ_E
		End If
	End Function

	''' <summary>
	''' 一括読込みのタイトル
	''' </summary>
	Public Function TTL_BATCH_READ() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return TTL_BATCH_READ_J
		Else
			Return TTL_BATCH_READ_E
		End If
	End Function

	''' <summary>
	''' 一括書込みの時に、すべてで選択してないと警告
	''' </summary>
	Public Function WRN_MSG_SEL_BEFORE() As String
		' The batch-write warnings cover two conditions: nothing selected, and a locked item in
		' the selection. The lock case also has a title of its own (TTL_LOCKED_SELECT_ITEM).
		If (CommonClass.DisplayLanguge = 0) Then
			Return WRN_MSG_SEL_BEFORE_J
		Else
			Return WRN_MSG_SEL_BEFORE_E
		End If
	End Function

	''' <summary>
	''' 一括書込みの時に、選択された項目にロックされているものが含まれている場合のメッセージ
	''' </summary>
	Public Function WRN_MSG_BATCH_WRT_LOCK() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return WRN_MSG_BATCH_WRT_LOCK_J
		Else
			Return WRN_MSG_BATCH_WRT_LOCK_E
		End If
	End Function

	''' <summary>
	''' 一括書込みの時に、選択された項目にロックされているもののタイトル
	''' </summary>
	Public Function TTL_LOCKED_SELECT_ITEM() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return TTL_LOCKED_SELECT_ITEM_J
		Else
			Return TTL_LOCKED_SELECT_ITEM_E
		End If
	End Function


	''' <summary>
	''' 一括書込みの確認メッセージ　すべてのデータを書き込みますか？
	''' </summary>
	Public Function CNF_MSG_BATCH_WRITE() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return CNF_MSG_BATCH_WRITE_J
		Else
			Return CNF_MSG_BATCH_WRITE_E
		End If
	End Function

	''' <summary>
	''' 一括書込みのタイトル
	''' </summary>
	Public Function TTL_BATCH_WRITE() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return TTL_BATCH_WRITE_J
		Else
			Return TTL_BATCH_WRITE_E
		End If
	End Function

	''' <summary>
	''' 基本設定タブの設定が変更されました。
	''' </summary>
	Public Function CNF_MSG_CHANGE_X_OF_BASIC_SETUP() As String
		' The Japanese text is an inline literal while the English text comes from a member. The
		' {0} is a composite-format placeholder, so a caller is expected to fill in the ID, for
		' example String.Format(text, 3) gives the text for ID 3. The English member must keep a
		' {0} as well, or the ID silently drops out under English.
		If (CommonClass.DisplayLanguge = 0) Then
			Return "ID {0} の基本設定が変更されました。"
		Else
			Return CNF_MSG_CHANGE_X_OF_BASIC_SETUP_E
		End If
	End Function

	''' <summary>
	''' モータタブの設定が変更されました。
	''' </summary>
	Public Function CNF_MSG_CHANGE_X_OF_MOTOR_SETUP() As String
		If (CommonClass.DisplayLanguge = 0) Then
			' The motor-setup change message is selected from its pair. Any placeholder in it has
			' to be filled in by the caller, as with the basic-setup message.
			Return CNF_MSG_CHANGE_X_OF_MOTOR_SETUP_J
		Else
			Return CNF_MSG_CHANGE_X_OF_MOTOR_SETUP_E
		End If
	End Function

	Public Function CNF_MSG_CON_MSG_RECONECT() As String
		' Returns the reconnection confirmation text, selected the same way.
		If (CommonClass.DisplayLanguge = 0) Then
			Return CNF_MSG_CON_MSG_RECONECT_J
		Else
			Return CNF_MSG_CON_MSG_RECONECT_E
		End If
	End Function

	''' <summary>
	''' 編集中を再起動するタイトル
	''' </summary>
	Public Function TTL_RESTART_NOTICE() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return TTL_RESTART_NOTICE_J
		Else
			Return TTL_RESTART_NOTICE_E
		End If
	End Function


	''/' <summary>エラーメッセージ　スクリプト一括転送中に例外が発生</summary>
	Public Function ERR_MSG_EXCEPTION_BATCH_TRANSMIT_SCRIPT() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return ERR_MSG_EXCEPTION_BATCH_TRANSMIT_SCRIPT_J
		Else
			Return ERR_MSG_EXCEPTION_BATCH_TRANSMIT_SCRIPT_E
		End If
	End Function

	Public Function TTL_UNEXPECTED_ERR() As String
		' Returns the unexpected-error title. The batch script-transmission exception message
		' above is a separate pair.
		If (CommonClass.DisplayLanguge = 0) Then
			Return TTL_UNEXPECTED_ERR_J
		Else
			Return TTL_UNEXPECTED_ERR_E
		End If
	End Function

	''/' <summary>フォルダ一括読込み：「すべてのフォルダの設定を読み込みますか？」</summary>
	Public Function CNF_MSG_READ_FOLDER_BROWSER() As String
		' The folder batch-read texts that follow cover the start confirmation, the data-loss
		' confirmation, the title, multiple-file and same-name-script notices, and the
		' folder-not-found error with its title.
		If (CommonClass.DisplayLanguge = 0) Then
			Return CNF_MSG_READ_FOLDER_BROWSER_J
		Else
			Return CNF_MSG_READ_FOLDER_BROWSER_E
		End If
	End Function
	''/' <summary>フォルダ一括読込み：「読み込まれているデータが失われます。読み込みを行いますか？」</summary>
	Public Function CNF_MSG_SEL_DATA_LOST() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return CNF_MSG_SEL_DATA_LOST_J
		Else
			Return CNF_MSG_SEL_DATA_LOST_E
		End If
	End Function

	''/' <summary>フォルダ一括読込み：タイトル「一括読込み」</summary>
	Public Function TTL_BATCH_FILE_READ() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return TTL_BATCH_FILE_READ_J
		Else
			Return TTL_BATCH_FILE_READ_E
		End If
	End Function
	''/' <summary>フォルダ一括読込み：「複数のScriptファイルが選択されています。」</summary>
	Public Function CNF_MSG_FOUND_MULTI_FILE() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return CNF_MSG_FOUND_MULTI_FILE_J
		Else
			Return CNF_MSG_FOUND_MULTI_FILE_E
		End If
	End Function

	''/' <summary>フォルダ一括読込み：フォルダ選択タイトル</summary>
	Public Function TTL_SEL_READ_FOLDER() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return TTL_SEL_READ_FOLDER_J
		Else
			Return TTL_SEL_READ_FOLDER_E
		End If
	End Function


	''/' <summary>フォルダ一括読込み：IDに対するフォルダが見つかりません。</summary>
	Public Function CNF_MSG_UNFOUND_FOLDER() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return CNF_MSG_UNFOUND_FOLDER_J
		Else
			Return CNF_MSG_UNFOUND_FOLDER_E
		End If
	End Function

	''/' <summary>フォルダ一括読込み：ID対応フォルダ検索　エラー</summary>
	Public Function TTL_READ_FOLDER_ERROR() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return TTL_READ_FOLDER_ERROR_J
		Else
			Return TTL_READ_FOLDER_ERROR_E
		End If
	End Function

	''/' <summary>フォルダ一括読込み：「フォルダ内に複数の同じ名称のScriptファイルがあります。」</summary>
	Public Function CNF_MSG_FOUND_SAME_SCRIPT() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return CNF_MSG_FOUND_SAME_SCRIPT_J
		Else
			Return CNF_MSG_FOUND_SAME_SCRIPT_E
		End If
	End Function

	''/' <summary>フォルダ一括読込み：「複数の同じScriptファイルの中から選択してください。」</summary>
	Public Function TTL_SEL_SCRIPT() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return TTL_SEL_SCRIPT_J
		Else
			Return TTL_SEL_SCRIPT_E
		End If
	End Function

	''/' <summary>一括読込み：ファイル読込処理　時例外</summary>
	Public Function ERR_MSG_EXCEPTION_FILE_READ() As String
		' The texts returned here come from the FILE_BATCH_READ pair, so editing that pair changes
		' what this function shows.
		If (CommonClass.DisplayLanguge = 0) Then
			Return ERR_MSG_EXCEPTION_FILE_BATCH_READ_J
		Else
			Return ERR_MSG_EXCEPTION_FILE_BATCH_READ_E
		End If
	End Function

	''/' <summary>フォルダ一括保存：「すべてのフォルダの設定をここに保存しますか？」</summary>
	Public Function CNF_MSG_SEL_FOLDER() As String
		' Folder batch save has its own confirmation, overwrite prompt, title and exception
		' message. These are kept apart from the batch-read texts above.
		If (CommonClass.DisplayLanguge = 0) Then
			Return CNF_MSG_SEL_FOLDER_J
		Else
			Return CNF_MSG_SEL_FOLDER_E
		End If
	End Function
	''/' <summary>フォルダ一括保存：「フォルダ内にすでに同様のファイルがあります。上書きしますか？」</summary>
	Public Function CNF_MSG_FOLDER_OVER_WRT() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return CNF_MSG_FOLDER_OVER_WRT_J
		Else
			Return CNF_MSG_FOLDER_OVER_WRT_E
		End If
	End Function

	''/' <summary>フォルダ一括保存：タイトル「一括保存」</summary>
	Public Function TTL_BATCH_FILE_WRT() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return TTL_BATCH_FILE_WRT_J
		Else
			Return TTL_BATCH_FILE_WRT_E
		End If
	End Function

	''/' <summary>一括保存：ファイル保存　時の例外</summary>
	Public Function ERR_MSG_EXCEPTION_FILE_BATCH_SAVE() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return ERR_MSG_EXCEPTION_FILE_BATCH_SAVE_J
		Else
			Return ERR_MSG_EXCEPTION_FILE_BATCH_SAVE_E
		End If
	End Function

	''/' <summary>CAN内ＲＡＭデータ読込みエラー(初期設定)</summary>
	Public Function ERR_MSG_CAN_NOTREAD_SETUP_FOR_EDIT() As String
		' Two messages cover a failure to read the CAN device's RAM: one for initial setup and one
		' for motor setup display.
		If (CommonClass.DisplayLanguge = 0) Then
			Return ERR_MSG_CAN_NOTREAD_SETUP_FOR_EDIT_J
		Else
			Return ERR_MSG_CAN_NOTREAD_SETUP_FOR_EDIT_E
		End If
	End Function
	''/' <summary>CAN内ＲＡＭデータ読込みエラー(モータセットアップ)</summary>
	Public Function ERR_MSG_CAN_MOTOR_SETUP_FORR_DISP() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return ERR_MSG_CAN_MOTOR_SETUP_FORR_DISP_J
		Else
			Return ERR_MSG_CAN_MOTOR_SETUP_FORR_DISP_E
		End If
	End Function

	''/' <summary>ＳＥＥＤに接続されていないのに選択している時</summary>
	Public Function WRN_MSG_NO_CONNECT() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return WRN_MSG_NO_CONNECT_J
		Else
			Return WRN_MSG_NO_CONNECT_E
		End If
	End Function

	''/' <summary>確定後で、書き込み未確定の場合</summary>
	Public Function WRN_MSG_DISP_ONLY() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return WRN_MSG_DISP_ONLY_J
		Else
			Return WRN_MSG_DISP_ONLY_E
		End If
	End Function

	''/' <summary>編集確定　編集対象操作選択タイトル</summary>
	Public Function TTL_FIXED_SETUP() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return TTL_FIXED_SETUP_J
		Else
			Return TTL_FIXED_SETUP_E
		End If
	End Function


	''/' <summary>ＳＥＥＤに接続されていないため</summary>
	Public Function WRN_MSG_NOT_CONNECT_NO_CHANGE() As String
		' The Japanese text is an inline literal identical to the one in
		' WRN_MSG_UNCONNECT_NOT_CHANGE, while each function takes its English text from a
		' different member. So under English the two can read differently even though under
		' Japanese they match.
		If (CommonClass.DisplayLanguge = 0) Then
			Return "現在選択されているＳＥＥＤは、接続されていませんので、変更はできません。"
		Else
			Return WRN_MSG_NOT_CONNECT_NO_CHANGE_E
		End If
	End Function

	''/' <summary>メモリーロック設定</summary>
	Public Function TTL_MEMORY_LOCK_SETUP() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return TTL_MEMORY_LOCK_SETUP_J
		Else
			Return TTL_MEMORY_LOCK_SETUP_E
		End If
	End Function

	''/' <summary>他のＰＣより書き込みを行なっている為書き込みがブロックされました。書き込み先を変更してください。</summary>
	Public Function CNF_MSG_ID_BLOCK() As String
		' The lock-related texts cover a write blocked from another PC, a successful unlock, a
		' successful lock, and a failed unlock with its title, each as its own pair.
		If (CommonClass.DisplayLanguge = 0) Then
			Return CNF_MSG_ID_BLOCK_J
		Else
			Return CNF_MSG_ID_BLOCK_E
		End If
	End Function

	''/' <summary>ロック解除に成功しました。</summary>
	Public Function CNF_MSG_UNLOCKED() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return CNF_MSG_UNLOCKED_J
		Else
			Return CNF_MSG_UNLOCKED_E
		End If
	End Function

	''/' <summary>ロックされました。</summary>
	Public Function CNF_MSG_LOCKED() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return CNF_MSG_LOCKED_J
		Else
			Return CNF_MSG_LOCKED_E
		End If
	End Function

	''/' <summary>ロック解除に失敗しました。</summary>
	Public Function ERR_MSG_UNLOCK_FAIL() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return ERR_MSG_UNLOCK_FAIL_J
		Else
			Return ERR_MSG_UNLOCK_FAIL_E
		End If
	End Function

	''/' <summary>ロック解除失敗　タイトル</summary>
	Public Function TTL_UNLOCK_FAIL() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return TTL_UNLOCK_FAIL_J
		Else
			Return TTL_UNLOCK_FAIL_E
		End If
	End Function

	''/' <summary>ＳＥＥＤに接続されていないため</summary>
	Public Function WRN_MSG_UNCONNECT_NOT_CHANGE() As String
		If (CommonClass.DisplayLanguge = 0) Then
			' This literal matches the one in WRN_MSG_NOT_CONNECT_NO_CHANGE character for
			' character. Changing the Japanese wording means editing both.
			Return "現在選択されているＳＥＥＤは、接続されていませんので、変更はできません。"
		Else
			Return WRN_MSG_UNCONNECT_NOT_CHANGE_E
		End If
	End Function

	''/' <summary>再読み込みされました。</summary>
	Public Function WRN_MSG_RENEWED() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return WRN_MSG_RENEWED_J
		Else
			Return WRN_MSG_RENEWED_E
		End If
	End Function

	''/' <summary>Msg File Save</summary>
	Public Function CNF_MSG_SAVE_BASIC_FILE() As String
		' Three save confirmations for basic, motor and fixed files each have their own pair, even
		' though their summaries read alike.
		If (CommonClass.DisplayLanguge = 0) Then
			Return CNF_MSG_SAVE_BASIC_FILE_J
		Else
			Return CNF_MSG_SAVE_BASIC_FILE_E
		End If
	End Function

	''/' <summary>Msg File Name</summary>
	Public Function MSG_FREE_FILE_NAME() As String
		' This returns the OPEN_FILE_FILTER pair, the same text OPEN_FILE_FILTER() gives, so a
		' change to that filter changes this result too.
		If (CommonClass.DisplayLanguge = 0) Then
			Return OPEN_FILE_FILTER_J
		Else
			Return OPEN_FILE_FILTER_E
		End If
	End Function

	''/' <summary>エラーメッセージ　CAN経由で、エラーレスポンス</summary>
	Public Function ERR_MSG_CANUSB_ERROR_RESPONSE() As String
		' Returns the CAN error-response message, chosen by the same rule.
		If (CommonClass.DisplayLanguge = 0) Then
			Return ERR_MSG_CANUSB_ERROR_RESPONSE_J
		Else
			Return ERR_MSG_CANUSB_ERROR_RESPONSE_E
		End If
	End Function

	''/' <summary>警告メッセージ　モータ最大電流の変更</summary>
	Public Function WRN_MSG_MOTOR_MAX_CURRENT() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return WRN_MSG_MOTOR_MAX_CURRENT_J
		Else
			Return WRN_MSG_MOTOR_MAX_CURRENT_E
		End If
	End Function

	''/' <summary>Msg File Save</summary>
	Public Function CNF_MSG_SAVE_MOTOR_FILE() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return CNF_MSG_SAVE_MOTOR_FILE_J
		Else
			Return CNF_MSG_SAVE_MOTOR_FILE_E
		End If
	End Function

	''/' <summary>警告メッセージ　モータのOFFの操作確認</summary>
	Public Function WRN_MSG_MOTOR_OFF_CONFIRM() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return WRN_MSG_MOTOR_OFF_CONFIRM_J
		Else
			Return WRN_MSG_MOTOR_OFF_CONFIRM_E
		End If
	End Function

	''/' <summary>警告メッセージ　ブラシレスパルスモード設定</summary>
	Public Function ERR_MSG_MT_ENC_PULSE() As String
		' ERR_MSG_MT_ENC_PULSE gives the message and TTL_ERR_MT_ENC_PULSE the title for the
		' brushless pulse-mode error. Both follow the 0-means-Japanese rule.
		If (CommonClass.DisplayLanguge = 0) Then
			Return ERR_MSG_MT_ENC_PULSE_J
		Else
			Return ERR_MSG_MT_ENC_PULSE_E
		End If
	End Function

	''/' <summary>警告メッセージ　ブラシレスパルスモード設定</summary>
	Public Function TTL_ERR_MT_ENC_PULSE() As String
		If (CommonClass.DisplayLanguge = 0) Then
			Return TTL_ERR_MT_ENC_PULSE_J
		Else
			Return TTL_ERR_MT_ENC_PULSE_E
		End If
	End Function

	''/' <summary>Msg File Save</summary>
	Public Function CNF_MSG_SAVE_FIXED_FILE() As String
		' This is the last text in the class, and it is selected exactly like the basic and motor
		' save confirmations.
		If (CommonClass.DisplayLanguge = 0) Then
			Return CNF_MSG_SAVE_FIXED_FILE_J
		Else
			Return CNF_MSG_SAVE_FIXED_FILE_E
		End If
	End Function
#End Region

End Class
