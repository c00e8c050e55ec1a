' Loads the per-device basic settings from EditorMain.CommonClass.SEED(ID - 1).BSet into this
' form's controls, and maps between stored codes and list positions through string tables whose
' entries begin with a two-digit hex code. The file menu handlers and the device-read handler each
' refresh the stored settings first, then call ItemsInit, then compare against
' EditorMain.BasicConfTempDt to set the modify flag. The button colour is then updated through
' btnRomRead_Color. Devices are addressed by a 1-based ID, so every array access uses ID - 1.
' Layout depends on the model: SEED2 stores several settings as 8-bit masks shown as checkboxes,
' while the other models store a single code shown in a combo box.
Option Explicit On
Imports System.ComponentModel

Partial Public Class BasicConfig
    Inherits System.Windows.Forms.Form

    ' Class Definition

    ' Be used by other class 

    Public Enum EnmSeedModel As Integer
        SEED2 = EditorMain.MODEL_NAME.SEED2
        MS_Round = EditorMain.MODEL_NAME.MS1A
        MS_Square = EditorMain.MODEL_NAME.MS3A
    End Enum

    ''' <summary>
    ''' Shadows is needed because the inherited Form already has a ProductName member, and Visual
    ''' Basic names ignore case.
    ''' </summary>
    Public Shadows Enum productName As Integer
        SEED2 = EditorMain.MODEL_NAME.SEED2
        MS02 = EditorMain.MODEL_NAME.MS1A
        MS05 = EditorMain.MODEL_NAME.MS3A
    End Enum

    ''' <summary>
    ''' エラーリアクションの下位ニブル（スクリプト番号を持つもの）
    ''' </summary>
    Public Enum EnmErSendIndex As Integer
        es_PSTOP = 1
        es_Cont = 2
    End Enum

    ''' <summary>
    ''' Zero is the success status that the file and device read calls are compared against.
    ''' </summary>
    Public Enum EnmErrorLevel As Integer
        FB_Noerror = 0
    End Enum

    ''' <summary>
    ''' The values are separate bits, so they are Or-ed into EditorMain.ReadBasicConfigFlag and
    ''' accumulate: a file load adds 4 and a device read adds 1.
    ''' </summary>
    Public Enum EnmConfReadFlag As Integer
        flg_Basic = 1
        flg_basc_con = 4
    End Enum

    Public Enum EnmConfigModify As Integer
        None = 0
        Motor = 1
    End Enum

    ''' <summary>
    ''' Each member aliases an EditorMain status constant, so the results of IsScriptState can be
    ''' tested by name.
    ''' </summary>
    Public Enum EnmIsScrReturnCode As Integer
        State_DeviceNotFound = EditorMain.ERROR_BUFFER
        State_EXE = EditorMain.NORMAL_READ
        State_DBG = EditorMain.NORMAL_WRITE
    End Enum

    Public Enum EnmMotorCheck As Integer
        Non_ReadState = EditorMain.NORMAL_CHECK
    End Enum

    Public Enum EnmMotorState As Integer
        [Stop] = EditorMain.NORMAL_CHECK
    End Enum

#Region "Control Contents Init"

    ''' <summary>
    ''' Everything happens only while FormInit is True. DispBusy is True and the four main group
    ''' boxes are disabled for the whole population, and both are restored only at the end. Codes
    ''' missing from a lookup table fall back to index 0 in most places.
    ''' </summary>
    Private Sub ItemsInit(ByVal ID As Integer)

        Dim bCd As Integer
        Dim bIdx As Integer
        Dim i As Integer
        Dim j As Integer
        Dim ercode As Integer
        Dim erindex As Integer
        Dim setindexflg As Boolean = False

        If FormInit Then
            DispBusy = True

            gbxEnMotion.Enabled = False
            gbxConfig.Enabled = False
            gbxScriptSetup.Enabled = False
            gbxIO.Enabled = False

            ' Full STOP Mode
            bCd = EditorMain.CommonClass.SEED(ID - 1).BSet.FstpMd.Mode

            ' On SEED2 the full-stop mode and reset action share the FstpEnable table, and IOSet
            ' is a bit mask. The other models instead use a single IO number and an IO setting
            ' index.
            If EditorMain.ModelName(ID - 1) = EnmSeedModel.SEED2 Then
                bIdx = GetIndexFromCode(FstpEnable(), bCd)
                If bIdx = -1 Then bIdx = 0
                cbxFSTopMode.SelectedIndex = bIdx

                ' Full STOP Set
                bCd = 1
                ' Bit i of IOSet drives checkbox i. For example, IOSet = &H05 checks boxes 0 and 2
                ' and clears the other six, and bits above 7 are ignored.
                For i = 0 To 7
                    If EditorMain.CommonClass.SEED(ID - 1).BSet.FstpMd.IOSet And bCd Then
                        ckbFStpBit(i).Checked = True
                    Else
                        ckbFStpBit(i).Checked = False
                    End If
                    bCd <<= 1
                Next

                ' Full STOP Reset
                bCd = EditorMain.CommonClass.SEED(ID - 1).BSet.FstpMd.ResetMode
                bIdx = GetIndexFromCode(FstpEnable(), bCd)
                If bIdx < 0 Then bIdx = 0
                cbxFStopRsetAction.SelectedIndex = bIdx

            Else ' MS
                bCd = EditorMain.CommonClass.SEED(ID - 1).BSet.FstpMd.Mode
                bIdx = GetIndexFromCode(FstpEnable(), bCd)
                If bIdx = -1 Then bIdx = 0
                cbxFSTopModeMS.SelectedIndex = bIdx
                bCd = EditorMain.CommonClass.SEED(ID - 1).BSet.FstpMd.IONo

                ' MS ONLY
                If EditorMain.ModelName(SelectedID - 1) = EnmSeedModel.MS_Round Or EditorMain.ModelName(SelectedID - 1) = EnmSeedModel.MS_Square Then
                    bIdx = GetIndexFromCode(IoNoMS, bCd)
                Else
                    bIdx = GetIndexFromCode(IoNoSEED3, bCd)
                End If
                If bIdx = -1 Then bIdx = 0
                cbxFstpIONo.SelectedIndex = bIdx

                ' IOSet is used as the list position as stored, without a range check.
                bIdx = EditorMain.CommonClass.SEED(ID - 1).BSet.FstpMd.IOSet
                cbxFstpIOSet.SelectedIndex = bIdx

                bCd = EditorMain.CommonClass.SEED(ID - 1).BSet.FstpMd.ResetMode
                bIdx = GetIndexFromCode(FstpEnable(), bCd)
                If bIdx < 0 Then bIdx = 0
                cbxFStopRsetActionMS.SelectedIndex = bIdx

            End If

            ' STOP Mode
            If EditorMain.CommonClass.SEED(ID - 1).BSet.StpMd.Motor = 0 Then
                ckbMotorStopEn.Checked = False
            Else
                ckbMotorStopEn.Checked = True
            End If

            If EditorMain.CommonClass.SEED(ID - 1).BSet.StpMd.Script = 0 Then
                ckbScriptStopEn.Checked = False
            Else
                ckbScriptStopEn.Checked = True
            End If

            ' Start condition
            cbxScrAutoStart.SelectedIndex = EditorMain.CommonClass.SEED(ID - 1).BSet.MtCtrSt.AutoStart
            bCd = 1
            ' The same 8-bit mask scheme applies here: bit i of ScriptRun checks ckbScrptEn(i).
            For i = 0 To 7
                If EditorMain.CommonClass.SEED(ID - 1).BSet.MtCtrSt.ScriptRun And bCd Then
                    ckbScrptEn(i).Checked = True
                Else
                    ckbScrptEn(i).Checked = False
                End If
                bCd <<= 1
            Next

            If EditorMain.CommonClass.SEED(ID - 1).BSet.MtCtrSt.PointGo = 0 Then
                ckbEnPointGo.Checked = False
            Else
                ckbEnPointGo.Checked = True
            End If

            If EditorMain.CommonClass.SEED(ID - 1).BSet.MtCtrSt.Motor = 0 Then
                ckbMotorComEn.Checked = False
            Else
                ckbMotorComEn.Checked = True
            End If

            If EditorMain.CommonClass.SEED(ID - 1).BSet.MtCtrSt.IO = 0 Then
                ckbIOEn.Checked = False
            Else
                ckbIOEn.Checked = True
            End If

            ' Over Run
            If EditorMain.ModelName(ID - 1) = EnmSeedModel.SEED2 Then
                If EditorMain.CommonClass.SEED(ID - 1).BSet.OvrMd.Mode = 0 Then
                    ckbOverRunMode.Checked = False
                Else
                    ckbOverRunMode.Checked = True
                End If

                bCd = 1
                For i = 0 To 7
                    If EditorMain.CommonClass.SEED(ID - 1).BSet.OvrMd.Org And bCd Then
                        ckbORORGBit(i).Checked = True
                    Else
                        ckbORORGBit(i).Checked = False
                    End If
                    bCd <<= 1
                Next

                bCd = 1
                For i = 0 To 7
                    If EditorMain.CommonClass.SEED(ID - 1).BSet.OvrMd.OT And bCd Then
                        ckbOROTBit(i).Checked = True
                    Else
                        ckbOROTBit(i).Checked = False
                    End If
                    bCd <<= 1
                Next
            Else
                If EditorMain.CommonClass.SEED(ID - 1).BSet.OvrMd.Mode = 0 Then
                    ckbOverRunModeMS.Checked = False
                Else
                    ckbOverRunModeMS.Checked = True
                End If

                bCd = EditorMain.CommonClass.SEED(ID - 1).BSet.OvrMd.Org

                ' MS ONLY
                If EditorMain.ModelName(SelectedID - 1) = EnmSeedModel.MS_Round Or EditorMain.ModelName(SelectedID - 1) = EnmSeedModel.MS_Square Then
                    bIdx = GetIndexFromCode(IoNoMS, bCd)
                Else
                    bIdx = GetIndexFromCode(IoNoSEED3, bCd)
                End If
                If bIdx = -1 Then bIdx = 0
                cbxOvrMIONo.SelectedIndex = bIdx

                bCd = EditorMain.CommonClass.SEED(ID - 1).BSet.OvrMd.OT
                ' MS ONLY
                If EditorMain.ModelName(SelectedID - 1) = EnmSeedModel.MS_Round Or EditorMain.ModelName(SelectedID - 1) = EnmSeedModel.MS_Square Then
                    bIdx = GetIndexFromCode(IoNoMS, bCd)
                Else
                    bIdx = GetIndexFromCode(IoNoSEED3, bCd)
                End If
                If bIdx = -1 Then bIdx = 0
                cbxOvrPIONo.SelectedIndex = bIdx

                bIdx = EditorMain.CommonClass.SEED(ID - 1).BSet.OvrMd.IOSet
                ' An IOSet beyond the last list entry is replaced by 0 so that SelectedIndex never
                ' gets an invalid position.
                If bIdx > cbxOvrIOSet.Items.Count - 1 Then
                    bIdx = 0
                End If
                cbxOvrIOSet.SelectedIndex = bIdx
            End If

            ' Error Send
            setindexflg = False
            j = 0

            ' Each error-send byte holds the reaction code in its low nibble and the script number
            ' in its high nibble. For example, Temperature = &H31 gives erindex 1 (es_PSTOP) and
            ' ercode 3, so the combo shows the entry for code 1 and j becomes 3.
            ercode = ((EditorMain.CommonClass.SEED(ID - 1).BSet.ErrSnd.Temperature) And &HF0) >> 4
            erindex = EditorMain.CommonClass.SEED(ID - 1).BSet.ErrSnd.Temperature And &HF
            If erindex = EnmErSendIndex.es_PSTOP Or erindex = EnmErSendIndex.es_Cont Then
                cbxErTemp.SelectedIndex = GetErSendCodeToIndex(ID, erindex)
                j = ercode
                setindexflg = True
            Else
                ' A reaction without a script number is looked up by its whole byte. If no table
                ' entry matches, the -1 result leaves the combo with no selection.
                cbxErTemp.SelectedIndex = GetErSendCodeToIndex(ID, EditorMain.CommonClass.SEED(ID - 1).BSet.ErrSnd.Temperature)
            End If

            ' ercode is re-read only while j is still 0. As a result, the first script-bearing
            ' field with a non-zero script number decides the shared script combo, and later
            ' fields cannot override it.
            If j = 0 Then
                ercode = ((EditorMain.CommonClass.SEED(ID - 1).BSet.ErrSnd.Motor) And &HF0) >> 4
            End If
            erindex = EditorMain.CommonClass.SEED(ID - 1).BSet.ErrSnd.Motor And &HF
            If erindex = EnmErSendIndex.es_PSTOP Or erindex = EnmErSendIndex.es_Cont Then
                cbxErMotor.SelectedIndex = GetErSendCodeToIndex(ID, erindex)
                j = ercode
                setindexflg = True
            Else
                cbxErMotor.SelectedIndex = GetErSendCodeToIndex(ID, EditorMain.CommonClass.SEED(ID - 1).BSet.ErrSnd.Motor)
            End If

            If j = 0 Then
                ercode = ((EditorMain.CommonClass.SEED(ID - 1).BSet.ErrSnd.OT) And &HF0) >> 4
            End If
            erindex = EditorMain.CommonClass.SEED(ID - 1).BSet.ErrSnd.OT And &HF
            If erindex = EnmErSendIndex.es_PSTOP Or erindex = EnmErSendIndex.es_Cont Then
                cbxErOt.SelectedIndex = GetErSendCodeToIndex(ID, erindex)
                j = ercode
                setindexflg = True
            Else
                cbxErOt.SelectedIndex = GetErSendCodeToIndex(ID, EditorMain.CommonClass.SEED(ID - 1).BSet.ErrSnd.OT)
            End If

            If j = 0 Then
                ercode = ((EditorMain.CommonClass.SEED(ID - 1).BSet.ErrSnd.Voltage) And &HF0) >> 4
            End If

            erindex = EditorMain.CommonClass.SEED(ID - 1).BSet.ErrSnd.Voltage And &HF

            If erindex = EnmErSendIndex.es_PSTOP Or erindex = EnmErSendIndex.es_Cont Then
                cbxErVoltage.SelectedIndex = GetErSendCodeToIndex(ID, erindex)
                j = ercode
                setindexflg = True
            Else
                cbxErVoltage.SelectedIndex = GetErSendCodeToIndex(ID, EditorMain.CommonClass.SEED(ID - 1).BSet.ErrSnd.Voltage)
            End If

            ' Temperature, Motor, OT and Voltage all share the single script selector. It stays at
            ' 0 when no field carries a script reaction.
            cbxErrScript.SelectedIndex = j

            ' The script selector is usable only if at least one of the four fields uses a
            ' reaction that carries a script number.
            If setindexflg = True Then
                cbxErrScript.Enabled = True
                lblErrScript.Enabled = True
            Else
                cbxErrScript.Enabled = False
                lblErrScript.Enabled = False
            End If


            ' Response Mode
            If EditorMain.CommonClass.SEED(ID - 1).BSet.RespMd = 0 Then
                ckbRespMd.Checked = False
            Else
                ckbRespMd.Checked = True
            End If

            ' IO Mode
            rbtIOCh(0, EditorMain.CommonClass.SEED(ID - 1).BSet.IOMd.Ch1).Checked = True
            rbtIOCh(1, EditorMain.CommonClass.SEED(ID - 1).BSet.IOMd.Ch2).Checked = True
            rbtIOCh(2, EditorMain.CommonClass.SEED(ID - 1).BSet.IOMd.Ch3).Checked = True
            rbtIOCh(3, EditorMain.CommonClass.SEED(ID - 1).BSet.IOMd.Ch4).Checked = True

            ' A/D conv mode
            rbtADCh(0, EditorMain.CommonClass.SEED(ID - 1).BSet.ADMd.Ch1).Checked = True
            rbtADCh(1, EditorMain.CommonClass.SEED(ID - 1).BSet.ADMd.Ch2).Checked = True
            rbtADCh(2, EditorMain.CommonClass.SEED(ID - 1).BSet.ADMd.Ch3).Checked = True
            rbtADCh(3, EditorMain.CommonClass.SEED(ID - 1).BSet.ADMd.Ch4).Checked = True

            ' Extended IO Mode
            If EditorMain.ModelName(ID - 1) = EnmSeedModel.MS_Round Or EditorMain.ModelName(ID - 1) = EnmSeedModel.MS_Square Then
                bIdx = EditorMain.CommonClass.SEED(ID - 1).BSet.ExIoMd.Bnk1
                If (bIdx < 0) Or (bIdx > UBound(BankIO)) Then
                    bIdx = 0
                End If
                cbxBank1.SelectedIndex = bIdx
                bIdx = EditorMain.CommonClass.SEED(ID - 1).BSet.ExIoMd.Bnk2
                If (bIdx < 0) Or (bIdx > UBound(BankIO) - 1) Then
                    bIdx = 0
                End If
                cbxBank2.SelectedIndex = bIdx
                bIdx = EditorMain.CommonClass.SEED(ID - 1).BSet.ExIoMd.Bnk3
                If (bIdx < 0) Or (bIdx > UBound(BankIO) - 1) Then
                    bIdx = 0
                End If
                cbxBank3.SelectedIndex = bIdx
                bIdx = EditorMain.CommonClass.SEED(ID - 1).BSet.ExIoMd.Bnk4
                If (bIdx < 0) Or (bIdx > UBound(BankIO) - 1) Then
                    bIdx = 0
                End If
                cbxBank4.SelectedIndex = bIdx
            End If

            ' gbxMSExtendedIO is enabled here too, together with the four boxes disabled at the
            ' start.
            gbxEnMotion.Enabled = True
            gbxConfig.Enabled = True
            gbxScriptSetup.Enabled = True
            gbxIO.Enabled = True
            gbxMSExtendedIO.Enabled = True
            DispBusy = False

        End If

    End Sub

    ' Searh index from comin code  
    Public Function GetIndexFromCode(ByVal table() As String, ByRef code As Integer) As Integer
        Dim i As Integer
        Dim j As Integer

        ' This is simply the last valid index of table.
        j = UBound(table) + 1 - 1
        For i = 0 To j
            If code = Convert.ToInt32((table(i).Substring(0, 2)), 16) Then
                GetIndexFromCode = i
                Exit Function
            End If
        Next
        GetIndexFromCode = -1
    End Function

    ' Searh Code from index  
    Public Function GetCodeFromIndex(ByVal table() As String, ByRef index As Integer) As Integer
        Dim stmp As String

        If index > UBound(table) Or index < 0 Then
            GetCodeFromIndex = -1
        Else
            stmp = table(index).Substring(0, 2)
            If Fnc.isHex(stmp) Then
                GetCodeFromIndex = Convert.ToInt32((stmp), 16)
            Else
                GetCodeFromIndex = -1
            End If
        End If

    End Function

    ''' <summary>
    ''' The table is chosen by the device's model: SEED2, the two MS models, or the SEED3 table for
    ''' any other model. The function returns the first index whose hex prefix equals code, or -1.
    ''' With no declared return type the result is an Object, and it is converted implicitly where
    ''' it is assigned.
    ''' </summary>
    Public Function GetErSendCodeToIndex(ByVal ID As Integer, ByVal code As Integer)

        Dim index As Integer
        Dim ctbl() As String

        If EditorMain.ModelName(ID - 1) = EnmSeedModel.SEED2 Then
            ctbl = ErSendSEED2()
        ElseIf EditorMain.ModelName(ID - 1) = EnmSeedModel.MS_Round Or EditorMain.ModelName(ID - 1) = EnmSeedModel.MS_Square Then
            ctbl = ErSendMS()
        Else
            ctbl = ErSendSEED3()
        End If
        For index = 0 To UBound(ctbl) + 1 - 1
            If code = Convert.ToInt32(ctbl(index).Substring(0, 2), 16) Then
                GetErSendCodeToIndex = index
                Exit Function
            End If
        Next

        GetErSendCodeToIndex = -1

    End Function

    ''' <summary>
    ''' Unlike GetCodeFromIndex, an out-of-range index here yields code 0 rather than -1, so callers
    ''' cannot tell that case apart from a real entry whose code is 0.
    ''' </summary>
    Public Function GetErSendIndexToCode(ByVal ID As Integer, ByVal index As Integer)

        Dim code As Integer
        Dim cnt As Integer
        Dim ctbl() As String

        If EditorMain.ModelName(ID - 1) = EnmSeedModel.SEED2 Then
            ctbl = ErSendSEED2()
        ElseIf EditorMain.ModelName(ID - 1) = EnmSeedModel.MS_Round Or EditorMain.ModelName(ID - 1) = EnmSeedModel.MS_Square Then
            ctbl = ErSendMS()
        Else
            ctbl = ErSendSEED3()
        End If

        code = 0

        If index < 0 Then
            GetErSendIndexToCode = code
            Exit Function
        Else
            cnt = UBound(ctbl) + 1
            If index >= cnt Then
                GetErSendIndexToCode = code
                Exit Function
            End If
        End If

        code = Convert.ToInt32(ctbl(index).Substring(0, 2), 16)

        GetErSendIndexToCode = code

    End Function

    ''' <summary>
    ''' The read, unlock and send buttons are usable only when EditorMain.ConnectedID for the device
    ''' equals 1.
    ''' </summary>
    Private Sub SeedEnable(ByVal ID As Integer)

        If EditorMain.ConnectedID(ID - 1) = 1 Then
            btnRomRead.Enabled = True
            btnUnlock.Enabled = True
            btnSend.Enabled = True
        Else
            btnRomRead.Enabled = False
            btnUnlock.Enabled = False
            btnSend.Enabled = False
        End If
    End Sub

#End Region

#Region "File Save/Load"

    ''' <summary>
    ''' After the file read, the form always refreshes from the stored settings, even if the read
    ''' failed. Only a successful read sets the flg_basc_con bit.
    ''' </summary>
    Private Sub 開くOToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 開くOToolStripMenuItem.Click

        OpenFileDialog.Title = String.Format(EditorMain.CNF_MSG_OPEN_BASIC_FILE, SelectedID.ToString)
        OpenFileDialog.Filter = EditorMain.OPEN_FILE_FILTER()

        If OpenFileDialog.ShowDialog() = DialogResult.OK Then

            If EditorMain.BasicConfigFileRead(SelectedID, OpenFileDialog.FileName) = EnmErrorLevel.FB_Noerror Then
                EditorMain.ReadBasicConfigFlag(SelectedID - 1) = EditorMain.ReadBasicConfigFlag(SelectedID - 1) Or EnmConfReadFlag.flg_basc_con
            End If

            ' bParam is refreshed before ItemsInit, so the controls and this copy reflect the same
            ' loaded data.
            EditorMain.GetBasicParam(SelectedID, bParam)

            ItemsInit(SelectedID)

            ' When the loaded settings differ from the EditorMain.BasicConfTempDt snapshot, the
            ' modify flag is set for DispFixedID rather than SelectedID.
            If Not CompBasicParam(SelectedID, EditorMain.BasicConfTempDt) Then
                EditorMain.BasicConfigModifyFlag(EditorMain.DispFixedID - 1) = EnmConfigModify.Motor
            End If
            btnRomRead_Color()

        End If

    End Sub

    Private Sub 保存SToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 保存SToolStripMenuItem.Click

        Dim dialret As DialogResult

        'Editor verson checked
        If (EditorMain.isFirmEditorVersion(SelectedID) = False) Then

            ' The message shows the version as two hex parts. For example, Ver = &H1020304 gives
            ' (Ver And &HFFFFFF0000) >> 16 = &H102, shown as "102", and the low 16 bits &H0304 are
            ' padded to "0304".
            dialret = EditorMain.MessageBx(String.Format(EditorMain.WRN_MSG_EDT_MISSMATCH,
                                            SelectedID, Hex((EditorMain.CommonClass.SEED(SelectedID - 1).FSet.EditorVer.Ver And &HFFFFFF0000&) >> 16), EditorMain.PadZeroM(Hex((EditorMain.CommonClass.SEED(SelectedID - 1).FSet.EditorVer.Ver) And &HFFFF&), 4)),
                                EditorMain.TTL_EDIT_MISMATCH,
                                MessageBoxButtons.OKCancel,
                                MessageBoxIcon.Exclamation)

            ' Cancelling the version warning abandons the save before any dialog is shown.
            If dialret <> DialogResult.OK Then
                Exit Sub
            End If

        End If

        SaveFileDialog.Title = String.Format(EditorMain.CNF_MSG_SAVE_BASIC_FILE, SelectedID.ToString)
        SaveFileDialog.Filter = EditorMain.OPEN_FILE_FILTER()
        ' Clearing the name stops a previous save's file name from being offered again.
        SaveFileDialog.FileName = ""
        If SaveFileDialog.ShowDialog() = DialogResult.OK Then
            ' The control values are pushed into the stored settings first, so the written file
            ' matches what the form shows.
            UpdateAllData()
            EditorMain.BasicConfigFileWrite(SelectedID, SaveFileDialog.FileName)
        End If

    End Sub

#End Region

#Region "Seed Read"
    ''' <summary>
    ''' The read goes ahead only if motor-control receive is not active, no script is running or
    ''' debugging, the device answers, and the motor reports the stopped state. Each refusal shows a
    ''' message, and the buttons are re-enabled at the end whatever the outcome.
    ''' </summary>
    Private Sub btnRomRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRomRead.Click

        Dim stat As Integer
        Dim modechk As Integer

        ' MS MOTOR CONT Receive Check
        If EditorMain.IsReceiveMotorCont() Then

            EditorMain.MessageBx(EditorMain.CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE,
                        EditorMain.TTL_COM_PORT,
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Information)

            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        ' The buttons are disabled during the access, so a second click cannot start an
        ' overlapping device operation.
        btnRomRead.Enabled = False
        btnUnlock.Enabled = False
        btnSend.Enabled = False

        ' Motor Stop Check
        modechk = EditorMain.IsScriptState(SelectedID)
        If modechk = EnmIsScrReturnCode.State_DBG Or modechk = EnmIsScrReturnCode.State_EXE Then
            EditorMain.MessageBx(EditorMain.WRN_MSG_SCRP_ACSS,
                        EditorMain.TTL_WRN,
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Warning)
        ElseIf modechk = EnmIsScrReturnCode.State_DeviceNotFound Then
            EditorMain.MessageBx(EditorMain.WRN_MSG_CAN_ERROR,
                        EditorMain.TTL_WRN,
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Warning)
        Else

            modechk = EditorMain.IsMotorState(SelectedID, EnmMotorCheck.Non_ReadState)
            If modechk = EnmMotorState.Stop Then

                stat = EditorMain.BasicParamRead(SelectedID)
                ' Only a successful read marks the basic settings as read and clears the modify
                ' flag. On failure, ItemsInit still redisplays whatever is stored.
                If stat = EnmErrorLevel.FB_Noerror Then
                    EditorMain.ReadBasicConfigFlag(SelectedID - 1) = EditorMain.ReadBasicConfigFlag(SelectedID - 1) Or EnmConfReadFlag.flg_Basic
                    EditorMain.BasicConfigModifyFlag(SelectedID - 1) = EnmConfigModify.None
                End If

                btnRomRead_Color()

                ' Initialize
                ItemsInit(SelectedID)

                '一旦画面から現在画面に更新
                EditorMain.GetBasicParam(SelectedID, EditorMain.BasicConfTempDt)
                EditorMain.BasicConfTempFlg = True

                If Not CompBasicParam(SelectedID, EditorMain.BasicConfTempDt) Then
                    EditorMain.BasicConfigModifyFlag(EditorMain.DispFixedID - 1) = EnmConfigModify.Motor
                End If
                btnRomRead_Color()

            End If


        End If

        Cursor = Cursors.Default

        ' These are set to True regardless of EditorMain.ConnectedID, which differs from what
        ' SeedEnable would choose.
        btnRomRead.Enabled = True
        btnUnlock.Enabled = True
        btnSend.Enabled = True

    End Sub
#End Region


End Class
