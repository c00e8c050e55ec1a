' Returns the editor form's user-facing messages, dialog titles, tooltips and button captions in
' one of two languages. Each member is a parameterless function that reads the shared
' CommonClass.DisplayLanguge setting when called. It returns the Japanese text when that setting
' equals 0 and the English text for any other value. Most functions choose between two members
' whose names end in _J and _E, while some return inline literals for one or both languages.
' Nothing is cached and no function keeps state, so a language change takes effect on the next
' call and call order never matters. Several results are composite-format templates with {0} and
' {1} slots that callers fill, so the two language versions of one message need the same slots.
Partial Public Class EditorMain
    Inherits Form

    ''' <summary>
    ''' Every function below has this same shape. One read of the shared setting decides which of
    ''' two prebuilt strings to return, and no formatting, trimming or joining of those strings
    ''' happens here.
    ''' </summary>
    Public Function CNF_MSG_OPEN_FIXED_FILE() As String
        ' Only an exact value of 0 selects Japanese. Values such as 1, 2 or -1 all fall through to
        ' the Else branch and get the English text rather than raising an error, so English is the
        ' default for any language code other than 0.
        If CommonClass.DisplayLanguge = 0 Then
            Return CNF_MSG_OPEN_FIXED_FILE_J
        Else
            Return CNF_MSG_OPEN_FIXED_FILE_E
        End If
    End Function

    Public Function CNF_MSG_OPEN_BASIC_FILE() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return CNF_MSG_OPEN_BASIC_FILE_J
        Else
            Return CNF_MSG_OPEN_BASIC_FILE_E
        End If
    End Function

    Public Function CNF_MSG_OPEN_MOTOR_FILE() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return CNF_MSG_OPEN_MOTOR_FILE_J
        Else
            Return CNF_MSG_OPEN_MOTOR_FILE_E
        End If
    End Function

    ''' <summary>
    ''' Returns a caption rather than a message body. Because it is recomputed on each call, a
    ''' dialog that stored an earlier result keeps the old language until it calls this again.
    ''' </summary>
    Public Function TTL_ABOUT_EDITOR() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return TTL_ABOUT_EDITOR_J
        Else
            Return TTL_ABOUT_EDITOR_E
        End If
    End Function

    ''' <summary>
    ''' This and ERR_MSG_NOT_CONNECTED and WRN_MSG_NOT_EXECUTE_UNCONNECT are separate functions
    ''' reading separate pairs. Editing the wording of one leaves the others unchanged even where
    ''' the messages look alike.
    ''' </summary>
    Public Function WRN_MSG_NOT_CONNECT() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return WRN_MSG_NOT_CONNECT_J
        Else
            Return WRN_MSG_NOT_CONNECT_E
        End If
    End Function

    ''' <summary>
    ''' Both branches read the _J/_E pair. The number of format arguments a caller may pass is
    ''' therefore set by those members rather than by this function.
    ''' </summary>
    Public Function ERR_MSG_VERGET_TIMEOUT() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return ERR_MSG_VERGET_TIMEOUT_J
        Else
            Return ERR_MSG_VERGET_TIMEOUT_E
        End If
    End Function

    ''' <summary>
    ''' The Japanese branch returns an inline template instead of a _J member, so the Japanese
    ''' wording is edited here while the English wording lives in ERR_MSG_TRGGET_TIMEOUT_E. In the
    ''' Japanese text, {0} follows "ID" and {1} sits inside the parentheses before the seconds unit.
    ''' For example, String.Format(ERR_MSG_TRGGET_TIMEOUT(), 3, 5) puts 3 after ID and 5 inside the
    ''' brackets.
    ''' </summary>
    Public Function ERR_MSG_TRGGET_TIMEOUT() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return "ID{0}の目標位置取得でタイムアウト( {1} 秒)が発生しました。"
        Else
            Return ERR_MSG_TRGGET_TIMEOUT_E
        End If
    End Function

    Public Function ERR_MSG_IOGET_TIMEOUT() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return ERR_MSG_IOGET_TIMEOUT_J
        Else
            Return ERR_MSG_IOGET_TIMEOUT_E
        End If
    End Function

    ''' <summary>
    ''' Uses the same two-slot Japanese layout as ERR_MSG_TRGGET_TIMEOUT. A caller that passes only
    ''' one argument leaves {1} without a value, and String.Format then throws FormatException.
    ''' </summary>
    Public Function ERR_MSG_ADGET_TIMEOUT() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return "ID{0}のAD情報取得でタイムアウト( {1} 秒)が発生しました。"
        Else
            Return ERR_MSG_ADGET_TIMEOUT_E
        End If
    End Function

    ''' <summary>
    ''' String.Format ignores arguments beyond the highest slot. A third value passed with this
    ''' template is dropped without error.
    ''' </summary>
    Public Function ERR_MSG_SENSGET_TIMEOUT() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return "ID{0}のシステムセンサ情報取得でタイムアウト( {1} 秒)が発生しました。"
        Else
            Return ERR_MSG_SENSGET_TIMEOUT_E
        End If
    End Function


    ''' <summary>
    ''' The inline Japanese timeout templates differ only in the noun before the timeout phrase.
    ''' Because their slot order is identical, the ID comes first and the seconds second for each of
    ''' them.
    ''' </summary>
    Public Function ERR_MSG_CURGET_TIMEOUT() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return "ID{0}の電流値取得でタイムアウト( {1} 秒)が発生しました。"
        Else
            Return ERR_MSG_CURGET_TIMEOUT_E
        End If
    End Function

    Public Function ERR_MSG_BAD_ID_RESPONSE() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return ERR_MSG_BAD_ID_RESPONSE_J
        Else
            Return ERR_MSG_BAD_ID_RESPONSE_E
        End If
    End Function

    Public Function ERR_MSG_ID_COMM_OUT() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return ERR_MSG_ID_COMM_OUT_J
        Else
            Return ERR_MSG_ID_COMM_OUT_E
        End If
    End Function

    ''' <summary>
    ''' This is distinct from ERR_MSG_BAD_ID_RESPONSE despite the similar name. Each function reads
    ''' its own pair, so changing one message does not change the other.
    ''' </summary>
    Public Function ERR_MSG_BAD_ID_BAD_RESPONSE() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return ERR_MSG_BAD_ID_BAD_RESPONSE_J
        Else
            Return ERR_MSG_BAD_ID_BAD_RESPONSE_E
        End If
    End Function

    ''' <summary>
    ''' Both branches return, so control never reaches End Function. The function therefore never
    ''' yields Nothing.
    ''' </summary>
    Public Function ERR_MSG_MT_INFO_TIMEOUT() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return "ID{0}の動作情報取得でタイムアウト( {1} 秒)が発生しました。"
        Else
            Return ERR_MSG_MT_INFO_TIMEOUT_E
        End If

    End Function

    ''' <summary>
    ''' The Japanese text is inline with one {0} slot placed after "ID :" and is written with
    ''' full-width letters. The run of spaces at the end of the literal is part of the returned
    ''' message.
    ''' </summary>
    Public Function WRN_MSG_MS_POINT_DATA_NO_SUPPORT() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return "ID : {0} のＭＳには対応しておりません。    "
        Else
            Return WRN_MSG_MS_POINT_DATA_NO_SUPPORT_E

        End If
    End Function

    ''' <summary>
    ''' Neither Japanese literal in this or the preceding function is formatted here. This one has
    ''' no braces at all, so it can be shown as is, without String.Format.
    ''' </summary>
    Public Function TTL_NOT_SUPPORT_MS_POINT_DATA() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return "ＭＳ未対応"
        Else
            Return TTL_NOT_SUPPORT_MS_POINT_DATA_E

        End If
    End Function


    Public Function TTL_SEL_READ_ID() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return TTL_SEL_READ_ID_J
        Else
            Return TTL_SEL_READ_ID_E

        End If
    End Function


    Public Function TTL_FILE_READ() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return TTL_FILE_READ_J
        Else
            Return TTL_FILE_READ_E

        End If
    End Function

    Public Function TTL_POINT_DATA_FILE_READ() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return TTL_POINT_DATA_FILE_READ_J
        Else
            Return TTL_POINT_DATA_FILE_READ_E

        End If
    End Function


    Public Function ERR_MSG_POIN_DATA_READ() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return ERR_MSG_POIN_DATA_READ_J
        Else
            Return ERR_MSG_POIN_DATA_READ_E

        End If
    End Function


    Public Function TTL_SEL_WRITE_ID() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return TTL_SEL_WRITE_ID_J
        Else
            Return TTL_SEL_WRITE_ID_E

        End If
    End Function


    Public Function TTL_POINT_DATA_FILE_WRITE() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return TTL_POINT_DATA_FILE_WRITE_J
        Else
            Return TTL_POINT_DATA_FILE_WRITE_E

        End If
    End Function


    Public Function ERR_MSG_POINT_DATA_SAVE() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return ERR_MSG_POINT_DATA_SAVE_J
        Else
            Return ERR_MSG_POINT_DATA_SAVE_E

        End If
    End Function

    Public Function CNF_MSG_POINT_DATA_DELETE() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return CNF_MSG_POINT_DATA_DELETE_J
        Else
            Return CNF_MSG_POINT_DATA_DELETE_E

        End If
    End Function

    Public Function TTL_POINT_DATA_CUT_LINE() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return TTL_POINT_DATA_CUT_LINE_J
        Else
            Return TTL_POINT_DATA_CUT_LINE_E

        End If
    End Function

    Public Function CNF_MSG_POINT_DATA_INSERT() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return CNF_MSG_POINT_DATA_INSERT_J
        Else
            Return CNF_MSG_POINT_DATA_INSERT_E

        End If
    End Function

    Public Function TTL_POINT_DATA_INSERT_LINE() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return TTL_POINT_DATA_INSERT_LINE_J
        Else
            Return TTL_POINT_DATA_INSERT_LINE_E

        End If
    End Function

    Public Function CNF_MSG_MASTER_TIME_CPOY() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return CNF_MSG_MASTER_TIME_CPOY_J
        Else
            Return CNF_MSG_MASTER_TIME_CPOY_E

        End If
    End Function

    Public Function TTL_SEL_MASTER() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return TTL_SEL_MASTER_J
        Else
            Return TTL_SEL_MASTER_E

        End If
    End Function


    Public Function WRN_MSG_NOT_EXECUTE_UNCONNECT() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return WRN_MSG_NOT_EXECUTE_UNCONNECT_J
        Else
            Return WRN_MSG_NOT_EXECUTE_UNCONNECT_E

        End If
    End Function

    Public Function TTL_VERIFY() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return TTL_VERIFY_J
        Else
            Return TTL_VERIFY_E

        End If
    End Function

    ''' <summary>
    ''' Returns a prefix, not a template. Both literals end in "= " so the caller can append the
    ''' number; for example, "Error Count = " &amp; 4 gives "Error Count = 4". CNF_MSG_ERROR_COUNT
    ''' returns the same two literals, so a wording change made in only one of them leaves the other
    ''' showing the old text.
    ''' </summary>
    Public Function CNF_MSG_VERIFY_ERR_COUNT() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return "エラー・カウント = "
        Else
            Return "Error Count = "

        End If
    End Function

    Public Function CNF_MSG_CONTINUE_OK() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return CNF_MSG_CONTINUE_OK_J
        Else
            Return CNF_MSG_CONTINUE_OK_E

        End If
    End Function

    ''' <summary>
    ''' Button captions come back as plain strings. A control whose Text is set from this once keeps
    ''' that language until it is set again, because nothing here notifies the form of a language
    ''' change.
    ''' </summary>
    Public Function BTN_TEXT_CANCEL() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return BTN_TEXT_CANCEL_J
        Else
            Return BTN_TEXT_CANCEL_E

        End If
    End Function

    Public Function CNF_MSG_MODEIFY_CANCEL() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return CNF_MSG_MODEIFY_CANCEL_J
        Else
            Return CNF_MSG_MODEIFY_CANCEL_E

        End If
    End Function

    Public Function BTN_TEXT_CLOSE() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return BTN_TEXT_CLOSE_J
        Else
            Return BTN_TEXT_CLOSE_E

        End If
    End Function


    Public Function TTL_ERR_LABEL() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return TTL_ERR_LABEL_J
        Else
            Return TTL_ERR_LABEL_E

        End If
    End Function

    Public Function CNF_MSG_ERR_LABEL_CONTENTS() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return CNF_MSG_ERR_LABEL_CONTENTS_J
        Else
            Return CNF_MSG_ERR_LABEL_CONTENTS_E

        End If
    End Function

    Public Function TOOLTip_LOCKED_CANNOT_WRITE() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return TOOLTip_LOCKED_CANNOT_WRITE_J
        Else
            Return TOOLTip_LOCKED_CANNOT_WRITE_E

        End If
    End Function

    Public Function TOOLTip_UNLOCK_BASIC_SETUP_MOUSE() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return TOOLTip_UNLOCK_BASIC_SETUP_MOUSE_J
        Else
            Return TOOLTip_UNLOCK_BASIC_SETUP_MOUSE_E
        End If
    End Function

    ''' <summary>
    ''' Declared without an As clause, so the return type is Object. The selected member is handed
    ''' back typed as Object, and a caller that needs a String, such as ToolTip.SetToolTip, relies
    ''' on implicit conversion.
    ''' </summary>
    Public Function TOOLTip_UNLOCKED()
        If CommonClass.DisplayLanguge = 0 Then
            Return TOOLTip_UNLOCKED_J
        Else
            Return TOOLTip_UNLOCKED_E
        End If
    End Function

    Public Function TOOLTip_LOCK_BASIC_SETUP_MOUSE() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return TOOLTip_LOCK_BASIC_SETUP_MOUSE_J
        Else
            Return TOOLTip_LOCK_BASIC_SETUP_MOUSE_E
        End If
    End Function


    ''' <summary>
    ''' Like TOOLTip_UNLOCKED, this function and the three that follow it through
    ''' TOOLTip_UNLOCK_PROGRAM_MOUSE return Object. The other tooltip functions declare As String,
    ''' so the lock and unlock variants for the same area can differ in return type.
    ''' </summary>
    Public Function ToolTip_MS_NO_SUPPORT_MOTOR()
        If CommonClass.DisplayLanguge = 0 Then
            Return ToolTip_MS_NO_SUPPORT_MOTOR_J
        Else
            Return ToolTip_MS_NO_SUPPORT_MOTOR_E
        End If
    End Function

    Public Function TOOLTip_UNLOCK_MOTOR_SETUP_MOUSE()
        If CommonClass.DisplayLanguge = 0 Then
            Return TOOLTip_UNLOCK_MOTOR_SETUP_MOUSE_J
        Else
            Return TOOLTip_UNLOCK_MOTOR_SETUP_MOUSE_E
        End If
    End Function

    Public Function TOOLTip_LOCK_MOTOR_SETUP_MOUSE()
        If CommonClass.DisplayLanguge = 0 Then
            Return TOOLTip_LOCK_MOTOR_SETUP_MOUSE_J
        Else
            Return TOOLTip_LOCK_MOTOR_SETUP_MOUSE_E
        End If
    End Function

    Public Function TOOLTip_UNLOCK_PROGRAM_MOUSE()
        If CommonClass.DisplayLanguge = 0 Then
            Return TOOLTip_UNLOCK_PROGRAM_MOUSE_J
        Else
            Return TOOLTip_UNLOCK_PROGRAM_MOUSE_E
        End If
    End Function

    Public Function TOOLTip_LOCK_PROGRAM_MOUSE() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return TOOLTip_LOCK_PROGRAM_MOUSE_J
        Else
            Return TOOLTip_LOCK_PROGRAM_MOUSE_E
        End If
    End Function


    Public Function TOOLTip_LOCK() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return TOOLTip_LOCK_J
        Else
            Return TOOLTip_LOCK_E
        End If
    End Function

    Public Function TOOLTip_UNLOCK() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return TOOLTip_UNLOCK_J
        Else
            Return TOOLTip_UNLOCK_E
        End If
    End Function


    Public Function ERR_MSG_SCRIPT_READ_N_LINE() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return ERR_MSG_SCRIPT_READ_N_LINE_J
        Else
            Return ERR_MSG_SCRIPT_READ_N_LINE_E
        End If

    End Function


    ''' <summary>
    ''' This is separate from CNF_MSG_CONTINUE_OK and reads a different pair. Picking the wrong one
    ''' changes only the text shown, not anything this class does.
    ''' </summary>
    Public Function CNF_MSG_CONTINUE() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return CNF_MSG_CONTINUE_J
        Else
            Return CNF_MSG_CONTINUE_E
        End If
    End Function


    ''' <summary>
    ''' Both language texts are inline literals. Both wordings therefore live in this function
    ''' rather than in a _J/_E pair, and TTL_SERIAL_PORT below follows the same pattern.
    ''' </summary>
    Public Function TTL_SCRIPT_READ() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return "スクリプト読み取りエラー"
        Else
            Return "Script Read Error"
        End If
    End Function

    Public Function ERR_MSG_SCRIPT_RECEIVE() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return ERR_MSG_SCRIPT_RECEIVE_J
        Else
            Return ERR_MSG_SCRIPT_RECEIVE_E
        End If

    End Function


    Public Function ERR_MSG_SERIAL_CLOSE_BUFFER_LEFT() As String
        If CommonClass.DisplayLanguge = 0 Then
            ' The Japanese template joins three lines with vbCrLf and ends with one more, so any
            ' text appended after it starts on a fresh line. {0} follows the read-buffer label and
            ' {1} the write-buffer label. For example,
            ' String.Format(ERR_MSG_SERIAL_CLOSE_BUFFER_LEFT(), 12, 0) shows 12 on the second line
            ' and 0 on the third. The English text comes from the _E member, which needs the same
            ' two slots for one call to serve both languages.
            Return "シリアルポート・クローズ直前で、バッファにデータが残っています。" & vbCrLf &
                "リードバッファ：{0}" & vbCrLf &
                "ライトバッファ：{1}" & vbCrLf
        Else
            Return ERR_MSG_SERIAL_CLOSE_BUFFER_LEFT_E
        End If
    End Function

    Public Function TTL_SERIAL_PORT() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return "シリアルポート"
        Else
            Return "Serial Port"
        End If
    End Function


    Public Function TTL_PASSWORD_CHANGE() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return TTL_PASSWORD_CHANGE_J
        Else
            Return TTL_PASSWORD_CHANGE_E
        End If

    End Function


    Public Function CNF_MSG_PASSWORD() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return CNF_MSG_PASSWORD_J
        Else
            Return CNF_MSG_PASSWORD_E
        End If

    End Function

    Public Function ERR_MSG_PASSWORD() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return ERR_MSG_PASSWORD_J
        Else
            Return ERR_MSG_PASSWORD_E
        End If

    End Function


    Public Function TTL_PASWORD_ERROR() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return TTL_PASWORD_ERROR_J
        Else
            Return TTL_PASWORD_ERROR_E
        End If

    End Function

    Public Function CNF_MSG_PASWORD_CHANGED() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return CNF_MSG_PASWORD_CHANGED_J
        Else
            Return CNF_MSG_PASWORD_CHANGED_E
        End If

    End Function
    Public Function TTL_COMPLETE_PASSWORD_CHANGE() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return TTL_COMPLETE_PASSWORD_CHANGE_J
        Else
            Return TTL_COMPLETE_PASSWORD_CHANGE_E
        End If

    End Function

    Public Function ERR_CONFIRM_PASSWORD() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return ERR_CONFIRM_PASSWORD_J
        Else
            Return ERR_CONFIRM_PASSWORD_E
        End If

    End Function
    Public Function TTL_ERR_NEW_PASWORD() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return TTL_ERR_NEW_PASWORD_J
        Else
            Return TTL_ERR_NEW_PASWORD_E
        End If
    End Function

    Public Function ERR_MSG_OLD_PASSWORD() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return ERR_MSG_OLD_PASSWORD_J
        Else
            Return ERR_MSG_OLD_PASSWORD_E
        End If

    End Function
    Public Function TTL_ERR_OLD_PASSWORD() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return TTL_ERR_OLD_PASSWORD_J
        Else
            Return TTL_ERR_OLD_PASSWORD_E
        End If
    End Function

    Public Function WRN_MSG_NO_SEED() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return WRN_MSG_NO_SEED_J
        Else
            Return WRN_MSG_NO_SEED_E
        End If

    End Function

    Public Function TTL_INFO() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return TTL_INFO_J
        Else
            Return TTL_INFO_E
        End If

    End Function


    Public Function CNF_MSG_SCRIPT_VERIFY_CHECK() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return CNF_MSG_SCRIPT_VERIFY_CHECK_J
        Else
            Return CNF_MSG_SCRIPT_VERIFY_CHECK_E
        End If
    End Function

    ''' <summary>
    ''' Returns the same text as CNF_MSG_VERIFY_ERR_COUNT. It contains no braces, so joining a
    ''' number with &amp; is enough, and passing it through String.Format changes nothing.
    ''' </summary>
    Public Function CNF_MSG_ERROR_COUNT() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return "エラー・カウント = "
        Else
            Return "Error Count = "
        End If
    End Function


    Public Function CNF_MSG_POINT_VERIFY() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return CNF_MSG_POINT_VERIFY_J
        Else
            Return CNF_MSG_POINT_VERIFY_E
        End If
    End Function


    Public Function ERR_MSG_DIFFERENT_POINT_RESP() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return ERR_MSG_DIFFERENT_POINT_RESP_J
        Else
            Return ERR_MSG_DIFFERENT_POINT_RESP_E
        End If
    End Function

    Public Function ERR_MSG_DIFFERENT_ID_RESP() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return ERR_MSG_DIFFERENT_ID_RESP_J
        Else
            Return ERR_MSG_DIFFERENT_ID_RESP_E
        End If
    End Function

    Public Function ERR_MSG_CANUSB_RESP_ERR() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return ERR_MSG_CANUSB_RESP_ERR_J
        Else
            Return ERR_MSG_CANUSB_RESP_ERR_E
        End If
    End Function


    Public Function ERR_MSG_NO_RESPONSE_SEC() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return ERR_MSG_NO_RESPONSE_SEC_J
        Else
            Return ERR_MSG_NO_RESPONSE_SEC_E
        End If
    End Function


    Public Function ERR_MSG_CANUSB_S8_FAIL() As String


        If CommonClass.DisplayLanguge = 0 Then
            Return ERR_MSG_CANUSB_S8_FAIL_J
        Else
            Return ERR_MSG_CANUSB_S8_FAIL_E
        End If
    End Function

    Public Function CNF_MSG_SETUP_MODIFIED() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return CNF_MSG_SETUP_MODIFIED_J
        Else
            Return CNF_MSG_SETUP_MODIFIED_E
        End If
    End Function


    Public Function CNF_MSG_SAVE_MODIFIED_SETUP() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return CNF_MSG_SAVE_MODIFIED_SETUP_J
        Else
            Return CNF_MSG_SAVE_MODIFIED_SETUP_E
        End If
    End Function

    Public Function TTL_SAVE_SETUP() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return TTL_SAVE_SETUP_J
        Else
            Return TTL_SAVE_SETUP_E
        End If
    End Function

    Public Function CNF_MSG_DISCARD_SETUP() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return CNF_MSG_DISCARD_SETUP_J
        Else
            Return CNF_MSG_DISCARD_SETUP_E
        End If
    End Function

    Public Function WRN_MSG_STOP_BIT_NONE() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return WRN_MSG_STOP_BIT_NONE_J
        Else
            Return WRN_MSG_STOP_BIT_NONE_E
        End If
    End Function

    ''' <summary>
    ''' Both languages are inline and share one {0} slot, which each version places right after
    ''' "ID". For example, String.Format(ERR_MSG_RENEW_BASIC_SETUP_ROM_FAIL(), 2) gives "The Renew
    ''' of the ID 2 Basic Setup might fail." in English.
    ''' </summary>
    Public Function ERR_MSG_RENEW_BASIC_SETUP_ROM_FAIL() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return "ID {0} の基本設定のROM更新が失敗した可能性があります。"
        Else
            Return "The Renew of the ID {0} Basic Setup might fail."
        End If


    End Function

    Public Function TTL_WRN_BASIC_SETUP_RENEW_FAIL() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return TTL_WRN_BASIC_SETUP_RENEW_FAIL_J

        Else
            Return TTL_WRN_BASIC_SETUP_RENEW_FAIL_E

        End If

    End Function


    ''' <summary>
    ''' The Japanese text is an inline one-slot template, while the English text comes from
    ''' CNF_MSG_RENEW_BASIC_SETUP_E. The caller's single ID argument has to suit both.
    ''' </summary>
    Public Function CNF_MSG_RENEW_BASIC_SETUP() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return "ID {0} の基本設定が変更されました。"
        Else
            Return CNF_MSG_RENEW_BASIC_SETUP_E
        End If
    End Function


    Public Function ERR_MSG_SEND_BASIC_SETUP_ABORTED() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return ERR_MSG_SEND_BASIC_SETUP_ABORTED_J
        Else
            Return ERR_MSG_SEND_BASIC_SETUP_ABORTED_E
        End If

    End Function

    Public Function ERR_MSG_NOT_COMPLETE_RENEW_ROM() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return ERR_MSG_NOT_COMPLETE_RENEW_ROM_J
        Else
            Return ERR_MSG_NOT_COMPLETE_RENEW_ROM_E
        End If

    End Function

    Public Function ERR_MSG_NOT_CONNECTED() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return ERR_MSG_NOT_CONNECTED_J
        Else
            Return ERR_MSG_NOT_CONNECTED_E
        End If

    End Function

    ''' <summary>
    ''' Mirrors the basic-setup version above with the same single {0} slot. The two are independent
    ''' literals, so wording shared between them has to be edited in both places to stay parallel.
    ''' </summary>
    Public Function ERR_MSG_RENEW_MOTOR_SETUP_ROM_FAIL() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return "ID {0} のモータ設定のROM更新が失敗した可能性があります。"
        Else
            Return "The Renew of the ID {0} Motor Setup might fail."
        End If


    End Function

    Public Function CNF_MSG_CON_MSG_RECONECT_CONFIRM() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return CNF_MSG_CON_MSG_RECONECT_CONFIRM_J
        Else
            Return CNF_MSG_CON_MSG_RECONECT_CONFIRM_E
        End If
    End Function


    Public Function TTL_WRN_MOTOR_SETUP_RENEW_FAIL() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return TTL_WRN_MOTOR_SETUP_RENEW_FAIL_J
        Else
            Return TTL_WRN_MOTOR_SETUP_RENEW_FAIL_E
        End If
    End Function


    Public Function ERR_MSG_SEND_MOTOR_SETUP_ABORTED() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return ERR_MSG_SEND_MOTOR_SETUP_ABORTED_J
        Else
            Return ERR_MSG_SEND_MOTOR_SETUP_ABORTED_E
        End If
    End Function


    Public Function TTL_SCRP_FILE_SAVE() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return TTL_SCRP_FILE_SAVE_J
        Else
            Return TTL_SCRP_FILE_SAVE_E
        End If
    End Function

    Public Function SAVE_SCRP_FILE_FILTER() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return SAVE_SCRP_FILE_FILTER_J
        Else
            Return SAVE_SCRP_FILE_FILTER_E
        End If
    End Function


    Public Function TTL_PRINT_SCRIPT() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return TTL_PRINT_SCRIPT_J
        Else
            Return TTL_PRINT_SCRIPT_E
        End If
    End Function


    Public Function CNF_MSG_WRITE_DATA() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return CNF_MSG_WRITE_DATA_J
        Else
            Return CNF_MSG_WRITE_DATA_E
        End If
    End Function


    Public Function TTL_POINT_DATA_WRITE() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return TTL_POINT_DATA_WRITE_J
        Else
            Return TTL_POINT_DATA_WRITE_E
        End If
    End Function

    ''' <summary>
    ''' Each TSS_ call reads the setting anew. Two calls made before and after a long operation can
    ''' therefore return different languages if the setting changes between them.
    ''' </summary>
    Public Function TSS_WRITEING() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return TSS_WRITEING_J
        Else
            Return TSS_WRITEING_E
        End If

    End Function

    Public Function TSS_COMPLETE_TO_WRITE() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return TSS_COMPLETE_TO_WRITE_J
        Else
            Return TSS_COMPLETE_TO_WRITE_E

        End If
    End Function

    Public Function TSS_READING() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return TSS_READING_J
        Else
            Return TSS_READING_E
        End If

    End Function

    Public Function TSS_COMPLETE_TO_READ() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return TSS_COMPLETE_TO_READ_J
        Else
            Return TSS_COMPLETE_TO_READ_E
        End If

    End Function

    Public Function TSS_VERIFYING() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return TSS_VERIFYING_J
        Else
            Return TSS_VERIFYING_E
        End If

    End Function

    Public Function TSS_COMPLETE_TO_VRIFY() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return TSS_COMPLETE_TO_VRIFY_J
        Else
            Return TSS_COMPLETE_TO_VRIFY_E
        End If

    End Function


    Public Function CNF_MSG_COMPLTE_POINT_DATA_WRITE() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return CNF_MSG_COMPLTE_POINT_DATA_WRITE_J
        Else
            Return CNF_MSG_COMPLTE_POINT_DATA_WRITE_E
        End If

    End Function

    Public Function CNF_MSG_COMPLTE_POINT_DATA_WRITE_VERIFY() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return CNF_MSG_COMPLTE_POINT_DATA_WRITE_VERIFY_J
        Else
            Return CNF_MSG_COMPLTE_POINT_DATA_WRITE_VERIFY_E
        End If
    End Function

    Public Function CNF_MSG_COMPLTE_POINT_DATA_VERIFY() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return CNF_MSG_COMPLTE_POINT_DATA_VERIFY_J
        Else
            Return CNF_MSG_COMPLTE_POINT_DATA_VERIFY_E
        End If
    End Function


    Public Function TTL_MSG_COMPLTE_POINT_DATA_WRITE() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return TTL_MSG_COMPLTE_POINT_DATA_WRITE_J
        Else
            Return TTL_MSG_COMPLTE_POINT_DATA_WRITE_E
        End If
    End Function


    ''' <summary>
    ''' Last of the lookups. A new message follows the same If/Else shape with its own _J/_E pair or
    ''' literals, keeping 0 as the value that selects Japanese.
    ''' </summary>
    Public Function CNF_MSG_INPUT_DISTANCE() As String
        If CommonClass.DisplayLanguge = 0 Then
            Return CNF_MSG_INPUT_DISTANCE_J
        Else
            Return CNF_MSG_INPUT_DISTANCE_E
        End If

    End Function

End Class
