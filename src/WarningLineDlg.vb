''' <summary>
''' Asks the user to confirm a warning before an action runs. OK and Cancel set DialogResult and
''' close the form, so a caller that shows it modally can read which was chosen. Load swaps the icon
''' when EditorMain.Mainte_Mode is 1 and then sets captions and tooltips through Language. Closing
''' stores the form's location in the shared EditorMain.DlgPos.
''' </summary>
Public Class WarningLineDlg
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub WarningLineDlg_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' This runs on every close path, OK, Cancel or the title bar, so WarningLines later opens
        ' where this dialog was last left.
        EditorMain.DlgPos = Me.Location

    End Sub
    Public Sub Language()
        ' Only 0 selects Japanese; any other value falls through to English.
        If EditorMain.CommonClass.DisplayLanguge = 0 Then '00(日本語)
            Me.Text = "警告"
            ToolTip1.SetToolTip(Panel1, "警告内容を表示します。")
            Me.OK_Button.Text = "OK"
            ToolTip1.SetToolTip(OK_Button, "警告を確認した上で実行します。")
            Me.Cancel_Button.Text = "キャンセル"
            ToolTip1.SetToolTip(Cancel_Button, "実行をせずにキャンセルします。")
        Else 'その他は英語
            Me.Text = "Warning"
            ToolTip1.SetToolTip(Panel1, "Indicate Warning Contents.")
            Me.OK_Button.Text = "OK"
            ToolTip1.SetToolTip(OK_Button, "Execute after Confirm Warning Contents.")
            Me.Cancel_Button.Text = "CANCEL"
            ToolTip1.SetToolTip(Cancel_Button, "Cancl without Execution.")
        End If
    End Sub

    Private Sub WarningLineDlg_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        If EditorMain.Mainte_Mode = 1 Then
            Me.Icon = My.Resources.SEED2ndMaintenance
        End If

        Language()
    End Sub
End Class
