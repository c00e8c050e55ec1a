' Configures the data-entry controls of the Input form for the command code being edited, and
' derives the starting choice for the mode selector from stored step data. AdditionalMode branches
' on the command code, then on one selector's index: the first drop-down DataInputBox_2(0), the
' mode selector cbxSelMode, the third drop-down DataInputBox_2(2), or the motor type and model. It
' then enables, disables, shows, hides or clears value boxes 3 to 7 and their paired labels.
' InitializeSelMode reads the current step's hex command string from EditorMain.SPDUndo and splits
' it into register values using byte widths from DefineClass.SeqByteValue. From those values it
' picks the cbxSelMode index for the headers &H5D, &H5F, &H80, &H64 and &H57, the same codes for
' which AdditionalMode shows cbxSelMode. Both methods share the form's controls and EditorMain
' globals, with DispFixedID as a 1-based index into ModelName.
Partial Public Class Input
    Inherits System.Windows.Forms.Form

    'Data Input Function

#Region "Additional Mode Selection"
    'Additional Mode Select
    Public Sub AdditionalMode(ByVal command As Integer)
        Dim modelName As Integer = EditorMain.ModelName(EditorMain.DispFixedID - 1)
        ' The position and size of the Data31 slot and of the data label are captured first, so
        ' every branch that shows the mode selector can place lblSelMode and cbxSelMode in that
        ' same spot.
        Dim cblCenterX As Integer = Data31Location.X
        Dim cblCenterY As Integer = Data31Location.Y
        Dim cblWidth As Integer = Data31Size.Width
        Dim cblHeight As Integer = Data31Size.Height
        Dim cbllblCenterX As Integer = DataLabelLocation.X
        Dim cbllblCenterY As Integer = DataLabelLocation.Y
        Dim unitlblCenterX As Integer = UnitLabelLocation.X
        Dim unitlblCenterY As Integer = UnitLabelLocation.Y
        ' Commands &H5C and &H5E take their mode from the first drop-down. Indexes 0 and 2 clear
        ' and disable boxes 4 to 6. Index 1 opens boxes 4 and 5, and index 3 opens only box 6.
        If (command = &H5C Or command = &H5E) Then
            ' Branches without the mode selector call DataInputBoxLocationInit, while the selector
            ' branches below call DataInputBoxLocationShift before placing cbxSelMode.
            DataInputBoxLocationInit()
            ' An index outside 0 to 3, such as -1 when nothing is selected, matches no case and
            ' leaves the controls as they were.
            Dim NewMode As Integer = DataInputBox_2(0).SelectedIndex
            Select Case NewMode
                Case &H0
                    'group col
                    DataBox4_1.Text = ""
                    DataBox5_1.Text = ""
                    DataBox6_1.Text = ""
                    DataBox4_1.Enabled = False
                    DataBox5_1.Enabled = False
                    DataBox6_1.Enabled = False
                    DataLabel6.Enabled = False
                    DataLabel7.Enabled = False
                    DataLabel8.Enabled = False

                    DataLabel21.Enabled = False
                    DataLabel22.Enabled = False
                    DataLabel23.Enabled = False
                    Exit Sub
                Case &H1
                    'group col
                    DataBox6_1.Text = ""
                    DataBox4_1.Enabled = True
                    DataBox5_1.Enabled = True
                    DataBox6_1.Enabled = False
                    DataLabel6.Enabled = True
                    DataLabel7.Enabled = True
                    DataLabel8.Enabled = False

                    DataLabel21.Enabled = True
                    DataLabel22.Enabled = True
                    DataLabel23.Enabled = False
                    Exit Sub
                Case &H2
                    'group col
                    DataBox4_1.Text = ""
                    DataBox5_1.Text = ""
                    DataBox6_1.Text = ""
                    DataBox4_1.Enabled = False
                    DataBox5_1.Enabled = False
                    DataBox6_1.Enabled = False
                    DataLabel6.Enabled = False
                    DataLabel7.Enabled = False
                    DataLabel8.Enabled = False

                    DataLabel21.Enabled = False
                    DataLabel22.Enabled = False
                    DataLabel23.Enabled = False
                    Exit Sub
                Case &H3
                    'group col
                    DataBox4_1.Text = ""
                    DataBox5_1.Text = ""
                    DataBox4_1.Enabled = False
                    DataBox5_1.Enabled = False
                    DataBox6_1.Enabled = True
                    DataLabel6.Enabled = False
                    DataLabel7.Enabled = False
                    DataLabel8.Enabled = True

                    DataLabel21.Enabled = False
                    DataLabel22.Enabled = False
                    DataLabel23.Enabled = True

                    Exit Sub
            End Select
        ElseIf command = &H60 Then
            ' Command &H60 uses the same first drop-down but only touches boxes 4 and 5, so box 6
            ' keeps whatever state it already had.
            DataInputBoxLocationInit()
            Dim NewMode As Integer = DataInputBox_2(0).SelectedIndex
            Select Case NewMode
                Case &H0
                    DataBox4_1.Text = ""
                    DataBox5_1.Text = ""
                    DataBox4_1.Enabled = False
                    DataBox5_1.Enabled = False

                    DataLabel6.Enabled = False
                    DataLabel7.Enabled = False

                    DataLabel21.Enabled = False
                    DataLabel22.Enabled = False
                    Exit Sub
                Case &H1
                    ' Enabling does not clear the text, so values entered earlier reappear when
                    ' the user switches back to index 1.
                    DataBox4_1.Enabled = True
                    DataBox5_1.Enabled = True

                    DataLabel6.Enabled = True
                    DataLabel7.Enabled = True

                    DataLabel21.Enabled = True
                    DataLabel22.Enabled = True
                    Exit Sub
                Case &H2
                    'group col
                    DataBox4_1.Text = ""
                    DataBox5_1.Text = ""
                    DataBox4_1.Enabled = False
                    DataBox5_1.Enabled = False

                    DataLabel6.Enabled = False
                    DataLabel7.Enabled = False

                    DataLabel21.Enabled = False
                    DataLabel22.Enabled = False
                    Exit Sub
            End Select
        ElseIf command = &H5D Then
            ' Command &H5D shows the mode selector. Index 0 opens box 4 and the box 3 drop-down,
            ' index 1 opens the box 5 drop-down, and index 2 opens boxes 6 and 7. Boxes that the
            ' chosen mode does not use are set to "0" rather than emptied.
            DataInputBoxLocationShift()
            lblSelMode.Location = New System.Drawing.Point(cbllblCenterX, cbllblCenterY)
            cbxSelMode.Location = New Point(cblCenterX, cblCenterY)
            cbxSelMode.Size = New Size(cblWidth, cblHeight)
            lblSelMode.Visible = True
            cbxSelMode.Visible = True

            Dim SelIndex As Integer = cbxSelMode.SelectedIndex
            Select Case SelIndex
                Case &H0
                    ' The box 5 drop-down is reset to its first entry in the same step that zeroes
                    ' the text box, so neither form of box 5 keeps an old choice.
                    DataBox5_2.SelectedIndex = &H0
                    DataBox5_1.Text = "0"
                    DataBox6_1.Text = "0"
                    DataBox7_1.Text = "0"
                    DataBox3_1.Enabled = False
                    DataBox4_1.Enabled = True
                    DataBox5_1.Enabled = False
                    DataBox6_1.Enabled = False
                    DataBox7_1.Enabled = False
                    DataBox3_2.Enabled = True
                    DataBox4_2.Enabled = False
                    DataBox5_2.Enabled = False
                    DataBox6_2.Enabled = False
                    DataBox7_2.Enabled = False
                    DataLabel5.Enabled = True
                    DataLabel6.Enabled = True
                    DataLabel7.Enabled = False
                    DataLabel8.Enabled = False
                    DataLabel9.Enabled = False
                    DataLabel20.Enabled = True
                    DataLabel21.Enabled = True
                    DataLabel22.Enabled = False
                    DataLabel23.Enabled = False
                    DataLabel24.Enabled = False
                Case &H1
                    ' DataBox5_1 is neither zeroed nor opened here, because the value for box 5 is
                    ' taken from the DataBox5_2 drop-down, which is enabled below.
                    DataBox4_1.Text = "0"
                    DataBox6_1.Text = "0"
                    DataBox7_1.Text = "0"
                    DataBox3_1.Enabled = False
                    DataBox4_1.Enabled = False
                    DataBox5_1.Enabled = False
                    DataBox6_1.Enabled = False
                    DataBox7_1.Enabled = False
                    DataBox3_2.Enabled = True
                    DataBox4_2.Enabled = False
                    DataBox5_2.Enabled = True
                    DataBox6_2.Enabled = False
                    DataBox7_2.Enabled = False
                    DataLabel5.Enabled = True
                    DataLabel6.Enabled = False
                    DataLabel7.Enabled = True
                    DataLabel8.Enabled = False
                    DataLabel9.Enabled = False
                    DataLabel20.Enabled = True
                    DataLabel21.Enabled = False
                    DataLabel22.Enabled = True
                    DataLabel23.Enabled = False
                    DataLabel24.Enabled = False
                Case &H2
                    ' Boxes 6 and 7 keep their text because they are the ones being opened; only
                    ' boxes 4 and 5 are zeroed.
                    DataBox4_1.Text = "0"
                    DataBox5_2.SelectedIndex = &H0
                    DataBox5_1.Text = "0"
                    DataBox3_1.Enabled = False
                    DataBox4_1.Enabled = False
                    DataBox5_1.Enabled = False
                    DataBox6_1.Enabled = True
                    DataBox7_1.Enabled = True
                    DataBox3_2.Enabled = True
                    DataBox4_2.Enabled = False
                    DataBox5_2.Enabled = False
                    DataBox6_2.Enabled = False
                    DataBox7_2.Enabled = False
                    DataLabel5.Enabled = True
                    DataLabel6.Enabled = False
                    DataLabel7.Enabled = False
                    DataLabel8.Enabled = True
                    DataLabel9.Enabled = True
                    DataLabel20.Enabled = True
                    DataLabel21.Enabled = False
                    DataLabel22.Enabled = False
                    DataLabel23.Enabled = True
                    DataLabel24.Enabled = True
            End Select
        ElseIf command = &H5F Then
            ' Command &H5F has two modes. Index 0 opens boxes 3 to 5 in both text and drop-down
            ' form, and index 1 zeroes box 5 and leaves only the box 3 and box 4 drop-downs
            ' editable.
            DataInputBoxLocationShift()
            lblSelMode.Location = New System.Drawing.Point(cbllblCenterX, cbllblCenterY)
            cbxSelMode.Location = New Point(cblCenterX, cblCenterY)
            cbxSelMode.Size = New Size(cblWidth, cblHeight)
            lblSelMode.Visible = True
            cbxSelMode.Visible = True
            Dim SelIndex As Integer = cbxSelMode.SelectedIndex
            Select Case SelIndex
                Case &H0
                    DataBox3_1.Enabled = True
                    DataBox4_1.Enabled = True
                    DataBox5_1.Enabled = True
                    DataBox6_1.Enabled = False
                    DataBox7_1.Enabled = False
                    DataBox3_2.Enabled = True
                    DataBox4_2.Enabled = True
                    DataBox5_2.Enabled = True
                    DataBox6_2.Enabled = False
                    DataBox7_2.Enabled = False
                    DataLabel5.Enabled = True
                    DataLabel6.Enabled = True
                    DataLabel7.Enabled = True
                    DataLabel8.Enabled = False
                    DataLabel9.Enabled = False
                    DataLabel20.Enabled = True
                    DataLabel21.Enabled = True
                    DataLabel22.Enabled = True
                    DataLabel23.Enabled = False
                    DataLabel24.Enabled = False
                Case &H1
                    DataBox5_1.Text = "0"
                    DataBox3_1.Enabled = False
                    DataBox4_1.Enabled = False
                    DataBox5_1.Enabled = False
                    DataBox6_1.Enabled = False
                    DataBox7_1.Enabled = False
                    DataBox3_2.Enabled = True
                    DataBox4_2.Enabled = True
                    DataBox5_2.Enabled = False
                    DataBox6_2.Enabled = False
                    DataBox7_2.Enabled = False
                    DataLabel5.Enabled = True
                    DataLabel6.Enabled = True
                    DataLabel7.Enabled = False
                    DataLabel8.Enabled = False
                    DataLabel9.Enabled = False
                    DataLabel20.Enabled = True
                    DataLabel21.Enabled = True
                    DataLabel22.Enabled = False
                    DataLabel23.Enabled = False
                    DataLabel24.Enabled = False
            End Select
        ElseIf command = &H80 Then
            ' Command &H80 has two modes. Index 0 matches &H5F index 1, and index 1 fills box 4
            ' with the list position of code &HFF and opens only box 5.
            DataInputBoxLocationShift()
            lblSelMode.Location = New System.Drawing.Point(cbllblCenterX, cbllblCenterY)
            cbxSelMode.Location = New Point(cblCenterX, cblCenterY)
            cbxSelMode.Size = New Size(cblWidth, cblHeight)
            lblSelMode.Visible = True
            cbxSelMode.Visible = True
            Dim SelIndex As Integer = cbxSelMode.SelectedIndex
            Select Case SelIndex
                Case 0%
                    DataBox5_1.Text = "0"
                    DataBox3_1.Enabled = False
                    DataBox4_1.Enabled = False
                    DataBox5_1.Enabled = False
                    DataBox6_1.Enabled = False
                    DataBox7_1.Enabled = False
                    DataBox3_2.Enabled = True
                    DataBox4_2.Enabled = True
                    DataBox5_2.Enabled = False
                    DataBox6_2.Enabled = False
                    DataBox7_2.Enabled = False
                    DataLabel5.Enabled = True
                    DataLabel6.Enabled = True
                    DataLabel7.Enabled = False
                    DataLabel8.Enabled = False
                    DataLabel9.Enabled = False
                    DataLabel20.Enabled = True
                    DataLabel21.Enabled = True
                    DataLabel22.Enabled = False
                    DataLabel23.Enabled = False
                    DataLabel24.Enabled = False
                Case 1%
                    ' This looks up where code &HFF sits in the combo list for this element and
                    ' command. A negative result is treated as the model not supporting &HFF.
                    Dim ExcpResult As Integer = EditorMain.DefineClass.GetComboListIndexFromCode(EditorMain.DispFixedID, command, 2, &HFF&)
                    If (ExcpResult < 0) Then
                        'Except Result Compare
                        Dim ExpErrMessage As String
                        ' The warning text combines the element name found for this command with
                        ' the model string. ModelStr is indexed with the model number minus one,
                        ' so model 1 uses entry 0.
                        ExpErrMessage = String.Format(EditorMain.WRN_MSG_PRM2_IDFF_NOT_SUPPORT, EditorMain.DefineClass.ElementName(EditorMain.DispFixedID, EditorMain.DefineClass.ParamForm_Find(EditorMain.DispFixedID, 0%, command)), EditorMain.ModelStr(EditorMain.ModelName(EditorMain.DispFixedID - 1) - 1))
                        ' If the warning dialog is already up modally, it is hidden, its stored
                        ' message is extended and it is shown again. If it is up modeless, the
                        ' text is appended straight into its text box. Otherwise the message
                        ' replaces any older one. ButtonFlag is set to 2 only on the two paths
                        ' that call Show.
                        If (WarningDlg.Visible = True) And (WarningDlg.Modal = True) Then
                            WarningDlg.Visible = False
                            WarningDlg.ErrMessage += ExpErrMessage
                            WarningDlg.ButtonFlag = 2
                            WarningDlg.Show()
                        ElseIf (WarningDlg.Visible = True) And (WarningDlg.Modal = False) Then
                            WarningDlg.tbxErrMsg.Text += ExpErrMessage
                        Else
                            WarningDlg.ErrMessage = ExpErrMessage
                            WarningDlg.ButtonFlag = 2
                            WarningDlg.Show()
                        End If
                        'default data
                        ExcpResult = &H0
                    End If

                    ' The found index, or 0 after a warning, is written to box 4, which is then
                    ' locked so the user cannot change the code chosen by the mode.
                    DataBox4_1.Text = ExcpResult.ToString
                    DataBox3_1.Enabled = False
                    DataBox4_1.Enabled = False
                    DataBox5_1.Enabled = True
                    DataBox6_1.Enabled = False
                    DataBox7_1.Enabled = False
                    DataBox3_2.Enabled = True
                    DataBox4_2.Enabled = False
                    DataBox5_2.Enabled = False
                    DataBox6_2.Enabled = False
                    DataBox7_2.Enabled = False
                    DataLabel5.Enabled = True
                    DataLabel6.Enabled = False
                    DataLabel7.Enabled = True
                    DataLabel8.Enabled = False
                    DataLabel9.Enabled = False
                    DataLabel20.Enabled = True
                    DataLabel21.Enabled = False
                    DataLabel22.Enabled = True
                    DataLabel23.Enabled = False
                    DataLabel24.Enabled = False

            End Select
        ElseIf (command = &H91) Then
            ' Command &H91 checks the header of the step before the current one, at index
            ' nudDataBox1.Value - 2. InitializeSelMode reads the current step at Value - 1.
            Dim ModeNo As Object
            Try
                ' The first two characters are parsed as hex; for example "90" gives &H90 (144).
                ' Any exception from the lookup, the substring or the parse makes ModeNo 0, which
                ' then takes the reduced layout.
                ModeNo = Convert.ToInt32(EditorMain.SPDUndo(EditorMain.UndoDisp, Convert.ToInt32(nudDataBox1.Value - 2)).Substring(0, 2), &H10)
            Catch ex As Exception
                ModeNo = 0
            End Try

            ' If the previous step is not &H90, only box 3 and the box 5 labels stay usable and
            ' boxes 4 to 7 are hidden. After a &H90 step, every box and label is shown and
            ' enabled.
            If (ModeNo <> &H90) Then
                DataBox3_1.Visible = True
                DataBox4_1.Visible = False
                DataBox5_1.Visible = False
                DataBox6_1.Visible = False
                DataBox7_1.Visible = False
                DataBox3_2.Enabled = True
                DataBox4_2.Enabled = False
                DataBox5_2.Enabled = False
                DataBox6_2.Enabled = False
                DataBox7_2.Enabled = False

                DataLabel5.Enabled = True
                DataLabel6.Enabled = False
                DataLabel7.Enabled = True
                DataLabel8.Enabled = False
                DataLabel9.Enabled = False
                DataLabel20.Enabled = True
                DataLabel21.Enabled = False
                DataLabel22.Enabled = True
                DataLabel23.Enabled = False
                DataLabel24.Enabled = False
                ' SendCommandMode records which layout was chosen: 2 for the reduced one and 1 for
                ' the full one.
                SendCommandMode = &H2
            Else
                DataBox3_1.Visible = True
                DataBox4_1.Visible = True
                DataBox5_1.Visible = True
                DataBox6_1.Visible = True
                DataBox7_1.Visible = True
                DataBox3_2.Enabled = True
                DataBox4_2.Enabled = True
                DataBox5_2.Enabled = True
                DataBox6_2.Enabled = True
                DataBox7_2.Enabled = True
                DataLabel5.Enabled = True
                DataLabel6.Enabled = True
                DataLabel7.Enabled = True
                DataLabel8.Enabled = True
                DataLabel9.Enabled = True
                DataLabel20.Enabled = True
                DataLabel21.Enabled = True
                DataLabel22.Enabled = True
                DataLabel23.Enabled = True
                DataLabel24.Enabled = True

                SendCommandMode = &H1
            End If
        ElseIf command = &H25 Then

            ' Command &H25 on model 2 locks boxes 4 and 5, and also box 6 for motor types other
            ' than stepper and DC. Any of these boxes that is blank is filled with 0.
            If (EditorMain.ModelName(EditorMain.DispFixedID - 1) = 2) Then
                DataBox4_1.Enabled = False
                DataLabel6.Enabled = False
                DataLabel21.Enabled = False
                ' Assigning the integer 0 to Text is implicitly converted to the string "0".
                If DataBox4_1.Text = "" Then DataBox4_1.Text = 0
                DataBox5_1.Enabled = False
                DataLabel7.Enabled = False
                DataLabel22.Enabled = False
                If DataBox5_1.Text = "" Then DataBox5_1.Text = 0
                If ((MotorType <> EditorMain.MotorType.Stepmotor) And _
                    (MotorType <> EditorMain.MotorType.DCmotor)) Then
                    DataBox6_1.Enabled = False
                    DataLabel8.Enabled = False
                    DataLabel23.Enabled = False
                    If DataBox6_1.Text = "" Then DataBox6_1.Text = 0
                Else
                    If ((MotorType = EditorMain.MotorType.Stepmotor) Or _
                        (MotorType = EditorMain.MotorType.DCmotor)) Then
                    End If
                End If
            Else
                ' On other models, servo and stepper motors get box 4 open. A DC motor gets it
                ' locked and defaulted to 0, and any other motor type leaves box 4 as it was.
                If (MotorType = EditorMain.MotorType.ServoMotor1) Or _
                   (MotorType = EditorMain.MotorType.ServoMotor2) Or _
                   (MotorType = EditorMain.MotorType.Stepmotor) Then
                    DataBox4_1.Enabled = True
                    DataLabel6.Enabled = True
                    DataLabel21.Enabled = True
                ElseIf (MotorType = EditorMain.MotorType.DCmotor) Then
                    DataBox4_1.Enabled = False
                    DataLabel6.Enabled = False
                    DataLabel21.Enabled = False
                    If DataBox4_1.Text = "" Then DataBox4_1.Text = 0
                End If

            End If
        ElseIf ((command = &H55) And _
                (EditorMain.ModelName(EditorMain.DispFixedID - 1) <> 2)) Then
            ' Command &H55 on models other than 2 uses the third drop-down. Indexes 0 and 1 clear
            ' and lock box 6, and index 2 opens it. On model 2 this command falls through to the
            ' final Else.
            Dim SelInput As Integer = DataInputBox_2(2).SelectedIndex
            Select Case SelInput
                Case &H0
                    DataBox6_1.Text = ""
                    DataBox6_1.Enabled = False
                    DataLabel8.Enabled = False
                    DataLabel23.Enabled = False
                    Exit Sub
                Case &H1
                    DataBox6_1.Text = ""
                    DataBox6_1.Enabled = False
                    DataLabel8.Enabled = False
                    DataLabel23.Enabled = False
                    Exit Sub
                Case &H2
                    DataBox6_1.Enabled = True
                    DataLabel8.Enabled = True
                    DataLabel23.Enabled = True
                    Exit Sub
            End Select

        ElseIf ((command = &H64) And _
               ((EditorMain.ModelName(EditorMain.DispFixedID - 1) = &H3) Or _
                (EditorMain.ModelName(EditorMain.DispFixedID - 1) = &H4) Or _
                (EditorMain.ModelName(EditorMain.DispFixedID - 1) = &H5) Or _
                (EditorMain.ModelName(EditorMain.DispFixedID - 1) = &H6) Or _
                (EditorMain.ModelName(EditorMain.DispFixedID - 1) = &H7) Or _
                (EditorMain.ModelName(EditorMain.DispFixedID - 1) = &H8))) Then

            ' Command &H64 on models 3 to 8 shows the mode selector. Index 0 empties boxes 3 and 4
            ' for manual entry. Index 1 fills them from DefineClass.TIM_REGI and TRG_REGI and
            ' locks every box and label.
            DataInputBoxLocationShift()
            lblSelMode.Location = New System.Drawing.Point(cbllblCenterX, cbllblCenterY)
            cbxSelMode.Location = New Point(cblCenterX, cblCenterY)
            cbxSelMode.Size = New Size(cblWidth, cblHeight)
            lblSelMode.Visible = True
            cbxSelMode.Visible = True
            Select Case cbxSelMode.SelectedIndex

                Case &H0
                    DataBox3_1.Text = ""
                    DataBox4_1.Text = ""
                    DataBox3_1.Enabled = True
                    DataBox4_1.Enabled = True
                    DataBox5_1.Enabled = False
                    DataBox6_1.Enabled = False
                    DataBox7_1.Enabled = False
                    DataBox3_2.Enabled = False
                    DataBox4_2.Enabled = False
                    DataBox5_2.Enabled = False
                    DataBox6_2.Enabled = False
                    DataBox7_2.Enabled = False
                    DataLabel5.Enabled = True
                    DataLabel6.Enabled = True
                    DataLabel7.Enabled = False
                    DataLabel8.Enabled = False
                    DataLabel9.Enabled = False
                    DataLabel20.Enabled = True
                    DataLabel21.Enabled = True
                    DataLabel22.Enabled = False
                    DataLabel23.Enabled = False
                    DataLabel24.Enabled = False
                Case &H1
                    ' In this mode the values come only from DefineClass, and every control is
                    ' disabled so they cannot be edited.
                    DataBox3_1.Text = EditorMain.DefineClass.TIM_REGI()
                    DataBox4_1.Text = EditorMain.DefineClass.TRG_REGI()
                    DataBox3_1.Enabled = False
                    DataBox4_1.Enabled = False
                    DataBox5_1.Enabled = False
                    DataBox6_1.Enabled = False
                    DataBox7_1.Enabled = False
                    DataBox3_2.Enabled = False
                    DataBox4_2.Enabled = False
                    DataBox5_2.Enabled = False
                    DataBox6_2.Enabled = False
                    DataBox7_2.Enabled = False
                    DataLabel5.Enabled = False
                    DataLabel6.Enabled = False
                    DataLabel7.Enabled = False
                    DataLabel8.Enabled = False
                    DataLabel9.Enabled = False
                    DataLabel20.Enabled = False
                    DataLabel21.Enabled = False
                    DataLabel22.Enabled = False
                    DataLabel23.Enabled = False
                    DataLabel24.Enabled = False
            End Select
        ElseIf ((command = &H57) And _
                        (EditorMain.MSMotorContReg = True) And _
                        ((EditorMain.ModelName(EditorMain.DispFixedID - 1) = &H7) Or _
                        (EditorMain.ModelName(EditorMain.DispFixedID - 1) = &H8))) Then
            ' Command &H57 shows the selector only when MSMotorContReg is set and the model is 7
            ' or 8. Index 0 shows the text boxes for 4 and 5, and index 1 hides them and shows
            ' their drop-downs instead. Box 3 stays open in both modes.
            DataInputBoxLocationShift()
            lblSelMode.Location = New System.Drawing.Point(cbllblCenterX, cbllblCenterY)
            cbxSelMode.Location = New Point(cblCenterX, cblCenterY)
            cbxSelMode.Size = New Size(cblWidth, cblHeight)
            lblSelMode.Visible = True
            cbxSelMode.Visible = True
            Select Case cbxSelMode.SelectedIndex

                Case &H0
                    DataBox4_1.Visible = True
                    DataBox5_1.Visible = True
                    DataBox3_1.Enabled = True
                    DataBox4_1.Enabled = True
                    DataBox5_1.Enabled = True
                    DataBox6_1.Enabled = False
                    DataBox7_1.Enabled = False
                    DataBox4_2.Visible = False
                    DataBox5_2.Visible = False
                    DataBox3_2.Enabled = False
                    DataBox4_2.Enabled = False
                    DataBox5_2.Enabled = False
                    DataBox6_2.Enabled = False
                    DataBox7_2.Enabled = False
                    DataLabel5.Enabled = True
                    DataLabel6.Enabled = True
                    DataLabel7.Enabled = True
                    DataLabel8.Enabled = False
                    DataLabel9.Enabled = False
                    DataLabel20.Enabled = True
                    DataLabel21.Enabled = True
                    DataLabel22.Enabled = True
                    DataLabel23.Enabled = False
                    DataLabel24.Enabled = False
                Case &H1
                    DataBox4_1.Visible = False
                    DataBox5_1.Visible = False
                    DataBox3_1.Enabled = True
                    DataBox4_1.Enabled = False
                    DataBox5_1.Enabled = False
                    DataBox6_1.Enabled = False
                    DataBox7_1.Enabled = False
                    DataBox4_2.Visible = True
                    DataBox5_2.Visible = True
                    DataBox3_2.Enabled = False
                    DataBox4_2.Enabled = True
                    DataBox5_2.Enabled = True
                    DataBox6_2.Enabled = False
                    DataBox7_2.Enabled = False
                    DataLabel5.Enabled = True
                    DataLabel6.Enabled = True
                    DataLabel7.Enabled = True
                    DataLabel8.Enabled = False
                    DataLabel9.Enabled = False
                    DataLabel20.Enabled = True
                    DataLabel21.Enabled = True
                    DataLabel22.Enabled = True
                    DataLabel23.Enabled = False
                    DataLabel24.Enabled = False
            End Select
        Else
            ' The fallback covers every other command. It also covers &H55 on model 2, &H64
            ' outside models 3 to 8, and &H57 when its register flag or model check fails. It
            ' reopens boxes 3 to 6 and their labels but leaves box 7 and the drop-downs untouched.
            DataBox3_1.Enabled = True
            DataLabel5.Enabled = True
            DataLabel20.Enabled = True
            DataBox4_1.Enabled = True
            DataLabel6.Enabled = True
            DataLabel21.Enabled = True
            DataBox5_1.Enabled = True
            DataLabel7.Enabled = True
            DataLabel22.Enabled = True
            DataBox6_1.Enabled = True
            DataLabel8.Enabled = True
            DataLabel23.Enabled = True
        End If
    End Sub
#End Region

#Region "Additional Mode Info Initialize"
    ''' <summary>
    ''' Returns the cbxSelMode index implied by the current step's stored command, or -1 when the
    ''' header has no mode selector.
    ''' </summary>
    Public Function InitializeSelMode() As Integer
        Dim DispID As Integer = EditorMain.DispFixedID
        Dim ReadRegister(5) As Integer
        Dim headByte As Integer
        Dim ComboIndex As Integer
        ' ReadRegister is zeroed, so any field that the loop does not read counts as 0 in the
        ' tests below.
        Array.Clear(ReadRegister, &H0, &H6)
        Dim SpeedCount As Integer = EditorMain.InputStepNo + EditorMain.gStepNo
        ' The step is stored as hex text with two characters per byte; the first byte is the
        ' command header.
        Dim SetComValue As String = EditorMain.SPDUndo(EditorMain.UndoDisp, Convert.ToInt32(nudDataBox1.Value - 1))
        ' Unlike the &H91 branch of AdditionalMode, a short or non-hex string is not caught here,
        ' so the exception reaches the caller.
        headByte = Convert.ToInt32(SetComValue.Substring(&H0, &H2), &H10)
        ' CountSpeed is the character offset of the next field and starts at 2, just past the
        ' header.
        Dim CountSpeed As Integer = &H2
        Dim RegigetCnt As Integer = &H0
        For RegigetCnt = &H0 To &H6
            ' SeqByteValue gives the byte width of field RegigetCnt + 1 for this header, and a
            ' width of 0 ends the field list. For example, widths 2 and 3 read characters 2 to 5
            ' and then 6 to 11, and CountSpeed moves from 2 to 6 to 12.
            Dim ComByteCnt As Integer = EditorMain.DefineClass.SeqByteValue(EditorMain.DispFixedID, headByte, RegigetCnt + &H1)
            If (ComByteCnt = &H0) Then
                Exit For
            End If
            Dim SpeedValue As String = SetComValue.Substring(CountSpeed, ComByteCnt * &H2)
            ' Each field is parsed as base-16. With Convert.ToInt32, eight hex digits such as
            ' "FFFFFFFF" wrap to a negative value (-1), and wider fields overflow.
            ReadRegister(RegigetCnt) = Convert.ToInt32(SpeedValue, &H10)
            CountSpeed += ComByteCnt * &H2
        Next RegigetCnt


        ' For &H5D, a nonzero field 1 gives index 0, otherwise a nonzero field 2 gives index 1,
        ' and otherwise fields 3 and 4 both zero give 0 while anything else gives 2. For example,
        ' fields (7, 0, 5, 0, 0) give index 1. Field 0 is never tested.
        If (headByte = &H5D) Then
            If (ReadRegister(&H1) <> &H0) Then
                ComboIndex = &H0
            ElseIf (ReadRegister(&H2) <> &H0) Then
                ComboIndex = &H1
            ElseIf ((ReadRegister(&H3) = &H0) And (ReadRegister(&H4) = &H0)) Then
                ComboIndex = &H0
            Else : ComboIndex = &H2
            End If
        ElseIf (headByte = &H5F) Then
            ' For &H5F, a zero field 2 selects index 1, the mode in which AdditionalMode zeroes
            ' box 5.
            If (ReadRegister(&H2) = &H0) Then ComboIndex = &H1 Else ComboIndex = &H0
        ElseIf (headByte = &H80) Then
            ' For &H80, index 1 is chosen only when field 1 holds exactly &HFF, the same code that
            ' AdditionalMode looks up for its index 1.
            If (ReadRegister(&H1) = &HFF) Then ComboIndex = &H1 Else ComboIndex = &H0
        ElseIf ((headByte = &H64) And _
                ((EditorMain.ModelName(DispID - 1) = &H3) Or _
                (EditorMain.ModelName(DispID - 1) = &H4) Or _
                (EditorMain.ModelName(DispID - 1) = &H5) Or _
                (EditorMain.ModelName(DispID - 1) = &H6) Or _
                (EditorMain.ModelName(DispID - 1) = &H7) Or _
                (EditorMain.ModelName(DispID - 1) = &H8))) Then
            ComboIndex = &H0
            ' Index 1 needs both fields at their all-ones values, for example a 2-byte "FFFF"
            ' (65535) and a 3-byte "FFFFFF" (16777215). Any other pair gives index 0.
            If ((ReadRegister(&H0) = &HFFFF) And (ReadRegister(&H1) = &HFFFFFF)) Then
                ComboIndex = &H1
            Else : ComboIndex = &H0
            End If
        ElseIf ((headByte = &H57) And _
                        ((EditorMain.ModelName(EditorMain.DispFixedID - 1) = &H7) Or _
                        (EditorMain.ModelName(EditorMain.DispFixedID - 1) = &H8))) Then
            ' For &H57 on models 7 and 8, index 0 is always returned, and MSMotorContReg is not
            ' checked here as it is in AdditionalMode.
            ComboIndex = &H0
        Else : ComboIndex = -1
        End If
        Return (ComboIndex)
    End Function
#End Region

End Class
