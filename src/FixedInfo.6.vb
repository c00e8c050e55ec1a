' Shows the fixed settings of unit DispId, held in EditorMain.CommonClass.SEED(DispId - 1).FSet,
' and closes through OK or Cancel. Comparison and confirmation happen only when Debug_Mode or
' Mainte_Mode is nonzero. In that case CompFixedParam compares the stored settings with the
' snapshot EditorMain.FixedConfTempDt and highlights differing controls; any difference marks the
' entry modified and asks the user to confirm. OK then commits through UpdateAllData, while Cancel
' writes the snapshot back through SetFixedParam and raises FixedConfTempFlg. The remaining
' functions format the serial and model text and pick Japanese or English menu arrays by
' DisplayLanguge.
Partial Public Class FixedInfo
    Inherits System.Windows.Forms.Form
    '固定設定 初回表示フラグ

    '固定設定　表示ID

    Public Enum FixedConfigItemsNo As Integer
        ''' <summary>
        ''' Members count up from 0, so Model is 0 and MotorEnc is 8.
        ''' </summary>
        Model
        Serial
        FirmVer
        EditVer
        MotorType
        MotorCtrl
        MotorCur
        MotorPek
        MotorEnc
        ''' <summary>
        ''' Equals 9, the number of items declared before it, so it can serve as a loop bound or
        ''' array size.
        ''' </summary>
        FixedConfigItemsNoEnd
    End Enum

    '固定設定 項目名（リスト表示）

    '固定設定　モーター設定メニュー

    '固定設定 フィートバックメニュー

    '固定設定 比較
    ' 一致していればTrue
    Private Function CompFixedParam(ByVal ID As Integer, ByVal Source As Common.FixedSetup) As Boolean
        ' Starts True and is only ever cleared, so one mismatch makes the result False while every
        ' remaining field is still checked and recolored.
        Dim CoincideCount As Boolean = True

        ' While DispInitFlag is False nothing is compared or recolored and True is returned, so
        ' both buttons skip the modify flag and the prompt.
        If DispInitFlag = False Then Return CoincideCount

        ' ID is 1-based and SEED is 0-based, so ID 1 reads SEED(0).
        With EditorMain.CommonClass.SEED(ID - 1)

            '機種
            If .FSet.Model.Equals(Source.Model) = False Then
                ' Every field follows this pattern: EditRenewBack when stored and source values
                ' differ, white when they match, so the colors follow the latest comparison.
                tbxModelData.BackColor = EditorMain.DefineClass.EditRenewBack
                CoincideCount = False
            Else
                tbxModelData.BackColor = Color.White
            End If

            'シリアル
            If .FSet.Serial(0) <> Source.Serial(0) Then
                tbxSerialData.BackColor = EditorMain.DefineClass.EditRenewBack
                CoincideCount = False
            Else
                tbxSerialData.BackColor = Color.White
            End If
            If .FSet.Serial(1) <> Source.Serial(1) Then
                tbxSerialData.BackColor = EditorMain.DefineClass.EditRenewBack
                CoincideCount = False
            End If
            If .FSet.Serial(2) <> Source.Serial(2) Then
                tbxSerialData.BackColor = EditorMain.DefineClass.EditRenewBack
                CoincideCount = False
            End If
            If .FSet.Serial(3) <> Source.Serial(3) Then
                tbxSerialData.BackColor = EditorMain.DefineClass.EditRenewBack
                CoincideCount = False
            End If
            If .FSet.Serial(4) <> Source.Serial(4) Then
                tbxSerialData.BackColor = EditorMain.DefineClass.EditRenewBack
                CoincideCount = False
            End If

            'ファームバージョン
            If .FSet.FirmVer.Ver <> Source.FirmVer.Ver Then
                tbxFirmVerUpper.BackColor = EditorMain.DefineClass.EditRenewBack
                CoincideCount = False
            Else
                tbxFirmVerUpper.BackColor = Color.White
            End If

            ' The editor version is compared with its own Ver field and shown in a separate box
            ' from the firmware version.
            If .FSet.EditorVer.Ver <> Source.EditorVer.Ver Then
                tbxConformEditorVerUpper.BackColor = EditorMain.DefineClass.EditRenewBack
                CoincideCount = False
            Else
                tbxConformEditorVerUpper.BackColor = Color.White
            End If

            '固定設定 モーター設定
            ' 電池駆動
            If .FSet.MtrType.Type <> Source.MtrType.Type Then
                Me.nudMotorTypeData.BackColor = EditorMain.DefineClass.EditRenewBack
                CoincideCount = False
            Else
                Me.nudMotorTypeData.BackColor = Color.White
            End If

            ' Type and Voltage both come from MtrType but are highlighted on separate controls.
            If .FSet.MtrType.Voltage <> Source.MtrType.Voltage Then
                Me.nudMotorVoaltageData.BackColor = EditorMain.DefineClass.EditRenewBack
                CoincideCount = False
            Else
                Me.nudMotorVoaltageData.BackColor = Color.White
            End If

            '制御モード
            If .FSet.MtrCtrlType.Mode <> Source.MtrCtrlType.Mode Then
                Me.cbxModeData.BackColor = EditorMain.DefineClass.EditRenewBack
                CoincideCount = False
            Else
                Me.cbxModeData.BackColor = Color.White
            End If

            ' フィードバックモード
            If .FSet.MtrCtrlType.FeadbackMode <> Source.MtrCtrlType.FeadbackMode Then
                Me.cbxFeedbackData.BackColor = EditorMain.DefineClass.EditRenewBack
                CoincideCount = False
            Else
                Me.cbxFeedbackData.BackColor = Color.White
            End If

            ' モ連続最大容量[A]
            If .FSet.MtrCur.MaxDriver <> Source.MtrCur.MaxDriver Then
                Me.nudMaxCurData.BackColor = EditorMain.DefineClass.EditRenewBack
                CoincideCount = False
            Else
                Me.nudMaxCurData.BackColor = Color.White
            End If

        End With

        ' Reopens the same SEED entry; splitting into two With blocks does not change which record
        ' is read.
        With EditorMain.CommonClass.SEED(ID - 1)

            ' 定格電流[A]
            If .FSet.MtrCur.MaxADRate <> Source.MtrCur.MaxADRate Then
                Me.nudMaxADRateData.BackColor = EditorMain.DefineClass.EditRenewBack
                CoincideCount = False
            Else
                Me.nudMaxADRateData.BackColor = Color.White
            End If

            'モーター連続最大電流[A]
            If .FSet.MtrCur.MaxMotor <> Source.MtrCur.MaxMotor Then
                Me.nudMotorMaxCurData.BackColor = EditorMain.DefineClass.EditRenewBack
                CoincideCount = False
            Else
                Me.nudMotorMaxCurData.BackColor = Color.White
            End If

            ' ピーク電流[A]
            If .FSet.MtrPk.Current <> Source.MtrPk.Current Then
                nudInstantCurData.BackColor = EditorMain.DefineClass.EditRenewBack
                CoincideCount = False
            Else
                nudInstantCurData.BackColor = Color.White
            End If

            ' ピーク時間[ms]
            If .FSet.MtrPk.Time <> Source.MtrPk.Time Then
                Me.nudInstantTimeData.BackColor = EditorMain.DefineClass.EditRenewBack
                CoincideCount = False
            Else
                Me.nudInstantTimeData.BackColor = Color.White
            End If

            ' パルス数
            If .FSet.MtrEnc.Pulse <> Source.MtrEnc.Pulse Then
                Me.nudPulseData.BackColor = EditorMain.DefineClass.EditRenewBack
                CoincideCount = False
            Else
                Me.nudPulseData.BackColor = Color.White
            End If

            ' 回転数
            If .FSet.MtrEnc.MaxSpeed <> Source.MtrEnc.MaxSpeed Then
                Me.nudMaxRevData.BackColor = EditorMain.DefineClass.EditRenewBack
                CoincideCount = False
            Else
                Me.nudMaxRevData.BackColor = Color.White
            End If

        End With

        ' True only when all 19 compared values match, or when DispInitFlag is False.
        Return CoincideCount

    End Function

    '============================================================================
    'キャンセルボタン 処理（マウスクリック）
    '============================================================================
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' Stays Nothing when the unit is not connected; VB treats Nothing as empty in +=, so only
        ' the closing question is then shown.
        Dim strMsg As String

        ' With both modes at 0 nothing is compared or restored, and the form simply closes with
        ' Cancel.
        If EditorMain.Debug_Mode = 0 And EditorMain.Mainte_Mode = 0 Then

            '表示

        Else
            '設定の変更がない場合はそのまま終了する
            If CompFixedParam(DispId, EditorMain.FixedConfTempDt) = False Then

                '変更フラグを設定
                EditorMain.FixedConfigModifyFlag(EditorMain.DispFixedID - 1) = 1
                '読込ラベルを赤色にする
                btnRead_Color()

                ' By here the modify flag and red read label are already set, and they stay set
                ' even if the user backs out below. The cancel explanation is added only when
                ' ConnectedID for this unit is nonzero.
                If (EditorMain.ConnectedID(DispId - 1)) <> 0 Then
                    If EditorMain.CommonClass.DisplayLanguge = 0 Then
                        strMsg = "変更した項目や読み込んだ内容をキャンセルして終了します。" + vbNewLine
                        strMsg += "[X]で有効終了します。"
                    Else
                        strMsg = "Read content or the modified item is canceled and exit. " + vbNewLine
                        strMsg += "[X] Validate and exit."
                    End If
                End If

                If EditorMain.CommonClass.DisplayLanguge = 0 Then
                    strMsg += vbNewLine + vbNewLine + "終了してよろしいですか？"
                Else
                    strMsg += vbNewLine + vbNewLine + "Are you sure？"
                End If

                ' Cancel in the box returns with the form still open and nothing restored; OK
                ' falls through to the restore.
                If EditorMain.MessageBx(strMsg, EditorMain.TTL_WRN(), MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Cancel Then
                    Exit Sub
                End If
            End If

            '内蔵データの更新
            EditorMain.SetFixedParam(DispId, EditorMain.FixedConfTempDt)

            ' Reached after FixedConfTempDt has been written back through SetFixedParam, which
            ' also happens when nothing differed.
            EditorMain.FixedConfTempFlg = True

        End If
        ' Reached in every mode unless the prompt was cancelled, so the caller sees Cancel even
        ' after the snapshot has been restored.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    '============================================================================
    'OKボタン 処理
    '============================================================================
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' As with Cancel, both modes at 0 mean no comparison, and the form closes with OK.
        If EditorMain.Debug_Mode = 0 And EditorMain.Mainte_Mode = 0 Then
            '表示

        Else

            ' 設定の変更がない場合はそのまま終了する
            If CompFixedParam(DispId, EditorMain.FixedConfTempDt) = False Then

                '変更フラグを設定
                EditorMain.FixedConfigModifyFlag(EditorMain.DispFixedID - 1) = 1
                '読込ラベルを赤色にする
                btnRead_Color()

                ' Cancel here keeps the form open without calling UpdateAllData, while the modify
                ' flag set above remains.
                If EditorMain.MessageBx(EditorMain.WRN_MSG_RENEWED(), EditorMain.TTL_WRN(), MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Cancel Then
                    Exit Sub
                End If
            End If

            ' Runs whenever the mode gate is passed and any prompt was accepted, including when
            ' nothing changed.
            UpdateAllData()

        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    '============================================================================
    '空欄をNumericBoxにコピーすると最大値になるので、最小値セットへ変更
    '============================================================================
    Private Sub nud_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudInstantCurData.Leave, nudMaxADRateData.Leave, _
           nudInstantTimeData.Leave, nudPulseData.Leave, nudMotorVoaltageData.Leave, nudMotorTypeData.Leave, nudMotorMaxCurData.Leave, _
           nudMaxRevData.Leave, nudMaxCurData.Leave

        ' sender is an Object, so Text, Minimum and Value resolve at run time against the
        ' NumericUpDown controls listed in Handles. A blank box or a lone minus sign is replaced
        ' by that control's minimum.
        If ((sender.Text = "") Or (sender.Text = "-")) Then

            sender.Text = sender.Minimum.ToString()
            ' Setting Value after Text keeps the two in step, so the minimum is also the value the
            ' control reports.
            sender.Value = Convert.ToDecimal(sender.Text)
            Exit Sub
        End If

    End Sub

    '============================================================================
    ' 固定設定関係
    '============================================================================

    '固定設定　シリアル
    Public Function GetSerialString(ByVal ID) As String

        Dim size As Integer
        Dim serialStr As String = ""

        ' The five serial bytes are turned into uppercase hex by Hex, passed through PadZeroM with
        ' width 2, and joined in order.
        For size = 0 To 4
            serialStr += EditorMain.PadZeroM(Hex(EditorMain.CommonClass.SEED(ID - 1).FSet.Serial(size)), 2)
        Next
        ' The slicing expects at least ten characters and regroups them 1-4-1-2-2 with a trailing
        ' space. For example, bytes 1A 2B 3C 4D 5E join to "1A2B3C4D5E", which becomes "1 A2B3 C
        ' 4D 5E ".
        serialStr = serialStr.Substring(0, 1) + " " + serialStr.Substring(1, 4) + " " + serialStr.Substring(5, 1) + " " + serialStr.Substring(6, 2) + " " + serialStr.Substring(8, 2) + " "

        Return serialStr

    End Function

    '機種
    Public Function GetModelString(ByVal ID) As String

        Dim serialStr As String = ""
        ' ModelName is indexed by ID - 1, the same way as SEED.
        Dim model As Integer = EditorMain.ModelName(ID - 1)
        Dim ModelNameStr As String = EditorMain.ModelStr(EditorMain.ModelName(ID - 1) - 1)

        ' Codes 3 to 6 share one prefix and 7 and 8 another. Any other code yields five spaces,
        ' the same width as SEED2 or SEED3.
        Select Case model
            Case 1
                serialStr = "SEED"
            Case 2
                serialStr = "SEED2"
            Case 3 To 6
                serialStr = "SEED3"
            Case 7, 8
                serialStr = "MS"
            Case Else
                serialStr = "     "
        End Select

        ' For example, model code 4 with FSet.Model "X" returns "SEED3 X".
        Return serialStr + " " + EditorMain.CommonClass.SEED(ID - 1).FSet.Model

    End Function

    '固定設定項目（メニュー）
    Public Function FixedConfigItems() As String()

        ' Only 0 selects Japanese, and any other DisplayLanguge value returns the English array.
        ' Motor, Feadback and Connect below follow the same rule.
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            Return Me.FixedConfigItems_J

        Else
            Return Me.FixedConfigItems_E

        End If

    End Function

    '固定設定　モーター設定
    Public Function Motor() As String()

        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            Return Me.Motor_J

        Else
            Return Me.Motor_E

        End If

    End Function

    '固定設定　フィートバック設定
    Public Function Feadback() As String()

        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            Return Me.Feadback_J

        Else
            Return Me.Feadback_E

        End If

    End Function

    '固定設定　接続タイプ
    Public Function Connect() As String()

        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            Return Me.Connect_J

        Else
            Return Me.Connect_E

        End If

    End Function
End Class
