' Localises and edits the per-ID point panels of a dialog with 14 ID pages, and guards motor
' commands. PointPanelLanguage relabels every control and tooltip from the PD_STR table for the
' current display language. The point-offset menu finds which ID's grid opened the context menu
' and shifts a range of stored positions by an offset, but only if every shifted value stays
' within that ID's CCW/CW limits. CompPointData compares working point data with the original copy
' and highlights changed grid cells. ConfirmMotorOffToOn finds selected, connected IDs whose motor
' is off and, after the user agrees, turns them on.
Partial Public Class PointDataDlg
    Inherits System.Windows.Forms.Form

    Public Sub PointPanelLanguage()
        Dim c, cnt As Integer

        ' Index c is 0-based, so the visible ID number is c + 1, e.g. c = 0 gives tooltips
        ' starting with "ID1".
        For c = 0 To 13
            btnRd(c).Text = PD_STR(0, EditorMain.CommonClass.DisplayLanguge)
            ToolTip1.SetToolTip(btnRd(c), "ID" & (c + 1).ToString & PD_STR(1, EditorMain.CommonClass.DisplayLanguge))
            btnWr(c).Text = PD_STR(2, EditorMain.CommonClass.DisplayLanguge)
            ToolTip1.SetToolTip(btnWr(c), "ID" & (c + 1).ToString & PD_STR(3, EditorMain.CommonClass.DisplayLanguge))

            gbxJOG(c).Text = PD_STR(4, EditorMain.CommonClass.DisplayLanguge)

            lblPosTtl(c).Text = PD_STR(6, EditorMain.CommonClass.DisplayLanguge)

            ToolTip1.SetToolTip(lblNPt(c), PD_STR(7, EditorMain.CommonClass.DisplayLanguge))
            btnPDReset(c).Text = PD_STR(8, EditorMain.CommonClass.DisplayLanguge)
            ToolTip1.SetToolTip(btnPDReset(c), PD_STR(9, EditorMain.CommonClass.DisplayLanguge))
            lblTPosTtl(c).Text = PD_STR(10, EditorMain.CommonClass.DisplayLanguge)
            ToolTip1.SetToolTip(nudTPt(c), PD_STR(11, EditorMain.CommonClass.DisplayLanguge))

            btnPDGo(c).Text = PD_STR(12, EditorMain.CommonClass.DisplayLanguge)
            ToolTip1.SetToolTip(btnPDGo(c), PD_STR(13, EditorMain.CommonClass.DisplayLanguge))

            btnJogP(c).Text = PD_STR(16, EditorMain.CommonClass.DisplayLanguge)
            ToolTip1.SetToolTip(btnJogP(c), PD_STR(17, EditorMain.CommonClass.DisplayLanguge))
            btnJogM(c).Text = PD_STR(14, EditorMain.CommonClass.DisplayLanguge)
            ToolTip1.SetToolTip(btnJogM(c), PD_STR(DGV_DISP_LINES, EditorMain.CommonClass.DisplayLanguge))
            ToolTip1.SetToolTip(nudPDJOGStep(c), PD_STR(19, EditorMain.CommonClass.DisplayLanguge))
            lblPDJOGStepUnit(c).Text = PD_STR(20, EditorMain.CommonClass.DisplayLanguge)
            ToolTip1.SetToolTip(nudPDJOGSpeed1(c), PD_STR(22, EditorMain.CommonClass.DisplayLanguge))
            ToolTip1.SetToolTip(nudPDJOGSpeed2(c), PD_STR(22, EditorMain.CommonClass.DisplayLanguge))
            ToolTip1.SetToolTip(rbtPDSelSpeed1(c), PD_STR(21, EditorMain.CommonClass.DisplayLanguge))
            ToolTip1.SetToolTip(rbtPDSelSpeed2(c), PD_STR(21, EditorMain.CommonClass.DisplayLanguge))
            lblPDJOGSpeedUnit1(c).Text = PD_STR(23, EditorMain.CommonClass.DisplayLanguge)
            lblPDJOGSpeedUnit2(c).Text = PD_STR(23, EditorMain.CommonClass.DisplayLanguge)

            lblPDScript(c).Text = PD_STR(25, EditorMain.CommonClass.DisplayLanguge)
            ' Each ID has eight script buttons, labelled 1 to 8. Each tooltip wraps that number
            ' between PD_STR entries 26 and 27.
            For cnt = 0 To 7
                btnPDScript(c, cnt).Text = (cnt + 1).ToString()
                ToolTip1.SetToolTip(btnPDScript(c, cnt), PD_STR(26, EditorMain.CommonClass.DisplayLanguge) + (cnt + 1).ToString() + PD_STR(27, EditorMain.CommonClass.DisplayLanguge))
            Next

            lblID(c).Text = PD_STR(28, EditorMain.CommonClass.DisplayLanguge) & (c + 1).ToString
            lblMasterSel(c).Text = PD_STR(31, EditorMain.CommonClass.DisplayLanguge)
            ToolTip1.SetToolTip(lblMasterSel(c), PD_STR(32, EditorMain.CommonClass.DisplayLanguge))
            ToolTip1.SetToolTip(cbxMaster(c), PD_STR(32, EditorMain.CommonClass.DisplayLanguge))

            ' Grid columns 0, 1 and 2 take their headers from the even PD_STR entries 34, 36 and
            ' 38.
            dgvPData(c).Columns(0).HeaderText = PD_STR(34, EditorMain.CommonClass.DisplayLanguge)
            dgvPData(c).Columns(1).HeaderText = PD_STR(36, EditorMain.CommonClass.DisplayLanguge)
            dgvPData(c).Columns(2).HeaderText = PD_STR(38, EditorMain.CommonClass.DisplayLanguge)

        Next

    End Sub

    Private Sub ポイントオフセットOToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ポイントオフセットOToolStripMenuItem.Click
        Dim SourceDGV As DataGridView
        Dim CcwLmtData_Now, CwLmtData_Now As Integer
        Dim TestData, i, k As Integer

        Dim dlg As New PointRangeDlg

        dlg.WTitle = EditorMain.TTL_POINT_OFFSET_RANGE
        dlg.OTitle = EditorMain.TTL_POINT_OFFSET

        ' The grid that opened the context menu decides which ID is edited. The loop below matches
        ' it against the 14 grids, and k is the 1-based ID.
        SourceDGV = CType(cmsPDtEdit.SourceControl, DataGridView)

        For k = 1 To 14
            If dgvPData(k - 1).Equals(SourceDGV) Then
                EditorMain.EditID = k

                CcwLmtData_Now = EditorMain.CommonClass.SEED(k - 1).MSet.CcwLmt
                CwLmtData_Now = EditorMain.CommonClass.SEED(k - 1).MSet.CwLmt

                ' Model 2 allows offsets up to ±16777215. All other models allow ±4194303.
                If EditorMain.ModelName(k - 1) = 2 Then
                    dlg.MaxData = 16777215
                    dlg.MinData = -16777215
                Else
                    dlg.MaxData = 4194303
                    dlg.MinData = -4194303
                End If

                ' PointRangeStart, PointRangeEnd and PointOffset are read only after the dialog
                ' returns OK. Point numbers are 1-based, so point i is stored at index i - 1.
                If dlg.ShowDialog() = DialogResult.OK Then
                    Dim CoordinateValidFlag As Integer = 0
                    'Check coordinate over
                    For i = PointRangeStart To PointRangeEnd
                        TestData = EditorMain.PointData(k - 1, i - 1, 0) + PointOffset
                        If TestData < CcwLmtData_Now Then
                            CoordinateValidFlag = -1
                            Exit For
                        End If
                        If TestData > CwLmtData_Now Then
                            CoordinateValidFlag = 1
                            Exit For
                        End If
                    Next
                    'End of check coordinate over

                    If CoordinateValidFlag <> 0 Then
                        EditorMain.MessageBx(EditorMain.WRN_MSG_COORDINATE_OVER, EditorMain.TTL_COORDINATE_OVER, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Else
                        ' This second pass writes the same sums to grid column 1 and to data slot
                        ' 0, which keeps the display and the stored array in step.
                        For i = PointRangeStart To PointRangeEnd
                            TestData = EditorMain.PointData(k - 1, i - 1, 0) + PointOffset
                            dgvPData(k - 1).Item(1, i - 1).Value = TestData
                            EditorMain.PointData(k - 1, i - 1, 0) = TestData
                        Next
                    End If
                End If
                ' The modified flag is cleared and the panel turned white whether the dialog was
                ' accepted, rejected or refused for range.
                EditorMain.PointModifyFlag(k - 1) = 0
                pnlID(k - 1).BackColor = System.Drawing.Color.White

                ' Only one grid can match the source control, so the search stops here.
                Exit For
            End If
        Next
    End Sub

    Public Function CompPointData(ID As Integer) As Boolean
        Dim FinishFlag As Boolean
        Dim n, j As Integer
        FinishFlag = True

        ' The inner loop covers data slots 0 and 1 (j - 2) and shows them in grid columns 1 and 2
        ' (j - 1).
        For n = 1 To EditorMain.DefineClass.MaxPoint
            For j = 2 To 3
                If (EditorMain.PointData(ID - 1, n - 1, j - 2) <> EditorMain.OrgPointData(ID - 1, n - 1, j - 2)) Then
                    ' One difference is enough to make the result False, but the loop still runs
                    ' to the end so that every cell is coloured.
                    FinishFlag = False
                    dgvPData(ID - 1).Item(j - 1, n - 1).Style.BackColor = EditorMain.DefineClass.EditRenewBack
                Else
                    ' Matching cells are set back to white, which clears highlighting left by an
                    ' earlier comparison.
                    dgvPData(ID - 1).Item(j - 1, n - 1).Style.BackColor = Color.White
                End If
            Next
        Next
        CompPointData = FinishFlag
    End Function
    '-----------------------------------------------------------------------------------
    '   機能　 : 始点数または終点数が変化したイベント
    '-----------------------------------------------------------------------------------
    Private Sub nudPtNo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudPtNo.ValueChanged, nudPtNo.Validating, nudEndPtNo.ValueChanged, nudEndPtNo.Validating
        ' Both spin boxes share this handler on change and on validation. If the end point drops
        ' below the start, it is raised to the start. For example, start 10 and end 7 makes end
        ' 10.
        Dim wStart As Integer
        wStart = System.Convert.ToInt32(nudPtNo.Value)
        If System.Convert.ToInt32(nudEndPtNo.Value) < wStart Then
            nudEndPtNo.Value = System.Convert.ToDecimal(wStart)
        End If
    End Sub
    Private Function ConfirmMotorOffToOn() As System.Windows.Forms.DialogResult
        Dim i As Integer
        Dim MotorOffID_n As Integer = 0
        Dim MotorOffID() As Integer
        Dim MotorOffID_list As String
        Dim res As DialogResult

        For i = 1 To 14
            ' An ID is considered only if it is selected and connected, and its model is neither 7
            ' nor 8.
            If SelIDf(i - 1) = 1 AndAlso (EditorMain.ConnectedID(i - 1) = 1 And (EditorMain.ModelName(i - 1) <> 7 And EditorMain.ModelName(i - 1) <> 8)) Then
                ' The motion state is requested for this ID before MTStTbl is read. A value of 0
                ' there is treated as motor off.
                EditorMain.MotionStateDisp(i, 0)
                If EditorMain.MTStTbl(i - 1) = 0 Then
                    MotorOffID_n += 1
                    Array.Resize(MotorOffID, MotorOffID_n)
                    MotorOffID(MotorOffID_n - 1) = i
                    ' Builds a readable list such as "3, 5, 9". The first ID is added without a
                    ' separator.
                    If MotorOffID_n > 1 Then
                        MotorOffID_list = MotorOffID_list + ", " + i.ToString
                    Else
                        MotorOffID_list = MotorOffID_list & (i).ToString
                    End If
                End If
            End If
        Next i
        If MotorOffID_n > 0 Then
            ' The user sees the off IDs and chooses OK or Cancel. On Cancel, no motor is switched.
            res = EditorMain.MessageBx(String.Format(EditorMain.CNF_MSG_MOTOR_OFF_TO_ON, MotorOffID_list) & vbNewLine & vbNewLine & EditorMain.CNF_MSG_CONF, EditorMain.TTL_MOTOR, MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            If res = vbOK Then
                For i = 0 To MotorOffID.Length - 1
                    MotorOffID_n = MotorOffID(i)
                    ' The state is checked again before switching, and MotorOffID_n is reused here
                    ' to hold the ID number.
                    If EditorMain.MTStTbl(MotorOffID_n - 1) = 0 Then
                        EditorMain.MotorOnOff(MotorOffID_n, 1)
                    End If
                Next
            End If
        Else
            ' If no selected motor is off, nothing is asked and OK is returned, so the caller can
            ' go on as if the user had agreed.
            res = DialogResult.OK
        End If

        Return res
    End Function
End Class
