''' <summary>
''' Lets the user pick one folder path from FileBatDlg.tmpIDPath, taking the title and message from
''' FileBatDlg as well. OK stores the chosen list index in SelectedFolderNo, and both buttons record
''' the outcome in ky before closing.
''' </summary>
Public Class SelFolder
    Public SelectedFolderNo As Integer
    Public ky As DialogResult
    Public Sub Language()
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            btnCancel.Text = "キャンセル"
            btnOK.Text = "OK"
        Else
            btnCancel.Text = "CANCEL"
            btnOK.Text = "OK"
        End If

    End Sub
    Private Sub SelFolder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If EditorMain.Mainte_Mode = 1 Then
            Me.Icon = My.Resources.SEED2ndMaintenance
        End If
        Me.PictureBox1.Image = My.Resources.Asterisk
        Me.Text = FileBatDlg.SelFileTitle
        Me.lblMessage.Text = FileBatDlg.SelFileMessage
        cbxFolderList.Items.Clear()
        Dim n As Integer
        For n = 0 To FileBatDlg.IDPathCount - 1
            cbxFolderList.Items.Add(FileBatDlg.tmpIDPath(n))
        Next
        ' Needs at least one entry; with an IDPathCount of 0 this assignment throws.
        cbxFolderList.SelectedIndex = 0
        Call Language()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ky = DialogResult.OK
        ' The index follows tmpIDPath order, so choosing the third entry gives 2.
        SelectedFolderNo = cbxFolderList.SelectedIndex
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' SelectedFolderNo is left unchanged here.
        ky = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
