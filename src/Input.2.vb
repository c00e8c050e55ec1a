' Reads a per-model table through BlanchCom, answers lookups on it, and drives a parameter-entry
' dialog whose combo boxes and text boxes depend on the chosen command. BlanchCom picks a table
' reader from EditorMain.ModelName, JpNoIndex scans the table's first column for a command code,
' and JpPrmNo adds SeqByteValue widths until they reach a value from the found row. The selection
' handler reads the definition of the displayed ID (EditorMain.DispFixedID), refills the
' DataInputBox_2 combos, copies their choices into the DataInputBox_1 text boxes and may call
' AdditionalMode. DataInputBoxLocationInit and DataInputBoxLocationShift place the five field
' columns at width offsets 0 to 4 or 1 to 5.
Partial Public Class Input
    Inherits System.Windows.Forms.Form

    '取り込み確認画面
    Public Function BlanchCom(ByVal Id As Integer, ByVal Line As Integer, ByVal Col As Integer) As Integer
        ' Id is one-based, so it is reduced by one to index ModelName; model 2 and models 7 and 8
        ' have their own readers, while 3 to 6 share BlanchCom3 with every unlisted model value.
        Select Case EditorMain.ModelName(Id - 1)
            Case 2
                BlanchCom = BlanchCom2(Line, Col)
            Case 3, 4, 5, 6
                BlanchCom = BlanchCom3(Line, Col)
            Case 7, 8
                BlanchCom = BlanchComMS(Line, Col)
            Case Else
                BlanchCom = BlanchCom3(Line, Col)
        End Select
    End Function

    'JPNo到来？
    Public Function JpNoIndex(ByVal Id As Integer, ByVal com As Integer) As Integer
        Dim i As Integer
        ' -1 stays the result when no row matches, whether all 256 rows were checked or the
        ' column-0 end marker was reached first.
        JpNoIndex = -1
        For i = 0 To 255                             ' Jpno検索
            ' A column-0 value of -1 ends the table, so rows after it are never read; for example,
            ' if row 3 holds -1 and the code sits in row 5, the result is -1.
            If BlanchCom(Id, i, 0) = -1 Then Exit For  'データなし
            If com = BlanchCom(Id, i, 0) Then
                JpNoIndex = i
                Exit For
            End If
        Next
    End Function

    '設置された
    Public Function JpPrmNo(ByVal Id As Integer, ByVal com As Integer, ByVal no As Integer) As Integer
        Dim i As Integer
        Dim xchar As Integer
        Dim index As Integer
        Dim x As Integer

        ' The row holding the command code supplies the threshold, taken from column no of that
        ' row and compared against below.
        index = JpNoIndex(Id, com)
        xchar = com - 0
        x = 0
        ' Widths for positions 1 to 5 are added until the running total reaches the threshold;
        ' with widths 2, 3, 1 and a threshold of 4 the total is 2 after i=1, then 5 after i=2, so
        ' 2 is returned.
        For i = 1 To 5
            x = x + EditorMain.DefineClass.SeqByteValue(EditorMain.DispFixedID, xchar, i)
            If x >= BlanchCom(Id, index, no) Then
                Exit For
            End If
        Next
        ' If the total never reaches the threshold the For loop runs out and i is left at 6.
        JpPrmNo = i
    End Function

    Public Shared ReadOnly Property InputDialog() As Input
        Get
            ' A new dialog is built only when none exists or the previous one was disposed.
            If _InputDialog Is Nothing OrElse _InputDialog.IsDisposed Then
                _InputDialog = New Input()
            Else
                ' While a live dialog exists the getter returns Nothing instead of that dialog, so
                ' callers must check for Nothing and only one caller at a time gets a usable form.
                Return Nothing
            End If
            Return _InputDialog
        End Get
    End Property

    Private Shared _InputDialog As Input

    Private Sub InputComboBox_SelectedIndexChange(ByVal myObject As Object, ByVal e As EventArgs)
        With EditorMain.CommonClass.SEED(EditorMain.DispFixedID - 1)
            Dim fixedId As Integer
            Dim boxIndex As Integer
            ' By default the command row comes from DataBox2 and form is column 0 of that row in
            ' the definition table; the first-combo branch below may replace both.
            Dim index As Integer = DataBox2.SelectedIndex
            Dim form As Integer = EditorMain.DefineClass(EditorMain.DispFixedID, index, 0)
            Dim i As Integer
            Dim senderIndex As Integer
            Dim j As Integer

            ' Finds which DataInputBox_2 raised the event; if none matches, senderIndex ends at
            ' the array length and the first-combo branches below are skipped.
            For senderIndex = 0 To DataInputBox_2.Length - 1
                If DataInputBox_2(senderIndex).Equals(myObject) Then
                    Exit For
                End If
            Next

            ' Only a change in the first combo, while the DataBox2 row has form 65, rebuilds the
            ' other fields; the row and form are then taken from that combo's selection.
            If senderIndex = 0 Then
                If form = 65 Then
                    index = DataInputBox_2(0).SelectedIndex
                    form = EditorMain.DefineClass.GetInfoParamForm(EditorMain.DispFixedID, index, 0)
                    ' The numeric check box appears only for models 3 to 8 when the selected
                    ' parameter's form is 74, placed two box widths right of the unit label
                    ' origin.
                    If (EditorMain.ModelName(EditorMain.DispFixedID - 1) = 7 Or
                        EditorMain.ModelName(EditorMain.DispFixedID - 1) = 8 Or
                        EditorMain.ModelName(EditorMain.DispFixedID - 1) = 3 Or
                        EditorMain.ModelName(EditorMain.DispFixedID - 1) = 4 Or
                        EditorMain.ModelName(EditorMain.DispFixedID - 1) = 5 Or
                        EditorMain.ModelName(EditorMain.DispFixedID - 1) = 6) And form = 74 Then
                        ckbNumeric.Location = New Point(UnitLabelLocation.X + 2 * Data31Size.Width, UnitLabelLocation.Y)
                        ckbNumeric.Visible = True
                    Else
                        ckbNumeric.Visible = False
                    End If

                    ' Rows 0 to 5 get their name and unit labels; combos 1 to 5 are refilled,
                    ' while combo 0, the sender, keeps its items.
                    For i = 0 To 5
                        DataInputLabel(i).Text = EditorMain.DefineClass.GetInfoParamName(EditorMain.DispFixedID, index, i)
                        DatainputLabel2(i).Text = EditorMain.DefineClass.GetInfoParamTanni(EditorMain.DispFixedID, index, i)
                        If i > 0 Then
                            DataInputBox_2(i).Items.Clear()
                            j = 0
                            ' Items are read until ParamComboList returns an empty string; because
                            ' the test follows Add, at least one item, possibly empty, is always
                            ' added, and MaxDropDownItems then equals the count so the whole list
                            ' drops down.
                            Do
                                DataInputBox_2(i).Items.Add(EditorMain.DefineClass.ParamComboList(EditorMain.DispFixedID, EditorMain.DefineClass.GetInfoParamForm(EditorMain.DispFixedID, index, i), j))
                                j = j + 1
                            Loop While EditorMain.DefineClass.ParamComboList(EditorMain.DispFixedID, EditorMain.DefineClass.GetInfoParamForm(EditorMain.DispFixedID, index, i), j) <> ""
                            DataInputBox_2(i).MaxDropDownItems = j
                            ' Only combo 1 gets a default selection: 0 for models 7 and 8 with
                            ' forms 65 to 67, 15 for a list of form 13, 14 for a list of form 34,
                            ' otherwise 0; setting an index past the end of a list raises an
                            ' exception, so those lists need at least 16 and 15 items.
                            If i = 1 Then
                                If (EditorMain.ModelName(EditorMain.DispFixedID - 1) = 7 Or
                                    EditorMain.ModelName(EditorMain.DispFixedID - 1) = 8) And
                                    (form = 65 Or form = 66 Or form = 67) Then
                                    DataInputBox_2(i).SelectedIndex = 0
                                ElseIf EditorMain.DefineClass.GetInfoParamForm(EditorMain.DispFixedID, index, i) = 13 Then
                                    DataInputBox_2(i).SelectedIndex = 15
                                ElseIf EditorMain.DefineClass.GetInfoParamForm(EditorMain.DispFixedID, index, i) = 34 Then
                                    DataInputBox_2(i).SelectedIndex = 14
                                Else
                                    DataInputBox_2(i).SelectedIndex = 0
                                End If
                            End If
                        End If
                    Next

                    ' For forms 71 and 74 the third field becomes a combo with its own list and
                    ' first item chosen, and its text box is cleared; for every other form both
                    ' controls of the third field are hidden.
                    If form = 71 Or form = 74 Then
                        DataInputBox_1(2).Visible = False
                        DataInputBox_2(2).Visible = True
                        DataInputBox_1(2).Text = ""
                        DataInputBox_2(2).Items.Clear()
                        i = 0
                        Do
                            DataInputBox_2(2).Items.Add(EditorMain.DefineClass.ParamComboList(EditorMain.DispFixedID, EditorMain.DefineClass.GetInfoParamForm(EditorMain.DispFixedID, index, 2), i))
                            i = i + 1
                        Loop While EditorMain.DefineClass.ParamComboList(EditorMain.DispFixedID, EditorMain.DefineClass.GetInfoParamForm(EditorMain.DispFixedID, index, 2), i) <> ""
                        DataInputBox_2(2).MaxDropDownItems = i
                        DataInputBox_2(2).SelectedIndex = 0
                    Else
                        DataInputBox_1(2).Visible = False
                        DataInputBox_2(2).Visible = False
                    End If
                End If
                boxIndex = senderIndex
            End If

            fixedId = EditorMain.DispFixedID
            ' The sender is located again and only its own text box is updated, so the other
            ' fields keep their text.
            For boxIndex = 0 To DataInputBox_2.Length - 1
                If DataInputBox_2(boxIndex) Is myObject Then
                    ' In selection mode 1 with form 93 the third box shows a one-based number,
                    ' e.g. item index 4 shows "5".
                    If form = 93 And boxIndex = 2 And cbxSelMode.SelectedIndex = 1 Then
                        DataInputBox_1(boxIndex).Text = (DataInputBox_2(boxIndex).SelectedIndex + 1).ToString()
                    ElseIf Not (form = 85 And boxIndex = 1 And
                                (EditorMain.ModelName(EditorMain.DispFixedID - 1) = 7 Or
                                 EditorMain.ModelName(EditorMain.DispFixedID - 1) = 8 Or
                                 EditorMain.ModelName(EditorMain.DispFixedID - 1) = 3 Or
                                 EditorMain.ModelName(EditorMain.DispFixedID - 1) = 4) And ckbNumeric.Checked Or
                                form = 74 And boxIndex = 1 And
                                (EditorMain.ModelName(EditorMain.DispFixedID - 1) = 7 Or
                                 EditorMain.ModelName(EditorMain.DispFixedID - 1) = 8 Or
                                 EditorMain.ModelName(EditorMain.DispFixedID - 1) = 3 Or
                                 EditorMain.ModelName(EditorMain.DispFixedID - 1) = 4) And ckbNumeric.Checked Or
                                form = 87 And EditorMain.MSMotorContReg And (boxIndex = 1 Or boxIndex = 2) And
                                (EditorMain.ModelName(EditorMain.DispFixedID - 1) = 7 Or
                                 EditorMain.ModelName(EditorMain.DispFixedID - 1) = 8)) Then
                        ' Elsewhere the text box gets the zero-based index, e.g. "4", except when
                        ' the numeric check box is ticked for forms 85 or 74 on box 1 with models
                        ' 3, 4, 7 or 8, or for form 87 with MSMotorContReg on boxes 1 or 2 with
                        ' models 7 and 8; those boxes keep their current text. Since And binds
                        ' tighter than Or, the exclusion is three separate cases.
                        DataInputBox_1(boxIndex).Text = DataInputBox_2(boxIndex).SelectedIndex.ToString()
                    End If
                End If
            Next

            ' The teaching button is hidden whenever the displayed ID has a nonzero ConnectedID;
            ' this handler never shows it again.
            If EditorMain.ConnectedID(fixedId - 1) <> 0 Then
                btnTeaching.Visible = False
            End If

            ' AdditionalMode runs for forms 92, 94, 96 and 145 when the first combo changed, or
            ' for form 85 when the third combo changed on any model except 2.
            If (form = 92 Or form = 94 Or form = 96 Or form = 145) And senderIndex = 0 Or
                form = 85 And senderIndex = 2 And Not (EditorMain.ModelName(EditorMain.DispFixedID - 1) = 2) Then
                AdditionalMode(form)
            End If
        End With
    End Sub

    Public Sub DataInputBoxLocationInit()
        ' Each box, name label and unit label sits one Data31Size width after the previous one,
        ' starting from its own origin.
        Dim boxX As Integer = Data31Location.X
        Dim boxY As Integer = Data31Location.Y
        Dim boxWidth As Integer = Data31Size.Width
        Dim boxHeight As Integer = Data31Size.Height
        Dim labelX As Integer = DataLabelLocation.X
        Dim labelY As Integer = DataLabelLocation.Y
        Dim unitX As Integer = UnitLabelLocation.X
        Dim unitY As Integer = UnitLabelLocation.Y

        ' The text box and the combo of each field share one position, so which one shows depends
        ' on their Visible settings.
        DataBox3_1.Location = New Point(boxX + 0 * boxWidth, boxY)
        DataBox4_1.Location = New Point(boxX + 1 * boxWidth, boxY)
        DataBox5_1.Location = New Point(boxX + 2 * boxWidth, boxY)
        DataBox6_1.Location = New Point(boxX + 3 * boxWidth, boxY)
        DataBox7_1.Location = New Point(boxX + 4 * boxWidth, boxY)
        DataBox3_2.Location = New Point(boxX + 0 * boxWidth, boxY)
        DataBox4_2.Location = New Point(boxX + 1 * boxWidth, boxY)
        DataBox5_2.Location = New Point(boxX + 2 * boxWidth, boxY)
        DataBox6_2.Location = New Point(boxX + 3 * boxWidth, boxY)
        DataBox7_2.Location = New Point(boxX + 4 * boxWidth, boxY)
        DataLabel5.Location = New Point(labelX + 0 * boxWidth, labelY)
        DataLabel6.Location = New Point(labelX + 1 * boxWidth, labelY)
        DataLabel7.Location = New Point(labelX + 2 * boxWidth, labelY)
        DataLabel8.Location = New Point(labelX + 3 * boxWidth, labelY)
        DataLabel9.Location = New Point(labelX + 4 * boxWidth, labelY)
        DataLabel20.Location = New Point(unitX + 0 * boxWidth, unitY)
        DataLabel21.Location = New Point(unitX + 1 * boxWidth, unitY)
        DataLabel22.Location = New Point(unitX + 2 * boxWidth, unitY)
        DataLabel23.Location = New Point(unitX + 3 * boxWidth, unitY)
        DataLabel24.Location = New Point(unitX + 4 * boxWidth, unitY)

        ' Every field is re-enabled here; DataInputBoxLocationShift leaves Enabled as it finds it.
        DataBox3_1.Enabled = True
        DataBox4_1.Enabled = True
        DataBox5_1.Enabled = True
        DataBox6_1.Enabled = True
        DataBox7_1.Enabled = True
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

        ' The layout starting at offset 0 goes with the selection-mode controls hidden.
        lblSelMode.Visible = False
        cbxSelMode.Visible = False
    End Sub

    Public Sub DataInputBoxLocationShift()
        Dim boxX As Integer = Data31Location.X
        Dim boxY As Integer = Data31Location.Y
        Dim boxWidth As Integer = Data31Size.Width
        Dim boxHeight As Integer = Data31Size.Height
        Dim labelX As Integer = DataLabelLocation.X
        Dim labelY As Integer = DataLabelLocation.Y
        Dim unitX As Integer = UnitLabelLocation.X
        Dim unitY As Integer = UnitLabelLocation.Y

        ' Each control moves one box width right of its DataInputBoxLocationInit position, leaving
        ' the first slot at Data31Location empty while the selection-mode controls are shown.
        DataBox3_1.Location = New Point(boxX + 1 * boxWidth, boxY)
        DataBox4_1.Location = New Point(boxX + 2 * boxWidth, boxY)
        DataBox5_1.Location = New Point(boxX + 3 * boxWidth, boxY)
        DataBox6_1.Location = New Point(boxX + 4 * boxWidth, boxY)
        DataBox7_1.Location = New Point(boxX + 5 * boxWidth, boxY)
        DataBox3_2.Location = New Point(boxX + 1 * boxWidth, boxY)
        DataBox4_2.Location = New Point(boxX + 2 * boxWidth, boxY)
        DataBox5_2.Location = New Point(boxX + 3 * boxWidth, boxY)
        DataBox6_2.Location = New Point(boxX + 4 * boxWidth, boxY)
        DataBox7_2.Location = New Point(boxX + 5 * boxWidth, boxY)
        DataLabel5.Location = New Point(labelX + 1 * boxWidth, labelY)
        DataLabel6.Location = New Point(labelX + 2 * boxWidth, labelY)
        DataLabel7.Location = New Point(labelX + 3 * boxWidth, labelY)
        DataLabel8.Location = New Point(labelX + 4 * boxWidth, labelY)
        DataLabel9.Location = New Point(labelX + 5 * boxWidth, labelY)
        DataLabel20.Location = New Point(unitX + 1 * boxWidth, unitY)
        DataLabel21.Location = New Point(unitX + 2 * boxWidth, unitY)
        DataLabel22.Location = New Point(unitX + 3 * boxWidth, unitY)
        DataLabel23.Location = New Point(unitX + 4 * boxWidth, unitY)
        DataLabel24.Location = New Point(unitX + 5 * boxWidth, unitY)

        lblSelMode.Visible = True
        cbxSelMode.Visible = True
    End Sub

End Class
