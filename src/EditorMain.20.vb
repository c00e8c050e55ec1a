Imports System.Drawing.Drawing2D
Imports NumericUpDownNoHw
Imports System.IO.Ports
Imports System.Math

Partial Public Class EditorMain
    Inherits Form

#Region " 外部委託関数 "
    ''' <summary>
    ''' Each function in this region chooses between a Japanese and an English text from
    ''' DisplayLanguge. Only the value 0 selects Japanese, and every other value, including one
    ''' outside the expected range, falls to the English branch. The check runs on every call, so a
    ''' change of DisplayLanguge shows in the next message fetched. A caller that keeps the returned
    ''' string keeps the language it had when it was fetched.
    ''' </summary>
    Public Function CNF_MSG_INPUT_SPEED() As String

        ' The comparison is the only work before returning; no function in this region caches a
        ' result or changes any state, so calling one repeatedly, even inside a loop, has no side
        ' effects.
        If (DisplayLanguge = 0) Then
            ' The parentheses around the returned value only group the expression; Return
            ' CNF_MSG_INPUT_SPEED_J without them behaves the same, and the same holds for every
            ' Return in this region.
            Return (CNF_MSG_INPUT_SPEED_J)
        Else
            Return (CNF_MSG_INPUT_SPEED_E)
        End If

    End Function

    ''' <summary>
    ''' This function and the _FOR_DISPLAY function below each read their own pair of _J and _E
    ''' members, so rewording one of them leaves the other unchanged.
    ''' </summary>
    Public Function WRN_MSG_ACTIVE_SCRP_NOT_READ_FOR_EDIT() As String
        If (DisplayLanguge = 0) Then
            Return (WRN_MSG_ACTIVE_SCRP_NOT_READ_FOR_EDIT_J)
        Else
            Return (WRN_MSG_ACTIVE_SCRP_NOT_READ_FOR_EDIT_E)
        End If
    End Function

    ''' <summary>
    ''' The text comes back exactly as stored in the paired members; nothing here formats, trims or
    ''' joins it, so any placeholder the members contain reaches the caller as written.
    ''' </summary>
    Public Function WRN_MSG_ACTIVE_SCRP_NOT_READ_FOR_DISPLAY() As String
        If (DisplayLanguge = 0) Then
            Return (WRN_MSG_ACTIVE_SCRP_NOT_READ_FOR_DISPLAY_J)
        Else
            Return (WRN_MSG_ACTIVE_SCRP_NOT_READ_FOR_DISPLAY_E)
        End If
    End Function

    Public Function ERR_MSG_POINT_SOFTLIMIT() As String

        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_POINT_SOFTLIMIT_J)
        Else
            Return (ERR_MSG_POINT_SOFTLIMIT_E)
        End If

    End Function

    Public Function ERR_MSG_OVER_16BIT() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_OVER_16BIT_J)
        Else
            Return (ERR_MSG_OVER_16BIT_E)
        End If
    End Function

    Public Function ERR_MSG_NOT_NUMERIC() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_NOT_NUMERIC_J)
        Else
            Return (ERR_MSG_NOT_NUMERIC_E)
        End If
    End Function

    Public Function TTL_NEW_SELECT_ID() As String
        If (DisplayLanguge = 0) Then
            Return (TTL_NEW_SELECT_ID_J)
        Else
            Return (TTL_NEW_SELECT_ID_E)
        End If
    End Function

    Public Function ERR_MSG_CANUSB_Z1_FAIL() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_CANUSB_Z1_FAIL_J)
        Else
            Return (ERR_MSG_CANUSB_Z1_FAIL_E)
        End If
    End Function

    Public Function ERR_MSG_CANUSB_O_FAIL() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_CANUSB_O_FAIL_J)
        Else
            Return (ERR_MSG_CANUSB_O_FAIL_E)
        End If
    End Function

    Public Function ERR_MSG_CAN_CONNECT() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_CAN_CONNECT_J)
        Else
            Return (ERR_MSG_CAN_CONNECT_E)
        End If
    End Function

    ''' <summary>
    ''' The name carries the TTL prefix, yet the function returns a plain string like its
    ''' neighbours, so a caller can use it in any argument position it likes.
    ''' </summary>
    Public Function TTL_ERR_CAN_PORT_CONNECT() As String
        If (DisplayLanguge = 0) Then
            Return (TTL_ERR_CAN_PORT_CONNECT_J)
        Else
            Return (TTL_ERR_CAN_PORT_CONNECT_E)
        End If
    End Function

    Public Function ERR_MSG_CANUSB_SETUP_CLOSE() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_CANUSB_SETUP_CLOSE_J)
        Else
            Return (ERR_MSG_CANUSB_SETUP_CLOSE_E)
        End If
    End Function

    Public Function CNF_MSG_RECONNECT() As String
        If (DisplayLanguge = 0) Then
            Return (CNF_MSG_RECONNECT_J)
        Else
            Return (CNF_MSG_RECONNECT_E)
        End If
    End Function

    Public Function TTL_ERR_CANUSB_DISCONNECT() As String
        If (DisplayLanguge = 0) Then
            Return (TTL_ERR_CANUSB_DISCONNECT_J)
        Else
            Return (TTL_ERR_CANUSB_DISCONNECT_E)
        End If
    End Function

    ''' <summary>
    ''' The Japanese text is built here rather than taken from a _J constant. It is a format string:
    ''' {0} fills the read-buffer line and {1} the write-buffer line, and it ends with a line break.
    ''' Callers should pass whichever language is returned through String.Format with both
    ''' arguments. A format string with a slot index beyond the arguments supplied throws
    ''' FormatException, so both language texts need matching slots.
    ''' </summary>
    Public Function WRN_MSG_CLOSE_LEFT_BUFFER() As String
        ' The Japanese text is assembled here from three literals joined with &, while the English
        ' text is read whole from WRN_MSG_CLOSE_LEFT_BUFFER_E.
        If (DisplayLanguge = 0) Then
            ' Worked example: String.Format(WRN_MSG_CLOSE_LEFT_BUFFER(), 5, 0) gives three lines:
            ' the header, then "リードバッファ：5", then "ライトバッファ：0". Each line ends with CR LF, so text
            ' appended after the result starts on a fresh line.
            Return ("シリアルポート・クローズ直前で、バッファにデータが残っています。" & vbCrLf &
                     "リードバッファ：{0}" & vbCrLf &
                     "ライトバッファ：{1}" & vbCrLf)

        Else
            ' String.Format ignores arguments that no slot refers to. An English text that left
            ' out {0} or {1} would still format without an exception, but the missing buffer count
            ' would silently drop out of the message.
            Return (WRN_MSG_CLOSE_LEFT_BUFFER_E)
        End If
    End Function

    ''' <summary>
    ''' Both titles are literals in this function rather than constants, so renaming the title means
    ''' editing it here.
    ''' </summary>
    Public Function TTL_WRN_SERIAL_PORT() As String
        ' This title has no format slots, so a caller can show it directly without passing it
        ' through String.Format.
        If (DisplayLanguge = 0) Then
            Return ("シリアルポート")
        Else
            ' The English literal is returned as a new title each call only in the sense of the
            ' branch chosen; editing it here changes every caller that takes this title.
            Return ("Serial Port")
        End If
    End Function

    Public Function ERR_MSG_CANUSB_RESP_ERR_ID_MODEL() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_CANUSB_RESP_ERR_ID_MODEL_J)
        Else
            Return (ERR_MSG_CANUSB_RESP_ERR_ID_MODEL_E)
        End If
    End Function

    Public Function ERR_MSG_COM_NOT_ENABLE() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_COM_NOT_ENABLE_J)
        Else
            Return (ERR_MSG_COM_NOT_ENABLE_E)
        End If
    End Function

    Public Function ERR_MSG_CANUSB_RESP_ERR_NO_ID() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_CANUSB_RESP_ERR_NO_ID_J)
        Else
            Return (ERR_MSG_CANUSB_RESP_ERR_NO_ID_E)
        End If
    End Function

    Public Function ERR_MSG_NOT_COMPLETE_PACKET() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_NOT_COMPLETE_PACKET_J)
        Else
            Return (ERR_MSG_NOT_COMPLETE_PACKET_E)
        End If
    End Function

    Public Function ERR_MSG_CAN_PORT_OPEN() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_CAN_PORT_OPEN_J)
        Else
            Return (ERR_MSG_CAN_PORT_OPEN_E)
        End If
    End Function

    Public Function ERR_MSG_CAN_PORT_NOT_ENABLE() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_CAN_PORT_NOT_ENABLE_J)
        Else
            Return (ERR_MSG_CAN_PORT_NOT_ENABLE_E)
        End If
    End Function

    Public Function ERR_MSG_CAN_PORT_WRITE() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_CAN_PORT_WRITE_J)
        Else
            Return (ERR_MSG_CAN_PORT_WRITE_E)
        End If
    End Function


    Public Function ERR_MSG_PORT_READ_CONFIRM() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_PORT_READ_CONFIRM_J)
        Else
            Return (ERR_MSG_PORT_READ_CONFIRM_E)
        End If
    End Function

    Public Function ERR_MSG_CONFIRM_READ_BUFFER() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_CONFIRM_READ_BUFFER_J)
        Else
            Return (ERR_MSG_CONFIRM_READ_BUFFER_E)
        End If
    End Function

    Public Function ERR_MSG_PACKET_NOT_CONCLUDE() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_PACKET_NOT_CONCLUDE_J)
        Else
            Return (ERR_MSG_PACKET_NOT_CONCLUDE_E)
        End If
    End Function

    Public Function CNF_MSG_SETUP_WRITE_ID() As String
        If (DisplayLanguge = 0) Then
            Return (CNF_MSG_SETUP_WRITE_ID_J)
        Else
            Return (CNF_MSG_SETUP_WRITE_ID_E)
        End If
    End Function

    ''' <summary>
    ''' Like the other TTL functions, this one only picks a language; the wording lives in
    ''' TTL_SETUP_J and TTL_SETUP_E.
    ''' </summary>
    Public Function TTL_SETUP() As String
        If (DisplayLanguge = 0) Then
            Return (TTL_SETUP_J)
        Else
            Return (TTL_SETUP_E)
        End If
    End Function


    Public Function CNF_MSG_SETUP_WRITE_ROM() As String
        If (DisplayLanguge = 0) Then
            Return (CNF_MSG_SETUP_WRITE_ROM_J)
        Else
            Return (CNF_MSG_SETUP_WRITE_ROM_E)
        End If
    End Function

    Public Function CNF_MSG_SCRP_READ() As String
        If (DisplayLanguge = 0) Then
            Return (CNF_MSG_SCRP_READ_J)
        Else
            Return (CNF_MSG_SCRP_READ_E)
        End If
    End Function

    Public Function TTL_SCRP_READ() As String
        If (DisplayLanguge = 0) Then
            Return (TTL_SCRP_READ_J)
        Else
            Return (TTL_SCRP_READ_E)
        End If
    End Function

    Public Function ERR_MSG_SCRP_READ() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_SCRP_READ_J)
        Else
            Return (ERR_MSG_SCRP_READ_E)
        End If
    End Function

    ''' <summary>
    ''' Both titles are literals in this function rather than _J and _E constants, so a wording
    ''' change for this title is made here and nowhere else.
    ''' </summary>
    Public Function TTL_SCRP_READ_ERROR() As String
        ' This title has no slots, so a caller can use it directly. If it is ever passed through
        ' String.Format, any literal brace added to the wording would need to be doubled as {{ or
        ' }}.
        If (DisplayLanguge = 0) Then
            Return ("スクリプト読み取りエラー")
        Else
            ' Changing only this English literal leaves the Japanese title as it is; the two
            ' branches are independent strings.
            Return ("Script Read Error")
        End If
    End Function


    Public Function ERR_MSG_SCRP_WRITE() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_SCRP_WRITE_J)
        Else
            Return (ERR_MSG_SCRP_WRITE_E)
        End If
    End Function

    Public Function ERR_MSG_FILE_SAVE() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_FILE_SAVE_J)
        Else
            Return (ERR_MSG_FILE_SAVE_E)
        End If
    End Function

    Public Function WRN_MSG_BRANCH_ERROR() As String
        If (DisplayLanguge = 0) Then
            Return (WRN_MSG_BRANCH_ERROR_J)
        Else
            Return (WRN_MSG_BRANCH_ERROR_E)
        End If
    End Function

    Public Function ERR_MSG_SCRP_FILE_READ() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_SCRP_FILE_READ_J)
        Else
            Return (ERR_MSG_SCRP_FILE_READ_E)
        End If
    End Function

    Public Function ERR_MSG_SCRP_CMD_LENGTH() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_SCRP_CMD_LENGTH_J)
        Else
            Return (ERR_MSG_SCRP_CMD_LENGTH_E)
        End If
    End Function

    Public Function ERR_MSG_SCRP_CMD_NO_EX() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_SCRP_CMD_NO_EX_J)
        Else
            Return (ERR_MSG_SCRP_CMD_NO_EX_E)
        End If
    End Function

    Public Function ERR_MSG_SCRP_CMD_NO() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_SCRP_CMD_NO_J)
        Else
            Return (ERR_MSG_SCRP_CMD_NO_E)
        End If
    End Function

    ''' <summary>
    ''' The limit this warning refers to is not applied here; the function only chooses which of the
    ''' two stored texts the caller receives.
    ''' </summary>
    Public Function WRN_MSG_SCRP_MAX_LINES() As String
        If (DisplayLanguge = 0) Then
            Return (WRN_MSG_SCRP_MAX_LINES_J)
        Else
            Return (WRN_MSG_SCRP_MAX_LINES_E)
        End If
    End Function

    Public Function CNF_MSG_FILE_READ_CONTINUE() As String
        If (DisplayLanguge = 0) Then
            Return (CNF_MSG_FILE_READ_CONTINUE_J)
        Else
            Return (CNF_MSG_FILE_READ_CONTINUE_E)
        End If
    End Function

    Public Function ERR_MSG_SCRP_FILE_CHECK() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_SCRP_FILE_CHECK_J)
        Else
            Return (ERR_MSG_SCRP_FILE_CHECK_E)
        End If
    End Function

    Public Function ERR_MSG_POIN_DATA_FILE_PARAM_NUM() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_POIN_DATA_FILE_PARAM_NUM_J)
        Else
            Return (ERR_MSG_POIN_DATA_FILE_PARAM_NUM_E)
        End If
    End Function

    Public Function ERR_MSG_POINT_DATA_FILE_FIRST_PARAM_DATA() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_POINT_DATA_FILE_FIRST_PARAM_DATA_J)
        Else
            Return (ERR_MSG_POINT_DATA_FILE_FIRST_PARAM_DATA_E)
        End If
    End Function

    Public Function ERR_MSG_POINT_DATA_FILE_FIRST_PARAM_NUM() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_POINT_DATA_FILE_FIRST_PARAM_NUM_J)
        Else
            Return (ERR_MSG_POINT_DATA_FILE_FIRST_PARAM_NUM_E)
        End If
    End Function

    Public Function ERR_MSG_POINT_DATA_FILE_SECOND_PARAM_DATA() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_POINT_DATA_FILE_SECOND_PARAM_DATA_J)
        Else
            Return (ERR_MSG_POINT_DATA_FILE_SECOND_PARAM_DATA_E)
        End If
    End Function

    Public Function ERR_MSG_POINT_DATA_FILE_SECOND_PARAM_NUM() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_POINT_DATA_FILE_SECOND_PARAM_NUM_J)
        Else
            Return (ERR_MSG_POINT_DATA_FILE_SECOND_PARAM_NUM_E)
        End If
    End Function

    Public Function ERR_MSG_POINT_DATA_FILE_LINAGE() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_POINT_DATA_FILE_LINAGE_J)
        Else
            Return (ERR_MSG_POINT_DATA_FILE_LINAGE_E)
        End If
    End Function

    Public Function ERR_MSG_POINT_DATA_FILE_READ_EX() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_POINT_DATA_FILE_READ_EX_J)
        Else
            Return (ERR_MSG_POINT_DATA_FILE_READ_EX_E)
        End If
    End Function

    Public Function ERR_MSG_POINT_DATA_FILE_SAVE_EX() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_POINT_DATA_FILE_SAVE_EX_J)
        Else
            Return (ERR_MSG_POINT_DATA_FILE_SAVE_EX_E)
        End If
    End Function

    Public Function ERR_MSG_BASIC_SETUP_FILE_OPEN_EX() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_BASIC_SETUP_FILE_OPEN_EX_J)
        Else
            Return (ERR_MSG_BASIC_SETUP_FILE_OPEN_EX_E)
        End If
    End Function

    Public Function ERR_MSG_BASIC_SETUP_FILE_READ_EX() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_BASIC_SETUP_FILE_READ_EX_J)
        Else
            Return (ERR_MSG_BASIC_SETUP_FILE_READ_EX_E)
        End If
    End Function


    ''' <summary>
    ''' This warning and WRN_MSG_DIFFER_EDITOR_VERSION below read separate member pairs, so each
    ''' text can be reworded on its own.
    ''' </summary>
    Public Function WRN_MSG_DIFFER_FIRM_VERSION() As String
        If (DisplayLanguge = 0) Then
            Return (WRN_MSG_DIFFER_FIRM_VERSION_J)
        Else
            Return (WRN_MSG_DIFFER_FIRM_VERSION_E)
        End If
    End Function

    Public Function CNF_MSG_BASIC_SETUP_FILE_READ_ABORT_YN() As String
        If (DisplayLanguge = 0) Then
            Return (CNF_MSG_BASIC_SETUP_FILE_READ_ABORT_YN_J)
        Else
            Return (CNF_MSG_BASIC_SETUP_FILE_READ_ABORT_YN_E)
        End If
    End Function

    Public Function WRN_MSG_DIFFER_EDITOR_VERSION() As String
        If (DisplayLanguge = 0) Then
            Return (WRN_MSG_DIFFER_EDITOR_VERSION_J)
        Else
            Return (WRN_MSG_DIFFER_EDITOR_VERSION_E)
        End If
    End Function


    Public Function ERR_MSG_MOTOR_SETUP_FILE_EX() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_MOTOR_SETUP_FILE_EX_J)
        Else
            Return (ERR_MSG_MOTOR_SETUP_FILE_EX_E)
        End If
    End Function


    Public Function CNF_MSG_MOTOR_SETUP_FILE_READ_ABORT_YN() As String
        If (DisplayLanguge = 0) Then
            Return (CNF_MSG_MOTOR_SETUP_FILE_READ_ABORT_YN_J)
        Else
            Return (CNF_MSG_MOTOR_SETUP_FILE_READ_ABORT_YN_E)
        End If
    End Function


    Public Function ERR_MSG_ACCORD_SAVE_EDITOR_VERSION() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_ACCORD_SAVE_EDITOR_VERSION_J)
        Else
            Return (ERR_MSG_ACCORD_SAVE_EDITOR_VERSION_E)
        End If
    End Function

    Public Function ERR_MOTOR_SETUP_FILE_SAVE_OPEN_EX() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MOTOR_SETUP_FILE_SAVE_OPEN_EX_J)
        Else
            Return (ERR_MOTOR_SETUP_FILE_SAVE_OPEN_EX_E)
        End If
    End Function

    Public Function WRN_MSG_ACTIVE_MOTOR_NO_READ_PARAM_FOR_EDIT() As String
        If (DisplayLanguge = 0) Then
            Return (WRN_MSG_ACTIVE_MOTOR_NO_READ_PARAM_FOR_EDIT_J)
        Else
            Return (WRN_MSG_ACTIVE_MOTOR_NO_READ_PARAM_FOR_EDIT_E)
        End If
    End Function

    ''' <summary>
    ''' The Japanese text is a format string: {0} takes the ID and {1} the timeout in seconds. For
    ''' example, String.Format(ERR_MSG_GET_TGT_TIMEOUT(), 3, 5) gives "ID3の目標位置取得でタイムアウト( 5
    ''' 秒)が発生しました。". The caller does not know which language it received and passes the same two
    ''' arguments either way, so the English constant must use the same slots.
    ''' </summary>
    Public Function ERR_MSG_GET_TGT_TIMEOUT() As String
        ' The Japanese branch returns an inline format string, while the English branch reads a
        ' member. That makes this function one of the few where the two languages are kept in
        ' different places.
        If (DisplayLanguge = 0) Then
            ' The spaces inside the parentheses belong to the text, so a timeout of 10 prints as
            ' "( 10 秒)". {1} is formatted with the current culture, so a fractional value such as
            ' 2.5 may print with a comma under some cultures.
            Return ("ID{0}の目標位置取得でタイムアウト( {1} 秒)が発生しました。")
        Else
            ' Only two arguments are supplied by callers of this text. If
            ' ERR_MSG_GET_TGT_TIMEOUT_E ever referenced {2}, String.Format would throw
            ' FormatException, but only when English is selected.
            Return (ERR_MSG_GET_TGT_TIMEOUT_E)
        End If
    End Function

    ''' <summary>
    ''' Unlike the inline Japanese timeout texts around it, both languages here come from members.
    ''' Any {0} or {1} slots are therefore set by those members, and formatting a text that has no
    ''' slots returns it unchanged.
    ''' </summary>
    Public Function ERR_MSG_GET_CURR_POS_TIMEOUT() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_GET_CURR_POS_TIMEOUT_J)
        Else
            Return (ERR_MSG_GET_CURR_POS_TIMEOUT_E)
        End If
    End Function

    ''' <summary>
    ''' Both languages are read from members, as in the function above, so this function reads no
    ''' slot layout that a caller could rely on.
    ''' </summary>
    Public Function ERR_MSG_GET_CURR_TIMEOUT() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_GET_CURR_TIMEOUT_J)
        Else
            Return (ERR_MSG_GET_CURR_TIMEOUT_E)
        End If
    End Function

    ''' <summary>
    ''' Same slot layout as the target-position timeout text: {0} is the ID and {1} the timeout in
    ''' seconds. The English branch receives the same arguments.
    ''' </summary>
    Public Function ERR_MSG_GET_MOTION_INFO_TIMEOUT() As String
        ' The Japanese text is built inline, while the English text is read from
        ' ERR_MSG_GET_MOTION_INFO_TIMEOUT_E.
        If (DisplayLanguge = 0) Then
            ' Worked example: String.Format(ERR_MSG_GET_MOTION_INFO_TIMEOUT(), 12, 3) gives
            ' "ID12の動作情報取得でタイムアウト( 3 秒)が発生しました。".
            Return ("ID{0}の動作情報取得でタイムアウト( {1} 秒)が発生しました。")
        Else
            ' Swapping the two arguments at a call site still formats without error but reports
            ' the seconds as the ID. The argument order is the only thing tying each value to its
            ' slot.
            Return (ERR_MSG_GET_MOTION_INFO_TIMEOUT_E)
        End If
    End Function

    ''' <summary>
    ''' Format slots {0} for the ID and {1} for the seconds. Both language texts are formatted with
    ''' the same arguments, so editing one text's slots means editing the other's.
    ''' </summary>
    Public Function ERR_MSG_GET_SESOR_TIMEOUT() As String
        ' The Japanese text is built inline, while the English text is read from
        ' ERR_MSG_GET_SESOR_TIMEOUT_E.
        If (DisplayLanguge = 0) Then
            ' No range check is made on the ID. Whatever the caller passes, including 0 or a
            ' negative number, appears after "ID" exactly as formatted, for example ID0 for 0.
            Return ("ID{0}のシステムセンサ情報取得でタイムアウト( {1} 秒)が発生しました。")
        Else
            Return (ERR_MSG_GET_SESOR_TIMEOUT_E)
        End If
    End Function

    ''' <summary>
    ''' Format slots {0} for the ID and {1} for the seconds, matching the other timeout texts built
    ''' inline in this region.
    ''' </summary>
    Public Function ERR_MSG_GET_AD_TIMEOUT() As String
        ' The Japanese text is built inline, while the English text is read from
        ' ERR_MSG_GET_AD_TIMEOUT_E.
        If (DisplayLanguge = 0) Then
            ' The ID slot follows "ID" with no separator, so an ID of 254 with a 5-second timeout
            ' yields "ID254のAD情報取得でタイムアウト( 5 秒)が発生しました。".
            Return ("ID{0}のAD情報取得でタイムアウト( {1} 秒)が発生しました。")
        Else
            Return (ERR_MSG_GET_AD_TIMEOUT_E)
        End If
    End Function

    ''' <summary>
    ''' Both languages come from members here, unlike the inline Japanese texts of the three
    ''' functions above, so the slot layout for this message is set by those members.
    ''' </summary>
    Public Function ERR_MSG_GET_IO_INFO_TIMEOUT() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_GET_IO_INFO_TIMEOUT_J)
        Else
            Return (ERR_MSG_GET_IO_INFO_TIMEOUT_E)
        End If
    End Function

    ''' <summary>
    ''' The blank line inside the Else branch has no effect; the English member is returned just as
    ''' in the other functions.
    ''' </summary>
    Public Function ERR_MSG_FX_MODEL_SEND_EX() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_FX_MODEL_SEND_EX_J)
        Else

            Return (ERR_MSG_FX_MODEL_SEND_EX_E)
        End If
    End Function

    ''' <summary>
    ''' This title is fetched separately from the FX send messages around it, so a caller builds a
    ''' dialog from two calls, and each call checks DisplayLanguge on its own.
    ''' </summary>
    Public Function TTL_ERR_PARAM_SEND() As String
        If (DisplayLanguge = 0) Then
            Return (TTL_ERR_PARAM_SEND_J)
        Else
            Return (TTL_ERR_PARAM_SEND_E)
        End If
    End Function

    Public Function ERR_MSG_FX_SERIAL_SEND_EX() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_FX_SERIAL_SEND_EX_J)
        Else
            Return (ERR_MSG_FX_SERIAL_SEND_EX_E)
        End If
    End Function

    Public Function ERR_MSG_FX_FAIRM_VER_SEND_EX() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_FX_FAIRM_VER_SEND_EX_J)
        Else
            Return (ERR_MSG_FX_FAIRM_VER_SEND_EX_E)
        End If
    End Function

    Public Function ERR_MSG_FX_EDITOR_VERSION_EX() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_FX_EDITOR_VERSION_EX_J)
        Else
            Return (ERR_MSG_FX_EDITOR_VERSION_EX_E)
        End If
    End Function

    Public Function ERR_MSG_FX_MOTOR_PARAM_SEND_EX() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_FX_MOTOR_PARAM_SEND_EX_J)
        Else
            Return (ERR_MSG_FX_MOTOR_PARAM_SEND_EX_E)
        End If
    End Function

    Public Function ERR_MSG_FX_MOTOR_CTRL_TYPE_SEND_EX() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_FX_MOTOR_CTRL_TYPE_SEND_EX_J)
        Else
            Return (ERR_MSG_FX_MOTOR_CTRL_TYPE_SEND_EX_E)
        End If
    End Function

    Public Function ERR_MSG_FX_MOTOR_CURR_PARAM_SEND_EX() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_FX_MOTOR_CURR_PARAM_SEND_EX_J)
        Else
            Return (ERR_MSG_FX_MOTOR_CURR_PARAM_SEND_EX_E)
        End If
    End Function

    Public Function ERR_MSG_FX_MOTOR_PEAK_PARAM_SEND_EX() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_FX_MOTOR_PEAK_PARAM_SEND_EX_J)
        Else
            Return (ERR_MSG_FX_MOTOR_PEAK_PARAM_SEND_EX_E)
        End If
    End Function

    Public Function ERR_MSG_FX_MOTOR_ENCODER_SEND_EX() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_FX_MOTOR_ENCODER_SEND_EX_J)
        Else
            Return (ERR_MSG_FX_MOTOR_ENCODER_SEND_EX_E)
        End If
    End Function

    Public Function ERR_MSG_FX_DUMMY_PARAM_SEND_EX() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_FX_DUMMY_PARAM_SEND_EX_J)
        Else
            Return (ERR_MSG_FX_DUMMY_PARAM_SEND_EX_E)
        End If
    End Function

    ''' <summary>
    ''' The text is returned without any ID inserted. Whether a caller formats an ID into it depends
    ''' on the slots in ERR_MSG_ID_NOT_CONNECT_J and ERR_MSG_ID_NOT_CONNECT_E.
    ''' </summary>
    Public Function ERR_MSG_ID_NOT_CONNECT() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_ID_NOT_CONNECT_J)
        Else
            Return (ERR_MSG_ID_NOT_CONNECT_E)
        End If
    End Function


    ''' <summary>
    ''' This message and the two INT_CAN_PORT functions below each read their own member pair, so
    ''' the three texts stay distinct even where their wording overlaps.
    ''' </summary>
    Public Function ERR_MSG_INT_CAN_PORT_BYTES_TO_READ_EX() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_INT_CAN_PORT_BYTES_TO_READ_EX_J)
        Else
            Return (ERR_MSG_INT_CAN_PORT_BYTES_TO_READ_EX_E)
        End If
    End Function

    Public Function ERR_MSG_INT_CAN_PORT_READ_BYTE_EX() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_INT_CAN_PORT_READ_BYTE_EX_J)
        Else
            Return (ERR_MSG_INT_CAN_PORT_READ_BYTE_EX_E)
        End If
    End Function

    Public Function ERR_MSG_INT_CAN_PORT_BYTES_TO_READ_LOOP_EX() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_INT_CAN_PORT_BYTES_TO_READ_LOOP_EX_J)
        Else
            Return (ERR_MSG_INT_CAN_PORT_BYTES_TO_READ_LOOP_EX_E)
        End If
    End Function


    Public Function ERR_MSG_INT_CHECK_CMD_ID_EX() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_INT_CHECK_CMD_ID_EX_J)
        Else
            Return (ERR_MSG_INT_CHECK_CMD_ID_EX_E)
        End If
    End Function

    ''' <summary>
    ''' The blank line before the English Return is layout only; both branches still just return
    ''' their member.
    ''' </summary>
    Public Function ERR_MSG_INT_RECEIVE_UNEXPECTED_CMD_EX() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_INT_RECEIVE_UNEXPECTED_CMD_EX_J)
        Else

            Return (ERR_MSG_INT_RECEIVE_UNEXPECTED_CMD_EX_E)
        End If
    End Function


    Public Function ERR_MSG_INT_RESPONSE_SCRP_EX() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_INT_RESPONSE_SCRP_EX_J)
        Else
            Return (ERR_MSG_INT_RESPONSE_SCRP_EX_E)
        End If
    End Function


    Public Function ERR_MSG_INT_RESPONSE_POINTGO_EX() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_INT_RESPONSE_POINTGO_EX_J)
        Else
            Return (ERR_MSG_INT_RESPONSE_POINTGO_EX_E)
        End If
    End Function

    Public Function ERR_MSG_INT_EXECUTE_SCRIPT_EX() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_INT_EXECUTE_SCRIPT_EX_J)
        Else
            Return (ERR_MSG_INT_EXECUTE_SCRIPT_EX_E)
        End If
    End Function

    Public Function ERR_MSG_INT_EXECUTE_POINTGO_EX() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_INT_EXECUTE_POINTGO_EX_J)
        Else
            Return (ERR_MSG_INT_EXECUTE_POINTGO_EX_E)
        End If
    End Function

    Public Function ERR_MSG_INT_STETUS_FOCED_OUTAGE_EX() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_INT_STETUS_FOCED_OUTAGE_EX_J)
        Else
            Return (ERR_MSG_INT_STETUS_FOCED_OUTAGE_EX_E)
        End If
    End Function

    Public Function ERR_MSG_INT_CMD_EX() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_INT_CMD_EX_J)
        Else
            Return (ERR_MSG_INT_CMD_EX_E)
        End If
    End Function

    ''' <summary>
    ''' This function and ERR_MSG_INT_IGNORE_SHORT_PACKET_EX below look alike but read different
    ''' members, so a caller must pick the one matching its own case.
    ''' </summary>
    Public Function ERR_MSG_INT_IGNORE_SHORT_MSG_EX() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_INT_IGNORE_SHORT_MSG_EX_J)
        Else
            Return (ERR_MSG_INT_IGNORE_SHORT_MSG_EX_E)
        End If
    End Function

    Public Function ERR_MSG_INT_IGNORE_SHORT_PACKET_EX() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_INT_IGNORE_SHORT_PACKET_EX_J)
        Else
            Return (ERR_MSG_INT_IGNORE_SHORT_PACKET_EX_E)
        End If
    End Function

    ''' <summary>
    ''' Nothing here inspects a response; the function only chooses which stored text the caller
    ''' receives.
    ''' </summary>
    Public Function ERR_MSG_INT_CANUSB_RESPONSE_BEL() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_INT_CANUSB_RESPONSE_BEL_J)
        Else
            Return (ERR_MSG_INT_CANUSB_RESPONSE_BEL_E)
        End If
    End Function

    Public Function ERR_MSG_INT_DETECT_PACKET_START_EX() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_INT_DETECT_PACKET_START_EX_J)
        Else
            Return (ERR_MSG_INT_DETECT_PACKET_START_EX_E)
        End If
    End Function

    ''' <summary>
    ''' Like every function in the region, this returns the text without showing or logging it. When
    ''' and how the message appears is decided entirely by the caller.
    ''' </summary>
    Public Function ERR_MSG_INT_CAN_READ_BUFFER_OVERFLOW() As String
        If (DisplayLanguge = 0) Then
            Return (ERR_MSG_INT_CAN_READ_BUFFER_OVERFLOW_J)
        Else
            Return (ERR_MSG_INT_CAN_READ_BUFFER_OVERFLOW_E)
        End If
    End Function

#End Region

End Class
