''' <summary>
''' A warning window closed by its one button. On load it moves to the shared EditorMain.DlgPos that
''' WarningLineDlg saves when it closes, uses the maintenance icon when Mainte_Mode is 1, and sets
''' its texts.
''' </summary>
Public Class WarningLines

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Public Sub Language()
        If EditorMain.CommonClass.DisplayLanguge = 0 Then '00(日本語)
            Me.Text = "警告"
            Me.btnClose.Text = "閉じる"
        Else 'その他は英語
            Me.Text = "Warning"
            Me.btnClose.Text = "Close"
        End If
    End Sub

    Private Sub WarningLines_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        If EditorMain.Mainte_Mode = 1 Then
            Me.Icon = My.Resources.SEED2ndMaintenance
        End If
        Me.Location = EditorMain.DlgPos
        Language()
    End Sub

End Class
