' Loads one step of a script into this edit form and reads back the mode the user chose.
' Input_Load sets things up in a fixed order: it records the starting layout, maps the overrun
' checkboxes into two bit arrays, runs ProgramView to build the row control arrays and the action
' list, sets the step number, redraws and applies the display language. ProgramAnalysis decodes a
' step's hex string. The first two characters give the command code, and each later field fills
' one row's text box, combo box or bit checkboxes. GetSelMode reads the chosen action and the
' entered values and returns a selection-word constant, or -1 when the action has no select mode.
Option Strict On
Option Explicit On
Imports System.Windows.Forms

Partial Public Class Input
    Inherits System.Windows.Forms.Form


    'OverRun

    Public Function GetSelMode() As Integer     '[2014/08/29] 追加
        'Select Word Original Change
        Dim ReturnValue As Integer
        Dim i As Integer
        Dim com_sw As Integer
        Dim Para As Integer
        Dim SPDstr As String
        Dim Highc As Integer
        Dim Lowc As Integer
        Dim SPDHighInt As Integer
        Dim spd_high As Integer

        ' The action picked in DataBox2 is turned into a command code through
        ' GetInfoParamForm_Find for the current screen, and each branch below handles one code
        ' value.
        i = DataBox2.SelectedIndex
        com_sw = EditorMain.DefineClass.GetInfoParamForm_Find(EditorMain.DispFixedID, i, 0)  '使用画面の項目（1ワード目の上位一桁）
        ' For code 93 the stored undo string of the step in nudDataBox1 is read; the control is
        ' 1-based, so 1 is subtracted. Lowc is the hex byte at characters 6-7 of that string, so
        ' "00" there gives 0.
        If com_sw = 93 Then    '補間指令の場合 
            SPDstr = EditorMain.SPDUndo(EditorMain.UndoDisp, CType(Me.nudDataBox1.Value - 1, Integer))
            Highc = Convert.ToInt32(SPDstr.Substring(0, 2), 16)
            Lowc = Convert.ToInt32(SPDstr.Substring(6, 2), 16)
            SPDHighInt = Convert.ToInt32(EditorMain.SPDUndo(EditorMain.UndoDisp, CType(Me.nudDataBox1.Value - 1, Integer)).Substring(0, 2), 16)

            ' An empty box counts as 0, so CInt never sees an empty string.
            If Me.DataInputBox_1(1).Text = "" Then
                Para = 0
            Else
                Para = CInt(Me.DataInputBox_1(1).Text)   ' M-CODE DATA 30PARA
            End If

            ' Checks run in order. A nonzero value in row 1 gives M code. Otherwise a nonzero Lowc
            ' gives PP code. Otherwise rows 3 and 4 decide: both zero gives MT, anything else
            ' gives TR. Example: row 1 empty, Lowc 0, row 3 "0", row 4 "5" gives TR.
            If Para <> 0 Then
                '30PARAがM-CODE
                ReturnValue = EditorMain.cSelectWord.SELECT_M_CODE
            Else
                If Lowc <> 0 Then
                    ReturnValue = EditorMain.cSelectWord.SELECT_PP_CODE
                Else
                    If Me.DataInputBox_1(3).Text = "" Then
                        Para = 0
                    Else
                        Para = CInt(Me.DataInputBox_1(3).Text)   ' HI-19 DATA 30PARA 
                    End If

                    If Me.DataInputBox_1(4).Text = "" Then
                        spd_high = 0                        ' HI-19 DATA 28PARA
                    Else
                        spd_high = CInt(Me.DataInputBox_1(4).Text)
                    End If

                    If Para = 0 And spd_high = 0 Then
                        ReturnValue = EditorMain.cSelectWord.SELECT_MT_CODE
                    Else
                        ReturnValue = EditorMain.cSelectWord.SELECT_TR_CODE
                    End If
                End If
            End If
        ElseIf com_sw = 95 Then    'M-CODE 
            ' Code 95 reads row 2 instead of row 1. Nonzero gives M code and zero or empty gives
            ' PP code.
            If Me.DataInputBox_1(2).Text = "" Then
                Para = 0
            Else
                Para = CInt(Me.DataInputBox_1(2).Text)   ' M-CODE DATA 30PARA
            End If
            If Para <> 0 Then
                '30PARAがM-CODE
                ReturnValue = EditorMain.cSelectWord.SELECT_M_CODE
            Else
                ReturnValue = EditorMain.cSelectWord.SELECT_PP_CODE
            End If
        ElseIf com_sw = 128 Then    'T-Control Circle
            If Me.DataInputBox_1(2).Text = "" Then
                Para = 0
            Else
                Para = CInt(Me.DataInputBox_1(2).Text)   ' TimerControl
            End If
            ' The row 2 value is compared in decimal after CInt, so typing 31 (&H1F) selects
            ' PGCIRQ and any other number selects M code.
            If Para = &H1F Then
                ReturnValue = EditorMain.cSelectWord.SELECT_PGCIRQ
            Else
                ReturnValue = EditorMain.cSelectWord.SELECT_M_CODE
            End If
        ElseIf com_sw = 100 Then
            ' M code is the default. IOCIRQ is chosen only when rows 0 and 1 exactly match
            ' TIM_REGI and TRG_REGI. These are the same strings ProgramAnalysis writes for the
            ' all-F step with code &H64.
            ReturnValue = EditorMain.cSelectWord.SELECT_M_CODE
            If Me.DataInputBox_1(0).Text <> "" Or Me.DataInputBox_1(1).Text <> "" Then                    'Select change
                If Me.DataInputBox_1(0).Text.Equals(EditorMain.DefineClass.TIM_REGI) And Me.DataInputBox_1(1).Text.Equals(EditorMain.DefineClass.TRG_REGI) Then
                    ReturnValue = EditorMain.cSelectWord.SELECT_IOCIRQ
                Else
                    ReturnValue = EditorMain.cSelectWord.SELECT_M_CODE
                End If
            End If
        ElseIf com_sw = 87 Then
            'Next Position
            If ((EditorMain.ModelName(EditorMain.DispFixedID - 1) = 7) Or (EditorMain.ModelName(EditorMain.DispFixedID - 1) = 8)) Then
                ' For code 87, models 7 and 8 return the cbxSelMode index, with no selection (-1)
                ' mapped to 0. Other models get -1.
                If Me.cbxSelMode.SelectedIndex = -1 Then
                    ReturnValue = 0
                Else
                    ReturnValue = Me.cbxSelMode.SelectedIndex
                End If
            Else
                ReturnValue = -1
            End If
        Else
            ' Any code not tested above returns -1.
            ReturnValue = -1
        End If

        Return ReturnValue
    End Function                                        '[2014/08/29]追加

    ''' <summary>
    ''' Builds four parallel six-entry arrays in which index j is the same screen row in each array.
    ''' This must run before any code that indexes DataInputBox_1, DataInputBox_2 or the label
    ''' arrays. It also refills the action list for the current DispFixedID.
    ''' </summary>
    Public Sub ProgramView()

        Dim j As Integer

        '表示部初期化
        'Array

        DataInputBox_1 = New TextBox() {DataBox3_1, DataBox4_1, DataBox5_1, DataBox6_1, DataBox7_1, DataBox8_1}
        DataInputBox_2 = New ComboBox() {DataBox3_2, DataBox4_2, DataBox5_2, DataBox6_2, DataBox7_2, DataBox8_2}
        DataInputLabel = New Label() {DataLabel5, DataLabel6, DataLabel7, DataLabel8, DataLabel9, DataLabel10}
        DatainputLabel2 = New Label() {DataLabel20, DataLabel21, DataLabel22, DataLabel23, DataLabel24, DataLabel25}
        '選択コンボボックス
        Me.DataBox2.Items.Clear()
        ' One item is added per element name. MaxDropDownItems is set to the same count so the
        ' whole list opens without scrolling.
        For j = 0 To EditorMain.DefineClass.ElementName_Length(EditorMain.DispFixedID) - 1
            Me.DataBox2.Items.Add(EditorMain.DefineClass.ElementName(EditorMain.DispFixedID, j))
        Next
        Me.DataBox2.MaxDropDownItems = EditorMain.DefineClass.ElementName_Length(EditorMain.DispFixedID)
        '使行部初期化
        'Array
        For j = 0 To Me.DataInputBox_2.Length - 1
            ' Every row text box is limited to 8 characters, and every row combo box is wired to
            ' the shared change and key handlers.
            Me.DataInputBox_1(j).MaxLength = 8
            AddHandler Me.DataInputBox_2(j).SelectedIndexChanged, AddressOf Me.InputComboBox_SelectedIndexChange
            AddHandler Me.DataInputBox_2(j).KeyDown, AddressOf Me.InputComboBox_KeyDown
        Next

    End Sub
    ''' <summary>
    ''' Applies the 8-character limit again to whichever row text box gets focus. The box is found
    ''' by comparing sender with each entry of the array.
    ''' </summary>
    Private Sub DataTextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataBox3_1.Enter, DataBox4_1.Enter, DataBox5_1.Enter, DataBox6_1.Enter, DataBox7_1.Enter, DataBox8_1.Enter
        Dim i As Integer
        For i = 0 To Me.DataInputBox_1.Length - 1
            If sender.Equals(Me.DataInputBox_1(i)) Then
                Me.DataInputBox_1(i).MaxLength = 8
            End If
        Next
    End Sub

    ''' <summary>
    ''' Fills the form from one step string orgData. The first two hex characters are the command
    ''' code, and the rest is split into up to six parameters, one per row.
    ''' </summary>
    Private Sub ProgramAnalysis(ByVal StepNo As Integer, ByVal orgData As String, ByVal Port As Integer)
        Dim i, k, ParaNum As Integer
        Dim orgDataPT As String
        Dim CurrentData As String
        Dim PickUpData As String
        Dim CodeErr As Integer
        Dim BitData As Integer
        Dim repCom As Integer
        Dim spd_high As Integer

        Dim dispFixNo As Integer

        dispFixNo = EditorMain.DispFixedID

        orgDataPT = ""
        ' The first two characters are read as a hex byte. For example, "57..." gives &H57, which
        ' is decimal 87.
        CodeErr = CInt(Val("&H" & Mid(orgData(0) & orgData(1), 1)))
        ' For codes &H41-&H4F, row 0's combo shows the command itself. Their parameters are
        ' therefore written one row lower, at i + 1.
        If CodeErr >= &H41 And CodeErr <= &H4F Then    'ORG
            Me.DataInputBox_2(0).SelectedIndex = EditorMain.DefineClass.GetInfoParamForm_Find(EditorMain.DispFixedID, 0, CodeErr)
        End If

        'JET-AL,CHでの例外処理--Start--
        If CodeErr = &H64 And ((EditorMain.ModelName(dispFixNo - 1) = 3 _
                                             Or EditorMain.ModelName(dispFixNo - 1) = 4 _
                                             Or EditorMain.ModelName(dispFixNo - 1) = 5 _
                                             Or EditorMain.ModelName(dispFixNo - 1) = 6 _
                                             Or EditorMain.ModelName(dispFixNo - 1) = 7 _
                                             Or EditorMain.ModelName(dispFixNo - 1) = 8) _
                                             And orgData.Equals("64FFFFFFFFFF")) Then ''<YM000930>

            ' For this exact all-F string on models 3-8, no field is decoded. The two register
            ' names go into rows 0 and 1 and the method returns.
            Me.DataInputBox_1(0).Text = EditorMain.DefineClass.TIM_REGI
            Me.DataInputBox_1(1).Text = EditorMain.DefineClass.TRG_REGI
            Return
        End If
        'JET-ALでの例外処理--END--

        'データ分析
        For i = 0 To 5
            ' PickUpSequenceData gives the parameter number for index i from the text after the
            ' code. The raw field is read from orgDataPT after the call. A negative number ends
            ' decoding, so fewer than six rows may be filled.
            ParaNum = EditorMain.CommonClass.PickUpSequenceData(EditorMain.DispFixedID, CodeErr, i, Mid(orgData, 3), orgDataPT)
            PickUpData = orgDataPT
            If ParaNum < 0 Then
                Exit For
            Else
                Try
                    '最初のテキストコンボ設定
                    EditorMain.InputOn = True
                    ' InputOn is raised only around ProgramAnalysisItem, which turns the raw field
                    ' into the display value CurrentData.
                    CurrentData = EditorMain.ProgramAnalysisItem(EditorMain.DispFixedID, StepNo, CodeErr, i, ParaNum, orgData, orgDataPT)
                    EditorMain.InputOn = False
                    If CodeErr >= &H41 And CodeErr <= &H4F Then    'ORG
                        If ParaNum = 0 Then
                            ' A parameter number of 0 means the value is shown only as text. Other
                            ' parameter numbers also select the combo item whose index is
                            ' CurrentData.
                            Me.DataInputBox_1(i + 1).Text = CurrentData
                        ElseIf (CodeErr = &H4A And i = 1 And ((EditorMain.ModelName(EditorMain.DispFixedID - 1) = 7 _
                                                 Or EditorMain.ModelName(EditorMain.DispFixedID - 1) = 8 _
                                                 Or EditorMain.ModelName(EditorMain.DispFixedID - 1) = 3 _
                                                 Or EditorMain.ModelName(EditorMain.DispFixedID - 1) = 4 _
                                                 Or EditorMain.ModelName(EditorMain.DispFixedID - 1) = 5 _
                                                 Or EditorMain.ModelName(EditorMain.DispFixedID - 1) = 6)) _
                                                And CurrentData = "") Then
                            ' When no display value comes back for code &H4A, parameter 1, on
                            ' models 3-8, numeric mode is switched on and the hex field is shown
                            ' in decimal. For example, "01F4" becomes "500".
                            Me.ckbNumeric.Checked = True
                            Me.DataInputBox_1(i + 1).Text = Convert.ToInt32(orgDataPT, 16).ToString
                        Else
                            Me.DataInputBox_2(i + 1).SelectedIndex = Convert.ToInt32(CurrentData)
                            Me.ckbNumeric.Checked = False
                            Me.DataInputBox_1(i + 1).Text = CurrentData
                        End If
                    ElseIf CodeErr = &H14 And (i >= 1 And i <= 2) And (EditorMain.ModelName(dispFixNo - 1) = 2) Then
                        ''<CHANGE>存在しない信号入力の処理--START 2018.2.13--''
                        BitData = Convert.ToInt32(orgData.Substring(CInt(((i + 1) * 2)), 2), 16)
                        ' The mask starts at 1 and doubles each pass: 1, 2, 4 … 128. For example,
                        ' a byte of &H05 checks boxes 0 and 2 and clears the other six.
                        repCom = 1
                        For k = 0 To 7
                            If (BitData And repCom) = 0 Then
                                If i = 1 Then
                                    ckbORMnBit(k).Checked = False
                                ElseIf i = 2 Then
                                    ckbORPlBit(k).Checked = False
                                End If
                            Else
                                If i = 1 Then
                                    ckbORMnBit(k).Checked = True
                                ElseIf i = 2 Then
                                    ckbORPlBit(k).Checked = True
                                End If
                            End If
                            repCom = repCom << 1
                        Next
                        ''<CHANGE>存在しない信号入力の処理--END--"
                    ElseIf CodeErr = &H5D And (i = 2) Then
                        ' For code &H5D the combo index is one less than the value, so "1" selects
                        ' the first item. Unlike ORG codes, row i is used here.
                        Me.DataInputBox_2(i).SelectedIndex = Convert.ToInt32(CurrentData) - 1
                        Me.DataInputBox_1(i).Text = CurrentData
                    ElseIf CodeErr = &H55 And (i = 1) And ((EditorMain.ModelName(EditorMain.DispFixedID - 1) = 7 _
                                                            Or EditorMain.ModelName(EditorMain.DispFixedID - 1) = 8 _
                                                            Or EditorMain.ModelName(EditorMain.DispFixedID - 1) = 3 _
                                                            Or EditorMain.ModelName(EditorMain.DispFixedID - 1) = 4 _
                                                            Or EditorMain.ModelName(EditorMain.DispFixedID - 1) = 5 _
                                                            Or EditorMain.ModelName(EditorMain.DispFixedID - 1) = 6)) Then
                        ' An empty display value switches to numeric entry and shows PickUpData's
                        ' hex in decimal. Otherwise the usual text or combo rule applies.
                        If CurrentData = "" Then
                            Me.ckbNumeric.Checked = True
                            Me.DataInputBox_1(i).Text = Convert.ToInt32(PickUpData, 16).ToString
                        Else
                            Me.ckbNumeric.Checked = False
                            '------------------------------------------------------------
                            'ｍｖｃｃ-select mode change
                            'Select Word Original Change START '[2014/08/29]追加
                            If ParaNum = 0 Then
                                Me.DataInputBox_1(i).Text = CurrentData
                            Else
                                Me.DataInputBox_2(i).SelectedIndex = Convert.ToInt32(CurrentData)
                                Me.DataInputBox_1(i).Text = CurrentData
                            End If            'Select Word Original Change END   '[2014/08/29]追加
                        End If
                    ElseIf (EditorMain.ModelName(dispFixNo - 1) = 7 Or EditorMain.ModelName(dispFixNo - 1) = 8) Then
                        '選択Word追加 START '[2014/08/29]追加
                        If CodeErr = &H57 And i = 1 Then
                            'Next Positionの30PARA
                            spd_high = Convert.ToInt32(CurrentData)

                            ' For code &H57 on models 7 and 8, parameter 1 is split into its top 4
                            ' bits and its low 12 bits. If the top bits are nonzero and
                            ' MSMotorContReg is set, SelMode becomes 1 and the combo index is the
                            ' low 12 bits minus 10. For example, &H100C gives index 2. Otherwise
                            ' SelMode becomes 0, the combo is cleared and the low 12 bits are
                            ' shown as text, so &H0064 shows "100".
                            If (spd_high And &HF000) <> 0 And EditorMain.MSMotorContReg = True Then

                                'punch press
                                SelMode = 1
                                Me.DataInputBox_2(i).SelectedIndex = (spd_high And &HFFF) - 10
                                Me.DataInputBox_1(i).Text = ((spd_high And &HFFF) - 10).ToString

                            Else

                                'Next or Next + (Stop or Set Origin)
                                SelMode = 0
                                Me.DataInputBox_2(i).SelectedIndex = -1
                                Me.DataInputBox_1(i).Text = (spd_high And &HFFF).ToString

                            End If
                        ElseIf CodeErr = &H57 And i = 2 Then
                            'Next Positionの31PARA
                            spd_high = Convert.ToInt32(CurrentData)

                            ' This depends on SelMode set while decoding parameter 1 earlier in
                            ' the same loop. If parameter 1 stopped the loop, the value left from
                            ' an earlier call is used.
                            If SelMode = 1 Then

                                'pinch press

                                Me.DataInputBox_2(i).SelectedIndex = (spd_high And &HFFF) - 10
                                Me.DataInputBox_1(i).Text = ((spd_high And &HFFF) - 10).ToString


                            Else

                                'Next or Next + (Stop or Set Origin)
                                Me.DataInputBox_2(i).SelectedIndex = -1
                                Me.DataInputBox_1(i).Text = (spd_high And &HFFF).ToString

                            End If

                        Else
                            '選択Word追加 END

                            If ParaNum = 0 Then
                                ' This is the general rule for models 7 and 8: parameter number 0
                                ' fills text only, and any other number fills both the combo index
                                ' and the text.
                                Me.DataInputBox_1(i).Text = CurrentData
                            Else
                                Me.DataInputBox_2(i).SelectedIndex = Convert.ToInt32(CurrentData)
                                Me.DataInputBox_1(i).Text = CurrentData
                            End If   '[2014/08/29]追加
                        End If
                    Else
                        '選択Word追加 START '[2014/08/29]追加
                        If ParaNum = 0 Then
                            ' This is the same text or combo rule for every other model and code.
                            Me.DataInputBox_1(i).Text = CurrentData
                        Else
                            Me.DataInputBox_2(i).SelectedIndex = Convert.ToInt32(CurrentData)
                            Me.DataInputBox_1(i).Text = CurrentData
                        End If   '選択Word追加 END '[2014/08/29]追加
                    End If
                Catch ex As Exception
                    ' An error in one parameter is shown in a message box, and the loop goes on
                    ' with the next index.
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Next
    End Sub
    Public Sub Language()
        ' Display language 0 selects Japanese, and any other value selects English. The same
        ' controls are relabelled in both branches.
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            '日本語
            Me.Text = "スクリプト編集"
            ckbNumeric.Text = "数値入力"
            lblOvrunPlus.Text = "プラス方向"
            lblOvrunPlusHi.Text = "Hi."
            lblOvrunPlusLo.Text = "Lo."
            lblOvrunPlusBit.Text = "Bit  3    2    1    0"
            lblOvrunMinusBit.Text = "Bit  3    2    1    0"
            lblOvrunMinusLo.Text = "Lo."
            lblOvrunMinus.Text = "マイナス方向"
            lblOvrunMinusHi.Text = "Hi."

            ' The teaching button keeps the same caption in both languages.
            btnTeaching.Text = "POS　SET"
            btnDelete.Text = "削除"
            btnInsert.Text = "挿入"
            btnCancel.Text = "取り消し"
            btnCange.Text = "変更"

            Me.DataLabel4.Text = "動作種別"
            Me.DataLabel3.Text = "ステップ"

        Else
            '英語
            Me.Text = "Edit Script"
            ckbNumeric.Text = "Input Numeric"
            lblOvrunPlus.Text = "Plus Dir."
            lblOvrunPlusHi.Text = "Hi."
            lblOvrunPlusLo.Text = "Lo."
            lblOvrunPlusBit.Text = "Bit  3    2    1    0"
            lblOvrunMinusBit.Text = "Bit  3    2    1    0"
            lblOvrunMinusLo.Text = "Lo."
            lblOvrunMinus.Text = "Minus Dir."
            lblOvrunMinusHi.Text = "Hi."

            btnTeaching.Text = "POS　SET"
            btnDelete.Text = "Delete"
            btnInsert.Text = "Insert"
            btnCancel.Text = "Cancel"
            btnCange.Text = "Renew"

            Me.DataLabel4.Text = "Action"
            Me.DataLabel3.Text = "Step"
        End If
    End Sub
    Private Sub Input_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The first data box and labels have their starting position and size recorded before
        ' anything is laid out. DispInitFlag stays 0 until loading ends.
        Data31Location = New System.Drawing.Point(Me.DataBox3_1.Location.X, Me.DataBox3_1.Location.Y)
        Data31Size = New System.Drawing.Size(Me.DataBox3_1.Width, Me.DataBox3_1.Height)
        DataLabelLocation = New System.Drawing.Point(Me.DataLabel5.Location.X, Me.DataLabel5.Location.Y)
        UnitLabelLocation = New System.Drawing.Point(Me.DataLabel20.Location.X, Me.DataLabel20.Location.Y)
        DispInitFlag = 0
        tbxDisBackColor = Me.BackColor
        '6JF000213
        '機種別変更によるエラーを解消
        MotorType = EditorMain.CommonClass.SEED(EditorMain.DispFixedID - 1).FSet.MtrCtrlType.Mode              '[2014/08/29]追加

        ' Maintenance mode 1 uses a separate window icon.
        If EditorMain.Mainte_Mode = 1 Then
            Me.Icon = My.Resources.SEED2ndMaintenance
        End If

        ' The step selector's upper limit comes from the line count of the current screen. The
        ' step value set later must fit within it.
        nudDataBox1.Maximum = EditorMain.DefineClass.MaxLineNo(EditorMain.DispFixedID - 1)

        '2014/01/23オーバーラン設定(画面座標）-START-
        Dim idx As Integer

        'ORボタン設定
        ckbORMnL0.Visible = False
        ' All eight minus-direction overrun checkboxes are hidden at load. ProgramAnalysis only
        ' changes their Checked state.
        ckbORMnL1.Visible = False
        ckbORMnL2.Visible = False
        ckbORMnL3.Visible = False
        ckbORMnH0.Visible = False
        ckbORMnH1.Visible = False
        ckbORMnH2.Visible = False
        ckbORMnH3.Visible = False

        For idx = 0 To 3
            ckbORMnBit(idx) = New CheckBox()
        Next idx

        ' Array positions 0-3 hold L0-L3 and positions 4-7 hold H0-H3. In ProgramAnalysis, the low
        ' nibble of a byte therefore drives the L boxes and the high nibble drives the H boxes.
        ckbORMnBit(0) = ckbORMnL0
        ckbORMnBit(1) = ckbORMnL1
        ckbORMnBit(2) = ckbORMnL2
        ckbORMnBit(3) = ckbORMnL3
        ckbORMnBit(4) = ckbORMnH0
        ckbORMnBit(5) = ckbORMnH1
        ckbORMnBit(6) = ckbORMnH2
        ckbORMnBit(7) = ckbORMnH3

        ckbORPlL0.Visible = False
        ckbORPlL1.Visible = False
        ckbORPlL2.Visible = False
        ckbORPlL3.Visible = False
        ckbORPlH0.Visible = False
        ckbORPlH1.Visible = False
        ckbORPlH2.Visible = False
        ckbORPlH3.Visible = False

        For idx = 0 To 3
            ckbORPlBit(idx) = New CheckBox()
        Next idx

        ' The plus direction uses the same layout, so bit k matches index k in both arrays.
        ckbORPlBit(0) = ckbORPlL0
        ckbORPlBit(1) = ckbORPlL1
        ckbORPlBit(2) = ckbORPlL2
        ckbORPlBit(3) = ckbORPlL3
        ckbORPlBit(4) = ckbORPlH0
        ckbORPlBit(5) = ckbORPlH1
        ckbORPlBit(6) = ckbORPlH2
        ckbORPlBit(7) = ckbORPlH3
        '2014/01/23オーバーラン設定(画面座標）-END-

        '描画
        Call ProgramView()
        ' ProgramView runs first so the row arrays exist. The step number is then the sum of
        ' InputStepNo and gStepNo, and NewStepDisplay draws that step.
        nudDataBox1.Value = EditorMain.InputStepNo + EditorMain.gStepNo
        Call NewStepDisplay()
        ' The form opens 4 pixels right of and 30 pixels below the main editor's top-left corner.
        Dim dispLocation As Point = New System.Drawing.Point(EditorMain.Location.X + 4, EditorMain.Location.Y + 30)
        Me.Location = dispLocation

        Language()

        ' DispInitFlag becomes 1 only after layout, data and language are all in place.
        DispInitFlag = 1
    End Sub

    Private Sub DataBox2_SelectedIndexChanged(ByVal sender As System.Object,
          ByVal e As System.EventArgs) Handles DataBox2.SelectedIndexChanged
        ' Picking another action rebuilds the data area through DataBoxInitialize.
        Call DataBoxInitialize()
    End Sub

End Class
