' Runs when the batch dialog loads and prepares it for batch reading and writing across IDs 1 to
' 14. It pauses the main editor's monitoring and attaches the thread-end event handlers. It then
' gathers the designer's checkboxes, panels and picture boxes into arrays whose row is the ID
' minus one, and gives each control a Japanese or English tooltip. For every connected ID it
' queries three lock states through EditorMain.LockComSend, shows them as icons and keeps them in
' LockFlg. Last, it colors the ID panels, enables the batch buttons only when something is
' connected, and puts the monitoring flag back as it was.
Imports System.Threading

Partial Public Class FileBatDlg
    Inherits System.Windows.Forms.Form

#Region "Form Loadの処理"
    ''' <summary>
    ''' Formがロードされる時の処理です
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ScriptBatTrnsDlg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' i runs 1 to 14 as an ID number and j runs 1 to 8 as a script number; every array access
        ' subtracts one, because all the arrays built here are zero-based.
        Dim i, j As Integer
        ' MonitorTemp keeps the MonitorStop value found on entry, so the end of this routine can
        ' restore it whether monitoring was already stopped or not.
        Dim MonitorTemp As Boolean
        ' lck stays False unless IsReceiveMotorCont reports True; once True, it sends every ID
        ' through the branch that hides the lock icons.
        Dim lck As Boolean = False

        ' The flag is read before it is overwritten; otherwise the original state would be lost
        ' and could not be restored at the end.
        MonitorTemp = EditorMain.MonitorStop
        EditorMain.MonitorStop = True
        ' The pause happens only when at least one of the three monitor checkboxes is on and
        ' monitoring was not already stopped on entry.
        If EditorMain.cbxPrgStatus.Checked Or EditorMain.cbxMonitorON.Checked Or EditorMain.cbxIOMonitor.Checked Then
            If MonitorTemp = False Then
                ' The wait is the monitor time in milliseconds, as Thread.Sleep takes it: a value
                ' of 200 pauses 0.2 s. It runs on the UI thread before any LockComSend exchange
                ' starts below, so the form stays unresponsive for that time.
                Thread.Sleep(Convert.ToInt32(EditorMain.nudMonitorTime.Value))
            End If
        End If

        ' The wait cursor stays on through the lock queries and is set back to the arrow near the
        ' end of this routine.
        Me.Cursor = Cursors.WaitCursor

        'ウィンドウアイコンの変更
        If EditorMain.Mainte_Mode = 1 Then
            ' Only Mainte_Mode 1 swaps the window icon; any other value keeps the designer's icon.
            Me.Icon = My.Resources.SEED2ndMaintenance
        End If

        '読込みスレッドイベント処理定義
        AddHandler OneFileReadEnd, AddressOf FileReadControl_Handler
        '書込みスレッドイベント処理定義
        AddHandler OneFileWriteEnd, AddressOf FileWriteControl_Handler

        '読込みスレッドイベント処理定義
        AddHandler OneReadEnd, AddressOf ReadControl_Handler
        '書込みスレッドイベント処理定義
        AddHandler OneWriteEnd, AddressOf WriteControl_Handler

        'チェックボックスグループ
        cbxCnfAll = New CheckBox() {cbxBC, cbxMC}
        ' DisplayLanguge 0 selects the Japanese tooltip text and any other value selects English.
        ' The same test repeats for each group below, and each string array must keep the order
        ' and length of its checkbox array, because tips are paired with controls by index.
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            TlTpcbxCnfAll = New String() {"全てのIDの基本設定の選択/解除をします。", "全てのIDのモータ初期設定の選択/解除をします。"}
        Else
            TlTpcbxCnfAll = New String() {"Select the All ID Basic Setup.", "Select the All ID Motor Initial Setup."}
        End If
        ' Index 0 of cbxCnfAll is the all-ID basic setup box (cbxBC) and index 1 the all-ID motor
        ' initial setup box (cbxMC), matching the order of the two tooltip strings.
        ToolTip1.SetToolTip(cbxCnfAll(0), TlTpcbxCnfAll(0))
        ToolTip1.SetToolTip(cbxCnfAll(1), TlTpcbxCnfAll(1))

        ' The eight all-ID script checkboxes sit in script order, so script n is at index n - 1.
        cbxScrAll = New CheckBox() {cbxScr1, cbxScr2, cbxScr3, cbxScr4, cbxScr5, cbxScr6, cbxScr7, cbxScr8}
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            TlTpcbxScrAll = New String() {"全てのIDのスクリプト1を選択/解除します。", "全てのIDのスクリプト2を選択/解除します。", "全てのIDのスクリプト3を選択/解除します。", "全てのIDのスクリプト4を選択/解除します。",
                                          "全てのIDのスクリプト5を選択/解除します。", "全てのIDのスクリプト6を選択/解除します。", "全てのIDのスクリプト7を選択/解除します。", "全てのIDのスクリプト8を選択/解除します。"}
        Else
            TlTpcbxScrAll = New String() {"Select Script 1 of All ID.", "Select Script 2 of All ID.", "Select Script 3 of All ID.", "Select Script 4 of All ID.",
                                          "Select Script 5 of All ID.", "Select Script 6 of All ID.", "Select Script 7 of All ID.", "Select Script 8 of All ID."}
        End If
        For j = 1 To 8
            ' With j = 3 this pairs cbxScr3 with the third string, the one for script 3.
            ToolTip1.SetToolTip(cbxScrAll(j - 1), TlTpcbxScrAll(j - 1))
        Next

        ' IDs 10 to 14 use the suffixes A to E in the control names, so index 9 holds cbxIDA for
        ' ID10 and index 13 holds cbxIDE for ID14.
        cbxID = New CheckBox() {cbxID1, cbxID2, cbxID3, cbxID4, cbxID5, cbxID6, cbxID7, cbxID8, cbxID9, cbxIDA, cbxIDB, cbxIDC, cbxIDD, cbxIDE}
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            TlTpcbxID = New String() {"ID1の基本設定、モータ初期設定、スクリプト、ポイントデータを選択/解除します。",
                                      "ID2の基本設定、モータ初期設定、スクリプト、ポイントデータを選択/解除します。",
                                      "ID3の基本設定、モータ初期設定、スクリプト、ポイントデータを選択/解除します。",
                                      "ID4の基本設定、モータ初期設定、スクリプト、ポイントデータを選択/解除します。",
                                      "ID5の基本設定、モータ初期設定、スクリプト、ポイントデータを選択/解除します。",
                                      "ID6の基本設定、モータ初期設定、スクリプト、ポイントデータを選択/解除します。",
                                      "ID7の基本設定、モータ初期設定、スクリプト、ポイントデータを選択/解除します。",
                                      "ID8の基本設定、モータ初期設定、スクリプト、ポイントデータを選択/解除します。",
                                      "ID9の基本設定、モータ初期設定、スクリプト、ポイントデータを選択/解除します。",
                                      "ID10の基本設定、モータ初期設定、スクリプト、ポイントデータを選択/解除します。",
                                      "ID11の基本設定、モータ初期設定、スクリプト、ポイントデータを選択/解除します。",
                                      "ID12の基本設定、モータ初期設定、スクリプト、ポイントデータを選択/解除します。",
                                      "ID13の基本設定、モータ初期設定、スクリプト、ポイントデータを選択/解除します。",
                                      "ID14の基本設定、モータ初期設定、スクリプト、ポイントデータを選択/解除します。"}
        Else
            TlTpcbxID = New String() {"Select Basic Setup, Motor Initial Setup, Script and point data of ID1.",
                                      "Select Basic Setup, Motor Initial Setup, Script and point data of ID2.",
                                      "Select Basic Setup, Motor Initial Setup, Script and point data of ID3.",
                                      "Select Basic Setup, Motor Initial Setup, Script and point data of ID4.",
                                      "Select Basic Setup, Motor Initial Setup, Script and point data of ID5.",
                                      "Select Basic Setup, Motor Initial Setup, Script and point data of ID6.",
                                      "Select Basic Setup, Motor Initial Setup, Script and point data of ID7.",
                                      "Select Basic Setup, Motor Initial Setup, Script and point data of ID8.",
                                      "Select Basic Setup, Motor Initial Setup, Script and point data of ID9.",
                                      "Select Basic Setup, Motor Initial Setup, Script and point data of ID10.",
                                      "Select Basic Setup, Motor Initial Setup, Script and point data of ID11.",
                                      "Select Basic Setup, Motor Initial Setup, Script and point data of ID12.",
                                      "Select Basic Setup, Motor Initial Setup, Script and point data of ID13.",
                                      "Select Basic Setup, Motor Initial Setup, Script and point data of ID14."}
        End If

        ' cbxCnf is 14 rows by 2 columns: column 0 is the basic setup box and column 1 the motor
        ' initial setup box of the ID in that row.
        cbxCnf = New CheckBox(,) {{cbxBC1, cbxMC1}, {cbxBC2, cbxMC2}, {cbxBC3, cbxMC3}, {cbxBC4, cbxMC4}, {cbxBC5, cbxMC5}, {cbxBC6, cbxMC6}, {cbxBC7, cbxMC7},
                                  {cbxBC8, cbxMC8}, {cbxBC9, cbxMC9}, {cbxBCA, cbxMCA}, {cbxBCB, cbxMCB}, {cbxBCC, cbxMCC}, {cbxBCD, cbxMCD}, {cbxBCE, cbxMCE}}
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            TlTpcbxCnf = New String(,) {{"ID1の基本設定の選択/解除をします。", "ID1のモータ初期設定の選択/解除をします。"},
                                        {"ID2の基本設定の選択/解除をします。", "ID2のモータ初期設定の選択/解除をします。"},
                                        {"ID3の基本設定の選択/解除をします。", "ID3のモータ初期設定の選択/解除をします。"},
                                        {"ID4の基本設定の選択/解除をします。", "ID4のモータ初期設定の選択/解除をします。"},
                                        {"ID5の基本設定の選択/解除をします。", "ID5のモータ初期設定の選択/解除をします。"},
                                        {"ID6の基本設定の選択/解除をします。", "ID6のモータ初期設定の選択/解除をします。"},
                                        {"ID7の基本設定の選択/解除をします。", "ID7のモータ初期設定の選択/解除をします。"},
                                        {"ID8の基本設定の選択/解除をします。", "ID8のモータ初期設定の選択/解除をします。"},
                                        {"ID9の基本設定の選択/解除をします。", "ID9のモータ初期設定の選択/解除をします。"},
                                        {"ID10の基本設定の選択/解除をします。", "ID10のモータ初期設定の選択/解除をします。"},
                                        {"ID11の基本設定の選択/解除をします。", "ID11のモータ初期設定の選択/解除をします。"},
                                        {"ID12の基本設定の選択/解除をします。", "ID12のモータ初期設定の選択/解除をします。"},
                                        {"ID13の基本設定の選択/解除をします。", "ID13のモータ初期設定の選択/解除をします。"},
                                        {"ID14の基本設定の選択/解除をします。", "ID14のモータ初期設定の選択/解除をします。"}}
        Else
            TlTpcbxCnf = New String(,) {{"Select Basic Setup of ID1.", "Select Motor Initial Setup of ID1."},
                                        {"Select Basic Setup of ID2.", "Select Motor Initial Setup of ID2."},
                                        {"Select Basic Setup of ID3.", "Select Motor Initial Setup of ID3."},
                                        {"Select Basic Setup of ID4.", "Select Motor Initial Setup of ID4."},
                                        {"Select Basic Setup of ID5.", "Select Motor Initial Setup of ID5."},
                                        {"Select Basic Setup of ID6.", "Select Motor Initial Setup of ID6."},
                                        {"Select Basic Setup of ID7.", "Select Motor Initial Setup of ID7."},
                                        {"Select Basic Setup of ID8.", "Select Motor Initial Setup of ID8."},
                                        {"Select Basic Setup of ID9.", "Select Motor Initial Setup of ID9."},
                                        {"Select Basic Setup of ID10.", "Select Motor Initial Setup of ID10."},
                                        {"Select Basic Setup of ID11.", "Select Motor Initial Setup of ID11."},
                                        {"Select Basic Setup of ID12.", "Select Motor Initial Setup of ID12."},
                                        {"Select Basic Setup of ID13.", "Select Motor Initial Setup of ID13."},
                                        {"Select Basic Setup of ID14.", "Select Motor Initial Setup of ID14."}}
        End If

        ' cbxScr is 14 rows by 9 columns: columns 0 to 7 are scripts 1 to 8, and column 8 is the
        ' ID's point data checkbox. That is the same control stored in cbxPd, so cbxScr(9, 8) and
        ' cbxPd(9) are both cbxPointA.
        cbxScr = New CheckBox(,) {{cbxSc11, cbxSc12, cbxSc13, cbxSc14, cbxSc15, cbxSc16, cbxSc17, cbxSc18, cbxPoint1},
                                  {cbxSc21, cbxSc22, cbxSc23, cbxSc24, cbxSc25, cbxSc26, cbxSc27, cbxSc28, cbxPoint2},
                                  {cbxSc31, cbxSc32, cbxSc33, cbxSc34, cbxSc35, cbxSc36, cbxSc37, cbxSc38, cbxPoint3},
                                  {cbxSc41, cbxSc42, cbxSc43, cbxSc44, cbxSc45, cbxSc46, cbxSc47, cbxSc48, cbxPoint4},
                                  {cbxSc51, cbxSc52, cbxSc53, cbxSc54, cbxSc55, cbxSc56, cbxSc57, cbxSc58, cbxPoint5},
                                  {cbxSc61, cbxSc62, cbxSc63, cbxSc64, cbxSc65, cbxSc66, cbxSc67, cbxSc68, cbxPoint6},
                                  {cbxSc71, cbxSc72, cbxSc73, cbxSc74, cbxSc75, cbxSc76, cbxSc77, cbxSc78, cbxPoint7},
                                  {cbxSc81, cbxSc82, cbxSc83, cbxSc84, cbxSc85, cbxSc86, cbxSc87, cbxSc88, cbxPoint8},
                                  {cbxSc91, cbxSc92, cbxSc93, cbxSc94, cbxSc95, cbxSc96, cbxSc97, cbxSc98, cbxPoint9},
                                  {cbxScA1, cbxScA2, cbxScA3, cbxScA4, cbxScA5, cbxScA6, cbxScA7, cbxScA8, cbxPointA},
                                  {cbxScB1, cbxScB2, cbxScB3, cbxScB4, cbxScB5, cbxScB6, cbxScB7, cbxScB8, cbxPointB},
                                  {cbxScC1, cbxScC2, cbxScC3, cbxScC4, cbxScC5, cbxScC6, cbxScC7, cbxScC8, cbxPointC},
                                  {cbxScD1, cbxScD2, cbxScD3, cbxScD4, cbxScD5, cbxScD6, cbxScD7, cbxScD8, cbxPointD},
                                  {cbxScE1, cbxScE2, cbxScE3, cbxScE4, cbxScE5, cbxScE6, cbxScE7, cbxScE8, cbxPointE}}
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            ' TlTpcbxScr has only eight columns, so it holds tips for the scripts and none for the
            ' point data column of cbxScr.
            TlTpcbxScr = New String(,) {{"ID1のスクリプト1を選択/解除します。", "ID1のスクリプト2を選択/解除します。", "ID1のスクリプト3を選択/解除します。", "ID1のスクリプト4を選択/解除します。", "ID1のスクリプト5を選択/解除します。", "ID1のスクリプト6を選択/解除します。", "ID1のスクリプト7を選択/解除します。", "ID1のスクリプト8を選択/解除します。"},
                                        {"ID2のスクリプト1を選択/解除します。", "ID2のスクリプト2を選択/解除します。", "ID2のスクリプト3を選択/解除します。", "ID2のスクリプト4を選択/解除します。", "ID2のスクリプト5を選択/解除します。", "ID2のスクリプト6を選択/解除します。", "ID2のスクリプト7を選択/解除します。", "ID2のスクリプト8を選択/解除します。"},
                                        {"ID3のスクリプト1を選択/解除します。", "ID3のスクリプト2を選択/解除します。", "ID3のスクリプト3を選択/解除します。", "ID3のスクリプト4を選択/解除します。", "ID3のスクリプト5を選択/解除します。", "ID3のスクリプト6を選択/解除します。", "ID3のスクリプト7を選択/解除します。", "ID3のスクリプト8を選択/解除します。"},
                                        {"ID4のスクリプト1を選択/解除します。", "ID4のスクリプト2を選択/解除します。", "ID4のスクリプト3を選択/解除します。", "ID4のスクリプト4を選択/解除します。", "ID4のスクリプト5を選択/解除します。", "ID4のスクリプト6を選択/解除します。", "ID4のスクリプト7を選択/解除します。", "ID4のスクリプト8を選択/解除します。"},
                                        {"ID5のスクリプト1を選択/解除します。", "ID5のスクリプト2を選択/解除します。", "ID5のスクリプト3を選択/解除します。", "ID5のスクリプト4を選択/解除します。", "ID5のスクリプト5を選択/解除します。", "ID5のスクリプト6を選択/解除します。", "ID5のスクリプト7を選択/解除します。", "ID5のスクリプト8を選択/解除します。"},
                                        {"ID6のスクリプト1を選択/解除します。", "ID6のスクリプト2を選択/解除します。", "ID6のスクリプト3を選択/解除します。", "ID6のスクリプト4を選択/解除します。", "ID6のスクリプト5を選択/解除します。", "ID6のスクリプト6を選択/解除します。", "ID6のスクリプト7を選択/解除します。", "ID6のスクリプト8を選択/解除します。"},
                                        {"ID7のスクリプト1を選択/解除します。", "ID7のスクリプト2を選択/解除します。", "ID7のスクリプト3を選択/解除します。", "ID7のスクリプト4を選択/解除します。", "ID7のスクリプト5を選択/解除します。", "ID7のスクリプト6を選択/解除します。", "ID7のスクリプト7を選択/解除します。", "ID7のスクリプト8を選択/解除します。"},
                                        {"ID8のスクリプト1を選択/解除します。", "ID8のスクリプト2を選択/解除します。", "ID8のスクリプト3を選択/解除します。", "ID8のスクリプト4を選択/解除します。", "ID8のスクリプト5を選択/解除します。", "ID8のスクリプト6を選択/解除します。", "ID8のスクリプト7を選択/解除します。", "ID8のスクリプト8を選択/解除します。"},
                                        {"ID9のスクリプト1を選択/解除します。", "ID9のスクリプト2を選択/解除します。", "ID9のスクリプト3を選択/解除します。", "ID9のスクリプト4を選択/解除します。", "ID9のスクリプト5を選択/解除します。", "ID9のスクリプト6を選択/解除します。", "ID9のスクリプト7を選択/解除します。", "ID9のスクリプト8を選択/解除します。"},
                                        {"ID10のスクリプト1を選択/解除します。", "ID10のスクリプト2を選択/解除します。", "ID10のスクリプト3を選択/解除します。", "ID10のスクリプト4を選択/解除します。", "ID10のスクリプト5を選択/解除します。", "ID10のスクリプト6を選択/解除します。", "ID10のスクリプト7を選択/解除します。", "ID10のスクリプト8を選択/解除します。"},
                                        {"ID11のスクリプト1を選択/解除します。", "ID11のスクリプト2を選択/解除します。", "ID11のスクリプト3を選択/解除します。", "ID11のスクリプト4を選択/解除します。", "ID11のスクリプト5を選択/解除します。", "ID11のスクリプト6を選択/解除します。", "ID11のスクリプト7を選択/解除します。", "ID11のスクリプト8を選択/解除します。"},
                                        {"ID12のスクリプト1を選択/解除します。", "ID12のスクリプト2を選択/解除します。", "ID12のスクリプト3を選択/解除します。", "ID12のスクリプト4を選択/解除します。", "ID12のスクリプト5を選択/解除します。", "ID12のスクリプト6を選択/解除します。", "ID12のスクリプト7を選択/解除します。", "ID12のスクリプト8を選択/解除します。"},
                                        {"ID13のスクリプト1を選択/解除します。", "ID13のスクリプト2を選択/解除します。", "ID13のスクリプト3を選択/解除します。", "ID13のスクリプト4を選択/解除します。", "ID13のスクリプト5を選択/解除します。", "ID13のスクリプト6を選択/解除します。", "ID13のスクリプト7を選択/解除します。", "ID13のスクリプト8を選択/解除します。"},
                                        {"ID14のスクリプト1を選択/解除します。", "ID14のスクリプト2を選択/解除します。", "ID14のスクリプト3を選択/解除します。", "ID14のスクリプト4を選択/解除します。", "ID14のスクリプト5を選択/解除します。", "ID14のスクリプト6を選択/解除します。", "ID14のスクリプト7を選択/解除します。", "ID14のスクリプト8を選択/解除します。"}}
        Else
            TlTpcbxScr = New String(,) {{"Select Script 1 of ID1.", "Select Script 2 of ID1.", "Select Script 3 of ID1.", "Select Script 4 of ID1.", "Select Script 5 of ID1.", "Select Script 6 of ID1.", "Select Script 7 of ID1.", "Select Script 8 of ID1."},
                                        {"Select Script 1 of ID2.", "Select Script 2 of ID2.", "Select Script 3 of ID2.", "Select Script 4 of ID2.", "Select Script 5 of ID2.", "Select Script 6 of ID2.", "Select Script 7 of ID2.", "Select Script 8 of ID2."},
                                        {"Select Script 1 of ID3.", "Select Script 2 of ID3.", "Select Script 3 of ID3.", "Select Script 4 of ID3.", "Select Script 5 of ID3.", "Select Script 6 of ID3.", "Select Script 7 of ID3.", "Select Script 8 of ID3."},
                                        {"Select Script 1 of ID4.", "Select Script 2 of ID4.", "Select Script 3 of ID4.", "Select Script 4 of ID4.", "Select Script 5 of ID4.", "Select Script 6 of ID4.", "Select Script 7 of ID4.", "Select Script 8 of ID4."},
                                        {"Select Script 1 of ID5.", "Select Script 2 of ID5.", "Select Script 3 of ID5.", "Select Script 4 of ID5.", "Select Script 5 of ID5.", "Select Script 6 of ID5.", "Select Script 7 of ID5.", "Select Script 8 of ID5."},
                                        {"Select Script 1 of ID6.", "Select Script 2 of ID6.", "Select Script 3 of ID6.", "Select Script 4 of ID6.", "Select Script 5 of ID6.", "Select Script 6 of ID6.", "Select Script 7 of ID6.", "Select Script 8 of ID6."},
                                        {"Select Script 1 of ID7.", "Select Script 2 of ID7.", "Select Script 3 of ID7.", "Select Script 4 of ID7.", "Select Script 5 of ID7.", "Select Script 6 of ID7.", "Select Script 7 of ID7.", "Select Script 8 of ID7."},
                                        {"Select Script 1 of ID8.", "Select Script 2 of ID8.", "Select Script 3 of ID8.", "Select Script 4 of ID8.", "Select Script 5 of ID8.", "Select Script 6 of ID8.", "Select Script 7 of ID8.", "Select Script 8 of ID8."},
                                        {"Select Script 1 of ID9.", "Select Script 2 of ID9.", "Select Script 3 of ID9.", "Select Script 4 of ID9.", "Select Script 5 of ID9.", "Select Script 6 of ID9.", "Select Script 7 of ID9.", "Select Script 8 of ID9."},
                                        {"Select Script 1 of ID10.", "Select Script 2 of ID10.", "Select Script 3 of ID10.", "Select Script 4 of ID10.", "Select Script 5 of ID10.", "Select Script 6 of ID10.", "Select Script 7 of ID10.", "Select Script 8 of ID10."},
                                        {"Select Script 1 of ID11.", "Select Script 2 of ID11.", "Select Script 3 of ID11.", "Select Script 4 of ID11.", "Select Script 5 of ID11.", "Select Script 6 of ID11.", "Select Script 7 of ID11.", "Select Script 8 of ID11."},
                                        {"Select Script 1 of ID12.", "Select Script 2 of ID12.", "Select Script 3 of ID12.", "Select Script 4 of ID12.", "Select Script 5 of ID12.", "Select Script 6 of ID12.", "Select Script 7 of ID12.", "Select Script 8 of ID12."},
                                        {"Select Script 1 of ID13.", "Select Script 2 of ID13.", "Select Script 3 of ID13.", "Select Script 4 of ID13.", "Select Script 5 of ID13.", "Select Script 6 of ID13.", "Select Script 7 of ID13.", "Select Script 8 of ID13."},
                                        {"Select Script 1 of ID14.", "Select Script 2 of ID14.", "Select Script 3 of ID14.", "Select Script 4 of ID14.", "Select Script 5 of ID14.", "Select Script 6 of ID14.", "Select Script 7 of ID14.", "Select Script 8 of ID14."}}
        End If

        ' cbxPd repeats column 8 of cbxScr as a one-dimensional array, so point data tooltips can
        ' be set by ID alone.
        cbxPd = New CheckBox() {cbxPoint1, cbxPoint2, cbxPoint3, cbxPoint4, cbxPoint5, cbxPoint6, cbxPoint7, cbxPoint8, cbxPoint9, cbxPointA, cbxPointB, cbxPointC, cbxPointD, cbxPointE}
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            TlTpcbxPd = New String() {"ID1のポイントデータを選択/解除します。", "ID2のポイントデータを選択/解除します。", "ID3のポイントデータを選択/解除します。", "ID4のポイントデータを選択/解除します。",
                                      "ID5のポイントデータを選択/解除します。", "ID6のポイントデータを選択/解除します。", "ID7のポイントデータを選択/解除します。", "ID8のポイントデータを選択/解除します。",
                                      "ID9のポイントデータを選択/解除します。", "ID10のポイントデータを選択/解除します。", "ID11のポイントデータを選択/解除します。", "ID12のポイントデータを選択/解除します。",
                                      "ID13のポイントデータを選択/解除します。", "ID14のポイントデータを選択/解除します。"}
        Else
            TlTpcbxPd = New String() {"Select Point data of ID1.", "Select Point data of ID2.", "Select Point data of ID3.", "Select Point data of ID4.",
                                      "Select Point data of ID5.", "Select Point data of ID6.", "Select Point data of ID7.", "Select Point data of ID8.",
                                      "Select Point data of ID9.", "Select Point data of ID10.", "Select Point data of ID11.", "Select Point data of ID12.",
                                      "Select Point data of ID13.", "Select Point data of ID14."}
        End If

        ' Each pass sets every tooltip of one ID. For example, i = 14 works on row 13: cbxIDE,
        ' cbxBCE, cbxMCE, cbxScE1 to cbxScE8 and cbxPointE.
        For i = 1 To 14
            ToolTip1.SetToolTip(cbxID(i - 1), TlTpcbxID(i - 1))
            ToolTip1.SetToolTip(cbxCnf(i - 1, 0), TlTpcbxCnf(i - 1, 0))
            ToolTip1.SetToolTip(cbxCnf(i - 1, 1), TlTpcbxCnf(i - 1, 1))
            ' The inner loop stops at 8, so column 8 of cbxScr is never paired with TlTpcbxScr,
            ' which has no ninth column; the point data box gets its tip from cbxPd instead.
            For j = 1 To 8
                ToolTip1.SetToolTip(cbxScr(i - 1, j - 1), TlTpcbxScr(i - 1, j - 1))
            Next
            ToolTip1.SetToolTip(cbxPd(i - 1), TlTpcbxPd(i - 1))
        Next

        ' pnlIDTbl has one row per ID: column 0 is the ID's own panel, followed by its C, S and P
        ' panels, and all four are colored by connection state further down.
        pnlIDTbl = New Panel(,) {{pnlID1, pnlID1C, pnlID1S, pnlID1P}, {pnlID2, pnlID2C, pnlID2S, pnlID2P}, {pnlID3, pnlID3C, pnlID3S, pnlID3P},
                                 {pnlID4, pnlID4C, pnlID4S, pnlID4P}, {pnlID5, pnlID5C, pnlID5S, pnlID5P}, {pnlID6, pnlID6C, pnlID6S, pnlID6P},
                                 {pnlID7, pnlID7C, pnlID7S, pnlID7P}, {pnlID8, pnlID8C, pnlID8S, pnlID8P}, {pnlID9, pnlID9C, pnlID9S, pnlID9P},
                                 {pnlIDA, pnlIDAC, pnlIDAS, pnlIDAP}, {pnlIDB, pnlIDBC, pnlIDBS, pnlIDBP}, {pnlIDC, pnlIDCC, pnlIDCS, pnlIDCP},
                                 {pnlIDD, pnlIDDC, pnlIDDS, pnlIDDP}, {pnlIDE, pnlIDEC, pnlIDES, pnlIDEP}}
        ' pbxLock has the same 14 by 3 layout as LockFlg. Column 0 is the basic setup lock, column
        ' 1 the motor initial setup lock and column 2 the program lock, as the section comments
        ' below label them.
        pbxLock = New PictureBox(,) {{pbxBC1, pbxMC1, pbxSC1}, {pbxBC2, pbxMC2, pbxSC2}, {pbxBC3, pbxMC3, pbxSC3}, {pbxBC4, pbxMC4, pbxSC4},
                                     {pbxBC5, pbxMC5, pbxSC5}, {pbxBC6, pbxMC6, pbxSC6}, {pbxBC7, pbxMC7, pbxSC7}, {pbxBC8, pbxMC8, pbxSC8},
                                     {pbxBC9, pbxMC9, pbxSC9}, {pbxBC10, pbxMC10, pbxSC10}, {pbxBC11, pbxMC11, pbxSC11}, {pbxBC12, pbxMC12, pbxSC12},
                                     {pbxBC13, pbxMC13, pbxSC13}, {pbxBC14, pbxMC14, pbxSC14}}

        ' The check runs once, before the loop. When it returns True, an information message is
        ' shown and no lock query is sent for any ID.
        lck = EditorMain.IsReceiveMotorCont()
        If lck = True Then
            EditorMain.MessageBx(EditorMain.CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_INDICATE_LOCK, EditorMain.TTL_COM_PORT, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        For i = 1 To 14
            ' A lock query is made only when ConnectedID for the ID is nonzero and lck is False;
            ' all other IDs fall through to the clearing branch.
            If EditorMain.ConnectedID(i - 1) <> 0 And lck = False Then
                '基本設定
                Try
                    ' The ID goes in 1-based (i), and the second argument is the lock slot, the
                    ' same index as the LockFlg and pbxLock column the result is stored in. Each
                    ' slot has its own Try, so an exception shows its message and the following
                    ' slots and IDs are still queried.
                    LockFlg(i - 1, 0) = EditorMain.LockComSend(i, 0, 2, 0)
                    If LockFlg(i - 1, 0) = 0 Then '鍵情報が0：Lock
                        pbxLock(i - 1, 0).Image = My.Resources.Locked_Red
                        ' The ID number fills the format item of the unlock-hint template, which
                        ' follows the locked text on a new line.
                        ToolTip1.SetToolTip(pbxLock(i - 1, 0), EditorMain.TOOLTip_LOCKED_CANNOT_WRITE & vbCrLf & String.Format(EditorMain.TOOLTip_UNLOCK_BASIC_SETUP_MOUSE, i.ToString))
                    ElseIf LockFlg(i - 1, 0) = 1 Then   '鍵情報が1：Unlock
                        pbxLock(i - 1, 0).Image = My.Resources.Unlocked_Green
                        ToolTip1.SetToolTip(pbxLock(i - 1, 0), EditorMain.TOOLTip_UNLOCKED + vbCrLf + String.Format(EditorMain.TOOLTip_LOCK_BASIC_SETUP_MOUSE, i.ToString))
                    End If
                    ' The icon is made visible whatever the result; a value other than 0 or 1
                    ' leaves the image and tooltip as they were.
                    pbxLock(i - 1, 0).Visible = True
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
                '初期設定
                Try
                    ' For models 7 and 8 the motor setup lock is not queried. The slot shows the
                    ' plain Locked image with a not-supported tooltip, and LockFlg is set to 3, a
                    ' value the queries here never produce. Visible is not changed in this branch.
                    If EditorMain.ModelName(i - 1) = 7 Or EditorMain.ModelName(i - 1) = 8 Then
                        '鍵設定調査不可
                        pbxLock(i - 1, 1).Image = My.Resources.Locked
                        ToolTip1.SetToolTip(pbxLock(i - 1, 1), EditorMain.ToolTip_MS_NO_SUPPORT_MOTOR)
                        LockFlg(i - 1, 1) = 3
                    Else
                        LockFlg(i - 1, 1) = EditorMain.LockComSend(i, 1, 2, 0)
                        If LockFlg(i - 1, 1) = 0 Then '鍵情報が0：Lock
                            pbxLock(i - 1, 1).Image = My.Resources.Locked_Red
                            ToolTip1.SetToolTip(pbxLock(i - 1, 1), EditorMain.TOOLTip_LOCKED_CANNOT_WRITE + vbCrLf + String.Format(EditorMain.TOOLTip_UNLOCK_MOTOR_SETUP_MOUSE, i.ToString))
                        ElseIf LockFlg(i - 1, 1) = 1 Then   '鍵情報が1：Unlock
                            pbxLock(i - 1, 1).Image = My.Resources.Unlocked_Green
                            ToolTip1.SetToolTip(pbxLock(i - 1, 1), EditorMain.TOOLTip_UNLOCKED + vbCrLf + String.Format(EditorMain.TOOLTip_LOCK_MOTOR_SETUP_MOUSE, i.ToString))
                        End If
                        pbxLock(i - 1, 1).Visible = True
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
                'プログラム(詳細設定)
                Try
                    ' The program slot tests only for 0: every other result, not just 1, takes the
                    ' Else and shows the green unlocked icon. In this the slot differs from the
                    ' two slots above.
                    LockFlg(i - 1, 2) = EditorMain.LockComSend(i, 2, 2, 0)
                    If LockFlg(i - 1, 2) = 0 Then '鍵情報が0：Lock
                        pbxLock(i - 1, 2).Image = My.Resources.Locked_Red
                        ToolTip1.SetToolTip(pbxLock(i - 1, 2), EditorMain.TOOLTip_LOCKED_CANNOT_WRITE + vbCrLf + String.Format(EditorMain.TOOLTip_UNLOCK_PROGRAM_MOUSE, i.ToString))
                    Else    '鍵情報が1：Unlock
                        pbxLock(i - 1, 2).Image = My.Resources.Unlocked_Green
                        ToolTip1.SetToolTip(pbxLock(i - 1, 2), EditorMain.TOOLTip_UNLOCKED + vbCrLf + String.Format(EditorMain.TOOLTip_LOCK_PROGRAM_MOUSE, i.ToString))
                    End If
                    pbxLock(i - 1, 2).Visible = True
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    ' The image is disposed, then cleared, the tooltip emptied and the slot reset
                    ' to 0, but only when an image is present. A box that never held an image
                    ' keeps whatever LockFlg value it had, and Visible is set False in both cases.
                    If pbxLock(i - 1, 0).Image IsNot Nothing Then
                        pbxLock(i - 1, 0).Image.Dispose()
                        pbxLock(i - 1, 0).Image = Nothing
                        ToolTip1.SetToolTip(pbxLock(i - 1, 0), "")
                        LockFlg(i - 1, 0) = 0
                    End If
                    pbxLock(i - 1, 0).Visible = False
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
                Try
                    ' Same clearing as slot 0, applied to the motor initial setup lock.
                    If pbxLock(i - 1, 1).Image IsNot Nothing Then
                        pbxLock(i - 1, 1).Image.Dispose()
                        pbxLock(i - 1, 1).Image = Nothing
                        ToolTip1.SetToolTip(pbxLock(i - 1, 1), "")
                        LockFlg(i - 1, 1) = 0
                    End If
                    pbxLock(i - 1, 1).Visible = False
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
                Try
                    ' Same clearing as slot 0, applied to the program lock.
                    If pbxLock(i - 1, 2).Image IsNot Nothing Then
                        pbxLock(i - 1, 2).Image.Dispose()
                        pbxLock(i - 1, 2).Image = Nothing
                        ToolTip1.SetToolTip(pbxLock(i - 1, 2), "")
                        LockFlg(i - 1, 2) = 0
                    End If
                    pbxLock(i - 1, 2).Visible = False
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Next
        ' DispID and DispScr take the ID and script number currently shown in the main editor.
        DispID = EditorMain.DispFixedID
        DispScr = Convert.ToInt32(EditorMain.nudScriptNo.Value)
        ' The progress bar pbRD starts hidden.
        pbRD.Visible = False
        ' bc captures cbxAll's designer background color before any coloring in this routine, so
        ' the original color is kept in a field.
        bc = cbxAll.BackColor
        btnBatRead.BackColor = Color.LightCyan
        btnBatWrite.BackColor = Color.PeachPuff
        btnAbort.BackColor = Color.LemonChiffon
        btnClose.BackColor = Color.FromArgb(192, 255, 192)
        ' The read and write positions and counters are zeroed on every load, so values left in
        ' these form fields from an earlier run do not carry over.
        ReadID = 0
        ReadScr = 0
        WriteID = 0
        WriteScr = 0
        SelectNumber = 0
        ReadCounter = 0
        WriteCounter = 0
        ' ConnectCount is rebuilt from zero in the loop below. With only IDs 1 and 3 connected it
        ' ends at 2.
        ConnectCount = 0
        For i = 1 To 14
            ' For a disconnected ID, the ID panel turns dark gray and its three sub-panels white.
            If EditorMain.ConnectedID(i - 1) = 0 Then
                pnlIDTbl(i - 1, 0).BackColor = Color.DarkGray
                pnlIDTbl(i - 1, 1).BackColor = Color.White
                pnlIDTbl(i - 1, 2).BackColor = Color.White
                pnlIDTbl(i - 1, 3).BackColor = Color.White
            Else
                ' Connected models 7 and 8 get a green scheme, the same model test used for the
                ' motor lock above; every other connected model gets the blue scheme.
                If EditorMain.ModelName(i - 1) = 7 Or EditorMain.ModelName(i - 1) = 8 Then
                    pnlIDTbl(i - 1, 0).BackColor = Color.DarkSeaGreen
                    pnlIDTbl(i - 1, 1).BackColor = Color.FromArgb(&HC1, &HF7, &HC1)
                    pnlIDTbl(i - 1, 2).BackColor = Color.FromArgb(&HC1, &HF7, &HC1)
                    pnlIDTbl(i - 1, 3).BackColor = Color.FromArgb(&HC1, &HF7, &HC1)
                Else
                    pnlIDTbl(i - 1, 0).BackColor = Color.LightSteelBlue
                    pnlIDTbl(i - 1, 1).BackColor = Color.LightCyan
                    pnlIDTbl(i - 1, 2).BackColor = Color.LightCyan
                    pnlIDTbl(i - 1, 3).BackColor = Color.LightCyan
                End If
                ' Only connected IDs are counted, whichever color scheme they got.
                ConnectCount += 1
            End If
        Next
        '未接続ならボタン無効
        If EditorMain.CANConnectState = 0 Or ConnectCount = 0 Then
            ' Both batch buttons are disabled when CANConnectState is 0 or no ID is connected. For
            ' example, a live CAN connection with every ConnectedID equal to 0 gives ConnectCount
            ' 0, so both buttons stay off.
            btnBatRead.Enabled = False
            btnBatWrite.Enabled = False
        Else
            ' Both buttons are enabled only when CANConnectState is nonzero and at least one ID is
            ' connected.
            btnBatRead.Enabled = True
            btnBatWrite.Enabled = True
        End If

        ' This ends the wait cursor started at the top, now that all lock queries are done.
        Me.Cursor = Cursors.Arrow

        ' Language runs after all control arrays and tooltips are in place. After it, MonitorStop
        ' gets back the value saved in MonitorTemp, which ends the pause begun at the top.
        Language()

        'モニタ機能を元に戻す
        EditorMain.MonitorStop = MonitorTemp

    End Sub
#End Region

End Class
