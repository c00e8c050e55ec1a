''' <summary>
''' Form that sends the typed text with a carriage return through EditorMain's CAN port, reads the
''' reply when the write returns zero, and shows EditorMain's last sent command on load and on
''' Renew.
''' </summary>
Public Class CANSend
    Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.Click
        Dim Ret As Integer

        'Send Command with C/R
        Ret = EditorMain.CANPortWrite(tbxSendData.Text & vbCr)

        ' A zero return from CANPortWrite counts as success, and only then is GetPacketResponse
        ' called.
        If Ret = 0 Then
            EditorMain.GetPacketResponse()
        End If

    End Sub

    Private Sub CANSend_Load(sender As Object, e As EventArgs) Handles Me.Load

        If EditorMain.Mainte_Mode = 1 Then
            Me.Icon = My.Resources.SEED2ndMaintenance
        End If

        tbxLastComSend.Text = EditorMain.LastSendCommand

    End Sub

    Private Sub btnRenew_Click(sender As Object, e As EventArgs) Handles btnRenew.Click
        tbxLastComSend.Text = EditorMain.LastSendCommand
    End Sub

End Class
