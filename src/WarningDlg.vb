''' <summary>
''' 警告表示。ButtonFlag 1 = OK のみ、2 = モードレス表示(OK で閉じる)、3 = OK/キャンセル(押されたボタンは DialogResult)
''' </summary>
Public Class WarningDlg
    ''' <summary>
    ''' ErrMessage and ButtonFlag are read each time the form becomes visible, not at Load, so a
    ''' reused instance can be given new values between showings.
    ''' </summary>
    Public ErrMessage As String
    Public ButtonFlag As Integer
    Public Mode As Integer

    Public Sub Language()
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            Me.Text = "警告"
            Me.lblWarnTitle.Text = "警告内容"
            Me.Cancel_Button.Text = "キャンセル"
            ToolTip1.SetToolTip(tbxErrMsg, "警告内容を表示します。")
        Else
            Me.Text = "Warning"
            Me.lblWarnTitle.Text = "Warning Contents"
            Me.Cancel_Button.Text = "CANCEL"
            ToolTip1.SetToolTip(tbxErrMsg, "Indicate Warning Contents.")
        End If
    End Sub

    Private Sub WarningDlg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If EditorMain.Mainte_Mode = 1 Then
            Me.Icon = My.Resources.SEED2ndMaintenance
        End If
        Language()
    End Sub

    ' 表示のたびに警告内容とボタンを設定し直す
    Private Sub WarningDlg_VisibleChanged(sender As Object, e As EventArgs) Handles MyBase.VisibleChanged
        ' VisibleChanged also fires on hiding, and only the change to visible refreshes the text
        ' and buttons.
        If Me.Visible Then
            tbxErrMsg.Text = ErrMessage
            ' Only flag 3 shows Cancel; any other value shows OK alone.
            Cancel_Button.Visible = (ButtonFlag = 3)
            ' Focusing OK lets Enter or Space press it straight away.
            Me.ActiveControl = OK_Button
        End If
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Me.DialogResult = DialogResult.OK
        ' Close is needed when the form is shown modeless, because setting DialogResult alone does
        ' not close it then.
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
