''' <summary>
''' Shows the verify errors gathered in EditorMain, one vLDt entry per line, followed by the error
''' total. The caller sets ID before the form loads. A nonzero ID is appended to the title after
''' Language has set it.
''' </summary>
Public Class VerifyResultDlg
    ''' <summary>
    ''' Set by the caller before the dialog is shown; 0 leaves the title without an ID suffix.
    ''' </summary>
    Public ID As Integer

    '+------------------------------------------------------------------------------------------+
    '| Name   : Language                                                                        |
    '|                                                                                          |
    '| Note   : Language setting label    　　　　　　　　　　　　　　　　                       |
    '+------------------------------------------------------------------------------------------+
    Public Sub Language()

        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            Me.Text = "ベリファイ・エラー"
            btnOK.Text = "OK"
        Else
            Me.Text = "Verify Error"
            btnOK.Text = "OK"
        End If
    End Sub

    '+------------------------------------------------------------------------------------------+
    '| Name   : VerifyResultDlg_Load                                                            |
    '|                                                                                          |
    '| Note   : ベリファイ結果ダイヤログLoadプロシージャ                                        |
    '+------------------------------------------------------------------------------------------+
    Private Sub VerifyResultDlg_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If EditorMain.Mainte_Mode = 1 Then
            Me.Icon = My.Resources.SEED2ndMaintenance
        End If

        tbxResult.Text = ""

        Dim i As Integer
        If EditorMain.WVerifyErCount > 0 Then

            ' Shows entries 0 through WVerifyErCount - 1 of vLDt in order. The count line after
            ' the loop is added even when the count is zero.
            For i = 0 To EditorMain.WVerifyErCount - 1
                tbxResult.Text &= EditorMain.vLDt(i) + vbCrLf
            Next
        End If

        tbxResult.Text &= EditorMain.CNF_MSG_VERIFY_ERR_COUNT() + EditorMain.WVerifyErCount.ToString + vbCrLf + vbCrLf  'エラー数

        ' Sets the title and button text for the display language.
        Language()

        ' This must follow Language, which overwrites Me.Text; otherwise the ID suffix would be
        ' lost.
        If ID <> 0 Then

            Me.Text = Me.Text + "  ID" + ID.ToString
        End If
    End Sub

    '+------------------------------------------------------------------------------------------+
    '| Name   : btnOK_Click                                                                     |
    '|                                                                                          |
    '| Note   : ベリファイ結果ダイヤログOKボタンクリックイベント                                |
    '+------------------------------------------------------------------------------------------+
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        ' Closes the dialog without changing EditorMain's verify data.
        Me.Close()
    End Sub
End Class
