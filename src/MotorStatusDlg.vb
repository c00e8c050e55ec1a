''' <summary>
''' Shows one motor's status as a row of coloured panels, and keeps a shared flag that tells the
''' main editor whether this dialog is open. On load, the panels go into the LED array in the order
''' the state table expects, are cleared to silver, and the panel for the selected motor's current
''' state is lit. Normal states show green and error states red. Captions are then set in Japanese
''' or English from the display language setting.
''' </summary>
Public Class MotorStatusDlg
    Dim LED(255) As Panel
    ''' <summary>
    ''' Each row pairs a motor state code with a panel index in LED, and the row {-1, -1} ends the
    ''' table; for example, state 12 maps to index 5, the motor error panel.
    ''' </summary>
    Dim StateLEDTbl(,) As Integer = {{0, 0}, {1, 1}, {2, 2}, {3, 3}, {11, 4}, {12, 5}, {13, 6}, {14, 7}, {20, 8}, {-1, -1}}
    ''' <summary>
    ''' Rows are scanned in order and the first match wins; a code not in the table, such as 15,
    ''' reaches the terminator and returns -1.
    ''' </summary>
    Private Function ConvertMotorStateToLEDNo(MotorState As Integer) As Integer
        Dim tmp As Integer
        For tmp = 0 To 255
            Select Case True
                Case StateLEDTbl(tmp, 0) = -1 And StateLEDTbl(tmp, 1) = -1
                    Return -1
                Case StateLEDTbl(tmp, 0) = MotorState
                    Return StateLEDTbl(tmp, 1)
            End Select
        Next
    End Function
    Public Sub DispMotorLED(mode As Integer)
        Dim tmp As Integer
        Dim LEDNo As Integer

        Select Case mode
            Case 0
                tmp = 0
                Do
                    ' The row number is used as the panel index, which works because each row's
                    ' second column equals its row number, so panels 0 to 8 are cleared.
                    If StateLEDTbl(tmp, 0) = -1 And StateLEDTbl(tmp, 1) = -1 Then Exit Do
                    LED(tmp).BackColor = Color.Silver
                    tmp = tmp + 1
                Loop While tmp <= 255


            Case 1
                tmp = 0
                Do
                    If StateLEDTbl(tmp, 0) = -1 And StateLEDTbl(tmp, 1) = -1 Then Exit Do
                    LED(tmp).BackColor = Color.Silver
                    tmp = tmp + 1
                Loop While tmp <= 255

                ' DispFixedID is treated as 1-based, so motor 1 reads element 0 of MTStTbl.
                LEDNo = ConvertMotorStateToLEDNo(EditorMain.MTStTbl(EditorMain.DispFixedID - 1))
                If LEDNo <> -1 Then
                    ' Indices 0 to 3 (drive OFF, drive ON, in position, current down) are lit
                    ' green, and 4 to 8 (temperature error to network error) red.
                    If LEDNo < 4 Then
                        LED(LEDNo).BackColor = Color.LawnGreen
                    Else
                        LED(LEDNo).BackColor = Color.Red
                    End If
                End If
        End Select
    End Sub
    Public Sub Language()
        ' A value of 0 selects Japanese, and any other value selects English.
        If EditorMain.CommonClass.DisplayLanguge = 0 Then   'Japanese
            Me.Text = "モータ状態"
            lblNetErr.Text = "ネットワーク異常"
            lblMotorDriveOFF.Text = "モータ駆動OFF"
            lblCurrentDown.Text = "カレントダウン"
            lblMotorErr.Text = "モータ異常"
            btnExit.Text = "閉じる"
            lblVoltageErr.Text = "電圧異常"
            lblOTStopErr.Text = "OT停止"
            lblTempratureErr.Text = "温度異常"
            lblInposition.Text = "インポジション"
            lblMotorDriveON.Text = "モータ駆動ON "
        Else    'English
            Me.Text = "Motor Status"
            lblNetErr.Text = "Network Error"
            lblMotorDriveOFF.Text = "Motor OFF"
            lblCurrentDown.Text = "Current Down"
            lblMotorErr.Text = "Motor Error"
            btnExit.Text = "Close"
            lblVoltageErr.Text = "Volt Error"
            lblOTStopErr.Text = "OT Stop"
            lblTempratureErr.Text = "Temp. Error"
            lblInposition.Text = "In Position"
            lblMotorDriveON.Text = "Motor ON "
        End If
    End Sub
    Private Sub MotorStatusDlg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If (EditorMain.Mainte_Mode = 1) Then
            Me.Icon = My.Resources.SEED2ndMaintenance
        End If
        ' This order must match the second column of StateLEDTbl; changing either one alone lights
        ' the wrong panel.
        LED(0) = pnlMotorDriveOFF
        LED(1) = pnlMotorDriveON
        LED(2) = pnlInposition
        LED(3) = pnlCurrentDown
        LED(4) = pnlTempratureErr
        LED(5) = pnlMotorErr
        LED(6) = pnlOTStopErr
        LED(7) = pnlVoltageErr
        LED(8) = pnlNetErr
        DispMotorLED(0)
        DispMotorLED(1)
        EditorMain.MotorStatusDlgOn = True

        Language()
    End Sub
    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs however the form is closed, so the open flag is cleared whether the button or the
    ''' window's close box was used.
    ''' </summary>
    Private Sub MotorStatusDlg_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        EditorMain.MotorStatusDlgOn = False
    End Sub
End Class
