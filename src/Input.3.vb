' Reacts to a change in the cbxSelMode combo by storing its index in SelMode, asking
' EditorMain.DefineClass for the class code of the selected DataBox2 row and passing it to
' AdditionalMode. The class code, and for some codes the model in EditorMain.ModelName and the
' MSMotorContReg flag, then picks how the paired DataInputBox_1 and DataInputBox_2 controls are
' reset. The lists are rebuilt from ParamComboList until it returns an empty string. Other
' branches enable, disable, clear or default those controls.
Partial Public Class Input
    Inherits System.Windows.Forms.Form

    Private Sub cbxSelMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxSelMode.SelectedIndexChanged
        SelMode = cbxSelMode.SelectedIndex

        Dim pas, sublen, ns
        Dim FixedID As Integer = EditorMain.DispFixedID
        Dim Sublist As Integer = DataBox2.SelectedIndex
        ' Column 0 of the row gives the code that chooses the branch below; column sublen + 1
        ' later gives the code whose combo list is loaded.
        Dim ModeSigClass As Integer = EditorMain.DefineClass(EditorMain.DispFixedID, Sublist, 0)
        AdditionalMode(ModeSigClass)
        If ModeSigClass = &H5D Then
            Select Case cbxSelMode.SelectedIndex
                Case 0  '差別
                    ''軸で使われるレート
                    sublen = 2 'パラメータ数
                    DataInputBox_2(sublen).Items.Clear()
                    pas = 0
                    ' Do...Loop Until always adds the first entry before testing. For example, if
                    ' indexes 0 to 2 give text and 3 gives "", pas ends at 3, three items are
                    ' added and MaxDropDownItems becomes 3.
                    Do
                        DataInputBox_2(sublen).Items.Add(EditorMain.DefineClass.ParamComboList(EditorMain.DispFixedID, EditorMain.DefineClass(EditorMain.DispFixedID, DataBox2.SelectedIndex, sublen + 1), pas))
                        pas += 1
                    Loop Until EditorMain.DefineClass.ParamComboList(EditorMain.DispFixedID, EditorMain.DefineClass(EditorMain.DispFixedID, DataBox2.SelectedIndex, sublen + 1), pas) = ""
                    DataInputBox_2(sublen).MaxDropDownItems = pas
                    DataInputBox_2(sublen).SelectedIndex = 0
                    DataInputBox_1(sublen).Text = "0"
                Case 1  '絶対
                    ''軸で使われるレート
                    sublen = 2 'パラメータ数
                    ' Starting at index 1 skips entry 0, so list position k holds ParamComboList
                    ' entry k + 1.
                    pas = 1
                    ' The current text is read before the list is rebuilt so the user's value can
                    ' be kept. Non-numeric text makes Convert.ToInt32 throw a FormatException.
                    ns = Convert.ToInt32(DataInputBox_1(sublen).Text)
                    DataInputBox_2(sublen).Items.Clear()
                    Do
                        DataInputBox_2(sublen).Items.Add(EditorMain.DefineClass.ParamComboList(EditorMain.DispFixedID, EditorMain.DefineClass(EditorMain.DispFixedID, DataBox2.SelectedIndex, sublen + 1), pas))
                        pas += 1
                    Loop Until EditorMain.DefineClass.ParamComboList(EditorMain.DispFixedID, EditorMain.DefineClass(EditorMain.DispFixedID, DataBox2.SelectedIndex, sublen + 1), pas) = ""
                    DataInputBox_2(sublen).MaxDropDownItems = pas
                    ' The text box holds a 1-based number and the list is 0-based. For example,
                    ' text "3" gives ns 2, which selects position 2 and writes back "3". Text "0"
                    ' gives -1, which is raised to 0 and written back as "1".
                    ns -= 1
                    If ns < 0 Then
                        ns = 0
                    End If
                    DataInputBox_2(sublen).SelectedIndex = ns
                    DataInputBox_1(sublen).Text = (ns + 1).ToString
                Case 2  '直接指定
                    ''軸で使われるレート
                    sublen = 2 'パラメータ数
                    DataInputBox_2(sublen).Items.Clear()
                    pas = 0
                    Do
                        DataInputBox_2(sublen).Items.Add(EditorMain.DefineClass.ParamComboList(EditorMain.DispFixedID, EditorMain.DefineClass(EditorMain.DispFixedID, DataBox2.SelectedIndex, sublen + 1), pas))
                        pas += 1
                    Loop Until EditorMain.DefineClass.ParamComboList(EditorMain.DispFixedID, EditorMain.DefineClass(EditorMain.DispFixedID, DataBox2.SelectedIndex, sublen + 1), pas) = ""
                    DataInputBox_2(sublen).MaxDropDownItems = pas
                    ' Here the list starts at entry 0 and the selection and text are reset rather
                    ' than kept, the same as in case 0.
                    DataInputBox_2(sublen).SelectedIndex = 0
                    DataInputBox_1(sublen).Text = "0"
            End Select
        ElseIf ModeSigClass = &H80 Then
            sublen = 1
            ' In this branch the list is at position 1, and the value is read once here so it can
            ' be applied after either case.
            ns = Convert.ToInt32(DataInputBox_1(sublen).Text)
            Select Case cbxSelMode.SelectedIndex
                Case 0 '差動パルス
                    DataInputBox_2(sublen).Items.Clear()
                    pas = 0 'コンボリスト取得
                    Do
                        DataInputBox_2(sublen).Items.Add(EditorMain.DefineClass.ParamComboList(EditorMain.DispFixedID, EditorMain.DefineClass(EditorMain.DispFixedID, DataBox2.SelectedIndex, sublen + 1), pas))
                        pas += 1
                    Loop Until EditorMain.DefineClass.ParamComboList(EditorMain.DispFixedID, EditorMain.DefineClass(EditorMain.DispFixedID, DataBox2.SelectedIndex, sublen + 1), pas + 1) = ""
                    DataInputBox_2(sublen).MaxDropDownItems = pas
                Case 1 'セットアップ・方向
                    DataInputBox_2(sublen).Items.Clear()
                    pas = 0 'コンボリスト取得
                    Do
                        DataInputBox_2(sublen).Items.Add(EditorMain.DefineClass.ParamComboList(EditorMain.DispFixedID, EditorMain.DefineClass(EditorMain.DispFixedID, DataBox2.SelectedIndex, sublen + 1), pas))
                        pas += 1
                    Loop Until EditorMain.DefineClass.ParamComboList(EditorMain.DispFixedID, EditorMain.DefineClass(EditorMain.DispFixedID, DataBox2.SelectedIndex, sublen + 1), pas) = ""
                    DataInputBox_2(sublen).MaxDropDownItems = pas
            End Select
            ' A kept value past the last added position falls back to the first item. For example,
            ' with pas 4 and ns 5, position 0 is selected.
            If ns > pas - 1 Then
                ns = 0
            End If
            DataInputBox_2(sublen).SelectedIndex = ns
        ElseIf ModeSigClass = &H64 And (EditorMain.ModelName(FixedID - 1) = 3 Or EditorMain.ModelName(FixedID - 1) = 4 Or EditorMain.ModelName(FixedID - 1) = 5 Or EditorMain.ModelName(FixedID - 1) = 6 Or EditorMain.ModelName(FixedID - 1) = 7 Or EditorMain.ModelName(FixedID - 1) = 8) Then
            Select Case cbxSelMode.SelectedIndex
                Case 0 '下つ
                    DataInputBox_2(0).Enabled = True
                    DataInputBox_2(0).Text = ""
                    DataInputBox_2(1).Enabled = True
                    DataInputBox_2(1).Text = ""
                Case 1
                    ' Mode 1 locks both boxes and fills them with fixed values in place of user
                    ' input.
                    DataInputBox_2(0).Enabled = False
                    DataInputBox_2(0).Text = &HFFFF
                    DataInputBox_2(1).Enabled = False
                    DataInputBox_2(1).Text = &HFFFFFFFF
            End Select
        ElseIf ModeSigClass = &H57 And EditorMain.MSMotorContReg = True And (EditorMain.ModelName(FixedID - 1) = 7 Or EditorMain.ModelName(FixedID - 1) = 8) Then
            Select Case cbxSelMode.SelectedIndex
                Case 0
                    DataInputBox_1(1).Text = ""
                    DataInputBox_1(2).Text = ""
                Case 1
                    ' A SelectedIndex of -1 means nothing is chosen, so the first item becomes the
                    ' default. A selection that already exists is left alone.
                    If DataInputBox_2(1).SelectedIndex < 0 Then
                        DataInputBox_2(1).SelectedIndex = 0
                    End If
                    If DataInputBox_2(2).SelectedIndex < 0 Then
                        DataInputBox_2(2).SelectedIndex = 0
                    End If
            End Select
        End If
    End Sub
End Class
