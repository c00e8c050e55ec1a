' Runs the dialog that edits one script step for the model in EditorMain.DispFixedID.
' DataBoxInitialize reads the command chosen in DataBox2 and sets up six parameter slots. Each
' slot gets a name and unit, and either a text box, a drop-down or nothing. Some commands also get
' a mode selector or extra controls. btnCange_Click checks numeric fields with
' ParameterNumericCheck and encodes the boxes through ResistSequenceData. It then advances the
' undo buffer and writes the result at the line in nudDataBox1, while Delete_Click removes that
' line through EditorMain.CutLine. DispFixedID is one-based throughout, so every per-model array
' is indexed with the id minus 1.
Imports System.Math
Imports System.String

Partial Public Class Input
    Inherits System.Windows.Forms.Form

#Region "Initialize and visibility control"
    ''' <summary>
    ''' Returns True at once when a call is already running, and False when a run completes. A
    ''' slot's kind comes from DefineClass column h+1: 0 hides both controls, 1 shows the text box,
    ''' and any other value shows the drop-down and also picks which ParamComboList list fills it.
    ''' </summary>
    Public Function DataBoxInitialize() As Boolean
        ' Static keeps the flag between calls, so a call made while another is still inside
        ' returns early without touching any control.
        Static InProc As Boolean = False
        Dim h As Integer
        Dim modelID As Integer
        Dim StepComd As Integer
        Dim SelectNo As Integer
        Dim count As Integer
        If InProc Then Return InProc Else InProc = True
        modelID = EditorMain.DispFixedID
        DataInputBoxLocationInit()
        SelectNo = DataBox2.SelectedIndex
        ' Column 0 of the DefineClass row holds the command code; columns 1 to 6 hold the kinds of
        ' slots 0 to 5.
        StepComd = EditorMain.DefineClass(modelID, SelectNo, 0)
        ' ckbNumeric is shown, unchecked, only for command 85 on model codes 3 to 8. It sits one
        ' data-box width right of the unit label position.
        If (EditorMain.ModelName(modelID - 1) = 7 Or EditorMain.ModelName(modelID - 1) = 8 Or EditorMain.ModelName(modelID - 1) = 3 Or EditorMain.ModelName(modelID - 1) = 4 Or EditorMain.ModelName(modelID - 1) = 5 Or EditorMain.ModelName(modelID - 1) = 6) And StepComd = 85 Then
            ckbNumeric.Checked = False
            ckbNumeric.Location = New Point(UnitLabelLocation.X + 1 * (Data31Size.Width), UnitLabelLocation.Y)
            ckbNumeric.Visible = True
        Else
            ckbNumeric.Visible = False
        End If
        For h = 0 To 5
            ' Name and unit come from the same row as the kind, so label, unit and control stay
            ' matched per slot.
            DataInputLabel(h).Text = EditorMain.DefineClass.ParamName(modelID, SelectNo, h)
            DatainputLabel2(h).Text = EditorMain.DefineClass.ParamTanni(modelID, SelectNo, h)
            Select Case EditorMain.DefineClass(modelID, SelectNo, h + 1)
                Case 0
                    DataInputBox_1(h).Visible = False
                    DataInputBox_2(h).Visible = False
                Case 1
                    DataInputBox_1(h).Visible = True
                    DataInputBox_2(h).Visible = False
                    DataInputBox_1(h).Text = ""
                    ' Commands 145 and 119 limit the text to 5 characters; every other text box
                    ' gets a limit of 36767.
                    If StepComd = 145 Or StepComd = 119 Then
                        DataInputBox_1(h).MaxLength = 5
                    Else
                        DataInputBox_1(h).MaxLength = 36767
                    End If
                Case Else
                    DataInputBox_1(h).Visible = False
                    DataInputBox_2(h).Visible = True
                    DataInputBox_1(h).Text = ""
                    DataInputBox_2(h).Items.Clear()
                    ' List entries are read at index 0, 1, 2, ... until an empty string. Do...Loop
                    ' While adds entry 0 before testing. If entries 0 to 2 are filled and entry 3
                    ' is "", items 0, 1 and 2 are added and count ends at 3.
                    If Not StepComd = 65 Then
                        count = 0
                        Do
                            DataInputBox_2(h).Items.Add(EditorMain.DefineClass.ParamComboList(EditorMain.DispFixedID, EditorMain.DefineClass(EditorMain.DispFixedID, DataBox2.SelectedIndex, h + 1), count))
                            count += 1
                        Loop While EditorMain.DefineClass.ParamComboList(EditorMain.DispFixedID, _
                            EditorMain.DefineClass(EditorMain.DispFixedID, DataBox2.SelectedIndex, h + 1), count) <> ""
                        DataInputBox_2(h).MaxDropDownItems = count
                    Else
                        ' For command 65, slot 0 lists element names and the other slots take
                        ' their list id from GetInfoParamForm row 0. btnCange_Click later reads
                        ' slot 0's choice as the real command.
                        If h = 0 Then
                            DataInputBox_2(h).Items.Clear()
                            count = 0
                            Do
                                DataInputBox_2(h).Items.Add(EditorMain.DefineClass.GetInfoElementName(EditorMain.DispFixedID, count))
                                count += 1
                            Loop While EditorMain.DefineClass.GetInfoElementName(EditorMain.DispFixedID, count) <> ""
                            DataInputBox_2(h).MaxDropDownItems = count
                            DataInputBox_2(h).SelectedIndex = 0
                        Else
                            count = 0
                            Do
                                DataInputBox_2(h).Items.Add(EditorMain.DefineClass.ParamComboList(EditorMain.DispFixedID, _
                                EditorMain.DefineClass.GetInfoParamForm(EditorMain.DispFixedID, 0, h), count))
                                count += 1
                            Loop While EditorMain.DefineClass.ParamComboList(EditorMain.DispFixedID, _
                            EditorMain.DefineClass.GetInfoParamForm(EditorMain.DispFixedID, 0, h), count) <> ""
                            DataInputBox_2(h).MaxDropDownItems = count
                            DataInputBox_2(h).SelectedIndex = 0
                        End If
                    End If
                    ' These defaults run after the list fill, so they override the SelectedIndex
                    ' set inside the command 65 branch. Commands 91 (slots 0 and 1) and 106, 107,
                    ' 108, 83 (slot 1) start on entry 1.
                    If (StepComd = 91 And (h = 0 Or h = 1)) Or _
                            ((StepComd = 106 Or StepComd = 107 Or StepComd = 108 Or StepComd = 83) And h = 1) Then
                        DataInputBox_2(h).SelectedIndex = 1
                    Else
                        DataInputBox_2(h).SelectedIndex = 0
                    End If
                    ' Runs last, so list kinds 13 and 34 start on entries 15 and 14 whatever was
                    ' chosen above. This is skipped only for command 65 on models 7 and 8.
                    If Not ((EditorMain.ModelName(EditorMain.DispFixedID - 1) = 7 Or EditorMain.ModelName(EditorMain.DispFixedID - 1) = 8) And StepComd = 65) Then
                        Select Case EditorMain.DefineClass(modelID, DataBox2.SelectedIndex, h + 1)
                            Case 13
                                DataInputBox_2(h).SelectedIndex = 15
                            Case 34
                                DataInputBox_2(h).SelectedIndex = 14
                            Case Else
                        End Select
                    End If
            End Select
            ' With MSMotorContReg set, command 87 on models 7 or 8 refills slots 1 and 2 from list
            ' 53 after the kind switch. The visibility set by that switch stays as it was.
            If EditorMain.MSMotorContReg Then
                If StepComd = 87 And (EditorMain.ModelName(EditorMain.DispFixedID - 1) = 7 Or EditorMain.ModelName(EditorMain.DispFixedID - 1) = 8) And h = 1 Then
                    DataInputBox_2(h).Items.Clear()
                    count = 0
                    Do
                        DataInputBox_2(h).Items.Add(EditorMain.DefineClass.ParamComboList(EditorMain.DispFixedID, 53, count))
                        count += 1
                    Loop While EditorMain.DefineClass.ParamComboList(EditorMain.DispFixedID, 53, count) <> ""
                    DataInputBox_2(h).SelectedIndex = 0
                ElseIf StepComd = 87 And (EditorMain.ModelName(EditorMain.DispFixedID - 1) = 7 Or EditorMain.ModelName(EditorMain.DispFixedID - 1) = 8) And h = 2 Then
                    DataInputBox_2(h).Items.Clear()
                    count = 0
                    Do
                        DataInputBox_2(h).Items.Add(EditorMain.DefineClass.ParamComboList(EditorMain.DispFixedID, 53, count))
                        count += 1
                    Loop While EditorMain.DefineClass.ParamComboList(EditorMain.DispFixedID, 53, count) <> ""
                    DataInputBox_2(h).SelectedIndex = 0
                End If
            End If
        Next
        If (StepComd = 20) And EditorMain.ModelName(modelID - 1) = 2 Then 'When overrun flag selection, overrun trigger level is displayed.
            lblOvrunMinus.Visible = True
            lblOvrunMinusHi.Visible = True
            lblOvrunMinusLo.Visible = True
            lblOvrunMinusBit.Visible = True
            lblOvrunPlus.Visible = True
            lblOvrunPlusHi.Visible = True
            lblOvrunPlusLo.Visible = True
            lblOvrunPlusBit.Visible = True
            ckbORMnL0.Visible = True
            ckbORMnL1.Visible = True
            ckbORMnL2.Visible = True
            ckbORMnL3.Visible = True
            ckbORMnH0.Visible = True
            ckbORMnH1.Visible = True
            ckbORMnH2.Visible = True
            ckbORMnH3.Visible = True
            ckbORPlL0.Visible = True
            ckbORPlL1.Visible = True
            ckbORPlL2.Visible = True
            ckbORPlL3.Visible = True
            ckbORPlH0.Visible = True
            ckbORPlH1.Visible = True
            ckbORPlH2.Visible = True
            ckbORPlH3.Visible = True
            ckbORMnL0.Checked = False
            ckbORMnL1.Checked = False
            ckbORMnL2.Checked = False
            ckbORMnL3.Checked = False
            ckbORMnH0.Checked = False
            ckbORMnH1.Checked = False
            ckbORMnH2.Checked = False
            ckbORMnH3.Checked = False
            ckbORPlL0.Checked = False
            ckbORPlL1.Checked = False
            ckbORPlL2.Checked = False
            ckbORPlL3.Checked = False
            ckbORPlH0.Checked = False
            ckbORPlH1.Checked = False
            ckbORPlH2.Checked = False
            ckbORPlH3.Checked = False
            ' Both text boxes are reset to the same all-zero pattern while the sixteen bit
            ' checkboxes are cleared.
            DataInputBox_1(1).Text = "0000 0000"
            DataInputBox_1(2).Text = "0000 0000"
        Else
            lblOvrunMinus.Visible = False
            lblOvrunMinusHi.Visible = False
            lblOvrunMinusLo.Visible = False
            lblOvrunMinusBit.Visible = False
            lblOvrunPlus.Visible = False
            lblOvrunPlusHi.Visible = False
            lblOvrunPlusLo.Visible = False
            lblOvrunPlusBit.Visible = False
            ckbORMnL0.Visible = False
            ckbORMnL1.Visible = False
            ckbORMnL2.Visible = False
            ckbORMnL3.Visible = False
            ckbORMnH0.Visible = False
            ckbORMnH1.Visible = False
            ckbORMnH2.Visible = False
            ckbORMnH3.Visible = False
            ckbORPlL0.Visible = False
            ckbORPlL1.Visible = False
            ckbORPlL2.Visible = False
            ckbORPlL3.Visible = False
            ckbORPlH0.Visible = False
            ckbORPlH1.Visible = False
            ckbORPlH2.Visible = False
            ckbORPlH3.Visible = False
        End If
        ' btnTeaching changes only when the model is connected; otherwise it keeps the visibility
        ' it already had.
        If EditorMain.ConnectedID(modelID - 1) Then
            If StepComd = 100 Or StepComd = 101 Or StepComd = 102 Or StepComd = 104 Then
                btnTeaching.Visible = True
            Else
                btnTeaching.Visible = False
            End If
        End If
        ' Only these commands get the mode drop-down. The label gets a leading line break and the
        ' items come from the matching mode array.
        If StepComd = 93 Or StepComd = 95 Or StepComd = 128 Or _
            (StepComd = 100 And (EditorMain.ModelName(modelID - 1) = 3 Or EditorMain.ModelName(modelID - 1) = 4 Or EditorMain.ModelName(modelID - 1) = 5 Or EditorMain.ModelName(modelID - 1) = 6 Or EditorMain.ModelName(modelID - 1) = 7 Or EditorMain.ModelName(modelID - 1) = 8)) Or _
            (StepComd = 87 And EditorMain.MSMotorContReg And (EditorMain.ModelName(modelID - 1) = 7 Or EditorMain.ModelName(modelID - 1) = 8)) Then
            Dim DispMode As Integer
            Select Case StepComd
                Case 93
                    lblSelMode.Text = vbCrLf & EditorMain.DefineClass.PTGO_MODE_LABEL
                    cbxSelMode.Items.Clear()
                    ' UBound gives the last index, so every element of the mode array is added.
                    For Count = 0 To UBound(EditorMain.DefineClass.PTGO_MODE)
                        cbxSelMode.Items.Add(EditorMain.DefineClass.PTGO_MODE(Count))
                    Next Count
                Case 95
                    lblSelMode.Text = vbCrLf & EditorMain.DefineClass.SCRP_MODE_LABEL
                    cbxSelMode.Items.Clear()
                    For Count = 0 To UBound(EditorMain.DefineClass.SCRP_MODE)
                        cbxSelMode.Items.Add(EditorMain.DefineClass.SCRP_MODE(Count))
                    Next
                Case 128
                    lblSelMode.Text = vbCrLf & EditorMain.DefineClass.SBST_MODE_LABEL
                    cbxSelMode.Items.Clear()
                    For Count = 0 To UBound(EditorMain.DefineClass.SBST_MODE)
                        cbxSelMode.Items.Add(EditorMain.DefineClass.SBST_MODE(Count))
                    Next
                Case 100
                    lblSelMode.Text = vbCrLf & EditorMain.DefineClass.TAMV_MODE_LABEL
                    cbxSelMode.Items.Clear()
                    For Count = 0 To UBound(EditorMain.DefineClass.TAMV_MODE)
                        cbxSelMode.Items.Add(EditorMain.DefineClass.TAMV_MODE(Count))
                    Next
                Case 87
                    lblSelMode.Text = vbCrLf & EditorMain.DefineClass.MCNT_MODE_LABEL
                    cbxSelMode.Items.Clear()
                    For Count = 0 To UBound(EditorMain.DefineClass.MCNT_MODE)
                        cbxSelMode.Items.Add(EditorMain.DefineClass.MCNT_MODE(Count))
                    Next
            End Select
            ' DispInitFlag is 0 while nudDataBox1_ValueChanged runs NewStepDisplay, so the initial
            ' mode is used there; otherwise GetSelMode supplies the current one.
            If DispInitFlag = 0 Then
                DispMode = InitializeSelMode()
            Else
                DispMode = GetSelMode()
            End If
            cbxSelMode.SelectedIndex = DispMode
            AdditionalMode(StepComd)
        ElseIf StepComd = 92 Or StepComd = 94 Or StepComd = 96 Or StepComd = 145 Or StepComd = 37 Or StepComd = 85 Or _
            (StepComd = 100 And (EditorMain.ModelName(EditorMain.DispFixedID - 1) = 7 Or EditorMain.ModelName(EditorMain.DispFixedID - 1) = 8 Or EditorMain.ModelName(EditorMain.DispFixedID - 1) = 3 Or EditorMain.ModelName(EditorMain.DispFixedID - 1) = 4 Or EditorMain.ModelName(EditorMain.DispFixedID - 1) = 5 Or EditorMain.ModelName(EditorMain.DispFixedID - 1) = 6)) Or _
            (StepComd = 87 And EditorMain.MSMotorContReg And (EditorMain.ModelName(EditorMain.DispFixedID - 1) = 7 Or EditorMain.ModelName(EditorMain.DispFixedID - 1) = 8)) Then
            ' Commands 92, 94, 96, 145, 37 and 85 get AdditionalMode but no mode list.
            AdditionalMode(StepComd)
        Else
            ' All remaining commands get the default layout again.
            DataInputBoxLocationInit()
        End If
        ' Clearing the guard lets the next call run; the completed run returns False.
        InProc = False
        Return InProc
    End Function
#End Region

#Region "Numeric check"
    ''' <summary>
    ''' Returns "" when every checked field parses, or else an error text naming the failed fields.
    ''' btnCange_Click stops on any non-empty result. The row is looked up from Com with
    ''' ParamForm_Find.
    ''' </summary>
    Public Function ParameterNumericCheck(ByVal Com As Integer, ByVal DataObj() As TextBox) As String
        Dim subScr As Integer
        Dim s As Integer
        Dim NumericNone As String
        ' Element 0 is the overall result; elements 1 to 5 belong to the kind columns 1 to 5.
        Dim NumericBit(5) As Boolean
        Dim prmNo As Integer
        '---------------------------------------------------------------------------------------
        ' DataBox1 Check
        '---------------------------------------------------------------------------------------
        prmNo = EditorMain.DefineClass.ParamForm_Find(EditorMain.DispFixedID, 0, Com)

        For subScr = 0 To 5
            NumericBit(subScr) = True
        Next
        ' Kind column n pairs with text box n-1, so text boxes 0 to 4 are tested and only when
        ' their kind is 1.
        For subScr = 1 To 5
            If EditorMain.DefineClass(EditorMain.DispFixedID, prmNo, subScr) = 1 Then
                ' TryParse discards the number. It accepts an optional sign and surrounding
                ' spaces, and fails on empty text, "12a" or values outside the Int32 range.
                NumericBit(subScr) = Int32.TryParse(DataObj(subScr - 1).Text, New Integer)
                If NumericBit(subScr) = False Then
                    NumericBit(0) = False
                End If
            End If
        Next

        If NumericBit(0) = False Then
            NumericNone = EditorMain.ERR_MSG_NUMERIC_CHECK_1
            ' The numbers written are the kind columns, 1 to 5, not the zero-based box indexes.
            For subScr = 1 To 5
                If NumericBit(subScr) = False Then
                    NumericNone = NumericNone & subScr.ToString & EditorMain.ERR_MSG_NUMERIC_CHECK_2()
                End If
            Next
            s = NumericNone.Length()
            ' The separator after the final number is cut off by its own length ("、" is one
            ' character, ", " two). Example: if fields 2 and 4 fail, the text is prefix, "2",
            ' separator, "4", separator, then trimmed, then the closing text.
            NumericNone = NumericNone.Substring(0, s - EditorMain.ERR_MSG_NUMERIC_CHECK_2.Length) & EditorMain.ERR_MSG_NUMERIC_CHECK_3
            Return NumericNone
        Else
            Return ""
        End If
    End Function

#End Region

#Region "Get string from BelriNia"
    ''' <summary>
    ''' Pno is one-based, so Pno - 1 is the slot index. Commands 65 to 79 read the info tables, and
    ''' all others read the ordinary parameter tables. A name may hold two variants split by a line
    ''' break, and the code keeps or joins the parts. "A" &amp; vbCrLf &amp; "B" gives "A", and
    ''' vbCrLf &amp; "B" gives "B".
    ''' </summary>
    Public Function GetTtlString(ByVal ID As Integer, ByVal Com As Integer, ByVal Pno As Integer) As String
        If Com >= 65 And Com <= 79 Then
            GetTtlString = EditorMain.DefineClass.GetInfoParamName(ID, _
                EditorMain.DefineClass.GetInfoParamForm_Find(ID, 0, Com), Pno - 1)
        Else
            GetTtlString = EditorMain.DefineClass.ParamName(ID, EditorMain.DefineClass.ParamForm_Find(ID, 0, Com), Pno - 1)
        End If
        Dim _pos As Integer
        ' For command 37 slots 0 and 1, a leading break is removed first, so the next IndexOf
        ' finds the break between the variants.
        If Com = 37 And (Pno - 1 = 0 Or Pno - 1 = 1) Then
            _pos = GetTtlString.IndexOf(vbCrLf)
            If _pos = 0 Then GetTtlString = GetTtlString.Substring(_pos + 2)
            _pos = GetTtlString.IndexOf(vbCrLf)
            ' Models 7 and 8 show both variants; vbCrLf & "X" & vbCrLf & "Y" becomes "X or Y".
            If EditorMain.ModelName(ID - 1) = 7 Or EditorMain.ModelName(ID - 1) = 8 Then
                If _pos > 0 Then GetTtlString = GetTtlString.Substring(0, _pos) & " or " & GetTtlString.Substring(_pos + 2)
            ElseIf EditorMain.ModelName(ID - 1) = 2 Then
                ' Model 2 keeps the first variant unless MotorType is moving coil or moving
                ' magnet, which keep the second.
                If Not MotorType = EditorMain.EnumMotorType.Movingcoil And Not MotorType = EditorMain.EnumMotorType.Movingmagnet Then
                    If _pos > 0 Then GetTtlString = GetTtlString.Substring(0, _pos)
                Else
                    If _pos > 0 Then GetTtlString = GetTtlString.Substring(_pos + 2)
                End If
            End If
        Else
            _pos = GetTtlString.IndexOf(vbCrLf)
            ' Command 118 slot 0 always takes the text before the first break.
            If Com = 118 And Pno - 1 = 0 Then
                GetTtlString = GetTtlString.Substring(0, _pos)
            ElseIf _pos > 0 Then
                GetTtlString = GetTtlString.Substring(0, _pos)
            ElseIf _pos = 0 Then
                GetTtlString = GetTtlString.Substring(_pos + 2)
            End If
        End If
    End Function
    ''' <summary>
    ''' Unit lookup uses the same table choice and break handling as GetTtlString. For command 37
    ''' the special handling applies to slot 0 only, and a final pass blanks the units of chosen
    ''' slots.
    ''' </summary>
    Public Function GetUntString(ByVal ID As Integer, ByVal Com As Integer, ByVal Pno As Integer) As String
        If Com >= 65 And Com <= 79 Then
            GetUntString = EditorMain.DefineClass.GetInfoParamTanni(ID, _
                EditorMain.DefineClass.GetInfoParamForm_Find(ID, 0, Com), Pno - 1)
        Else
            GetUntString = EditorMain.DefineClass.ParamTanni(ID, EditorMain.DefineClass.ParamForm_Find(ID, 0, Com), Pno - 1)
        End If
        Dim _pos As Integer
        If Com = 37 And Pno - 1 = 0 Then
            _pos = GetUntString.IndexOf(vbCrLf)
            If EditorMain.ModelName(ID - 1) = 2 Then
                If Not MotorType = EditorMain.EnumMotorType.Movingcoil And Not MotorType = EditorMain.EnumMotorType.Movingmagnet Then
                    If _pos > 0 Then GetUntString = GetUntString.Substring(0, _pos)
                Else
                    If _pos > 0 Then GetUntString = GetUntString.Substring(_pos + 2)
                End If
            ElseIf EditorMain.ModelName(ID - 1) = 7 Or EditorMain.ModelName(ID - 1) = 8 Then
                If _pos > 0 Then GetUntString = GetUntString.Substring(0, _pos) & " or " & GetUntString.Substring(_pos + 2)
            Else
                If _pos > 0 Then
                    GetUntString = GetUntString.Substring(0, _pos)
                ElseIf _pos = 0 Then
                    GetUntString = GetUntString.Substring(_pos + 2)
                End If
            End If
        Else
            _pos = GetUntString.IndexOf(vbCrLf)
            If _pos > 0 Then
                GetUntString = GetUntString.Substring(0, _pos)
            ElseIf _pos = 0 Then
                GetUntString = GetUntString.Substring(_pos + 2)
            End If
        End If
        ' VB's And binds tighter than Or, so each command is paired only with its own slots in the
        ' test below.
        If Com = 119 And Pno - 1 = 0 Then
            GetUntString = ""
        ElseIf Com = 145 And Pno - 1 = 0 Or _
                Com = 85 And (Pno - 1 = 1 Or Pno - 1 = 2) Or _
                Com = 115 And (Pno - 1 = 0 Or Pno - 1 = 1) Then
            GetUntString = ""
        ElseIf Com = 37 AndAlso (EditorMain.ModelName(ID - 1) = 2 Or EditorMain.ModelName(ID - 1) = 1) Then
            If Not MotorType = EditorMain.EnumMotorType.Movingcoil And Not MotorType = EditorMain.EnumMotorType.Movingmagnet Then
                Select Case Pno - 1
                    Case 1, 2, 3
                        GetUntString = ""
                    Case Else
                        'Do nothing for NORMAL
                End Select
            Else
                Select Case Pno - 1
                    Case 1, 2
                        GetUntString = ""
                    Case Else
                        'Do nothing for NORMAL
                End Select
            End If
        End If
    End Function

#End Region

#Region "Form parameter editing"
    ''' <summary>
    ''' Each character is tried alone: digits are counted, spaces skipped, and any other character
    ''' returns -1 at once. "12 3" gives 3, "   " gives 0 and "1-2" gives -1.
    ''' </summary>
    Public Function isNumericSpace(ByVal nsStr As String) As Integer
        'Function for editing form parameters
        ' Return value = Numerical value(0 or above) Not numeric character(-1)
        Dim IsChar As String
        Dim Str_NS As String
        Dim count As Integer
        Dim RetVal As Integer = 0
        Dim CharCnt As Integer = nsStr.Length
        If CharCnt > 0 Then
            Str_NS = ""
            For count = 0 To CharCnt - 1
                IsChar = nsStr.Substring(count, 1)
                ' A lone "+" or "-" fails TryParse, so a sign alone counts as a non-digit.
                If Int32.TryParse(IsChar, New Integer) Then
                    Str_NS = Str_NS + IsChar
                ElseIf IsChar.Equals(" ") = False Then
                    RetVal = -1
                    Exit For
                End If
            Next
            If RetVal = 0 Then
                RetVal = Str_NS.Length
            End If
        Else
            RetVal = 0
        End If
        Return RetVal
    End Function
#End Region

#Region "I/O Mode setting"
    ''' <summary>
    ''' Starts at -1 and keeps it for any number not mapped below: 4 to 15, above 47, negatives, and
    ''' 16 to 47 on models other than 7 and 8.
    ''' </summary>
    Public Function GetIoMode(ByVal ID As Integer, ByVal IoNo As Integer) As Integer
        GetIoMode = -1
        '#IoNo:Represents channel No
        If IoNo <= 3 Then
            Select Case IoNo
                Case 0
                    GetIoMode = EditorMain.CommonClass.SEED(ID - 1).BSet.IOMd.Ch1
                Case 1
                    GetIoMode = EditorMain.CommonClass.SEED(ID - 1).BSet.IOMd.Ch2
                Case 2
                    GetIoMode = EditorMain.CommonClass.SEED(ID - 1).BSet.IOMd.Ch3
                Case 3
                    GetIoMode = EditorMain.CommonClass.SEED(ID - 1).BSet.IOMd.Ch4
            End Select
        ElseIf IoNo >= 16 And IoNo <= 47 Then
            If EditorMain.ModelName(ID - 1) = 7 Or EditorMain.ModelName(ID - 1) = 8 Then
                If IoNo >= 16 And IoNo <= 23 Then
                    GetIoMode = EditorMain.CommonClass.SEED(ID - 1).BSet.ExIoMd.Bnk1
                ElseIf IoNo >= 24 And IoNo <= 31 Then
                    GetIoMode = EditorMain.CommonClass.SEED(ID - 1).BSet.ExIoMd.Bnk2
                ElseIf IoNo >= 32 And IoNo <= 39 Then
                    GetIoMode = EditorMain.CommonClass.SEED(ID - 1).BSet.ExIoMd.Bnk3
                ElseIf IoNo >= 40 And IoNo <= 47 Then
                    GetIoMode = EditorMain.CommonClass.SEED(ID - 1).BSet.ExIoMd.Bnk4
                End If
            End If
        End If
    End Function
#End Region

#Region "Main form of cancel and delete request events"
    Private Sub Cancel_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes without writing anything or touching the undo buffer.
        Close()
    End Sub

    Private Sub Delete_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim SubScr As Integer
        Dim ScrNo As Integer
        Dim Ans As DialogResult
        Dim ModelID As Integer

        ' The same line is passed as start and end of the cut.
        SubScr = CInt(nudDataBox1.Value)
        ScrNo = SubScr

        Ans = EditorMain.CutLine(SubScr, ScrNo)
        ' Any answer other than OK leaves the dialog open and nothing changed.
        If Ans = Windows.Forms.DialogResult.OK Then
            ModelID = EditorMain.DispFixedID
            ' SubScr is reused for the current script number, so its step-modified flag is reset
            ' and the script buttons are redrawn.
            SubScr = EditorMain.nudScriptNo.Value
            EditorMain.StepModifyFlag(ModelID - 1, SubScr - 1) = 0
            EditorMain.ScriptButton()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' 変更／挿入：入力値を検査・符号化し、アンドゥを進めて nudDataBox1 行へ書く（挿入はその行の手前に空白行を入れてから）
    ''' </summary>
    Private Sub btnCange_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles btnCange.Click, btnInsert.Click
        Dim Line As Integer = CInt(nudDataBox1.Value)
        Dim Com As Integer = EditorMain.DefineClass(EditorMain.DispFixedID, DataBox2.SelectedIndex, 0)
        Dim Start As Integer = 0
        Dim Data As String = ""
        Dim ErrMsg As String

        ' Validation runs before any change, so a bad field leaves the script and undo state
        ' untouched. It uses the original command, before any command 65 substitution.
        ErrMsg = ParameterNumericCheck(Com, DataInputBox_1)
        If ErrMsg <> "" Then
            EditorMain.MessageBx(ErrMsg, EditorMain.TTL_ERR_EDIT, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' 情報取得系は先頭のリストで選んだ項目が実際のコマンドで、パラメータは 2 番目の枠から
        If Com = &H41 Then
            ' The command chosen in slot 0 replaces Com, and Start 1 is passed to
            ' ResistSequenceData with it.
            Com = EditorMain.DefineClass.GetInfoParamForm(EditorMain.DispFixedID, DataInputBox_2(0).SelectedIndex, 0)
            Start = 1
        End If
        EditorMain.CommonClass.ResistSequenceData(EditorMain.DispFixedID, Data, Com, Line, DataInputBox_1, Start)
        ' The undo buffer advances before the write, so the new text lands in the slot UndoDisp
        ' now points to. Line is one-based, so index Line - 1 is used.
        EditorMain.ProgressUndoBuff()
        ' For insert, lines from Line are shifted first, so the write fills the freed line instead
        ' of overwriting the old one.
        If sender Is btnInsert Then EditorMain.ScriptLineShift(Line, 1)
        EditorMain.SPDUndo(EditorMain.UndoDisp, Line - 1) = Data
        EditorMain.ScriptEditRenew()
        Me.Close()
    End Sub

#End Region

    Private Sub nudDataBox1_ValueChanged(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles nudDataBox1.ValueChanged
        ' Changes are ignored while ScrNoFocus is False.
        If ScrNoFocus = False Then
            Exit Sub
        End If

        ' The value is capped at MaxLineNo minus 1 for the model; with MaxLineNo 1000, entering
        ' 1200 becomes 999.
        If Convert.ToInt32(nudDataBox1.Value) > _
            EditorMain.DefineClass.MaxLineNo(EditorMain.DispFixedID - 1) - 1 Then
            nudDataBox1.Value = Convert.ToDecimal( _
                EditorMain.DefineClass.MaxLineNo(EditorMain.DispFixedID - 1) - 1)
        End If
        ' The flag is 0 only during NewStepDisplay, so that refresh starts from the initial mode;
        ' setting it back to 1 makes later refreshes read the current mode.
        DispInitFlag = 0
        NewStepDisplay()
        DispInitFlag = 1
    End Sub

End Class
