''' <summary>
''' Compares what a connected SEED unit holds against the editor's copy, either one script line by
''' line or the whole point table, and appends the differences to tbxResult. Load lists the
''' connected IDs from EditorMain.ConnectedID and preselects the ID and script the editor is
''' showing. btnExecut_Click verifies a script itself for the first eight target entries and calls
''' PointVerify for any later entry. Both paths call CANPortDiscared before talking to the device.
''' Results build up across runs because tbxResult is cleared only on load.
''' </summary>
Public Class VerifyDlg
    ''' <summary>
    ''' SEED ID shown in the editor when the dialog opened. Verifying this ID and script compares
    ''' against the undo buffer instead of stored program data.
    ''' </summary>
    Dim DispID As Integer
    Dim DispScr As Integer
    ''' <summary>
    ''' Undo display number, captured at load along with the two values above.
    ''' </summary>
    Dim UndoDispNo As Integer

    '+------------------------------------------------------------------------------------------+
    '| Name   : Language                                                                        |
    '|                                                                                          |
    '| Note   : Language setting label    　　　　　　　　　　　　　　　　                       |
    '+------------------------------------------------------------------------------------------+
    Public Sub Language()

        ' A DisplayLanguge of 0 selects Japanese captions, and any other value selects English.
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            Me.Text = "SEEDプログラム ベリファイ"
            btnExecut.Text = "実行"
            lblTarget.Text = "対象"
            lblID.Text = "ID"
        Else
            Me.Text = "SEED Program Verify"
            btnExecut.Text = "Execute"
            lblTarget.Text = "Object"
            lblID.Text = "ID"
        End If
    End Sub

    '+------------------------------------------------------------------------------------------+
    '| Name   : VerifyDlg_Load                                                                  |
    '|                                                                                          |
    '| Note   : ベリファイダイヤログLoadプロシージャ                                            |
    '+------------------------------------------------------------------------------------------+
    Private Sub VerifyDlg_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' A Mainte_Mode of 1 swaps in the maintenance icon; other values keep the designer icon.
        If EditorMain.Mainte_Mode = 1 Then
            Me.Icon = My.Resources.SEED2ndMaintenance
        End If

        DispID = EditorMain.DispFixedID  'Current display SEED initial value load
        DispScr = EditorMain.nudScriptNo.Value  'Current display script initial value load
        UndoDispNo = EditorMain.UndoDisp   'Current display undo data initial value load

        Dim i As Integer
        Dim j As Integer = 0
        Dim ExistID As Integer = -1

        cbxID.Items.Clear()

        ' Scans the 13 ConnectedID slots, and a nonzero slot i lists ID i+1 as text. For example,
        ' nonzero slots 0 and 4 give the items "1" and "5". j counts the listed IDs, and ExistID
        ' records whether the displayed ID is among them.
        For i = 0 To 12
            If EditorMain.ConnectedID(i) <> 0 Then

                j = j + 1
                cbxID.Items.Add((i + 1).ToString)
                If DispID = i + 1 Then
                    ExistID = i + 1
                End If
            End If
        Next i

        If j > 0 Then

            ' If the displayed ID is not connected, the first listed ID is selected instead.
            If ExistID = -1 Then
                cbxID.SelectedIndex = 0
            Else
                cbxID.SelectedItem = ExistID.ToString
            End If
            cbxTarget.SelectedItem = DispScr.ToString

        Else
            ' With no connected unit, Execute is disabled, so no verification can start without a
            ' listed ID.
            EditorMain.MessageBx(EditorMain.WRN_MSG_NO_SEED(), EditorMain.TTL_INFO(), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            btnExecut.Enabled = False
        End If

        tbxResult.Text = ""

        ' Captions are applied last, after the lists are filled.
        Language()

    End Sub

    ''' <summary>
    ''' The selected ID comes from the item text, and the target from its index plus one.
    ''' </summary>
    Private Sub btnExecut_Click(sender As Object, e As EventArgs) Handles btnExecut.Click

        Dim RespPacket(99) As Byte
        Dim RespLen As Integer
        Dim xID As Integer
        Dim xScr As Integer
        Dim xLine As Integer
        Dim DLen As Integer
        Dim DataStr As String
        Dim CmpStr As String
        Dim Stx As Integer
        Dim ErInc As Integer


        xID = Convert.ToInt32(cbxID.SelectedItem)
        xScr = cbxTarget.SelectedIndex + 1
        ' An empty selection gives 0: Convert.ToInt32 of Nothing is 0, and SelectedIndex -1 plus 1
        ' is 0. In that case nothing runs.
        If xID < 1 Or xScr < 1 Then
            Exit Sub
        End If

        If xScr < 9 Then

            tbxResult.Text &= String.Format(EditorMain.CNF_MSG_SCRIPT_VERIFY_CHECK(), xID.ToString, xScr.ToString) & vbCrLf

            EditorMain.CANPortDiscared()
            ErInc = 0

            For xLine = 1 To EditorMain.DefineClass.MaxLineNo(xID - 1) - 1
                Array.Clear(RespPacket, 0, 100)
                ' Only the first DLen bytes returned by ProgramReadControl are decoded as ASCII
                ' and compared.
                DLen = EditorMain.ScriptClass.ProgramReadControl(xID, xScr, xLine, RespLen, RespPacket, Stx)
                DataStr = (System.Text.Encoding.ASCII.GetString(RespPacket, 0, DLen))

                ' When the target is the script open in the editor, the current undo entry is
                ' compared, so unsaved edits count. Otherwise the stored StepProgramData is used.
                If DispID = xID And DispScr = xScr Then
                    CmpStr = EditorMain.SPDUndo(EditorMain.UndoDisp, xLine - 1)
                Else
                    CmpStr = EditorMain.StepProgramData(xID - 1, xScr - 1, xLine - 1)
                End If

                ' The comparison is exact and case-sensitive. Each mismatch adds the line number,
                ' the editor text, a "-" and the device text.
                If CmpStr.Equals(DataStr) = False Then
                    tbxResult.Text &= EditorMain.ZeroPlus(xLine.ToString, 3) + " " + CmpStr + "-" + DataStr + vbCrLf
                    ErInc = ErInc + 1
                End If

            Next

            ' The error total is appended even when it is zero, followed by a blank line that
            ' separates runs.
            tbxResult.Text &= EditorMain.CNF_MSG_ERROR_COUNT() + ErInc.ToString + vbCrLf + vbCrLf

            Exit Sub
        End If

        PointVerify(xID)

    End Sub

    ''' <summary>
    ''' Requests points 1..MaxPoint from unit ID and gathers each reported position and remark into
    ''' X. It then lists every point whose PointData differs. Returns 0 after a comparison or a
    ''' timeout, -1 on a read failure or an error reply, and the CANPortWrite result when sending
    ''' fails.
    ''' </summary>
    Public Function PointVerify(ID As Integer) As Integer

        Dim CANSTR As String
        Dim CMD As String
        Dim Header As String

        Dim n As Integer
        Dim st As Integer
        Dim ED As Integer
        Dim pointData(5) As String
        Dim Y As Integer
        Dim RespPacket(255) As Byte
        Dim Stx As Byte
        Dim RespLen As Integer

        Dim xID As Integer
        Dim pNo As Integer
        Dim Remark As Integer
        Dim Zs As Integer
        ' X(p, 0) holds the position and X(p, 1) the remark for point p+1. Points without a valid
        ' reply stay at 0.
        Dim X(255, 1) As Integer

        tbxResult.Text &= String.Format(EditorMain.CNF_MSG_POINT_VERIFY(), ID.ToString) & vbCrLf

        st = 1
        ED = EditorMain.DefineClass.MaxPoint

        pointData(0) = st.ToString
        pointData(1) = ED.ToString

        'Command Line Create
        EditorMain.CommonClass.ResistSequenceDataLine(ID, CANSTR, 58, pointData, 0)
        'Line  Header setting
        EditorMain.ScriptClass.CANHeaderSetting(ID, Header, 6)
        'Lines
        CMD = Header + CANSTR + vbCr
        'Lineout to CANUSB
        EditorMain.CANPortDiscared()
        n = EditorMain.CANPortWrite(CMD)

        If n = 0 Then 'Success

            'Response Packet Checking
            n = EditorMain.GetPacketResponse()
            ' A result of 13 (CR) is taken as acceptance, 7 (BEL) as an error reply, and 0 as a
            ' timeout.
            If n = 13 Then 'Normal response  CR

                ' One reply packet is expected per point, in point order. A read returning 0 or
                ' less aborts with -1.
                For Y = 1 To EditorMain.DefineClass.MaxPoint

                    'Response Packet Read
                    n = EditorMain.CANPortPacketRead(RespPacket, 0, 256)

                    If n > 0 Then
                        ' Packets that don't end in CR, or are shorter than 22 bytes from their
                        ' last "t", are skipped silently.
                        If n > 0 And RespPacket(n - 1) = 13 Then

                            Stx = Convert.ToByte("t"c)   'SMID or..
                            RespLen = Array.LastIndexOf(RespPacket, Stx, n - 1)

                            If RespLen >= 0 And n >= RespLen + 22 Then
                                ' Fields are hex text at fixed offsets from the "t": one ID digit
                                ' at +5, two point-number digits at +7, four remark digits at +11
                                ' and six position digits at +15.
                                CANSTR = System.Text.Encoding.ASCII.GetString(RespPacket, RespLen + 5, 1)
                                xID = Convert.ToInt32(CANSTR, 16)
                                CANSTR = System.Text.Encoding.ASCII.GetString(RespPacket, RespLen + 5 + 2, 2)
                                pNo = Convert.ToInt32(CANSTR, 16)
                                CANSTR = System.Text.Encoding.ASCII.GetString(RespPacket, RespLen + 5 + 6, 4)
                                Remark = Convert.ToInt32(CANSTR, 16)
                                CANSTR = System.Text.Encoding.ASCII.GetString(RespPacket, RespLen + 5 + 10, 6)
                                Zs = Convert.ToInt32(CANSTR, 16)
                                ' The position is 24-bit two's complement. When bit 23 is set,
                                ' prefixing "FF" sign-extends it: "FFFFFE" reads as 16777214, so
                                ' "FFFFFFFE" is used and gives -2.
                                If (Zs And &H800000) <> 0 Then
                                    Zs = Convert.ToInt32("FF" & CANSTR, 16)
                                End If

                                ' A reply for another ID, or for a point out of order, is reported
                                ' and not stored.
                                If ID = xID Then
                                    If pNo = Y Then
                                        X(Y - 1, 0) = Zs
                                        X(Y - 1, 1) = Remark
                                    Else
                                        tbxResult.Text &= String.Format(EditorMain.ERR_MSG_DIFFERENT_POINT_RESP(), ID.ToString, Y.ToString, pNo.ToString) + "[PointVerify()]" + vbCrLf
                                    End If
                                Else
                                    tbxResult.Text &= String.Format(EditorMain.ERR_MSG_DIFFERENT_ID_RESP(), ID.ToString, xID.ToString) + "[PointVerify()]" + vbCrLf  '"SEED ID" + ID.ToString + "  Different response from ID " + xID.ToString + "[PointVerify()]" + vbCrLf
                                End If
                            End If
                        End If
                    Else     'Write Error
                        Return -1
                    End If
                Next Y
            ElseIf n = 7 Then  'BEL
                EditorMain.StatusDisplay(String.Format(EditorMain.ERR_MSG_CANUSB_RESP_ERR(), ID.ToString) + "[PointVerify()]")  '"CAN-USBからエラーレスポンスを受信しました。 SEED ID" + ID.ToString + "  [PointVerify()]")
                Return -1
            ElseIf n = 0 Then 'Time over
                ' A timeout shows a message box and returns without any comparison.
                EditorMain.MessageBx(String.Format(EditorMain.ERR_MSG_NO_RESPONSE_SEC(), EditorMain.TIME_OVER.ToString) + "[PointVerify()]", EditorMain.TTL_ERR(), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return 0
            End If

            n = 0
            ' Every point is compared on both position and remark, and n is reused as the mismatch
            ' count.
            For Y = 0 To EditorMain.DefineClass.MaxPoint - 1
                If EditorMain.PointData(ID - 1, Y, 0) <> X(Y, 0) Or EditorMain.PointData(ID - 1, Y, 1) <> X(Y, 1) Then
                    ' Each row shows the point number, then the stored position and remark, then
                    ' the device values, padded to widths 8 and 6.
                    tbxResult.Text &= EditorMain.ZeroPlus((Y + 1).ToString, 3) + " " + EditorMain.SpacePlus(CStr(EditorMain.PointData(ID - 1, Y, 0)), 8) + " " + EditorMain.SpacePlus(CStr(EditorMain.PointData(ID - 1, Y, 1)), 6) + "  " + EditorMain.SpacePlus(CStr(X(Y, 0)), 8) + " " + EditorMain.SpacePlus(CStr(X(Y, 1)), 6) + vbCrLf
                    n = n + 1
                End If
            Next

            tbxResult.Text &= EditorMain.CNF_MSG_ERROR_COUNT() + n.ToString + vbCrLf + vbCrLf ' "エラー数: " + n.ToString + vbCrLf + vbCrLf

            Return 0
        End If

        Return n
    End Function

End Class
