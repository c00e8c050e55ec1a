Partial Public Class EditorMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each function in this part picks its text at the moment it is called by reading
    ''' CommonClass.DisplayLanguge. Nothing is cached, so text fetched after a language switch
    ''' follows the new setting. Text already placed on controls keeps the old language until it is
    ''' fetched again.
    ''' </summary>
    Function TTL_CNF_SCRP_DIFF_VER() As String
        ' Only 0 selects Japanese; every other value, including negative or larger numbers, falls
        ' through to English. A third language would need a change in every function of this part.
        ' Both branches assign the function name, so no path reaches End Function with the result
        ' unset.
        If CommonClass.DisplayLanguge = 0 Then
            ' Assigning to the function's own name sets the return value but does not leave the
            ' function. Execution still runs on to End If and End Function, so a later assignment
            ' to the same name would replace this one.
            TTL_CNF_SCRP_DIFF_VER = TTL_CNF_SCRP_DIFF_VER_J
        Else
            ' The _E constant is resolved when the code is compiled. If it were removed or
            ' renamed, this line would stop compiling; the function would not fall back to the
            ' Japanese text at run time.
            TTL_CNF_SCRP_DIFF_VER = TTL_CNF_SCRP_DIFF_VER_E
        End If

    End Function

    ''' <summary>
    ''' With no access modifier, Visual Basic makes this function Public, so code outside EditorMain
    ''' can call it through an instance of the form. It takes no arguments, so a caller may also
    ''' write it without parentheses.
    ''' </summary>
    Function CNF_MSG_ON_BOARD_OFF() As String
        If CommonClass.DisplayLanguge = 0 Then
            ' The constants read here add _CONT_POINT_GO to the function name, so they break the
            ' pattern of function name plus suffix. A search for CNF_MSG_ON_BOARD_OFF_J finds no
            ' constant.
            CNF_MSG_ON_BOARD_OFF = CNF_MSG_ON_BOARD_OFF_CONT_POINT_GO_J
        Else
            CNF_MSG_ON_BOARD_OFF = CNF_MSG_ON_BOARD_OFF_CONT_POINT_GO_E
        End If

    End Function

    ''' <summary>
    ''' This title reads TTL_CONT_POINT_GO_J and _E, a pair separate from the
    ''' CNF_MSG_ON_BOARD_OFF_CONT_POINT_GO constants above. Editing one text leaves the other as it
    ''' is.
    ''' </summary>
    Function TTL_CONT_POINT_GO() As String
        If CommonClass.DisplayLanguge = 0 Then
            TTL_CONT_POINT_GO = TTL_CONT_POINT_GO_J
        Else
            TTL_CONT_POINT_GO = TTL_CONT_POINT_GO_E
        End If

    End Function

    Function TTL_POINT_OFFSET_RANGE() As String
        If CommonClass.DisplayLanguge = 0 Then
            ' Returns exactly the same text as TTL_POINT_OFFSET in both languages, although the
            ' two are separate functions with separate literals.
            TTL_POINT_OFFSET_RANGE = "ポイント・データ・オフセット"
        Else
            ' This branch is a literal, so no TTL_POINT_OFFSET_RANGE_E constant backs the English
            ' title. A change of wording is made on this line.
            TTL_POINT_OFFSET_RANGE = "Point Data Offset"
        End If
    End Function

    Function TTL_POINT_OFFSET() As String
        If CommonClass.DisplayLanguge = 0 Then
            ' Identical literals to TTL_POINT_OFFSET_RANGE; a caller using either function gets
            ' the same title.
            TTL_POINT_OFFSET = "ポイント・データ・オフセット"
        Else
            TTL_POINT_OFFSET = "Point Data Offset"
        End If

    End Function

    ''' <summary>
    ''' The warning text and the title from TTL_COORDINATE_OVER come from two separate calls. Each
    ''' call reads DisplayLanguge at its own moment, so if the setting changes between them the text
    ''' and title can come out in different languages.
    ''' </summary>
    Function WRN_MSG_COORDINATE_OVER() As String
        If CommonClass.DisplayLanguge = 0 Then
            WRN_MSG_COORDINATE_OVER = WRN_MSG_COORDINATE_OVER_J
        Else
            WRN_MSG_COORDINATE_OVER = WRN_MSG_COORDINATE_OVER_E
        End If

    End Function

    ''' <summary>
    ''' This title has its own constant pair, apart from WRN_MSG_COORDINATE_OVER, so the title and
    ''' the warning can be reworded independently.
    ''' </summary>
    Function TTL_COORDINATE_OVER() As String
        If CommonClass.DisplayLanguge = 0 Then
            TTL_COORDINATE_OVER = TTL_COORDINATE_OVER_J
        Else
            TTL_COORDINATE_OVER = TTL_COORDINATE_OVER_E
        End If

    End Function

    ''' <summary>
    ''' The function neither checks nor formats the text. Any placeholder inside the chosen constant
    ''' reaches the caller unchanged, and filling it in is left to whoever receives the string.
    ''' </summary>
    Function ERR_MSG_POINT_COMP_TWO() As String
        If CommonClass.DisplayLanguge = 0 Then
            ERR_MSG_POINT_COMP_TWO = ERR_MSG_POINT_COMP_TWO_J
        Else
            ERR_MSG_POINT_COMP_TWO = ERR_MSG_POINT_COMP_TWO_E
        End If

    End Function

    ''' <summary>
    ''' No _E constant is read in this function. Changing a constant named CNF_MSG_NOT_SELECTED_ID_E
    ''' would therefore not alter the English text returned here.
    ''' </summary>
    Function CNF_MSG_NOT_SELECTED_ID() As String
        If CommonClass.DisplayLanguge = 0 Then
            CNF_MSG_NOT_SELECTED_ID = CNF_MSG_NOT_SELECTED_ID_J
        Else
            ' The English text is a literal here, while the Japanese comes from a constant, so
            ' changing the English wording means editing this line. WRN_MSG_NO_SELECTED_ID returns
            ' the same English sentence from its own literal.
            CNF_MSG_NOT_SELECTED_ID = "There is no selected ID."
        End If
    End Function

    ''' <summary>
    ''' Neither branch uses a _J or _E constant. Both the Japanese and the English title are inline
    ''' literals and are edited on the lines below.
    ''' </summary>
    Function TTL_POINT_GO() As String
        If CommonClass.DisplayLanguge = 0 Then
            TTL_POINT_GO = "ポイントGO"
        Else
            ' With DisplayLanguge set to 1, or to any other non-zero value, the call returns the
            ' eight-character text Point GO.
            TTL_POINT_GO = "Point GO"
        End If

    End Function

    ''' <summary>
    ''' The result is fixed text. No file name or path is inserted, so a caller that wants to show
    ''' which script file is involved must join that to the result itself.
    ''' </summary>
    Function CNF_MSG_UNFOUND_SCRIPT_FILE() As String
        If CommonClass.DisplayLanguge = 0 Then
            CNF_MSG_UNFOUND_SCRIPT_FILE = CNF_MSG_UNFOUND_SCRIPT_FILE_J
        Else
            CNF_MSG_UNFOUND_SCRIPT_FILE = CNF_MSG_UNFOUND_SCRIPT_FILE_E
        End If

    End Function

    ''' <summary>
    ''' This is one of three not-found messages in a row: script file, basic config file and fixed
    ''' file. Each reads its own constant pair, and none shares text with another through code.
    ''' </summary>
    Function CNF_MSG_UNFOUND_BASIC_CONFIG_FILE() As String
        If CommonClass.DisplayLanguge = 0 Then
            CNF_MSG_UNFOUND_BASIC_CONFIG_FILE = CNF_MSG_UNFOUND_BASIC_CONFIG_FILE_J
        Else
            CNF_MSG_UNFOUND_BASIC_CONFIG_FILE = CNF_MSG_UNFOUND_BASIC_CONFIG_FILE_E
        End If

    End Function

    ''' <summary>
    ''' Nothing here touches the file system. The same text is returned whether or not any file
    ''' exists; only DisplayLanguge decides which constant comes back.
    ''' </summary>
    Function CNF_MSG_FIXED_FILE_UNFOUND() As String
        If CommonClass.DisplayLanguge = 0 Then
            CNF_MSG_FIXED_FILE_UNFOUND = CNF_MSG_FIXED_FILE_UNFOUND_J
        Else
            CNF_MSG_FIXED_FILE_UNFOUND = CNF_MSG_FIXED_FILE_UNFOUND_E
        End If
    End Function

    ''' <summary>
    ''' Declared As Object rather than String, so callers receive the text typed as Object and any
    ''' String use depends on conversion at run time.
    ''' </summary>
    Function CNF_MSG_REPLACE_SCRP_FILE_NAME_CHAR() As Object
        ' Whatever type the constants have, the caller sees Object. Under Option Strict On,
        ' passing the result where a String is expected needs an explicit conversion such as CStr;
        ' under Option Strict Off the conversion happens implicitly.
        If CommonClass.DisplayLanguge = 0 Then
            CNF_MSG_REPLACE_SCRP_FILE_NAME_CHAR = CNF_MSG_REPLACE_SCRP_FILE_NAME_CHAR_J
        Else
            CNF_MSG_REPLACE_SCRP_FILE_NAME_CHAR = CNF_MSG_REPLACE_SCRP_FILE_NAME_CHAR_E
        End If
    End Function

    ''' <summary>
    ''' Also returns Object, not String, unlike the neighbouring message functions.
    ''' </summary>
    Function ERR_MSG_CANUSB_V_FAIL() As Object
        ' An Object result can go to any Object parameter, or be tested with Is Nothing, without
        ' conversion. The conversion only matters for callers that use the result as a String.
        If CommonClass.DisplayLanguge = 0 Then
            ERR_MSG_CANUSB_V_FAIL = ERR_MSG_CANUSB_V_FAIL_J
        Else
            ERR_MSG_CANUSB_V_FAIL = ERR_MSG_CANUSB_V_FAIL_E
        End If

    End Function

    ''' <summary>
    ''' There are four WRN_MSG_IO_ functions: mode, bit mode, mode out and mode default. Each reads
    ''' its own constant pair, and none calls another, so their texts stay independent.
    ''' </summary>
    Function WRN_MSG_IO_MODE() As String
        If CommonClass.DisplayLanguge = 0 Then
            WRN_MSG_IO_MODE = WRN_MSG_IO_MODE_J
        Else
            WRN_MSG_IO_MODE = WRN_MSG_IO_MODE_E
        End If
    End Function

    Function WRN_MSG_IO_BIT_MODE() As String
        If CommonClass.DisplayLanguge = 0 Then
            WRN_MSG_IO_BIT_MODE = WRN_MSG_IO_BIT_MODE_J
        Else
            WRN_MSG_IO_BIT_MODE = WRN_MSG_IO_BIT_MODE_E
        End If
    End Function

    ''' <summary>
    ''' This function receives no mode value and reads only DisplayLanguge. The same text comes back
    ''' whatever output state the caller is dealing with.
    ''' </summary>
    Function WRN_MSG_IO_MODE_OUT() As String
        If CommonClass.DisplayLanguge = 0 Then
            WRN_MSG_IO_MODE_OUT = WRN_MSG_IO_MODE_OUT_J
        Else
            WRN_MSG_IO_MODE_OUT = WRN_MSG_IO_MODE_OUT_E
        End If
    End Function

    ''' <summary>
    ''' The default-mode warning follows the same two-way choice. Its _J and _E constants are
    ''' distinct from the three other IO mode pairs above.
    ''' </summary>
    Function WRN_MSG_IO_MODE_DEFAULT() As String
        If CommonClass.DisplayLanguge = 0 Then
            WRN_MSG_IO_MODE_DEFAULT = WRN_MSG_IO_MODE_DEFAULT_J
        Else
            WRN_MSG_IO_MODE_DEFAULT = WRN_MSG_IO_MODE_DEFAULT_E
        End If
    End Function

    ''' <summary>
    ''' Like every function in this part, it takes no parameters, so no ID number is built into the
    ''' text. The warning reads the same whichever ID the caller has in hand.
    ''' </summary>
    Function WRN_MSG_NOT_OUTPUT_ID() As String
        If CommonClass.DisplayLanguge = 0 Then
            WRN_MSG_NOT_OUTPUT_ID = WRN_MSG_NOT_OUTPUT_ID_J
        Else
            WRN_MSG_NOT_OUTPUT_ID = WRN_MSG_NOT_OUTPUT_ID_E
        End If
    End Function

    ''' <summary>
    ''' This reads a constant pair different from the one in WRN_MSG_NO_CONNECED_ID further down.
    ''' Nothing in this part ties the two messages together.
    ''' </summary>
    Function WRN_MSG_UNCONNECTED_ID() As String
        If CommonClass.DisplayLanguge = 0 Then
            WRN_MSG_UNCONNECTED_ID = WRN_MSG_UNCONNECTED_ID_J
        Else
            WRN_MSG_UNCONNECTED_ID = WRN_MSG_UNCONNECTED_ID_E
        End If
    End Function

    ''' <summary>
    ''' The read-failure messages come in pairs per data set, a _TIMEOUT form and a plain form:
    ''' basic setup, motor setup and fixed setup. A new data set would follow the same pattern with
    ''' its own _J/_E constants.
    ''' </summary>
    Function ERR_MSG_SCRIPT_READ_TIMEOUT() As String
        ' No timing happens here. The function only returns text, whatever read or wait led the
        ' caller to ask for it.
        If CommonClass.DisplayLanguge = 0 Then
            ERR_MSG_SCRIPT_READ_TIMEOUT = ERR_MSG_SCRIPT_READ_TIMEOUT_J
        Else
            ERR_MSG_SCRIPT_READ_TIMEOUT = ERR_MSG_SCRIPT_READ_TIMEOUT_E
        End If
    End Function

    ''' <summary>
    ''' Neither this function nor ERR_MSG_BASIC_SETUP_READ knows which failure occurred. The caller
    ''' decides between the timeout form and the plain form by which function it calls.
    ''' </summary>
    Function ERR_MSG_BASIC_SETUP_READ_TIMEOUT() As String
        If CommonClass.DisplayLanguge = 0 Then
            ERR_MSG_BASIC_SETUP_READ_TIMEOUT = ERR_MSG_BASIC_SETUP_READ_TIMEOUT_J
        Else
            ERR_MSG_BASIC_SETUP_READ_TIMEOUT = ERR_MSG_BASIC_SETUP_READ_TIMEOUT_E
        End If
    End Function

    ''' <summary>
    ''' This is the plain form of the basic setup read message, with constants separate from the
    ''' timeout form. Rewording one leaves the other untouched.
    ''' </summary>
    Function ERR_MSG_BASIC_SETUP_READ() As String
        If CommonClass.DisplayLanguge = 0 Then
            ERR_MSG_BASIC_SETUP_READ = ERR_MSG_BASIC_SETUP_READ_J
        Else
            ERR_MSG_BASIC_SETUP_READ = ERR_MSG_BASIC_SETUP_READ_E
        End If
    End Function

    ''' <summary>
    ''' The motor setup pair mirrors the basic setup pair: one function for the timeout case, and
    ''' the next one for other read failures.
    ''' </summary>
    Function ERR_MSG_MOTOR_SETUP_READ_TIMEOUT() As String
        If CommonClass.DisplayLanguge = 0 Then
            ERR_MSG_MOTOR_SETUP_READ_TIMEOUT = ERR_MSG_MOTOR_SETUP_READ_TIMEOUT_J
        Else
            ERR_MSG_MOTOR_SETUP_READ_TIMEOUT = ERR_MSG_MOTOR_SETUP_READ_TIMEOUT_E
        End If
    End Function

    ''' <summary>
    ''' The function has no side effects and reads DisplayLanguge only. Repeated calls give the same
    ''' text until that setting changes.
    ''' </summary>
    Function ERR_MSG_MOTOR_SETUP_READ() As String
        If CommonClass.DisplayLanguge = 0 Then
            ERR_MSG_MOTOR_SETUP_READ = ERR_MSG_MOTOR_SETUP_READ_J
        Else
            ERR_MSG_MOTOR_SETUP_READ = ERR_MSG_MOTOR_SETUP_READ_E
        End If
    End Function

    ''' <summary>
    ''' The fixed setup timeout text comes from its own _J and _E constants, separate from the basic
    ''' and motor setup ones.
    ''' </summary>
    Function ERR_MSG_FIXED_SETUP_READ_TIMEOUT() As String
        If CommonClass.DisplayLanguge = 0 Then
            ERR_MSG_FIXED_SETUP_READ_TIMEOUT = ERR_MSG_FIXED_SETUP_READ_TIMEOUT_J
        Else
            ERR_MSG_FIXED_SETUP_READ_TIMEOUT = ERR_MSG_FIXED_SETUP_READ_TIMEOUT_E
        End If
    End Function

    ''' <summary>
    ''' This is the last of the read-failure set. Like the others, it returns immediately, and the
    ''' choice of language is its only logic.
    ''' </summary>
    Function ERR_MSG_FIXED_SETUP_READ() As String
        If CommonClass.DisplayLanguge = 0 Then
            ERR_MSG_FIXED_SETUP_READ = ERR_MSG_FIXED_SETUP_READ_J
        Else
            ERR_MSG_FIXED_SETUP_READ = ERR_MSG_FIXED_SETUP_READ_E
        End If
    End Function

    ''' <summary>
    ''' This function supplies a message, and TTL_HELP_FILE_UNFOUND below supplies a title. They sit
    ''' together but read unrelated constant pairs, so each can change on its own.
    ''' </summary>
    Function WRN_MSG_UNFOUND_PDF() As String
        If CommonClass.DisplayLanguge = 0 Then
            WRN_MSG_UNFOUND_PDF = WRN_MSG_UNFOUND_PDF_J
        Else
            WRN_MSG_UNFOUND_PDF = WRN_MSG_UNFOUND_PDF_E
        End If
    End Function

    Function TTL_HELP_FILE_UNFOUND() As String
        If CommonClass.DisplayLanguge = 0 Then
            TTL_HELP_FILE_UNFOUND = TTL_HELP_FILE_UNFOUND_J
        Else
            TTL_HELP_FILE_UNFOUND = TTL_HELP_FILE_UNFOUND_E
        End If
    End Function

    ''' <summary>
    ''' The function returns text only. It does not inspect, open or close any port, so the state of
    ''' the connection is for the caller to handle.
    ''' </summary>
    Function ERR_MSG_COM_DISCONNECTED() As String
        If CommonClass.DisplayLanguge = 0 Then
            ERR_MSG_COM_DISCONNECTED = ERR_MSG_COM_DISCONNECTED_J
        Else
            ERR_MSG_COM_DISCONNECTED = ERR_MSG_COM_DISCONNECTED_E
        End If

    End Function

    ''' <summary>
    ''' Returns the label text only. Port names themselves are not translated here.
    ''' </summary>
    Function TTL_COM_PORT() As String
        If CommonClass.DisplayLanguge = 0 Then
            TTL_COM_PORT = TTL_COM_PORT_J
        Else
            TTL_COM_PORT = TTL_COM_PORT_E
        End If
    End Function

    ''' <summary>
    ''' Visual Basic identifiers ignore letter case, so the mixed-case TOOLTip prefix still matches
    ''' constants spelled with other casing. A rename that changes only the case has no effect on
    ''' how the name resolves.
    ''' </summary>
    Function TOOLTip_SCRIPT_DOUBLECLICK() As String
        If CommonClass.DisplayLanguge = 0 Then
            TOOLTip_SCRIPT_DOUBLECLICK = TOOLTip_SCRIPT_DOUBLECLICK_J
        Else
            TOOLTip_SCRIPT_DOUBLECLICK = TOOLTip_SCRIPT_DOUBLECLICK_E
        End If
    End Function

    ''' <summary>
    ''' This tooltip has its own constant pair, separate from the plain double-click tooltip above,
    ''' so the two tooltips can differ in both languages.
    ''' </summary>
    Function TOOLTip_SCRIPT_ENTER_DOUBLECLICK() As String
        If CommonClass.DisplayLanguge = 0 Then
            TOOLTip_SCRIPT_ENTER_DOUBLECLICK = TOOLTip_SCRIPT_ENTER_DOUBLECLICK_J
        Else
            TOOLTip_SCRIPT_ENTER_DOUBLECLICK = TOOLTip_SCRIPT_ENTER_DOUBLECLICK_E
        End If
    End Function

    ''' <summary>
    ''' The title is chosen the same way as the others: 0 reads TTL_MOTOR_J, and any other value
    ''' reads TTL_MOTOR_E.
    ''' </summary>
    Function TTL_MOTOR() As String
        If CommonClass.DisplayLanguge = 0 Then
            TTL_MOTOR = TTL_MOTOR_J
        Else
            TTL_MOTOR = TTL_MOTOR_E
        End If
    End Function

    ''' <summary>
    ''' The message constant is returned as it is. The function does not switch the motor or query
    ''' its state; it only supplies the text.
    ''' </summary>
    Function CNF_MSG_MOTOR_OFF_TO_ON() As String
        If CommonClass.DisplayLanguge = 0 Then
            CNF_MSG_MOTOR_OFF_TO_ON = CNF_MSG_MOTOR_OFF_TO_ON_J
        Else
            CNF_MSG_MOTOR_OFF_TO_ON = CNF_MSG_MOTOR_OFF_TO_ON_E
        End If
    End Function

    ''' <summary>
    ''' The read and write titles for point data are independent functions, so each language keeps
    ''' its own pair of constants.
    ''' </summary>
    Function TTL_POINT_DATA_ALL_WRITE() As String
        If CommonClass.DisplayLanguge = 0 Then
            TTL_POINT_DATA_ALL_WRITE = TTL_POINT_DATA_ALL_WRITE_J
        Else
            TTL_POINT_DATA_ALL_WRITE = TTL_POINT_DATA_ALL_WRITE_E
        End If

    End Function

    ''' <summary>
    ''' With DisplayLanguge 0 this returns TTL_POINT_DATA_ALL_READ_J. With 1 or 2 it returns
    ''' TTL_POINT_DATA_ALL_READ_E.
    ''' </summary>
    Function TTL_POINT_DATA_ALL_READ() As String
        If CommonClass.DisplayLanguge = 0 Then
            TTL_POINT_DATA_ALL_READ = TTL_POINT_DATA_ALL_READ_J
        Else
            TTL_POINT_DATA_ALL_READ = TTL_POINT_DATA_ALL_READ_E
        End If

    End Function

    ''' <summary>
    ''' Each vbCrLf is two characters, a carriage return and then a line feed. The English result is
    ''' therefore 26 + 4 + 17 = 47 characters: the two sentences plus four break characters.
    ''' </summary>
    Function CNF_MSG_PRG_LOCKED() As String
        If CommonClass.DisplayLanguge = 0 Then
            ' Unlike most functions here, both texts are literals rather than _J/_E constants, so
            ' the wording is edited on these lines. The two vbCrLf put one blank line between the
            ' two sentences in the dialog.
            CNF_MSG_PRG_LOCKED = "プログラムメモリーは、ロックされています。" & vbCrLf & vbCrLf & "ロックを解除してから実施してください。"
        Else
            ' Same layout as the Japanese branch: two vbCrLf give a blank line between the
            ' sentences, so both languages show the same shape.
            CNF_MSG_PRG_LOCKED = "Program memory was Locked." & vbCrLf & vbCrLf & "Try after unlock."
        End If
    End Function

    ''' <summary>
    ''' This message is backed by constants, unlike CNF_MSG_PRG_LOCKED just above. Its wording
    ''' changes go into CNF_MSG_PRG_PART_LOCKED_J and _E, not into this function.
    ''' </summary>
    Function CNF_MSG_PRG_PART_LOCKED() As String
        If CommonClass.DisplayLanguge = 0 Then
            CNF_MSG_PRG_PART_LOCKED = CNF_MSG_PRG_PART_LOCKED_J
        Else
            CNF_MSG_PRG_PART_LOCKED = CNF_MSG_PRG_PART_LOCKED_E
        End If
    End Function

    ''' <summary>
    ''' The constants repeat the function name exactly with the _J or _E suffix. A reference to them
    ''' must use this same spelling to compile.
    ''' </summary>
    Function WRN_MSG_NO_CONNECED_ID() As String
        If CommonClass.DisplayLanguge = 0 Then
            WRN_MSG_NO_CONNECED_ID = WRN_MSG_NO_CONNECED_ID_J
        Else
            WRN_MSG_NO_CONNECED_ID = WRN_MSG_NO_CONNECED_ID_E
        End If
    End Function

    Function WRN_MSG_NO_SELECTED_ID() As String
        If CommonClass.DisplayLanguge = 0 Then
            WRN_MSG_NO_SELECTED_ID = WRN_MSG_NO_SELECTED_ID_J
        Else
            ' This English literal matches the one in CNF_MSG_NOT_SELECTED_ID. The two are
            ' separate copies, so editing one leaves the other as it is.
            WRN_MSG_NO_SELECTED_ID = "There is no selected ID."
        End If
    End Function

    ''' <summary>
    ''' No point number is checked or inserted. The text is the same for whatever point the caller
    ''' is handling.
    ''' </summary>
    Function ERR_MSG_END_POINT() As String
        If CommonClass.DisplayLanguge = 0 Then
            ERR_MSG_END_POINT = ERR_MSG_END_POINT_J
        Else
            ERR_MSG_END_POINT = ERR_MSG_END_POINT_E
        End If

    End Function

    ''' <summary>
    ''' This function and the three WRN_MSG speed functions below read separate constants. None of
    ''' them takes a limit value, so no number from the caller appears in the returned text.
    ''' </summary>
    Function ERR_MSG_PARAM_SPED_UNDER() As String
        If CommonClass.DisplayLanguge = 0 Then
            ERR_MSG_PARAM_SPED_UNDER = ERR_MSG_PARAM_SPED_UNDER_J
        Else
            ERR_MSG_PARAM_SPED_UNDER = ERR_MSG_PARAM_SPED_UNDER_E
        End If

    End Function

    ''' <summary>
    ''' Only the text is supplied here. Checking whether a writable item was selected happens in
    ''' whichever code calls this.
    ''' </summary>
    Function WRN_MSG_SEL_WRITABLE_BEFORE() As String
        If CommonClass.DisplayLanguge = 0 Then
            WRN_MSG_SEL_WRITABLE_BEFORE = WRN_MSG_SEL_WRITABLE_BEFORE_J
        Else
            WRN_MSG_SEL_WRITABLE_BEFORE = WRN_MSG_SEL_WRITABLE_BEFORE_E
        End If
    End Function

    ''' <summary>
    ''' The two-way choice reads CNF_MSG_FILE_ONLY_J or CNF_MSG_FILE_ONLY_E, and nothing else in
    ''' this part shares those constants.
    ''' </summary>
    Function CNF_MSG_FILE_ONLY() As String
        If CommonClass.DisplayLanguge = 0 Then
            CNF_MSG_FILE_ONLY = CNF_MSG_FILE_ONLY_J
        Else
            CNF_MSG_FILE_ONLY = CNF_MSG_FILE_ONLY_E
        End If
    End Function

    Function WRN_MSG_SCRP_MOTR_OR_RUN() As String
        If CommonClass.DisplayLanguge = 0 Then
            WRN_MSG_SCRP_MOTR_OR_RUN = WRN_MSG_SCRP_MOTR_OR_RUN_J
        Else
            WRN_MSG_SCRP_MOTR_OR_RUN = WRN_MSG_SCRP_MOTR_OR_RUN_E
        End If
    End Function

    ''' <summary>
    ''' The stop-speed warning is separate from the plain speed warnings that follow. Each of the
    ''' three speed warnings has its own constant pair.
    ''' </summary>
    Function WRN_MSG_STP_SPD_UNDER_MIN() As String
        If CommonClass.DisplayLanguge = 0 Then
            WRN_MSG_STP_SPD_UNDER_MIN = WRN_MSG_STP_SPD_UNDER_MIN_J
        Else
            WRN_MSG_STP_SPD_UNDER_MIN = WRN_MSG_STP_SPD_UNDER_MIN_E
        End If
    End Function

    Function WRN_MSG_SPD_UNDER_MIN() As String
        If CommonClass.DisplayLanguge = 0 Then
            WRN_MSG_SPD_UNDER_MIN = WRN_MSG_SPD_UNDER_MIN_J
        Else
            WRN_MSG_SPD_UNDER_MIN = WRN_MSG_SPD_UNDER_MIN_E
        End If
    End Function

    ''' <summary>
    ''' The over-max warning ends the speed group. Like the under-min warning, it returns only the
    ''' constant and no bound value.
    ''' </summary>
    Function WRN_MSG_SPD_OVER_MAX() As String
        If CommonClass.DisplayLanguge = 0 Then
            WRN_MSG_SPD_OVER_MAX = WRN_MSG_SPD_OVER_MAX_J
        Else
            WRN_MSG_SPD_OVER_MAX = WRN_MSG_SPD_OVER_MAX_E
        End If
    End Function

    ''' <summary>
    ''' No range bounds are passed in or computed here. Whatever limits the message mentions are
    ''' fixed inside the chosen constant.
    ''' </summary>
    Function ERR_MSG_ZPHASE_RANGE() As String
        If CommonClass.DisplayLanguge = 0 Then
            ERR_MSG_ZPHASE_RANGE = ERR_MSG_ZPHASE_RANGE_J
        Else
            ERR_MSG_ZPHASE_RANGE = ERR_MSG_ZPHASE_RANGE_E
        End If
    End Function

    ''' <summary>
    ''' The multi-line read message and the single-line one below are separate functions with
    ''' separate constants, so each wording can be changed independently.
    ''' </summary>
    Function ERR_MSG_SCRP_MULTI_LINE_READ() As String
        If CommonClass.DisplayLanguge = 0 Then
            ERR_MSG_SCRP_MULTI_LINE_READ = ERR_MSG_SCRP_MULTI_LINE_READ_J
        Else
            ERR_MSG_SCRP_MULTI_LINE_READ = ERR_MSG_SCRP_MULTI_LINE_READ_E
        End If
    End Function

    Function ERR_MSG_SCRP_LINE_READ() As String
        If CommonClass.DisplayLanguge = 0 Then
            ERR_MSG_SCRP_LINE_READ = ERR_MSG_SCRP_LINE_READ_J
        Else
            ERR_MSG_SCRP_LINE_READ = ERR_MSG_SCRP_LINE_READ_E
        End If
    End Function

    ''' <summary>
    ''' This function only returns the message. It does not close or test any port; that stays with
    ''' the caller.
    ''' </summary>
    Function ERR_MSG_COMPORT_CLOSE() As String
        If CommonClass.DisplayLanguge = 0 Then
            ERR_MSG_COMPORT_CLOSE = ERR_MSG_COMPORT_CLOSE_J
        Else
            ERR_MSG_COMPORT_CLOSE = ERR_MSG_COMPORT_CLOSE_E
        End If
    End Function

    ''' <summary>
    ''' This reads a constant pair different from ERR_MSG_CAN_PORT_WRITE_CLOSED further down,
    ''' although both names begin ERR_MSG_CAN_PORT_WRITE.
    ''' </summary>
    Function ERR_MSG_CAN_PORT_WRITE_QUERY() As String
        If CommonClass.DisplayLanguge = 0 Then
            ERR_MSG_CAN_PORT_WRITE_QUERY = ERR_MSG_CAN_PORT_WRITE_QUERY_J
        Else
            ERR_MSG_CAN_PORT_WRITE_QUERY = ERR_MSG_CAN_PORT_WRITE_QUERY_E
        End If
    End Function

    ''' <summary>
    ''' The timeout message is text only. The function neither measures nor retries anything.
    ''' </summary>
    Function ERR_MSG_CANUSB_COM_TIME_OUT() As String
        If CommonClass.DisplayLanguge = 0 Then
            ERR_MSG_CANUSB_COM_TIME_OUT = ERR_MSG_CANUSB_COM_TIME_OUT_J
        Else
            ERR_MSG_CANUSB_COM_TIME_OUT = ERR_MSG_CANUSB_COM_TIME_OUT_E
        End If
    End Function

    ''' <summary>
    ''' This message and CNF_MSG_PART_BLANK_POINT below read different constant pairs, so the
    ''' whole-blank and part-blank wordings are kept apart.
    ''' </summary>
    Function CNF_MSG_BLANK_POINT() As String
        If CommonClass.DisplayLanguge = 0 Then
            CNF_MSG_BLANK_POINT = CNF_MSG_BLANK_POINT_J
        Else
            CNF_MSG_BLANK_POINT = CNF_MSG_BLANK_POINT_E
        End If

    End Function

    Function TTL_POINT_NO_INPUT() As String
        If CommonClass.DisplayLanguge = 0 Then
            TTL_POINT_NO_INPUT = TTL_POINT_NO_INPUT_J
        Else
            TTL_POINT_NO_INPUT = TTL_POINT_NO_INPUT_E
        End If
    End Function

    ''' <summary>
    ''' The constant names repeat the function name character for character before the suffix, the
    ''' same rule as most functions in this part.
    ''' </summary>
    Function ERR_MSG_INT_TRG_FOCED_OUTAGE_EX() As String
        If CommonClass.DisplayLanguge = 0 Then
            ERR_MSG_INT_TRG_FOCED_OUTAGE_EX = ERR_MSG_INT_TRG_FOCED_OUTAGE_EX_J
        Else
            ERR_MSG_INT_TRG_FOCED_OUTAGE_EX = ERR_MSG_INT_TRG_FOCED_OUTAGE_EX_E
        End If
    End Function

    Function TTL_SEL_READ_FILE() As String
        If CommonClass.DisplayLanguge = 0 Then
            TTL_SEL_READ_FILE = TTL_SEL_READ_FILE_J
        Else
            TTL_SEL_READ_FILE = TTL_SEL_READ_FILE_E
        End If
    End Function

    ''' <summary>
    ''' TTL_SOFT_LIMIT is the title function placed beside the two soft-limit warnings that follow.
    ''' All three read independent constant pairs.
    ''' </summary>
    Function TTL_SOFT_LIMIT() As String
        If CommonClass.DisplayLanguge = 0 Then
            TTL_SOFT_LIMIT = TTL_SOFT_LIMIT_J
        Else
            TTL_SOFT_LIMIT = TTL_SOFT_LIMIT_E
        End If
    End Function

    Function WRN_MSG_PLUS_SOFT_LIMIT_VALUE_SMALLER() As String
        If CommonClass.DisplayLanguge = 0 Then
            WRN_MSG_PLUS_SOFT_LIMIT_VALUE_SMALLER = WRN_MSG_PLUS_SOFT_LIMIT_VALUE_SMALLER_J
        Else
            WRN_MSG_PLUS_SOFT_LIMIT_VALUE_SMALLER = WRN_MSG_PLUS_SOFT_LIMIT_VALUE_SMALLER_E
        End If
    End Function

    ''' <summary>
    ''' The minus-side warning mirrors the plus-side one. Swapping their constants would swap the
    ''' texts with no compile error, since both are read the same way.
    ''' </summary>
    Function WRN_MSG_MINUS_SOFT_LIMIT_VALUE_BIGGER() As String
        If CommonClass.DisplayLanguge = 0 Then
            WRN_MSG_MINUS_SOFT_LIMIT_VALUE_BIGGER = WRN_MSG_MINUS_SOFT_LIMIT_VALUE_BIGGER_J
        Else
            WRN_MSG_MINUS_SOFT_LIMIT_VALUE_BIGGER = WRN_MSG_MINUS_SOFT_LIMIT_VALUE_BIGGER_E
        End If
    End Function

    ''' <summary>
    ''' TTL_VOLT_LIMIT heads the volt-limit group in the same way that TTL_SOFT_LIMIT heads the
    ''' soft-limit group.
    ''' </summary>
    Function TTL_VOLT_LIMIT() As String
        If CommonClass.DisplayLanguge = 0 Then
            TTL_VOLT_LIMIT = TTL_VOLT_LIMIT_J
        Else
            TTL_VOLT_LIMIT = TTL_VOLT_LIMIT_E
        End If
    End Function

    Function WRN_MSG_MINIMUM_VOLT_LIMIT_VALUE_BIGGER() As String
        If CommonClass.DisplayLanguge = 0 Then
            WRN_MSG_MINIMUM_VOLT_LIMIT_VALUE_BIGGER = WRN_MSG_MINIMUM_VOLT_LIMIT_VALUE_BIGGER_J
        Else
            WRN_MSG_MINIMUM_VOLT_LIMIT_VALUE_BIGGER = WRN_MSG_MINIMUM_VOLT_LIMIT_VALUE_BIGGER_E
        End If
    End Function

    ''' <summary>
    ''' The maximum-side warning completes the volt-limit pair. Neither warning receives the limit
    ''' values, so the text cannot state them.
    ''' </summary>
    Function WRN_MSG_MAXIMUM_VOLT_LIMIT_VALUE_SMALLER() As String
        If CommonClass.DisplayLanguge = 0 Then
            WRN_MSG_MAXIMUM_VOLT_LIMIT_VALUE_SMALLER = WRN_MSG_MAXIMUM_VOLT_LIMIT_VALUE_SMALLER_J
        Else
            WRN_MSG_MAXIMUM_VOLT_LIMIT_VALUE_SMALLER = WRN_MSG_MAXIMUM_VOLT_LIMIT_VALUE_SMALLER_E
        End If
    End Function

    Function ERR_MSG_CAN_PORT_WRITE_CLOSED() As String
        If CommonClass.DisplayLanguge = 0 Then
            ERR_MSG_CAN_PORT_WRITE_CLOSED = ERR_MSG_CAN_PORT_WRITE_CLOSED_J
        Else
            ERR_MSG_CAN_PORT_WRITE_CLOSED = ERR_MSG_CAN_PORT_WRITE_CLOSED_E
        End If

    End Function

    ''' <summary>
    ''' This is the part-blank counterpart of CNF_MSG_BLANK_POINT, returning its own constant per
    ''' language.
    ''' </summary>
    Function CNF_MSG_PART_BLANK_POINT() As String
        If CommonClass.DisplayLanguge = 0 Then
            CNF_MSG_PART_BLANK_POINT = CNF_MSG_PART_BLANK_POINT_J
        Else
            CNF_MSG_PART_BLANK_POINT = CNF_MSG_PART_BLANK_POINT_E
        End If
    End Function

    Function ERR_MSG_CONNECT() As String
        If CommonClass.DisplayLanguge = 0 Then
            ERR_MSG_CONNECT = ERR_MSG_CONNECT_J
        Else
            ERR_MSG_CONNECT = ERR_MSG_CONNECT_E
        End If
    End Function

    ''' <summary>
    ''' The SEED2 and SEED3 warnings are separate functions with separate constants, so their
    ''' wording can differ per generation.
    ''' </summary>
    Function WRN_MSG_SEED2_NOT_COMPATIBLE_ID() As String
        If CommonClass.DisplayLanguge = 0 Then
            WRN_MSG_SEED2_NOT_COMPATIBLE_ID = WRN_MSG_SEED2_NOT_COMPATIBLE_ID_J
        Else
            WRN_MSG_SEED2_NOT_COMPATIBLE_ID = WRN_MSG_SEED2_NOT_COMPATIBLE_ID_E
        End If
    End Function

    Function WRN_MSG_SEED3_NOT_COMPATIBLE_ID() As String
        If CommonClass.DisplayLanguge = 0 Then
            WRN_MSG_SEED3_NOT_COMPATIBLE_ID = WRN_MSG_SEED3_NOT_COMPATIBLE_ID_J
        Else
            WRN_MSG_SEED3_NOT_COMPATIBLE_ID = WRN_MSG_SEED3_NOT_COMPATIBLE_ID_E
        End If
    End Function

    ''' <summary>
    ''' This message is chosen the same way as every other function here. No error code or exception
    ''' detail is added to the text.
    ''' </summary>
    Function ERR_MSG_UNEXPECTED_COMM_PROBREM() As String
        If CommonClass.DisplayLanguge = 0 Then
            ERR_MSG_UNEXPECTED_COMM_PROBREM = ERR_MSG_UNEXPECTED_COMM_PROBREM_J
        Else
            ERR_MSG_UNEXPECTED_COMM_PROBREM = ERR_MSG_UNEXPECTED_COMM_PROBREM_E
        End If
    End Function

    ''' <summary>
    ''' TTL_CONFIRM takes no context, so every caller that uses it gets the same title for the
    ''' current language.
    ''' </summary>
    Function TTL_CONFIRM() As String
        If CommonClass.DisplayLanguge = 0 Then
            TTL_CONFIRM = TTL_CONFIRM_J
        Else
            TTL_CONFIRM = TTL_CONFIRM_E
        End If
    End Function

    Function CNF_MSG_PC_SUSPENDED_DISCONNECTED() As String
        If CommonClass.DisplayLanguge = 0 Then
            CNF_MSG_PC_SUSPENDED_DISCONNECTED = CNF_MSG_PC_SUSPENDED_DISCONNECTED_J
        Else
            CNF_MSG_PC_SUSPENDED_DISCONNECTED = CNF_MSG_PC_SUSPENDED_DISCONNECTED_E
        End If
    End Function

    ''' <summary>
    ''' The three USBCAN messages, no response, power and reconnect, each have their own constants
    ''' in both languages.
    ''' </summary>
    Function ERR_MSG_USBCAN_NO_RESPONSE() As String
        ' This is a plain two-way choice. Which of the three USBCAN messages a caller shows
        ' depends only on which function it calls.
        If CommonClass.DisplayLanguge = 0 Then
            ERR_MSG_USBCAN_NO_RESPONSE = ERR_MSG_USBCAN_NO_RESPONSE_J
        Else
            ERR_MSG_USBCAN_NO_RESPONSE = ERR_MSG_USBCAN_NO_RESPONSE_E
        End If
    End Function


    Function ERR_MSG_USBCAN_POWER() As String
        If CommonClass.DisplayLanguge = 0 Then
            ERR_MSG_USBCAN_POWER = ERR_MSG_USBCAN_POWER_J
        Else
            ERR_MSG_USBCAN_POWER = ERR_MSG_USBCAN_POWER_E
        End If
    End Function

    Function ERR_MSG_USBCAN_RECONNECT() As String
        If CommonClass.DisplayLanguge = 0 Then
            ERR_MSG_USBCAN_RECONNECT = ERR_MSG_USBCAN_RECONNECT_J
        Else
            ERR_MSG_USBCAN_RECONNECT = ERR_MSG_USBCAN_RECONNECT_E
        End If
    End Function

    ''' <summary>
    ''' The IO-support warning reads its own pair, separate from the four WRN_MSG_IO_ functions
    ''' earlier in this part.
    ''' </summary>
    Function WRN_MSG_NOT_SUPPORTED_IO() As String
        If CommonClass.DisplayLanguge = 0 Then
            WRN_MSG_NOT_SUPPORTED_IO = WRN_MSG_NOT_SUPPORTED_IO_J
        Else
            WRN_MSG_NOT_SUPPORTED_IO = WRN_MSG_NOT_SUPPORTED_IO_E
        End If
    End Function

    ''' <summary>
    ''' The CNF_MSG_MS_MOTOR_CONT_RECEIVE_ group shares one prefix. Each function maps to constants
    ''' named exactly as the function plus _J or _E, so renaming a function alone leaves its
    ''' constants untouched.
    ''' </summary>
    Function CNF_MSG_MS_MOTOR_CONT_RECEIVE_NOT_LINK() As String
        If CommonClass.DisplayLanguge = 0 Then
            CNF_MSG_MS_MOTOR_CONT_RECEIVE_NOT_LINK = CNF_MSG_MS_MOTOR_CONT_RECEIVE_NOT_LINK_J
        Else
            CNF_MSG_MS_MOTOR_CONT_RECEIVE_NOT_LINK = CNF_MSG_MS_MOTOR_CONT_RECEIVE_NOT_LINK_E
        End If
    End Function

    ''' <summary>
    ''' The long name is matched character for character by its constants. A rename has to change
    ''' the function and both constants together to keep the code compiling.
    ''' </summary>
    Function CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE() As String
        If CommonClass.DisplayLanguge = 0 Then
            CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE = CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE_J
        Else
            CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE = CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE_E
        End If
    End Function

    Function CNF_MSG_MS_MOTOR_CONT_RECEIVE_NOT_ACCESS() As String
        If CommonClass.DisplayLanguge = 0 Then
            CNF_MSG_MS_MOTOR_CONT_RECEIVE_NOT_ACCESS = CNF_MSG_MS_MOTOR_CONT_RECEIVE_NOT_ACCESS_J
        Else
            CNF_MSG_MS_MOTOR_CONT_RECEIVE_NOT_ACCESS = CNF_MSG_MS_MOTOR_CONT_RECEIVE_NOT_ACCESS_E
        End If
    End Function

    Function CNF_MSG_MS_MOTOR_CONT_RECEIVE_NOT_ACCESS_SETUP_DATA() As String
        If CommonClass.DisplayLanguge = 0 Then
            CNF_MSG_MS_MOTOR_CONT_RECEIVE_NOT_ACCESS_SETUP_DATA = CNF_MSG_MS_MOTOR_CONT_RECEIVE_NOT_ACCESS_SETUP_DATA_J
        Else
            CNF_MSG_MS_MOTOR_CONT_RECEIVE_NOT_ACCESS_SETUP_DATA = CNF_MSG_MS_MOTOR_CONT_RECEIVE_NOT_ACCESS_SETUP_DATA_E
        End If
    End Function

    ''' <summary>
    ''' This one and NOT_INDICATE_LOCK below differ only in their last word, and each points at its
    ''' own constant pair.
    ''' </summary>
    Function CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_INDICATE_STATE() As String
        If CommonClass.DisplayLanguge = 0 Then
            CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_INDICATE_STATE = CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_INDICATE_STATE_J
        Else
            CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_INDICATE_STATE = CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_INDICATE_STATE_E
        End If
    End Function

    Function CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_INDICATE_LOCK() As String
        If CommonClass.DisplayLanguge = 0 Then
            CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_INDICATE_LOCK = CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_INDICATE_LOCK_J
        Else
            CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_INDICATE_LOCK = CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_INDICATE_LOCK_E
        End If
    End Function

    ''' <summary>
    ''' Fixed-parameter labels. The function names carry two trailing underscores, and their
    ''' constants add a third before the language suffix. For example, FixedPrmTitle__ reads
    ''' FixedPrmTitle___J or FixedPrmTitle___E.
    ''' </summary>
    Function FixedPrmTitle__() As String
        ' Constant names are written out in the code, not built from strings at run time. A
        ' misspelt constant name therefore fails to compile instead of going unnoticed.
        If CommonClass.DisplayLanguge = 0 Then
            FixedPrmTitle__ = FixedPrmTitle___J
        Else
            FixedPrmTitle__ = FixedPrmTitle___E
        End If
    End Function

    Function FixedPrmModel__() As String
        If CommonClass.DisplayLanguge = 0 Then
            FixedPrmModel__ = FixedPrmModel___J
        Else
            FixedPrmModel__ = FixedPrmModel___E
        End If
    End Function
    Function FixedPrmSeril__() As String
        If CommonClass.DisplayLanguge = 0 Then
            FixedPrmSeril__ = FixedPrmSeril___J
        Else
            FixedPrmSeril__ = FixedPrmSeril___E
        End If
    End Function
    Function FixedPrmFVers__() As String
        If CommonClass.DisplayLanguge = 0 Then
            FixedPrmFVers__ = FixedPrmFVers___J
        Else
            FixedPrmFVers__ = FixedPrmFVers___E
        End If
    End Function
    Function FixedPrmEVers__() As String
        If CommonClass.DisplayLanguge = 0 Then
            FixedPrmEVers__ = FixedPrmEVers___J
        Else
            FixedPrmEVers__ = FixedPrmEVers___E
        End If
    End Function

    Function FixedPrmMtTyp__() As String
        If CommonClass.DisplayLanguge = 0 Then
            FixedPrmMtTyp__ = FixedPrmMtTyp___J
        Else
            FixedPrmMtTyp__ = FixedPrmMtTyp___E
        End If
    End Function

    ''' <summary>
    ''' This follows the same padding rule as the other fixed-parameter labels: two underscores in
    ''' the function name and three before the suffix.
    ''' </summary>
    Function FixedPrmMtVol__() As String
        If CommonClass.DisplayLanguge = 0 Then
            FixedPrmMtVol__ = FixedPrmMtVol___J
        Else
            FixedPrmMtVol__ = FixedPrmMtVol___E
        End If
    End Function

    Function FixedPrmMtMod__() As String
        If CommonClass.DisplayLanguge = 0 Then
            FixedPrmMtMod__ = FixedPrmMtMod___J
        Else
            FixedPrmMtMod__ = FixedPrmMtMod___E
        End If
    End Function
    Function FixedPrmMtFbk__() As String
        If CommonClass.DisplayLanguge = 0 Then
            FixedPrmMtFbk__ = FixedPrmMtFbk___J
        Else
            FixedPrmMtFbk__ = FixedPrmMtFbk___E
        End If
    End Function

    Function FixedPrmMCuDr__() As String
        If CommonClass.DisplayLanguge = 0 Then
            FixedPrmMCuDr__ = FixedPrmMCuDr___J
        Else
            FixedPrmMCuDr__ = FixedPrmMCuDr___E
        End If
    End Function
    Function FixedPrmMCuRs__() As String
        If CommonClass.DisplayLanguge = 0 Then
            FixedPrmMCuRs__ = FixedPrmMCuRs___J
        Else
            FixedPrmMCuRs__ = FixedPrmMCuRs___E
        End If
    End Function
    Function FixedPrmMCuMx__() As String
        If CommonClass.DisplayLanguge = 0 Then
            FixedPrmMCuMx__ = FixedPrmMCuMx___J
        Else
            FixedPrmMCuMx__ = FixedPrmMCuMx___E
        End If
    End Function
    Function FixedPrmPCuMx__() As String
        If CommonClass.DisplayLanguge = 0 Then
            FixedPrmPCuMx__ = FixedPrmPCuMx___J
        Else
            FixedPrmPCuMx__ = FixedPrmPCuMx___E
        End If
    End Function
    Function FixedPrmPCuTm__() As String
        If CommonClass.DisplayLanguge = 0 Then
            FixedPrmPCuTm__ = FixedPrmPCuTm___J
        Else
            FixedPrmPCuTm__ = FixedPrmPCuTm___E
        End If
    End Function
    Function FixedPrmMDvid__() As String
        If CommonClass.DisplayLanguge = 0 Then
            FixedPrmMDvid__ = FixedPrmMDvid___J
        Else
            FixedPrmMDvid__ = FixedPrmMDvid___E
        End If
    End Function
    ''' <summary>
    ''' This is the last fixed-parameter label. The group keeps one function per label, each reading
    ''' its own _J and _E pair.
    ''' </summary>
    Function FixedPrmEDvid__() As String
        If CommonClass.DisplayLanguge = 0 Then
            FixedPrmEDvid__ = FixedPrmEDvid___J
        Else
            FixedPrmEDvid__ = FixedPrmEDvid___E
        End If
    End Function

    ''' <summary>
    ''' Basic-parameter labels follow the same padding rule as the fixed ones. BasicPrmTitle__ reads
    ''' BasicPrmTitle___J or BasicPrmTitle___E.
    ''' </summary>
    Function BasicPrmTitle__() As String
        If CommonClass.DisplayLanguge = 0 Then
            BasicPrmTitle__ = BasicPrmTitle___J
        Else
            BasicPrmTitle__ = BasicPrmTitle___E
        End If
    End Function
    ''' <summary>
    ''' This name has no padding underscores, so its constants take a single underscore:
    ''' BasicPrmExtCmTl_J and BasicPrmExtCmTl_E.
    ''' </summary>
    Function BasicPrmExtCmTl() As String
        If CommonClass.DisplayLanguge = 0 Then
            BasicPrmExtCmTl = BasicPrmExtCmTl_J
        Else
            BasicPrmExtCmTl = BasicPrmExtCmTl_E
        End If
    End Function
    ''' <summary>
    ''' After BasicPrmExtCmTl the names return to the padded form, with three underscores before the
    ''' language suffix.
    ''' </summary>
    Function BasicPrmRespM__() As String
        If CommonClass.DisplayLanguge = 0 Then
            BasicPrmRespM__ = BasicPrmRespM___J
        Else
            BasicPrmRespM__ = BasicPrmRespM___E
        End If
    End Function
    Function BasicPrmEStpM__() As String
        If CommonClass.DisplayLanguge = 0 Then
            BasicPrmEStpM__ = BasicPrmEStpM___J
        Else
            BasicPrmEStpM__ = BasicPrmEStpM___E
        End If
    End Function

    Function BasicPrmEStpS__() As String
        If CommonClass.DisplayLanguge = 0 Then
            BasicPrmEStpS__ = BasicPrmEStpS___J
        Else
            BasicPrmEStpS__ = BasicPrmEStpS___E
        End If
    End Function

    ''' <summary>
    ''' This is the last function in this part. A new label would need its own function here plus
    ''' its own _J and _E constants, since nothing derives them automatically.
    ''' </summary>
    Function BasicPrmEMtCm__() As String
        If CommonClass.DisplayLanguge = 0 Then
            BasicPrmEMtCm__ = BasicPrmEMtCm___J
        Else
            BasicPrmEMtCm__ = BasicPrmEMtCm___E
        End If
    End Function

End Class
