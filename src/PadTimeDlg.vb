''' <summary>
''' Asks for one time to give every point of EditorMain.EditID. Load copies the shared
''' EditorMain.PaddingTime into nudTime and OK writes the entry back there, so the last value is
''' offered again next time. Cancel leaves PaddingTime unchanged.
''' </summary>
Public Class PadTimeDlg

    ' 入力した時間は EditorMain.PaddingTime に入り、呼び出し側が EditID の全ポイントに入れる

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        ' CInt rounds a Decimal to the nearest integer, with halves going to the even one, so 2.5
        ' becomes 2.
        EditorMain.PaddingTime = CInt(nudTime.Value)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Public Sub Language()
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            Me.Text = "時間一括入力"
            Me.lblTime.Text = "ID" & EditorMain.EditID.ToString & " の全ポイントの時間"
            Me.ToolTip1.SetToolTip(Me.nudTime, "全てのポイントに入れる時間を入力します。")
            Me.Cancel_Button.Text = "キャンセル"
        Else
            Me.Text = "Time Padding"
            Me.lblTime.Text = "Time of All Points of ID" & EditorMain.EditID.ToString
            Me.ToolTip1.SetToolTip(Me.nudTime, "Input the Time for All Points.")
            Me.Cancel_Button.Text = "CANCEL"
        End If
    End Sub

    Private Sub PadTimeDlg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If EditorMain.Mainte_Mode = 1 Then
            Me.Icon = My.Resources.SEED2ndMaintenance
        End If
        ' PaddingTime must lie within nudTime's Minimum and Maximum, since NumericUpDown throws on
        ' an out-of-range Value.
        nudTime.Value = EditorMain.PaddingTime
        ' Language runs after the value is set, and it puts the EditID current at that moment into
        ' lblTime.
        Language()
    End Sub
End Class
