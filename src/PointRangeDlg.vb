''' <summary>
''' Collects a point range and an offset. The caller fills WTitle, OTitle, MinData and MaxData, and
''' Load applies them to the title, the offset label and nudOffset's limits. OK copies start, end
''' and offset into PointDataDlg's shared fields. A reversed range is refused with a message and the
''' dialog stays open.
''' </summary>
Public Class PointRangeDlg

    ' 呼び出し側が設定するタイトルとオフセットの範囲
    Public WTitle As String
    Public OTitle As String
    ''' <summary>
    ''' MinData and MaxData bound nudOffset and appear in its tooltip, so set them before showing
    ''' the form, because Load reads them.
    ''' </summary>
    Public MaxData As Integer
    Public MinData As Integer

    ' 範囲とオフセットは PointDataDlg.PointRangeStart / PointRangeEnd / PointOffset に入る
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        ' Equal start and end pass and give a single point. On refusal no DialogResult is set, so
        ' the form stays up for correction.
        If nudEnd.Value < nudStart.Value Then
            EditorMain.MessageBx(EditorMain.ERR_MSG_POINT_COMP_TWO, WTitle, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        PointDataDlg.PointRangeStart = CInt(nudStart.Value)
        PointDataDlg.PointRangeEnd = CInt(nudEnd.Value)
        PointDataDlg.PointOffset = CInt(nudOffset.Value)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Public Sub Language()
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            Me.lblStart.Text = "開始ポイント"
            Me.lblEnd.Text = "終了ポイント"
            Me.ToolTip1.SetToolTip(Me.nudOffset, String.Format("範囲のポイント位置に加える値 ({0} ～ {1})", MinData, MaxData))
            Me.Cancel_Button.Text = "キャンセル"
        Else
            Me.lblStart.Text = "Start Point"
            Me.lblEnd.Text = "End Point"
            Me.ToolTip1.SetToolTip(Me.nudOffset, String.Format("Value added to the Point Positions of the Range ({0} - {1})", MinData, MaxData))
            Me.Cancel_Button.Text = "CANCEL"
        End If
    End Sub

    Private Sub PointRangeDlg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If EditorMain.Mainte_Mode = 1 Then
            Me.Icon = My.Resources.SEED2ndMaintenance
        End If
        Me.Text = WTitle
        Me.lblOffset.Text = OTitle
        ' Maximum is set before Value because NumericUpDown throws when Value exceeds Maximum.
        ' nudEnd is reset to the last point on each Load, while nudStart keeps whatever value it
        ' had.
        nudStart.Maximum = EditorMain.DefineClass.MaxPoint
        nudEnd.Maximum = EditorMain.DefineClass.MaxPoint
        nudEnd.Value = EditorMain.DefineClass.MaxPoint
        ' Changing the limits also pulls nudOffset's current Value inside them.
        nudOffset.Maximum = MaxData
        nudOffset.Minimum = MinData
        Language()
    End Sub
End Class
