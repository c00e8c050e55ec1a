' Reads six device registers over the CAN port and shows each as a signed number in its own label,
' once when the form opens, on the Re-View button, or repeatedly on a timer. The load handler
' fills the label array, sets the captions and runs the first read. The re-read handler checks
' that the displayed ID is connected, holds EditorMain.MonitorStop on while it calls ReadRegister
' for registers 1 to 6, then restores it. ReadRegister sends a command 74 request, waits for
' acknowledge code 13 and parses the hex fields of the last 't'-marked reply frame.
Option Strict Off
Option Explicit On

Partial Public Class RegisterDlg
#Region "RegisterDlg Form"
    ''' <summary>
    ''' Each index is the register number minus one: lblReg holds the labels that the load handler
    ''' binds, and RegResult holds the last value read.
    ''' </summary>
    Dim lblReg(5) As Label
    Dim RegResult(5) As Integer

    Public Sub New()
        InitializeComponent()

        AddHandler Me.Load, AddressOf RegisterDlg_Load
        AddHandler btnReRead.Click, AddressOf btnReRead_Click
        AddHandler tmRegMonit.Tick, AddressOf tmRegMonit_Tick
    End Sub

    Private Function ReadRegister(ByVal No As Integer, ByRef Result As Integer) As Integer

        'Wait Acknowledge packet messag
        Dim Ret As Integer
        Dim DeviceSeq As String = Nothing
        Dim Host2Send As String = Nothing
        Dim GetData(255) As Byte
        Dim StringArray(6) As String
        Dim TempString As String
        Dim i As Integer

        For i = 0 To 5
            StringArray(i) = ""
        Next i

        StringArray(0) = EditorMain.DispFixedID.ToString
        ' The register number is sent with an offset, so register 3 goes out as "12".
        StringArray(1) = (No - 1 + 10).ToString

        'Create Set Column Sequence data
        Call EditorMain.CommonClass.ResistSequenceDataLine(EditorMain.DispFixedID, DeviceSeq, 74, StringArray, 0)

        'Create Header
        Call EditorMain.ScriptClass.CANHeaderSetting(EditorMain.DispFixedID, Host2Send, 6)

        Host2Send = Host2Send & DeviceSeq & vbCr

        ' Result is cleared first, so any path that does not parse a matching reply leaves it at
        ' 0.
        Result = 0

        ' Discard CAN Port buffer
        Call EditorMain.CANPortDiscared()

        ' Up to OVER_LIMIT + 1 attempts; a pass without a matching reply sends the request again.
        For i = 0 To EditorMain.OVER_LIMIT
            'Write host packet messag
            Ret = EditorMain.CANPortWrite(Host2Send)
            ' A nonzero write result ends the read at once with return 0 and Result still 0.
            If Ret Then
                ReadRegister = 0
                GoTo ExitGetRegister
            End If

            'Wait acknowledge packet
            Ret = EditorMain.GetPacketResponse()
            ' Only acknowledge code 13 goes on to parsing; any other code returns -1 without the
            ' timeout message.
            Select Case Ret
                Case 13
AcknowledgeOK:
                    'Acknowledge OK
                    Ret = EditorMain.CANPortPacketRead(GetData, 0, 256)

                    ' Setting -1 here keeps the loop going, and leaves the timeout path active if
                    ' this was the last pass.
                    If Ret <= 0 Then
                        Ret = -1


                    ElseIf Ret > 0 And GetData(Ret - 1) = 13 Then
                        Dim ResultIndex As Integer
                        Dim ResultID As Integer
                        Dim ResultCommand As Integer
                        Dim ResultUpdateNo As Integer
                        Dim Data As Byte

                        'Get status reply data index
                        Data = Convert.ToByte(Asc("t"c))
                        ' The last 't' among the bytes just read marks the reply frame being parsed.
                        ResultIndex = Array.LastIndexOf(Of Byte)(GetData, Data, Ret - 1)

                        ' The frame must reach 20 bytes past the 't': the ID digit is at +5, the
                        ' command at +9, the register at +11 and six data digits at +13.
                        If ResultIndex >= 0 And Ret >= (ResultIndex + 5 + 8 + 6 + 1) Then
                            'Get ID number
                            TempString = System.Text.Encoding.ASCII.GetString(GetData, ResultIndex + 5, 1)
                            ResultID = Convert.ToInt32(TempString, 16)

                            'Get Command
                            TempString = System.Text.Encoding.ASCII.GetString(GetData, ResultIndex + 5 + 4, 2)
                            ResultCommand = Convert.ToInt32(TempString, 16)

                            'Get Data
                            TempString = System.Text.Encoding.ASCII.GetString(GetData, ResultIndex + 5 + 4 + 2, 2)
                            ResultUpdateNo = Convert.ToInt32(TempString, 16)
                            ' Removes the send offset again, so a reply of "0C" (12) gives 12 - 10
                            ' + 1 = 3.
                            ResultUpdateNo = ResultUpdateNo - 10 + 1

                            ''Check Result Data
                            If EditorMain.DispFixedID = ResultID And ResultCommand = 74 And ResultUpdateNo = No Then

                                'Get Data
                                TempString = System.Text.Encoding.ASCII.GetString(GetData, ResultIndex + 5 + 8, 6)
                                Result = Convert.ToInt32(TempString, 16)

                                ' Sign-extends the 24-bit value: "FFFFFE" = 16777214 exceeds
                                ' &H7FFFFF, and ORing in the top byte gives -2.
                                If Result > &H7FFFFF Then
                                    Result = Result Or &HFF000000
                                End If
                                Ret = 0
                                Exit For
                            End If

                        End If


                    End If


                Case Else
                    ReadRegister = -1
                    GoTo ExitGetRegister

            End Select
        Next i

        ' Ret is 0 only after a matching frame; otherwise the message reports the total wait as
        ' (OVER_LIMIT + 1) * TIME_OVER and 0 is returned.
        If Ret = 0 Then
            ReadRegister = Ret
        Else
            Call EditorMain.StatusDisplay(String.Format(EditorMain.ERR_MSG_GET_CURR_POS_TIMEOUT, EditorMain.DispFixedID.ToString, ((EditorMain.OVER_LIMIT + 1) * EditorMain.TIME_OVER).ToString))
            ReadRegister = 0
        End If

ExitGetRegister:
    End Function

    Public Sub Language()
        ' A value of 0 selects the Japanese captions, and any other value selects English.
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            Me.Text = "レジスタ参照"
            Me.btnReRead.Text = "再表示"
            Me.btnExit.Text = "終了"
            Me.gbxRegister.Text = "レジスタ"
        Else
            Me.Text = "View Register"
            Me.btnReRead.Text = "Re-View"
            Me.btnExit.Text = "Exit"
            Me.gbxRegister.Text = "Register"
        End If
    End Sub
#End Region

#Region "Form Control Event"

    Private Sub RegisterDlg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If EditorMain.Mainte_Mode = 1 Then
            Me.Icon = My.Resources.SEED2ndMaintenance
        End If
        ' Labels A to F match registers 1 to 6.
        lblReg(0) = lblRegAData : lblReg(1) = lblRegBData : lblReg(2) = lblRegCData
        lblReg(3) = lblRegDData : lblReg(4) = lblRegEData : lblReg(5) = lblRegFData
        Language()
        Call btnReRead_Click(sender, e)
    End Sub

    ''' <summary>
    ''' 表示中IDのレジスタ 1～6 を読み込んで表示する
    ''' </summary>
    Private Sub btnReRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim i As Integer
        Dim OldStop As Boolean

        ' ConnectedID is indexed by ID minus one, and 0 means not connected.
        If EditorMain.ConnectedID(EditorMain.DispFixedID - 1) = 0 Then
            EditorMain.MessageBx(EditorMain.WRN_MSG_REG_NOT_CONNECT, EditorMain.TTL_NOT_CONNECT, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' The previous MonitorStop value is restored afterwards instead of forcing it off.
        OldStop = EditorMain.MonitorStop
        EditorMain.MonitorStop = True
        For i = 1 To 6
            ' A -1 return leaves the label showing its earlier text.
            If ReadRegister(i, RegResult(i - 1)) = 0 Then lblReg(i - 1).Text = RegResult(i - 1).ToString
        Next i
        EditorMain.MonitorStop = OldStop
    End Sub

    Private Sub tmRegMonit_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' 未接続になったら連続表示をやめる（メッセージは一度だけ）
        If EditorMain.ConnectedID(EditorMain.DispFixedID - 1) = 0 Then btnCont_Click(sender, e)
        Call btnReRead_Click(sender, e)
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Close form
        Me.Close()

    End Sub

    Private Sub btnCont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCont.Click
        ' The button colour marks the state: LightCyan while continuous reading runs, the normal
        ' control colour when it is off.
        If tmRegMonit.Enabled Then
            tmRegMonit.Enabled = False
            btnCont.BackColor = System.Drawing.SystemColors.Control
        Else
            tmRegMonit.Enabled = True
            btnCont.BackColor = System.Drawing.Color.LightCyan
        End If
    End Sub
#End Region

End Class
