' Builds the PointGO screen of the point-data dialog at runtime. PointGoPanelDisp first enables or
' disables the fixed controls from EditorMain.CANConnectState and BtnEndFlag. It then creates a
' column of controls for each of fourteen IDs and stores them in arrays held as fields of the
' form: read/write buttons, a JOG group box with target, step and two speed boxes, eight script
' buttons, an ID header with a master check box, and a three-column point grid. Position limits
' for each column come from that ID's model number and motor control mode. Every column is wired
' to the same shared event handlers, OneIDPointDisp then fills in each ID's data, and focus ends
' on the first grid.
Partial Public Class PointDataDlg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' PointGO画面の表示
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub PointGoPanelDisp() 'CANConnect

        ' i is the zero-based ID index (0 to 13) in the two build loops and the one-based ID (1 to
        ' 14) in the final display loop; j indexes the eight script buttons.
        Dim i, j As Integer

        '非接続時のコントロール表示
        If EditorMain.CANConnectState = False Then
            ' While disconnected, the run, point-go, step, position-set and all-stop/reset
            ' controls are disabled. The per-ID columns below are built in both cases.
            lblPCExecute.Enabled = False
            ckbPCExecute.Enabled = False
            lblStart.Enabled = False
            btnEnd.Enabled = False
            nudEndPtNo.Enabled = False
            btnPointGo.Enabled = False
            lblPoint.Enabled = False
            nudPtNo.Enabled = False
            btnNext.Enabled = False
            pnlLabel.Enabled = False
            btnPosSet.Enabled = False
            btnAllReset.Enabled = False
            btnAllStop.Enabled = False

        Else
            '接続時のコントロール表示を有効に
            lblPCExecute.Enabled = True
            ' Once connected, the fixed controls are re-enabled, so calling this method again
            ' after a connection change refreshes their state.
            ckbPCExecute.Enabled = True
            lblStart.Enabled = True
            btnEnd.Enabled = True

            ' btnEnd itself stays enabled whatever BtnEndFlag holds. The flag only chooses its
            ' back colour and whether nudEndPtNo can be edited, so with the flag False the end
            ' point number is locked.
            If BtnEndFlag = False Then

                btnEnd.BackColor = BTN_POINT_END_DISABLE_COLOR
                nudEndPtNo.Enabled = False

            Else
                btnEnd.BackColor = BTN_POINT_END_ENABLE_COLOR
                nudEndPtNo.Enabled = True
            End If

            ' Unlike the disconnected branch, this branch also enables btnAllRead and btnAllWrite.
            btnPointGo.Enabled = True
            lblPoint.Enabled = True
            nudPtNo.Enabled = True
            btnNext.Enabled = True
            pnlLabel.Enabled = True
            btnPosSet.Enabled = True
            btnAllReset.Enabled = True
            btnAllStop.Enabled = True
            btnAllRead.Enabled = True
            btnAllWrite.Enabled = True
        End If

        ' First pass: creates the control objects for all 14 IDs. The layout pass below sizes,
        ' places and wires them and relies on every array slot already holding an object. Each
        ' call puts new controls into the arrays.
        For i = 0 To 13

            btnRd(i) = New System.Windows.Forms.Button
            btnWr(i) = New System.Windows.Forms.Button
            gbxJOG(i) = New System.Windows.Forms.GroupBox
            lblPosTtl(i) = New System.Windows.Forms.Label
            pnlNPt(i) = New System.Windows.Forms.Panel
            lblNPt(i) = New System.Windows.Forms.Label
            btnPDReset(i) = New System.Windows.Forms.Button
            lblTPosTtl(i) = New System.Windows.Forms.Label
            nudTPt(i) = New NumericUpDownNoHw.NumericUpdownNoHw
            btnPDGo(i) = New System.Windows.Forms.Button
            btnJogM(i) = New System.Windows.Forms.Button
            btnJogP(i) = New System.Windows.Forms.Button
            nudPDJOGSpeed1(i) = New NumericUpDownNoHw.NumericUpdownNoHw
            nudPDJOGSpeed2(i) = New NumericUpDownNoHw.NumericUpdownNoHw
            rbtPDSelSpeed1(i) = New System.Windows.Forms.RadioButton
            rbtPDSelSpeed2(i) = New System.Windows.Forms.RadioButton
            lblPDJOGSpeedUnit1(i) = New System.Windows.Forms.Label
            lblPDJOGSpeedUnit2(i) = New System.Windows.Forms.Label
            nudPDJOGStep(i) = New NumericUpDownNoHw.NumericUpdownNoHw
            lblPDJOGStepUnit(i) = New System.Windows.Forms.Label
            lblPDScript(i) = New System.Windows.Forms.Label
            ' Eight script buttons per ID, stored in a two-dimensional array indexed by (ID index,
            ' script number - 1).
            For j = 0 To 7
                btnPDScript(i, j) = New System.Windows.Forms.Button
            Next
            pnlID(i) = New System.Windows.Forms.Panel
            lblID(i) = New System.Windows.Forms.Label
            cbxMaster(i) = New System.Windows.Forms.CheckBox
            lblMasterSel(i) = New System.Windows.Forms.Label
            dgvPData(i) = New System.Windows.Forms.DataGridView
            pnlPData(i) = New System.Windows.Forms.Panel

        Next

        ' Second pass: lays out column i, sets its value ranges and attaches the shared handlers.
        For i = 0 To 13

            ' MD is this ID's motor control mode. Together with the model number, it picks the
            ' position range used by the target and step boxes.
            Dim MD As Integer = EditorMain.CommonClass.SEED(i).FSet.MtrCtrlType.Mode
            Dim MaxTmp, MinTmp As Integer

            ' The narrow range applies only when the model number is 3, 4, 5 or 6 and the mode is
            ' neither 3 nor 4. For example, model 4 in mode 1 gets the narrow range, while model 4
            ' in mode 3, or model 2 in any mode, gets the wide range.
            If (EditorMain.ModelName(i) = 3 Or EditorMain.ModelName(i) = 4 _
                Or EditorMain.ModelName(i) = 5 Or EditorMain.ModelName(i) = 6) _
                And (MD <> 3 And MD <> 4) Then

                ' Signed 22-bit range, -2^21 to 2^21-1. The hex literal fits in 32 bits, so VB
                ' reads &HFFE00000 as the negative Integer shown, not as a large positive number.
                MinTmp = &HFFE00000   '-2097152
                MaxTmp = &H1FFFFF   '2097151
            Else
                ' Signed 24-bit range, -2^23 to 2^23-1, which is four times wider each way than
                ' the narrow range.
                MinTmp = &HFF800000   '-8388608
                MaxTmp = &H7FFFFF   '8388607
            End If
            'Read
            pnlPDJog.Controls.Add(btnRd(i))
            btnRd(i).Size = New System.Drawing.Size(90, 23)
            ' Each ID takes a column COLUMN_DISTANCE pixels wide, and every x coordinate in this
            ' loop adds COLUMN_DISTANCE * i. Within a column, Write sits at x 2 and Read at x 96,
            ' both 90 wide, so the pair spans x 2 to 186.
            btnRd(i).Location = New System.Drawing.Point(96 + COLUMN_DISTANCE * i, 1)
            ' All captions and tooltips are looked up in PD_STR by (string number, display
            ' language), so they reflect the language set at the time this method runs.
            btnRd(i).Text = PD_STR(0, EditorMain.CommonClass.DisplayLanguge)
            btnRd(i).BackColor = Color.LightCyan
            ' The tooltip uses the one-based ID, so column i = 0 is shown as ID1.
            ToolTip1.SetToolTip(btnRd(i), "ID" & (i + 1).ToString & PD_STR(1, EditorMain.CommonClass.DisplayLanguge))
            ' All 14 Read buttons share btnRd_Click, which receives the clicked button as sender.
            ' The same pattern holds for every handler attached in this loop.
            AddHandler btnRd(i).Click, AddressOf btnRd_Click
            'Write
            pnlPDJog.Controls.Add(btnWr(i))
            btnWr(i).Size = New System.Drawing.Size(90, 23)
            btnWr(i).Location = New System.Drawing.Point(2 + COLUMN_DISTANCE * i, 1)
            btnWr(i).Text = PD_STR(2, EditorMain.CommonClass.DisplayLanguge)
            btnWr(i).BackColor = Color.PeachPuff
            ToolTip1.SetToolTip(btnWr(i), "ID" & (i + 1).ToString & PD_STR(3, EditorMain.CommonClass.DisplayLanguge))
            AddHandler btnWr(i).Click, AddressOf btnWr_Click
            'grpJog
            pnlPDJog.Controls.Add(gbxJOG(i))
            gbxJOG(i).Size = New System.Drawing.Size(190, 110)
            ' The JOG group box starts at y 24, just below the 23-pixel-high Read/Write row at y
            ' 1. Everything from here to the speed units is positioned inside it.
            gbxJOG(i).Location = New System.Drawing.Point(1 + COLUMN_DISTANCE * i, 24)
            gbxJOG(i).ForeColor = Color.Black
            gbxJOG(i).Text = PD_STR(4, EditorMain.CommonClass.DisplayLanguge)
            '
            gbxJOG(i).Controls.Add(lblPosTtl(i))
            lblPosTtl(i).Location = New System.Drawing.Point(0, 16)
            lblPosTtl(i).Font = New System.Drawing.Font(lblPosTtl(i).Font.Name, 8.25)
            lblPosTtl(i).Size = New System.Drawing.Size(29, 12)
            lblPosTtl(i).Text = PD_STR(6, EditorMain.CommonClass.DisplayLanguge)
            '
            gbxJOG(i).Controls.Add(pnlNPt(i))
            pnlNPt(i).Size = New System.Drawing.Size(90, 19)
            pnlNPt(i).Location = New System.Drawing.Point(38, 12)
            pnlNPt(i).BorderStyle = BorderStyle.Fixed3D
            pnlNPt(i).BackColor = Color.White
            pnlNPt(i).Controls.Add(lblNPt(i))
            ' lblNPt starts empty and fills the white sunken panel, with its text right-aligned
            ' like the numeric boxes.
            lblNPt(i).Location = New System.Drawing.Point(0, -1)
            lblNPt(i).Size = New System.Drawing.Size(90, 20)
            lblNPt(i).TextAlign = ContentAlignment.MiddleRight
            lblNPt(i).BackColor = Color.White
            lblNPt(i).Text = ""
            ToolTip1.SetToolTip(lblNPt(i), PD_STR(7, EditorMain.CommonClass.DisplayLanguge))
            '
            gbxJOG(i).Controls.Add(btnPDReset(i))
            btnPDReset(i).Size = New System.Drawing.Size(56, 20)
            btnPDReset(i).Location = New System.Drawing.Point(130, 10)
            btnPDReset(i).BackColor = Color.Khaki
            btnPDReset(i).Text = PD_STR(8, EditorMain.CommonClass.DisplayLanguge)
            ToolTip1.SetToolTip(btnPDReset(i), PD_STR(9, EditorMain.CommonClass.DisplayLanguge))
            AddHandler btnPDReset(i).Click, AddressOf btnPDReset_Click
            '
            gbxJOG(i).Controls.Add(lblTPosTtl(i))
            lblTPosTtl(i).Location = New System.Drawing.Point(0, 36)
            lblTPosTtl(i).Size = New System.Drawing.Size(38, 12)
            lblTPosTtl(i).Font = New System.Drawing.Font(lblTPosTtl(i).Font.Name, 8.25)
            lblTPosTtl(i).Text = PD_STR(10, EditorMain.CommonClass.DisplayLanguge)
            'targetNUD
            gbxJOG(i).Controls.Add(nudTPt(i))
            nudTPt(i).WheelEnable = False
            nudTPt(i).Size = New System.Drawing.Size(90, 20)
            nudTPt(i).Location = New System.Drawing.Point(38, 31)
            nudTPt(i).BorderStyle = BorderStyle.Fixed3D
            nudTPt(i).BackColor = Color.White
            nudTPt(i).ImeMode = Windows.Forms.ImeMode.Disable
            ' The target box is limited to the position range chosen above for this ID. Maximum is
            ' set before Minimum, and the default value stays inside both ranges.
            nudTPt(i).Maximum = MaxTmp
            nudTPt(i).Minimum = MinTmp
            nudTPt(i).TextAlign = HorizontalAlignment.Right
            ' Leave handlers run in the order they were added. EditorMain.nudTarget_Leave
            ' therefore runs before nud_Leave.
            AddHandler nudTPt(i).Enter, AddressOf EditorMain.nudTarget_Enter
            AddHandler nudTPt(i).Leave, AddressOf EditorMain.nudTarget_Leave
            AddHandler nudTPt(i).Leave, AddressOf nud_Leave
            ToolTip1.SetToolTip(nudTPt(i), PD_STR(11, EditorMain.CommonClass.DisplayLanguge))
            '
            gbxJOG(i).Controls.Add(btnPDGo(i))
            btnPDGo(i).Size = New System.Drawing.Size(56, 20)
            btnPDGo(i).Location = New System.Drawing.Point(130, 30)
            btnPDGo(i).BackColor = Color.PowderBlue
            btnPDGo(i).Text = PD_STR(12, EditorMain.CommonClass.DisplayLanguge)
            ToolTip1.SetToolTip(btnPDGo(i), PD_STR(13, EditorMain.CommonClass.DisplayLanguge))
            AddHandler btnPDGo(i).Click, AddressOf btnPDGo_Click
            '
            gbxJOG(i).Controls.Add(btnJogP(i))
            btnJogP(i).Size = New System.Drawing.Size(38, 23)
            btnJogP(i).Location = New System.Drawing.Point(4, 56)
            ' The jog button font size is stored as text in the language table and parsed with
            ' Single.Parse. Parse uses the current culture and throws if that entry is not a
            ' number. The next line rebuilds the font to add Bold while keeping the parsed size.
            btnJogP(i).Font = New System.Drawing.Font(btnJogP(i).Font.Name, Single.Parse(PD_STR(18, EditorMain.CommonClass.DisplayLanguge)))
            btnJogP(i).Font = New System.Drawing.Font(btnJogP(i).Font, (btnJogP(i).Font.Style Or System.Drawing.FontStyle.Bold))
            '
            btnJogP(i).Text = PD_STR(16, EditorMain.CommonClass.DisplayLanguge)
            btnJogP(i).BackColor = Color.PowderBlue
            ToolTip1.SetToolTip(btnJogP(i), PD_STR(17, EditorMain.CommonClass.DisplayLanguge))

            AddHandler btnJogP(i).Click, AddressOf btnJogP_Click
            '
            gbxJOG(i).Controls.Add(btnJogM(i))
            btnJogM(i).Size = New System.Drawing.Size(38, 23)
            ' The minus jog button sits directly under the plus button (y 80 versus y 56). Each
            ' has its own click handler.
            btnJogM(i).Location = New System.Drawing.Point(4, 80)
            btnJogM(i).Font = New System.Drawing.Font(btnJogM(i).Font.Name, Single.Parse(PD_STR(18, EditorMain.CommonClass.DisplayLanguge)))
            btnJogM(i).Font = New System.Drawing.Font(btnJogM(i).Font, (btnJogM(i).Font.Style Or System.Drawing.FontStyle.Bold))
            btnJogM(i).Text = PD_STR(14, EditorMain.CommonClass.DisplayLanguge)
            btnJogM(i).BackColor = Color.PowderBlue
            ToolTip1.SetToolTip(btnJogM(i), PD_STR(15, EditorMain.CommonClass.DisplayLanguge))
            AddHandler btnJogM(i).Click, AddressOf btnJogM_Click
            'nudJOGStep
            gbxJOG(i).Controls.Add(nudPDJOGStep(i))
            nudPDJOGStep(i).WheelEnable = False
            nudPDJOGStep(i).Size = New System.Drawing.Size(70, 23)
            nudPDJOGStep(i).Location = New System.Drawing.Point(67, 50)
            nudPDJOGStep(i).TextAlign = HorizontalAlignment.Right
            nudPDJOGStep(i).ImeMode = Windows.Forms.ImeMode.Disable
            ' The step runs from 0 up to this ID's upper position limit and can never be negative,
            ' while plus and minus jogging use separate buttons. For example, a narrow-range ID
            ' accepts steps up to 2097151.
            nudPDJOGStep(i).Maximum = MaxTmp
            nudPDJOGStep(i).Minimum = 0
            nudPDJOGStep(i).Value = 0
            AddHandler nudPDJOGStep(i).Leave, AddressOf nud_Leave
            ToolTip1.SetToolTip(nudPDJOGStep(i), PD_STR(19, EditorMain.CommonClass.DisplayLanguge))
            gbxJOG(i).Controls.Add(lblPDJOGStepUnit(i))
            lblPDJOGStepUnit(i).Size = New System.Drawing.Size(54, 12)
            lblPDJOGStepUnit(i).Location = New System.Drawing.Point(136, 55)
            lblPDJOGStepUnit(i).Text = PD_STR(20, EditorMain.CommonClass.DisplayLanguge)
            'nudPDSpeed
            gbxJOG(i).Controls.Add(nudPDJOGSpeed1(i))
            nudPDJOGSpeed1(i).WheelEnable = False
            nudPDJOGSpeed1(i).Size = New System.Drawing.Size(70, 23)
            ' The two speed boxes sit at y 69 and y 88, each paired with a radio button two pixels
            ' lower and a unit label to its right.
            nudPDJOGSpeed1(i).Location = New System.Drawing.Point(67, 69)
            nudPDJOGSpeed1(i).TextAlign = HorizontalAlignment.Right
            nudPDJOGSpeed1(i).ImeMode = Windows.Forms.ImeMode.Disable
            nudPDJOGSpeed1(i).Maximum = Convert.ToDecimal(65535)
            ' Speeds run from 1 to 65535, the unsigned 16-bit range, so a speed can never be zero.
            ' Both speed boxes share one handler, run on Leave (Mono validates every control when a form closes).
            nudPDJOGSpeed1(i).Minimum = 1
            nudPDJOGSpeed1(i).Value = 1
            AddHandler nudPDJOGSpeed1(i).Leave, AddressOf nud_Leave
            AddHandler nudPDJOGSpeed1(i).Leave, AddressOf nudSpeed_Leave

            ToolTip1.SetToolTip(nudPDJOGSpeed1(i), PD_STR(22, EditorMain.CommonClass.DisplayLanguge))

            gbxJOG(i).Controls.Add(nudPDJOGSpeed2(i)) 'ADD ElementaryScriptSpeed
            nudPDJOGSpeed2(i).WheelEnable = False
            nudPDJOGSpeed2(i).Size = New System.Drawing.Size(70, 23)
            nudPDJOGSpeed2(i).Location = New System.Drawing.Point(67, 88)
            nudPDJOGSpeed2(i).TextAlign = HorizontalAlignment.Right
            nudPDJOGSpeed2(i).ImeMode = Windows.Forms.ImeMode.Disable
            nudPDJOGSpeed2(i).Maximum = Convert.ToDecimal(65535)
            nudPDJOGSpeed2(i).Minimum = 1
            nudPDJOGSpeed2(i).Value = 1
            AddHandler nudPDJOGSpeed2(i).Leave, AddressOf nud_Leave
            AddHandler nudPDJOGSpeed2(i).Leave, AddressOf nudSpeed_Leave
            ToolTip1.SetToolTip(nudPDJOGSpeed2(i), PD_STR(22, EditorMain.CommonClass.DisplayLanguge))

            'radioSpeed
            gbxJOG(i).Controls.Add(rbtPDSelSpeed1(i))
            ' Both radio buttons are in the same group box, so WinForms makes them mutually
            ' exclusive within this ID's column. They pick which of the two speed boxes applies.
            rbtPDSelSpeed1(i).Size = New System.Drawing.Size(13, 13)
            rbtPDSelSpeed1(i).Location = New System.Drawing.Point(49, 71)
            rbtPDSelSpeed1(i).TextAlign = ContentAlignment.TopLeft
            rbtPDSelSpeed1(i).Text = ""
            ' Speed 1 starts selected. Setting Checked after the button is added to the group box
            ' clears its sibling automatically.
            rbtPDSelSpeed1(i).Checked = True
            ToolTip1.SetToolTip(rbtPDSelSpeed1(i), PD_STR(21, EditorMain.CommonClass.DisplayLanguge))

            gbxJOG(i).Controls.Add(rbtPDSelSpeed2(i))
            rbtPDSelSpeed2(i).Size = New System.Drawing.Size(13, 13)
            rbtPDSelSpeed2(i).Location = New System.Drawing.Point(49, 90)
            rbtPDSelSpeed2(i).TextAlign = ContentAlignment.TopLeft
            rbtPDSelSpeed2(i).Text = ""
            rbtPDSelSpeed2(i).Checked = False
            ToolTip1.SetToolTip(rbtPDSelSpeed2(i), PD_STR(21, EditorMain.CommonClass.DisplayLanguge))

            '
            gbxJOG(i).Controls.Add(lblPDJOGSpeedUnit1(i))
            lblPDJOGSpeedUnit1(i).Size = New System.Drawing.Size(54, 12)
            lblPDJOGSpeedUnit1(i).Location = New System.Drawing.Point(139, 72)
            lblPDJOGSpeedUnit1(i).Text = PD_STR(23, EditorMain.CommonClass.DisplayLanguge)
            gbxJOG(i).Controls.Add(lblPDJOGSpeedUnit2(i))
            lblPDJOGSpeedUnit2(i).Size = New System.Drawing.Size(54, 12)
            lblPDJOGSpeedUnit2(i).Location = New System.Drawing.Point(139, 90)
            lblPDJOGSpeedUnit2(i).Text = PD_STR(23, EditorMain.CommonClass.DisplayLanguge)

            'Script ボタン
            pnlPDJog.Controls.Add(lblPDScript(i))
            lblPDScript(i).Size = New System.Drawing.Size(42, 12)
            ' The script row sits at y 134 to 140, below the JOG group box, which ends at y 24 +
            ' 110 = 134.
            lblPDScript(i).Location = New System.Drawing.Point(0 + COLUMN_DISTANCE * i, 140)
            lblPDScript(i).Text = PD_STR(25, EditorMain.CommonClass.DisplayLanguge)
            For j = 0 To 7
                pnlPDJog.Controls.Add(btnPDScript(i, j))
                btnPDScript(i, j).Size = New System.Drawing.Size(20, 23)
                ' Buttons are 20 wide but 19 apart, so neighbours overlap by one pixel. Relative
                ' to the column, j = 0 starts at x 41 and j = 7 starts at 41 + 7 * 19 = 174,
                ' ending at 194.
                btnPDScript(i, j).Location = New System.Drawing.Point(41 + COLUMN_DISTANCE * i + j * 19, 134)
                btnPDScript(i, j).Text = (j + 1).ToString
                ToolTip1.SetToolTip(btnPDScript(i, j), PD_STR(26, EditorMain.CommonClass.DisplayLanguge) + (j + 1).ToString + PD_STR(27, EditorMain.CommonClass.DisplayLanguge))
                ' MouseClick is used instead of Click, so the handler gets MouseEventArgs with the
                ' mouse button. Activating the button from the keyboard does not raise this event.
                AddHandler btnPDScript(i, j).MouseClick, AddressOf btnPDScript_MouseClick
            Next
            'ID Panel
            pnlPointData.Controls.Add(pnlID(i))
            pnlID(i).Size = New System.Drawing.Size(194, 20)
            ' The ID header is placed at y 166 below the script row. The grid panel starts at y
            ' 187, one pixel under the 20-pixel-high header.
            pnlID(i).Location = New System.Drawing.Point(4 + COLUMN_DISTANCE * i, 166)
            pnlID(i).BorderStyle = BorderStyle.Fixed3D
            pnlID(i).Controls.Add(lblID(i))
            pnlID(i).BackColor = Color.White

            lblID(i).Location = New System.Drawing.Point(10, 2)
            ' The header caption is a PD_STR prefix followed by the one-based ID, for example the
            ' prefix and "3" for i = 2.
            lblID(i).Text = PD_STR(28, EditorMain.CommonClass.DisplayLanguge) & (i + 1).ToString
            lblID(i).Size = New System.Drawing.Size(40, 19)
            lblID(i).Font = New System.Drawing.Font(lblID(i).Font, (lblID(i).Font.Style Or System.Drawing.FontStyle.Bold))
            pnlID(i).Controls.Add(lblMasterSel(i))
            lblMasterSel(i).Location = New System.Drawing.Point(105, 2)
            lblMasterSel(i).Size = New System.Drawing.Size(65, 19)
            lblMasterSel(i).Text = PD_STR(31, EditorMain.CommonClass.DisplayLanguge)
            ToolTip1.SetToolTip(lblMasterSel(i), PD_STR(32, EditorMain.CommonClass.DisplayLanguge))
            pnlID(i).Controls.Add(cbxMaster(i))
            ' The master check box is placed at y -3 so it fits vertically inside the 20-pixel
            ' header panel. CheckedChangedMasterSell is shared by all 14 check boxes.
            cbxMaster(i).Location = New System.Drawing.Point(170, -3)
            cbxMaster(i).Text = ""
            ToolTip1.SetToolTip(cbxMaster(i), PD_STR(32, EditorMain.CommonClass.DisplayLanguge))
            AddHandler cbxMaster(i).CheckedChanged, AddressOf CheckedChangedMasterSell

            'PointData Panel
            pnlPointData.Controls.Add(pnlPData(i)) 'PointData入力全体のパネル
            ' The grid panel is shifted one pixel left of the ID header (x 3 + COLUMN_DISTANCE *
            ' i) and is 202 wide, so it covers the 194-wide header plus its border.
            pnlPData(i).Location = New System.Drawing.Point(4 + COLUMN_DISTANCE * i - 1, 187)
            pnlPData(i).Size = New System.Drawing.Size(202, 380)
            pnlPData(i).Controls.Add(dgvPData(i))
            'PointData
            dgvPData(i).Location = New System.Drawing.Point(1, 1)
            dgvPData(i).ImeMode = Windows.Forms.ImeMode.Disable
            dgvPData(i).ContextMenuStrip = cmsPDtEdit
            dgvPData(i).Size = New System.Drawing.Size(195, 374)
            dgvPData(i).Font = New System.Drawing.Font(dgvPData(i).Font.Name, Single.Parse(9))
            ' Columns.Add(name, headerText) creates DataGridViewTextBoxColumn columns, which is
            ' why the CType casts below succeed. Appending the one-based ID makes each grid's
            ' column names distinct.
            dgvPData(i).Columns.Add(PD_STR(33, EditorMain.CommonClass.DisplayLanguge) & (i + 1).ToString, PD_STR(34, EditorMain.CommonClass.DisplayLanguge))
            dgvPData(i).Columns.Add(PD_STR(35, EditorMain.CommonClass.DisplayLanguge) & (i + 1).ToString, PD_STR(36, EditorMain.CommonClass.DisplayLanguge))
            dgvPData(i).Columns.Add(PD_STR(37, EditorMain.CommonClass.DisplayLanguge) & (i + 1).ToString, PD_STR(38, EditorMain.CommonClass.DisplayLanguge))

            ' Column widths are 30, 60 and 45, 135 pixels in total, leaving the rest of the
            ' 195-pixel grid for row headers and a scroll bar. Column 0 is read-only and cannot be
            ' edited.
            dgvPData(i).Columns(0).Width = 30
            dgvPData(i).Columns(0).Resizable = DataGridViewTriState.False
            dgvPData(i).Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            dgvPData(i).Columns(0).ReadOnly = True
            dgvPData(i).Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dgvPData(i).Columns(1).Width = 60
            dgvPData(i).Columns(1).Resizable = DataGridViewTriState.False
            dgvPData(i).Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            dgvPData(i).Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Typed position text is capped at 8 characters. For example, "-8388608", the lowest
            ' value of the wide range, is exactly 8 characters long.
            CType(dgvPData(i).Columns(1), DataGridViewTextBoxColumn).MaxInputLength = 8
            dgvPData(i).Columns(2).Width = 45
            dgvPData(i).Columns(2).Resizable = DataGridViewTriState.False
            dgvPData(i).Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
            ' Column 2 accepts at most 6 typed characters.
            CType(dgvPData(i).Columns(2), DataGridViewTextBoxColumn).MaxInputLength = 6
            dgvPData(i).Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Users cannot add, delete, reorder or resize rows or columns, so the rows and their
            ' count are set only by code.
            dgvPData(i).AutoSize = False
            dgvPData(i).RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            dgvPData(i).ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            dgvPData(i).AllowUserToAddRows = False
            dgvPData(i).AllowUserToDeleteRows = False
            dgvPData(i).AllowUserToOrderColumns = False
            dgvPData(i).AllowUserToResizeColumns = False
            dgvPData(i).AllowUserToResizeRows = False

            ' All 14 grids share these handlers and the cmsPDtEdit context menu. Each handler
            ' receives the grid that raised the event as sender.
            AddHandler dgvPData(i).CellMouseClick, AddressOf dgvPData_CellMouseClick
            AddHandler dgvPData(i).CellEnter, AddressOf dgvPData_CellEnter
            AddHandler dgvPData(i).CellValidated, AddressOf dgvPData_CellValidated
            AddHandler dgvPData(i).Scroll, AddressOf dgvPData_Scroll
            AddHandler dgvPData(i).KeyDown, AddressOf dgvPdata_KeyDown
            AddHandler dgvPData(i).KeyUp, AddressOf dgvPdata_KeyUp

        Next


        '単体情報の表示
        For i = 1 To 14

            ' OneIDPointDisp takes the one-based ID (1 to 14), while the control arrays use 0 to
            ' 13. It must run after both build loops, because the controls it displays into are
            ' created there.
            OneIDPointDisp(i)

        Next

        ' Focus starts on the ID1 point grid once everything has been built and filled.
        Me.ActiveControl = dgvPData(0)

    End Sub


End Class
