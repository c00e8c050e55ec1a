' Menu handlers and file/device I/O for the script editor form. The setup, lock and ID menu
' handlers run the same gate before opening a dialog: they check whether the displayed ID
' (DispFixedID) is connected, whether motor-control data is being received, the script state from
' IsScriptState and the motor state from IsMotorState. Some of them read the device configuration
' once and record that in ReadConfigFlag. Script files move between disk and either
' StepProgramData or, for the script shown in the editor, the SPDUndo buffer at UndoDisp, and
' every read is screened by ScriptFileFormatCheck first. Point data moves between PointData and
' text files, or the SEED device over CAN, where OrgPointData holds the values known to match the
' device.
Imports System.IO

Partial Public Class EditorMain
    Inherits System.Windows.Forms.Form

#Region "メニュー先頭項目選択イベント"

    ''' <summary>
    ''' モータ設定メニュー選択時の処理
    ''' </summary>
    Private Sub モータ設定MToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles モータ設定LToolStripMenuItem.Click

        ' DispFixedID is 1-based, so every per-ID array is indexed with DispFixedID - 1; zero in
        ' ConnectedID means the ID is not connected.
        If ConnectedID(DispFixedID - 1) = 0 Then

            Dim rtn As Windows.Forms.DialogResult

            ' With no connection, the warning text depends on ReadFixedConfigFlag: bit 0 or bit 2
            ' set (e.g. a flag of 4) gives the "display only" warning, and a flag with neither bit
            ' (e.g. 2) gives the "no fixed settings" warning.
            If (ReadFixedConfigFlag(DispFixedID - 1) And 1) = 1 Or (ReadFixedConfigFlag(DispFixedID - 1) And (1 << 2)) = 1 << 2 Then
                rtn = MessageBx(WRN_MSG_NO_CONNECT() & vbCrLf &
                        WRN_MSG_DISP_ONLY(), TTL_MOTOR_SETUP(),
                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                rtn = MessageBx(WRN_MSG_NO_FIXED(), TTL_MOTOR_SETUP(), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

            ' The dialog still opens offline, but SEEDEnableFlag is False, unlike the connected
            ' path, which sets it True.
            If rtn = DialogResult.OK Then
                SEEDEnableFlag = False
                MotorConfTempFlg = False
                MotorConfig.ShowDialog()
            End If
            Exit Sub
        End If

        ' A zero ReadConfigFlag means the configuration for this ID has not been read yet, so it
        ' is fetched from the device before the dialog opens.
        If ReadConfigFlag(DispFixedID - 1) = 0 Then
            '読み込みのある場合
            If IsReceiveMotorCont() = False Then
                Dim rtn As Integer

                rtn = IsScriptState(DispFixedID)
                ' A script that is actively writing or reading blocks the setup read, a buffer
                ' error asks the user to check the cable, and any other state below NORMAL_CHECK
                ' exits silently.
                If rtn = NORMAL_WRITE Or rtn = NORMAL_READ Then
                    MessageBx(WRN_MSG_ACTIVE_NOTREAD_SCRP(), TTL_WRN(), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                ElseIf rtn = ERROR_BUFFER Then
                    MessageBx(ERR_MSG_CAN_MOTOR_SETUP_FORR_DISP() & vbCrLf & WRN_MSG_CABL_CONNECT(), TTL_WRN(), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                ElseIf rtn < NORMAL_CHECK Then
                    Exit Sub
                End If

                rtn = IsMotorState(DispFixedID, NORMAL_CHECK)
                If rtn = NORMAL_CHECK Then
                    'モータ設定情報の読み込み
                    Me.Cursor = Cursors.WaitCursor
                    ' ConfigRead runs under a wait cursor, and the cursor is restored on both the
                    ' failure exit and the success path.
                    rtn = ConfigRead(DispFixedID, NORMAL_READ)
                    If rtn < NORMAL_CHECK Then
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                    ' Sets bit (NORMAL_READ - 1) in ReadConfigFlag, so the flag is nonzero and
                    ' later menu clicks skip the device read.
                    ReadConfigFlag(DispFixedID - 1) = ReadConfigFlag(DispFixedID - 1) Or (1 << (NORMAL_READ - 1))
                    Me.Cursor = Cursors.Default
                Else
                    Exit Sub
                End If
            Else
                MessageBx(CNF_MSG_MS_MOTOR_CONT_RECEIVE_NOT_ACCESS_SETUP_DATA(), TTL_SCRP_EDIT(), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If

        ' Reached when the configuration was already read or was just read successfully;
        ' MotorConfigDispOn and SEEDEnableFlag are set before ShowDialog because the modal dialog
        ' runs inside that call.
        MotorConfTempFlg = False
        MotorConfigDispOn = True

        SEEDEnableFlag = True
        MotorConfig.ShowDialog()

    End Sub

    ''' <summary>
    ''' 固定設定表示メニュー選択時の処理
    ''' </summary>
    Private Sub 固定設定表示BToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 固定設定表示BToolStripMenuItem.Click

        ' 未接続の時は保持している設定（又はファイルから開いた設定）の表示のみ
        If ConnectedID(DispFixedID - 1) = 0 Then
            ' The message box offers only OK here, whereas the basic setup menu offers OK/Cancel
            ' because files can still be read and written offline.
            If MessageBx(WRN_MSG_NO_CONNECT() & vbCrLf & WRN_MSG_DISP_ONLY(), TTL_FIXED_SETUP(),
                         MessageBoxButtons.OK, MessageBoxIcon.Exclamation) <> DialogResult.OK Then Exit Sub
        ElseIf SetupConfigReadCheck() = False Then
            ' Connected but the configuration could not be prepared, so the fixed-info dialog is
            ' not opened.
            Exit Sub
        End If

        FixedConfTempFlg = False
        FixedInfo.ShowDialog()

    End Sub

    ''' <summary>
    ''' 基本設定メニュー選択時の処理
    ''' </summary>
    Private Sub 基本設定MToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 基本設定MToolStripMenuItem.Click

        ' 未接続の時はファイルの読み書きのみ
        If ConnectedID(DispFixedID - 1) = 0 Then
            ' Cancel aborts, and OK opens the basic setup dialog for file-only use while offline.
            If MessageBx(WRN_MSG_NO_CONNECT() & vbCrLf & CNF_MSG_FILE_ONLY(), TTL_BASIC_SETUP(),
                         MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) <> DialogResult.OK Then Exit Sub
        ElseIf SetupConfigReadCheck() = False Then
            Exit Sub
        End If

        BasicConfTempFlg = False
        BasicConfig.ShowDialog()

    End Sub

    ''' <summary>
    ''' 設定画面を開く前に、未読み込みならば表示IDの設定を読み込む（モータ設定メニューと同じ判定）
    ''' False の時は画面を開かない
    ''' </summary>
    Private Function SetupConfigReadCheck() As Boolean
        ' Runs the same gate as the motor setup menu for a connected ID, but returns True even
        ' when IsMotorState or ConfigRead fails, so the caller still opens its dialog with the
        ' settings it already holds.
        Dim rtn As Integer

        ' A configuration that was already read needs no further check.
        If ReadConfigFlag(DispFixedID - 1) <> 0 Then Return True
        If IsReceiveMotorCont() Then
            MessageBx(CNF_MSG_MS_MOTOR_CONT_RECEIVE_NOT_ACCESS_SETUP_DATA(), TTL_SCRP_EDIT(), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        rtn = IsScriptState(DispFixedID)
        ' An active write/read script, a buffer error or any other state below NORMAL_CHECK
        ' returns False, so no dialog opens.
        If rtn = NORMAL_WRITE Or rtn = NORMAL_READ Then
            MessageBx(WRN_MSG_ACTIVE_NOTREAD_SCRP(), TTL_WRN(), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        ElseIf rtn = ERROR_BUFFER Then
            MessageBx(ERR_MSG_CAN_NOTREAD_SETUP_FOR_EDIT() & vbCrLf & WRN_MSG_CABL_CONNECT(), TTL_WRN(), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        ElseIf rtn < NORMAL_CHECK Then
            Return False
        End If
        If IsMotorState(DispFixedID, NORMAL_CHECK) = NORMAL_CHECK Then
            Me.Cursor = Cursors.WaitCursor
            ' The read flag is set only when ConfigRead returns NORMAL_CHECK or higher, so a
            ' failed read is retried on the next menu click.
            If ConfigRead(DispFixedID, NORMAL_READ) >= NORMAL_CHECK Then ReadConfigFlag(DispFixedID - 1) = ReadConfigFlag(DispFixedID - 1) Or (1 << (NORMAL_READ - 1))
            Me.Cursor = Cursors.Default
        End If
        Return True
    End Function

    ''' <summary>
    ''' メモリロック設定メニューを選択した時の処理
    ''' </summary>
    Private Sub メモリロック設定LToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles メモリロック設定LToolStripMenuItem.Click

        Dim rtn As Integer
        Dim i As Integer

        ' The receive check comes before the connection check here, so it blocks the dialog even
        ' for an unconnected ID.
        If IsReceiveMotorCont() Then
            '受信中
            MessageBx(CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE(), TTL_COM_PORT(), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        i = DispFixedID
        ' Only a ConnectedID value of exactly 1 counts as connected here, while other handlers
        ' test for 0 as not connected.
        If ConnectedID(i - 1) = 1 Then
            rtn = IsScriptState(i)
            If rtn = NORMAL_WRITE Or rtn = NORMAL_READ Then
                MessageBx(WRN_MSG_ACTIVE_NOTREAD_SCRP(), TTL_WRN(), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            ElseIf rtn = ERROR_BUFFER Then
                MessageBx(ERR_MSG_CAN_MOTOR_SETUP_FORR_DISP() & vbCrLf & WRN_MSG_CABL_CONNECT(), TTL_WRN(), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            ElseIf rtn < NORMAL_CHECK Then
                Exit Sub
            End If

            rtn = IsMotorState(i, NORMAL_CHECK)
            ' LockSetup opens only when the motor state check returns NORMAL_CHECK; any other
            ' result exits without a message.
            If rtn = NORMAL_CHECK Then
                LockSetup.ShowDialog()
            End If
        Else
            MessageBx(WRN_MSG_NOT_CONNECT_NO_CHANGE(), TTL_MEMORY_LOCK_SETUP(), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' ID変更メニューを選択した時の処理
    ''' </summary>
    Private Sub ID変更IToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ID変更IToolStripMenuItem.Click

        If ConnectedID(DispFixedID - 1) = 1 Then
            Dim rtn As Integer

            If IsReceiveMotorCont() Then
                MessageBx(CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE(), TTL_COM_PORT(), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            rtn = IsScriptState(DispFixedID)
            ' Only two script states allow an ID change: no script, or an active script that is
            ' neither writing nor reading.
            If rtn = NO_SCRIPT Or rtn = ACTIVE_NO_WRITE_READ Then
                rtn = IsMotorState(DispFixedID, NORMAL_CHECK)
                If rtn = NORMAL_CHECK Then
                    'ID変更可能の場合
                    IDChangeDlg.ShowDialog()
                End If
            Else
                If rtn = NORMAL_WRITE Or rtn = NORMAL_READ Then
                    MessageBx(WRN_MSG_ACTIVE_NOTREAD_SCRP(), TTL_WRN(), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                ElseIf rtn = ERROR_BUFFER Then
                    MessageBx(ERR_MSG_CAN_MOTOR_SETUP_FORR_DISP() & vbCrLf & WRN_MSG_CABL_CONNECT(), TTL_WRN(), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                ' States other than write/read and buffer error also leave without a message.
                Exit Sub
            End If
        Else
            ' The dialog's own caption is used as the message title.
            MessageBx(WRN_MSG_UNCONNECT_NOT_CHANGE(), IDChangeDlg.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' パスワード変更メニューを選択した時の処理
    ''' </summary>
    Private Sub パスワード変更PToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles パスワード変更PToolStripMenuItem.Click

        ' The plain password dialog opens only when both Mainte_Mode and Debug_Mode are zero; if
        ' either is nonzero, the maintenance dialog opens instead.
        If Mainte_Mode = 0 And Debug_Mode = 0 Then
            PasswordChange.ShowDialog()
        Else
            PasswordMaintenance.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' 一括 読み/書きメニューを選択した時の処理
    ''' </summary>
    Private Sub ファイル一括読み書きAToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ファイル一括読み書きAToolStripMenuItem.Click
        FileBatDlg.ShowDialog()
    End Sub

    ''' <summary>
    ''' SEED設定メニューをクリックした時に設定可能かを判定する
    ''' </summary>
    Private Sub SEED設定ToolStripMenuItem_DropDownOpened(sender As Object, e As EventArgs) Handles SEED設定ToolStripMenuItem.DropDownOpened
        ' Evaluated each time the SEED menu drops down, so the motor setup item follows the model
        ' of whichever ID is currently displayed.
        If ModelName(DispFixedID - 1) = MODEL_SD30_PS Or ModelName(DispFixedID - 1) = MODEL_SD40_PGF Then
            モータ設定LToolStripMenuItem.Enabled = False
        Else
            モータ設定LToolStripMenuItem.Enabled = True
        End If
    End Sub

#End Region

    ''' <summary>
    ''' スクリプトデータのステッププログラムをファイル出力
    ''' </summary>
    ''' <param name="id">ファイル出力を行うための現在表示されているid</param>
    ''' <param name="scr">スクリプトの番号</param>
    ''' <param name="filename">スクリプトファイル名称　フルパス</param>
    Public Function ScriptFileWrite(ByVal id As Integer, ByVal scr As Integer, ByVal filename As String)
        Dim rtn As Integer
        Dim sw As StreamWriter = Nothing
        Dim wdata As String
        Dim undoflag As Boolean

        ' For the script currently shown in the editor (same ID and script number), the text comes
        ' from the SPDUndo edit buffer at UndoDisp; otherwise it comes from StepProgramData.
        If id = DispFixedID And scr = CInt(nudScriptNo.Value) Then
            undoflag = True
        Else
            undoflag = False
        End If

        'ステッププログラムデータをFILE出力
        Try
            sw = New StreamWriter(filename)

            For i = 0 To DefineClass.MaxLineNo(id - 1) - 2
                If undoflag Then
                    wdata = SPDUndo(UndoDisp, i)
                Else
                    wdata = StepProgramData(id - 1, scr - 1, i)
                End If

                ' Substring(0, 2) throws on a line shorter than two characters, and the exception
                ' is caught below and returns -4.
                If wdata.Substring(0, 2).Equals("FF") Then
                    If undoflag Then
                        SPDUndo(UndoDisp, i) = wdata
                    Else
                        StepProgramData(id - 1, scr - 1, i) = wdata
                    End If
                End If
                sw.WriteLine(wdata)
            Next
            sw.Close()

        Catch exp As Exception
            If sw IsNot Nothing Then sw.Close()
            StatusDisplay(ERR_MSG_SCRP_WRITE() & exp.Message & " ")
            Return -4
        End Try

        ' The declaration has no return type, so callers receive either NORMAL_CHECK or -4 as an
        ' Object.
        rtn = NORMAL_CHECK
        Return rtn

    End Function

    ''' <summary>
    ''' FILEからプログラムメモリ上の一番最初に読み込んだ１行目のバイト数でFILEのデータのFORMAT文字列を決定（SD4040とSD3030は同一とする)
    ''' </summary>
    ''' <param name="id">スクリプトを格納するのid</param>
    ''' <param name="scr">スクリプトナンバー</param>
    ''' <param name="filename">FILEの名称</param>
    Public Function ScriptFileRead(ByVal id As Integer, ByVal scr As Integer, ByVal filename As String) As Integer
        Dim rtn As Integer
        Dim sr As StreamReader = Nothing
        Dim rdata As String
        Dim undoflag As Boolean
        Dim i As Integer

        ' Uses the same target rule as ScriptFileWrite: the displayed script loads into SPDUndo,
        ' and any other script loads into StepProgramData.
        If id = DispFixedID And scr = CInt(nudScriptNo.Value) Then
            undoflag = True
        Else
            undoflag = False
        End If

        ' The whole file is validated first, so a failing file changes no lines, and the result is
        ' ERROR_FILE_DATA.
        If ScriptFileFormatCheck(id, filename) = NORMAL_CHECK Then
            Try
                '-----------------------目標値の設定--------------------------
                sr = New StreamReader(filename)
                For i = 0 To DefineClass.MaxLineNo(id - 1) - 2
                    ' A short file (the user may have accepted it during the format check) stops
                    ' the loop early, and the remaining lines keep their previous content.
                    If sr.EndOfStream Then
                        Exit For
                    End If
                    rdata = sr.ReadLine()
                    ' A line starting with "FF" is stored as twelve zeros instead of its text.
                    If rdata.Substring(0, 2).Equals("FF") Then
                        rdata = "000000000000"
                    End If
                    If undoflag Then
                        SPDUndo(UndoDisp, i) = rdata
                    Else
                        StepProgramData(id - 1, scr - 1, i) = rdata
                    End If
                Next
            Catch exp As Exception
                ' Lines stored before the failure stay in the target array; only the reader is
                ' closed and -4 is returned.
                If sr IsNot Nothing Then sr.Close()
                StatusDisplay(String.Format(ERR_MSG_SCRP_FILE_READ(), filename) & exp.Message & " ")
                rtn = -4
                Return rtn
            End Try

            sr.Close()
            rtn = NORMAL_CHECK
        Else
            rtn = ERROR_FILE_DATA
        End If

        Return rtn

    End Function

    ''' <summary>
    ''' スクリプトファイルのフォーマットがプログラムメモリ上の一番最初に読み込んだ１行目のバイト数でFILEのデータのFORMAT文字列を決定するか否か（SD4040とSD3030は同一とする)
    ''' </summary>
    ''' <returns>正常の場合NORMAL_CHECK それ以外の場合ERROR_CHECK_GENERAL</returns>
    Public Function ScriptFileFormatCheck(ByVal Id As Integer, ByVal filename As String) As Integer
        Dim sr As StreamReader = Nothing
        Dim rdata As String
        Dim i As Integer
        Dim cnt As Integer
        Dim format As String
        Dim cmd As Integer
        Dim res As Integer
        Dim strDispFileName As String
        Dim intTemp As Integer
        Dim msgstr As String

        ' Only the part after the last backslash is shown in messages; for a name with no
        ' backslash, LastIndexOf gives -1 and the whole name is used.
        Try
            'パス表示文字列はファイル名称のみ
            i = filename.LastIndexOf("\")
            strDispFileName = filename.Substring(i + 1, filename.Length - i - 1)

            '存在チェックは行われていない前提
            res = 0
            ' The file must supply MaxLineNo - 1 command lines, checked one at a time, and the
            ' first failing line ends the check.
            sr = New StreamReader(filename)
            For i = 0 To DefineClass.MaxLineNo(Id - 1) - 2
                ' Running out of lines early is not fatal by itself: the user chooses OK, which
                ' returns NORMAL_CHECK, or Cancel, which returns ERROR_CHECK_GENERAL.
                If sr.EndOfStream Then
                    'ファイル記述行エラー
                    msgstr = String.Format(WRN_MSG_SCRP_MAX_LINES(), Id.ToString(),
                            ModelStr(ModelName(Id - 1) - 1), (DefineClass.MaxLineNo(Id - 1) - 1).ToString(), i.ToString()) & vbCrLf & vbCrLf &
                            CNF_MSG_FILE_READ_CONTINUE()
                    If MessageBx(msgstr, TTL_CNF_SCRP_DIFF_VER(),
                                MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                        'OK
                        res = NORMAL_CHECK
                        Exit For
                    Else
                        'Cancel
                        res = ERROR_CHECK_GENERAL
                        Exit For
                    End If
                End If

                'コマンドのインデックスだけを探には１バイト数を読む
                rdata = sr.ReadLine()
                ' Each line needs at least six characters; only the first two are inspected as the
                ' command code.
                If rdata.Length < 6 Then
                    'そもそもコマンド数になっていない
                    StatusDisplay(String.Format(ERR_MSG_SCRP_CMD_LENGTH(), strDispFileName, (i + 1).ToString()))
                    res = ERROR_CHECK_GENERAL
                    Exit For
                End If

                format = rdata.Substring(0, 2)
                Try
                    ' The command code is parsed as hexadecimal, so "3A" gives 58, and a non-hex
                    ' pair such as "ZZ" throws and fails the check.
                    cmd = Convert.ToInt32(format, 16)
                Catch ex As Exception
                    StatusDisplay(String.Format(ERR_MSG_SCRP_CMD_NO_EX(), strDispFileName, ex.Message, (i + 1).ToString()))
                    res = ERROR_CHECK_GENERAL
                    Exit For
                End Try

                'スクリプトコマンドの場合
                If cmd = COM_MOTR_CONT_TIME_MAX Then
                    'モータコントロール追加の場合
                    Continue For
                End If

                ' Codes 0x41 to 0x4F are checked in the info-command table; the branch always
                ' leaves the loop iteration itself, so the check below sees only results from
                ' ParamForm_Check.
                If cmd >= &H41 And cmd <= &H4F Then
                    '情報取得系コマンド帯
                    ' _Check は見つかった行+1、無い時は0を返す
                    intTemp = DefineClass.GetInfoParamForm_Check(Id, cmd)
                    If intTemp > 0 Then
                        Continue For
                    Else
                        MessageBx(String.Format(ERR_MSG_SCRP_CMD_NO(), strDispFileName, (i + 1).ToString()),
                                    TTL_ERR_SCRP_CODE(), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        res = ERROR_CHECK_GENERAL
                        Exit For
                    End If
                Else
                    intTemp = DefineClass.ParamForm_Check(Id, cmd)
                End If

                ' A positive result means the code is known for this ID's model; zero shows an
                ' error dialog that names the file and its 1-based line number.
                If intTemp > 0 Then
                    Continue For
                Else
                    MessageBx(String.Format(ERR_MSG_SCRP_CMD_NO(), strDispFileName, (i + 1).ToString()),
                                TTL_ERR_SCRP_CODE(), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    res = ERROR_CHECK_GENERAL
                    Exit For
                End If

            Next
            sr.Close()

            ' If every line passes without reaching the end of the file early, res keeps its
            ' starting value of 0 and that is returned.
            Return res

        Catch ex As Exception
            If sr IsNot Nothing Then sr.Close()
            ' Any I/O or other exception closes the reader and returns ERROR_CHECK_GENERAL.
            StatusDisplay(ERR_MSG_SCRP_FILE_CHECK() & ex.Message)
            Return ERROR_CHECK_GENERAL
        End Try

    End Function

    ''' <summary>
    ''' ファイルフォーマットチェック
    ''' </summary>
    ''' <param name="filename">ポイントデータのパス</param>
    Public Function PointFileFormatCheck(ByVal filename As String) As Integer

        Dim res As Integer
        Dim sr As StreamReader
        Dim dataline(2) As String
        Dim i As Integer
        Dim strDispFileName As String
        Dim intTempData1 As Integer
        Dim intTempData2 As Integer

        'パス表示文字列はファイル名称のみ
        i = filename.LastIndexOf("\")
        strDispFileName = filename.Substring(i + 1, filename.Length - i - 1)

        '存在チェックは行われていない前提
        res = 0
        ' The reader is opened outside any Try, so an open or read failure here propagates to the
        ' caller instead of returning an error code.
        sr = New StreamReader(filename)
        ' The file needs at least MaxPoint lines, and lines beyond that are ignored; a missing
        ' line reports ERROR_CHECK_GENERAL with its 1-based number.
        For i = 0 To DefineClass.MaxPoint - 1
            If sr.EndOfStream = False Then

                dataline = sr.ReadLine().Split(SEPERATOR)

                ' Each line must split into exactly two fields (UBound 1), so "100,20" passes
                ' while "100" or "1,2,3" fail.
                If UBound(dataline) <> 1 Then
                    StatusDisplay(String.Format(ERR_MSG_POIN_DATA_FILE_PARAM_NUM(), strDispFileName, (i + 1).ToString()))
                    res = ERROR_CHECK_GENERAL
                    Exit For
                End If

                ' Each failure gets its own code: a non-integer field returns
                ' ERROR_CHECK_NUM_DATA1 or ERROR_CHECK_NUM_DATA2, and an out-of-range field
                ' returns ERROR_CHECK_NUM1 or ERROR_CHECK_NUM2.
                If Integer.TryParse(dataline(0), intTempData2) = False Then
                    StatusDisplay(String.Format(ERR_MSG_POINT_DATA_FILE_FIRST_PARAM_DATA(), strDispFileName, (i + 1).ToString()))
                    res = ERROR_CHECK_NUM_DATA1
                    Exit For
                End If
                ' The first field is the position, limited to the signed 24-bit range -8388608 to
                ' 8388607 because the device frame carries it in three bytes.
                intTempData1 = Convert.ToInt32(dataline(0))
                'データの範囲確認num
                'PWMモードとトルクモードのため、＋・－あり で指定
                If intTempData1 < -8388608 Or intTempData1 > 8388607 Then
                    StatusDisplay(String.Format(ERR_MSG_POINT_DATA_FILE_FIRST_PARAM_NUM(), strDispFileName, (i + 1).ToString()))
                    res = ERROR_CHECK_NUM1
                    Exit For
                End If
                If Integer.TryParse(dataline(1), intTempData2) = False Then
                    StatusDisplay(String.Format(ERR_MSG_POINT_DATA_FILE_SECOND_PARAM_DATA(), strDispFileName, (i + 1).ToString()))
                    res = ERROR_CHECK_NUM_DATA2
                    Exit For
                End If
                ' The second field is the speed (time), limited to 0 to 65535 because it travels
                ' as two bytes.
                intTempData1 = Convert.ToInt32(dataline(1))

                If intTempData1 < 0 Or intTempData1 > 65535 Then
                    StatusDisplay(String.Format(ERR_MSG_POINT_DATA_FILE_SECOND_PARAM_NUM(), strDispFileName, (i + 1).ToString()))
                    res = ERROR_CHECK_NUM2
                    Exit For
                End If
            Else
                StatusDisplay(String.Format(ERR_MSG_POINT_DATA_FILE_LINAGE(), strDispFileName, (i + 1).ToString()))
                res = ERROR_CHECK_GENERAL
                Exit For
            End If
        Next
        sr.Close()

        ' When all MaxPoint lines pass, res stays at its initial 0.
        Return res

    End Function

    ''' <summary>
    ''' ポイントデータの読み込み処理
    ''' </summary>
    ''' <param name="id">IDのインデックス（１〜）</param>
    ''' <param name="filename">パス</param>
    Public Function PointFileRead(ByVal id As Integer, ByVal filename As String) As Integer
        Dim rtn As Integer
        Dim sr As StreamReader = Nothing
        Dim dataline(2) As String
        Dim i As Integer

        ' The format check reads the file once and this loop reads it again, so every ReadLine
        ' here finds a line that has already been validated.
        If PointFileFormatCheck(filename) = NORMAL_CHECK Then
            Try
                sr = New StreamReader(filename)

                For i = 0 To DefineClass.MaxPoint - 1
                    dataline = sr.ReadLine().Split(SEPERATOR)

                    ' Field 0 goes to PointData index 0 (position) and field 1 to index 1 (speed),
                    ' which is the layout PointFileWrite produces.
                    PointData(id - 1, i, 0) = Convert.ToInt32(dataline(0))
                    PointData(id - 1, i, 1) = Convert.ToInt32(dataline(1))

                Next
                sr.Close()

            Catch ex As Exception
                If sr IsNot Nothing Then sr.Close()
                StatusDisplay(String.Format(ERR_MSG_POINT_DATA_FILE_READ_EX(), filename, ex.Message))
                rtn = -4
                Return rtn
            End Try

            ' PointModifyFlag is set only after all MaxPoint points load without an exception.
            PointModifyFlag(id - 1) = NORMAL_CHECK

            ' If the point dialog is open, the ID's points are redrawn and its panel is set to
            ' white.
            If PointDispOn Then
                '現在表示中の場合再表示を促す
                PointDataDlg.OneIDPointDisp(id)
                PointDataDlg.pnlID(id - 1).BackColor = Color.White
            End If

            rtn = NORMAL_CHECK
        Else
            rtn = ERROR_FILE_DATA
        End If

        Return rtn

    End Function

    ''' <summary>
    ''' ポイントデータのファイル書き込み
    ''' </summary>
    ''' <param name="id">IDのインデックス（１〜）</param>
    ''' <param name="filename">パス</param>
    Public Function PointFileWrite(ByVal id As Integer, ByVal filename As String) As Integer
        Dim sw As StreamWriter
        Dim txtdata As String

        Try
            sw = New StreamWriter(filename)

            ' Writes MaxPoint lines of "position SEPERATOR speed", which PointFileFormatCheck and
            ' PointFileRead accept back unchanged.
            For i = 0 To DefineClass.MaxPoint - 1
                txtdata = PointData(id - 1, i, 0).ToString & SEPERATOR & PointData(id - 1, i, 1).ToString
                sw.WriteLine(txtdata)
            Next
            sw.Close()

        Catch ex As Exception
            StatusDisplay(String.Format(ERR_MSG_POINT_DATA_FILE_SAVE_EX(), filename, ex.Message))
            Return -4
        End Try
        Return NORMAL_CHECK

    End Function

    ''' <summary>
    ''' ポイントデータをSEEDから全点読み込み（0x3A）
    ''' </summary>
    ''' <param name="ID">IDのインデックス（１〜）</param>
    ''' <returns>0 = 正常, -1 = エラー（PointData は変更しない）</returns>
    Public Function AllPointRead(ByVal ID As Integer) As Integer
        Dim CanComm As String
        Dim Header As String
        Dim argElement(5) As String
        Dim rcvBuf(255) As Byte
        Dim PData(DefineClass.MaxPoint - 1, 1) As Integer
        Dim pkt As String
        Dim RetSt As Integer
        Dim RcvID As Integer
        Dim point As Integer
        Dim seqseg As Integer

        ' 要求 (開始点1, 終了点 MaxPoint)、応答は1点1フレーム
        argElement(0) = "1"
        argElement(1) = DefineClass.MaxPoint.ToString
        CommonClass.ResistSequenceDataLine(ID, CanComm, Define.COM_READ_PONT, argElement, 0)
        ScriptClass.CANHeaderSetting(ID, Header, 6)
        CANPortDiscared()
        If CANPortWrite(Header & CanComm & vbCr) <> 0 Then Return -1
        ' A response code of 7 is reported as a device error; any result other than 13 is reported
        ' as no response within TIME_OVER.
        RetSt = GetPacketResponse()
        If RetSt = 7 Then
            StatusDisplay(String.Format(ERR_MSG_CANUSB_RESP_ERR(), ID.ToString) + "[AllPointRead()]")
            Return -1
        ElseIf RetSt <> 13 Then
            StatusDisplay(String.Format(ERR_MSG_NO_RESPONSE_SEC(), TIME_OVER.ToString) + "[AllPointRead()]")
            Return -1
        End If

        ' Values go into the local PData first, so any failed frame returns -1 with PointData
        ' untouched.
        For point = 1 To DefineClass.MaxPoint
            If CANPortPacketRead(rcvBuf, 0, 256) <= 0 Then
                StatusDisplay(String.Format(ERR_MSG_NO_RESPONSE_SEC(), TIME_OVER.ToString) + "[AllPointRead()]")
                Return -1
            End If
            ' b0 = ID/F, b1 = 点番号, b3..b4 = 速度(時間), b5..b7 = 位置(符号付24bit)
            pkt = GetPacketString(rcvBuf)
            ' The ID is the first hex character and the point number is hex characters 2 to 3; a
            ' frame for another ID or out of sequence aborts the read.
            RcvID = Convert.ToInt32(pkt.Substring(0, 1), 16)
            seqseg = Convert.ToInt32(pkt.Substring(2, 2), 16)
            If RcvID <> ID Then
                StatusDisplay(String.Format(ERR_MSG_DIFFERENT_ID_RESP(), ID.ToString, RcvID.ToString))
                Return -1
            ElseIf seqseg <> point Then
                StatusDisplay(String.Format(ERR_MSG_DIFFERENT_POINT_RESP(), ID.ToString, point.ToString, seqseg.ToString) + "[AllPointRead()]")
                Return -1
            End If
            ' Speed is hex characters 6 to 9 (16 bits) and position is characters 10 to 15 (24
            ' bits).
            PData(point - 1, 1) = Convert.ToInt32(pkt.Substring(6, 4), 16)
            PData(point - 1, 0) = Convert.ToInt32(pkt.Substring(10, 6), 16)
            ' Sign-extends the 24-bit position: "FFFFFE" is 16777214, bit 23 is set, and
            ' subtracting 0x1000000 gives -2.
            If (PData(point - 1, 0) And &H800000) <> 0 Then PData(point - 1, 0) -= &H1000000
            ' Progress uses integer division, e.g. Maximum 100 with MaxPoint 50 shows 50 at point
            ' 25.
            If PointDispOn Then PointDataDlg.pgbPointData.Value = point * PointDataDlg.pgbPointData.Maximum \ DefineClass.MaxPoint
        Next

        ' Reached only after every frame is valid, so PointData is replaced as a whole.
        For point = 0 To DefineClass.MaxPoint - 1
            PointData(ID - 1, point, 0) = PData(point, 0)
            PointData(ID - 1, point, 1) = PData(point, 1)
        Next
        Return 0

    End Function

    ''' <summary>
    ''' ポイントデータをSEEDへ書き込み（0x3B 開始点,終了点 の後に1点1フレーム、最後にROM書き込み 0x3F）
    ''' </summary>
    ''' <param name="ID">IDのインデックス（１〜）</param>
    ''' <returns>0 = 正常, -1 = エラー</returns>
    Public Function AllPointWrite(ByVal ID As Integer, Optional ByVal StartP As Integer = 1, Optional ByVal EndP As Integer = 0) As Integer
        Dim CanComm As String
        Dim Header As String
        Dim argElement(5) As String
        Dim rcvBuf(255) As Byte
        Dim TDT(5) As Byte
        Dim point As Integer

        ' An EndP of 0 means up to MaxPoint, so calling with only an ID writes every point.
        If EndP = 0 Then EndP = DefineClass.MaxPoint
        argElement(0) = StartP.ToString
        argElement(1) = EndP.ToString
        CommonClass.ResistSequenceDataLine(ID, CanComm, Define.COM_WRIT_PONT, argElement, 0)
        ScriptClass.CANHeaderSetting(ID, Header, 6)
        CANPortDiscared()
        If CANPortWrite(Header & CanComm & vbCr) <> 0 Then Return -1
        ' Any result other than 13 fails the write; when the ID's RespMd is 1, the extra reply
        ' frame is read and discarded.
        If GetPacketResponse() <> 13 Then Return -1
        If CommonClass.SEED(ID - 1).BSet.RespMd = 1 Then CANPortPacketRead(rcvBuf, 0, 256)

        ' 点データフレームは 0x3A 応答と同じ並び: b1 = 点番号, 3B, 速度(2), 位置(3)
        For point = StartP To EndP
            TDT(0) = Define.COM_WRIT_PONT
            ' Speed is split into high and low bytes, and position into three bytes, e.g. position
            ' -2 goes out as FF FF FE, the form AllPointRead sign-extends back.
            TDT(1) = (PointData(ID - 1, point - 1, 1) >> 8) And &HFF
            TDT(2) = PointData(ID - 1, point - 1, 1) And &HFF
            TDT(3) = (PointData(ID - 1, point - 1, 0) >> 16) And &HFF
            TDT(4) = (PointData(ID - 1, point - 1, 0) >> 8) And &HFF
            TDT(5) = PointData(ID - 1, point - 1, 0) And &HFF
            ' The first failed frame aborts with -1, skipping the ROM write, so already sent
            ' points are not committed by this call.
            If ScriptClass.ProgramWrite(ID, point, TDT, 0) <> 0 Then Return -1
            ' Progress is relative to the requested range, e.g. points 11 to 20 with Maximum 100
            ' shows 50 after point 15.
            If PointDispOn Then PointDataDlg.pgbPointData.Value = (point - StartP + 1) * PointDataDlg.pgbPointData.Maximum \ (EndP - StartP + 1)
        Next

        ' ScriptROMWrite runs after every successful transfer, including a single point from
        ' OnePointWrite.
        If ScriptClass.ScriptROMWrite(ID) < 0 Then Return -1
        Return 0

    End Function

    ''' <summary>
    ''' ポイントデータ1点をSEEDへ書き込み（POS SET）
    ''' </summary>
    Public Sub OnePointWrite(ByVal ID As Integer, ByVal pointNo As Integer)
        ' OrgPointData is updated only when the device write succeeded, so a failed write still
        ' shows the point as differing from the device.
        If AllPointWrite(ID, pointNo, pointNo) = 0 Then
            OrgPointData(ID - 1, pointNo - 1, 0) = PointData(ID - 1, pointNo - 1, 0)
            OrgPointData(ID - 1, pointNo - 1, 1) = PointData(ID - 1, pointNo - 1, 1)
        End If
    End Sub

    ''' <summary>
    ''' SEEDと一致したポイントデータを比較用の元データに写す
    ''' </summary>
    Public Sub RenewOrgPointData(ByVal ID As Integer)
        ' Copies all MaxPoint points of one ID from PointData into OrgPointData, both position and
        ' speed.
        For i As Integer = 0 To DefineClass.MaxPoint - 1
            OrgPointData(ID - 1, i, 0) = PointData(ID - 1, i, 0)
            OrgPointData(ID - 1, i, 1) = PointData(ID - 1, i, 1)
        Next
    End Sub


    ''' <summary>
    ''' 新規作成：確認の上、表示中のスクリプトを全行空白にする
    ''' </summary>
    Private Sub 新規作成NToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 新規作成NToolStripMenuItem.Click
        ' Only OK clears the script; Cancel leaves the editor unchanged.
        If MessageBx(CNF_MSG_DAT_LOST() & vbCrLf & CNF_MSG_CONF(), TTL_NEW(), MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
            ProgressUndoBuff()
            ' Blanks the same line range that the script file functions use, so saving afterwards
            ' writes MaxLineNo - 1 blank commands.
            For i As Integer = 0 To DefineClass.MaxLineNo(DispFixedID - 1) - 2
                SPDUndo(UndoDisp, i) = DefineClass.BlankCommand
            Next
            ScriptEditRenew()
        End If
    End Sub

    ''' <summary>
    ''' ファイルから開く：上書きの確認の上、スクリプトファイルを表示中のスクリプトへ読み込む
    ''' </summary>
    Private Sub ファイルから読込みRToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ファイルから読込みRToolStripMenuItem.Click
        ' The user confirms the overwrite before the file dialog opens; cancelling the file dialog
        ' changes nothing.
        If MessageBx(CNF_MSG_DAT_OVR_LOST(), TTL_SCRP_FILE_READ(), MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then Exit Sub
        OpenFileDialog.Title = TTL_SCRP_FILE_READ()
        OpenFileDialog.Filter = OPEN_FILE_FILTER()
        If OpenFileDialog.ShowDialog() = DialogResult.OK Then
            ProgressUndoBuff()
            ' The displayed ID and script number make ScriptFileRead load into SPDUndo, and
            ' ScriptEditRenew runs only when that returns NORMAL_CHECK.
            If ScriptFileRead(DispFixedID, CInt(nudScriptNo.Value), OpenFileDialog.FileName) = NORMAL_CHECK Then ScriptEditRenew()
        End If
    End Sub

    ''' <summary>
    ''' ファイルへ保存：1 番目の種類はスクリプトファイル、2～4 番目は印刷形式のタブ／スペース／カンマ区切りテキスト（読み込み不可）
    ''' </summary>
    Private Sub ファイルへ保存WToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ファイルへ保存WToolStripMenuItem.Click
        ' PRINT_SEPERATOR is shared state, so its current value is saved here and restored after
        ' the text export.
        Dim sep As String = PRINT_SEPERATOR
        SaveFileDialog.Title = String.Format(TTL_SCRP_FILE_SAVE(), DispFixedID, nudScriptNo.Value)
        SaveFileDialog.Filter = SAVE_SCRP_FILE_FILTER()
        If SaveFileDialog.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' Filter index 1 writes a script file through ScriptFileWrite, and its return value is not
        ' checked here.
        If SaveFileDialog.FilterIndex = 1 Then
            ScriptFileWrite(DispFixedID, CInt(nudScriptNo.Value), SaveFileDialog.FileName)
        Else
            ' FilterIndex is 1-based, so index 2 maps to tab, 3 to space and 4 to comma.
            PRINT_SEPERATOR = {vbTab, " ", ","}(SaveFileDialog.FilterIndex - 2)
            PrintTextForm(DispFixedID, CInt(nudScriptNo.Value), 1, DefineClass.MaxLineNo(DispFixedID - 1) - 1)
            PRINT_SEPERATOR = sep
            File.WriteAllLines(SaveFileDialog.FileName, ScrText)
        End If
    End Sub

    ''' <summary>終了：フォームを閉じる（ポートは FormClosed で閉じる）</summary>
    Private Sub 終了XToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 終了XToolStripMenuItem.Click
        ' Closing the form from the menu goes through the same close path as the window's own
        ' close button.
        Me.Close()
    End Sub
End Class
