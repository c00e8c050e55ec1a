Option Explicit On

Public Class ScriptLabel

    ''' <summary>
    ''' Values stored in LABEL_TABLE.Stts; CheckUndefineLabelTable flags any nonzero status but
    ''' lists references only for UNDEFINED.
    ''' </summary>
    Public Enum LABEL_STATUS
        NORMAL = 0
        UNDEFINED = -1
    End Enum
    ''' <summary>
    ''' One label: its text, the line that defines it (0 when none is recorded), its status, and the
    ''' references to it. XrCt counts the entries of XRTb, and the append and delete routines here
    ''' change both together.
    ''' </summary>
    Public Structure LABEL_TABLE
        Dim Labl As String
        Dim Line As Integer
        Dim Stts As Integer
        Dim XrCt As Integer
        Dim XRTb() As XREF_TABLE
    End Structure
    ''' <summary>
    ''' One reference to a label: the referencing line, its command byte, and PrNo, the byte offset
    ''' of the branch operand within that line, where offset 0 is the command byte itself.
    ''' </summary>
    Public Structure XREF_TABLE
        Dim Line As Integer
        Dim Code As Byte
        Dim PrNo As Byte
    End Structure

    ''' <summary>
    ''' As used here, JpNoIndex returns UNFOUND for commands that need no further look, and
    ''' BlanchCom gives the byte offset of branch operand 1 or 2, or UNFOUND.
    ''' </summary>
    Dim InputClass As Input = New Input

    ''' <summary>
    ''' A 14-by-8 grid of label arrays, one array per index pair.
    ''' </summary>
    Public LabelTable(13, 7)() As LABEL_TABLE
    ''' <summary>
    ''' Returned by the lookup helpers when nothing matches; some code compares with a literal -1
    ''' instead, so the two must stay equal.
    ''' </summary>
    Public Const UNFOUND = -1

    Function MakeLabelTable(ByVal Mode As Integer, ByVal ID As Integer, ByVal ScrNo As Integer,
                            ByRef LbTbl() As LABEL_TABLE) As Integer
        Dim linecnt As Integer
        Dim tblcnt As Integer
        Dim cmd As Integer
        Dim str As String
        Dim tmpstr As String
        Dim cnt As Integer
        Dim tmpval As Integer
        Dim tmpcnt As Integer
        Dim bstr As String
        Dim RetVal As Integer
        Dim tmpRetVal As Integer
        Dim jpno As Integer
        Dim blpnt As Integer
        Dim bvl As Integer
        Dim DispFlg As Boolean

        ' When the requested ID and script are the displayed ones, lines are read from the current
        ' undo buffer so unsaved edits are included; otherwise from the stored program data.
        If ID = EditorMain.DispFixedID And ScrNo = CInt(EditorMain.nudScriptNo.Value) Then
            DispFlg = True
        Else
            DispFlg = False
        End If

        ' Mode 1 keeps entries with no defining line so the references recorded for them survive;
        ' any other mode starts from an empty table. New definitions are appended after the kept
        ' entries.
        If Mode = 1 Then      'Normal Edit
            ClearExceptWarn(LbTbl)
        Else                 'ReLoad
            Clear(LbTbl)
        End If

        tblcnt = LbTbl.Length

        ' Lines run from 1 to MaxLineNo - 1 while the stored strings are indexed from 0, hence
        ' linecnt - 1.
        For linecnt = 1 To EditorMain.DefineClass.MaxLineNo(ID - 1) - 1
            If DispFlg = True Then
                str = EditorMain.SPDUndo(EditorMain.UndoDisp, linecnt - 1)
            Else
                str = EditorMain.StepProgramData(ID - 1, ScrNo - 1, linecnt - 1)
            End If
            ' The first hex pair of each line is the command code.
            cmd = Convert.ToInt32(str.Substring(0, 2), 16)
            ' Command 0x77 defines a label, and every following byte pair is one character of its
            ' text: for "77414243" tmpcnt is 3 and the label is "ABC".
            If cmd = &H77 Then
                tmpstr = ""
                tmpcnt = CInt(str.Length / 2 - 1)
                If tmpcnt <> 0 Then
                    For cnt = 1 To tmpcnt
                        tmpval = Convert.ToInt32(str.Substring((1 + (cnt - 1)) * 2, 2), 16)
                        tmpstr = tmpstr & Convert.ToString(Chr(tmpval))
                    Next
                End If
                ReDim Preserve LbTbl(tblcnt)
                LbTbl(tblcnt).Labl = tmpstr
                LbTbl(tblcnt).Line = linecnt
                LbTbl(tblcnt).Stts = 0
                LbTbl(tblcnt).XrCt = 0
                ' An empty reference list is created so later ReDim Preserve and Length calls find
                ' an array.
                ReDim LbTbl(tblcnt).XRTb(-1)
                tblcnt = tblcnt + 1
            End If

        Next
        ' The second pass runs only when there is at least one entry to attach references to.
        If tblcnt <> 0 Then
            For linecnt = 1 To EditorMain.DefineClass.MaxLineNo(ID - 1) - 1
                If DispFlg = True Then
                    str = EditorMain.SPDUndo(EditorMain.UndoDisp, linecnt - 1)
                Else
                    str = EditorMain.StepProgramData(ID - 1, ScrNo - 1, linecnt - 1)
                End If
                cmd = Convert.ToInt32(str.Substring(0, 2), 16)
                ' Commands for which JpNoIndex finds nothing have no branch operands and are
                ' skipped.
                jpno = InputClass.JpNoIndex(ID, cmd)
                If jpno <> UNFOUND Then
                    blpnt = InputClass.BlanchCom(ID, jpno, 1)
                    If blpnt <> UNFOUND Then
                        tmpstr = str.Substring(blpnt * 2, 2)
                        bvl = Convert.ToInt32(tmpstr, 16)
                        If bvl <> Nothing Then
                            tmpRetVal = FindLineLabelTbl(bvl, LbTbl)
                            If tmpRetVal <> UNFOUND Then
                                LbTbl(tmpRetVal).XrCt += 1
                                ReDim Preserve LbTbl(tmpRetVal).XRTb(CInt(LbTbl(tmpRetVal).XrCt - 1))
                                LbTbl(tmpRetVal).XRTb(CInt(LbTbl(tmpRetVal).XrCt - 1)).Code = CByte(cmd)
                                LbTbl(tmpRetVal).XRTb(CInt(LbTbl(tmpRetVal).XrCt - 1)).Line = linecnt
                                LbTbl(tmpRetVal).XRTb(CInt(LbTbl(tmpRetVal).XrCt - 1)).PrNo = CByte(blpnt)
                            End If
                        End If
                    End If
                    ' The second branch operand, if the command has one, is handled the same way,
                    ' so one line can add two references, even to the same label.
                    blpnt = InputClass.BlanchCom(ID, jpno, 2)
                    If blpnt <> UNFOUND Then
                        tmpstr = str.Substring(blpnt * 2, 2)
                        bvl = Convert.ToInt32(tmpstr, 16)
                        If bvl <> Nothing Then
                            tmpRetVal = FindLineLabelTbl(bvl, LbTbl)
                            If tmpRetVal <> UNFOUND Then
                                LbTbl(tmpRetVal).XrCt += 1
                                ReDim Preserve LbTbl(tmpRetVal).XRTb(CInt(LbTbl(tmpRetVal).XrCt - 1))
                                LbTbl(tmpRetVal).XRTb(CInt(LbTbl(tmpRetVal).XrCt - 1)).Code = CByte(cmd)
                                LbTbl(tmpRetVal).XRTb(CInt(LbTbl(tmpRetVal).XrCt - 1)).Line = linecnt
                                LbTbl(tmpRetVal).XRTb(CInt(LbTbl(tmpRetVal).XrCt - 1)).PrNo = CByte(blpnt)
                            End If
                        End If
                    End If
                End If
            Next
        End If
        ' Runs both checks and shows, refreshes or closes the warning dialog before the count is
        ' returned.
        CheckLabelErrorIndicate(ID, LbTbl)
        Return tblcnt
    End Function

    ''' <summary>
    ''' Builds the same message as CheckLabelErrorIndicate without opening or closing the dialog.
    ''' The result comes only from the undefined-label check, 0 or 1; duplicates only add text.
    ''' </summary>
    Function CheckLabelError(ByVal ID As Integer, ByRef LbTbl() As LABEL_TABLE) As Integer
        Dim ErrMsg As String = ""
        Dim RetVal As Integer
        Dim tmpRet As Integer

        WarningLabelDlg.ErrMessage = ""
        tmpRet = CheckDoubleDefineLabelTable(ID, LbTbl, ErrMsg)
        If tmpRet <> Nothing Then
            WarningLabelDlg.ErrMessage += ErrMsg
        End If
        ErrMsg = ""
        RetVal = CheckUndefineLabelTable(ID, LbTbl, ErrMsg)
        If RetVal <> Nothing Then
            WarningLabelDlg.ErrMessage += ErrMsg
        End If

        Return RetVal
    End Function
    ''' <summary>
    ''' Builds the duplicate and undefined message in WarningLabelDlg.ErrMessage, then shows the
    ''' dialog when the message has text, or closes it when the message is empty and the dialog is
    ''' open. Returns the undefined-label result, 0 or 1.
    ''' </summary>
    Function CheckLabelErrorIndicate(ByVal ID As Integer, ByRef LbTbl() As LABEL_TABLE) As Integer
        Dim ErrMsg As String = ""
        Dim RetVal As Integer
        Dim tmpRet As Integer
        WarningLabelDlg.ErrMessage = ""
        tmpRet = CheckDoubleDefineLabelTable(ID, LbTbl, ErrMsg)
        If tmpRet <> Nothing Then
            WarningLabelDlg.ErrMessage += ErrMsg
        End If
        ErrMsg = ""
        RetVal = CheckUndefineLabelTable(ID, LbTbl, ErrMsg)
        If RetVal <> Nothing Then
            WarningLabelDlg.ErrMessage += ErrMsg
        End If
        ' The dialog follows ErrMessage, so text from either check opens it.
        If WarningLabelDlg.ErrMessage <> "" Then
            ' An open dialog is refreshed and brought forward instead of being shown again.
            If WarningLabelDlg.Visible = False Then
                WarningLabelDlg.Show()
            Else
                WarningLabelDlg.UpdateMsg()
                WarningLabelDlg.Activate()
            End If

        Else
            If WarningLabelDlg.Visible = True Then
                WarningLabelDlg.ErrMessage = ""
                WarningLabelDlg.Close()

            End If

        End If
        Return RetVal
    End Function
    ''' <summary>
    ''' Reports labels whose text occurs more than once. Comparisons use LbTbl, while CrsTbl is a
    ''' copy whose Labl is blanked once an entry has been reported, so the outer loop reaching
    ''' another copy of the same text does not report the later entries again.
    ''' </summary>
    Function CheckDoubleDefineLabelTable(ByVal ID As Integer, ByRef LbTbl() As LABEL_TABLE,
                                         ByRef ErMsg As String) As Integer
        Dim linecnt As Integer
        Dim crosscnt As Integer
        Dim RetVal As Integer
        Dim tmpStr As String
        Dim CrsTbl() As LABEL_TABLE

        RetVal = 0

        If LbTbl.Length = 0 Then
        Else
            ' Array.Copy copies the structures, so blanking a Labl in CrsTbl leaves the text in
            ' LbTbl unchanged.
            ReDim CrsTbl(UBound(LbTbl))
            Array.Copy(LbTbl, CrsTbl, UBound(LbTbl) + 1)

            For linecnt = 0 To UBound(LbTbl)
                For crosscnt = (linecnt + 1) To UBound(LbTbl)
                    If CrsTbl(crosscnt).Labl = "" Then
                    Else
                        If LbTbl(linecnt).Labl.Equals(LbTbl(crosscnt).Labl) = True Then
                            RetVal = 1
                            ' An adjacent match reports both entries; a match further away reports
                            ' only the later one. The result is nonzero when any duplicate exists:
                            ' 2 if the last match found was adjacent, otherwise 1. For labels A,
                            ' B, A only index 2 is reported and the result is 1.
                            If crosscnt = (linecnt + 1) Then
                                RetVal += 1
                                If LbTbl(linecnt).Line <> Nothing Then
                                    ErMsg += String.Format(EditorMain.LABEL_MSG_DOUBLE_DEFINE,
                             EditorMain.SpacePlus(LbTbl(linecnt).Line.ToString, 3), LbTbl(linecnt).Labl) & vbNewLine
                                Else
                                    ErMsg += String.Format(EditorMain.LABEL_MSG_UNDEFINE, LbTbl(linecnt).Labl) & vbNewLine
                                End If
                                tmpStr = XrefPrint(ID, LbTbl(linecnt))
                                ' Length <> Nothing compares with 0, so references are added only
                                ' when XrefPrint produced text.
                                If tmpStr.Length <> Nothing Then
                                    ErMsg += tmpStr & vbNewLine
                                End If
                                CrsTbl(linecnt).Labl = ""
                                If LbTbl(crosscnt).Line <> Nothing Then
                                    ErMsg += String.Format(EditorMain.LABEL_MSG_DOUBLE_DEFINE,
                             EditorMain.SpacePlus(LbTbl(crosscnt).Line.ToString, 3), LbTbl(crosscnt).Labl) & vbNewLine
                                Else
                                    ErMsg += String.Format(EditorMain.LABEL_MSG_UNDEFINE, LbTbl(crosscnt).Labl) & vbNewLine
                                End If
                                tmpStr = XrefPrint(ID, LbTbl(crosscnt))
                                If tmpStr.Length <> Nothing Then
                                    ErMsg += tmpStr & vbNewLine
                                End If
                                CrsTbl(crosscnt).Labl = ""
                            Else
                                If LbTbl(crosscnt).Line <> Nothing Then
                                    ErMsg += String.Format(EditorMain.LABEL_MSG_DOUBLE_DEFINE,
                             EditorMain.SpacePlus(LbTbl(crosscnt).Line.ToString, 3), LbTbl(crosscnt).Labl) & vbNewLine
                                Else
                                    ErMsg += String.Format(EditorMain.LABEL_MSG_UNDEFINE, LbTbl(crosscnt).Labl) & vbNewLine
                                End If
                                tmpStr = XrefPrint(ID, LbTbl(crosscnt))
                                If tmpStr.Length <> Nothing Then
                                    ErMsg += tmpStr & vbNewLine
                                End If
                                CrsTbl(crosscnt).Labl = ""
                            End If
                        End If
                    End If
                Next
            Next
            ' The header is put in front, and only when a duplicate was found.
            If RetVal <> Nothing Then
                ErMsg = EditorMain.ERR_MSG_DOUBLE_DEFINED_LABEL & vbNewLine & ErMsg
            End If
        End If

        Return RetVal
    End Function
    ''' <summary>
    ''' Sets the result to 1 when any entry has a nonzero Stts. Only entries whose status is
    ''' UNDEFINED add their references to ErMsg, so another nonzero status sets the flag and header
    ''' without listing anything.
    ''' </summary>
    Function CheckUndefineLabelTable(ByVal ID As Integer, ByRef LbTbl() As LABEL_TABLE,
                                     ByRef ErMsg As String) As Integer
        Dim linecnt As Integer
        Dim RetVal As Integer
        Dim tmpStr As String

        RetVal = 0

        If LbTbl.Length = 0 Then

        Else
            For linecnt = 0 To UBound(LbTbl)
                If LbTbl(linecnt).Stts <> Nothing Then
                    RetVal = 1
                    If LbTbl(linecnt).Stts = LABEL_STATUS.UNDEFINED Then
                        tmpStr = XrefPrint(ID, LbTbl(linecnt))
                        If tmpStr.Length <> Nothing Then
                            ErMsg += tmpStr
                        End If
                    End If
                End If
            Next
            If RetVal <> Nothing Then
                ErMsg = EditorMain.ERR_MSG_UNDEFINED_LABEL & vbNewLine & ErMsg
            End If
        End If

        Return RetVal
    End Function

    ''' <summary>
    ''' One formatted line per reference: the referencing line, the command's display text, the
    ''' parameter number derived from the operand offset, and the label text.
    ''' </summary>
    Function XrefPrint(ByVal ID As Integer, ByRef Table As LABEL_TABLE) As String
        Dim ErMsg As String
        Dim cnt As Integer
        Dim CmdTxt As String
        Dim ParamNo As Integer

        ErMsg = ""
        For cnt = 0 To Table.XrCt - 1
            CmdTxt = CommandToText(ID, Table.XRTb(cnt).Code)
            ParamNo = GetParamNo(ID, Table.XRTb(cnt).Code, Table.XRTb(cnt).PrNo)
            ErMsg &= String.Format(EditorMain.LABEL_MSG_XREF, New Object() {Table.XRTb(cnt).Line.ToString, CmdTxt, ParamNo, Table.Labl}) & vbNewLine
        Next
        Return ErMsg
    End Function

    ''' <summary>
    ''' Commands 0x41 through 0x4F are shown as the element name found for 0x41, a colon, and the
    ''' name GetInfoElementName gives for the exact command; any other command uses its own element
    ''' name.
    ''' </summary>
    Function CommandToText(ByVal ID As Integer, ByVal Command As Integer) As String
        Dim tmp As String

        If Command >= &H41 And Command <= &H4F Then
            tmp = EditorMain.DefineClass.ElementName(ID, EditorMain.DefineClass.ParamForm_Find(ID, 0, &H41))
            tmp = tmp & ":" & EditorMain.DefineClass.GetInfoElementName(ID, EditorMain.DefineClass.GetInfoParamForm_Find(ID, 0, Command))
        Else
            tmp = EditorMain.DefineClass.ElementName(ID, EditorMain.DefineClass.ParamForm_Find(ID, 0, Command))
        End If
        Return tmp
    End Function

    ''' <summary>
    ''' Turns a byte offset within a line into a 1-based parameter number by adding the byte sizes
    ''' SeqByteValue gives for parameters 1 to 5 until the total reaches the offset. With sizes 1
    ''' and 2, offset 1 gives 1 and offsets 2 and 3 give 2. An offset past all five parameters lets
    ''' the loop finish, and cnt is then 6.
    ''' </summary>
    Function GetParamNo(ByVal ID As Integer, ByVal Com As Integer, ByVal bno As Integer) As Integer
        Dim code As Integer
        Dim psum As Integer
        Dim cnt As Integer

        code = Com - &H0
        psum = 0

        For cnt = 1 To 5
            psum += EditorMain.DefineClass.SeqByteValue(ID, code, cnt)
            If psum >= bno Then
                Exit For
            End If
        Next

        Return cnt
    End Function

    ''' <summary>
    ''' Sorts labels by defining line, and each label's references by referencing line, in place.
    ''' Tables of zero or one entry are left alone.
    ''' </summary>
    Sub LabelTabelSort(ByRef table() As LABEL_TABLE)
        Dim tmax As Integer
        Dim lcnt As Integer
        Dim xcnt As Integer
        Dim xmax As Integer
        Dim rcnt As Integer
        Dim syncnt As Integer
        Dim Lines() As Integer
        Dim Lxref() As Integer
        Dim BufLabel() As LABEL_TABLE
        Dim BufXref() As XREF_TABLE
        Dim Taken() As Boolean

        tmax = UBound(table) + 1
        If tmax <= 1 Then
            Exit Sub
        End If

        'Step 1
        'ラベルを行番号順に並び替える
        For lcnt = 0 To tmax - 1
            ReDim Preserve Lines(lcnt)
            Lines(lcnt) = table(lcnt).Line
        Next
        Array.Sort(Lines)

        'Step 2
        '行番号順にテーブルを作る
        ReDim BufLabel(tmax - 1)
        ReDim Taken(tmax - 1)
        For lcnt = 0 To tmax - 1
            For rcnt = 0 To tmax - 1
                If Not Taken(rcnt) AndAlso Lines(lcnt) = table(rcnt).Line Then
                    ' The count comes from UBound of XRTb, not XrCt; lists with fewer than two
                    ' references need no sorting.
                    xmax = UBound(table(rcnt).XRTb) + 1
                    If xmax > 1 Then
                        'Xrefを行番号順に並び替える
                        ReDim Preserve Lxref(xmax - 1)
                        For xcnt = 0 To xmax - 1
                            Lxref(xcnt) = table(rcnt).XRTb(xcnt).Line
                        Next
                        Array.Sort(Lxref)
                        '行番号順にテーブルを作る
                        ReDim Preserve BufXref(xmax - 1)
                        For xcnt = 0 To xmax - 1
                            For syncnt = 0 To xmax - 1
                                ' After a reference is copied its Line is set to 0, so a second
                                ' reference on the same line is matched to a different entry.
                                If Lxref(xcnt) = table(rcnt).XRTb(syncnt).Line Then
                                    BufXref(xcnt) = table(rcnt).XRTb(syncnt)
                                    table(rcnt).XRTb(syncnt).Line = 0
                                    Exit For
                                End If
                            Next
                        Next
                        For syncnt = 0 To xmax - 1
                            table(rcnt).XRTb(syncnt) = BufXref(syncnt)
                        Next
                    End If
                    ' BufLabel keeps the entry with its original line; zeroing table(rcnt).Line
                    ' afterwards does not affect it, and Taken stops the entry being picked twice.
                    BufLabel(lcnt) = table(rcnt)
                    Taken(rcnt) = True
                    table(rcnt).Line = 0
                    Exit For
                End If
            Next
        Next
        ' BufLabel holds all tmax entries in line order and replaces the table contents element by
        ' element.
        For lcnt = 0 To tmax - 1
            table(lcnt) = BufLabel(lcnt)
        Next

    End Sub

    Function FindLineLabelTbl(ByVal lno As Integer, ByRef table() As LABEL_TABLE) As Integer
        Dim tb_max As Integer
        Dim rno As Integer

        FindLineLabelTbl = UNFOUND
        tb_max = UBound(table)
        If tb_max >= 0 Then
            For rno = 0 To tb_max
                If lno = table(rno).Line Then
                    FindLineLabelTbl = rno
                    Exit For
                End If
            Next
        End If
    End Function

    ''' <summary>
    ''' Indexes of all entries with exactly this text, in table order; an empty array when there are
    ''' none or the table is empty.
    ''' </summary>
    Function FindLabelLabelTbl(ByVal label As String, ByRef table() As LABEL_TABLE) As Integer()
        Dim tb_max As Integer
        Dim lcnt As Integer
        Dim RetVal() As Integer
        Dim rcnt As Integer

        rcnt = 0
        ReDim RetVal(-1)
        tb_max = UBound(table)
        If tb_max >= 0 Then
            For lcnt = 0 To tb_max
                If label = table(lcnt).Labl Then
                    rcnt += 1
                    ReDim Preserve RetVal(rcnt - 1)
                    RetVal(rcnt - 1) = lcnt
                End If
            Next
        End If
        Return RetVal

    End Function
    ''' <summary>
    ''' Index within one label's references of the entry with the same command, referencing line and
    ''' operand offset, or UNFOUND; only the first XrCt entries are searched.
    ''' </summary>
    Function FindComLabelXrefTable(ByVal Com As Integer, ByVal Line As Integer,
                                ByVal Prm As Integer, ByRef LbTbl As LABEL_TABLE) As Integer
        Dim cnt As Integer
        Dim RetVal As Integer

        RetVal = UNFOUND
        For cnt = 0 To LbTbl.XrCt - 1
            If Com = LbTbl.XRTb(cnt).Code And (Line = LbTbl.XRTb(cnt).Line And Prm = LbTbl.XRTb(cnt).PrNo) Then
                RetVal = cnt
                Exit For
            End If
        Next

        Return RetVal
    End Function

    ''' <summary>
    ''' Appends a label with no references and returns its index. XRTb is not allocated here;
    ''' AddLabelXrefTable grows it with ReDim Preserve.
    ''' </summary>
    Function AddLabelTable(ByVal Label As String, ByVal Line As Integer,
                           ByVal Status As Integer,
                           ByRef LbTbl() As LABEL_TABLE) As Integer
        Dim tmp As Integer

        ' UBound of an empty array is -1, so the first entry goes at index 0.
        tmp = UBound(LbTbl) + 1
        ReDim Preserve LbTbl(tmp)

        LbTbl(tmp).Labl = Label
        LbTbl(tmp).Line = Line
        LbTbl(tmp).Stts = Status
        LbTbl(tmp).XrCt = 0

        Return tmp

    End Function
    ''' <summary>
    ''' Appends a reference only when the same command, line and offset are not already recorded, so
    ''' repeated calls for one operand add it once. Code and PrNo are stored with CByte, which
    ''' throws for values above 255.
    ''' </summary>
    Sub AddLabelXrefTable(ByVal Line As Integer, ByVal Com As Integer, ByVal PrmNo As Integer, ByRef LbTbl As LABEL_TABLE)

        If FindComLabelXrefTable(Com, Line, PrmNo, LbTbl) = UNFOUND Then
            LbTbl.XrCt += 1
            ReDim Preserve LbTbl.XRTb(CInt(LbTbl.XrCt - 1))
            LbTbl.XRTb(CInt(LbTbl.XrCt - 1)).Line = Line
            LbTbl.XRTb(CInt(LbTbl.XrCt - 1)).Code = CByte(Com)
            LbTbl.XRTb(CInt(LbTbl.XrCt - 1)).PrNo = CByte(PrmNo)
        End If

    End Sub

    Sub GenerateLabelXref(ByVal ID As Integer, ByVal ScrNo As Integer, ByVal Label As String,
                          ByVal Line As Integer, ByVal Status As Integer,
                          ByRef LbTbl() As LABEL_TABLE)
        Dim linecnt As Integer
        Dim cmd As Integer
        Dim jpno As Integer
        Dim blpnt As Integer
        Dim str As String
        Dim InxLbTbl As Integer
        Dim DispFlg As Boolean

        If FindLabelLabelTbl(Label, LbTbl).Length = 0 Then
            InxLbTbl = AddLabelTable(Label, Line, Status, LbTbl)
        Else
            InxLbTbl = FindLabelLabelTbl(Label, LbTbl)(0)
        End If

        ' XrCt - 1 is -1 here, so the ReDim leaves an empty list.
        LbTbl(InxLbTbl).XrCt = 0
        ReDim Preserve LbTbl(InxLbTbl).XRTb(CInt(LbTbl(InxLbTbl).XrCt - 1))

        ' Same source choice as MakeLabelTable: the undo buffer for the displayed script, stored
        ' data otherwise.
        If ID = EditorMain.DispFixedID And ScrNo = CInt(EditorMain.nudScriptNo.Value) Then
            DispFlg = True
        Else
            DispFlg = False
        End If
        For linecnt = 1 To EditorMain.DefineClass.MaxLineNo(ID - 1) - 1
            If DispFlg = True Then
                str = EditorMain.SPDUndo(EditorMain.UndoDisp, linecnt - 1)
            Else
                str = EditorMain.StepProgramData(ID - 1, ScrNo - 1, linecnt - 1)
            End If
            cmd = Convert.ToInt32(str.Substring(0, 2), 16)
            jpno = InputClass.JpNoIndex(ID, cmd)
            If jpno <> UNFOUND Then
                blpnt = InputClass.BlanchCom(ID, jpno, 1)
                If blpnt <> UNFOUND Then
                    If Convert.ToInt32(str.Substring(blpnt * 2, 2), 16) = LbTbl(InxLbTbl).Line Then
                        LbTbl(InxLbTbl).XrCt += 1
                        ReDim Preserve LbTbl(InxLbTbl).XRTb(CInt(LbTbl(InxLbTbl).XrCt - 1))
                        LbTbl(InxLbTbl).XRTb(CInt(LbTbl(InxLbTbl).XrCt - 1)).Code = CByte(cmd)
                        LbTbl(InxLbTbl).XRTb(CInt(LbTbl(InxLbTbl).XrCt - 1)).Line = linecnt
                        LbTbl(InxLbTbl).XRTb(CInt(LbTbl(InxLbTbl).XrCt - 1)).PrNo = CByte(blpnt)
                    End If
                End If
                blpnt = InputClass.BlanchCom(ID, jpno, 2)
                If blpnt <> UNFOUND Then
                    If Convert.ToInt32(str.Substring(blpnt * 2, 2), 16) = LbTbl(InxLbTbl).Line Then
                        LbTbl(InxLbTbl).XrCt += 1
                        ReDim Preserve LbTbl(InxLbTbl).XRTb(CInt(LbTbl(InxLbTbl).XrCt - 1))
                        LbTbl(InxLbTbl).XRTb(CInt(LbTbl(InxLbTbl).XrCt - 1)).Code = CByte(cmd)
                        LbTbl(InxLbTbl).XRTb(CInt(LbTbl(InxLbTbl).XrCt - 1)).Line = linecnt
                        LbTbl(InxLbTbl).XRTb(CInt(LbTbl(InxLbTbl).XrCt - 1)).PrNo = CByte(blpnt)
                    End If
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Leaves an empty array rather than Nothing, so Length and UBound still work afterwards.
    ''' </summary>
    Sub Clear(ByRef LbTbl() As LABEL_TABLE)
        ReDim LbTbl(-1)
    End Sub
    Function ClearExceptWarn(ByRef LbTbl() As LABEL_TABLE) As Integer
        Dim cnt As Integer
        Dim cnt2 As Integer
        Dim TmpLBT() As LABEL_TABLE
        Dim ctnum As Integer

        cnt2 = LbTbl.Length
        ctnum = 0
        ReDim TmpLBT(ctnum - 1)
        For cnt = 0 To cnt2 - 1
            If LbTbl(cnt).Line = 0 Then
                ctnum += 1
                ReDim Preserve TmpLBT(ctnum - 1)
                Array.Copy(LbTbl, cnt, TmpLBT, ctnum - 1, 1)
            End If
        Next
        ' LbTbl is first shrunk to the kept count, then the kept entries are copied over its
        ' start.
        ReDim Preserve LbTbl(ctnum - 1)

        If ctnum <> 0 Then
            TmpLBT.CopyTo(LbTbl, 0)
        End If

        Return ctnum

    End Function
    Function GetWarnLabelCount(ByRef LbTbl() As LABEL_TABLE) As Integer
        Dim cnt As Integer
        Dim cnt2 As Integer
        Dim ctnum As Integer

        cnt2 = LbTbl.Length
        ctnum = 0
        For cnt = 0 To cnt2 - 1
            If LbTbl(cnt).Line = 0 Then
                ctnum += 1
            End If
        Next

        Return ctnum

    End Function

    ''' <summary>
    ''' Removes the entry at dln by shifting later ones down one place and returns the new length.
    ''' An index past the end changes nothing and the old length is returned; an empty table stays
    ''' empty and 0 is returned.
    ''' </summary>
    Function LabelDeleteOne(ByVal dln As Integer, ByRef Table() As LABEL_TABLE) As Integer
        Dim cnt As Integer
        Dim btm As Integer

        btm = Table.Length
        If btm <> 0 And dln < btm - 1 Then
            For cnt = dln To btm - 2
                Array.Copy(Table, cnt + 1, Table, cnt, 1)
            Next
            btm -= 1
        ElseIf btm <> 0 And dln = btm - 1 Then
            btm -= 1
        End If
        ReDim Preserve Table(btm - 1)

        Return btm

    End Function
    ''' <summary>
    ''' The same removal for one label's references, then XrCt is set to the new length;
    ''' UnLabelBranchDel treats a result of 0 as the label having no references left.
    ''' </summary>
    Function XrefDeleteOne(ByVal dln As Integer, ByRef Table As LABEL_TABLE) As Integer
        Dim cnt As Integer
        Dim btm As Integer

        btm = Table.XRTb.Length
        If btm <> 0 And dln < btm - 1 Then
            For cnt = dln To btm - 2
                Array.Copy(Table.XRTb, cnt + 1, Table.XRTb, cnt, 1)
            Next
            btm -= 1
        ElseIf btm <> 0 And dln = btm - 1 Then
            btm -= 1
        End If
        ReDim Preserve Table.XRTb(btm - 1)
        Table.XrCt = btm

        Return btm

    End Function

    ''' <summary>
    ''' Twenty snapshot slots of whole label tables, indexed 0 to 19.
    ''' </summary>
    Public LBDUndo(19)() As LABEL_TABLE

    ''' <summary>
    ''' Copies Table into slot SetNum, resizing the slot to match, and returns 0. Structures are
    ''' copied, so each snapshot entry shares its XRTb array with the live entry: changing a
    ''' reference in place changes the snapshot too, while a ReDim Preserve gives the live entry a
    ''' new array.
    ''' </summary>
    Function RestoreUndoLabelTable(ByVal SetNum As Integer, ByRef Table() As LABEL_TABLE) As Integer
        Dim RetVal As Integer
        Dim LbtCnt As Integer

        RetVal = 0

        LbtCnt = Table.Length
        ReDim Preserve LBDUndo(SetNum)(LbtCnt - 1)
        Array.Copy(Table, LBDUndo(SetNum), LbtCnt)

        Return RetVal

    End Function
    ''' <summary>
    ''' Resizes Table to the length of slot LdNum and copies its entries in, sharing XRTb arrays in
    ''' the same way, and returns 0.
    ''' </summary>
    Function LoadUndoLabel(ByVal LdNum As Integer, ByRef Table() As LABEL_TABLE) As Integer
        Dim RetVal As Integer
        Dim LbtCnt As Integer


        RetVal = 0
        LbtCnt = LBDUndo(LdNum).Length
        ReDim Preserve Table(LbtCnt - 1)
        Array.Copy(LBDUndo(LdNum), Table, LbtCnt)

        Return RetVal

    End Function

    Function TmpLabelEntry(ByVal Label As String, ByVal Status As Integer,
                           ByVal Line As Integer, ByVal Com As Integer,
                           ByVal Prm As Integer, ByRef Table() As LABEL_TABLE) As Integer
        Dim LblInx As Integer
        Dim SearchRet() As Integer

        SearchRet = EditorMain.LabelClass.FindLabelLabelTbl(Label, Table)
        If SearchRet.Length <= 0 Then
            LblInx = AddLabelTable(Label, Nothing, Status, Table)
        Else
            LblInx = SearchRet(0)
        End If
        AddLabelXrefTable(Line, Com, Prm, Table(LblInx))
        Return LblInx

    End Function

    ''' <summary>
    ''' Index of the first label holding a reference with this line, command and operand offset, or
    ''' UNFOUND; the result is the label's index, not the reference's.
    ''' </summary>
    Function FindXref(ByVal Line As Integer, ByVal Com As Integer, ByVal Prm As Integer,
                      ByRef LabelTable() As LABEL_TABLE)
        Dim LblCommInx As Integer
        LblCommInx = UNFOUND
        For cnt = 0 To LabelTable.Length - 1
            LblCommInx = FindComLabelXrefTable(Com, Line, Prm, LabelTable(cnt))
            If LblCommInx <> UNFOUND Then
                LblCommInx = cnt
                Exit For
            End If
        Next

        Return LblCommInx

    End Function

    ''' <summary>
    ''' Sets the label's Line and rewrites every referencing line in the display buffer so its
    ''' operand byte holds the new line. Only the last two hex digits are written: 10 becomes 0A,
    ''' 300 becomes 2C. Always returns 0.
    ''' </summary>
    Function LabelCorrect(ByVal Line As Integer, ByRef LabelTable As LABEL_TABLE)
        Dim RetVal As Integer
        Dim cnt As Integer
        Dim LineNo As Integer
        Dim BaseText As String
        Dim HdLine As String
        Dim TlLine As String
        Dim SetText As String

        Dim CorValue As Boolean

        RetVal = 0
        LabelTable.Line = Line
        SetText = Line.ToString("X2")
        SetText = SetText.Substring(SetText.Length - 2, 2)

        If LabelTable.XrCt <> 0 Then
            For cnt = 0 To LabelTable.XrCt - 1
                LineNo = LabelTable.XRTb(cnt).Line
                BaseText = EditorMain.SPDUndo(EditorMain.UndoDisp, LineNo - 1)
                ' The new text keeps the bytes before the operand, the new operand, and the bytes
                ' after it up to byte 5, so for PrNo below 5 the result is six bytes: for PrNo 2,
                ' four head characters, two operand characters and six tail characters. With the
                ' operand at byte 5 or later nothing after it is kept.
                HdLine = BaseText.Substring(0, LabelTable.XRTb(cnt).PrNo * 2)
                If LabelTable.XRTb(cnt).PrNo >= 5 Then
                    BaseText = HdLine & SetText
                Else
                    TlLine = BaseText.Substring((LabelTable.XRTb(cnt).PrNo + 1) * 2, (6 - (LabelTable.XRTb(cnt).PrNo + 1)) * 2)
                    BaseText = HdLine & SetText & TlLine
                End If
                EditorMain.SPDUndo(EditorMain.UndoDisp, LineNo - 1) = BaseText
            Next
        End If

        Return RetVal
    End Function

    ''' <summary>
    ''' For one line of the display buffer, each branch operand now holding 0, which means no
    ''' target, has its recorded reference for that command, line and offset removed from the labels
    ''' holding it, and a label left with no references is removed from the table. Always returns 0.
    ''' </summary>
    Function UnLabelBranchDel(ByVal Id As Integer, ByVal Line As Integer, ByRef LabelTable() As LABEL_TABLE)
        Dim RetVal As Integer
        Dim str As String
        Dim cmd As Integer
        Dim jpno As Integer
        Dim blpnt As Integer
        Dim cnt As Integer
        Dim refno As Integer

        RetVal = 0
        Dim LabelTableMax As Integer
        LabelTableMax = LabelTable.Length
        If LabelTableMax = 0 Then
            Return RetVal
        End If
        str = EditorMain.SPDUndo(EditorMain.UndoDisp, Line - 1)
        cmd = Convert.ToInt32(str.Substring(0, 2), 16)
        jpno = Input.JpNoIndex(Id, cmd)
        If jpno = -1 Then
            Return RetVal
        End If
        ' A value above -1 means the command has this operand.
        If Input.BlanchCom(Id, jpno, 1) > -1 Then
            If Convert.ToInt32(str.Substring(Input.BlanchCom(Id, jpno, 1) * 2, 2), 16) = 0 Then
                blpnt = Input.BlanchCom(Id, jpno, 1)
                For cnt = 0 To LabelTableMax - 1
                    refno = FindComLabelXrefTable(cmd, Line, blpnt, LabelTable(cnt))
                    If refno <> -1 Then
                        If XrefDeleteOne(refno, LabelTable(cnt)) = 0 Then
                            LabelDeleteOne(cnt, LabelTable)
                            LabelTableMax = LabelTable.Length
                        End If
                    End If

                    ' The For bound was fixed when the loop began, so after an entry is removed
                    ' this check ends the loop once cnt reaches the last index of the shorter
                    ' table.
                    If cnt >= LabelTableMax - 1 Then
                        Exit For
                    End If

                Next
            End If
        End If

        If Input.BlanchCom(Id, jpno, 2) > -1 Then
            If Convert.ToInt32(str.Substring(Input.BlanchCom(Id, jpno, 2) * 2, 2), 16) = 0 Then
                blpnt = Input.BlanchCom(Id, jpno, 2)
                For cnt = 0 To LabelTableMax - 1
                    refno = FindComLabelXrefTable(cmd, Line, blpnt, LabelTable(cnt))
                    If refno <> -1 Then
                        If XrefDeleteOne(refno, LabelTable(cnt)) = 0 Then
                            LabelDeleteOne(cnt, LabelTable)
                            LabelTableMax = LabelTable.Length
                        End If
                    End If

                    If cnt >= LabelTableMax - 1 Then
                        Exit For
                    End If

                Next
            End If
        End If

        Return RetVal
    End Function
    ''' <summary>
    ''' For each branch operand of Source that holds 0, moves every reference recorded at SrchLine
    ''' for that command and offset to NewLine, in all labels, without changing the table's size.
    ''' The change is made in place in XRTb, so snapshots sharing the array see it too. Always
    ''' returns 0.
    ''' </summary>
    Function FindUnLabelBranchRenew(ByVal Id As Integer, ByVal SrchLine As Integer,
                                    ByVal NewLine As Integer, ByVal Source As String,
                                    ByRef LabelTable() As LABEL_TABLE)
        Dim RetVal As Integer
        Dim cmd As Integer
        Dim jpno As Integer
        Dim blpnt As Integer
        Dim cnt As Integer
        Dim refno As Integer

        RetVal = 0
        Dim LabelTableMax As Integer
        LabelTableMax = LabelTable.Length
        If LabelTableMax = 0 Then
            Return RetVal
        End If
        cmd = Convert.ToInt32(Source.Substring(0, 2), 16)
        jpno = Input.JpNoIndex(Id, cmd)
        If jpno = -1 Then
            Return RetVal
        End If
        If Input.BlanchCom(Id, jpno, 1) > -1 Then
            If Convert.ToInt32(Source.Substring(Input.BlanchCom(Id, jpno, 1) * 2, 2), 16) = 0 Then
                blpnt = Input.BlanchCom(Id, jpno, 1)
                For cnt = 0 To LabelTableMax - 1
                    refno = FindComLabelXrefTable(cmd, SrchLine, blpnt, LabelTable(cnt))
                    If refno <> -1 Then
                        LabelTable(cnt).XRTb(refno).Line = NewLine
                    End If
                Next
            End If
        End If

        If Input.BlanchCom(Id, jpno, 2) > -1 Then
            If Convert.ToInt32(Source.Substring(Input.BlanchCom(Id, jpno, 2) * 2, 2), 16) = 0 Then
                blpnt = Input.BlanchCom(Id, jpno, 2)
                For cnt = 0 To LabelTableMax - 1
                    refno = FindComLabelXrefTable(cmd, SrchLine, blpnt, LabelTable(cnt))
                    If refno <> -1 Then
                        LabelTable(cnt).XRTb(refno).Line = NewLine
                    End If
                Next
            End If
        End If

        Return RetVal
    End Function

End Class
