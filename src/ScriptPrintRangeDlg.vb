''' <summary>
''' Dialog that chooses the line range of the displayed script to print and passes it back through
''' EditorMain.Print_StartLine and Print_EndLine. On load it caps both spinners at the displayed
''' script's MaxLineNo entry minus one. It puts the editor's selection in ascending order and
''' preselects the range option only when that selection spans more than one line. The two
''' ValueChanged handlers keep start at or below end, and OK copies the clamped values out before
''' closing.
''' </summary>
Public Class ScriptPrintRangeDlg

    ''' <summary>
    ''' Selection bounds in ascending order, set at load; a selection from 12 up to 5 gives
    ''' start_line 5 and end_line 12.
    ''' </summary>
    Public start_line As Integer
    Public end_line As Integer
    Public Sub Language()

        ' A DisplayLanguge of 0 selects the Japanese captions; any other value selects English.
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            Me.Text = "印刷範囲設定"
            Me.btnOK.Text = "OK"
            Me.btnCancel.Text = "キャンセル"
            Me.lblRange.Text = "-"
            Me.rbtRange.Text = "印刷範囲"
            Me.rbtAll.Text = "全て"
        Else
            Me.Text = "Print Range"
            Me.btnOK.Text = "OK"
            Me.btnCancel.Text = "CANCEL"
            Me.lblRange.Text = "-"
            Me.rbtRange.Text = "Print Range"
            Me.rbtAll.Text = "All"
        End If

    End Sub


    Private Sub ScriptPrintRangeDlg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'メンテナンスモードではメンテナンス用のアイコンを表示
        If (EditorMain.Mainte_Mode = 1) Then
            Me.Icon = My.Resources.SEED2ndMaintenance
        End If

        ' With a MaxLineNo entry of 100, both spinners stop at 99.
        nudStart.Maximum = EditorMain.DefineClass.MaxLineNo(EditorMain.DispFixedID - 1) - 1
        nudEnd.Maximum = EditorMain.DefineClass.MaxLineNo(EditorMain.DispFixedID - 1) - 1

        If EditorMain.Sel_StartLine <= EditorMain.Sel_EndLine Then
            start_line = EditorMain.Sel_StartLine
            end_line = EditorMain.Sel_EndLine
        Else
            start_line = EditorMain.Sel_EndLine
            end_line = EditorMain.Sel_StartLine
        End If

        ' A one-line selection, where start equals end, leaves the option buttons and spinners as
        ' they were.
        If start_line < end_line Then
            rbtRange.Checked = True
            ' The start is lowered first so that neither ValueChanged handler clamps against the
            ' range of an earlier opening.
            nudStart.Value = nudStart.Minimum
            nudEnd.Value = end_line
            nudStart.Value = start_line
        End If

        Language()

    End Sub


    Private Sub rbtAll_CheckedChanged(sender As Object, e As EventArgs) Handles rbtAll.CheckedChanged
        ' Start drops before end rises, so start stays at or below end and neither ValueChanged
        ' handler clamps.
        nudStart.Value = nudStart.Minimum
        nudEnd.Value = nudEnd.Maximum
        nudStart.Enabled = False
        nudEnd.Enabled = False
    End Sub


    Private Sub rbtRange_CheckedChanged(sender As Object, e As EventArgs) Handles rbtRange.CheckedChanged
        nudStart.Enabled = True
        nudEnd.Enabled = True
    End Sub


    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Mono では打ち込んだ文字がまだ Value に入っていないことがある：表示中の文字を範囲内で Value に入れる
        nudStart.Value = Math.Min(nudStart.Maximum, Math.Max(nudStart.Minimum, Val(nudStart.Text)))
        nudEnd.Value = Math.Min(nudEnd.Maximum, Math.Max(nudEnd.Minimum, Val(nudEnd.Text)))
        EditorMain.Print_StartLine = CInt(nudStart.Value)
        EditorMain.Print_EndLine = CInt(nudEnd.Value)
        Me.Close()
    End Sub

    Private Sub nudStart_ValueChanged(sender As Object, e As EventArgs) Handles nudStart.ValueChanged
        Dim st As Integer
        Dim ed As Integer

        st = CInt(nudStart.Value)
        ed = CInt(nudEnd.Value)
        ' With end at 10 and start set to 15, start is pulled back to 10; the nested ValueChanged
        ' then sees equal values and stops.
        If st > ed Then
            st = ed
            nudStart.Value = st
        End If
    End Sub

    Private Sub nudEnd_ValueChanged(sender As Object, e As EventArgs) Handles nudEnd.ValueChanged
        Dim st As Integer
        Dim ed As Integer
        st = CInt(nudStart.Value)
        ed = CInt(nudEnd.Value)
        ' Lowering end below start pushes end back up to start, e.g. start 8 and end 3 gives end
        ' 8.
        If st > ed Then
            ed = st
            nudEnd.Value = ed
        End If
    End Sub

End Class
