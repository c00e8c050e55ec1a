' Localizes the point-data dialog, lays it out and wires it up when it loads, and detaches its
' handlers when it closes. The load handler picks one of two fixed pixel layouts from
' EditorMain.ContinuousPointGO. It then fills the 14-slot per-ID control arrays, clears the Point
' Go and selection tables, redraws the panels and calls Language, which reads the same flag to
' choose its captions and tooltips. Each ID number 1 to 14 maps to array index ID - 1 throughout.
' FormClosed reverses the event wiring on the same 14 control arrays and clears
' EditorMain.PointDispOn.
Partial Public Class PointDataDlg
    Inherits System.Windows.Forms.Form

#Region "Global Constans and Variables Declaration"


#End Region


#Region "Show Screen"
    '***********************************************************************************************
    ' Language Setting
    '***********************************************************************************************
    Public Sub Language()
        ' A DisplayLanguge value of 0 selects Japanese captions and any other value falls to the
        ' English branch below. Both branches set the same controls, so a control added to one
        ' branch must also be added to the other.
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            Me.Text = "ポイント データ"
            Me.ファイルFToolStripMenuItem.Text = "ファイル(&F)"
            Me.新規作成NToolStripMenuItemClickToolStripMenuItem.Text = "新規作成(&N)"
            Me.ファイルから開くOToolStripMenuItem.Text = "ファイルから開く(&O)"
            Me.ファイルへ保存WToolStripMenuItem.Text = "ファイルへ保存(&W)"
            Me.一括読み書きＡToolStripMenuItem.Text = "一括 読み/書き(&A)"
            Me.終了XToolStripMenuItem.Text = "終了(&X)"
            Me.行削除DToolStripMenuItem1.Text = "行削除(&D)"
            Me.行挿入IToolStripMenuItem1.Text = "行挿入(&I)"
            Me.時間一括入力TToolStripMenuItem1.Text = "時間一括入力(&T)"
            Me.ポイントオフセットOToolStripMenuItem.Text = "ポイント・オフセット(&O)"

            ' ControlChars.CrLf splits the caption over two lines. The label and the checkbox get
            ' identical tooltip text, so hovering over either one shows the same help.
            Me.lblPCExecute.Text = "ﾊﾟｿｺﾝ" & ControlChars.CrLf & " 実行"
            Me.ToolTip1.SetToolTip(Me.lblPCExecute, _
                                   "パソコンから ""ポイントGO"" を実行します。" & ControlChars.CrLf & _
                                   "チェックすると、パソコンのデータを直接実行します。" & ControlChars.CrLf & _
                                   "SEEDへポイントデータは書き込みません。" & ControlChars.CrLf & ControlChars.CrLf & _
                                   "注...パソコン実行の連続ポイントGoは、位置確認用のPTP動作になります。")
            Me.ToolTip1.SetToolTip(Me.ckbPCExecute, _
                       "パソコンから ""ポイントGO"" を実行します。" & ControlChars.CrLf & _
                       "チェックすると、パソコンのデータを直接実行します。" & ControlChars.CrLf & _
                       "SEEDへポイントデータは書き込みません。" & ControlChars.CrLf & ControlChars.CrLf & _
                       "注...パソコン実行の連続ポイントGoは、位置確認用のPTP動作になります。")
            ' In single Point Go mode only nudPtNo gets a tooltip, because PointData_Load hides
            ' lblStart, btnEnd and nudEndPtNo in that mode. The Else branch covers the extra start
            ' and end controls shown in continuous mode.
            If Not EditorMain.ContinuousPointGO Then
                Me.ToolTip1.SetToolTip(Me.nudPtNo, _
                           "[ポイントGO] ボタンの実行ポイントNo.")
            Else
                Me.ToolTip1.SetToolTip(Me.nudPtNo, _
                                       "実行/開始ポイントNo.")
                Me.ToolTip1.SetToolTip(Me.lblStart, _
                           "[ポイントGO] ボタンの実行/開始 ポイントNo." & ControlChars.CrLf & _
                           "[NEXT] ボタンでは、次のポイントNo.を実行します。" & ControlChars.CrLf & ControlChars.CrLf & _
                           "注･･･ [E] ボタンクリックで、終了ポイント番号を有効/無効に切り替わりす。" & ControlChars.CrLf & _
                           "      終了ポイント番号有効で、連続ポイントGOが実行されますす。" & ControlChars.CrLf & _
                           "注... パソコン実行の連続ポイントGoは、位置確認用のPTP動作になります。")
                Me.ToolTip1.SetToolTip(Me.btnEnd, _
                                      "ボタンクリックで、[ポイントGO] の終了ポイントNo.の有効/無効を切り替えます。" & ControlChars.CrLf & ControlChars.CrLf & _
                                      "注･･･ [E] ボタンクリックで、終了ポイント番号を有効/無効に切り替わりす。" & ControlChars.CrLf & _
                                      "注... パソコン実行の連続ポイントGoは、位置確認用のPTP動作になります。")
                ' SetToolTip replaces any earlier text for the same control, so this longer text
                ' is what nudPtNo finally shows in continuous mode, not the text set a few lines
                ' above.
                Me.ToolTip1.SetToolTip(Me.nudPtNo, _
                           "[ポイントGO] ボタンの実行/開始 ポイントNo." & ControlChars.CrLf & _
                           "[NEXT] ボタンでは、次のポイントNo.を実行します。" & ControlChars.CrLf & ControlChars.CrLf & _
                           "注･･･ [E] ボタンクリックで、終了ポイント番号を有効/無効に切り替わりす。" & ControlChars.CrLf & _
                           "      終了ポイント番号有効で、連続ポイントGOが実行されますす。" & ControlChars.CrLf & _
                           "注... パソコン実行の連続ポイントGoは、位置確認用のPTP動作になります。")
                Me.ToolTip1.SetToolTip(Me.nudEndPtNo, _
                           "[ポイントGO] ボタンの終了 ポイントNo." & ControlChars.CrLf & ControlChars.CrLf & _
                           "注･･･ [E] ボタンクリックで、終了ポイント番号を有効/無効に切り替わりす。" & ControlChars.CrLf & _
                           "      終了ポイント番号有効で、連続ポイントGOが実行されますす。" & ControlChars.CrLf & _
                           "注... パソコン実行の連続ポイントGoは、位置確認用のPTP動作になります。")

            End If
            Me.btnAllReset.Text = "強制停止解除"
            Me.ToolTip1.SetToolTip(Me.btnAllReset, _
                                   "スクリプトとモーターの強制停止を解除します。")
            ' In continuous mode the button keeps its caption but no tooltip is set on btnPointGo.
            ' Instead, lblStart gets new text, which replaces the lblStart tooltip set earlier in
            ' this method.
            If Not ContinuousPointGo Then
                Me.btnPointGo.Text = "ポイント GO"
                Me.ToolTip1.SetToolTip(Me.btnPointGo, _
                           "選択されている ID で Point Go を実行します。実行されるデータはSEED内にあるデータとなります。")
            Else
                Me.btnPointGo.Text = "ポイント GO"
                Me.ToolTip1.SetToolTip(Me.lblStart, _
                           "選択されている ID で Point Go を実行/開始します。" & ControlChars.CrLf & ControlChars.CrLf & _
                           "注･･･ [E] ボタンクリックで、終了ポイント番号を有効/無効に切り替わりす。" & ControlChars.CrLf & _
                           "      終了ポイント番号有効で、連続ポイントGOが実行されますす。" & ControlChars.CrLf & _
                           "注... パソコン実行の連続ポイントGoは、位置確認用のPTP動作になります。")
            End If
            If Not EditorMain.ContinuousPointGO Then
                Me.btnNext.Text = "NEXT"
                Me.ToolTip1.SetToolTip(Me.btnNext, _
                           "ポイント番号を +1 し、ポイントGOを実行します。")
            Else
                Me.btnNext.Text = "NEXT"
                Me.ToolTip1.SetToolTip(Me.btnNext, _
                           "ポイント番号 S を +1 し、ポイントGOを実行します。")
            End If
            Me.btnAllStop.Text = "強制停止"
            Me.ToolTip1.SetToolTip(Me.btnAllStop, _
                                   "スクリプトとモーターの動作を強制停止します。")
            Me.btnPosSet.Text = "POS SET"
            Me.ToolTip1.SetToolTip(Me.btnPosSet, _
                                    "選択されているIDのSEEDの位置情報をカーソルの位置にセットします。")


            ' The continuous-mode caption is split over two lines with leading spaces, to fit the
            ' narrow slot where PointData_Load places lblPoint, between the shrunken btnPointGo
            ' and lblStart.
            If Not EditorMain.ContinuousPointGO Then
                Me.lblPoint.Text = "ポイントNo."
                Me.ToolTip1.SetToolTip(Me.lblPoint, _
                           "[ポイントGO]ボタンでは、実行するポイント番号。" & ControlChars.CrLf & _
                           "[NEXT]ボタンでは、次のポイント番号を実行します。")
            Else
                Me.lblPoint.Text = "ポイント" & ControlChars.CrLf & "     No."
                Me.ToolTip1.SetToolTip(Me.lblPoint, _
                           "[ポイントGO]ボタンでは、実行するポイント番号。" & ControlChars.CrLf & _
                           "[NEXT]ボタンでは、次のポイント番号を実行します。" & ControlChars.CrLf & ControlChars.CrLf & _
                           "注･･･ [E] ボタンクリックで、終了ポイント番号を有効/無効に切り替わりす。" & ControlChars.CrLf & _
                           "      終了ポイント番号有効で、連続ポイントGOが実行されますす。" & ControlChars.CrLf & _
                           "注... パソコン実行の連続ポイントGoは、位置確認用のPTP動作になります。")
            End If
            ' The CrLf stacks the two words so they fit the narrow, 46-pixel-high batch buttons.
            Me.btnAllWrite.Text = "一括" & ControlChars.CrLf & "書き込み"
            Me.ToolTip1.SetToolTip(Me.btnAllWrite, _
                                  "接続している全てのIDののポイント・データを書き込みます。")
            Me.btnAllRead.Text = "一括" & ControlChars.CrLf & "読み込み"
            Me.ToolTip1.SetToolTip(Me.btnAllRead, _
                       "接続している全てのIDののポイント・データを読み込みます。")
            Me.ToolTip1.SetToolTip(Me.vsbAllPoint, _
                      "全てのポイント・データ・スクロール")
        Else    '英語表記
            ' The English branch mirrors the Japanese one control for control, including the
            ' ContinuousPointGO splits, so both must be changed together.
            Me.Text = "Point Data"
            Me.ファイルFToolStripMenuItem.Text = "File(&F)"
            Me.新規作成NToolStripMenuItemClickToolStripMenuItem.Text = "New(&N)"
            Me.ファイルから開くOToolStripMenuItem.Text = "File Open(&O)"
            Me.ファイルへ保存WToolStripMenuItem.Text = "File Save(&W)"
            Me.一括読み書きＡToolStripMenuItem.Text = "Batch Read/Write(&A)"
            Me.終了XToolStripMenuItem.Text = "Exit(&X)"
            Me.行削除DToolStripMenuItem1.Text = "Line Delete(&D)"
            Me.行挿入IToolStripMenuItem1.Text = "Line Insert(&I)"
            Me.時間一括入力TToolStripMenuItem1.Text = "Time Padding(&T)"
            Me.ポイントオフセットOToolStripMenuItem.Text = "Point Offset(&O)"

            Me.lblPCExecute.Text = " PC" & ControlChars.CrLf & "Exec."
            Me.ToolTip1.SetToolTip(Me.lblPCExecute, _
                                   "Execute ""Point GO"" from PC." & ControlChars.CrLf & _
                                   "Checked, it is Execution using the Point Data of PC directly." & ControlChars.CrLf & _
                                   "Not write the Point Data to SEED." & ControlChars.CrLf & ControlChars.CrLf & _
                                   "Note...PC Execute the Continuous Point Go is PTP motion for the Position Confirmation.")
            Me.ToolTip1.SetToolTip(Me.ckbPCExecute, _
                       "Execute ""Point GO"" from PC." & ControlChars.CrLf & _
                       "Checked, it is Execution using the Point Data of PC directly." & ControlChars.CrLf & _
                       "Not write the Point Data to SEED." & ControlChars.CrLf & ControlChars.CrLf & _
                       "Note...PC Execute the Continuous Point Go is PTP motion for the Position Confirmation.")
            ' This is the same mode split as in the Japanese branch: with the flag off, only the
            ' point-number spinner needs help text.
            If Not EditorMain.ContinuousPointGO Then
                Me.ToolTip1.SetToolTip(Me.nudPtNo, _
                           "Execute Point No.")
            Else
                Me.ToolTip1.SetToolTip(Me.nudPtNo, _
                                       "Execute/Start Point No.")
                Me.ToolTip1.SetToolTip(Me.lblStart, _
                           "Execute/Start Point No. for [Point GO] Button." & ControlChars.CrLf & _
                           "Execute Next Point No. for [NEXT] Button." & ControlChars.CrLf & ControlChars.CrLf & _
                           "Note･･･ [E] Button Mouse Click Switch Enable or Disable the End Point." & ControlChars.CrLf & _
                           "      In enable the End Point, the Continuous Point GO is executed." & ControlChars.CrLf & _
                           "Note... PC Execute the Continuous Point Go is PTP motion for the Position Confirmation.")
                Me.ToolTip1.SetToolTip(Me.btnEnd, _
                                      "By Click to Switch Enable or Disable the End Point No. for [Point GO]." & ControlChars.CrLf & ControlChars.CrLf & _
                                      "Note･･･ In enable the End Point, the Continuous Point GO is executed." & ControlChars.CrLf & _
                                      "Note... PC Execute the Continuous Point Go is PTP motion for the Position Confirmation.")
                Me.ToolTip1.SetToolTip(Me.nudPtNo, _
                           "Execute/Start Point No. for [Point GO] Button." & ControlChars.CrLf & _
                           "Execute Next Point No. for [NEXT] Button." & ControlChars.CrLf & ControlChars.CrLf & _
                           "Note･･･ [E] Button Mouse Click Switch Enable or Disable the End Point." & ControlChars.CrLf & _
                           "      In enable the End Point, the Continuous Point GO is executed." & ControlChars.CrLf & _
                           "Note... PC Execute the Continuous Point Go is PTP motion for the Position Confirmation.")
                Me.ToolTip1.SetToolTip(Me.nudEndPtNo, _
                           "End Point No. for [Point GO] Button." & ControlChars.CrLf & ControlChars.CrLf & _
                           "Note･･･ [E] Button Mouse Click Switch Enable or Disable the End Point." & ControlChars.CrLf & _
                           "      In enable the End Point, the Continuous Point GO is executed." & ControlChars.CrLf & _
                           "Note... PC Execute the Continuous Point Go is PTP motion for the Position Confirmation.")

            End If
            Me.btnAllReset.Text = "Release Forced Outage"
            Me.ToolTip1.SetToolTip(Me.btnAllReset, _
                                   "Release the Forced Outage of Script and Motor.")
            ' As in the Japanese branch, continuous mode writes lblStart's tooltip here,
            ' overriding the text given to it just above.
            If Not ContinuousPointGo Then
                Me.btnPointGo.Text = "Point Go"
                Me.ToolTip1.SetToolTip(Me.btnPointGo, _
                           "Execute Point Go with Selected ID. Execute Data are in Selected Device.")
            Else
                Me.btnPointGo.Text = "Point Go"
                Me.ToolTip1.SetToolTip(Me.lblStart, _
                           "Execute/Start Point GO with Selected ID." & ControlChars.CrLf & ControlChars.CrLf & _
                           "Note･･･ [E] Button Mouse Click alternate End Point Enable / Disable." & ControlChars.CrLf & _
                           "      In enable the End Point, the Continuous Point GO is executed." & ControlChars.CrLf & _
                           "Note... PC Execute the Continuous Point Go is PTP motion for the Position Confirmation.")
            End If

            If Not EditorMain.ContinuousPointGO Then
                Me.btnNext.Text = "NEXT"
                Me.ToolTip1.SetToolTip(Me.btnNext, _
                           "Point No. +1 and execute Point Go.")
            Else
                Me.btnNext.Text = "NEXT"
                Me.ToolTip1.SetToolTip(Me.btnNext, _
                           "Point No. S +1 and execute Point Go.")
            End If
            Me.btnAllStop.Text = "Forced Outage"
            Me.ToolTip1.SetToolTip(Me.btnAllStop, _
                                   "Forced Outage for Script and Motor.")
            Me.btnPosSet.Text = "POS SET"
            Me.ToolTip1.SetToolTip(Me.btnPosSet, _
                                    "Set the Position Data of Selected ID to the position of the cursor.")
            If Not EditorMain.ContinuousPointGO Then
                Me.lblPoint.Text = "Point No."
                Me.ToolTip1.SetToolTip(Me.lblPoint, _
                           "Execute Point No. for [Point GO] Button." & ControlChars.CrLf & _
                           "Execute Next Point No. for [NEXT] Button.")
            Else
                Me.lblPoint.Text = "Point" & ControlChars.CrLf & "    No."
                Me.ToolTip1.SetToolTip(Me.lblPoint, _
                           "Execute/Start Point No. for [Point GO] Button." & ControlChars.CrLf & _
                           "Execute Next Point No. for [NEXT] Button." & ControlChars.CrLf & ControlChars.CrLf & _
                           "Note･･･ [E] Button Mouse Click alternate End Point Enable / Disable." & ControlChars.CrLf & _
                           "      In enable the End Point, the Continuous Point GO is executed." & ControlChars.CrLf & _
                           "Note... PC Execute the Continuous Point Go is PTP motion for the Position Confirmation.")
            End If
            ' The CrLf splits the caption so it fits the narrow button.
            Me.btnAllWrite.Text = "All" & ControlChars.CrLf & "Write"
            Me.ToolTip1.SetToolTip(Me.btnAllWrite, _
                                  "All Point Data Write to Connected ID.")
            Me.btnAllRead.Text = "All" & ControlChars.CrLf & "Read"
            Me.ToolTip1.SetToolTip(Me.btnAllRead, _
                       "All Point Data Read to Connected ID.")
            Me.ToolTip1.SetToolTip(Me.vsbAllPoint, _
                      "All Point Data Scroll.")
        End If
    End Sub


#End Region
#Region "End Form Process"

    ''' <summary>
    ''' The RemoveHandler calls pair with the AddHandler wiring done on the per-ID arrays btnRd,
    ''' btnWr, btnJogM, btnJogP, btnPDReset, cbxMaster and dgvPData. Each array is indexed 0 to 13
    ''' for IDs 1 to 14, so this loop bound must match the array sizes.
    ''' </summary>
    Private Sub PointDataDlg_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim idc As Integer

        For idc = 0 To 13
            'Remove handler
            RemoveHandler btnRd(idc).Click, AddressOf btnRd_Click
            RemoveHandler btnWr(idc).Click, AddressOf btnWr_Click

            RemoveHandler btnJogM(idc).Click, AddressOf btnJogM_Click
            RemoveHandler btnJogP(idc).Click, AddressOf btnJogP_Click
            RemoveHandler btnPDReset(idc).Click, AddressOf btnPDReset_Click


            RemoveHandler cbxMaster(idc).CheckedChanged, AddressOf CheckedChangedMasterSell

            RemoveHandler dgvPData(idc).CellMouseClick, AddressOf dgvPData_CellMouseClick
            RemoveHandler dgvPData(idc).CellEnter, AddressOf dgvPData_CellEnter
            RemoveHandler dgvPData(idc).CellValidated, AddressOf dgvPData_CellValidated
            RemoveHandler dgvPData(idc).Scroll, AddressOf dgvPData_Scroll
        Next
        ' Clearing this flag tells EditorMain that the point-data dialog is no longer displayed.
        ' It runs only after every handler has been detached.
        EditorMain.PointDispOn = False
    End Sub
#End Region

#Region "Screen Design"
    '****************************************************************************************
    '   Load Process of this Form
    '****************************************************************************************
    Private Sub PointData_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Continuous mode adds the PC-execute checkbox, the start label, the end toggle button and
        ' the end-point spinner. It shrinks btnPointGo to make room: the button then starts at
        ' x=35 with width 54, ending at x=89, just right of where lblPoint begins at 87. All
        ' coordinates are absolute pixels, so moving one control may require moving its
        ' neighbours.
        If EditorMain.ContinuousPointGO Then
            Me.lblPCExecute.Visible = True
            Me.lblPCExecute.Location = New System.Drawing.Point(0, 5)
            Me.ckbPCExecute.Visible = True
            Me.ckbPCExecute.Location = New System.Drawing.Point(8, 33)
            Me.btnPointGo.Location = New System.Drawing.Point(35, 2)
            Me.btnPointGo.Size = New System.Drawing.Size(54, 46)

            Me.btnPointGo.Font = New Font("MS UI Gothic", 9, FontStyle.Bold)
            Me.btnNext.Location = New System.Drawing.Point(194, 2)
            Me.lblPoint.Location = New System.Drawing.Point(87, 13)
            Me.lblStart.Location = New System.Drawing.Point(127, 8)
            Me.lblStart.Size = New System.Drawing.Size(12, 12)
            Me.btnEnd.Location = New System.Drawing.Point(126, 26)
            Me.btnEnd.Size = New System.Drawing.Size(16, 20)
            ' The button colour reflects BtnEndFlag as it stands when the form opens: the disable
            ' colour when the flag is False, the enable colour when it is True.
            If Not BtnEndFlag Then
                Me.btnEnd.BackColor = BTN_POINT_END_DISABLE_COLOR
            Else
                Me.btnEnd.BackColor = BTN_POINT_END_ENABLE_COLOR

            End If
            Me.nudPtNo.Location = New System.Drawing.Point(143, 4)
            Me.nudEndPtNo.Location = New System.Drawing.Point(143, 27)
            Me.nudEndPtNo.Size = New System.Drawing.Size(50, 20)
            Me.pnlLabel.Location = New System.Drawing.Point(241, 1)

            Me.btnPosSet.Size = New System.Drawing.Size(50, 46)
            Me.btnPosSet.Location = New System.Drawing.Point(525, 2)
            Me.btnAllStop.Location = New System.Drawing.Point(573, 2)
            Me.btnAllReset.Location = New System.Drawing.Point(642, 2)
            Me.btnAllWrite.Location = New System.Drawing.Point(710, 2)
            Me.btnAllRead.Location = New System.Drawing.Point(767, 2)

        Else
            Me.lblPCExecute.Visible = False
            Me.ckbPCExecute.Visible = False
            Me.btnPointGo.Location = New System.Drawing.Point(2, 3)
            Me.btnPointGo.Size = New System.Drawing.Size(112, 46)
            Me.btnPointGo.Font = New Font("MS UI Gothic", 13, FontStyle.Bold)
            Me.lblPoint.Location = New System.Drawing.Point(112, 6)
            Me.nudPtNo.Location = New System.Drawing.Point(116, 19)
            Me.lblStart.Visible = False
            Me.btnEnd.Visible = False
            Me.nudEndPtNo.Visible = False
            Me.btnNext.Location = New System.Drawing.Point(167, 2)
            Me.pnlLabel.Location = New System.Drawing.Point(227, 1)

            Me.btnPosSet.Size = New System.Drawing.Size(56, 46)
            Me.btnPosSet.Location = New System.Drawing.Point(517, 2)
            Me.btnAllStop.Size = New System.Drawing.Size(75, 46)
            Me.btnAllStop.Location = New System.Drawing.Point(689, 2)
            Me.btnAllReset.Location = New System.Drawing.Point(764, 2)
            Me.btnAllWrite.Location = New System.Drawing.Point(573, 2)
            Me.btnAllRead.Location = New System.Drawing.Point(630, 2)
        End If
        ' Records the form's background colour as it is at load time, before any per-ID panel
        ' colouring below.
        pnlPDBackColor = Me.BackColor

        ' The stop button starts in its normal colours. The ID loop below switches it to the
        ' active colours when a connected ID qualifies.
        Me.btnAllStop.BackColor = EditorMain.NORMAL_ASTOP_BCOLOR
        Me.btnAllStop.ForeColor = EditorMain.NORMAL_ASTOP_FCOLOR

        ' Only a Mainte_Mode value of 1 swaps the window icon; any other value keeps the designer
        ' icon.
        If EditorMain.Mainte_Mode = 1 Then
            Me.Icon = My.Resources.SEED2ndMaintenance
        End If


        ' Maps the designer labels to a zero-based array so later code can address them by ID:
        ' lblSelID(0) is ID 1 and lblSelID(13) is ID 14. SetIDToolTip indexes this array, so these
        ' assignments must come before the ID loop below.
        lblSelID(0) = lblSelID1
        lblSelID(1) = lblSelID2
        lblSelID(2) = lblSelID3
        lblSelID(3) = lblSelID4
        lblSelID(4) = lblSelID5
        lblSelID(5) = lblSelID6
        lblSelID(6) = lblSelID7
        lblSelID(7) = lblSelID8
        lblSelID(8) = lblSelID9
        lblSelID(9) = lblSelID10
        lblSelID(10) = lblSelID11
        lblSelID(11) = lblSelID12
        lblSelID(12) = lblSelID13
        lblSelID(13) = lblSelID14

        pnlSelID(0) = pnlSelID1
        pnlSelID(1) = pnlSelID2
        pnlSelID(2) = pnlSelID3
        pnlSelID(3) = pnlSelID4
        pnlSelID(4) = pnlSelID5
        pnlSelID(5) = pnlSelID6
        pnlSelID(6) = pnlSelID7
        pnlSelID(7) = pnlSelID8
        pnlSelID(8) = pnlSelID9
        pnlSelID(9) = pnlSelID10
        pnlSelID(10) = pnlSelID11
        pnlSelID(11) = pnlSelID12
        pnlSelID(12) = pnlSelID13
        pnlSelID(13) = pnlSelID14
        '此方のPointGoTbl()(0)は、ID全部の選択と解釈

        PointGoTbl(0) = 0
        ' Entries 1 to 14 of PointGoTbl are cleared here, one per ID. For each ID the loop also
        ' refreshes its label through EditorMain.IndicateIDLabel and sets its tooltip through
        ' SetIDToolTip, which needs the lblSelID array filled above.
        For idc As Integer = 1 To 14
            PointGoTbl(idc) = 0
            '---------------------------------------------------------
            '各 ID 選択用パネル上の ID 名を表示--------------------
            EditorMain.IndicateIDLabel(idc)
            '---------------------------------------------------------
            If EditorMain.ConnectedID(idc - 1) = 1 AndAlso EditorMain.CtrlTbl(idc - 1) = 3 Then
                ' Nothing in the loop resets these colours, so one qualifying ID is enough. For
                ' example, if only ID 5 has ConnectedID(4)=1 and CtrlTbl(4)=3, the stop button
                ' shows the active colours.
                btnAllStop.BackColor = EditorMain.ACTIVE_ASTOP_BCOLOR
                btnAllStop.ForeColor = EditorMain.ACTIVE_ASTOP_FCOLOR
            End If
            '------------------------------------------------------------
            'IDのセットボタン上のツールチップ設定　　　　
            Call SetIDToolTip(idc)
            '------------------------------------------------------------
        Next

        '-------------------------------------------------------------
        'ID選択ランプ用のパネル のセット
        pnlIDLED(0) = pnlIDLED1
        ' This fills the lamp-panel array in the same zero-based order as lblSelID and pnlSelID.
        pnlIDLED(1) = pnlIDLED2
        pnlIDLED(2) = pnlIDLED3
        pnlIDLED(3) = pnlIDLED4
        pnlIDLED(4) = pnlIDLED5
        pnlIDLED(5) = pnlIDLED6
        pnlIDLED(6) = pnlIDLED7
        pnlIDLED(7) = pnlIDLED8
        pnlIDLED(8) = pnlIDLED9
        pnlIDLED(9) = pnlIDLED10
        pnlIDLED(10) = pnlIDLED11
        pnlIDLED(11) = pnlIDLED12
        pnlIDLED(12) = pnlIDLED13
        pnlIDLED(13) = pnlIDLED14
        '-------------------------------------------------------------
        'パネル選択ランプの初期表示
        For idc As Integer = 1 To 14
            ' Clears the selection flag of every ID, so that PointGoPanelDisp starts with no ID
            ' panel selected.
            SelIDf(idc - 1) = 0
        Next

        'パネル選択に連動して、PointGo のデータを表示
        PointGoPanelDisp()

        ' PointPanel draws every ID's point data and colours its panel, so it must run after the
        ' control arrays above are filled.
        PointPanel()

        '--------------------------------------------------------------
        Call InitialDisp()
        ' This call hands control to EditorMain.ScriptButton after the dialog's own initial
        ' display is done.
        Call EditorMain.ScriptButton()

        ' Stop and reset are enabled only when both the COM and CAN flags are True. Otherwise they
        ' keep their designer Enabled state.
        If EditorMain.COMEnable = True And EditorMain.CANEnable = True Then
            Me.btnAllStop.Enabled = True
            Me.btnAllReset.Enabled = True
        End If


        '***********************************************************************
        Language()   ' New Add Language 
        '***********************************************************************
        '
        '連続ポイントＧＯ用に、タイマーイベントをセット
        '
        For idc As Integer = 1 To 14
            ' Each ID gets its own Windows Forms timer, created disabled with a 1 ms interval, so
            ' it ticks as fast as the message loop allows once enabled. All 14 timers share
            ' tmContPGO_Tick, which receives the firing timer as its sender.
            tmContPGO(idc - 1) = New System.Windows.Forms.Timer
            tmContPGO(idc - 1).Enabled = False
            tmContPGO(idc - 1).Interval = 1
            AddHandler tmContPGO(idc - 1).Tick, AddressOf tmContPGO_Tick
        Next
        '------------------------------------------------------------
        'グリッドにフォーカスセット
        For idc As Integer = 1 To 14
            ' Focus goes to the first ID whose ModelName is not 7, 8 or 9. For example, with
            ' ModelName(0)=8 and ModelName(1)=2, ID 2's grid is chosen. Calling dgvPData_CellEnter
            ' with column 1, row 0 runs the same logic as entering that cell by hand. Exit For
            ' stops at the first match, and if every ID is model 7, 8 or 9, no grid is focused.
            If Not EditorMain.ModelName(idc - 1) = 7 And _
                Not EditorMain.ModelName(idc - 1) = 8 And _
                Not EditorMain.ModelName(idc - 1) = 9 Then
                Call dgvPData_CellEnter(dgvPData(idc - 1), New DataGridViewCellEventArgs(1, 0))
                Me.ActiveControl = dgvPData(idc - 1)
                Exit For
            End If
        Next
    End Sub
    '******************************************************************************************
    '   ID 選択用パネル上にｾｯﾄする ID のツールチップ設定
    ' ID : ID インデックス   {1 - 14}
    '******************************************************************************************
    Public Sub SetIDToolTip(ByVal ID As Object)

        ' ID arrives as Object, so ID - 1 and the FixedInfo calls rely on late binding. The value
        ' must be 1 to 14, or lblSelID(ID - 1) is out of range. The tooltip joins the model and
        ' serial strings from FixedInfo with the left and right parts supplied by EditorMain.
        ToolTip1.SetToolTip(Me.lblSelID(ID - 1), _
                               "ID " & ID.ToString & " : " & FixedInfo.GetModelString(ID) & " ,  SPoint_no. : " & FixedInfo.GetSerialString(ID) & ControlChars.CrLf & _
                                 EditorMain.ToolTipPDID_L() & EditorMain.ToolTipPDID_R())

    End Sub
    '****************************************************************
    ' IDポイントデータ 用パネル 表示
    '****************************************************************
    Public Sub PointPanel()

        ' For each ID 1 to 14, the loop first draws its point data with OneIDPointDisp, then
        ' colours its panel.
        For idc As Integer = 1 To 14
            '-------------------------------------------------------------------------------------------------------------
            OneIDPointDisp(idc)
            '--------------------------------------------------------------------------------------------------------------------
            If EditorMain.PointModifyFlag(idc - 1) = 1 Then
                ' A PointModifyFlag of exactly 1 marks the ID's panel with MatchColor. Any other
                ' value, including 0, leaves it white.
                pnlID(idc - 1).BackColor = EditorMain.DefineClass.MatchColor
            Else
                pnlID(idc - 1).BackColor = Color.White
            End If
        Next

    End Sub

#End Region

End Class
