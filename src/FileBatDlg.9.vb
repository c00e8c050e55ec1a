' Saves and loads the settings files of one device item per call, chosen by WriteID/WriteScr or
' ReadID/ReadScr, under a per-device folder ID<n>_SNo.<serial> in AccessFolder. OneFileWrite_Sub
' builds that folder from the device serial and writes the item there, and OneFileRead_Sub finds
' the same folder, asking the user to pick when several match. Both share LastID so that the fixed
' setup file is handled only when the device ID changes between calls, and both mark the item's
' checkbox and step pbRD. Writing runs through the bwFileWrite worker, which marshals the work
' onto the form's thread and raises OneFileWriteEnd when it finishes. On close, the form lists the
' devices whose basic or motor setup needs a reconnect.
Imports System.IO
Imports System.Runtime.InteropServices

Partial Public Class FileBatDlg
    Inherits System.Windows.Forms.Form

    Public Delegate Sub BasicConfigReadDelegate()
    Public Delegate Sub MotorConfigReadDelegate()
    ''' <summary>
    ''' Used by bwFileWrite_DoWork to show an exception message on the form's thread through Invoke.
    ''' </summary>
    Public Delegate Sub MsgBxDelegate(ByVal msg As String)
    Public Delegate Sub OneFileReadDelegate()
    Public Delegate Sub OneFileReadEndEventHandler()
    Public Delegate Sub OneFileWriteEndEventHandler()
    Public Delegate Sub OneReadEndEventHandler()
    Public Delegate Sub OneScriptReadDelegate()
    Public Delegate Sub OneScriptWriteDelegate()
    Public Delegate Sub OneWriteEndEventHandler()
    Public Delegate Sub PointDataReadDelegate()
    Public Delegate Sub PointDataWriteDelegate()

    Public Enum RW_STATE
        RUN
        COMPLETE
        ABORT
    End Enum
    Public Enum CONF
        BCONF
        MCONF
        CONFALL
    End Enum

    ''' <summary>
    ''' Writes the item chosen by WriteScr for device WriteID: 1 basic setup, 2 motor setup, 3 to 10
    ''' scripts 1 to 8, and any other value point data.
    ''' </summary>
    Private Sub OneFileWrite_Sub()
        Dim data(9) As Byte
        Dim f_fld As String, FolderName As String
        Dim cp_time As String
        Dim id As Integer

        cp_time = ""
        ' Each of the five serial bytes becomes a hex field passed through PadZeroM with width 2,
        ' and the fields are joined in order; this folder name is the ID<n>_SNo.* pattern
        ' OneFileRead_Sub searches for.
        For i As Integer = 0 To 4
            cp_time = cp_time & EditorMain.PadZeroM(Hex(EditorMain.CommonClass.SEED(WriteID - 1).FSet.Serial(i)), 2)
        Next i
        FolderName = AccessFolder & "\ID" & WriteID.ToString & "_SNo." & cp_time
        If My.Computer.FileSystem.DirectoryExists(FolderName) = False Then
            My.Computer.FileSystem.CreateDirectory(FolderName)
        End If
        '予備データのファイルへの書き込み
        If WriteID <> LastID Then
            LastID = WriteID
            If EditorMain.ConnectedID(WriteID - 1) <> 0 Then
                f_fld = FolderName & "\ID" & WriteID.ToString & "_FixParam"
                id = EditorMain.FixedConfigFileWrite(WriteID, f_fld)
                If id <> -4 Then
                    EditorMain.ReadFixedConfigFlag(WriteID - 1) = EditorMain.ReadFixedConfigFlag(WriteID - 1) Or 8
                End If
            End If
        End If
        '実データのファイルへの書き込み
        If WriteScr = 1 Then
            f_fld = FolderName & "\ID" & WriteID.ToString & "_BaseParam"
            EditorMain.BasicConfigFileWrite(WriteID, f_fld)
            ' The second index of cbxCnf is 0 for basic setup and 1 for motor setup.
            cbxCnf(WriteID - 1, WriteScr - 1).BackColor = COMPLETE_COLOR
        ElseIf WriteScr = 2 Then
            f_fld = FolderName & "\ID" & WriteID.ToString & "_MotorParam"
            EditorMain.MotorConfigFileWrite(WriteID, f_fld)
            cbxCnf(WriteID - 1, WriteScr - 1).BackColor = COMPLETE_COLOR
        ElseIf WriteScr >= 3 And WriteScr <= 10 Then
            Dim SCN As Integer
            Dim FName As String, W1 As String
            Dim chk_cnt As Integer
            Dim c_chk As String
            Dim d_data As String
            Dim f_sp As Integer

            ' Script number 1 to 8, e.g. WriteScr 3 gives SCN 1 and WriteScr 10 gives SCN 8.
            SCN = WriteScr - 2

            ' For the script currently shown (DispID and DispScr match), the data comes from
            ' SPDUndo at UndoDisp rather than from StepProgramData.
            If DispID = WriteID And DispScr = SCN Then
                d_data = EditorMain.SPDUndo(EditorMain.UndoDisp, 0)
            Else
                d_data = EditorMain.StepProgramData(WriteID - 1, SCN - 1, 0)
            End If
            ' A first byte of 0x77 marks a label: the next five hex pairs, characters 2 to 11 of
            ' d_data, are decoded to characters, e.g. "774142434445..." gives FName "_ABCDE".
            If Convert.ToInt32(d_data.Substring(0, 2), 16) = &H77 Then
                FName = "_"
                f_sp = 0
                For i As Integer = 1 To 5
                    W1 = Convert.ToString(Chr(Convert.ToInt32(d_data.Substring((i - 1) * 2 + 2, 2), 16)))
                    ' A character found in FileNameInvalidChrTbl is swapped for the entry at the
                    ' same index in FileNameInvalidReplaceTbl, and f_sp records that the name was
                    ' changed so the user is warned.
                    chk_cnt = Array.IndexOf(FileNameInvalidChrTbl, W1)
                    If chk_cnt >= 0 Then
                        W1 = FileNameInvalidReplaceTbl(chk_cnt)
                        f_sp = 1
                    End If
                    FName = FName & W1
                Next i
                If f_sp <> 0 Then
                    ' c_chk receives the label as written, so the warning shows the name before
                    ' and after replacement.
                    EditorMain.Fnc.HexToASCII(d_data.Substring(2, 10), c_chk)
                    EditorMain.MessageBx(EditorMain.CNF_MSG_REPLACE_SCRP_FILE_NAME_CHAR() & vbNewLine & vbNewLine & "    File Name : " & Chr(&H22) & "ID" & WriteID.ToString & "_Sc" & SCN.ToString & "_" & c_chk & Chr(&H22) & "  ->  " & Chr(&H22) & "ID" & WriteID.ToString & "_Sc" & SCN.ToString & FName & Chr(&H22), EditorMain.TTL_BATCH_FILE_WRT, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            Else
                ' Without the marker the file gets no label suffix, just ID<n>_Sc<k>.
                FName = ""
            End If
            f_fld = FolderName & "\ID" & WriteID.ToString & "_Sc" & SCN.ToString & FName
            EditorMain.ScriptFileWrite(WriteID, SCN, f_fld)
            ' Scripts use cbxScr index WriteScr - 3, 0 to 7; the point data branch uses the same
            ' formula, so WriteScr 11 gives index 8.
            cbxScr(WriteID - 1, WriteScr - 3).BackColor = COMPLETE_COLOR
        Else
            f_fld = FolderName & "\ID" & WriteID.ToString & "_PointData"
            EditorMain.PointFileWrite(WriteID, f_fld)
            cbxScr(WriteID - 1, WriteScr - 3).BackColor = COMPLETE_COLOR
        End If
        ' This write routine has no early exit, so pbRD advances once per call.
        pbRD.Value += 1
    End Sub

    ''' <summary>
    ''' Reads one file, chosen by ReadScr, for device ReadID from the ID&lt;n&gt;_SNo.* folder under
    ''' AccessFolder (the layout OneFileWrite_Sub writes): 1 basic setup, 2 motor setup, 3 to 10
    ''' scripts 1 to 8, any other value point data. The fixed setup file is read once per device,
    ''' and only for a device that is not connected.
    ''' </summary>
    Private Sub OneFileRead_Sub()
        Dim f_fld As String
        Dim ret As Integer

        'IDのフォルダ検索（複数あれば選択）
        If ReadFolder = "" Then
            ' ReadFolder is looked up only while it is empty; once chosen it is reused for every
            ' later item in the batch.
            tmpIDPath = Directory.GetDirectories(AccessFolder, "ID" & ReadID.ToString & "_SNo.*")
            IDPathCount = tmpIDPath.Length
            If IDPathCount = 0 Then
                EditorMain.MessageBx(EditorMain.CNF_MSG_UNFOUND_FOLDER & AccessFolder & "\ID" & ReadID.ToString & "_SNo.*", EditorMain.TTL_READ_FOLDER_ERROR, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            ElseIf IDPathCount > 1 Then
                SelFileTitle = EditorMain.TTL_SEL_READ_FOLDER
                SelFileMessage = EditorMain.CNF_MSG_FOUND_MULTI_FILE
                SelFolder.ShowDialog()
                ' Cancelling the selection leaves ReadFolder empty and returns without stepping
                ' pbRD.
                If SelFolder.ky <> DialogResult.OK Then Exit Sub
                ReadFolder = tmpIDPath(SelFolder.SelectedFolderNo)
            Else
                ReadFolder = tmpIDPath(0)
            End If
        End If
        '固定設定ファイルの読み込み（未接続のIDのみ）
        If ReadID <> LastID Then
            LastID = ReadID
            If EditorMain.ConnectedID(ReadID - 1) = 0 Then
                f_fld = ReadFolder & "\ID" & ReadID.ToString & "_FixParam"
                If File.Exists(f_fld) = False Then
                    EditorMain.MessageBx(EditorMain.CNF_MSG_FIXED_FILE_UNFOUND, EditorMain.TTL_SEL_READ_FILE, MessageBoxButtons.OK, MessageBoxIcon.Information)
                ElseIf EditorMain.FixedConfigFileRead(ReadID, f_fld) <> -4 Then
                    EditorMain.ReadFixedConfigFlag(ReadID - 1) = EditorMain.ReadFixedConfigFlag(ReadID - 1) Or 4
                End If
            End If
        End If
        '実データの読み込み
        If ReadScr = 1 Then
            f_fld = ReadFolder & "\ID" & ReadID.ToString & "_BaseParam"
            ' A missing basic setup file stops this item before its checkbox or pbRD is touched;
            ' the motor branch below does not check for the file first.
            If File.Exists(f_fld) = False Then
                EditorMain.MessageBx(EditorMain.CNF_MSG_UNFOUND_BASIC_CONFIG_FILE, EditorMain.TTL_SEL_READ_FILE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            If EditorMain.BasicConfigFileRead(ReadID, f_fld) <> -4 Then
                EditorMain.ReadBasicConfigFlag(ReadID - 1) = EditorMain.ReadBasicConfigFlag(ReadID - 1) Or 4
            End If
            cbxCnf(ReadID - 1, ReadScr - 1).BackColor = COMPLETE_COLOR
        ElseIf ReadScr = 2 Then
            f_fld = ReadFolder & "\ID" & ReadID.ToString & "_MotorParam"
            If EditorMain.MotorConfigFileRead(ReadID, f_fld) <> -4 Then
                EditorMain.ReadMotorConfigFlag(ReadID - 1) = EditorMain.ReadMotorConfigFlag(ReadID - 1) Or 4
            End If
            cbxCnf(ReadID - 1, ReadScr - 1).BackColor = COMPLETE_COLOR
        ElseIf ReadScr >= 3 And ReadScr <= 10 Then
            ' ラベル付きのファイル名 ID<n>_Sc<k>_<label> も対象。同じ番号が複数あれば選択
            tmpIDPath = Directory.GetFiles(ReadFolder, "ID" & ReadID.ToString & "_Sc" & (ReadScr - 2).ToString & "*")
            IDPathCount = tmpIDPath.Length
            If IDPathCount = 0 Then
                EditorMain.MessageBx(EditorMain.CNF_MSG_UNFOUND_SCRIPT_FILE, EditorMain.TTL_SEL_READ_FILE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            ElseIf IDPathCount > 1 Then
                SelFileTitle = EditorMain.TTL_SEL_SCRIPT
                SelFileMessage = EditorMain.CNF_MSG_FOUND_SAME_SCRIPT
                SelFolder.ShowDialog()
                If SelFolder.ky <> DialogResult.OK Then Exit Sub
                f_fld = tmpIDPath(SelFolder.SelectedFolderNo)
            Else
                f_fld = tmpIDPath(0)
            End If
            ret = EditorMain.ScriptFileRead(ReadID, ReadScr - 2, f_fld)
            ' The script's modify flag is cleared only when the read returns NORMAL_CHECK; its
            ' index is ReadScr - 3, the script number minus one.
            If ret = EditorMain.NORMAL_CHECK Then
                EditorMain.StepModifyFlag(ReadID - 1, ReadScr - 2 - 1) = 0
            End If
            cbxScr(ReadID - 1, ReadScr - 3).BackColor = COMPLETE_COLOR
        Else
            f_fld = ReadFolder & "\ID" & ReadID.ToString & "_PointData"
            ' RenewOrgPointData runs only after a NORMAL_CHECK result.
            If EditorMain.PointFileRead(ReadID, f_fld) = EditorMain.NORMAL_CHECK Then
                EditorMain.RenewOrgPointData(ReadID)
            End If
            cbxScr(ReadID - 1, ReadScr - 3).BackColor = COMPLETE_COLOR
        End If
        pbRD.Value += 1
    End Sub

    Delegate Sub OneFileWriteDelegate()
    ''' <summary>
    ''' OneFileWrite_Sub sets control colours and pbRD, so it is run on the form's thread through
    ''' Invoke; an exception it throws comes back through Invoke, where the cursor is reset and the
    ''' message shown, each again through Invoke.
    ''' </summary>
    Private Sub bwFileWrite_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwFileWrite.DoWork
        Dim MsgBx As New MsgBxDelegate(AddressOf MsgBx_sub)
        Dim WriteSub As New OneFileWriteDelegate(AddressOf OneFileWrite_Sub)
        Try
            Me.Invoke(WriteSub)
        Catch ex As Exception
            Me.Invoke(New MethodInvoker(Sub() Me.Cursor = Cursors.Default))
            Me.Invoke(MsgBx, EditorMain.ERR_MSG_EXCEPTION_FILE_BATCH_SAVE & ex.Message)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Runs after DoWork returns, including after the catch path, so OneFileWriteEnd is raised
    ''' whether or not the write threw.
    ''' </summary>
    Private Sub bwFileWrite_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwFileWrite.RunWorkerCompleted
        RaiseEvent OneFileWriteEnd()
    End Sub

    '----------------------------------------
    '情報
    '----------------------------------------

    Private Sub 終了XToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了XToolStripMenuItem.Click
        ' Unhooks the four end-event handlers before closing, so a later end event no longer
        ' reaches them.
        RemoveHandler OneFileReadEnd, AddressOf FileReadControl_Handler
        RemoveHandler OneFileWriteEnd, AddressOf FileWriteControl_Handler
        RemoveHandler OneReadEnd, AddressOf ReadControl_Handler
        RemoveHandler OneWriteEnd, AddressOf WriteControl_Handler
        Me.Close()
    End Sub

    ''' <summary>
    ''' DisplayLanguge 0 selects the Japanese array and any other value the English one; W_INFO,
    ''' FR_INFO and FW_INFO choose the same way.
    ''' </summary>
    Public Function R_INFO() As String()
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            R_INFO = R_INFO_J
        Else
            R_INFO = R_INFO_E
        End If
    End Function

    Public Function W_INFO() As String()
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            W_INFO = W_INFO_J
        Else
            W_INFO = W_INFO_E
        End If
    End Function
    Public Function FR_INFO() As String()
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            FR_INFO = FR_INFO_J
        Else
            FR_INFO = FR_INFO_E
        End If
    End Function

    Public Function FW_INFO() As String()
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            FW_INFO = FW_INFO_J
        Else
            FW_INFO = FW_INFO_E
        End If
    End Function

    ''' <summary>
    ''' Checks devices 1 to 14 for bit 2 in ReadBasicConfigFlag or a nonzero MtrCnfReboot and
    ''' collects their IDs with a trailing comma each, e.g. "3,7,"; the reconnect notice appears
    ''' only if at least one device matched.
    ''' </summary>
    Private Sub FileBatDlg_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim rb As Integer, rm As Integer
        Dim m1 As String, m2 As String
        Dim ss As String

        rb = 0 : rm = 0
        For i As Integer = 1 To 14
            If (EditorMain.ReadBasicConfigFlag(i - 1) And 2) = 2 Then
                rb = rb + 1
                m1 = m1 & i.ToString & ","
            End If
            If EditorMain.MtrCnfReboot(i - 1) <> 0 Then
                rm = rm + 1
                m2 = m2 & i.ToString & ","
            End If
        Next i
        If rb <> 0 Or rm <> 0 Then
            ss = ""
            If rb <> 0 Then
                ss = String.Format(EditorMain.CNF_MSG_CHANGE_X_OF_BASIC_SETUP, m1) & vbNewLine
            End If
            If rm <> 0 Then
                ss = ss & String.Format(EditorMain.CNF_MSG_CHANGE_X_OF_MOTOR_SETUP, m2) & vbNewLine
            End If
            MessageBoxDlg.img = My.Resources.Switch
            EditorMain.MessageBx(ss & vbNewLine & EditorMain.CNF_MSG_CON_MSG_RECONECT, EditorMain.TTL_RESTART_NOTICE, MessageBoxButtons.OK, MessageBoxIcon.None)
        End If
    End Sub

End Class
