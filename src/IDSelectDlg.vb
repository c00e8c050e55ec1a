''' <summary>
''' Lets the user pick one ID from cbxID and passes it on through the shared PointDataDlg.SelectedID
''' field. Load also uses that field to preselect the combo, so the last choice carries over to the
''' next opening. The caller should read the field only after DialogResult OK.
''' </summary>
Public Class IDSelectDlg

    ' 選択した ID は PointDataDlg.SelectedID に入る（タイトルは呼び出し側が設定）

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        ' SelectedIndex counts from 0 and IDs start at 1, so index 0 stores ID 1.
        PointDataDlg.SelectedID = cbxID.SelectedIndex + 1
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Public Sub Language()
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            Me.lblID.Text = "ID"
            Me.ToolTip1.SetToolTip(Me.cbxID, "対象の ID を選択します。")
            Me.Cancel_Button.Text = "キャンセル"
        Else
            Me.lblID.Text = "ID"
            Me.ToolTip1.SetToolTip(Me.cbxID, "Select the target ID.")
            Me.Cancel_Button.Text = "CANCEL"
        End If
    End Sub

    Private Sub IDSelectDlg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If EditorMain.Mainte_Mode = 1 Then
            Me.Icon = My.Resources.SEED2ndMaintenance
        End If
        ' 前回選択した ID（未選択なら ID1）から始める
        If PointDataDlg.SelectedID >= 1 Then
            ' The combo must hold at least SelectedID entries, because a larger index makes the
            ' ComboBox throw.
            cbxID.SelectedIndex = PointDataDlg.SelectedID - 1
        Else
            cbxID.SelectedIndex = 0
        End If
        Language()
    End Sub
End Class
