''' <summary>
''' A dialog shows the EditorMain.ExistID flags for 14 IDs as check boxes and writes them back only
''' when OK is pressed. Load copies flags into the boxes, OK stores each box as 0 or 1 and closes
''' with OK, and Cancel closes with Cancel after confirmation.
''' </summary>
Public Class ConnectDebugDlg
    ''' <summary>
    ''' Holds 14 boxes (indexes 0 to 13); Load fills it, so the OK handler relies on Load having run
    ''' first.
    ''' </summary>
    Private ckbID(13) As CheckBox
    Private Sub ConnectDebugDlg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ckbID(0) = ckbID1
        ckbID(1) = ckbID2
        ckbID(2) = ckbID3
        ckbID(3) = ckbID4
        ckbID(4) = ckbID5
        ckbID(5) = ckbID6
        ckbID(6) = ckbID7
        ckbID(7) = ckbID8
        ckbID(8) = ckbID9
        ckbID(9) = ckbID10
        ckbID(10) = ckbID11
        ckbID(11) = ckbID12
        ckbID(12) = ckbID13
        ckbID(13) = ckbID14
        For i As Integer = 1 To 14
            ' Any nonzero flag shows as checked.
            If EditorMain.ExistID(i - 1) = 0 Then
                ckbID(i - 1).Checked = False
            Else
                ckbID(i - 1).Checked = True
            End If
        Next
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        For i As Integer = 1 To 14
            If ckbID(i - 1).Checked = False Then
                ' Flags are written back as 0 or 1, so an earlier value such as 5 becomes 1.
                EditorMain.ExistID(i - 1) = 0
            Else
                EditorMain.ExistID(i - 1) = 1
            End If
        Next
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Click(sender As Object, e As EventArgs) Handles Cancel.Click
        ' Answering No keeps the dialog open, with the flags untouched.
        If EditorMain.MessageBx("Settings will be canceled." & vbCrLf & vbCrLf &
               "Are you sure (Y/N) ?", "Confirm Cancel", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        End If
    End Sub
End Class
