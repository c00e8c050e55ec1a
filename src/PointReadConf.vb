''' <summary>
''' Asks for confirmation before points 1 to DefineClass.MaxPoint are read from one or more units
''' into the cells. The caller sets ID, and Load builds the message and the OK button text from it.
''' The dialog only returns OK or Cancel; the reading itself happens in the caller.
''' </summary>
Public Class PointReadConf

    ''' <summary>
    ''' 0 は選択されている全ての ID、それ以外はその ID だけを読み取る（PointWriteConf と同じ）
    ''' </summary>
    Public ID As Integer

    ''' <summary>
    ''' Reports the choice only; nothing is read from any unit here.
    ''' </summary>
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Sub Language()

        ' 読み取り範囲は常に ポイント 1 ～ MaxPoint
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            Me.Text = "ポイント データ 読み取り"
            ' Any nonzero value, negative included, takes the single-ID texts.
            If ID <> 0 Then
                ' vbCrLf puts the overwrite notice on a second line below the range.
                Me.lblMessage.Text = "ID" + ID.ToString + " のSEEDから、ポイント 1 ～ " + EditorMain.DefineClass.MaxPoint.ToString + " を読み取ります。" + vbCrLf + "セルのポイント・データは上書きされます。"
                Me.OK_Button.Text = "ID" + ID.ToString + " 読み取り"
            Else
                Me.lblMessage.Text = "選択されている ID のSEEDから、ポイント 1 ～ " + EditorMain.DefineClass.MaxPoint.ToString + " を読み取ります。" + vbCrLf + "セルのポイント・データは上書きされます。"
                Me.OK_Button.Text = "選択 ID 全て"
            End If
            Me.Cancel_Button.Text = "キャンセル"
        Else
            Me.Text = "Point Data Read"
            If ID <> 0 Then
                Me.lblMessage.Text = "Read Point 1 - " + EditorMain.DefineClass.MaxPoint.ToString + " from SEED of ID" + ID.ToString + "." + vbCrLf + "The Point Data of CELL is overwritten."
                Me.OK_Button.Text = "ID" + ID.ToString + " Read"
            Else
                Me.lblMessage.Text = "Read Point 1 - " + EditorMain.DefineClass.MaxPoint.ToString + " from SEED of Selected ID." + vbCrLf + "The Point Data of CELL is overwritten."
                Me.OK_Button.Text = "All Selected ID"
            End If
            Me.Cancel_Button.Text = "CANCEL"
        End If

    End Sub

    Private Sub PointReadConf_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If EditorMain.Mainte_Mode = 1 Then
            Me.Icon = My.Resources.SEED2ndMaintenance
        End If
        Language()
    End Sub
End Class
