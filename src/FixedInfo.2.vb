' Keeps the fixed-setup window's text and read-button colour in step with the editor state, and
' guards closing it. Language sets every caption, label position and the Cancel tooltip from
' EditorMain's language setting and debug or maintenance mode. WndProc catches the title-bar close
' in those modes. If CompFixedParam returns False for DispId against FixedConfTempDt, it marks the
' displayed entry as modified, recolours btnRead through btnRead_Color, and asks for confirmation.
' btnRead_Color reads the same per-entry flag arrays, indexed by DispFixedID - 1, so it must run
' after any change to them.
Partial Public Class FixedInfo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Intercepts window messages so a close can be vetoed before the base form acts on it; outside
    ''' debug and maintenance mode every message goes straight to the base class.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        If EditorMain.Debug_Mode <> 0 Or EditorMain.Mainte_Mode <> 0 Then
            ' &H112 is WM_SYSCOMMAND, sent for system-menu actions such as the title-bar [X],
            ' Alt+F4 and the system-menu Close item.
            If (m.Msg = &H112) Then
                ' The low four bits of the command word are used by the system, so they are masked
                ' off before comparing with &HF060 (SC_CLOSE); for example &HF061 masks to &HF060
                ' and still counts as a close.
                If ((m.WParam.ToInt64 And &HFFF0L) = &HF060L) Then
                    ' Setting the modify flag to 1 here guarantees btnRead_Color drops the match
                    ' highlight before the warning is shown.
                    If CompFixedParam(DispId, EditorMain.FixedConfTempDt) = False Then
                        EditorMain.FixedConfigModifyFlag(EditorMain.DispFixedID - 1) = 1
                        btnRead_Color()

                        ' Cancel returns without calling the base handler, so the close is
                        ' swallowed and the form stays open; OK falls through and the close
                        ' proceeds.
                        If (EditorMain.MessageBx(EditorMain.WRN_MSG_RENEWED(), EditorMain.TTL_WRN(), MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = DialogResult.Cancel) Then
                            Exit Sub
                        End If
                    End If
                End If
            End If
        End If
        ' Reached for every message not vetoed above, including a confirmed close.
        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' Value 0 of DisplayLanguge selects the Japanese captions and any other value selects English;
    ''' both branches also reposition labels so their differing text widths line up.
    ''' </summary>
    Public Sub Language()
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            Me.Text = "固定設定"

            FileFToolStripMenuItem.Text = "ファイル(&F)"
            OpenOToolStripMenuItem.Text = "開く(&O)"
            SaveSToolStripMenuItem.Text = "保存(&S)"
            ExitXToolStripMenuItem.Text = "終了(&X)"

            btnOK.Text = "OK"
            btnCancel.Text = "キャンセル"

            ' The Cancel tooltip only appears in debug or maintenance mode, matching the close
            ' check in WndProc, and it explains that [X] closes with validation.
            If EditorMain.Debug_Mode <> 0 Or EditorMain.Mainte_Mode <> 0 Then
                ' The text depends on whether ConnectedID for the displayed DispId is non-zero:
                ' one wording refers to data read from the device, the other to data read from a
                ' file.
                If EditorMain.ConnectedID(DispId - 1) <> 0 Then
                    ToolTip1.SetToolTip(btnCancel, "読み込んだ内容をキャンセルして終了します。" & vbCrLf & "[X]で有効終了します。")
                Else
                    ToolTip1.SetToolTip(btnCancel, "ファイルから読み込んだ内容をキャンセルして終了します。" & vbCrLf & "[X]で有効終了します。")
                End If
            Else
                ToolTip1.SetToolTip(btnCancel, "")

            End If

            btnRead.Text = "ROM読み出し"
            btnSend.Text = "SEEDへ転送"

            lblConnect.Text = "未接続"

            lblID.Text = "ID"
            ' These three current labels get the same text in both languages.
            lblODCurrent.Text = "1.4A"
            lblMMaxCurrent.Text = "1.4A"
            lblDMaxCurrent.Text = "1.4A"

            lblModel.Text = "形番"
            ' Each location is absolute, so a label moved here keeps that position until the other
            ' branch moves it back.
            lblModel.Location = New System.Drawing.Point(172, 13)
            lblSerial.Text = "シリアル"
            lblSerial.Location = New System.Drawing.Point(148, 41)
            lblFirmVer.Text = "ファームバージョン"
            lblFirmVer.Location = New System.Drawing.Point(89, 67)
            lblConformEditorVer.Text = "適応エディタバージョン"
            lblConformEditorVer.Location = New System.Drawing.Point(65, 94)
            lblConformMotor.Text = "適応モータ"
            lblMotorType.Text = "種類"
            lblMotorType.Location = New System.Drawing.Point(173, 121)
            lblMotorVoaltage.Text = "電圧"
            lblMotorVoaltage.Location = New System.Drawing.Point(173, 148)
            lblMotorCtrlType.Text = "モータ制御種別"

            lblMode.Text = "モード"
            lblMode.Location = New System.Drawing.Point(160, 175)
            lblFeedback.Text = "フィードバック"
            lblFeedback.Location = New System.Drawing.Point(113, 201)
            lblMotorCurrent.Text = "モータ電流"
            lblMaxCur.Text = "ドライバ最大"
            lblMaxCur.Location = New System.Drawing.Point(125, 229)
            lblMotorMaxCur.Text = "モータ最大"
            lblMotorMaxCur.Location = New System.Drawing.Point(137, 256)
            lblMaxADRate.Text = "実電流変換"
            lblMaxADRate.Location = New System.Drawing.Point(137, 283)
            lblMotorPeek.Text = "モータ瞬時電流"
            lblMotorPeek.Location = New System.Drawing.Point(6, 311)
            lblInstantCur.Text = "許容最大"
            lblInstantCur.Location = New System.Drawing.Point(149, 311)
            lblInstantTime.Text = "許容時間"
            lblInstantTime.Location = New System.Drawing.Point(149, 337)
            lblMotorEncoder.Text = "モータエンコーダ"
            lblMotorEncoder.Location = New System.Drawing.Point(6, 364)
            lblPulse.Text = "モータパルス数"
            lblPulse.Location = New System.Drawing.Point(113, 364)
            lblMaxSpeed.Text = "エンコーダパルス数"
            lblMaxSpeed.Location = New System.Drawing.Point(89, 391)
            lblMaxSpeedUnit.Text = "Pulse"

            lblVoltUnit.Text = "(ｘ0.1）　Ｖ"


            lblPulseUnit.Text = "Pulse"
            lblInstantTimeUnit.Text = "ms"

        Else
            ' Unlike the Japanese branch, this branch gives no location to lblMotorPeek or
            ' lblMotorEncoder, so those two keep their current position.
            Me.Text = "Fixed Setup"

            FileFToolStripMenuItem.Text = "File(&F)"
            OpenOToolStripMenuItem.Text = "Open(&O)"
            SaveSToolStripMenuItem.Text = "Save(&S)"
            ExitXToolStripMenuItem.Text = "Exit(&X)"

            btnOK.Text = "OK"
            btnCancel.Text = "Cancel"

            If EditorMain.Debug_Mode <> 0 Or EditorMain.Mainte_Mode <> 0 Then
                If EditorMain.ConnectedID(DispId - 1) <> 0 Then
                    ToolTip1.SetToolTip(btnCancel, "Read Content is canceled and exit. " & vbCrLf & "[X] Validate and exit.")
                Else
                    ToolTip1.SetToolTip(btnCancel, "Read File Content is canceled and exit. " & vbCrLf & "[X] Validate and exit.")
                End If
            Else
                ToolTip1.SetToolTip(btnCancel, "")

            End If

            btnRead.Text = "Read ROM"
            btnSend.Text = "Send SEED"

            lblConnect.Text = "Disconnected"

            lblID.Text = "ID"
            lblODCurrent.Text = "1.4A"
            lblMMaxCurrent.Text = "1.4A"
            lblDMaxCurrent.Text = "1.4A"

            lblModel.Text = "Model No."
            lblModel.Location = New System.Drawing.Point(142, 13)
            lblSerial.Text = "Serial"
            lblSerial.Location = New System.Drawing.Point(160, 41)
            lblFirmVer.Text = "Firmware Version"
            lblFirmVer.Location = New System.Drawing.Point(101, 67)
            lblConformEditorVer.Text = "Compatible Editor Version"
            lblConformEditorVer.Location = New System.Drawing.Point(47, 94)
            lblConformMotor.Text = "Support Motor"
            lblMotorType.Text = "Type"
            lblMotorType.Location = New System.Drawing.Point(173, 121)
            lblMotorVoaltage.Text = "Voltage"
            lblMotorVoaltage.Location = New System.Drawing.Point(155, 148)

            lblMotorCtrlType.Text = "Motor Control Type"

            lblMode.Text = "Mode"
            lblMode.Location = New System.Drawing.Point(172, 175)
            lblFeedback.Text = "Feedback"
            lblFeedback.Location = New System.Drawing.Point(149, 201)
            lblMotorCurrent.Text = "Motor Current"
            lblMaxCur.Text = "Driver Max."
            lblMaxCur.Location = New System.Drawing.Point(131, 229)
            lblMotorMaxCur.Text = "Motor Max."
            lblMotorMaxCur.Location = New System.Drawing.Point(136, 256)
            lblMaxADRate.Text = "Convert Actual Current"
            lblMaxADRate.Location = New System.Drawing.Point(65, 283)
            lblMotorPeek.Text = "Motor Peak Current"
            lblInstantCur.Text = "Max.Allowable"
            lblInstantCur.Location = New System.Drawing.Point(119, 311)
            lblInstantTime.Text = "Allowable Time"
            lblInstantTime.Location = New System.Drawing.Point(113, 337)
            lblMotorEncoder.Text = "Motor Encoder"
            lblPulse.Text = "Motor Pulse"
            lblPulse.Location = New System.Drawing.Point(131, 364)
            lblMaxSpeed.Text = "Encoder Pulse"
            lblMaxSpeed.Location = New System.Drawing.Point(119, 391)
            lblMaxSpeedUnit.Text = "Pulse"

            lblVoltUnit.Text = "(ｘ0.1）　Ｖ"


            lblPulseUnit.Text = "Pulse"
            lblInstantTimeUnit.Text = "ms"


        End If


    End Sub

    ''' <summary>
    ''' Shows whether the displayed entry still matches what was read: MatchColor when it does, the
    ''' default control colour otherwise.
    ''' </summary>
    Private Sub btnRead_Color()
        ' Both flag arrays are indexed by DispFixedID - 1. For example, with modify flag 0 and
        ' read flag 2, bit 1 is set, so the button gets MatchColor. With read flag 0, or with
        ' modify flag 1, it falls back to SystemColors.Control.
        If EditorMain.FixedConfigModifyFlag(EditorMain.DispFixedID - 1) = 0 And
                ((EditorMain.ReadFixedConfigFlag(EditorMain.DispFixedID - 1) And 1) = 1 Or
                  (EditorMain.ReadFixedConfigFlag(EditorMain.DispFixedID - 1) And 2) = 2) Then
            btnRead.BackColor = EditorMain.DefineClass.MatchColor
        Else
            btnRead.BackColor = SystemColors.Control
        End If

    End Sub
End Class
