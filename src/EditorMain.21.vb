Imports System.IO.File
Imports System.Text.Encoding
Imports NumericUpDownNoHw

Partial Public Class EditorMain
    Inherits Form

    ''' <summary>
    ''' Each function returns one text in the display language. DisplayLanguge equal to 0 selects
    ''' the Japanese text and every other value selects the English text. The value is read on every
    ''' call and nothing is cached. A language switch therefore affects only texts fetched
    ''' afterwards. Strings a caller has already stored, or has put on a control, stay in the old
    ''' language until they are fetched again. The result is returned by assigning to the function
    ''' name. Both branches must keep that assignment, because a branch without one would return
    ''' Nothing.
    ''' </summary>
    Public Function ERR_MSG_COMM_CMD() As String

        ' Only the value 0 is tested, so any other value falls through to English, including
        ' values other than the one the user picked for English (for example 2 or -1). To add a
        ' language, this test has to change in every function in the file, not only here.
        If DisplayLanguge = 0 Then
            ' For example, with DisplayLanguge set to 0 the caller receives ERR_MSG_COMM_CMD_J
            ' from this assignment, and the Else branch below is skipped on that call.
            ERR_MSG_COMM_CMD = ERR_MSG_COMM_CMD_J
        Else
            ' With DisplayLanguge set to 1, or to any nonzero value, control lands here and the
            ' caller receives ERR_MSG_COMM_CMD_E. ERR_MSG_COMM_CMD_J is not read at all on that
            ' call.
            ERR_MSG_COMM_CMD = ERR_MSG_COMM_CMD_E
        End If
    End Function
    ''' <summary>
    ''' This text and any message shown with it come from separate calls, and each call reads
    ''' DisplayLanguge on its own. If the language changes between two such calls, one dialog can
    ''' end up with a Japanese part and an English part.
    ''' </summary>
    Public Function TTL_SERIAL_PORT_READ_INTERRUPT() As String

        If DisplayLanguge = 0 Then
            TTL_SERIAL_PORT_READ_INTERRUPT = TTL_SERIAL_PORT_READ_INTERRUPT_J
        Else
            TTL_SERIAL_PORT_READ_INTERRUPT = TTL_SERIAL_PORT_READ_INTERRUPT_E
        End If
    End Function
    ''' <summary>
    ''' The link between this function and its two constants exists only in these two assignments.
    ''' Renaming either constant means editing the matching branch here by hand, and a branch left
    ''' pointing at the old name stops the build.
    ''' </summary>
    Public Function ERR_MSG_NOT_GET_RECEIVE_DATA_SECOND_BUSY() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_NOT_GET_RECEIVE_DATA_SECOND_BUSY = ERR_MSG_NOT_GET_RECEIVE_DATA_SECOND_BUSY_J
        Else
            ERR_MSG_NOT_GET_RECEIVE_DATA_SECOND_BUSY = ERR_MSG_NOT_GET_RECEIVE_DATA_SECOND_BUSY_E
        End If
    End Function
    ''' <summary>
    ''' The chosen constant is returned as it stands, with no trimming, formatting or joining. Any
    ''' placeholder, line break or trailing space inside the constant reaches the caller unchanged.
    ''' </summary>
    Public Function ERR_MSG_RING_BUFFER_NO_DATA() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_RING_BUFFER_NO_DATA = ERR_MSG_RING_BUFFER_NO_DATA_J
        Else
            ERR_MSG_RING_BUFFER_NO_DATA = ERR_MSG_RING_BUFFER_NO_DATA_E
        End If
    End Function
    ''' <summary>
    ''' The body changes no state and only reads DisplayLanguge and one constant. Calling it again,
    ''' for example once per retry, returns the same text as long as the language has not been
    ''' switched.
    ''' </summary>
    Public Function ERR_MSG_UNDER_FLOW_RING_BUFFER_RECEIVE() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_UNDER_FLOW_RING_BUFFER_RECEIVE = ERR_MSG_UNDER_FLOW_RING_BUFFER_RECEIVE_J
        Else
            ERR_MSG_UNDER_FLOW_RING_BUFFER_RECEIVE = ERR_MSG_UNDER_FLOW_RING_BUFFER_RECEIVE_E
        End If
    End Function
    ''' <summary>
    ''' Inside the body the function name also acts as the local that holds the result. Code added
    ''' after End If that reads ERR_MSG_CAN_PORT_BUFFER_CLEAR_EX without parentheses sees the text
    ''' already chosen, not a new call.
    ''' </summary>
    Public Function ERR_MSG_CAN_PORT_BUFFER_CLEAR_EX() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_CAN_PORT_BUFFER_CLEAR_EX = ERR_MSG_CAN_PORT_BUFFER_CLEAR_EX_J
        Else
            ERR_MSG_CAN_PORT_BUFFER_CLEAR_EX = ERR_MSG_CAN_PORT_BUFFER_CLEAR_EX_E
        End If
    End Function
    ''' <summary>
    ''' This text and TTL_CHANGE_ID below come from two independent calls. A dialog that uses both
    ''' should fetch them together, so that a language switch cannot fall between them.
    ''' </summary>
    Public Function CNF_MSG_CHSNGE_ID() As String

        If DisplayLanguge = 0 Then
            CNF_MSG_CHSNGE_ID = CNF_MSG_CHSNGE_ID_J
        Else
            CNF_MSG_CHSNGE_ID = CNF_MSG_CHSNGE_ID_E
        End If
    End Function
    Public Function TTL_CHANGE_ID() As String

        If DisplayLanguge = 0 Then
            TTL_CHANGE_ID = TTL_CHANGE_ID_J
        Else
            TTL_CHANGE_ID = TTL_CHANGE_ID_E
        End If
    End Function
    ''' <summary>
    ''' Each of these error texts is a fixed string with no argument. Any detail a caller wants to
    ''' add, such as an exception message, has to be joined onto the result by that caller.
    ''' </summary>
    Public Function ERR_MSG_ID_CHANAGE_EX() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_ID_CHANAGE_EX = ERR_MSG_ID_CHANAGE_EX_J
        Else
            ERR_MSG_ID_CHANAGE_EX = ERR_MSG_ID_CHANAGE_EX_E
        End If
    End Function
    Public Function ERR_MSG_ROM_WRITE_EX() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_ROM_WRITE_EX = ERR_MSG_ROM_WRITE_EX_J
        Else
            ERR_MSG_ROM_WRITE_EX = ERR_MSG_ROM_WRITE_EX_E
        End If
    End Function
    ''' <summary>
    ''' ERR_MSG_POINT_NUM_OVER takes no count or limit as a parameter. Any number that should appear
    ''' in the text must either be held in both constants or be added by the caller.
    ''' </summary>
    Public Function ERR_MSG_POINT_NUM_OVER() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_POINT_NUM_OVER = ERR_MSG_POINT_NUM_OVER_J
        Else
            ERR_MSG_POINT_NUM_OVER = ERR_MSG_POINT_NUM_OVER_E
        End If
    End Function
    ''' <summary>
    ''' This function and TTL_MSG_COMPLTE_POINT_DATA_VERIFY below each have their own constant pair.
    ''' Rewording one completion text leaves the other unchanged, so a shared change has to be made
    ''' to both pairs.
    ''' </summary>
    Public Function TTL_MSG_COMPLTE_POINT_DATA_WRITE_VERIFY() As String

        If DisplayLanguge = 0 Then
            TTL_MSG_COMPLTE_POINT_DATA_WRITE_VERIFY = TTL_MSG_COMPLTE_POINT_DATA_WRITE_VERIFY_J
        Else
            TTL_MSG_COMPLTE_POINT_DATA_WRITE_VERIFY = TTL_MSG_COMPLTE_POINT_DATA_WRITE_VERIFY_E
        End If
    End Function

    Public Function TTL_MSG_COMPLTE_POINT_DATA_VERIFY() As String

        If DisplayLanguge = 0 Then
            TTL_MSG_COMPLTE_POINT_DATA_VERIFY = TTL_MSG_COMPLTE_POINT_DATA_VERIFY_J
        Else
            TTL_MSG_COMPLTE_POINT_DATA_VERIFY = TTL_MSG_COMPLTE_POINT_DATA_VERIFY_E
        End If
    End Function

    ''' <summary>
    ''' CNF_MSG_ID_CHANGE_REBOOT keeps a constant pair apart from CNF_MSG_CHSNGE_ID, even though
    ''' both concern an ID change. Each wording must be kept consistent in each language on its own.
    ''' </summary>
    Public Function CNF_MSG_ID_CHANGE_REBOOT() As String

        If DisplayLanguge = 0 Then
            CNF_MSG_ID_CHANGE_REBOOT = CNF_MSG_ID_CHANGE_REBOOT_J
        Else
            CNF_MSG_ID_CHANGE_REBOOT = CNF_MSG_ID_CHANGE_REBOOT_E
        End If
    End Function
    ''' <summary>
    ''' WRN_MSG_BTNPTGO_PNO and WRN_MSG_BTNNEXT_PNO further down both share the title function
    ''' TTL_WRN_ASSIGN_POINT_NO placed between them. Each message is still picked independently of
    ''' that title.
    ''' </summary>
    Public Function WRN_MSG_BTNPTGO_PNO() As String

        If DisplayLanguge = 0 Then
            WRN_MSG_BTNPTGO_PNO = WRN_MSG_BTNPTGO_PNO_J
        Else
            WRN_MSG_BTNPTGO_PNO = WRN_MSG_BTNPTGO_PNO_E
        End If
    End Function
    Public Function TTL_WRN_ASSIGN_POINT_NO() As String

        If DisplayLanguge = 0 Then
            TTL_WRN_ASSIGN_POINT_NO = TTL_WRN_ASSIGN_POINT_NO_J
        Else
            TTL_WRN_ASSIGN_POINT_NO = TTL_WRN_ASSIGN_POINT_NO_E
        End If
    End Function

    Public Function WRN_MSG_BTNNEXT_PNO() As String

        If DisplayLanguge = 0 Then
            WRN_MSG_BTNNEXT_PNO = WRN_MSG_BTNNEXT_PNO_J
        Else
            WRN_MSG_BTNNEXT_PNO = WRN_MSG_BTNNEXT_PNO_E
        End If
    End Function
    ''' <summary>
    ''' The Japanese literal below ends in four spaces, and they are returned as part of the text.
    ''' Trimming them, or trimming the whole result in a caller, changes the spacing of the shown
    ''' message.
    ''' </summary>
    Public Function WRN_MSG_NO_SUPPORT_MS() As String

        If DisplayLanguge = 0 Then
            ' The {0} placeholder is meant to be filled with the controller ID through
            ' String.Format. If the text is shown without formatting, the braces appear literally.
            ' Any rewording must keep exactly one {0}, because a format call with one argument
            ' throws a FormatException on {1} or higher. This Japanese text is written inline here
            ' rather than taken from a constant, so it can only be edited in this function.
            WRN_MSG_NO_SUPPORT_MS = "ID : {0} のＭＳには対応しておりません。    "
        Else
            ' Whatever code fills the Japanese {0} also receives this constant through the same
            ' call. So WRN_MSG_NO_SUPPORT_MS_E has to accept the same single argument, and a {1}
            ' in it would throw in that call.
            WRN_MSG_NO_SUPPORT_MS = WRN_MSG_NO_SUPPORT_MS_E
        End If
    End Function

    Public Function TTL_WRN_MS_NOT_SUPPORT() As String

        If DisplayLanguge = 0 Then
            ' This Japanese title is inline, while the English one comes from
            ' TTL_WRN_MS_NOT_SUPPORT_E. The two sides must therefore be edited in two different
            ' places.
            TTL_WRN_MS_NOT_SUPPORT = "ＭＳ未対応"
        Else
            ' TTL_WRN_MS_NOT_SUPPORT_E is the only English source for this title. Rewording the
            ' Japanese literal above does nothing to it, so the two must be compared by eye.
            TTL_WRN_MS_NOT_SUPPORT = TTL_WRN_MS_NOT_SUPPORT_E
        End If
    End Function
    ''' <summary>
    ''' ERR_MSG_SCRIPT_READ_N_LINE_WRITE_N_LINE takes no line numbers. If the text is meant to carry
    ''' counts, those counts have to be filled in after the call by whoever uses the result.
    ''' </summary>
    Public Function ERR_MSG_SCRIPT_READ_N_LINE_WRITE_N_LINE() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_SCRIPT_READ_N_LINE_WRITE_N_LINE = ERR_MSG_SCRIPT_READ_N_LINE_WRITE_N_LINE_J
        Else
            ERR_MSG_SCRIPT_READ_N_LINE_WRITE_N_LINE = ERR_MSG_SCRIPT_READ_N_LINE_WRITE_N_LINE_E
        End If
    End Function
    Public Function ERR_MSG_BYTES_TO_READ_PRMRD() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_BYTES_TO_READ_PRMRD = ERR_MSG_BYTES_TO_READ_PRMRD_J
        Else
            ERR_MSG_BYTES_TO_READ_PRMRD = ERR_MSG_BYTES_TO_READ_PRMRD_E
        End If
    End Function
    ''' <summary>
    ''' ERR_MSG_NO_BRANCH, ERR_MSG_UNDEFINED_LABEL and ERR_MSG_LABEL_MULTI each switch on their own.
    ''' A caller that reports several label problems at once reads DisplayLanguge once per function
    ''' called.
    ''' </summary>
    Public Function ERR_MSG_NO_BRANCH() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_NO_BRANCH = ERR_MSG_NO_BRANCH_J
        Else
            ERR_MSG_NO_BRANCH = ERR_MSG_NO_BRANCH_E
        End If
    End Function
    Public Function ERR_MSG_UNDEFINED_LABEL() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_UNDEFINED_LABEL = ERR_MSG_UNDEFINED_LABEL_J
        Else
            ERR_MSG_UNDEFINED_LABEL = ERR_MSG_UNDEFINED_LABEL_E
        End If
    End Function
    Public Function ERR_MSG_LABEL_MULTI() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_LABEL_MULTI = ERR_MSG_LABEL_MULTI_J
        Else
            ERR_MSG_LABEL_MULTI = ERR_MSG_LABEL_MULTI_E
        End If
    End Function
    ''' <summary>
    ''' WRN_MSG_REG_NOT_CONNECT is paired by position with TTL_NOT_CONNECT below. The two are still
    ''' unrelated calls, so either one can be reworded without affecting the other.
    ''' </summary>
    Public Function WRN_MSG_REG_NOT_CONNECT() As String

        If DisplayLanguge = 0 Then
            WRN_MSG_REG_NOT_CONNECT = WRN_MSG_REG_NOT_CONNECT_J
        Else
            WRN_MSG_REG_NOT_CONNECT = WRN_MSG_REG_NOT_CONNECT_E
        End If
    End Function
    Public Function TTL_NOT_CONNECT() As String

        If DisplayLanguge = 0 Then
            TTL_NOT_CONNECT = TTL_NOT_CONNECT_J
        Else
            TTL_NOT_CONNECT = TTL_NOT_CONNECT_E
        End If
    End Function

    Public Function ERR_MSG_SELECT_ACTION_FAIL() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_SELECT_ACTION_FAIL = ERR_MSG_SELECT_ACTION_FAIL_J
        Else
            ERR_MSG_SELECT_ACTION_FAIL = ERR_MSG_SELECT_ACTION_FAIL_E
        End If
    End Function
    Public Function TTL_ERR_SELECT_ACTION() As String

        If DisplayLanguge = 0 Then
            TTL_ERR_SELECT_ACTION = TTL_ERR_SELECT_ACTION_J
        Else
            TTL_ERR_SELECT_ACTION = TTL_ERR_SELECT_ACTION_E
        End If
    End Function
    ''' <summary>
    ''' ERR_MSG_LABEL_UNDEFIND_INSERT has its own constant pair, kept apart from
    ''' ERR_MSG_UNDEFINED_LABEL. Text shared by the two must be kept in step by hand in all four
    ''' constants.
    ''' </summary>
    Public Function ERR_MSG_LABEL_UNDEFIND_INSERT() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_LABEL_UNDEFIND_INSERT = ERR_MSG_LABEL_UNDEFIND_INSERT_J
        Else
            ERR_MSG_LABEL_UNDEFIND_INSERT = ERR_MSG_LABEL_UNDEFIND_INSERT_E
        End If
    End Function
    ''' <summary>
    ''' Both sides here are string literals, not constants. A translation change therefore means
    ''' editing this method's code, and no constant declared elsewhere in the class takes part.
    ''' </summary>
    Public Function TTL_ERR_BRANCH_LABEL() As String

        If DisplayLanguge = 0 Then
            TTL_ERR_BRANCH_LABEL = "分岐先エラー"
        Else
            TTL_ERR_BRANCH_LABEL = "Branch Destination Error"
        End If
    End Function

    ''' <summary>
    ''' ERR_MSG_NUMERIC_CHECK_1, _2 and _3 each pick their language separately. If a caller joins
    ''' their results, all three should be fetched in the same pass, so the pieces cannot come out
    ''' in mixed languages.
    ''' </summary>
    Public Function ERR_MSG_NUMERIC_CHECK_1() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_NUMERIC_CHECK_1 = ERR_MSG_NUMERIC_CHECK_1_J
        Else
            ERR_MSG_NUMERIC_CHECK_1 = ERR_MSG_NUMERIC_CHECK_1_E
        End If
    End Function

    Public Function ERR_MSG_NUMERIC_CHECK_2() As String

        If DisplayLanguge = 0 Then
            ' The Japanese branch returns only the ideographic comma "、". Here this function gives
            ' a separator rather than a whole sentence. Text built from it depends on other pieces
            ' being joined around it, so in Japanese it must not be shown on its own.
            ERR_MSG_NUMERIC_CHECK_2 = "、"
        Else
            ' The English piece comes from ERR_MSG_NUMERIC_CHECK_2_E, while the Japanese separator
            ' is the literal above. A change to how the pieces join has to be made in both places.
            ERR_MSG_NUMERIC_CHECK_2 = ERR_MSG_NUMERIC_CHECK_2_E
        End If
    End Function
    Public Function ERR_MSG_NUMERIC_CHECK_3() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_NUMERIC_CHECK_3 = ERR_MSG_NUMERIC_CHECK_3_J
        Else
            ERR_MSG_NUMERIC_CHECK_3 = ERR_MSG_NUMERIC_CHECK_3_E
        End If
    End Function


    ''' <summary>
    ''' WRN_MSG_PRM2_IDFF_NOT_SUPPORT is a plain two-way switch like the rest of the file. Whatever
    ''' condition leads a caller to show it is decided outside this function.
    ''' </summary>
    Public Function WRN_MSG_PRM2_IDFF_NOT_SUPPORT() As String

        If DisplayLanguge = 0 Then
            WRN_MSG_PRM2_IDFF_NOT_SUPPORT = WRN_MSG_PRM2_IDFF_NOT_SUPPORT_J
        Else
            WRN_MSG_PRM2_IDFF_NOT_SUPPORT = WRN_MSG_PRM2_IDFF_NOT_SUPPORT_E
        End If
    End Function

    ''' <summary>
    ''' CNF_MSG_BLANK_SCRIPT and TTL_SCRPT_NO_INPUT after it give the text and the title of what
    ''' looks like one prompt. Each is fetched by a separate call and kept in a separate constant
    ''' pair.
    ''' </summary>
    Public Function CNF_MSG_BLANK_SCRIPT() As String

        If DisplayLanguge = 0 Then
            CNF_MSG_BLANK_SCRIPT = CNF_MSG_BLANK_SCRIPT_J
        Else
            CNF_MSG_BLANK_SCRIPT = CNF_MSG_BLANK_SCRIPT_E
        End If
    End Function
    Public Function TTL_SCRPT_NO_INPUT() As String

        If DisplayLanguge = 0 Then
            TTL_SCRPT_NO_INPUT = TTL_SCRPT_NO_INPUT_J
        Else
            TTL_SCRPT_NO_INPUT = TTL_SCRPT_NO_INPUT_E
        End If
    End Function

    Public Function WRN_MSG_LABEL_BRANCH_ERROR_WRITE() As String

        If DisplayLanguge = 0 Then
            WRN_MSG_LABEL_BRANCH_ERROR_WRITE = WRN_MSG_LABEL_BRANCH_ERROR_WRITE_J
        Else
            WRN_MSG_LABEL_BRANCH_ERROR_WRITE = WRN_MSG_LABEL_BRANCH_ERROR_WRITE_E
        End If
    End Function

    ''' <summary>
    ''' WRN_MSG_COULD_NOT_READ_SCRPT_LINE has no parameter for the line involved. Any line number
    ''' the message should show must be added by the caller after this returns.
    ''' </summary>
    Public Function WRN_MSG_COULD_NOT_READ_SCRPT_LINE() As String

        If DisplayLanguge = 0 Then
            WRN_MSG_COULD_NOT_READ_SCRPT_LINE = WRN_MSG_COULD_NOT_READ_SCRPT_LINE_J
        Else
            WRN_MSG_COULD_NOT_READ_SCRPT_LINE = WRN_MSG_COULD_NOT_READ_SCRPT_LINE_E
        End If
    End Function

    ''' <summary>
    ''' TTL_ERR_PARAM and TTL_ERR_PARAM_FILE_READ below are two different titles with their own
    ''' constants. Choosing between them is left to the caller, since neither function looks at the
    ''' other.
    ''' </summary>
    Public Function TTL_ERR_PARAM() As String

        If DisplayLanguge = 0 Then
            TTL_ERR_PARAM = TTL_ERR_PARAM_J
        Else
            TTL_ERR_PARAM = TTL_ERR_PARAM_E
        End If
    End Function
    Public Function TTL_ERR_PARAM_FILE_READ() As String

        If DisplayLanguge = 0 Then
            TTL_ERR_PARAM_FILE_READ = TTL_ERR_PARAM_FILE_READ_J
        Else
            TTL_ERR_PARAM_FILE_READ = TTL_ERR_PARAM_FILE_READ_E
        End If
    End Function
    Public Function ERR_MSG_PARAM_SHORT() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_PARAM_SHORT = ERR_MSG_PARAM_SHORT_J
        Else
            ERR_MSG_PARAM_SHORT = ERR_MSG_PARAM_SHORT_E
        End If
    End Function
    ''' <summary>
    ''' ERR_MSG_PARAM_NOT_RIGHT and ERR_MSG_PARAM_NOT_RIGHT_2, further down, are separate functions
    ''' with separate constant pairs. Rewording one does not touch the other.
    ''' </summary>
    Public Function ERR_MSG_PARAM_NOT_RIGHT() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_PARAM_NOT_RIGHT = ERR_MSG_PARAM_NOT_RIGHT_J
        Else
            ERR_MSG_PARAM_NOT_RIGHT = ERR_MSG_PARAM_NOT_RIGHT_E
        End If
    End Function
    Public Function ERR_MSG_FILE_OPEN_MT_SET() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_FILE_OPEN_MT_SET = ERR_MSG_FILE_OPEN_MT_SET_J
        Else
            ERR_MSG_FILE_OPEN_MT_SET = ERR_MSG_FILE_OPEN_MT_SET_E
        End If
    End Function
    ''' <summary>
    ''' PRM_NAME_AUTOCURRENTDOWN returns a parameter name, not a sentence. If it is joined into a
    ''' longer message, both language versions need to read correctly inside the other texts they
    ''' are joined with.
    ''' </summary>
    Public Function PRM_NAME_AUTOCURRENTDOWN() As String

        If DisplayLanguge = 0 Then
            PRM_NAME_AUTOCURRENTDOWN = PRM_NAME_AUTOCURRENTDOWN_J
        Else
            PRM_NAME_AUTOCURRENTDOWN = PRM_NAME_AUTOCURRENTDOWN_E
        End If
    End Function
    Public Function ERR_MSG_PARAM_NOT_RIGHT_2() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_PARAM_NOT_RIGHT_2 = ERR_MSG_PARAM_NOT_RIGHT_2_J
        Else
            ERR_MSG_PARAM_NOT_RIGHT_2 = ERR_MSG_PARAM_NOT_RIGHT_2_E
        End If
    End Function
    ''' <summary>
    ''' The five ordinal functions from PRM_NUM_FIFTH down to PRM_NUM_FIRST each map one position to
    ''' one constant pair. Supporting another position needs a new function and two new constants;
    ''' no index parameter exists.
    ''' </summary>
    Public Function PRM_NUM_FIFTH() As String

        If DisplayLanguge = 0 Then
            PRM_NUM_FIFTH = PRM_NUM_FIFTH_J
        Else
            PRM_NUM_FIFTH = PRM_NUM_FIFTH_E
        End If
    End Function
    Public Function PRM_NUM_FOURTH() As String

        If DisplayLanguge = 0 Then
            PRM_NUM_FOURTH = PRM_NUM_FOURTH_J
        Else
            PRM_NUM_FOURTH = PRM_NUM_FOURTH_E
        End If
    End Function
    Public Function PRM_NUM_THIRD() As String

        If DisplayLanguge = 0 Then
            PRM_NUM_THIRD = PRM_NUM_THIRD_J
        Else
            PRM_NUM_THIRD = PRM_NUM_THIRD_E
        End If
    End Function
    Public Function PRM_NUM_SECOND() As String

        If DisplayLanguge = 0 Then
            PRM_NUM_SECOND = PRM_NUM_SECOND_J
        Else
            PRM_NUM_SECOND = PRM_NUM_SECOND_E
        End If
    End Function
    Public Function PRM_NUM_FIRST() As String

        If DisplayLanguge = 0 Then
            PRM_NUM_FIRST = PRM_NUM_FIRST_J
        Else
            PRM_NUM_FIRST = PRM_NUM_FIRST_E
        End If
    End Function
    ''' <summary>
    ''' PRM_NAME_ACCELERATION_RATE and PRM_NAME_DECELERATION_RATE after it are independent lookups.
    ''' Keeping the two names parallel in wording is done only in their four constants.
    ''' </summary>
    Public Function PRM_NAME_ACCELERATION_RATE() As String

        If DisplayLanguge = 0 Then
            PRM_NAME_ACCELERATION_RATE = PRM_NAME_ACCELERATION_RATE_J
        Else
            PRM_NAME_ACCELERATION_RATE = PRM_NAME_ACCELERATION_RATE_E
        End If
    End Function
    Public Function PRM_NAME_DECELERATION_RATE() As String

        If DisplayLanguge = 0 Then
            PRM_NAME_DECELERATION_RATE = PRM_NAME_DECELERATION_RATE_J
        Else
            PRM_NAME_DECELERATION_RATE = PRM_NAME_DECELERATION_RATE_E
        End If
    End Function
    ''' <summary>
    ''' With no As clause, this function's declared return type is Object. The same holds for the
    ''' four functions after it: PRM_NAME_TEMP, PRM_NAME_VOLT, PRM_NAME_CUR and
    ''' PRM_NAME_COUNTER_ELEC_COEF. The chosen String is handed back typed as Object, so a caller
    ''' that stores it in a String depends on an implicit conversion.
    ''' </summary>
    Public Function PRM_NAME_STRING()

        If DisplayLanguge = 0 Then
            PRM_NAME_STRING = PRM_NAME_STRING_J
        Else
            PRM_NAME_STRING = PRM_NAME_STRING_E
        End If
    End Function
    ''' <summary>
    ''' Like PRM_NAME_STRING, this returns Object. Joining the result with &amp; still yields a
    ''' String, because the concatenation operator converts its operands.
    ''' </summary>
    Public Function PRM_NAME_TEMP()

        If DisplayLanguge = 0 Then
            PRM_NAME_TEMP = PRM_NAME_TEMP_J
        Else
            PRM_NAME_TEMP = PRM_NAME_TEMP_E
        End If
    End Function
    Public Function PRM_NAME_VOLT()

        If DisplayLanguge = 0 Then
            PRM_NAME_VOLT = PRM_NAME_VOLT_J
        Else
            PRM_NAME_VOLT = PRM_NAME_VOLT_E
        End If
    End Function
    Public Function PRM_NAME_CUR()

        If DisplayLanguge = 0 Then
            PRM_NAME_CUR = PRM_NAME_CUR_J
        Else
            PRM_NAME_CUR = PRM_NAME_CUR_E
        End If
    End Function
    ''' <summary>
    ''' PRM_NAME_COUNTER_ELEC_COEF is the last of the five Object-returning functions.
    ''' PRM_NAME_ENC_DIV, the next function, is declared As String again.
    ''' </summary>
    Public Function PRM_NAME_COUNTER_ELEC_COEF()

        If DisplayLanguge = 0 Then
            PRM_NAME_COUNTER_ELEC_COEF = PRM_NAME_COUNTER_ELEC_COEF_J
        Else
            PRM_NAME_COUNTER_ELEC_COEF = PRM_NAME_COUNTER_ELEC_COEF_E
        End If
    End Function
    Public Function PRM_NAME_ENC_DIV() As String

        If DisplayLanguge = 0 Then
            PRM_NAME_ENC_DIV = PRM_NAME_ENC_DIV_J
        Else
            PRM_NAME_ENC_DIV = PRM_NAME_ENC_DIV_E
        End If
    End Function
    ''' <summary>
    ''' PRM_NAME_DC_MOTOR_2_REVERSE has its own pair, kept apart from PRM_NAME_MOTOR_REVERSE and
    ''' PRM_NAME_ENC_REVERSE further down. Each reverse setting's name is edited on its own.
    ''' </summary>
    Public Function PRM_NAME_DC_MOTOR_2_REVERSE() As String

        If DisplayLanguge = 0 Then
            PRM_NAME_DC_MOTOR_2_REVERSE = PRM_NAME_DC_MOTOR_2_REVERSE_J
        Else
            PRM_NAME_DC_MOTOR_2_REVERSE = PRM_NAME_DC_MOTOR_2_REVERSE_E
        End If
    End Function
    Public Function ERR_MSG_WRITE() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_WRITE = ERR_MSG_WRITE_J
        Else
            ERR_MSG_WRITE = ERR_MSG_WRITE_E
        End If
    End Function
    ''' <summary>
    ''' PRM_NAME_MICRO_DIV and PRM_NAME_ENC_DIV above are separate lookups. Their constants share no
    ''' text, so similar wording in both has to be kept in step by hand.
    ''' </summary>
    Public Function PRM_NAME_MICRO_DIV() As String

        If DisplayLanguge = 0 Then
            PRM_NAME_MICRO_DIV = PRM_NAME_MICRO_DIV_J
        Else
            PRM_NAME_MICRO_DIV = PRM_NAME_MICRO_DIV_E
        End If
    End Function
    Public Function PRM_NAME_MOTOR_REVERSE() As String

        If DisplayLanguge = 0 Then
            PRM_NAME_MOTOR_REVERSE = PRM_NAME_MOTOR_REVERSE_J
        Else
            PRM_NAME_MOTOR_REVERSE = PRM_NAME_MOTOR_REVERSE_E
        End If
    End Function
    Public Function PRM_NAME_ENC_REVERSE() As String

        If DisplayLanguge = 0 Then
            PRM_NAME_ENC_REVERSE = PRM_NAME_ENC_REVERSE_J
        Else
            PRM_NAME_ENC_REVERSE = PRM_NAME_ENC_REVERSE_E
        End If
    End Function
    Public Function PRM_NAME_DC_MOTOR_ERROR_SETTING() As String

        If DisplayLanguge = 0 Then
            PRM_NAME_DC_MOTOR_ERROR_SETTING = PRM_NAME_DC_MOTOR_ERROR_SETTING_J
        Else
            PRM_NAME_DC_MOTOR_ERROR_SETTING = PRM_NAME_DC_MOTOR_ERROR_SETTING_E
        End If
    End Function
    Public Function ERR_MSG_EX_PARAM_SEND() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_EX_PARAM_SEND = ERR_MSG_EX_PARAM_SEND_J
        Else
            ERR_MSG_EX_PARAM_SEND = ERR_MSG_EX_PARAM_SEND_E
        End If
    End Function
    Public Function ERR_MSG_PRM_READ_NOT_RIGHT() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_PRM_READ_NOT_RIGHT = ERR_MSG_PRM_READ_NOT_RIGHT_J
        Else
            ERR_MSG_PRM_READ_NOT_RIGHT = ERR_MSG_PRM_READ_NOT_RIGHT_E
        End If
    End Function
    Public Function TTL_ERR_MOTOR_PARAM_READ() As String

        If DisplayLanguge = 0 Then
            ' Both titles are inline literals, so they can only be changed in this function.
            TTL_ERR_MOTOR_PARAM_READ = "モータパラメータ・読み取りエラー"
        Else
            TTL_ERR_MOTOR_PARAM_READ = "Motor Parameter Read Error"
        End If
    End Function
    ''' <summary>
    ''' Like TTL_ERR_MOTOR_PARAM_READ above, both titles here are literals in the code.
    ''' </summary>
    Public Function TTL_ERR_BASIC_PARAM_READ() As String

        If DisplayLanguge = 0 Then
            TTL_ERR_BASIC_PARAM_READ = "基本パラメータ・読み取りエラー"
        Else
            TTL_ERR_BASIC_PARAM_READ = "Basic Parameter Read Error"
        End If
    End Function

    ''' <summary>
    ''' Unlike the two read-error titles above, this one takes its text from the
    ''' TTL_ERR_FIXED_PARAM_READ_J and _E constants. A wording change across all three read-error
    ''' titles therefore touches two methods and one constant pair.
    ''' </summary>
    Public Function TTL_ERR_FIXED_PARAM_READ() As String

        If DisplayLanguge = 0 Then
            TTL_ERR_FIXED_PARAM_READ = TTL_ERR_FIXED_PARAM_READ_J
        Else
            TTL_ERR_FIXED_PARAM_READ = TTL_ERR_FIXED_PARAM_READ_E
        End If
    End Function
    Public Function ERR_MSG_PARAM_NUMERIC() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_PARAM_NUMERIC = ERR_MSG_PARAM_NUMERIC_J
        Else
            ERR_MSG_PARAM_NUMERIC = ERR_MSG_PARAM_NUMERIC_E
        End If
    End Function
    ''' <summary>
    ''' ERR_MSG_PARAM_RANGE takes no bounds. Any minimum or maximum that should appear in the
    ''' message must be in the constants or be added by the caller.
    ''' </summary>
    Public Function ERR_MSG_PARAM_RANGE() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_PARAM_RANGE = ERR_MSG_PARAM_RANGE_J
        Else
            ERR_MSG_PARAM_RANGE = ERR_MSG_PARAM_RANGE_E
        End If
    End Function
    Public Function PRM_NAME_TIME() As String

        If DisplayLanguge = 0 Then
            PRM_NAME_TIME = PRM_NAME_TIME_J
        Else
            PRM_NAME_TIME = PRM_NAME_TIME_E
        End If
    End Function
    ''' <summary>
    ''' ERR_MSG_PARAM_TIME_ZERO and PRM_NAME_TIME above are kept apart. A caller that wants the
    ''' parameter's name inside this error joins the two results itself.
    ''' </summary>
    Public Function ERR_MSG_PARAM_TIME_ZERO() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_PARAM_TIME_ZERO = ERR_MSG_PARAM_TIME_ZERO_J
        Else
            ERR_MSG_PARAM_TIME_ZERO = ERR_MSG_PARAM_TIME_ZERO_E
        End If
    End Function
    ''' <summary>
    ''' ERR_MSG_PARAM_SPD_OVER here and ERR_MSG_PARAM_SPED_OVER further down are two distinct
    ''' functions with distinct constant pairs. Editing the text of one leaves the other as it was.
    ''' </summary>
    Public Function ERR_MSG_PARAM_SPD_OVER() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_PARAM_SPD_OVER = ERR_MSG_PARAM_SPD_OVER_J
        Else
            ERR_MSG_PARAM_SPD_OVER = ERR_MSG_PARAM_SPD_OVER_E
        End If
    End Function
    ''' <summary>
    ''' WRN_MSG_MS_TARGET_TIME_TRG_SPD, WRN_MSG_MS_TARGET_SPD, WRN_MSG_MS_TARGET_CURR and
    ''' WRN_MSG_MS_TARGET_TRG each have their own constants. A shared phrase among the four warnings
    ''' lives in eight separate places.
    ''' </summary>
    Public Function WRN_MSG_MS_TARGET_TIME_TRG_SPD() As String

        If DisplayLanguge = 0 Then
            WRN_MSG_MS_TARGET_TIME_TRG_SPD = WRN_MSG_MS_TARGET_TIME_TRG_SPD_J
        Else
            WRN_MSG_MS_TARGET_TIME_TRG_SPD = WRN_MSG_MS_TARGET_TIME_TRG_SPD_E
        End If
    End Function
    Public Function ERR_MSG_PARAM_SOFT_LIMIT() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_PARAM_SOFT_LIMIT = ERR_MSG_PARAM_SOFT_LIMIT_J
        Else
            ERR_MSG_PARAM_SOFT_LIMIT = ERR_MSG_PARAM_SOFT_LIMIT_E
        End If
    End Function

    Public Function WRN_MSG_MS_TARGET_SPD() As String

        If DisplayLanguge = 0 Then
            WRN_MSG_MS_TARGET_SPD = WRN_MSG_MS_TARGET_SPD_J
        Else
            WRN_MSG_MS_TARGET_SPD = WRN_MSG_MS_TARGET_SPD_E
        End If
    End Function

    Public Function ERR_MSG_PARAM_CURR_OVER() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_PARAM_CURR_OVER = ERR_MSG_PARAM_CURR_OVER_J
        Else
            ERR_MSG_PARAM_CURR_OVER = ERR_MSG_PARAM_CURR_OVER_E
        End If
    End Function
    Public Function WRN_MSG_MS_TARGET_CURR() As String

        If DisplayLanguge = 0 Then
            WRN_MSG_MS_TARGET_CURR = WRN_MSG_MS_TARGET_CURR_J
        Else
            WRN_MSG_MS_TARGET_CURR = WRN_MSG_MS_TARGET_CURR_E
        End If
    End Function

    Public Function ERR_MSG_PARAM_SPED_OVER() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_PARAM_SPED_OVER = ERR_MSG_PARAM_SPED_OVER_J
        Else
            ERR_MSG_PARAM_SPED_OVER = ERR_MSG_PARAM_SPED_OVER_E
        End If
    End Function
    Public Function WRN_MSG_MS_TARGET_TRG() As String

        If DisplayLanguge = 0 Then
            WRN_MSG_MS_TARGET_TRG = WRN_MSG_MS_TARGET_TRG_J
        Else
            WRN_MSG_MS_TARGET_TRG = WRN_MSG_MS_TARGET_TRG_E
        End If
    End Function
    Public Function ERR_MSG_PARAM_LABEL() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_PARAM_LABEL = ERR_MSG_PARAM_LABEL_J
        Else
            ERR_MSG_PARAM_LABEL = ERR_MSG_PARAM_LABEL_E
        End If
    End Function
    Public Function ERR_MSG_PARAM_STEP() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_PARAM_STEP = ERR_MSG_PARAM_STEP_J
        Else
            ERR_MSG_PARAM_STEP = ERR_MSG_PARAM_STEP_E
        End If
    End Function
    ''' <summary>
    ''' ERR_MSG_PARAM_STEP_CONTAIN_ZERO and ERR_MSG_PARAM_STEP above are independent. Which of the
    ''' two applies is decided by whoever calls them, not here.
    ''' </summary>
    Public Function ERR_MSG_PARAM_STEP_CONTAIN_ZERO() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_PARAM_STEP_CONTAIN_ZERO = ERR_MSG_PARAM_STEP_CONTAIN_ZERO_J
        Else
            ERR_MSG_PARAM_STEP_CONTAIN_ZERO = ERR_MSG_PARAM_STEP_CONTAIN_ZERO_E
        End If
    End Function
    Public Function ERR_MSG_PARAM_COMP_TWO() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_PARAM_COMP_TWO = ERR_MSG_PARAM_COMP_TWO_J
        Else
            ERR_MSG_PARAM_COMP_TWO = ERR_MSG_PARAM_COMP_TWO_E
        End If
    End Function
    Public Function ERR_MSG_PARAM_SOFTLIMT_OVER() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_PARAM_SOFTLIMT_OVER = ERR_MSG_PARAM_SOFTLIMT_OVER_J
        Else
            ERR_MSG_PARAM_SOFTLIMT_OVER = ERR_MSG_PARAM_SOFTLIMT_OVER_E
        End If
    End Function
    Public Function WRN_MSG_MOTOR_PEAK() As String

        If DisplayLanguge = 0 Then
            WRN_MSG_MOTOR_PEAK = WRN_MSG_MOTOR_PEAK_J
        Else
            WRN_MSG_MOTOR_PEAK = WRN_MSG_MOTOR_PEAK_E
        End If
    End Function

    ''' <summary>
    ''' ERR_MSG_PARAM_COM_HEX, ERR_MSG_PARAM_NON_NUMERIC and ERR_MSG_PARAM_SPACE_NON_NUMERIC each
    ''' return a fixed text. None of them reports the offending value, so showing it is up to the
    ''' caller.
    ''' </summary>
    Public Function ERR_MSG_PARAM_COM_HEX() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_PARAM_COM_HEX = ERR_MSG_PARAM_COM_HEX_J
        Else
            ERR_MSG_PARAM_COM_HEX = ERR_MSG_PARAM_COM_HEX_E
        End If
    End Function
    Public Function ERR_MSG_PARAM_NON_NUMERIC() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_PARAM_NON_NUMERIC = ERR_MSG_PARAM_NON_NUMERIC_J
        Else
            ERR_MSG_PARAM_NON_NUMERIC = ERR_MSG_PARAM_NON_NUMERIC_E
        End If
    End Function
    Public Function ERR_MSG_PARAM_SPACE_NON_NUMERIC() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_PARAM_SPACE_NON_NUMERIC = ERR_MSG_PARAM_SPACE_NON_NUMERIC_J
        Else
            ERR_MSG_PARAM_SPACE_NON_NUMERIC = ERR_MSG_PARAM_SPACE_NON_NUMERIC_E
        End If
    End Function

    ''' <summary>
    ''' ERR_MSG_PARAM_LABEL_DOUBLE has its own pair, kept apart from ERR_MSG_LABEL_MULTI and
    ''' ERR_MSG_DOUBLE_DEFINED_LABEL. All three must be reworded separately if they are to stay
    ''' alike.
    ''' </summary>
    Public Function ERR_MSG_PARAM_LABEL_DOUBLE() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_PARAM_LABEL_DOUBLE = ERR_MSG_PARAM_LABEL_DOUBLE_J
        Else
            ERR_MSG_PARAM_LABEL_DOUBLE = ERR_MSG_PARAM_LABEL_DOUBLE_E
        End If
    End Function
    Public Function CNF_MSG_PRG_LOCK() As String

        If DisplayLanguge = 0 Then
            ' The two vbCrLf in a row leave one empty line between the two sentences in the
            ' dialog. Both texts are inline literals with the same layout, so a change to the line
            ' breaks on one side has to be matched on the other.
            CNF_MSG_PRG_LOCK = "プログラムメモリーは、ロックされています。" & vbCrLf & vbCrLf & "ロックを解除してから実施してください。"
        Else
            CNF_MSG_PRG_LOCK = "Program memory was Locked." & vbCrLf & vbCrLf & "Try after unlock."
        End If
    End Function

    ''' <summary>
    ''' TTL_CNF_MEM_LOCK uses constants while CNF_MSG_PRG_LOCK above builds its text inline. Their
    ''' wording is therefore kept in two different kinds of place.
    ''' </summary>
    Public Function TTL_CNF_MEM_LOCK() As String

        If DisplayLanguge = 0 Then
            TTL_CNF_MEM_LOCK = TTL_CNF_MEM_LOCK_J
        Else
            TTL_CNF_MEM_LOCK = TTL_CNF_MEM_LOCK_E
        End If
    End Function
    ''' <summary>
    ''' PRM_NAME_ENC_SETTING begins a run of parameter-name functions, ending with
    ''' PRM_NAME_CURRENT_LIMIT_SETTING. Each is a plain switch between its own _J and _E constants.
    ''' </summary>
    Public Function PRM_NAME_ENC_SETTING() As String

        If DisplayLanguge = 0 Then
            PRM_NAME_ENC_SETTING = PRM_NAME_ENC_SETTING_J
        Else
            PRM_NAME_ENC_SETTING = PRM_NAME_ENC_SETTING_E
        End If
    End Function
    Public Function PRM_NAME_TOLERANCE_PULSE() As String

        If DisplayLanguge = 0 Then
            PRM_NAME_TOLERANCE_PULSE = PRM_NAME_TOLERANCE_PULSE_J
        Else
            PRM_NAME_TOLERANCE_PULSE = PRM_NAME_TOLERANCE_PULSE_E
        End If
    End Function
    Public Function PRM_NAME_ENC_NON_WORK_TIME() As String

        If DisplayLanguge = 0 Then
            PRM_NAME_ENC_NON_WORK_TIME = PRM_NAME_ENC_NON_WORK_TIME_J
        Else
            PRM_NAME_ENC_NON_WORK_TIME = PRM_NAME_ENC_NON_WORK_TIME_E
        End If
    End Function
    Public Function PRM_NAME_TEMPR_LIMIT_SETTING() As String

        If DisplayLanguge = 0 Then
            PRM_NAME_TEMPR_LIMIT_SETTING = PRM_NAME_TEMPR_LIMIT_SETTING_J
        Else
            PRM_NAME_TEMPR_LIMIT_SETTING = PRM_NAME_TEMPR_LIMIT_SETTING_E
        End If
    End Function
    ''' <summary>
    ''' PRM_NAME_VOLT_MIN_LIMIT_SETTING and PRM_NAME_VOLT_MAX_LIMIT_SETTING after it are separate
    ''' functions. Keeping the min and max names parallel is done only in their constants.
    ''' </summary>
    Public Function PRM_NAME_VOLT_MIN_LIMIT_SETTING() As String

        If DisplayLanguge = 0 Then
            PRM_NAME_VOLT_MIN_LIMIT_SETTING = PRM_NAME_VOLT_MIN_LIMIT_SETTING_J
        Else
            PRM_NAME_VOLT_MIN_LIMIT_SETTING = PRM_NAME_VOLT_MIN_LIMIT_SETTING_E
        End If
    End Function
    Public Function PRM_NAME_VOLT_MAX_LIMIT_SETTING() As String

        If DisplayLanguge = 0 Then
            PRM_NAME_VOLT_MAX_LIMIT_SETTING = PRM_NAME_VOLT_MAX_LIMIT_SETTING_J
        Else
            PRM_NAME_VOLT_MAX_LIMIT_SETTING = PRM_NAME_VOLT_MAX_LIMIT_SETTING_E
        End If
    End Function
    Public Function PRM_NAME_CURRENT_LIMIT_SETTING() As String

        If DisplayLanguge = 0 Then
            PRM_NAME_CURRENT_LIMIT_SETTING = PRM_NAME_CURRENT_LIMIT_SETTING_J
        Else
            PRM_NAME_CURRENT_LIMIT_SETTING = PRM_NAME_CURRENT_LIMIT_SETTING_E
        End If
    End Function

    ''' <summary>
    ''' LABEL_MSG_XREF, LABEL_MSG_DOUBLE_DEFINE and LABEL_MSG_UNDEFINE are three independent
    ''' lookups. If a caller lists them together, each entry follows DisplayLanguge at the moment it
    ''' is fetched.
    ''' </summary>
    Public Function LABEL_MSG_XREF() As String

        If DisplayLanguge = 0 Then
            LABEL_MSG_XREF = LABEL_MSG_XREF_J
        Else
            LABEL_MSG_XREF = LABEL_MSG_XREF_E
        End If
    End Function
    ''' <summary>
    ''' ERR_MSG_DOUBLE_DEFINED_LABEL sits next to LABEL_MSG_DOUBLE_DEFINE, but the two share no
    ''' constant. Making the two wordings match is done by hand.
    ''' </summary>
    Public Function ERR_MSG_DOUBLE_DEFINED_LABEL() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_DOUBLE_DEFINED_LABEL = ERR_MSG_DOUBLE_DEFINED_LABEL_J
        Else
            ERR_MSG_DOUBLE_DEFINED_LABEL = ERR_MSG_DOUBLE_DEFINED_LABEL_E
        End If
    End Function
    Public Function LABEL_MSG_DOUBLE_DEFINE() As String

        If DisplayLanguge = 0 Then
            LABEL_MSG_DOUBLE_DEFINE = LABEL_MSG_DOUBLE_DEFINE_J
        Else
            LABEL_MSG_DOUBLE_DEFINE = LABEL_MSG_DOUBLE_DEFINE_E
        End If
    End Function
    Public Function LABEL_MSG_UNDEFINE() As String

        If DisplayLanguge = 0 Then
            LABEL_MSG_UNDEFINE = LABEL_MSG_UNDEFINE_J
        Else
            LABEL_MSG_UNDEFINE = LABEL_MSG_UNDEFINE_E
        End If
    End Function

    Public Function CNF_MSG_MOTOR_SETTING() As String

        If DisplayLanguge = 0 Then
            ' Both texts are inline literals, so they can only be changed in this function.
            CNF_MSG_MOTOR_SETTING = "モータ初期設定"
        Else
            ' This English literal is the only place the English text exists, so it has to be
            ' compared with the Japanese literal above whenever either one changes.
            CNF_MSG_MOTOR_SETTING = "Motor Initial Setup"
        End If
    End Function
    Public Function TTL_ERR_SCRP_CODE() As String

        If DisplayLanguge = 0 Then
            TTL_ERR_SCRP_CODE = TTL_ERR_SCRP_CODE_J
        Else
            TTL_ERR_SCRP_CODE = TTL_ERR_SCRP_CODE_E
        End If
    End Function

    ''' <summary>
    ''' ERR_MSG_ID_DOUBLE_RESP takes no ID argument. An ID that the message should name has to be
    ''' added by the caller to the returned text.
    ''' </summary>
    Public Function ERR_MSG_ID_DOUBLE_RESP() As String

        If DisplayLanguge = 0 Then
            ERR_MSG_ID_DOUBLE_RESP = ERR_MSG_ID_DOUBLE_RESP_J
        Else
            ERR_MSG_ID_DOUBLE_RESP = ERR_MSG_ID_DOUBLE_RESP_E
        End If
    End Function
    ''' <summary>
    ''' TTL_ERR_CONNECT is separate from TTL_NOT_CONNECT earlier in the file. Each is picked from
    ''' its own constant pair, so the two titles can differ in either language.
    ''' </summary>
    Public Function TTL_ERR_CONNECT() As String

        If DisplayLanguge = 0 Then
            TTL_ERR_CONNECT = TTL_ERR_CONNECT_J
        Else
            TTL_ERR_CONNECT = TTL_ERR_CONNECT_E
        End If
    End Function

End Class
