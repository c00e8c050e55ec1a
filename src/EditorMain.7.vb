' Saves one motor's setup to a text file and loads it back. Each line holds an item's display name
' from MotorConfig.MotorConfigItems, then its values joined by SEPERATOR. MotorConfigFileWrite
' takes the values from CommonClass.SEED(id - 1) and the version label. MotorConfigFileRead parses
' a file back into the same SEED entry and finds each line by its name, so line order does not
' matter. Both pick a line's layout from the model number (ModelName 3 to 6 or other) and the
' control mode (Md 3 or 4 or other), so a file maps back field for field only when these match at
' save and load time. Both return 0, or -4 when the file cannot be opened or a line cannot be
' written or read.
Imports System.IO
Imports NumericUpDownNoHw
Imports QuateNex.RegMotor
Imports QuateNex.Common
Imports System.Threading

Partial Public Class EditorMain
    Inherits System.Windows.Forms.Form

#Region "Class Global Variables"

#End Region 'Class Global Variables

#Region "Master Configuration File Handling"

#Region "Motor Configuration Save/Load File Write/Read Function"

    ''' <summary>
    ''' Writes the item lines in a fixed order and returns 0 when all succeed. If the file cannot be
    ''' opened, or any item fails, it returns -4. id is 1-based, and SEED(id - 1) is read before the
    ''' file is opened, so an out-of-range id throws here instead of returning a status.
    ''' </summary>
    Public Function MotorConfigFileWrite(id As Integer, filename As String) As Integer

        Dim FSW As StreamWriter
        Dim LineOfData As String
        Dim RtnStatus As Integer = 0
        ' The control mode is read once. Together with the model number it decides which group of
        ' fields the speed sensor line carries.
        Dim Md As Integer = CommonClass.SEED(id - 1).FSet.MtrCtrlType.Mode

        Try
            ' StreamWriter creates the file or overwrites an existing one. On failure only the
            ' status bar reports it, with no message box, and nothing is written.
            FSW = New StreamWriter(filename)
        Catch ex As Exception
            StatusDisplay(String.Format(ERR_MOTOR_SETUP_FILE_SAVE_OPEN_EX, filename, ex.Message))

            Return -4
        End Try

        'Save the information into the file,
        'seperated by SEPERATOR char
        ' ----------------------------------------------------------------------------------------------------
        'Save Firmware Version First
        Try
            ' The firmware version is written as hexadecimal text. MotorConfigFileRead parses it
            ' back with base 16 and compares only its masked upper part.
            LineOfData = My.Forms.MotorConfig.MotorConfigItems(0) & SEPERATOR & ZeroPlus(Hex(CommonClass.SEED(id - 1).FSet.FirmVer.Ver), 10)
            FSW.WriteLine(LineOfData)
        Catch ex As Exception
            ' Each item's catch shows the item's display name plus the exception text, sets -4 and
            ' jumps to CloseFile. The writer is still closed, no later item is written, and the
            ' lines already written stay in the file.
            MessageBx(String.Format(ERR_MSG_FILE_SAVE, My.Forms.MotorConfig.MotorConfigItems(0)) & ex.Message,
                      TTL_ERR_PARAM, MessageBoxButtons.OK, MessageBoxIcon.Error)
            RtnStatus = -4
            GoTo CloseFile
        End Try
        ' ----------------------------------------------------------------------------------------------------
        'Save Model Version Next
        Try
            ' The editor's version label is stored as displayed. Reading converts it with
            ' ConvertVerTxtToInt64 and compares it with EditorVersion.
            LineOfData = My.Forms.MotorConfig.MotorConfigItems(1) & SEPERATOR & lblVersion.Text
            FSW.WriteLine(LineOfData)
        Catch ex As Exception
            MessageBx(String.Format(ERR_MSG_FILE_SAVE, My.Forms.MotorConfig.MotorConfigItems(1)) & ex.Message,
                      TTL_ERR_PARAM, MessageBoxButtons.OK, MessageBoxIcon.Error)
            RtnStatus = -4
            GoTo CloseFile
        End Try
        ' ----------------------------------------------------------------------------------------------------
        'Save Current Limiter Parameters setting
        Try
            ' Two values on one line, current limit first and then current down. The reader takes
            ' them from positions 1 and 2 in that order.
            LineOfData = My.Forms.MotorConfig.MotorConfigItems(2) & SEPERATOR &
                CommonClass.SEED(id - 1).MSet.Curst.CurLmt.ToString & SEPERATOR &
                CommonClass.SEED(id - 1).MSet.Curst.CurDwn.ToString
            FSW.WriteLine(LineOfData)
        Catch ex As Exception
            MessageBx(String.Format(ERR_MSG_FILE_SAVE, My.Forms.MotorConfig.MotorConfigItems(2)) & ex.Message,
                      TTL_ERR_PARAM, MessageBoxButtons.OK, MessageBoxIcon.Error)
            RtnStatus = -4
            GoTo CloseFile
        End Try
        ' ----------------------------------------------------------------------------------------------------
        'Save Speed Limiter Parameters setting
        Try
            LineOfData = My.Forms.MotorConfig.MotorConfigItems(3) & SEPERATOR &
                         CommonClass.SEED(id - 1).MSet.SpdLmt.ToString

            FSW.WriteLine(LineOfData)
        Catch ex As Exception
            MessageBx(String.Format(ERR_MSG_FILE_SAVE, My.Forms.MotorConfig.MotorConfigItems(3)) & ex.Message,
                      TTL_ERR_PARAM, MessageBoxButtons.OK, MessageBoxIcon.Error)
            RtnStatus = -4
            GoTo CloseFile
        End Try
        ' ----------------------------------------------------------------------------------------------------
        'Save Current Control Mode Speed Sensor settings
        If ModelName(id - 1) = 3 Or ModelName(id - 1) = 4 Or ModelName(id - 1) = 5 Or ModelName(id - 1) = 6 Then
            ' The speed sensor line is written only for models 3 to 6. Mode 3 or 4 writes three
            ' IDG3 values, and any other mode writes four CPS3 values. For example, with Md = 3
            ' the line is name, IGain, DGain, SwThr. The reader chooses between these layouts by
            ' the device's current mode, not by how many fields the line has.
            Try
                If (Md <> 3) And (Md <> 4) Then
                    LineOfData = My.Forms.MotorConfig.MotorConfigItems(4) & SEPERATOR &
                                CommonClass.SEED(id - 1).MSet.CPS3.CERateA.ToString & SEPERATOR &
                                CommonClass.SEED(id - 1).MSet.CPS3.CERateB.ToString & SEPERATOR &
                                CommonClass.SEED(id - 1).MSet.CPS3.CEDiffSpeed.ToString & SEPERATOR &
                                CommonClass.SEED(id - 1).MSet.CPS3.OC.ToString
                Else
                    LineOfData = My.Forms.MotorConfig.MotorConfigItems(4) & SEPERATOR &
                                CommonClass.SEED(id - 1).MSet.IDG3.IGain.ToString & SEPERATOR &
                                CommonClass.SEED(id - 1).MSet.IDG3.DGain.ToString & SEPERATOR &
                                CommonClass.SEED(id - 1).MSet.IDG3.SwThr.ToString
                End If

                FSW.WriteLine(LineOfData)
            Catch ex As Exception
                MessageBx(String.Format(ERR_MSG_FILE_SAVE, My.Forms.MotorConfig.MotorConfigItems(4)) & ex.Message,
                          TTL_ERR_PARAM, MessageBoxButtons.OK, MessageBoxIcon.Error)
                RtnStatus = -4
                GoTo CloseFile
            End Try
        End If
        ' ----------------------------------------------------------------------------------------------------
        'Save Input Control Mode setting
        Try
            LineOfData = My.Forms.MotorConfig.MotorConfigItems(5) & SEPERATOR &
                        CommonClass.SEED(id - 1).MSet.Inp.ToString
            FSW.WriteLine(LineOfData)
        Catch ex As Exception
            MessageBx(String.Format(ERR_MSG_FILE_SAVE, My.Forms.MotorConfig.MotorConfigItems(5)) & ex.Message,
                      TTL_ERR_PARAM, MessageBoxButtons.OK, MessageBoxIcon.Error)
            RtnStatus = -4
            GoTo CloseFile
        End Try
        ' ----------------------------------------------------------------------------------------------------
        'Save Acceleration/Deceleration setting
        Try
            ' Acceleration is written before deceleration, the order the reader assigns them in.
            LineOfData = My.Forms.MotorConfig.MotorConfigItems(6) & SEPERATOR &
                        CommonClass.SEED(id - 1).MSet.AR.Acc.ToString & SEPERATOR &
                        CommonClass.SEED(id - 1).MSet.AR.Dec.ToString
            FSW.WriteLine(LineOfData)
        Catch ex As Exception
            MessageBx(String.Format(ERR_MSG_FILE_SAVE, My.Forms.MotorConfig.MotorConfigItems(6)) & ex.Message,
                      TTL_ERR_PARAM, MessageBoxButtons.OK, MessageBoxIcon.Error)
            RtnStatus = -4
            GoTo CloseFile
        End Try
        ' ----------------------------------------------------------------------------------------------------
        'Save Proportion Gain setting
        Try
            ' Item 7 holds the proportion gain for models outside 3 to 6 and the start rate for
            ' models 3 to 6. The reader uses the same split through its S3 flag.
            If (ModelName(id - 1) <> 3) And (ModelName(id - 1) <> 4) And (ModelName(id - 1) <> 5) And (ModelName(id - 1) <> 6) Then
                LineOfData = My.Forms.MotorConfig.MotorConfigItems(7) & SEPERATOR &
                    CommonClass.SEED(id - 1).MSet.Gain.Proportion.ToString
                FSW.WriteLine(LineOfData)
            Else
                LineOfData = My.Forms.MotorConfig.MotorConfigItems(7) & SEPERATOR &
                    CommonClass.SEED(id - 1).MSet.GMS3.StartRate.ToString
                FSW.WriteLine(LineOfData)
            End If
        Catch ex As Exception
            MessageBx(String.Format(ERR_MSG_FILE_SAVE, My.Forms.MotorConfig.MotorConfigItems(7)) & ex.Message,
                      TTL_ERR_PARAM, MessageBoxButtons.OK, MessageBoxIcon.Error)
            RtnStatus = -4
            GoTo CloseFile
        End Try
        ' ----------------------------------------------------------------------------------------------------
        'Save Speed Gain setting
        Try
            ' For models outside 3 to 6 the value goes under item name 9, and otherwise SpeedGain
            ' goes under item name 8. The name that appears in the file is therefore what tells
            ' the reader which field to fill.
            If (ModelName(id - 1) <> 3) And (ModelName(id - 1) <> 4) And (ModelName(id - 1) <> 5) And (ModelName(id - 1) <> 6) Then
                LineOfData = My.Forms.MotorConfig.MotorConfigItems(9) & SEPERATOR &
                    CommonClass.SEED(id - 1).MSet.Gain.Proportion.ToString
                FSW.WriteLine(LineOfData)
            Else
                LineOfData = My.Forms.MotorConfig.MotorConfigItems(8) & SEPERATOR &
                    CommonClass.SEED(id - 1).MSet.GMS3.SpeedGain.ToString
                FSW.WriteLine(LineOfData)
            End If
        Catch ex As Exception
            ' The message names the same item that the try block chose for this model.
            If (ModelName(id - 1) <> 3) And (ModelName(id - 1) <> 4) And (ModelName(id - 1) <> 5) And (ModelName(id - 1) <> 6) Then
                MessageBx(String.Format(ERR_MSG_FILE_SAVE, My.Forms.MotorConfig.MotorConfigItems(9)) & ex.Message,
                          TTL_ERR_PARAM, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBx(String.Format(ERR_MSG_FILE_SAVE, My.Forms.MotorConfig.MotorConfigItems(8)) & ex.Message,
                          TTL_ERR_PARAM, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            RtnStatus = -4
            GoTo CloseFile
        End Try
        ' ----------------------------------------------------------------------------------------------------
        'Save Integral Gain and Differential Gain setting
        If (ModelName(id - 1) <> 3) And (ModelName(id - 1) <> 4) And (ModelName(id - 1) <> 5) And (ModelName(id - 1) <> 6) Then
            ' Integral and differential gains are written only for models outside 3 to 6, each on
            ' its own line under items 10 and 11.
            Try
                LineOfData = My.Forms.MotorConfig.MotorConfigItems(10) & SEPERATOR &
                CommonClass.SEED(id - 1).MSet.Gain.Integral.ToString
                FSW.WriteLine(LineOfData)
            Catch ex As Exception
                MessageBx(String.Format(ERR_MSG_FILE_SAVE, My.Forms.MotorConfig.MotorConfigItems(10)) & ex.Message,
                               TTL_ERR_PARAM, MessageBoxButtons.OK, MessageBoxIcon.Error)
                RtnStatus = -4
                GoTo CloseFile
            End Try
            Try
                LineOfData = My.Forms.MotorConfig.MotorConfigItems(11) & SEPERATOR &
                CommonClass.SEED(id - 1).MSet.Gain.Differential.ToString
                FSW.WriteLine(LineOfData)
            Catch ex As Exception
                MessageBx(String.Format(ERR_MSG_FILE_SAVE, My.Forms.MotorConfig.MotorConfigItems(11)) & ex.Message,
                               TTL_ERR_PARAM, MessageBoxButtons.OK, MessageBoxIcon.Error)
                RtnStatus = -4
                GoTo CloseFile
            End Try
        End If
        ' ----------------------------------------------------------------------------------------------------
        'Save Punch setting
        Try
            ' Item 12 carries the punch value for models outside 3 to 6. For models 3 to 6 it
            ' carries StartRate, the same value already written under item 7.
            If (ModelName(id - 1) <> 3) And (ModelName(id - 1) <> 4) And (ModelName(id - 1) <> 5) And (ModelName(id - 1) <> 6) Then
                LineOfData = My.Forms.MotorConfig.MotorConfigItems(12) & SEPERATOR &
                CommonClass.SEED(id - 1).MSet.Gain.Punch.ToString
            Else
                LineOfData = My.Forms.MotorConfig.MotorConfigItems(12) & SEPERATOR &
                CommonClass.SEED(id - 1).MSet.GMS3.StartRate.ToString
            End If
            FSW.WriteLine(LineOfData)
        Catch ex As Exception
            MessageBx(String.Format(ERR_MSG_FILE_SAVE, My.Forms.MotorConfig.MotorConfigItems(12)) & ex.Message,
                           TTL_ERR_PARAM, MessageBoxButtons.OK, MessageBoxIcon.Error)
            RtnStatus = -4
            GoTo CloseFile
        End Try
        ' ----------------------------------------------------------------------------------------------------
        'Save Continue Ratio setting
        If ModelName(id - 1) = 3 Or ModelName(id - 1) = 4 Or ModelName(id - 1) = 5 Or ModelName(id - 1) = 6 Then
            ' The continue rate exists only in the model 3 to 6 layout, so other models get no
            ' item 13 line.
            Try
                LineOfData = My.Forms.MotorConfig.MotorConfigItems(13) & SEPERATOR &
                            CommonClass.SEED(id - 1).MSet.GMS3.ContinueRate.ToString
                FSW.WriteLine(LineOfData)
            Catch ex As Exception
                MessageBx(String.Format(ERR_MSG_FILE_SAVE, My.Forms.MotorConfig.MotorConfigItems(13)) & ex.Message,
                          TTL_ERR_PARAM, MessageBoxButtons.OK, MessageBoxIcon.Error)
                RtnStatus = -4
                GoTo CloseFile
            End Try
        End If
        ' ----------------------------------------------------------------------------------------------------
        'Save Clock Wise Limit setting
        Try
            ' Clockwise and counter-clockwise limits are separate single-value lines, items 14 and
            ' 15.
            LineOfData = My.Forms.MotorConfig.MotorConfigItems(14) & SEPERATOR &
                         CommonClass.SEED(id - 1).MSet.CwLmt.ToString

            FSW.WriteLine(LineOfData)
        Catch ex As Exception
            MessageBx(String.Format(ERR_MSG_FILE_SAVE, My.Forms.MotorConfig.MotorConfigItems(14)) & ex.Message,
                      TTL_ERR_PARAM, MessageBoxButtons.OK, MessageBoxIcon.Error)
            RtnStatus = -4
            GoTo CloseFile
        End Try
        ' ----------------------------------------------------------------------------------------------------
        'Save Counter Clock Wise Limit setting
        Try
            LineOfData = My.Forms.MotorConfig.MotorConfigItems(15) & SEPERATOR &
                         CommonClass.SEED(id - 1).MSet.CcwLmt.ToString

            FSW.WriteLine(LineOfData)
        Catch ex As Exception
            MessageBx(String.Format(ERR_MSG_FILE_SAVE, My.Forms.MotorConfig.MotorConfigItems(15)) & ex.Message,
                          TTL_ERR_PARAM, MessageBoxButtons.OK, MessageBoxIcon.Error)
            RtnStatus = -4
            GoTo CloseFile
        End Try
        ' ----------------------------------------------------------------------------------------------------
        'Save Encoder Resolution setting
        Try
            ' Five resolution and direction values in a fixed order; the reader assigns them to
            ' positions 1 to 5.
            LineOfData = My.Forms.MotorConfig.MotorConfigItems(16) & SEPERATOR &
                        CommonClass.SEED(id - 1).MSet.MtrReso.MicroStepResolution.ToString & SEPERATOR &
                        CommonClass.SEED(id - 1).MSet.MtrReso.EncoderResolutuion.ToString & SEPERATOR &
                        CommonClass.SEED(id - 1).MSet.MtrReso.MotorDirection.ToString & SEPERATOR &
                        CommonClass.SEED(id - 1).MSet.MtrReso.EncoderDirection.ToString & SEPERATOR &
                        CommonClass.SEED(id - 1).MSet.MtrReso.DCMotor2Direction.ToString
            FSW.WriteLine(LineOfData)
        Catch ex As Exception
            MessageBx(String.Format(ERR_MSG_FILE_SAVE, My.Forms.MotorConfig.MotorConfigItems(16)) & ex.Message,
                          TTL_ERR_PARAM, MessageBoxButtons.OK, MessageBoxIcon.Error)
            RtnStatus = -4
            GoTo CloseFile
        End Try
        ' ----------------------------------------------------------------------------------------------------
        'Save Motor Error Handlilng control setting
        Try
            ' Timeout is written before tolerance.
            LineOfData = My.Forms.MotorConfig.MotorConfigItems(17) & SEPERATOR &
                        CommonClass.SEED(id - 1).MSet.MtrErSt.TimeOut.ToString & SEPERATOR &
                        CommonClass.SEED(id - 1).MSet.MtrErSt.Torelance.ToString
            FSW.WriteLine(LineOfData)
        Catch ex As Exception
            MessageBx(String.Format(ERR_MSG_FILE_SAVE, My.Forms.MotorConfig.MotorConfigItems(17)) & ex.Message,
                          TTL_ERR_PARAM, MessageBoxButtons.OK, MessageBoxIcon.Error)
            RtnStatus = -4
            GoTo CloseFile
        End Try
        ' ----------------------------------------------------------------------------------------------------
        'Save Motor Controller Error Handlilng setting
        Try
            ' Four controller limits in the order temperature, low voltage, high voltage, current,
            ' matching the reader's positions 1 to 4.
            LineOfData = My.Forms.MotorConfig.MotorConfigItems(18) & SEPERATOR &
                            CommonClass.SEED(id - 1).MSet.MtrCtrEr.Temprature.ToString & SEPERATOR &
                            CommonClass.SEED(id - 1).MSet.MtrCtrEr.LoVoltage.ToString & SEPERATOR &
                            CommonClass.SEED(id - 1).MSet.MtrCtrEr.HiVoltage.ToString & SEPERATOR &
                            CommonClass.SEED(id - 1).MSet.MtrCtrEr.Current.ToString
            FSW.WriteLine(LineOfData)
        Catch ex As Exception
            MessageBx(String.Format(ERR_MSG_FILE_SAVE, My.Forms.MotorConfig.MotorConfigItems(18)) & ex.Message,
                               TTL_ERR_PARAM, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' This is the last item, so its catch needs no jump; control reaches CloseFile next
            ' anyway.
            RtnStatus = -4
        End Try
        ' ----------------------------------------------------------------------------------------------------
CloseFile:
        ' Reached both after the last item and from every GoTo, so the writer is closed on every
        ' path that follows a successful open.
        FSW.Close()

        ' 0 only if every item line was written.
        Return RtnStatus
    End Function

    ''' <summary>
    ''' MotorConfigFileWrite で保存したファイルを SEED(id - 1).MSet に読み込む。項目は名前（日本語・英語・旧名称）で
    ''' 探すので行の順序は問わない。ファイルを開けない、または読めない時は -4、それ以外は 0 を返す。
    ''' 値が正しくない行はメッセージを表示し、その設定を変えずに次の行へ進む。
    ''' </summary>
    Public Function MotorConfigFileRead(id As Integer, filename As String) As Integer
        Dim rd As StreamReader
        Dim dt() As String
        Dim j, k, saveLang As Integer
        Dim res As Boolean
        Dim vrs As ULong
        ' True for models 3 to 6. This is the same split the writer uses to store StartRate in
        ' place of the proportion gain and punch.
        Dim S3 As Boolean = ModelName(id - 1) >= 3 And ModelName(id - 1) <= 6
        ' The current mode decides how an item 4 line is parsed, following the writer's rule.
        Dim Md As Integer = CommonClass.SEED(id - 1).FSet.MtrCtrlType.Mode

        Try
            ' On open failure only the status bar reports it, and -4 is returned with the SEED
            ' entry untouched.
            rd = New StreamReader(filename)
        Catch ex As Exception
            StatusDisplay(String.Format(ERR_MSG_MOTOR_SETUP_FILE_EX, filename, ex.Message))
            Return -4
        End Try

        ' Assigning the function name sets the return value. Only a read error later changes it to
        ' -4, so bad parameter lines and a user abort still return 0.
        MotorConfigFileRead = 0
        Do Until rd.EndOfStream
            Try
                ' A read error ends the loop with -4. Settings already parsed from earlier lines
                ' keep their new values.
                dt = rd.ReadLine().Split(SEPERATOR)
            Catch ex As Exception
                StatusDisplay(String.Format(ERR_MSG_MOTOR_SETUP_FILE_EX, filename, ex.Message))
                MotorConfigFileRead = -4
                Exit Do
            End Try
            ' Lines without a separator, blank lines included, split into a single field and are
            ' skipped.
            If UBound(dt) < 1 Then Continue Do

            ' 項目名を日本語・英語の両方で照合し、無ければ旧名称で照合する
            res = False
            ' DisplayLanguge is shared state. It is saved here and restored right after the
            ' search, before any value is applied, so the display language is left as it was.
            saveLang = DisplayLanguge
            For j = 0 To UBound(My.Forms.MotorConfig.MotorConfigItems)
                ' For each item index j the name is fetched with DisplayLanguge 0 and then 1. On a
                ' match, Exit For leaves the inner loop and the next check leaves the outer one,
                ' so j keeps the matched index.
                For k = 0 To 1
                    DisplayLanguge = k
                    If My.Forms.MotorConfig.MotorConfigItems(j).Equals(dt(0)) Then res = True : Exit For
                Next
                If res Then Exit For
            Next
            DisplayLanguge = saveLang
            ' When no current name matches, j has run past the last index. A matching old name
            ' then supplies the item number through its No field.
            If res = False And My.Forms.MotorConfig.OldItemsName IsNot Nothing Then
                For k = 0 To UBound(My.Forms.MotorConfig.OldItemsName)
                    If My.Forms.MotorConfig.OldItemsName(k).Name.Equals(dt(0)) Then
                        res = True
                        j = My.Forms.MotorConfig.OldItemsName(k).No
                        Exit For
                    End If
                Next
            End If
            ' Lines whose item name is unknown are ignored without any message.
            If res = False Then Continue Do

            Try
                ' Values go straight into SEED(id - 1).MSet, field by field. If a conversion fails
                ' partway through a line, fields assigned earlier on that same line stay changed.
                With CommonClass.SEED(id - 1).MSet
                    Select Case j
                        Case 0
                            ' ファームウェアバージョン（上位）が異なる時は中断を問い合わせる
                            vrs = Convert.ToUInt64(dt(1), 16)
                            ' Only the bits under &HFFFF000000 are compared, so versions that
                            ' differ only in the lower 24 bits pass without a prompt. For example,
                            ' 0102030405 and 0102FFFFFF both mask to &H0102000000.
                            If (vrs And &HFFFF000000L) <> (CommonClass.SEED(id - 1).FSet.FirmVer.Ver And &HFFFF000000L) Then
                                ' Answering Yes leaves the loop, so the remaining lines are not
                                ' applied, yet the function still returns 0. Answering No goes on
                                ' to the next line.
                                If MessageBx(WRN_MSG_DIFFER_FIRM_VERSION & vbCrLf & vbCrLf & CNF_MSG_MOTOR_SETUP_FILE_READ_ABORT_YN,
                                             TTL_MOTOR_SETUP, MessageBoxButtons.YesNo, MessageBoxIcon.Error) = DialogResult.Yes Then Exit Do
                            End If
                        Case 1
                            ' An empty version field becomes 0. That masks to 0 and raises the
                            ' prompt unless the upper part of EditorVersion is also 0.
                            vrs = If(dt(1).Length > 0, ConvertVerTxtToInt64(dt(1)), 0)
                            If (vrs And &HFFFF000000L) <> (EditorVersion And &HFFFF000000L) Then
                                If MessageBx(WRN_MSG_DIFFER_EDITOR_VERSION & vbCrLf & vbCrLf & CNF_MSG_MOTOR_SETUP_FILE_READ_ABORT_YN,
                                             TTL_MOTOR_SETUP, MessageBoxButtons.YesNo, MessageBoxIcon.Error) = DialogResult.Yes Then Exit Do
                            End If
                        Case 2
                            .Curst.CurLmt = Convert.ToInt32(dt(1))
                            .Curst.CurDwn = Convert.ToInt32(dt(2))
                        Case 3
                            .SpdLmt = Convert.ToInt32(dt(1))
                        Case 4
                            ' Three or four values are read depending on the current mode. A line
                            ' with fewer fields than this layout needs throws on the missing index
                            ' and is reported.
                            If (Md <> 3) And (Md <> 4) Then
                                .CPS3.CERateA = Convert.ToInt32(dt(1))
                                .CPS3.CERateB = Convert.ToInt32(dt(2))
                                .CPS3.CEDiffSpeed = Convert.ToInt32(dt(3))
                                .CPS3.OC = Convert.ToInt32(dt(4))
                            Else
                                .IDG3.IGain = Convert.ToInt32(dt(1))
                                .IDG3.DGain = Convert.ToInt32(dt(2))
                                .IDG3.SwThr = Convert.ToInt32(dt(3))
                            End If
                        Case 5
                            .Inp = Convert.ToInt32(dt(1))
                        Case 6
                            .AR.Acc = Convert.ToInt32(dt(1))
                            .AR.Dec = Convert.ToInt32(dt(2))
                        Case 7
                            ' 保存時と同じく SEED3(モデル3～6)は初期起動速度、それ以外は比例ゲイン
                            If S3 Then .GMS3.StartRate = Convert.ToInt32(dt(1)) Else .Gain.Proportion = Convert.ToInt32(dt(1))
                        ' Cases 8 and 9 fill different fields with no S3 check. The item name the
                        ' writer chose for the model alone decides which field is set.
                        Case 8
                            .GMS3.SpeedGain = Convert.ToInt32(dt(1))
                        Case 9
                            .Gain.Proportion = Convert.ToInt32(dt(1))
                        Case 10
                            .Gain.Integral = Convert.ToInt32(dt(1))
                        Case 11
                            .Gain.Differential = Convert.ToInt32(dt(1))
                        Case 12
                            ' Same S3 split as item 7, so for models 3 to 6 a later item 12 line
                            ' overwrites the start rate set by item 7.
                            If S3 Then .GMS3.StartRate = Convert.ToInt32(dt(1)) Else .Gain.Punch = Convert.ToInt32(dt(1))
                        Case 13
                            .GMS3.ContinueRate = Convert.ToInt32(dt(1))
                        Case 14
                            .CwLmt = Convert.ToInt32(dt(1))
                        Case 15
                            .CcwLmt = Convert.ToInt32(dt(1))
                        Case 16
                            ' Positions 1 to 5 follow the writer's order: micro-step resolution,
                            ' encoder resolution, motor, encoder and second DC motor direction.
                            .MtrReso.MicroStepResolution = Convert.ToInt32(dt(1))
                            .MtrReso.EncoderResolutuion = Convert.ToInt32(dt(2))
                            .MtrReso.MotorDirection = Convert.ToInt32(dt(3))
                            .MtrReso.EncoderDirection = Convert.ToInt32(dt(4))
                            .MtrReso.DCMotor2Direction = Convert.ToInt32(dt(5))
                        Case 17
                            .MtrErSt.TimeOut = Convert.ToInt32(dt(1))
                            .MtrErSt.Torelance = Convert.ToInt32(dt(2))
                        Case 18
                            .MtrCtrEr.Temprature = Convert.ToInt32(dt(1))
                            .MtrCtrEr.LoVoltage = Convert.ToInt32(dt(2))
                            .MtrCtrEr.HiVoltage = Convert.ToInt32(dt(3))
                            .MtrCtrEr.Current = Convert.ToInt32(dt(4))
                    End Select
                End With
            Catch ex As Exception
                ' Catches missing fields (index out of range) as well as non-numeric or
                ' out-of-range text. The message names the item as it appears in the file, and the
                ' loop then continues with the next line.
                MessageBx(String.Format(ERR_MSG_PARAM_NOT_RIGHT, dt(0)), TTL_ERR_PARAM_FILE_READ, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Loop
        ' Reached after the last line, after a read error, or after the user chooses to abort at a
        ' version prompt.
        rd.Close()
    End Function

#End Region 'Motor Configuration Save/Load File Write/Read Function

#End Region 'Master Configuration File Handling

End Class
