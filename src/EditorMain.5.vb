Imports System.Management
Imports System.IO
Imports System.Threading.Thread
Imports System.IO.Ports

Partial Public Class EditorMain
    Inherits Form

    ''' <summary>
    ''' Reads up to twelve "name,value,..." lines into SEED(id - 1).BSet. Returns -4 if the file
    ''' cannot be opened or a line cannot be read. Otherwise it returns 0, even when fields were
    ''' rejected or the user stopped at a version prompt. A rejected field shows a message box,
    ''' leaves that setting as it was, and reading goes on with the next line.
    ''' </summary>
    Public Function BasicConfigFileRead(id As Integer, filename As String) As Integer
        ' i, j and e carry state between steps. i is the count of values after the name. j first
        ' selects the item and is later reused as a channel counter. e holds either a decoded code
        ' or the -1 sentinel that marks a rejected field.
        Dim i, j, k, w As Integer
        Dim rd As StreamReader
        Dim l As Integer
        Dim stmp As String
        Dim dt() As String ' カンマで区切られたデータ
        Dim e As Integer
        Dim res As Boolean
        ' vrs is unsigned 64-bit so that a hexadecimal version text can be parsed and masked. Only
        ' the masked bits of vrs are compared below.
        Dim vrs As ULong
        ' dsp holds the index of the full-width colon in the field being parsed. A value of -1
        ' means there is no colon and 0 means the field starts with one, and both are treated as a
        ' bad field by the dsp > 0 tests.
        Dim dsp As Integer
        ' chk receives the one- or two-digit hex code read directly from an error-send field, and
        ' is then copied into e.
        Dim chk As Integer
        ' err_send is filled once per call from the target unit's model. It is used only by the
        ' error-send item to turn label text into codes.
        Dim err_send As String()
        ' tmp holds the code returned for one channel or bank by the four-entry items, with -1
        ' when no text matched.
        Dim tmp As Integer
        Dim ch As Char
        Dim Es As Integer
        Dim tx As String
        Dim x As Integer

        ' The error-send code table depends on the model: 2 uses the SEED2 table, 7 or 8 the MS
        ' table, and any other model the SEED3 table. ModelName and SEED are indexed by id - 1, so
        ' id counts from 1.
        If ModelName(id - 1) = 2 Then
            err_send = BasicConfig.ErSendSEED2()
        ElseIf ModelName(id - 1) = 7 Or ModelName(id - 1) = 8 Then
            err_send = BasicConfig.ErSendMS()
        Else
            err_send = BasicConfig.ErSendSEED3()
        End If

        ' Older item names are mapped to current item numbers. ReDim Preserve(4) gives five
        ' entries, and they are filled again on every call.
        ReDim Preserve BasicConfig.OldItemsName(4)
        ' Each old name below is compared exactly and has no second-language form. Its No is one
        ' of the Case values handled further down (5, 4, 7, 8 and 9), so an old-style line is
        ' decoded exactly like one using the current name.
        BasicConfig.OldItemsName(0).Name = "強制停止設定"
        BasicConfig.OldItemsName(0).No = 5
        BasicConfig.OldItemsName(1).Name = "停止モード受付"
        BasicConfig.OldItemsName(1).No = 4
        BasicConfig.OldItemsName(2).Name = "オーバーラン設定"
        BasicConfig.OldItemsName(2).No = 7
        BasicConfig.OldItemsName(3).Name = "エラー送信設定"
        BasicConfig.OldItemsName(3).No = 8
        BasicConfig.OldItemsName(4).Name = "標準ＩＯ設定"
        BasicConfig.OldItemsName(4).No = 9

        ' An open failure is reported on the status line and returns -4 before anything in SEED is
        ' changed.
        Try
            ' StreamReader(String) opens the file for reading and detects a byte-order mark. A
            ' missing file, a bad path or denied access all end in the Catch below, before any
            ' setting is touched.
            rd = New System.IO.StreamReader(filename)
        Catch ex As Exception
            ' Only the status line reports this failure. No message box is shown, unlike the
            ' per-field errors further down.
            StatusDisplay(String.Format(ERR_MSG_BASIC_SETUP_FILE_OPEN_EX, filename, ex.Message))
            ' Assigning to the function name sets the return value, and Exit Function then returns
            ' it with the reader never created.
            BasicConfigFileRead = -4
            Exit Function
        End Try

        ' At most twelve lines are read, one per item. Items are found by name, so their order in
        ' the file does not matter. A shorter file simply ends the loop at EndOfStream.
        For l = 0 To 11
            ' The Try covers only the end-of-stream check and the read. An exception raised while
            ' parsing the line below is not caught here.
            Try
                ' EndOfStream is checked before ReadLine, so an exhausted file ends the loop
                ' instead of passing Nothing to the colon conversion below.
                If rd.EndOfStream = True Then
                    Exit For
                End If
                ' ReadLine strips the line terminator, so the last value on the line carries no
                ' trailing CR or LF into the comparisons.
                stmp = rd.ReadLine()                     ' CSV 読み込み
            Catch ex As Exception
                ' A read failure uses its own message constant, with the same file name and
                ' exception text as the open failure.
                StatusDisplay(String.Format(ERR_MSG_BASIC_SETUP_FILE_READ_EX, filename, ex.Message))
                ' The reader is closed before returning. Settings already stored from earlier
                ' lines stay in SEED even though -4 is returned.
                rd.Close()
                BasicConfigFileRead = -4
                Exit Function
            End Try
            ' Every half-width colon is turned into a full-width one. The "code：label" fields
            ' below are then split only on "：", whichever colon the file used.
            j = 0
            ' Example: for "a:b:c" the first search from 0 finds index 1 and gives "a：b:c". The
            ' search from 1 finds index 3 and gives "a：b：c", and the next search returns -1, which
            ' ends the loop.
            Do While j >= 0
                ' j stays on the replaced character, which is now full-width, so the next search
                ' finds the following half-width colon. The loop ends when IndexOf returns -1.
                j = stmp.IndexOf(":", j)
                If j >= 0 Then
                    Dim front, rear As String
                    ' front is everything before the colon and rear everything after it. One
                    ' character is swapped for one, so the string length does not change and j
                    ' stays valid.
                    front = stmp.Substring(0, j)
                    rear = stmp.Substring(j + 1, stmp.Length - (j + 1))
                    stmp = front & "：" & rear
                End If
            Loop

            ' dt(0) is the item name, and dt(1) onward are its values.
            dt = stmp.Split(SEPERATOR)

            ' i is the index of the last value, i.e. the number of values after the name. For
            ' "name,a,b" it is 2.
            i = UBound(dt)
            ' A line with no separator has only a name and is skipped without a message.
            If i > 0 Then
                ' res is cleared for every line, so a match from the previous line cannot carry
                ' over to this one.
                res = False
                ' saveLang keeps the caller's language while k1 walks the two language settings, 0
                ' and 1.
                Dim saveLang, k1 As Integer
                ' BasicConfigItems is compared once with DisplayLanguge set to 0 and once with it
                ' set to 1, so a name written in either language matches. The shared setting is
                ' saved here and put back after the search.
                saveLang = DisplayLanguge

                ' j runs over the twelve current item names, 0 to 11. Each index is also the Case
                ' value that decodes that item below.
                For j = 0 To 11
                    For k1 = 0 To 1
                        DisplayLanguge = k1
                        ' dt(0) is compared exactly as read, with no trimming. A name with extra
                        ' spaces therefore matches neither language and goes on to the old-name
                        ' search.
                        If BasicConfig.BasicConfigItems(j).Equals(dt(0)) Then
                            res = True
                            ' This Exit For leaves only the inner language loop. The res test
                            ' after it is what leaves the item loop.
                            Exit For
                        End If
                    Next

                    ' Both loops stop on a match, so j is left as the index of the matched item
                    ' and is used by Select Case below.
                    If res = True Then Exit For
                Next
                ' Restoring the language is needed because DisplayLanguge is shared state, and it
                ' would otherwise stay at whatever the last try left.
                DisplayLanguge = saveLang

                ' Only names not found under either language are tried against the older names.
                ' The old entry's No takes the place of the index.
                If res = False Then
                    ' The old names are compared once, without switching DisplayLanguge.
                    For k1 = 0 To UBound(BasicConfig.OldItemsName)
                        If BasicConfig.OldItemsName(k1).Name.Equals(dt(0)) Then
                            res = True
                            ' For example, a line named with the fourth old entry gets j = 8 and
                            ' is decoded by the error-send case.
                            j = BasicConfig.OldItemsName(k1).No
                            Exit For
                        End If
                    Next
                End If

                ' A name that matched nothing is skipped with no message, and reading moves to the
                ' next line. Item 2 has no Case below, so a line naming it is matched and then
                ' ignored.
                If res = True Then
                    Select Case j
                        ' dt(1) always exists in every case because i > 0 was checked before the
                        ' search.
                        Case 0
                            ' The firmware version field is hexadecimal text.
                            If dt(1).Length > 0 AndAlso Fnc.isHex(dt(1)) Then
                                ' Example: "0102030405" gives &H0102030405. An empty or non-hex
                                ' field falls to 0 instead.
                                vrs = Convert.ToUInt64(dt(1), 16)
                            Else
                                ' With vrs at 0, the masked comparison below differs unless the
                                ' unit's masked firmware version is also 0, so a blank field
                                ' normally raises the prompt.
                                vrs = 0
                            End If
                            ' Only the bits under &HFFFF000000 (bits 24 to 39) are compared.
                            ' &H0102030405 and &H01020A0B0C both give &H0102000000 and pass
                            ' without a prompt, while &H0103000000 raises the prompt.
                            If (vrs And &HFFFF000000L) <> (SEED(id - 1).FSet.FirmVer.Ver And &HFFFF000000L) Then
                                ' MessageBx returns the result of the dialog, and only Yes ends
                                ' reading. The firmware version itself is never stored from this
                                ' line. It is only checked.
                                If MessageBx(WRN_MSG_DIFFER_FIRM_VERSION & vbCrLf & vbCrLf &
                                             CNF_MSG_BASIC_SETUP_FILE_READ_ABORT_YN,
                                             TTL_BASIC_SETUP,
                                             MessageBoxButtons.YesNo,
                                             MessageBoxIcon.Error) = DialogResult.Yes Then
                                    ' Exit For leaves the line loop, not just this Select.
                                    ' Answering Yes stops reading further lines, keeps values
                                    ' already stored and still returns 0. Answering No goes on
                                    ' with the next line.
                                    Exit For
                                End If
                            End If
                        Case 1
                            ' An empty editor version counts as 0. The prompt then appears unless
                            ' the editor's own masked version is also 0.
                            If dt(1).Length > 0 Then
                                ' The result of ConvertVerTxtToInt64 is masked below exactly like
                                ' the firmware version.
                                vrs = ConvertVerTxtToInt64(dt(1))
                            Else
                                vrs = 0
                            End If
                            ' Same mask as the firmware check, applied to the editor version.
                            If (vrs And &HFFFF000000L) <> (EditorVersion And &HFFFF000000L) Then
                                ' The editor version is only compared, never stored. No continues
                                ' with the next line, as it does for the firmware prompt.
                                If MessageBx(WRN_MSG_DIFFER_EDITOR_VERSION & vbCrLf & vbCrLf &
                                             CNF_MSG_BASIC_SETUP_FILE_READ_ABORT_YN,
                                             TTL_BASIC_SETUP,
                                             MessageBoxButtons.YesNo,
                                             MessageBoxIcon.Error) = DialogResult.Yes Then
                                    ' As with the firmware check, Yes stops reading the rest of
                                    ' the file.
                                    Exit For
                                End If
                            End If
                        Case 5
                            ' Model 2 stores the stop item as "code：label", a plain hex number and
                            ' an optional third "code：label". Other models take up to four
                            ' "code：label" fields.
                            If ModelName(id - 1) = 2 Then
                                ' Model 2 needs at least two values here.
                                If i >= 2 Then
                                    e = dt(1).IndexOf(":")
                                    If e <> -1 Then
                                        ' tstr receives the first value with its code and label
                                        ' joined by a full-width colon.
                                        BasicConfig.tstr = dt(1).Substring(0, e)
                                        BasicConfig.tstr = BasicConfig.tstr & "："
                                        BasicConfig.tstr = BasicConfig.tstr & dt(1).Substring(e + 1, dt(1).Length - e - 1)
                                    Else
                                        BasicConfig.tstr = dt(1)
                                    End If
                                    ' ああああ
                                    ' 000：ああああ
                                    dsp = dt(1).IndexOf("：")
                                    ' dsp > 0 requires at least one character before the colon, so
                                    ' "：label" or a value with no colon is rejected. The part
                                    ' before the colon is read as hex.
                                    If dsp > 0 Then
                                        ' Example: "1F：label" gives dsp = 2, isHex accepts "1F"
                                        ' and e becomes 31. Convert.ToInt32 with base 16 is
                                        ' reached only after Fnc.isHex has accepted the same text.
                                        If Fnc.isHex(dt(1).Substring(0, dsp)) Then
                                            e = Convert.ToInt32(dt(1).Substring(0, dsp), 16)
                                        Else
                                            ' PRM_NUM_FIRST names the failing position in the
                                            ' message. PRM_NUM_SECOND, THIRD and FOURTH are used
                                            ' the same way for the later fields.
                                            MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(5), PRM_NUM_FIRST),
                                                      TTL_ERR_PARAM_FILE_READ,
                                                      MessageBoxButtons.OK,
                                                      MessageBoxIcon.Error)
                                            ' -1 marks a rejected field, so nothing is stored for
                                            ' it.
                                            e = -1   ' 番号のエラー
                                        End If
                                    Else
                                        MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(5), PRM_NUM_FIRST),
                                                  TTL_ERR_PARAM_FILE_READ,
                                                  MessageBoxButtons.OK,
                                                  MessageBoxIcon.Error)
                                        e = -1   ' 番号のエラー
                                    End If
                                    ' Mode is stored before the second field is checked. A bad
                                    ' second field therefore still leaves the new Mode in place.
                                    If e <> -1 Then
                                        ' FstpMd.Mode receives only the hex code from before the
                                        ' colon. The label text after it is not stored.
                                        SEED(id - 1).BSet.FstpMd.Mode = e
                                        ' The second value is plain hex with no label.
                                        If Fnc.isChar(dt(2), 16) Then
                                            SEED(id - 1).BSet.FstpMd.IOSet = Convert.ToInt32(dt(2), 16)
                                            ' The third value is optional.
                                            If i > 2 Then
                                                dsp = dt(3).IndexOf("：")
                                                If dsp > 0 Then
                                                    If Fnc.isHex(dt(3).Substring(0, dsp)) Then
                                                        e = Convert.ToInt32(dt(3).Substring(0, dsp), 16)
                                                    Else
                                                        MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(5), PRM_NUM_THIRD),
                                                                  TTL_ERR_PARAM_FILE_READ,
                                                                  MessageBoxButtons.OK,
                                                                  MessageBoxIcon.Error)
                                                        e = -1   ' 番号のエラー
                                                    End If
                                                Else
                                                    MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(5), PRM_NUM_THIRD),
                                                              TTL_ERR_PARAM_FILE_READ,
                                                              MessageBoxButtons.OK,
                                                              MessageBoxIcon.Error)
                                                    e = -1   ' 番号のエラー
                                                End If
                                                If e <> -1 Then
                                                    ' ResetMode takes the third field's code only if it
                                                    ' was accepted. A rejected third field keeps the
                                                    ' previous ResetMode.
                                                    SEED(id - 1).BSet.FstpMd.ResetMode = e
                                                End If
                                            Else
                                                ' When there is no third value, ResetMode is set to
                                                ' 0 rather than left as it was.
                                                SEED(id - 1).BSet.FstpMd.ResetMode = 0
                                            End If
                                        Else
                                            ' A bad second value leaves IOSet and ResetMode as
                                            ' they were. Only Mode was stored for this line.
                                            MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(5), PRM_NUM_SECOND),
                                                      TTL_ERR_PARAM_FILE_READ,
                                                      MessageBoxButtons.OK,
                                                      MessageBoxIcon.Error)
                                        End If
                                    Else
                                        MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(5), PRM_NUM_FIRST),
                                                  TTL_ERR_PARAM_FILE_READ,
                                                  MessageBoxButtons.OK,
                                                  MessageBoxIcon.Error)
                                    End If
                                Else
                                    ' With fewer than two values for model 2, nothing is stored
                                    ' and the message uses PRM_NAME_STRING instead of a field
                                    ' position.
                                    MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(5), PRM_NAME_STRING),
                                              TTL_ERR_PARAM_FILE_READ,
                                              MessageBoxButtons.OK,
                                              MessageBoxIcon.Error)
                                End If
                            Else
                                ' Each of the four fields below is checked on its own. A bad field
                                ' is reported and skipped, and the next one is still read.
                                If dt(1).Length <> 0 Then
                                    ' Example line "name,2：a,3：b,0：c,1：d" stores Mode 2, IONo 3,
                                    ' IOSet 0 and ResetMode 1. Unlike model 2, IOSet comes third
                                    ' here and every value carries a label.
                                    dsp = dt(1).IndexOf("：")
                                    If dsp > 0 Then
                                        If Fnc.isHex(dt(1).Substring(0, dsp)) Then
                                            e = Convert.ToInt32(dt(1).Substring(0, dsp), 16)
                                        Else
                                            MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(5), PRM_NUM_FIRST),
                                                      TTL_ERR_PARAM_FILE_READ,
                                                      MessageBoxButtons.OK,
                                                      MessageBoxIcon.Error)
                                            e = -1   ' 番号のエラー
                                        End If
                                    Else
                                        MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(5), PRM_NUM_FIRST),
                                                  TTL_ERR_PARAM_FILE_READ,
                                                  MessageBoxButtons.OK,
                                                  MessageBoxIcon.Error)
                                        e = -1   ' 番号のエラー
                                    End If
                                    ' Nothing is stored when the code part was rejected.
                                    If e <> -1 Then
                                        ' Every path above sets e before this test, so e never
                                        ' holds a stale value from an earlier field or line.
                                        SEED(id - 1).BSet.FstpMd.Mode = e
                                    End If
                                Else
                                    MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(5), PRM_NUM_FIRST),
                                              TTL_ERR_PARAM_FILE_READ,
                                              MessageBoxButtons.OK,
                                              MessageBoxIcon.Error)
                                End If

                                ' dt.Length > 2 is tested first, so AndAlso never indexes dt(2) on
                                ' a line with a single value.
                                If dt.Length > 2 AndAlso dt(2).Length <> 0 Then
                                    dsp = dt(2).IndexOf("：")
                                    If dsp > 0 Then
                                        If Fnc.isHex(dt(2).Substring(0, dsp)) Then
                                            e = Convert.ToInt32(dt(2).Substring(0, dsp), 16)
                                        Else
                                            MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(5), PRM_NUM_SECOND),
                                                      TTL_ERR_PARAM_FILE_READ,
                                                      MessageBoxButtons.OK,
                                                      MessageBoxIcon.Error)
                                            e = -1   ' 番号のエラー
                                        End If
                                    Else
                                        MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(5), PRM_NUM_SECOND),
                                                  TTL_ERR_PARAM_FILE_READ,
                                                  MessageBoxButtons.OK,
                                                  MessageBoxIcon.Error)
                                        e = -1   ' 番号のエラー
                                    End If
                                    If e <> -1 Then
                                        ' IONo is stored only in this branch. The model 2 branch
                                        ' never changes it.
                                        SEED(id - 1).BSet.FstpMd.IONo = e
                                    End If
                                Else
                                    MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(5), PRM_NUM_SECOND),
                                              TTL_ERR_PARAM_FILE_READ,
                                              MessageBoxButtons.OK,
                                              MessageBoxIcon.Error)
                                End If

                                ' The third and fourth fields are checked with dt.Length before
                                ' they are used. A missing one is reported like a bad one.
                                If dt.Length > 3 Then
                                    If dt(3).Length <> 0 Then
                                        dsp = dt(3).IndexOf("：")
                                        If dsp > 0 Then
                                            If Fnc.isHex(dt(3).Substring(0, dsp)) Then
                                                e = Convert.ToInt32(dt(3).Substring(0, dsp), 16)
                                            Else
                                                MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(5), PRM_NUM_THIRD),
                                                          TTL_ERR_PARAM_FILE_READ,
                                                          MessageBoxButtons.OK,
                                                          MessageBoxIcon.Error)
                                                e = -1   ' 番号のエラー
                                            End If
                                        Else
                                            MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(5), PRM_NUM_THIRD),
                                                      TTL_ERR_PARAM_FILE_READ,
                                                      MessageBoxButtons.OK,
                                                      MessageBoxIcon.Error)
                                            e = -1   ' 番号のエラー
                                        End If
                                        If e <> -1 Then
                                            ' Here IOSet comes from the third field's code,
                                            ' whereas model 2 reads it from the plain hex second
                                            ' value.
                                            SEED(id - 1).BSet.FstpMd.IOSet = e
                                        End If
                                    Else
                                        MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(5), PRM_NUM_THIRD),
                                                  TTL_ERR_PARAM_FILE_READ,
                                                  MessageBoxButtons.OK,
                                                  MessageBoxIcon.Error)
                                    End If
                                Else
                                    MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(5), PRM_NUM_THIRD),
                                              TTL_ERR_PARAM_FILE_READ,
                                              MessageBoxButtons.OK,
                                              MessageBoxIcon.Error)
                                End If

                                If dt.Length > 4 Then
                                    If dt(4).Length <> 0 Then
                                        dsp = dt(4).IndexOf("：")
                                        If dsp > 0 Then
                                            If Fnc.isHex(dt(4).Substring(0, dsp)) Then
                                                e = Convert.ToInt32(dt(4).Substring(0, dsp), 16)
                                            Else
                                                MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(5), PRM_NUM_FOURTH),
                                                          TTL_ERR_PARAM_FILE_READ,
                                                          MessageBoxButtons.OK,
                                                          MessageBoxIcon.Error)
                                                e = -1   ' 番号のエラー
                                            End If
                                        Else
                                            MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(5), PRM_NUM_FOURTH),
                                                      TTL_ERR_PARAM_FILE_READ,
                                                      MessageBoxButtons.OK,
                                                      MessageBoxIcon.Error)
                                            e = -1   ' 番号のエラー
                                        End If
                                        If e <> -1 Then
                                            ' A fourth field that is missing or bad leaves
                                            ' ResetMode as it was. Unlike model 2, this branch
                                            ' never resets it to 0.
                                            SEED(id - 1).BSet.FstpMd.ResetMode = e
                                        End If
                                    Else
                                        MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(5), PRM_NUM_FOURTH),
                                                  TTL_ERR_PARAM_FILE_READ,
                                                  MessageBoxButtons.OK,
                                                  MessageBoxIcon.Error)
                                    End If
                                Else
                                    MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(5), PRM_NUM_FOURTH),
                                              TTL_ERR_PARAM_FILE_READ,
                                              MessageBoxButtons.OK,
                                              MessageBoxIcon.Error)
                                End If
                            End If
                        ' Stop mode needs two values, both looked up in the Enable text table in
                        ' either language.
                        Case 4
                            ' At least two values are required. Any values after dt(2) are
                            ' ignored.
                            If i >= 2 Then
                                Dim svlng As Integer
                                svlng = DisplayLanguge
                                ' The first language whose table returns something other than -1
                                ' wins. -1 after both tries means the text matched neither.
                                For x = 0 To 1
                                    DisplayLanguge = x
                                    ' GetCodeFromTextTable is called with DisplayLanguge set to 0
                                    ' and then 1. It gives -1 when dt(1) is found in neither form
                                    ' of the Enable table.
                                    e = BasicConfig.GetCodeFromTextTable(dt(1), BasicConfig.Enable)
                                    If (e <> -1) Then Exit For
                                Next
                                ' The shared language setting is restored after every two-language
                                ' lookup.
                                DisplayLanguge = svlng

                                If e <> -1 Then
                                    ' Motor is stored before Script is checked, so a bad second
                                    ' value leaves the new Motor in place.
                                    SEED(id - 1).BSet.StpMd.Motor = e
                                    svlng = DisplayLanguge
                                    For x = 0 To 1
                                        DisplayLanguge = x
                                        ' The second value uses the same Enable table and the same
                                        ' two-language search as the first.
                                        e = BasicConfig.GetCodeFromTextTable(dt(2), BasicConfig.Enable)
                                        If (e <> -1) Then Exit For
                                    Next
                                    DisplayLanguge = svlng

                                    If e <> -1 Then
                                        SEED(id - 1).BSet.StpMd.Script = e
                                    Else
                                        MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(4), PRM_NUM_SECOND),
                                                  TTL_ERR_PARAM_FILE_READ,
                                                  MessageBoxButtons.OK,
                                                  MessageBoxIcon.Error)
                                    End If
                                Else
                                    ' A first value that matches nothing stores neither Motor nor
                                    ' Script.
                                    MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(4), PRM_NUM_FIRST),
                                              TTL_ERR_PARAM_FILE_READ,
                                              MessageBoxButtons.OK,
                                              MessageBoxIcon.Error)
                                End If
                            Else
                                MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(4), PRM_NAME_STRING),
                                          TTL_ERR_PARAM_FILE_READ,
                                          MessageBoxButtons.OK,
                                          MessageBoxIcon.Error)
                            End If
                        Case 6
                            ' This item needs five values. Each is read only if the one before it
                            ' was accepted. The first failure is reported by its position, and the
                            ' values before it stay stored.
                            If i >= 5 Then
                                Dim svlng As Integer
                                svlng = DisplayLanguge
                                For x = 0 To 1
                                    DisplayLanguge = x
                                    ' AutoStart is looked up in the ScrMd table. The fourth and
                                    ' fifth values use the Enable table instead.
                                    e = BasicConfig.GetCodeFromTextTable(dt(1), BasicConfig.ScrMd)
                                    If (e <> -1) Then Exit For
                                Next
                                DisplayLanguge = svlng

                                If e <> -1 Then
                                    SEED(id - 1).BSet.MtCtrSt.AutoStart = e
                                    If Fnc.isChar(dt(2), 16) Then
                                        ' ScriptRun is hex text.
                                        SEED(id - 1).BSet.MtCtrSt.ScriptRun = Convert.ToInt32(dt(2), 16)
                                        ' The third value is checked with base 10, while the
                                        ' second was checked with base 16, so the two numeric
                                        ' values on one line are written in different bases.
                                        If Fnc.isChar(dt(3), 10) Then
                                            ' PointGo is decimal text, because Convert.ToInt32
                                            ' without a base parses base 10.
                                            SEED(id - 1).BSet.MtCtrSt.PointGo = Convert.ToInt32(dt(3))
                                            svlng = DisplayLanguge
                                            For x = 0 To 1
                                                DisplayLanguge = x
                                                e = BasicConfig.GetCodeFromTextTable(dt(4), BasicConfig.Enable)
                                                If (e <> -1) Then Exit For
                                            Next
                                            DisplayLanguge = svlng
                                            If e <> -1 Then
                                                SEED(id - 1).BSet.MtCtrSt.Motor = e
                                                svlng = DisplayLanguge
                                                For x = 0 To 1
                                                    DisplayLanguge = x
                                                    e = BasicConfig.GetCodeFromTextTable(dt(5), BasicConfig.Enable)
                                                    If (e <> -1) Then Exit For
                                                Next
                                                DisplayLanguge = svlng
                                                If e <> -1 Then
                                                    ' IO is stored only when all five values were
                                                    ' accepted in order.
                                                    SEED(id - 1).BSet.MtCtrSt.IO = e
                                                Else
                                                    MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(6), PRM_NUM_FIFTH),
                                                              TTL_ERR_PARAM_FILE_READ,
                                                              MessageBoxButtons.OK,
                                                              MessageBoxIcon.Error)
                                                End If
                                            Else
                                                MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(6), PRM_NUM_FOURTH),
                                                          TTL_ERR_PARAM_FILE_READ,
                                                          MessageBoxButtons.OK,
                                                          MessageBoxIcon.Error)
                                            End If
                                        Else
                                            MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(6), PRM_NUM_THIRD),
                                                      TTL_ERR_PARAM_FILE_READ,
                                                      MessageBoxButtons.OK,
                                                      MessageBoxIcon.Error)
                                        End If
                                    Else
                                        MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(6), PRM_NUM_SECOND),
                                                  TTL_ERR_PARAM_FILE_READ,
                                                  MessageBoxButtons.OK,
                                                  MessageBoxIcon.Error)
                                    End If
                                Else
                                    MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(6), PRM_NUM_FIRST),
                                              TTL_ERR_PARAM_FILE_READ,
                                              MessageBoxButtons.OK,
                                              MessageBoxIcon.Error)
                                End If
                            Else
                                ' With fewer than five values nothing is stored for this item, and
                                ' the message names the item rather than a position.
                                MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(6), PRM_NAME_STRING),
                                          TTL_ERR_PARAM_FILE_READ,
                                          MessageBoxButtons.OK,
                                          MessageBoxIcon.Error)
                            End If
                        Case 7
                            ' Model 2 takes the mode text and two decimal numbers. Other models
                            ' take the mode text, two "code：label" fields and an optional fourth
                            ' one.
                            If ModelName(id - 1) = 2 Then
                                ' Model 2 needs at least three values.
                                If i >= 3 Then
                                    Dim svlng As Integer
                                    svlng = DisplayLanguge
                                    For x = 0 To 1
                                        DisplayLanguge = x
                                        e = BasicConfig.GetCodeFromTextTable(dt(1), BasicConfig.Enable)
                                        If (e <> -1) Then Exit For
                                    Next
                                    DisplayLanguge = svlng

                                    If e <> -1 Then
                                        ' Mode comes from the Enable table in either language. Org
                                        ' and OT are read only if it was accepted.
                                        SEED(id - 1).BSet.OvrMd.Mode = e
                                        ' Org and OT are decimal here but hex codes in the other
                                        ' branch.
                                        If Fnc.isChar(dt(2), 10) Then
                                            ' Example: dt(2) "5" and dt(3) "20" store Org 5 and OT
                                            ' 20 for model 2.
                                            SEED(id - 1).BSet.OvrMd.Org = Convert.ToInt32(dt(2))
                                            If Fnc.isChar(dt(3), 10) Then
                                                ' OT is stored after Org, so a bad third value
                                                ' leaves the new Mode and Org in place.
                                                SEED(id - 1).BSet.OvrMd.OT = Convert.ToInt32(dt(3))
                                            Else
                                                MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(7), PRM_NUM_THIRD),
                                                          TTL_ERR_PARAM_FILE_READ,
                                                          MessageBoxButtons.OK,
                                                          MessageBoxIcon.Error)
                                            End If
                                        Else
                                            MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(7), PRM_NUM_SECOND),
                                                      TTL_ERR_PARAM_FILE_READ,
                                                      MessageBoxButtons.OK,
                                                      MessageBoxIcon.Error)
                                        End If
                                    Else
                                        MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(7), PRM_NUM_FIRST),
                                                  TTL_ERR_PARAM_FILE_READ,
                                                  MessageBoxButtons.OK,
                                                  MessageBoxIcon.Error)
                                    End If
                                Else
                                    MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(7), PRM_NAME_STRING),
                                              TTL_ERR_PARAM_FILE_READ,
                                              MessageBoxButtons.OK,
                                              MessageBoxIcon.Error)
                                End If
                            Else
                                ' In this branch each field is checked on its own, and a bad one
                                ' does not stop the rest.
                                If dt(1).Length <> 0 Then
                                    Dim svlng As Integer
                                    svlng = DisplayLanguge
                                    For x = 0 To 1
                                        DisplayLanguge = x
                                        ' dt(1) was checked for length first, so an empty mode
                                        ' value is reported without a table lookup.
                                        e = BasicConfig.GetCodeFromTextTable(dt(1), BasicConfig.Enable)
                                        If (e <> -1) Then Exit For
                                    Next
                                    DisplayLanguge = svlng

                                    If e <> -1 Then
                                        SEED(id - 1).BSet.OvrMd.Mode = e
                                    Else
                                        MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(7), PRM_NUM_FIRST),
                                                  TTL_ERR_PARAM_FILE_READ,
                                                  MessageBoxButtons.OK,
                                                  MessageBoxIcon.Error)
                                        e = -1   ' 番号のエラー
                                    End If
                                Else
                                    MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(7), PRM_NUM_FIRST),
                                              TTL_ERR_PARAM_FILE_READ,
                                              MessageBoxButtons.OK,
                                              MessageBoxIcon.Error)
                                End If
                                ' The code before "：" is read as hex, in the same form as the stop
                                ' item.
                                If dt.Length > 2 AndAlso dt(2).Length <> 0 Then
                                    dsp = dt(2).IndexOf("：")
                                    If dsp > 0 Then
                                        If Fnc.isHex(dt(2).Substring(0, dsp)) Then
                                            ' Example: "1F：label" gives Org 31 in this branch,
                                            ' where model 2 would have read the field as decimal
                                            ' text.
                                            e = Convert.ToInt32(dt(2).Substring(0, dsp), 16)
                                        Else
                                            MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(7), PRM_NUM_SECOND),
                                                      TTL_ERR_PARAM_FILE_READ,
                                                      MessageBoxButtons.OK,
                                                      MessageBoxIcon.Error)
                                            e = -1   ' 番号のエラー
                                        End If
                                    Else
                                        MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(7), PRM_NUM_SECOND),
                                                  TTL_ERR_PARAM_FILE_READ,
                                                  MessageBoxButtons.OK,
                                                  MessageBoxIcon.Error)
                                        e = -1   ' 番号のエラー
                                    End If
                                    If e <> -1 Then
                                        ' Org keeps its previous value when the second field was
                                        ' rejected, and the third field is still read.
                                        SEED(id - 1).BSet.OvrMd.Org = e
                                    End If
                                Else
                                    MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(7), PRM_NUM_SECOND),
                                              TTL_ERR_PARAM_FILE_READ,
                                              MessageBoxButtons.OK,
                                              MessageBoxIcon.Error)
                                End If
                                If dt.Length > 3 AndAlso dt(3).Length <> 0 Then
                                    dsp = dt(3).IndexOf("：")
                                    If dsp > 0 Then
                                        If Fnc.isHex(dt(3).Substring(0, dsp)) Then
                                            e = Convert.ToInt32(dt(3).Substring(0, dsp), 16)
                                        Else
                                            MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(7), PRM_NUM_THIRD),
                                                      TTL_ERR_PARAM_FILE_READ,
                                                      MessageBoxButtons.OK,
                                                      MessageBoxIcon.Error)
                                            e = -1   ' 番号のエラー
                                        End If
                                    Else
                                        MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(7), PRM_NUM_THIRD),
                                                  TTL_ERR_PARAM_FILE_READ,
                                                  MessageBoxButtons.OK,
                                                  MessageBoxIcon.Error)
                                        e = -1   ' 番号のエラー
                                    End If
                                    If e <> -1 Then
                                        ' OT likewise comes only from the code part before the
                                        ' colon. The label after it is dropped.
                                        SEED(id - 1).BSet.OvrMd.OT = e
                                    End If
                                Else
                                    MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(7), PRM_NUM_THIRD),
                                              TTL_ERR_PARAM_FILE_READ,
                                              MessageBoxButtons.OK,
                                              MessageBoxIcon.Error)
                                End If

                                ' The fourth field is optional in length, and its absence is
                                ' reported.
                                If dt.Length > 4 Then
                                    If dt(4).Length <> 0 Then
                                        dsp = dt(4).IndexOf("：")
                                        If dsp > 0 Then
                                            If Fnc.isHex(dt(4).Substring(0, dsp)) Then
                                                e = Convert.ToInt32(dt(4).Substring(0, dsp), 16)
                                            Else
                                                MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(7), PRM_NUM_FOURTH),
                                                          TTL_ERR_PARAM_FILE_READ,
                                                          MessageBoxButtons.OK,
                                                          MessageBoxIcon.Error)
                                                e = -1   ' 番号のエラー
                                            End If
                                        Else
                                            MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(7), PRM_NUM_FOURTH),
                                                      TTL_ERR_PARAM_FILE_READ,
                                                      MessageBoxButtons.OK,
                                                      MessageBoxIcon.Error)
                                            e = -1   ' 番号のエラー
                                        End If
                                        If e <> -1 Then
                                            ' The fourth field sets OvrMd.IOSet, which the model 2
                                            ' branch never touches.
                                            SEED(id - 1).BSet.OvrMd.IOSet = e
                                        End If
                                    Else
                                        MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(7), PRM_NUM_FOURTH),
                                                  TTL_ERR_PARAM_FILE_READ,
                                                  MessageBoxButtons.OK,
                                                  MessageBoxIcon.Error)
                                    End If
                                Else
                                    MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(7), PRM_NUM_FOURTH),
                                              TTL_ERR_PARAM_FILE_READ,
                                              MessageBoxButtons.OK,
                                              MessageBoxIcon.Error)
                                End If
                            End If
                        Case 8
                            ' Error sending needs four values.
                            If i >= 4 Then
                                ' dsp locates a short code before the colon. Any other form falls
                                ' back to a text lookup.
                                dsp = dt(1).IndexOf("：")
                                ' A direct code is accepted only with one or two hex digits before
                                ' "：". Example: "1F：label" gives dsp = 2 and e = 31, while
                                ' "100：label" has dsp = 3, so the whole text is looked up in
                                ' err_send instead.
                                If dsp > 0 AndAlso dsp <= 2 AndAlso Fnc.isHex(dt(1).Substring(0, dsp)) Then
                                    chk = Convert.ToInt32(dt(1).Substring(0, dsp), 16)
                                    e = chk
                                Else
                                    Dim svlng As Integer
                                    svlng = DisplayLanguge
                                    For x = 0 To 1
                                        DisplayLanguge = x
                                        ' The lookup uses the model's err_send table, chosen at
                                        ' the start, in either language. It gives -1 when nothing
                                        ' matches.
                                        e = BasicConfig.GetCodeFromTextTable(dt(1), err_send)
                                        If (e <> -1) Then Exit For
                                    Next
                                    DisplayLanguge = svlng
                                End If

                                If e <> -1 Then
                                    ' Temperature, Motor, OT and Voltage are stored in that order.
                                    ' The first rejected value stops the chain, and the ones
                                    ' before it stay stored.
                                    SEED(id - 1).BSet.ErrSnd.Temperature = e
                                    ' dt(2) to dt(4) are read without a length check because i >=
                                    ' 4 guarantees that they exist.
                                    dsp = dt(2).IndexOf("：")
                                    If dsp > 0 AndAlso dsp <= 2 AndAlso Fnc.isHex(dt(2).Substring(0, dsp)) Then
                                        chk = Convert.ToInt32(dt(2).Substring(0, dsp), 16)
                                        e = chk
                                    Else
                                        Dim svlng As Integer
                                        svlng = DisplayLanguge
                                        For x = 0 To 1
                                            DisplayLanguge = x
                                            e = BasicConfig.GetCodeFromTextTable(dt(2), err_send)
                                            If (e <> -1) Then Exit For
                                        Next
                                        DisplayLanguge = svlng
                                    End If
                                    If e <> -1 Then
                                        ' Motor is stored only after Temperature was accepted, and
                                        ' the same test gates each later value.
                                        SEED(id - 1).BSet.ErrSnd.Motor = e
                                        dsp = dt(3).IndexOf("：")
                                        If dsp > 0 AndAlso dsp <= 2 AndAlso Fnc.isHex(dt(3).Substring(0, dsp)) Then
                                            chk = Convert.ToInt32(dt(3).Substring(0, dsp), 16)
                                            e = chk
                                        Else
                                            Dim svlng As Integer
                                            svlng = DisplayLanguge
                                            For x = 0 To 1
                                                DisplayLanguge = x
                                                e = BasicConfig.GetCodeFromTextTable(dt(3), err_send)
                                                If (e <> -1) Then Exit For
                                            Next
                                            DisplayLanguge = svlng
                                        End If
                                        If e <> -1 Then
                                            SEED(id - 1).BSet.ErrSnd.OT = e
                                            dsp = dt(4).IndexOf("：")
                                            If dsp > 0 AndAlso dsp <= 2 AndAlso Fnc.isHex(dt(4).Substring(0, dsp)) Then
                                                chk = Convert.ToInt32(dt(4).Substring(0, dsp), 16)
                                                e = chk
                                            Else
                                                Dim svlng As Integer
                                                svlng = DisplayLanguge
                                                For x = 0 To 1
                                                    DisplayLanguge = x
                                                    e = BasicConfig.GetCodeFromTextTable(dt(4), err_send)
                                                    If (e <> -1) Then Exit For
                                                Next
                                                DisplayLanguge = svlng
                                            End If
                                            If e <> -1 Then
                                                ' Voltage is the last value and is stored only when
                                                ' all four were accepted.
                                                SEED(id - 1).BSet.ErrSnd.Voltage = e
                                            Else
                                                MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(8), PRM_NUM_FOURTH),
                                                          TTL_ERR_PARAM_FILE_READ,
                                                          MessageBoxButtons.OK,
                                                          MessageBoxIcon.Error)
                                            End If
                                        Else
                                            MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(8), PRM_NUM_THIRD),
                                                      TTL_ERR_PARAM_FILE_READ,
                                                      MessageBoxButtons.OK,
                                                      MessageBoxIcon.Error)
                                        End If
                                    Else
                                        MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(8), PRM_NUM_SECOND),
                                                  TTL_ERR_PARAM_FILE_READ,
                                                  MessageBoxButtons.OK,
                                                  MessageBoxIcon.Error)
                                    End If
                                Else
                                    MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT_2, BasicConfig.BasicConfigItems(8), PRM_NUM_FIRST),
                                              TTL_ERR_PARAM_FILE_READ,
                                              MessageBoxButtons.OK,
                                              MessageBoxIcon.Error)
                                End If
                            Else
                                ' With fewer than four values, the message has no position and no
                                ' error-send setting changes.
                                MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT, BasicConfig.BasicConfigItems(8)),
                                          TTL_ERR_PARAM_FILE_READ,
                                          MessageBoxButtons.OK,
                                          MessageBoxIcon.Error)
                            End If
                        Case 3
                            ' The response mode takes one value from the Enable table.
                            If i >= 1 Then
                                Dim svlng As Integer
                                svlng = DisplayLanguge
                                For x = 0 To 1
                                    DisplayLanguge = x
                                    ' Only dt(1) is used here, and any values after it are
                                    ' ignored.
                                    e = BasicConfig.GetCodeFromTextTable(dt(1), BasicConfig.Enable)
                                    If (e <> -1) Then Exit For
                                Next
                                DisplayLanguge = svlng

                                If e <> -1 Then
                                    ' RespMd is stored directly as the code from the Enable table.
                                    SEED(id - 1).BSet.RespMd = e
                                Else
                                    ' The message has no position because this item has only one
                                    ' value.
                                    MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT, BasicConfig.BasicConfigItems(3)),
                                              TTL_ERR_PARAM_FILE_READ,
                                              MessageBoxButtons.OK,
                                              MessageBoxIcon.Error)
                                End If
                            Else
                                MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT, BasicConfig.BasicConfigItems(3)),
                                          TTL_ERR_PARAM_FILE_READ,
                                          MessageBoxButtons.OK,
                                          MessageBoxIcon.Error)
                            End If
                        Case 9
                            ' All four entries must be present. A shorter line stores no channel
                            ' at all.
                            If i >= 4 Then
                                ' j is reused as the channel counter. Select Case j has already
                                ' been evaluated, so this does not change the branch taken.
                                For j = 0 To 3
                                    Dim svlng As Integer
                                    svlng = DisplayLanguge
                                    For x = 0 To 1
                                        DisplayLanguge = x
                                        ' Channels 1 to 4 come from dt(1) to dt(4) and are looked
                                        ' up in the IOSet table in either language.
                                        tmp = BasicConfig.GetCodeFromTextTable(dt(1 + j), BasicConfig.IOSet)
                                        If (tmp <> -1) Then Exit For
                                    Next
                                    DisplayLanguge = svlng

                                    ' The lookup result is stored for each channel. A channel that
                                    ' matches nothing is reported and left as it was.
                                    If tmp <> -1 Then
                                    ' Example: if channels 1, 2 and 4 match but channel 3 does
                                    ' not, Ch1, Ch2 and Ch4 are stored and one message is shown
                                    ' for channel 3.
                                    Select Case j
                                        Case 0
                                            SEED(id - 1).BSet.IOMd.Ch1 = tmp
                                        Case 1
                                            SEED(id - 1).BSet.IOMd.Ch2 = tmp
                                        Case 2
                                            SEED(id - 1).BSet.IOMd.Ch3 = tmp
                                        Case 3
                                            SEED(id - 1).BSet.IOMd.Ch4 = tmp
                                    End Select
                                    Else
                                        ' The message names only the item, not the channel, so
                                        ' each bad channel shows the same text.
                                        MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT, BasicConfig.BasicConfigItems(9)),
                                                  TTL_ERR_PARAM_FILE_READ,
                                                  MessageBoxButtons.OK,
                                                  MessageBoxIcon.Error)
                                    End If
                                Next
                            Else
                                MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT, BasicConfig.BasicConfigItems(9)),
                                          TTL_ERR_PARAM_FILE_READ,
                                          MessageBoxButtons.OK,
                                          MessageBoxIcon.Error)
                            End If
                        Case 10
                            ' All four AD entries must be present, or no AD channel changes.
                            If i >= 4 Then
                                ' Same four-channel lookup as above, stored into the AD mode
                                ' channels.
                                For j = 0 To 3
                                    Dim svlng As Integer
                                    svlng = DisplayLanguge
                                    For x = 0 To 1
                                        DisplayLanguge = x
                                        tmp = BasicConfig.GetCodeFromTextTable(dt(1 + j), BasicConfig.IOSet)
                                        If (tmp <> -1) Then Exit For
                                    Next
                                    DisplayLanguge = svlng

                                    If tmp <> -1 Then
                                    Select Case j
                                        Case 0
                                            ' Each AD channel is stored on its own, so one bad
                                            ' entry does not block the others.
                                            SEED(id - 1).BSet.ADMd.Ch1 = tmp
                                        Case 1
                                            SEED(id - 1).BSet.ADMd.Ch2 = tmp
                                        Case 2
                                            SEED(id - 1).BSet.ADMd.Ch3 = tmp
                                        Case 3
                                            SEED(id - 1).BSet.ADMd.Ch4 = tmp
                                    End Select
                                    Else
                                        MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT, BasicConfig.BasicConfigItems(10)),
                                                  TTL_ERR_PARAM_FILE_READ,
                                                  MessageBoxButtons.OK,
                                                  MessageBoxIcon.Error)
                                    End If
                                Next
                            Else
                                MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT, BasicConfig.BasicConfigItems(10)),
                                          TTL_ERR_PARAM_FILE_READ,
                                          MessageBoxButtons.OK,
                                          MessageBoxIcon.Error)
                            End If
                        Case 11
                            ' All four bank entries must be present, or no bank changes.
                            If i >= 4 Then
                                ' Same four-entry lookup, stored into banks 1 to 4.
                                For j = 0 To 3
                                    Dim svlng As Integer
                                    svlng = DisplayLanguge
                                    For x = 0 To 1
                                        DisplayLanguge = x
                                        tmp = BasicConfig.GetCodeFromTextTable(dt(1 + j), BasicConfig.IOSet)
                                        If (tmp <> -1) Then Exit For
                                    Next
                                    DisplayLanguge = svlng

                                    If tmp <> -1 Then
                                    Select Case j
                                        Case 0
                                            ' Each bank is stored on its own, and a bank whose
                                            ' text matched nothing keeps its previous value.
                                            SEED(id - 1).BSet.ExIoMd.Bnk1 = tmp
                                        Case 1
                                            SEED(id - 1).BSet.ExIoMd.Bnk2 = tmp
                                        Case 2
                                            SEED(id - 1).BSet.ExIoMd.Bnk3 = tmp
                                        Case 3
                                            SEED(id - 1).BSet.ExIoMd.Bnk4 = tmp
                                    End Select
                                    Else
                                        ' As with the channels, the message does not say which
                                        ' bank failed.
                                        MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT, BasicConfig.BasicConfigItems(11)),
                                                  TTL_ERR_PARAM_FILE_READ,
                                                  MessageBoxButtons.OK,
                                                  MessageBoxIcon.Error)
                                    End If
                                Next
                            Else
                                MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT, BasicConfig.BasicConfigItems(11)),
                                          TTL_ERR_PARAM_FILE_READ,
                                          MessageBoxButtons.OK,
                                          MessageBoxIcon.Error)
                            End If
                    End Select
                End If
            End If
        Next

        ' Reached after the last line, the end of the file, or a Yes at a version prompt.
        rd.Close()

        ' 0 means the file was read. It does not mean every field was accepted.
        BasicConfigFileRead = 0

    End Function

End Class
