' Edits the point tables in EditorMain.PointData for 14 IDs; each ID has a grid dgvPData(id - 1)
' whose second column is the pulse position (PointData index 0) and whose third is the time (index
' 1). Handlers find the ID by matching the sender against dgvPData, cbxMaster or the context
' menu's source grid, then change the grid and PointData together, set PointModifyFlag to 0 and
' paint pnlID white. The menu handlers choose an ID through IDSelectDlg and then read SelectedID
' to clear, load or save that ID's table. Files hold one line per point, with position and time
' joined by SEPERATOR. iniDisp decides which of the two cell handlers acts.
Option Explicit On
Imports System.IO

Partial Public Class PointDataDlg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks a finished cell edit against limits that depend on the ID and stores accepted numbers
    ''' in PointData. It then always rewrites the cell from PointData and calls CompPointData, and
    ''' does nothing at all while iniDisp is True.
    ''' </summary>
    Private Sub dgvPData_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Dim dmy(DGV_DISP_LINES - 1, 2) As Object
        Dim id As Integer
        Dim row As Integer
        Dim col As Integer
        Dim col_str As String
        Dim val As Integer
        Dim CwLimit As Integer
        Dim CcwLimit As Integer
        Dim DrTyp As Integer
        Dim maxlmt As Integer
        Dim minlmt As Integer
        If iniDisp = True Then Exit Sub

        '選択ID取得
        For id = 1 To 14
            ' The loop stops on the grid that raised the event, so id is its 1-based ID; an event
            ' from dgvPData(2) gives id 3.
            If sender.Equals(dgvPData(id - 1)) = True Then Exit For
        Next

        DrTyp = EditorMain.CommonClass.SEED(id - 1).FSet.MtrCtrlType.Mode
        ' Model codes 3 to 6 with a motor control mode other than 3 or 4 limit positions to the
        ' signed 22-bit range (-2^21 to 2^21 - 1); every other case allows the signed 24-bit range
        ' (-2^23 to 2^23 - 1).
        If (EditorMain.ModelName(id - 1) = 3 Or EditorMain.ModelName(id - 1) = 4 Or EditorMain.ModelName(id - 1) = 5 Or EditorMain.ModelName(id - 1) = 6) And ((DrTyp <> 3) = True) And ((DrTyp <> 4) = True) Then
            minlmt = -2097152
            maxlmt = 2097151
        Else
            minlmt = -8388608
            maxlmt = 8388607
        End If

        ' Header cells report index -1 and are not checked, but CompPointData still runs for them.
        If e.RowIndex <> -1 Then
            row = e.RowIndex + 1

            ' A row past MaxPoint is clamped, and because of the ElseIf it skips all checking and
            ' storing.
            If row > EditorMain.DefineClass.MaxPoint Then
                row = EditorMain.DefineClass.MaxPoint
            ElseIf e.ColumnIndex <> -1 Then
                col = e.ColumnIndex + 1
                ' Column 1 is handled as column 2, so an event on it checks and rewrites the
                ' position cell of that row.
                If col = 1 Then
                    col = 2
                End If

                With dgvPData(id - 1).Rows(row - 1)
                    ' An emptied cell is taken as 0 before parsing. The typed text is read from
                    ' EditedFormattedValue: on Mono, Value still holds the old value here.
                    col_str = dgvPData(id - 1).Item(col - 1, row - 1).EditedFormattedValue.ToString()
                    If col_str = "" Then col_str = "0"

                    ' TryParse with the default integer style accepts an optional sign and
                    ' surrounding spaces, so " -12 " passes; "1.5", "1e3" or a value beyond Int32
                    ' goes to the non-numeric warning below.
                    If Integer.TryParse(col_str, val) Then

                        ' val is taken again from the same text through a double rounded away from
                        ' zero; for integer text such as "-12" this gives the same number.
                        val = Math.Round(Convert.ToDouble(col_str), MidpointRounding.AwayFromZero)

                        ' col - 2 maps the grid column to the last index of PointData: column 2 to
                        ' 0 (position) and column 3 to 1 (time).
                        If (col = 2) Then        'パルス設定
                            '1999/08/05 Mod 適正外変更 Start *.***************************
                            If val > maxlmt Or val < minlmt Then
                                ' A position outside the hardware range only gets a warning;
                                ' PointData keeps its old value, which the rewrite below puts back
                                ' in the cell.
                                WarningDlg.ButtonFlag = 1
                                WarningDlg.ErrMessage = String.Format(EditorMain.ERR_MSG_POINT_NUM_OVER(), id.ToString(), row.ToString(), minlmt.ToString(), maxlmt.ToString())
                                ' ShowDialog fails on a form that is already shown modelessly, so
                                ' the warning is hidden first; the same guard comes before every
                                ' WarningDlg.ShowDialog in this handler.
                                If WarningDlg.Visible And Not WarningDlg.Modal Then WarningDlg.Visible = False
                                WarningDlg.ShowDialog()
                            Else

                                ' CwLmt is used as the upper bound and CcwLmt as the lower one;
                                ' with 10000 and -10000, an entry of 12000 asks for confirmation.
                                CwLimit = EditorMain.CommonClass.SEED(id - 1).MSet.CwLmt
                                CcwLimit = EditorMain.CommonClass.SEED(id - 1).MSet.CcwLmt
                                If val > CwLimit Or val < CcwLimit Then
                                    WarningDlg.Mode = 0
                                    ' Only an OK result stores the value despite the soft limit;
                                    ' any other result leaves PointData unchanged.
                                    WarningDlg.ButtonFlag = 3
                                    WarningDlg.ErrMessage = String.Format(EditorMain.ERR_MSG_POINT_SOFTLIMIT(), id.ToString(), row.ToString(), CwLimit.ToString(), CcwLimit)
                                    If WarningDlg.Visible And Not WarningDlg.Modal Then WarningDlg.Visible = False
                                    If WarningDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                                        ' Only a real change resets PointModifyFlag and whitens
                                        ' the ID panel; the store below runs either way.
                                        If val <> EditorMain.PointData(id - 1, row - 1, col - 2) Then
                                            pnlID(id - 1).BackColor = System.Drawing.Color.White
                                            EditorMain.PointModifyFlag(id - 1) = 0
                                        End If
                                        EditorMain.PointData(id - 1, row - 1, col - 2) = val
                                    End If
                                Else
                                    If val <> EditorMain.PointData(id - 1, row - 1, col - 2) Then
                                        pnlID(id - 1).BackColor = System.Drawing.Color.White
                                        EditorMain.PointModifyFlag(id - 1) = 0
                                    End If
                                    EditorMain.PointData(id - 1, row - 1, col - 2) = val
                                End If
                                '1999/08/05 Mod 適正外変更 End   *******************************
                            End If
                        ElseIf (col = 3) Then   '時間設定
                            ' Times must fit an unsigned 16-bit value, 0 to 65535; 70000 is
                            ' refused and the old time stays.
                            If val > 65535 Or val < 0 Then
                                WarningDlg.Mode = 0
                                WarningDlg.ButtonFlag = 1
                                WarningDlg.ErrMessage = EditorMain.ERR_MSG_OVER_16BIT() + vbCrLf
                                ' PDtValidatedIgnor is set for refused times and non-numeric text,
                                ' but not for refused positions.
                                PDtValidatedIgnor = True
                                If WarningDlg.Visible And Not WarningDlg.Modal Then WarningDlg.Visible = False
                                WarningDlg.ShowDialog()
                            Else
                                If val <> EditorMain.PointData(id - 1, row - 1, col - 2) Then
                                    pnlID(id - 1).BackColor = System.Drawing.Color.White
                                    EditorMain.PointModifyFlag(id - 1) = 0
                                End If
                                EditorMain.PointData(id - 1, row - 1, col - 2) = val
                            End If
                        End If
                    Else        '半角数字以外が書かれていたとき
                        WarningDlg.Mode = 0
                        WarningDlg.ButtonFlag = 1
                        WarningDlg.ErrMessage = EditorMain.ERR_MSG_NOT_NUMERIC() + vbCrLf
                        PDtValidatedIgnor = True
                        If WarningDlg.Visible And Not WarningDlg.Modal Then WarningDlg.Visible = False
                        WarningDlg.ShowDialog()
                    End If
                    ' The cell is always rewritten from PointData. A rejected or cancelled entry
                    ' shows the old value again, and an accepted one shows as stored, so "007"
                    ' becomes 7. Mono commits the typed text after this event, so the cell is
                    ' rewritten once more after it.
                    dgvPData(id - 1).Item(col - 1, row - 1).Value = EditorMain.PointData(id - 1, row - 1, col - 2)
                    ' cell and stored are captured now, so the posted lambda writes this cell and
                    ' this value even if the grid or PointData change before it runs.
                    Dim cell As DataGridViewCell = dgvPData(id - 1).Item(col - 1, row - 1), stored As Integer = EditorMain.PointData(id - 1, row - 1, col - 2)
                    BeginInvoke(Sub() cell.Value = stored)
                End With
            End If
        End If
        ' Runs for every event that passes the iniDisp check, including clamped rows and header
        ' cells.
        Call CompPointData(id)

    End Sub

    ''' <summary>
    ''' Acts only while iniDisp is True, the opposite of dgvPData_CellValidated; it finds the ID of
    ''' the grid being left and calls CompPointData for it.
    ''' </summary>
    Private Sub dgvPData_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Dim dmy(DGV_DISP_LINES - 1, 2) As Object
        Dim id As Integer
        Dim row As Integer
        Dim col As Integer

        If iniDisp = False Then Exit Sub

        '選択ID取得
        For id = 1 To 14
            If sender.Equals(dgvPData(id - 1)) = True Then Exit For
        Next

        If e.RowIndex <> -1 Then
            row = e.RowIndex + 1
            If (row <= EditorMain.DefineClass.MaxPoint And e.ColumnIndex <> -1) Then
                col = e.ColumnIndex + 1
            End If
        End If
        Call CompPointData(id)
    End Sub

    ''' <summary>
    ''' After the user confirms that the data will be lost, zeroes both columns of every point of
    ''' the chosen ID.
    ''' </summary>
    Private Sub 新規作成NToolStripMenuItemClickToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 新規作成NToolStripMenuItemClickToolStripMenuItem.Click
        Dim iii As Integer

        IDSelectDlg.Text = EditorMain.TTL_NEW_SELECT_ID()
        ' SelectedID is used only after the selection dialog returns OK; a cancel leaves every
        ' table untouched.
        If IDSelectDlg.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        If EditorMain.MessageBx(EditorMain.CNF_MSG_DAT_LOST() & vbCrLf & EditorMain.CNF_MSG_CONF(), EditorMain.TTL_NEW(), _
                     MessageBoxButtons.OKCancel, _
                     MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.OK Then
            '点データ初期化
            For iii = 0 To EditorMain.DefineClass.MaxPoint - 1
                EditorMain.PointData(SelectedID - 1, iii, 0) = 0
                EditorMain.PointData(SelectedID - 1, iii, 1) = 0
            Next
            OneIDPointDisp(SelectedID)
            EditorMain.PointModifyFlag(SelectedID - 1) = 0
            pnlID(SelectedID - 1).BackColor = System.Drawing.Color.White
        End If

    End Sub

    ''' <summary>
    ''' Loads one ID's table from a text file after the ID is chosen, an optional firmware-version
    ''' warning is accepted and overwriting is confirmed.
    ''' </summary>
    Private Sub ファイルから開くOToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ファイルから開くOToolStripMenuItem.Click
        Dim sr As StreamReader
        Dim dmy() As String = New String(2) {}
        Dim result As System.Windows.Forms.DialogResult

        '編集Data読み込み
        IDSelectDlg.Text = EditorMain.TTL_SEL_READ_ID()
        result = IDSelectDlg.ShowDialog()
        If result <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        ' For a connected ID whose configuration has not been read yet, ConfigRead runs; a
        ' non-negative result sets bit 0 of ReadConfigFlag so later calls skip it, and a failure
        ' leaves the flag 0 so it is tried again.
        If (EditorMain.ConnectedID(SelectedID - 1) <> 0) AndAlso (EditorMain.ReadConfigFlag(SelectedID - 1) = 0) Then
            If EditorMain.ConfigRead(SelectedID, 0) >= 0 Then EditorMain.ReadConfigFlag(SelectedID - 1) = EditorMain.ReadConfigFlag(SelectedID - 1) Or &H1
        End If
        If EditorMain.isFirmEditorVersion(SelectedID) = False Then
            ' The editor version is shown in two hex parts: bits 16 and up, and the low 16 bits
            ' passed to PadZeroM with width 4; Ver &H1020304 gives "102" and "304" before padding.
            result = EditorMain.MessageBx(String.Format(EditorMain.WRN_MSG_EDT_MISSMATCH(), SelectedID, Hex((EditorMain.CommonClass.SEED(SelectedID - 1).FSet.EditorVer.Ver And &HFFFFFF0000L) >> 16), EditorMain.PadZeroM(Hex(EditorMain.CommonClass.SEED(SelectedID - 1).FSet.EditorVer.Ver And &HFFFFL), 4)), EditorMain.TTL_EDIT_MISMATCH(), MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)
        Else
            result = System.Windows.Forms.DialogResult.OK
        End If

        If result = System.Windows.Forms.DialogResult.OK Then
            result = EditorMain.MessageBx(EditorMain.CNF_MSG_DAT_OVR_LOST(), _
                         EditorMain.TTL_FILE_READ(), _
                         MessageBoxButtons.OKCancel, _
                         MessageBoxIcon.Question)
            If result = System.Windows.Forms.DialogResult.OK Then
                OpenFileDialog.Title = String.Format(EditorMain.TTL_POINT_DATA_FILE_READ(), SelectedID.ToString())
                OpenFileDialog.Filter = EditorMain.OPEN_FILE_FILTER()
                result = OpenFileDialog.ShowDialog()
                If (result = System.Windows.Forms.DialogResult.OK) Then
                    ' A nonzero result from PointFileFormatCheck ends the load before PointData is
                    ' touched.
                    If (EditorMain.PointFileFormatCheck(OpenFileDialog.FileName) <> 0) Then
                        Exit Sub
                    End If

                    Try
                        sr = New StreamReader(OpenFileDialog.FileName)

                        '点データIDファイル読み込み
                        For i As Integer = 0 To EditorMain.DefineClass.MaxPoint - 1
                            ' Exactly MaxPoint lines are read, each line's first two fields as
                            ' position and time. ReadLine returns Nothing past the end of a short
                            ' file, so Split throws; that error and a non-integer field are caught
                            ' below, and the rows read before the failure stay overwritten.
                            Dim line As String = sr.ReadLine()
                            dmy = line.Split(EditorMain.SEPERATOR)
                            EditorMain.PointData(SelectedID - 1, i, 0) = Convert.ToInt32(dmy(0))
                            EditorMain.PointData(SelectedID - 1, i, 1) = Convert.ToInt32(dmy(1))
                        Next

                        Call sr.Close()

                    Catch Ex As Exception
                        EditorMain.StatusDisplay(EditorMain.ERR_MSG_POIN_DATA_READ() + Ex.Message + " ")
                    Finally
                        ' Also closes the reader when the loop threw; closing a StreamReader that
                        ' is already closed has no effect.
                        If sr IsNot Nothing Then sr.Close()
                    End Try

                    ' Runs whether or not the read succeeded, so a partly loaded table also
                    ' becomes the new baseline and is shown.
                    Call EditorMain.RenewOrgPointData(SelectedID)
                    OneIDPointDisp(SelectedID)
                    EditorMain.PointModifyFlag(SelectedID - 1) = 0
                    pnlID(SelectedID - 1).BackColor = System.Drawing.Color.White
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes one ID's table in the format the open handler reads. It goes through the same ID
    ''' selection, configuration read and version warning, but asks no data-loss question.
    ''' </summary>
    Private Sub ファイルへ保存WToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ファイルへ保存WToolStripMenuItem.Click
        Dim sw As StreamWriter
        Dim theLine As String
        Dim i As Integer
        Dim Result As System.Windows.Forms.DialogResult
        Dim result2 As System.Windows.Forms.DialogResult

        IDSelectDlg.Text = EditorMain.TTL_SEL_WRITE_ID()
        result2 = IDSelectDlg.ShowDialog()
        If result2 <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        If (EditorMain.ConnectedID(SelectedID - 1) <> 0) AndAlso (EditorMain.ReadConfigFlag(SelectedID - 1) = 0) Then
            If EditorMain.ConfigRead(SelectedID, 0) >= 0 Then EditorMain.ReadConfigFlag(SelectedID - 1) = EditorMain.ReadConfigFlag(SelectedID - 1) Or &H1
        End If

        If EditorMain.isFirmEditorVersion(SelectedID) = False Then
            Result = EditorMain.MessageBx(String.Format(EditorMain.WRN_MSG_EDT_MISSMATCH(), SelectedID, Hex((EditorMain.CommonClass.SEED(SelectedID - 1).FSet.EditorVer.Ver And &HFFFFFF0000L) >> 16), EditorMain.PadZeroM(Hex(EditorMain.CommonClass.SEED(SelectedID - 1).FSet.EditorVer.Ver And &HFFFFL), 4)), EditorMain.TTL_EDIT_MISMATCH(), MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)
        Else
            Result = System.Windows.Forms.DialogResult.OK
        End If

        If Result = System.Windows.Forms.DialogResult.OK Then
            SaveFileDialog.Title = String.Format(EditorMain.TTL_POINT_DATA_FILE_WRITE(), SelectedID.ToString())
            SaveFileDialog.Filter = EditorMain.OPEN_FILE_FILTER()

            ' Clearing FileName stops the dialog from offering the name used last time.
            SaveFileDialog.FileName = ""

            If SaveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                'データをファイルへ保存
                Try
                    'StreamWriterを作成
                    sw = New StreamWriter(SaveFileDialog.FileName)

                    '書き込む
                    For i = 0 To EditorMain.DefineClass.MaxPoint - 1
                        ' Each point becomes one line; position 1200 with time 50 is written as
                        ' 1200, the separator, then 50.
                        theLine = EditorMain.PointData(SelectedID - 1, i, 0).ToString() & EditorMain.SEPERATOR _
                            & EditorMain.PointData(SelectedID - 1, i, 1).ToString()
                        Call sw.WriteLine(theLine)
                    Next

                    'StreamWriterを閉じて、書き込み終了
                    Call sw.Close()
                Catch Ex As Exception
                    ' A failed write is reported only in the status display.
                    EditorMain.StatusDisplay(EditorMain.ERR_MSG_POINT_DATA_SAVE() + Ex.Message + " ")
                End Try
            End If
        End If
    End Sub

    Private Sub 一括読み書きＡToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 一括読み書きＡToolStripMenuItem.Click
        FileBatDlg.ShowDialog()
    End Sub

    Private Sub 終了XToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了XToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Deletes the point at the cursor row of the grid that opened the context menu; later points
    ''' shift up and the last row is zeroed.
    ''' </summary>
    Private Sub 行削除DToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 行削除DToolStripMenuItem1.Click
        Dim id As Integer
        ' SourceControl is the grid that was right-clicked to open cmsPDtEdit; the loop below
        ' finds its ID.
        Dim dgv As DataGridView = CType(cmsPDtEdit.SourceControl, DataGridView)

        For id = 1 To 14
            If dgvPData(id - 1).Equals(dgv) = True Then
                ' CsrTbl(id - 1, 0) holds the 1-based cursor row; adding and then subtracting 1
                ' leaves it unchanged.
                If EditorMain.MessageBx(String.Format(EditorMain.CNF_MSG_POINT_DATA_DELETE(), id.ToString(), (CsrTbl(id - 1, 0) + 1 - 1).ToString()) & vbCrLf & _
                             EditorMain.CNF_MSG_CONF(), _
                             EditorMain.TTL_POINT_DATA_CUT_LINE(), _
                             MessageBoxButtons.OKCancel, _
                             MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then

                    Exit For
                End If

                Dim Idx As Integer
                ' Each row from the cursor row to the second-to-last takes the next row's values;
                ' with MaxPoint 100 and cursor row 5, indexes 4 to 98 take 5 to 99.
                For Idx = CsrTbl(id - 1, 0) - 1 To (EditorMain.DefineClass.MaxPoint - 1 - 1)
                    dgvPData(id - 1)(1, Idx).Value = dgvPData(id - 1)(1, Idx + 1).Value
                    dgvPData(id - 1)(2, Idx).Value = dgvPData(id - 1)(2, Idx + 1).Value
                    EditorMain.PointData(id - 1, Idx, 0) = EditorMain.PointData(id - 1, Idx + 1, 0)
                    EditorMain.PointData(id - 1, Idx, 1) = EditorMain.PointData(id - 1, Idx + 1, 1)
                Next
                ' After the loop Idx is MaxPoint - 1, so the last row is zeroed; with the cursor
                ' on the last row the loop never runs, Idx stays at that row and only that row is
                ' zeroed.
                dgvPData(id - 1)(1, Idx).Value = 0
                dgvPData(id - 1)(2, Idx).Value = 0
                EditorMain.PointData(id - 1, Idx, 0) = 0
                EditorMain.PointData(id - 1, Idx, 1) = 0
                EditorMain.PointModifyFlag(id - 1) = 0
                pnlID(id - 1).BackColor = System.Drawing.Color.White
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Inserts an empty point at the cursor row and pushes that point and every later one down; the
    ''' last point's values are dropped.
    ''' </summary>
    Private Sub 行挿入IToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 行挿入IToolStripMenuItem1.Click
        Dim id As Integer
        Dim dgv As DataGridView = CType(cmsPDtEdit.SourceControl, DataGridView)

        For id = 1 To 14
            If dgvPData(id - 1).Equals(dgv) Then
                If EditorMain.MessageBx(String.Format(EditorMain.CNF_MSG_POINT_DATA_INSERT(), id.ToString(), CsrTbl(id - 1, 0).ToString()) & vbCrLf & _
                             EditorMain.CNF_MSG_CONF(), _
                             EditorMain.TTL_POINT_DATA_INSERT_LINE(), _
                             MessageBoxButtons.OKCancel, _
                             MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then
                    Exit For
                End If

                Dim Idx As Integer
                ' The copy runs bottom-up so each row is copied before it is overwritten; with
                ' MaxPoint 100 and cursor row 5, indexes 99 down to 5 take 98 down to 4.
                For Idx = EditorMain.DefineClass.MaxPoint - 1 To CsrTbl(id - 1, 0) Step -1
                    dgvPData(id - 1)(1, Idx).Value = dgvPData(id - 1)(1, Idx - 1).Value
                    dgvPData(id - 1)(2, Idx).Value = dgvPData(id - 1)(2, Idx - 1).Value
                    EditorMain.PointData(id - 1, Idx, 0) = EditorMain.PointData(id - 1, Idx - 1, 0)
                    EditorMain.PointData(id - 1, Idx, 1) = EditorMain.PointData(id - 1, Idx - 1, 1)
                Next
                ' The loop leaves Idx at the cursor row's index, CsrTbl - 1, which is zeroed as
                ' the new empty point; with the cursor on the last row nothing shifts and that row
                ' is zeroed.
                dgvPData(id - 1)(1, Idx).Value = 0
                dgvPData(id - 1)(2, Idx).Value = 0
                EditorMain.PointData(id - 1, Idx, 0) = 0
                EditorMain.PointData(id - 1, Idx, 1) = 0
                Dim INSERT_AFTER As Integer = CsrTbl(id - 1, 0)
                EditorMain.PointModifyFlag(id - 1) = 0
                pnlID(id - 1).BackColor = System.Drawing.Color.White
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sets the time of every point in the menu's grid, in both the grid and PointData, to the
    ''' value chosen in PadTimeDlg.
    ''' </summary>
    Private Sub 時間一括入力TToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 時間一括入力TToolStripMenuItem1.Click
        Dim dgv As DataGridView = CType(cmsPDtEdit.SourceControl, DataGridView)
        For ID As Integer = 1 To 14
            If dgvPData(ID - 1).Equals(dgv) Then
                ' EditID tells PadTimeDlg which ID it is filling.
                EditorMain.EditID = ID
                If PadTimeDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    For i As Integer = 0 To EditorMain.DefineClass.MaxPoint - 1
                        dgvPData(ID - 1)(2, i).Value = EditorMain.PaddingTime
                        EditorMain.PointData(ID - 1, i, 1) = EditorMain.PaddingTime
                    Next
                End If
                ' The modification flag and panel colour are reset even when the dialog was
                ' cancelled.
                EditorMain.PointModifyFlag(ID - 1) = 0
                pnlID(ID - 1).BackColor = System.Drawing.Color.White
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Checking one ID's master box copies its time column to all other IDs after confirmation;
    ''' unchecking a box copies nothing.
    ''' </summary>
    Private Sub CheckedChangedMasterSell(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ID As Integer
        Dim i As Integer
        Dim result As DialogResult

        For ID = 1 To 14
            If (sender.Equals(cbxMaster(ID - 1))) Then
                Exit For
            End If
        Next

        ' Clearing a box, whether done by the user or by the loop below, does nothing here; a
        ' confirmed copy unchecks every other box and a cancel unchecks this one, so at most one
        ' master stays checked.
        If cbxMaster(ID - 1).Checked Then
            result = EditorMain.MessageBx(String.Format(EditorMain.CNF_MSG_MASTER_TIME_CPOY(), ID.ToString()) & vbCrLf & _
                                     EditorMain.CNF_MSG_CONF(), _
                                     EditorMain.TTL_SEL_MASTER(), _
                                     MessageBoxButtons.OKCancel, _
                                     MessageBoxIcon.Question)
            If result = System.Windows.Forms.DialogResult.OK Then
                ' Positions are left alone; only times, in both the grid and PointData, are copied
                ' from the master to each other ID.
                For SlvID As Integer = 1 To 14
                    If SlvID <> ID Then
                        cbxMaster(SlvID - 1).Checked = False
                        For i = 0 To EditorMain.DefineClass.MaxPoint - 1
                            dgvPData(SlvID - 1)(2, i).Value = dgvPData(ID - 1)(2, i).Value
                            EditorMain.PointData(SlvID - 1, i, 1) = EditorMain.PointData(ID - 1, i, 1)
                        Next
                        EditorMain.PointModifyFlag(SlvID - 1) = 0
                        pnlID(SlvID - 1).BackColor = System.Drawing.Color.White
                    End If
                Next
            Else
                cbxMaster(ID - 1).Checked = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Holds the form height at 714 whatever size the user drags to, and at a width of exactly 886
    ''' gives both panels fixed sizes.
    ''' </summary>
    Private Sub PointDataDlg_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If Me.WindowState <> FormWindowState.Minimized Then
            ' Focus moves to btnAllReset on every resize while the form is not minimized.
            Me.btnAllReset.Select()
            Dim sz_width As Integer = Me.Size.Width
            Dim sz_height As Integer = Me.Size.Height
            Dim Ganta As Integer
            Dim Lines As Integer
            Dim Disply As Integer

            If sz_width > 886 Then
                Ganta = sz_width - 10
                Lines = sz_width - 14
                Disply = sz_width - 20
                ' Setting Size raises SizeChanged again, but that pass sees height 714 and the
                ' same width and sets the same size, which raises no further event.
                Me.Size = New Size(sz_width, 714)
                Return
            ElseIf sz_width = 886 Then
                Me.pnlPointGo.Size = New Size(836, 665)
                Me.pnlPointData.Size = New Size(836, 590)
                Me.Size = New Size(886, 714)
                Return
            End If
            Ganta = sz_width - 8
            Lines = sz_width - 14
            Disply = sz_width - 20

            Me.Size = New Size(sz_width, 714)
            Return
        End If
    End Sub

    '2015/10/15 add start
    Private Sub btnAllReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAllReset.Click
        ' Passes the click on to EditorMain's release handler, with this button as sender.
        EditorMain.btnReleaseAStop_Click(sender, e)
    End Sub
    '2015/10/15 add end
    '2015/11/09 add start
    Private Sub PointDataDlg_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If Not iniDisp = True Then
            Exit Sub
        End If

    End Sub
    '2015/11/09 add end
End Class
