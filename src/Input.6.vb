' Shows one stored program step in the editor's input form and lets the user edit its parameters.
' NewStepDisplay and StepDisplay take the 1-based step number from nudDataBox1 and read that
' step's hex string from EditorMain.SPDUndo. They select the matching action in DataBox2, call
' ProgramAnalysis, and append raw byte values to parameter labels whose box holds no integer. The
' other handlers each edit the parameter arrays DataInputBox_1 (text) and DataInputBox_2 (lists):
' bit checkboxes, point-go radio buttons, the numeric/list toggle and a teaching timer that copies
' the current position. Per-device arrays such as ConnectedID and ModelName are indexed with
' DispFixedID - 1, while DefineClass calls take DispFixedID as it is.
Partial Public Class Input
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A value type, so assigning one copies all four fields rather than sharing them.
    ''' </summary>
    Public Structure LABEL_ENTRY_INFO
        Public Com As Integer
        Public Line As Integer
        Public Label As String
        Public ByteOffset As Integer

    End Structure

    ''' <summary>
    ''' Shows the step and also sets the selection mode and additional-mode controls for the step's
    ''' action code and the device model.
    ''' </summary>
    Private Sub NewStepDisplay()
        Dim ScrNo As Integer
        Dim Act_temp As Integer
        Dim i As Integer
        Dim EntryValue_temp As Integer
        Dim intSelMode As Integer
        Dim intParamNo As Integer
        Dim intCodeNum As Integer
        Dim ByteLen As Integer
        Dim CodeValue As Integer
        Dim intChkView As Integer
        Dim intCodeLabel As Integer
        Dim intLineCount As Integer
        Dim intLoopFlg As Boolean
        Dim strChkLabel As String
        Dim iCount As Integer


        '現在のステップNoと一行のコード
        ScrNo = nudDataBox1.Value
        ' Each step is a hex string whose first two characters are the action code, e.g. "5D..."
        ' gives &H5D.
        Act_temp = Convert.ToInt32(EditorMain.SPDUndo(EditorMain.UndoDisp, ScrNo - 1).Substring(0, 2), 16)
        'Action
        i = DataBox2.SelectedIndex
        ' Every code from &H41 to &H4F selects the single &H41 action entry.
        If Act_temp >= &H41 And Act_temp <= &H4F Then
            DataBox2.SelectedIndex = EditorMain.DefineClass.ParamForm_Find(EditorMain.DispFixedID, 0, &H41)
        Else
            DataBox2.SelectedIndex = EditorMain.DefineClass.ParamForm_Find(EditorMain.DispFixedID, 0, Act_temp)
        End If

        iCount = EditorMain.DispFixedID
        ' The teaching button is only shown or hidden when the device's ConnectedID is nonzero;
        ' otherwise its visibility is left as it was. Its four codes are the ones tmPSet_Tick
        ' copies a position for.
        If EditorMain.ConnectedID(iCount - 1) <> 0 Then
            If Act_temp = &H64 Or Act_temp = &H65 Or Act_temp = &H66 Or Act_temp = &H68 Then
                btnTeaching.Visible = True
            Else
                btnTeaching.Visible = False
            End If
        End If

        ProgramAnalysis(Val(nudDataBox1.Value), EditorMain.SPDUndo(EditorMain.UndoDisp, Val(nudDataBox1.Value) - 1), 0)

        ' JpNoIndex returns -1 when the code has no entry, and then no label values are appended.
        intCodeNum = JpNoIndex(iCount, Act_temp)
        If intCodeNum <> -1 Then
            '第1項目＠
            intChkView = BlanchCom(iCount, intCodeNum, 1)

            If intChkView <> -1 Then
                intParamNo = JpPrmNo(iCount, Act_temp, 1)
                ' When the parameter box does not hold an integer, the byte at offset intChkView
                ' is read (two hex characters per byte, so character intChkView * 2) and appended
                ' in decimal via ZeroPlus. E.g. offset 3 reads Substring(6, 2); "0C" appends 12.
                If Int32.TryParse(DataInputBox_1(intParamNo - 1).Text, intCodeLabel) = False Then
                    CodeValue = Convert.ToInt32(EditorMain.SPDUndo(EditorMain.UndoDisp, Val(nudDataBox1.Value) - 1).Substring(intChkView * 2, 2), 16)
                    DatainputLabel2(intParamNo - 1).Text += " " & EditorMain.ZeroPlus(CodeValue.ToString(), EditorMain.LineNoFig)
                End If
            End If

            '第2項目＠
            intChkView = BlanchCom(iCount, intCodeNum, 2)

            If intChkView <> -1 Then
                intParamNo = JpPrmNo(iCount, Act_temp, 2)
                If Int32.TryParse(DataInputBox_1(intParamNo - 1).Text, intCodeLabel) = False Then
                    CodeValue = Convert.ToInt32(EditorMain.SPDUndo(EditorMain.UndoDisp, Val(nudDataBox1.Value) - 1).Substring(intChkView * 2, 2), 16)
                    DatainputLabel2(intParamNo - 1).Text += " " & EditorMain.ZeroPlus(CodeValue.ToString(), EditorMain.LineNoFig)
                End If
            End If

        End If

        ' Stop, no-motion and pass-point codes, and point-go on models 3 to 8, take their mode
        ' from InitializeSelMode; other actions reset the box layout instead.
        If Act_temp = &H5D Or Act_temp = &H5F Or Act_temp = &H80 Then
            'ＳＴｏＰ、運動なし、通過点
            cbxSelMode.SelectedIndex = InitializeSelMode()

        ElseIf (Act_temp = &H64) And ((EditorMain.ModelName(iCount - 1) = 3) Or
        (EditorMain.ModelName(iCount - 1) = 4) Or
        (EditorMain.ModelName(iCount - 1) = 5) Or
        (EditorMain.ModelName(iCount - 1) = 6) Or
        (EditorMain.ModelName(iCount - 1) = 7) Or
        (EditorMain.ModelName(iCount - 1) = 8)) Then
            'ポイントＧｏ
            intSelMode = InitializeSelMode()
            cbxSelMode.SelectedIndex = intSelMode

        ElseIf (Act_temp = &H57 And EditorMain.MSMotorContReg) And
        ((EditorMain.ModelName(iCount - 1) = 7) Or
        (EditorMain.ModelName(iCount - 1) = 8)) Then
            ' Characters 4 to 7 are bytes 2 and 3 read as one 16-bit word, and only its top four
            ' bits choose the mode. E.g. "1234" gives &H1000, so index 1; "0ABC" gives 0, so index
            ' 0.
            ByteLen = Convert.ToInt32(EditorMain.SPDUndo(EditorMain.UndoDisp, ScrNo - 1).Substring(4, 4), 16)
            intChkView = ByteLen And &HF000
            If intChkView <> 0 Then
                cbxSelMode.SelectedIndex = 1
            Else
                cbxSelMode.SelectedIndex = 0
            End If

        Else
            DataInputBoxLocationInit()
        End If

        ' AdditionalMode runs for these codes, and for &H55 only on models 3 to 8.
        If (Act_temp = &H5D) Or (Act_temp = &H5C) Or (Act_temp = &H5F) Or (Act_temp = &H5E) Or (Act_temp = &H60) Or (Act_temp = &H80) Or (Act_temp = &H91) Or (Act_temp = &H25) _
        Or ((Act_temp = &H55) And
         ((EditorMain.ModelName(EditorMain.DispFixedID - 1) = 7) _
       Or (EditorMain.ModelName(EditorMain.DispFixedID - 1) = 8) _
        Or (EditorMain.ModelName(EditorMain.DispFixedID - 1) = 3) _
        Or (EditorMain.ModelName(EditorMain.DispFixedID - 1) = 4) _
        Or (EditorMain.ModelName(EditorMain.DispFixedID - 1) = 5) _
       Or (EditorMain.ModelName(EditorMain.DispFixedID - 1) = 6))) Then

            AdditionalMode(Act_temp)

            If Act_temp = &H5D Then
                ' Only mode index 1 goes on to rebuild the list, and it works on parameter index
                ' 2.
                Select Case cbxSelMode.SelectedIndex
                    Case 0
                        Return
                    Case 1
                        intParamNo = 2
                    Case 2
                        Return
                    Case Else
                        Return
                End Select

                intLineCount = 1
                intLoopFlg = True
                ' The stored value is read before the list is cleared. It is 1-based and becomes
                ' the list index after subtracting one.
                EntryValue_temp = Convert.ToInt32(DataInputBox_1(intParamNo).Text)
                DataInputBox_2(intParamNo).Items.Clear()
                Do While intLoopFlg
                    DataInputBox_2(intParamNo).Items.Add(EditorMain.DefineClass.ParamComboList(EditorMain.DispFixedID, EditorMain.DefineClass(EditorMain.DispFixedID, DataBox2.SelectedIndex, intParamNo + 1), intLineCount))
                    intLineCount += 1

                    strChkLabel = EditorMain.DefineClass.ParamComboList(EditorMain.DispFixedID,
                     EditorMain.DefineClass(EditorMain.DispFixedID, DataBox2.SelectedIndex, intParamNo + 1), intLineCount)
                    If strChkLabel = "" Then
                        intLoopFlg = False
                    End If
                Loop

                ' This is one more than the number of items added. WinForms only accepts 1 to 100
                ' here.
                DataInputBox_2(intParamNo).MaxDropDownItems = intLineCount

                ' E.g. "3" selects index 2. "0" or a negative value is clamped to index 0.
                EntryValue_temp -= 1
                If EntryValue_temp < 0 Then
                    EntryValue_temp = 0
                End If
                DataInputBox_2(intParamNo).SelectedIndex = EntryValue_temp

            End If
        End If

    End Sub

    ''' <summary>
    ''' A simpler step display: only the action and the two appended label values, with no mode
    ''' handling.
    ''' </summary>
    Private Sub StepDisplay()
        Dim CodeNum As Integer
        Dim StepCode As String
        Dim dispNo As Integer

        ' Val with an "&H" prefix parses the same two hex characters that the other step readers
        ' convert with base 16.
        CodeNum = Val("&H" & EditorMain.SPDUndo(EditorMain.UndoDisp, Val(nudDataBox1.Value) - 1).Substring(0, 2))

        StepCode = EditorMain.SPDUndo(EditorMain.UndoDisp, Val(nudDataBox1.Value) - 1)

        'Action
        dispNo = DataBox2.SelectedIndex
        DataBox2.SelectedIndex = EditorMain.DefineClass.ParamForm_Find(EditorMain.DispFixedID, 0, CodeNum)
        ' Assigning the same SelectedIndex raises no SelectedIndexChanged event, so
        ' DataBoxInitialize is called directly when the action did not change.
        If dispNo = DataBox2.SelectedIndex Then
            DataBoxInitialize()
        End If

        ProgramAnalysis(Val(nudDataBox1.Value), StepCode, 0)

        Dim intCodeNum As Integer
        Dim intChkView As Integer
        Dim intParamNo As Integer
        Dim intCodeLabel As Integer
        Dim CodeValue As Integer

        ' Same label rule as NewStepDisplay. Bytes come from StepCode, which was captured before
        ' ProgramAnalysis.
        intCodeNum = JpNoIndex(EditorMain.DispFixedID, CodeNum)
        If intCodeNum <> -1 Then
            '第1項目＠
            intChkView = BlanchCom(EditorMain.DispFixedID, intCodeNum, 1)

            If intChkView <> -1 Then
                intParamNo = JpPrmNo(EditorMain.DispFixedID, CodeNum, 1)
                If Int32.TryParse(DataInputBox_1(intParamNo - 1).Text, intCodeLabel) = False Then
                    CodeValue = Convert.ToInt32(StepCode.Substring(intChkView * 2, 2), 16)
                    DatainputLabel2(intParamNo - 1).Text += " " & EditorMain.ZeroPlus(CodeValue.ToString(), EditorMain.LineNoFig)
                End If
            End If

            intChkView = BlanchCom(EditorMain.DispFixedID, intCodeNum, 2)

            If intChkView <> -1 Then
                intParamNo = JpPrmNo(EditorMain.DispFixedID, CodeNum, 2)
                If Int32.TryParse(DataInputBox_1(intParamNo - 1).Text, intCodeLabel) = False Then
                    CodeValue = Convert.ToInt32(StepCode.Substring(intChkView * 2, 2), 16)
                    DatainputLabel2(intParamNo - 1).Text += " " & EditorMain.ZeroPlus(CodeValue.ToString(), EditorMain.LineNoFig)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Entering and leaving the step box both set ScrNoFocus to True.
    ''' </summary>
    Private Sub nudDataBox1_Enter(sender As Object, e As EventArgs) Handles nudDataBox1.Enter
        ScrNoFocus = True
    End Sub

    Private Sub nudDataBox1_Leave(sender As Object, e As EventArgs) Handles nudDataBox1.Leave
        ScrNoFocus = True
    End Sub

    ''' <summary>
    ''' Takes the current position in two parts: an optional immediate read, then a one-shot timer
    ''' whose tick copies lblNowPosData into DataBox4_1.
    ''' </summary>
    Private Sub btnTeaching_Click(sender As System.Object, e As System.EventArgs) Handles btnTeaching.Click

        Dim dispId As Integer

        If DataBox2.SelectedIndex <> -1 Then
            dispId = EditorMain.DispFixedID
            ' NowPosDisp is called only while position monitoring is off.
            If EditorMain.cbxMonitorON.Checked = False Then
                EditorMain.NowPosDisp(dispId)
            End If
            ' The delay equals the monitor period from nudMonitorTime.
            tmPSet.Interval = EditorMain.nudMonitorTime.Value
            tmPSet.Enabled = True
        Else
            EditorMain.MessageBx(EditorMain.ERR_MSG_SELECT_ACTION_FAIL(),
                EditorMain.TTL_ERR_SELECT_ACTION(), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    Private Sub tmPSet_Tick(sender As System.Object, e As System.EventArgs) Handles tmPSet.Tick
        Dim CodeNum As Integer
        Dim DataBox4_1SV As String

        ' Column 0 of the selected DefineClass row is the action code. Only the four movement
        ' codes copy the position; any other code just stops the timer.
        CodeNum = EditorMain.DefineClass(EditorMain.DispFixedID, DataBox2.SelectedIndex, 0)
        DataBox4_1SV = EditorMain.lblNowPosData.Text

        Select Case CodeNum
            Case &H64   'Pos No  移動コマンド
                DataBox4_1.Text = DataBox4_1SV
            Case &H65   'Add No
                DataBox4_1.Text = DataBox4_1SV
            Case &H66   'Add No
                DataBox4_1.Text = DataBox4_1SV
            Case &H68   'Pass No
                DataBox4_1.Text = DataBox4_1SV
        End Select
        ' Disabling here makes the timer fire once per button click. The cursor is also reset to
        ' Default.
        tmPSet.Enabled = False
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Radio button index picks which boxes are editable: 0 enables boxes 0 and 1, 1 enables 0 and
    ''' 2, 2 enables 0, 3 and 4. Box 0 stays enabled in every case. Disabled text boxes get
    ''' tbxDisBackColor.
    ''' </summary>
    Private Sub rbtPointGoPoint_MouseClick(sender As Object, e As MouseEventArgs)
        Dim iCount As Integer

        For iCount = 0 To 2
            ' The sender is matched by reference against the rbtPointGo array, and the loop exits
            ' on the first match.
            If sender.Equals(rbtPointGo(iCount)) Then
                Select Case iCount
                    Case 0
                        DataInputBox_1(0).Enabled = True
                        DataInputBox_1(0).BackColor = Color.White
                        DataInputBox_2(0).Enabled = True
                        DataInputBox_1(1).Enabled = True
                        DataInputBox_1(1).BackColor = Color.White
                        DataInputBox_2(1).Enabled = True
                        DataInputBox_1(2).Enabled = False
                        DataInputBox_1(2).BackColor = tbxDisBackColor
                        DataInputBox_2(2).Enabled = False
                        DataInputBox_1(3).Enabled = False
                        DataInputBox_1(3).BackColor = tbxDisBackColor
                        DataInputBox_2(3).Enabled = False
                        DataInputBox_1(4).Enabled = False
                        DataInputBox_1(4).BackColor = tbxDisBackColor
                        DataInputBox_2(4).Enabled = False
                        Exit For
                    Case 1
                        DataInputBox_1(0).Enabled = True
                        DataInputBox_1(0).BackColor = Color.White
                        DataInputBox_2(0).Enabled = True
                        DataInputBox_1(1).Enabled = False
                        DataInputBox_1(1).BackColor = tbxDisBackColor
                        DataInputBox_2(1).Enabled = False
                        DataInputBox_1(2).Enabled = True
                        DataInputBox_1(2).BackColor = Color.White
                        DataInputBox_2(2).Enabled = True
                        DataInputBox_1(3).Enabled = False
                        DataInputBox_1(3).BackColor = tbxDisBackColor
                        DataInputBox_2(3).Enabled = False
                        DataInputBox_1(4).Enabled = False
                        DataInputBox_1(4).BackColor = tbxDisBackColor
                        DataInputBox_2(4).Enabled = False
                        Exit For
                    Case 2
                        DataInputBox_1(0).Enabled = True
                        DataInputBox_1(0).BackColor = Color.White
                        DataInputBox_2(0).Enabled = True
                        DataInputBox_1(1).Enabled = False
                        DataInputBox_1(1).BackColor = tbxDisBackColor
                        DataInputBox_2(1).Enabled = False
                        DataInputBox_1(2).Enabled = False
                        DataInputBox_1(2).BackColor = tbxDisBackColor
                        DataInputBox_2(2).Enabled = False
                        DataInputBox_1(3).Enabled = True
                        DataInputBox_1(3).BackColor = Color.White
                        DataInputBox_2(3).Enabled = True
                        DataInputBox_1(4).Enabled = True
                        DataInputBox_1(4).BackColor = Color.White
                        DataInputBox_2(4).Enabled = True
                        Exit For
                End Select
            End If
        Next
    End Sub

    ''' <summary>
    ''' Eight checkboxes form a byte shown in DataInputBox_1(1). Bits i and (i + 4) Mod 8 are
    ''' exclusive, so the pairs are 0/4, 1/5, 2/6 and 3/7.
    ''' </summary>
    Private Sub ckbORMnH3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckbORMnH0.CheckedChanged,
        ckbORMnH1.CheckedChanged, ckbORMnH2.CheckedChanged, ckbORMnH3.CheckedChanged, ckbORMnL0.CheckedChanged, ckbORMnL1.CheckedChanged,
        ckbORMnL2.CheckedChanged, ckbORMnL3.CheckedChanged
        Dim iCount As Integer

        For iCount = 0 To 7
            If sender.Equals(ckbORMnBit(iCount)) Then
                If ckbORMnBit(iCount).Checked Then
                    ' Unchecking the partner raises its own CheckedChanged, which rebuilds the
                    ' same text before this call does.
                    ckbORMnBit((iCount + 4) Mod 8).Checked = False
                End If
            End If
        Next
        DataInputBox_1(1).Text = ""

        ' Each bit is prepended, so bit 7 ends up leftmost, and a space goes after the low nibble.
        ' E.g. bits 0 and 5 checked gives "0010 0001".
        For iCount = 0 To 7
            If ckbORMnBit(iCount).Checked = False Then
                DataInputBox_1(1).Text = "0" & DataInputBox_1(1).Text
            Else
                DataInputBox_1(1).Text = "1" & DataInputBox_1(1).Text
            End If
            If iCount = 3 Then
                DataInputBox_1(1).Text = " " & DataInputBox_1(1).Text
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same exclusive-pair bit editor as the ckbORMnBit handler, writing to DataInputBox_1(2) from
    ''' ckbORPlBit.
    ''' </summary>
    Private Sub ckbORPlH3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckbORPlH0.CheckedChanged,
        ckbORPlH1.CheckedChanged, ckbORPlH2.CheckedChanged, ckbORPlH3.CheckedChanged, ckbORPlL0.CheckedChanged, ckbORPlL1.CheckedChanged,
        ckbORPlL2.CheckedChanged, ckbORPlL3.CheckedChanged
        Dim iCount As Integer

        For iCount = 0 To 7
            If sender.Equals(ckbORPlBit(iCount)) Then
                If ckbORPlBit(iCount).Checked Then
                    ckbORPlBit((iCount + 4) Mod 8).Checked = False
                End If
            End If
        Next
        DataInputBox_1(2).Text = ""

        For iCount = 0 To 7
            If ckbORPlBit(iCount).Checked = False Then
                DataInputBox_1(2).Text = "0" & DataInputBox_1(2).Text
            Else
                DataInputBox_1(2).Text = "1" & DataInputBox_1(2).Text
            End If
            If iCount = 3 Then
                DataInputBox_1(2).Text = " " & DataInputBox_1(2).Text
            End If
        Next
    End Sub

    Private Sub nud_TextChanged(sender As Object, e As EventArgs) Handles nudDataBox1.TextChanged

        ' The sender is used late-bound. An empty or lone "-" text is replaced by Minimum, and
        ' Value is set from it, so the box is never left blank.
        If CBool(sender.Text = "" Or sender.Text = "-") Then
            sender.Text = sender.Minimum.ToString
            sender.Value = Convert.ToDecimal(sender.Text)
        End If
    End Sub

    ''' <summary>
    ''' Puts the three moved controls back at their saved positions. If ckbNumeric was checked,
    ''' unchecking it raises its handler and brings the list view back.
    ''' </summary>
    Private Sub Input_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        DataBox3_1.Location = Data31Location
        DataLabel5.Location = DataLabelLocation
        DataLabel20.Location = UnitLabelLocation

        ckbNumeric.Checked = False

    End Sub

    ''' <summary>
    ''' Switches one parameter between a numeric text box and its list: index 1 for action &amp;H55,
    ''' index 2 for the sub-action chosen in list 0 under action &amp;H41.
    ''' </summary>
    Private Sub ckbNumeric_CheckedChanged(sender As Object, e As EventArgs) Handles ckbNumeric.CheckedChanged
        Dim iIdCount As Integer
        Dim iComboBox As Integer
        Dim strCombo As String
        Dim actionCode As Integer

        iIdCount = EditorMain.DispFixedID
        iComboBox = DataBox2.SelectedIndex
        actionCode = EditorMain.DefineClass(iIdCount, iComboBox, 0)

        'jpcode range code
        If actionCode = &H55 Then
            If ckbNumeric.Checked Then
                ' The list's selected index picks an entry from ParamComboList. An empty result,
                ' such as for index -1, falls back to entry 0.
                iComboBox = DataInputBox_2(1).SelectedIndex
                strCombo = EditorMain.DefineClass.ParamComboList(iIdCount, EditorMain.DefineClass(iIdCount, EditorMain.DefineClass.ParamForm_Find(iIdCount, 0, actionCode), 2), iComboBox)
                If strCombo = "" Then
                    strCombo = EditorMain.DefineClass.ParamComboList(iIdCount, EditorMain.DefineClass(iIdCount, EditorMain.DefineClass.ParamForm_Find(iIdCount, 0, actionCode), 2), 0)
                End If
                ' The entry's first two characters are a hex code shown in decimal, e.g. "1A..."
                ' shows 26.
                iComboBox = Convert.ToInt32(strCombo.Substring(0, 2), 16)
                DataInputBox_1(1).Visible = True
                DataInputBox_1(1).Text = iComboBox.ToString
                DataInputBox_2(1).Visible = False
            Else
                ' Int32.TryParse leaves 0 when the text is not a number. The code is mapped back
                ' to a list index, and -1 (not found) becomes 0.
                Int32.TryParse(DataInputBox_1(1).Text, iComboBox)
                iComboBox = EditorMain.DefineClass.GetComboListIndexFromCode(iIdCount, actionCode, 2, iComboBox)
                If iComboBox = -1 Then
                    iComboBox = 0
                End If
                DataInputBox_1(1).Text = iComboBox.ToString
                DataInputBox_1(1).Visible = False
                DataInputBox_2(1).Visible = True
                DataInputBox_2(1).SelectedIndex = iComboBox
            End If
        ElseIf actionCode = &H41 Then
            iComboBox = DataInputBox_2(0).SelectedIndex
            ' For &H41, list 0's selection is turned into a sub-action code, and the toggle
            ' applies to parameter index 2 of that sub-action.
            actionCode = EditorMain.DefineClass.GetInfoParamForm(EditorMain.DispFixedID, iComboBox, 0)
            If ckbNumeric.Checked Then
                iComboBox = DataInputBox_2(2).SelectedIndex
                strCombo = EditorMain.DefineClass.ParamComboList(iIdCount, EditorMain.DefineClass.GetInfoParamForm(iIdCount, EditorMain.DefineClass.GetInfoParamForm_Find(iIdCount, 0, actionCode), 2), iComboBox)
                If strCombo = "" Then
                    strCombo = EditorMain.DefineClass.ParamComboList(iIdCount, EditorMain.DefineClass.GetInfoParamForm(iIdCount, EditorMain.DefineClass.GetInfoParamForm_Find(iIdCount, 0, actionCode), 2), 0)
                End If
                iComboBox = Convert.ToInt32(strCombo.Substring(0, 2), 16)
                DataInputBox_1(2).Visible = True
                DataInputBox_1(2).Text = iComboBox.ToString
                DataInputBox_2(2).Visible = False
            Else
                Int32.TryParse(DataInputBox_1(2).Text, iComboBox)
                iComboBox = EditorMain.DefineClass.GetComboListIndexFromCode(iIdCount, actionCode, 2, iComboBox)
                If iComboBox = -1 Then
                    iComboBox = 0
                End If
                DataInputBox_1(2).Text = iComboBox.ToString
                DataInputBox_1(2).Visible = False
                DataInputBox_2(2).Visible = True
                DataInputBox_2(2).SelectedIndex = iComboBox
            End If
        End If
    End Sub

    ''' <summary>
    ''' The Down arrow opens the action list.
    ''' </summary>
    Private Sub DataBox2_KeyDown(sender As Object, e As KeyEventArgs) Handles DataBox2.KeyDown
        If e.KeyCode = Keys.Down Then
            DataBox2.DroppedDown = True
        End If
    End Sub

    ''' <summary>
    ''' Down on any parameter list opens that list. The sender is found by reference in
    ''' DataInputBox_2, and nothing happens if it is not there.
    ''' </summary>
    Private Sub InputComboBox_KeyDown(sender As Object, e As KeyEventArgs)
        Dim iCount As Integer
        Dim iNoDdp As Integer

        iNoDdp = -1
        If e.KeyCode = Keys.Down Then
            For iCount = 0 To DataInputBox_2.Length - 1
                If sender.Equals(DataInputBox_2(iCount)) Then
                    iNoDdp = iCount
                    Exit For
                End If
            Next
            If iNoDdp <> -1 Then
                DataInputBox_2(iNoDdp).DroppedDown = True
            End If
        End If
    End Sub
End Class
