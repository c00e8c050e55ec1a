' Copies edits made on the basic-configuration form into the settings record of the selected unit,
' EditorMain.CommonClass.SEED(SelectedID - 1).BSet, through one event handler shared by the form's
' combo boxes, radio buttons and check boxes. The handler finds the control that raised the event
' by comparing sender against each control in turn. It then writes one of four things into the
' matching field: a 0/1 flag, one bit of an eight-bit mask, a code looked up from the combo box
' index, or the raw index. Error-send fields pack the cbxErrScript index into their upper four
' bits when their own index is 1 or 2. After every write the record is compared with
' EditorMain.BasicConfTempDt to raise the modified flag, then btnRomRead_Color runs; nothing is
' written unless DispBusy is False and DataDispInit is True.
Partial Public Class BasicConfig
    Inherits Form

    ''' <summary>
    ''' One handler serves every listed control, and each event carries a single sender, so only
    ''' that control's block writes in a call. Two exceptions: the cbxErrScript block rewrites four
    ''' fields at once, and the error-send blocks can raise this handler again from inside itself
    ''' when they reset cbxErrScript.
    ''' </summary>
    Private Sub cbxOvrIOSet_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxOvrIOSet.SelectedIndexChanged, cbxOvrMIONo.SelectedIndexChanged, cbxOvrPIONo.SelectedIndexChanged, cbxFSTopModeMS.SelectedIndexChanged, cbxFstpIONo.SelectedIndexChanged, cbxFstpIOSet.SelectedIndexChanged, cbxFStopRsetActionMS.SelectedIndexChanged, cbxBank1.SelectedIndexChanged, cbxBank2.SelectedIndexChanged, cbxBank3.SelectedIndexChanged, cbxBank4.SelectedIndexChanged, cbxFStopRsetAction.SelectedIndexChanged, cbxFSTopMode.SelectedIndexChanged, cbxErTemp.SelectedIndexChanged, cbxErOt.SelectedIndexChanged, cbxErVoltage.SelectedIndexChanged, cbxErMotor.SelectedIndexChanged, cbxErrScript.SelectedIndexChanged, cbxScrAutoStart.SelectedIndexChanged, rbtADCh1PulUp.CheckedChanged, rbtADCh1Standard.CheckedChanged, rbtADCh1PullDown.CheckedChanged, rbtADCh1OutputE.CheckedChanged, rbtADCh1Analog.CheckedChanged, rbtADCh1OutputD.CheckedChanged, rbtADCh2PulUp.CheckedChanged, rbtADCh2Standard.CheckedChanged, rbtADCh2PullDown.CheckedChanged, rbtADCh2OutputE.CheckedChanged, rbtADCh2Analog.CheckedChanged, rbtADCh2OutputD.CheckedChanged, rbtADCh3PulUp.CheckedChanged, rbtADCh3Standard.CheckedChanged, rbtADCh3PullDown.CheckedChanged, rbtADCh3OutputE.CheckedChanged, rbtADCh3Analog.CheckedChanged, rbtADCh3OutputD.CheckedChanged, rbtADCh4PulUp.CheckedChanged, rbtADCh4Standard.CheckedChanged, rbtADCh4PullDown.CheckedChanged, rbtADCh4OutputE.CheckedChanged, rbtADCh4Analog.CheckedChanged, rbtADCh4OutputD.CheckedChanged, rbtCh1PulUp.CheckedChanged, rbtCh1Standard.CheckedChanged, rbtCh1PullDown.CheckedChanged, rbtCh1OutputE.CheckedChanged, rbtCh1OutputD.CheckedChanged, rbtCh2OutputD.CheckedChanged, rbtCh2PulUp.CheckedChanged, rbtCh2Standard.CheckedChanged, rbtCh2PullDown.CheckedChanged, rbtCh2OutputE.CheckedChanged, rbtCh3OutputD.CheckedChanged, rbtCh3PulUp.CheckedChanged, rbtCh3Standard.CheckedChanged, rbtCh3PullDown.CheckedChanged, rbtCh3OutputE.CheckedChanged, rbtCh4PulUp.CheckedChanged, rbtCh4Standard.CheckedChanged, rbtCh4PullDown.CheckedChanged, rbtCh4OutputE.CheckedChanged, rbtCh4OutputD.CheckedChanged, ckbMotorComEn.CheckedChanged, ckbOverRunMode.CheckedChanged, ckbOverRunModeMS.CheckedChanged, ckbIOEn.CheckedChanged, ckbOROrgL1.CheckedChanged, ckbOROrgL2.CheckedChanged, ckbOROrgL3.CheckedChanged, ckbOROrgL4.CheckedChanged, ckbOROrgH3.CheckedChanged, ckbOROrgH2.CheckedChanged, ckbOROrgH1.CheckedChanged, ckbOROrgH4.CheckedChanged, ckbMotorStopEn.CheckedChanged, ckbRespMd.CheckedChanged, ckbScriptStopEn.CheckedChanged, ckbOROTL1.CheckedChanged, ckbOROTL2.CheckedChanged, ckbOROTL3.CheckedChanged, ckbOROTL4.CheckedChanged, ckbOROTH4.CheckedChanged, ckbOROTH3.CheckedChanged, ckbOROTH2.CheckedChanged, ckbOROTH1.CheckedChanged, ckbFStopL1.CheckedChanged, ckbFStopL2.CheckedChanged, ckbFStopL3.CheckedChanged, ckbFStopL4.CheckedChanged, ckbFStopH1.CheckedChanged, ckbFStopH2.CheckedChanged, ckbFStopH3.CheckedChanged, ckbFStopH4.CheckedChanged, ckbEnPointGo.CheckedChanged, ckbEnScript1.CheckedChanged, ckbEnScript2.CheckedChanged, ckbEnScript3.CheckedChanged, ckbEnScript4.CheckedChanged, ckbEnScript5.CheckedChanged, ckbEnScript6.CheckedChanged, ckbEnScript7.CheckedChanged, ckbEnScript8.CheckedChanged
        ' While DispBusy is True the event is ignored entirely, so controls changed in that state
        ' leave the SEED record and the modified flag untouched.
        If Not DispBusy Then
            ' Events raised before DataDispInit becomes True are dropped as well; both conditions
            ' must hold for any field to be written.
            If DataDispInit Then
                ' Runs before any field of the record is touched; the cbxErOt block further down
                ' calls it a second time after its own write.
                EditorMain.GetBasicParam(SelectedID, bParam)
                '実行モード

                If sender.Equals(ckbRespMd) Then
                    ' Unchecked stores 0 and checked stores 1 in RespMd; the other plain check
                    ' boxes below follow the same 0/1 pattern.
                    If (ckbRespMd.Checked = False) Then
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.RespMd = 0 'OFFイベント
                    Else
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.RespMd = 1 'ONイベント
                    End If
                End If

                ' Shared by all the combo-box blocks: sIndex holds the control's SelectedIndex
                ' after normalising, and RtnCode the code returned by GetCodeFromIndex.
                Dim RtnCode As Integer
                Dim sIndex As Integer

                'Fstポインター
                If sender.Equals(cbxFSTopMode) Then
                    ' cbxFSTopMode and cbxFSTopModeMS both write FstpMd.Mode, so whichever of the
                    ' two changed last decides the stored value.
                    sIndex = cbxFSTopMode.SelectedIndex
                    ' SelectedIndex is -1 when nothing is selected; it is mapped to 0 so the
                    ' lookup always receives a non-negative index.
                    If sIndex = -1 Then sIndex = 0
                    RtnCode = GetCodeFromIndex(FstpEnable, sIndex)
                    ' A lookup result of -1 is stored as 0, so this path never writes -1 into the
                    ' field.
                    If RtnCode = -1 Then RtnCode = 0
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.Mode = RtnCode
                End If

                ' Eight check boxes each own one bit of FstpMd.IOSet: L1 to L4 are bits 0 to 3
                ' (&H1 to &H8) and H1 to H4 are bits 4 to 7 (&H10 to &H80).
                If sender.Equals(ckbFStopL1) Then
                    ' ckbFStopBits runs with the sender before the bit is changed, and all eight
                    ' FStop blocks keep that order.
                    Call ckbFStopBits(ckbFStopL1)
                    If ckbFStopL1.Checked Then
                        ' Or sets only this bit and keeps the others; for example IOSet &H04
                        ' becomes &H05 when L1 is checked.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.IOSet = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.IOSet Or &H1
                    Else
                        ' And &HFE clears bit 0. The mask has nothing set above bit 7, so any
                        ' higher bits in IOSet are cleared too: &H105 becomes &H04.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.IOSet = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.IOSet And &HFE
                    End If
                End If
                If sender.Equals(ckbFStopL2) Then
                    Call ckbFStopBits(ckbFStopL2)
                    If ckbFStopL2.Checked Then
                        ' Bit 1: &H05 becomes &H07 when L2 is checked, and unchecking applies
                        ' &HFD, turning &H07 back into &H05.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.IOSet = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.IOSet Or &H2
                    Else
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.IOSet = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.IOSet And &HFD
                    End If
                End If
                If sender.Equals(ckbFStopL3) Then
                    Call ckbFStopBits(ckbFStopL3)
                    If ckbFStopL3.Checked Then
                        ' Bit 2, set with &H4 and cleared with &HFB.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.IOSet = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.IOSet Or &H4
                    Else
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.IOSet = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.IOSet And &HFB
                    End If
                End If
                If sender.Equals(ckbFStopL4) Then
                    Call ckbFStopBits(ckbFStopL4)
                    If ckbFStopL4.Checked Then
                        ' Bit 3, set with &H8 and cleared with &HF7; with L1 to L4 all checked the
                        ' low four bits read &H0F.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.IOSet = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.IOSet Or &H8
                    Else
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.IOSet = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.IOSet And &HF7
                    End If
                End If
                If sender.Equals(ckbFStopH1) Then
                    Call ckbFStopBits(ckbFStopH1)
                    If ckbFStopH1.Checked Then
                        ' H1 is bit 4: checking it when IOSet is &H0F gives &H1F, and &HEF clears
                        ' it again.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.IOSet = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.IOSet Or &H10
                    Else
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.IOSet = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.IOSet And &HEF
                    End If
                End If
                If sender.Equals(ckbFStopH2) Then
                    Call ckbFStopBits(ckbFStopH2)
                    If ckbFStopH2.Checked Then
                        ' Bit 5, set with &H20 and cleared with &HDF.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.IOSet = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.IOSet Or &H20
                    Else
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.IOSet = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.IOSet And &HDF
                    End If
                End If
                If sender.Equals(ckbFStopH3) Then
                    Call ckbFStopBits(ckbFStopH3)
                    If ckbFStopH3.Checked Then
                        ' Bit 6, set with &H40 and cleared with &HBF.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.IOSet = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.IOSet Or &H40
                    Else
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.IOSet = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.IOSet And &HBF
                    End If
                End If
                If sender.Equals(ckbFStopH4) Then
                    Call ckbFStopBits(ckbFStopH4)
                    If ckbFStopH4.Checked Then
                        ' H4 is the top bit, &H80; with all eight boxes checked IOSet reaches
                        ' &HFF, and &H7F clears only this bit.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.IOSet = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.IOSet Or &H80
                    Else
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.IOSet = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.IOSet And &H7F
                    End If
                End If

                If sender.Equals(cbxFStopRsetAction) Then
                    ' Uses the same FstpEnable lookup as the mode box, with -1 mapped to 0 before
                    ' and after. The result goes to FstpMd.ResetMode, which cbxFStopRsetActionMS
                    ' also writes.
                    sIndex = cbxFStopRsetAction.SelectedIndex
                    If sIndex = -1 Then sIndex = 0
                    RtnCode = GetCodeFromIndex(FstpEnable, sIndex)
                    If RtnCode = -1 Then RtnCode = 0
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.ResetMode = RtnCode
                End If

                If sender.Equals(cbxFSTopModeMS) Then
                    ' Same path as cbxFSTopMode: the same FstpEnable table, the same -1 handling
                    ' and the same target field.
                    sIndex = cbxFSTopModeMS.SelectedIndex
                    If sIndex = -1 Then sIndex = 0
                    RtnCode = GetCodeFromIndex(FstpEnable, sIndex)
                    If RtnCode = -1 Then RtnCode = 0
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.Mode = RtnCode
                End If
                If sender.Equals(cbxFstpIONo) Then
                    sIndex = cbxFstpIONo.SelectedIndex
                    If sIndex = -1 Then sIndex = 0
                    ' When ModelName for the selected unit is &H7 or &H8, the IoNoMS table turns
                    ' the index into a code; any other value uses IoNoSEED3. The same list
                    ' position can therefore store a different code depending on the model.
                    If (EditorMain.ModelName(SelectedID - 1) = &H7) Or (EditorMain.ModelName(SelectedID - 1)) = &H8 Then
                        RtnCode = GetCodeFromIndex(IoNoMS, sIndex)
                    Else
                        RtnCode = GetCodeFromIndex(IoNoSEED3, sIndex)
                    End If

                    ' Applied after either table, so a failed lookup stores 0.
                    If RtnCode = -1 Then RtnCode = 0
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.IONo = RtnCode
                End If

                If sender.Equals(cbxFstpIOSet) Then
                    ' Unlike most combo boxes here, the raw index is stored with no -1 check, so
                    ' an empty selection stores -1.
                    sIndex = cbxFstpIOSet.SelectedIndex
                    ' Replaces the whole IOSet value, including any bits set one at a time by the
                    ' ckbFStop boxes.
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.IOSet = sIndex
                End If

                '実行モード

                If sender.Equals(cbxFStopRsetActionMS) Then 'ramSet
                    ' Writes FstpMd.ResetMode through the same FstpEnable lookup as
                    ' cbxFStopRsetAction, so the two boxes share one field and the last change
                    ' wins.
                    sIndex = cbxFStopRsetActionMS.SelectedIndex
                    If sIndex = -1 Then sIndex = 0
                    RtnCode = GetCodeFromIndex(FstpEnable, sIndex)
                    If RtnCode = -1 Then RtnCode = 0
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.FstpMd.ResetMode = RtnCode
                End If


                If sender.Equals(ckbMotorStopEn) Then 'MtnCtorStop
                    ' StpMd.Motor takes 0 when unchecked and 1 when checked.
                    If (ckbMotorStopEn.Checked = False) Then
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.StpMd.Motor = 0 'OFFイベント
                    Else
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.StpMd.Motor = 1 'ONイベント
                    End If
                End If

                If sender.Equals(ckbScriptStopEn) Then 'ScirpStop
                    ' StpMd.Script follows the same 0/1 rule as StpMd.Motor.
                    If (ckbScriptStopEn.Checked = False) Then
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.StpMd.Script = 0 'OFFイベント
                    Else
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.StpMd.Script = 1 'ONイベント
                    End If
                End If

                'MtCntrSt(スクリプト・更新モード)
                If sender.Equals(cbxScrAutoStart) Then     'メモリ状態_スクリプト自動起動
                    ' Stores SelectedIndex with no lookup and no -1 check: list position N is
                    ' saved as N, and an empty selection as -1.
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.AutoStart = cbxScrAutoStart.SelectedIndex
                End If

                ' ckbEnScript1 to ckbEnScript8 each own one bit of MtCtrSt.ScriptRun, from script
                ' 1 at bit 0 (&H1) to script 8 at bit 7 (&H80).
                If sender.Equals(ckbEnScript1) Then
                    If ckbEnScript1.Checked Then
                        ' With ScriptRun at &H00, checking script 1 gives &H01.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.ScriptRun = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.ScriptRun Or &H1
                    Else
                        ' &HFE clears bit 0 and also any bits above bit 7, because the mask has
                        ' none set there.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.ScriptRun = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.ScriptRun And &HFE
                    End If
                End If

                If sender.Equals(ckbEnScript2) Then
                    If ckbEnScript2.Checked Then
                        ' Script 2 is bit 1: &H01 becomes &H03 when checked, and &HFD clears it
                        ' again.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.ScriptRun = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.ScriptRun Or &H2
                    Else
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.ScriptRun = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.ScriptRun And &HFD
                    End If
                End If

                If sender.Equals(ckbEnScript3) Then
                    If ckbEnScript3.Checked Then
                        ' Script 3 is bit 2, set with &H4 and cleared with &HFB.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.ScriptRun = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.ScriptRun Or &H4
                    Else
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.ScriptRun = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.ScriptRun And &HFB
                    End If
                End If

                If sender.Equals(ckbEnScript4) Then
                    If ckbEnScript4.Checked Then
                        ' Script 4 is bit 3; with scripts 1 to 4 all checked the value is &H0F.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.ScriptRun = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.ScriptRun Or &H8
                    Else
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.ScriptRun = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.ScriptRun And &HF7
                    End If
                End If

                If sender.Equals(ckbEnScript5) Then
                    If ckbEnScript5.Checked Then
                        ' Script 5 is bit 4, set with &H10 and cleared with &HEF.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.ScriptRun = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.ScriptRun Or &H10
                    Else
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.ScriptRun = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.ScriptRun And &HEF
                    End If
                End If

                If sender.Equals(ckbEnScript6) Then
                    If ckbEnScript6.Checked Then
                        ' Script 6 is bit 5, set with &H20 and cleared with &HDF.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.ScriptRun = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.ScriptRun Or &H20
                    Else
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.ScriptRun = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.ScriptRun And &HDF
                    End If
                End If

                If sender.Equals(ckbEnScript7) Then
                    If ckbEnScript7.Checked Then
                        ' Script 7 is bit 6, set with &H40 and cleared with &HBF.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.ScriptRun = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.ScriptRun Or &H40
                    Else
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.ScriptRun = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.ScriptRun And &HBF
                    End If
                End If

                If sender.Equals(ckbEnScript8) Then
                    If ckbEnScript8.Checked Then
                        ' Script 8 is bit 7; all eight checked gives &HFF, and &H7F clears only
                        ' this bit.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.ScriptRun = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.ScriptRun Or &H80
                    Else
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.ScriptRun = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.ScriptRun And &H7F
                    End If
                End If

                'pGo
                If sender.Equals(ckbEnPointGo) Then
                    ' MtCtrSt.PointGo is 1 when the box is checked and 0 otherwise.
                    If ckbEnPointGo.Checked Then
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.PointGo = 1 'ONイベント
                    Else
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.PointGo = 0 'OFFイベント
                    End If
                End If

                'モータコマンドの禁止
                If sender.Equals(ckbMotorComEn) Then
                    ' MtCtrSt.Motor is 0 when unchecked and 1 when checked.
                    If (ckbMotorComEn.Checked = False) Then
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.Motor = 0 'OFFイベント
                    Else
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.Motor = 1 'ONイベント
                    End If
                End If

                'IOコマンドの禁止
                If sender.Equals(ckbIOEn) Then
                    ' MtCtrSt.IO follows the same 0/1 rule.
                    If (ckbIOEn.Checked = False) Then
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.IO = 0 'OFFイベント
                    Else
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.IO = 1 'ONイベント
                    End If
                End If

                'Over Run
                If sender.Equals(ckbOverRunMode) Then
                    ' ckbOverRunMode and ckbOverRunModeMS both write OvrMd.Mode with the same 0/1
                    ' rule, so the one changed last decides the value.
                    If (ckbOverRunMode.Checked = False) Then
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Mode = 0 'OFFイベント
                    Else
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Mode = 1 'ONイベント
                    End If
                End If

                ' The ckbOROrg boxes map to bits of OvrMd.Org exactly as the FStop boxes map to
                ' FstpMd.IOSet: L1 to L4 are bits 0 to 3, and H1 to H4 are bits 4 to 7.
                If sender.Equals(ckbOROrgL1) Then
                    ' ckbOROrgBits runs with the sender before the bit changes, and every ckbOROrg
                    ' block keeps that order.
                    Call ckbOROrgBits(ckbOROrgL1)
                    If ckbOROrgL1.Checked Then
                        ' Or &H1 sets bit 0 only; Org &H10 becomes &H11.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Org = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Org Or &H1
                    Else
                        ' And &HFE clears bit 0 and any bits above bit 7.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Org = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Org And &HFE
                    End If
                End If
                If sender.Equals(ckbOROrgL2) Then
                    Call ckbOROrgBits(ckbOROrgL2)
                    If ckbOROrgL2.Checked Then
                        ' Bit 1, set with &H2 and cleared with &HFD.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Org = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Org Or &H2
                    Else
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Org = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Org And &HFD
                    End If
                End If
                If sender.Equals(ckbOROrgL3) Then
                    Call ckbOROrgBits(ckbOROrgL3)
                    If ckbOROrgL3.Checked Then
                        ' Bit 2, set with &H4 and cleared with &HFB.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Org = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Org Or &H4
                    Else
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Org = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Org And &HFB
                    End If
                End If
                If sender.Equals(ckbOROrgL4) Then
                    Call ckbOROrgBits(ckbOROrgL4)
                    If ckbOROrgL4.Checked Then
                        ' Bit 3; with L1 to L4 all checked the low nibble of Org is &H0F.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Org = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Org Or &H8
                    Else
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Org = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Org And &HF7
                    End If
                End If
                If sender.Equals(ckbOROrgH1) Then
                    Call ckbOROrgBits(ckbOROrgH1)
                    If ckbOROrgH1.Checked Then
                        ' H1 is bit 4, set with &H10 and cleared with &HEF.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Org = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Org Or &H10
                    Else
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Org = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Org And &HEF
                    End If
                End If
                If sender.Equals(ckbOROrgH2) Then
                    Call ckbOROrgBits(ckbOROrgH2)
                    If ckbOROrgH2.Checked Then
                        ' Bit 5, set with &H20 and cleared with &HDF.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Org = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Org Or &H20
                    Else
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Org = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Org And &HDF
                    End If
                End If
                If sender.Equals(ckbOROrgH3) Then
                    Call ckbOROrgBits(ckbOROrgH3)
                    If ckbOROrgH3.Checked Then
                        ' Bit 6, set with &H40 and cleared with &HBF.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Org = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Org Or &H40
                    Else
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Org = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Org And &HBF
                    End If
                End If
                If sender.Equals(ckbOROrgH4) Then
                    Call ckbOROrgBits(ckbOROrgH4)
                    If ckbOROrgH4.Checked Then
                        ' Bit 7; with all eight boxes checked Org is &HFF.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Org = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Org Or &H80
                    Else
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Org = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Org And &H7F
                    End If
                End If
                ' The ckbOROT boxes build OvrMd.OT the same way: L1 to L4 on bits 0 to 3 and H1 to
                ' H4 on bits 4 to 7. Each block first runs ckbOROTBits with the sender.
                If sender.Equals(ckbOROTL1) Then
                    Call ckbOROTBits(ckbOROTL1)
                    If ckbOROTL1.Checked Then
                        ' Or &H1 sets bit 0; OT &H00 becomes &H01.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.OT = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.OT Or &H1
                    Else
                        ' And &HFE clears bit 0 and any bits above bit 7.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.OT = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.OT And &HFE
                    End If
                End If
                If sender.Equals(ckbOROTL2) Then
                    Call ckbOROTBits(ckbOROTL2)
                    If ckbOROTL2.Checked Then
                        ' Bit 1, set with &H2 and cleared with &HFD.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.OT = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.OT Or &H2
                    Else
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.OT = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.OT And &HFD
                    End If
                End If
                If sender.Equals(ckbOROTL3) Then
                    Call ckbOROTBits(ckbOROTL3)
                    If ckbOROTL3.Checked Then
                        ' Bit 2, set with &H4 and cleared with &HFB.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.OT = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.OT Or &H4
                    Else
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.OT = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.OT And &HFB
                    End If
                End If
                If sender.Equals(ckbOROTL4) Then
                    Call ckbOROTBits(ckbOROTL4)
                    If ckbOROTL4.Checked Then
                        ' Bit 3, set with &H8 and cleared with &HF7.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.OT = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.OT Or &H8
                    Else
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.OT = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.OT And &HF7
                    End If
                End If
                If sender.Equals(ckbOROTH1) Then
                    Call ckbOROTBits(ckbOROTH1)
                    If ckbOROTH1.Checked Then
                        ' H1 is bit 4, set with &H10 and cleared with &HEF.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.OT = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.OT Or &H10
                    Else
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.OT = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.OT And &HEF
                    End If
                End If
                If sender.Equals(ckbOROTH2) Then
                    Call ckbOROTBits(ckbOROTH2)
                    If ckbOROTH2.Checked Then
                        ' Bit 5, set with &H20 and cleared with &HDF.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.OT = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.OT Or &H20
                    Else
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.OT = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.OT And &HDF
                    End If
                End If
                If sender.Equals(ckbOROTH3) Then
                    Call ckbOROTBits(ckbOROTH3)
                    If ckbOROTH3.Checked Then
                        ' Bit 6, set with &H40 and cleared with &HBF.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.OT = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.OT Or &H40
                    Else
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.OT = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.OT And &HBF
                    End If
                End If
                If sender.Equals(ckbOROTH4) Then
                    Call ckbOROTBits(ckbOROTH4)
                    If ckbOROTH4.Checked Then
                        ' Bit 7; with all eight boxes checked OT is &HFF.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.OT = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.OT Or &H80
                    Else
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.OT = EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.OT And &H7F
                    End If
                End If

                'オーバーラン強制切り替え
                If sender.Equals(ckbOverRunModeMS) Then
                    ' Writes OvrMd.Mode exactly as ckbOverRunMode does, so the two boxes share one
                    ' field.
                    If (ckbOverRunModeMS.Checked = False) Then
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Mode = 0 'OFFイベント
                    Else
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Mode = 1 'ONイベント
                    End If
                End If

                If sender.Equals(cbxOvrMIONo) Then
                    ' An empty selection becomes index 0 before the lookup.
                    sIndex = cbxOvrMIONo.SelectedIndex
                    If sIndex = -1 Then sIndex = 0
                    ' Same model test as cbxFstpIONo: ModelName &H7 or &H8 selects IoNoMS, and any
                    ' other value selects IoNoSEED3.
                    If (EditorMain.ModelName(SelectedID - 1) = &H7) Or (EditorMain.ModelName(SelectedID - 1)) = &H8 Then
                        RtnCode = GetCodeFromIndex(IoNoMS, sIndex)
                    Else
                        RtnCode = GetCodeFromIndex(IoNoSEED3, sIndex)
                    End If
                    If RtnCode = -1 Then RtnCode = 0
                    ' The looked-up code replaces all of OvrMd.Org, the same field the ckbOROrg
                    ' boxes set bit by bit, so the later of the two edits decides its value.
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.Org = RtnCode
                End If

                If sender.Equals(cbxOvrPIONo) Then
                    sIndex = cbxOvrPIONo.SelectedIndex
                    If sIndex = -1 Then sIndex = 0
                    ' Same model-dependent table choice, here for cbxOvrPIONo.
                    If (EditorMain.ModelName(SelectedID - 1) = &H7) Or (EditorMain.ModelName(SelectedID - 1)) = &H8 Then
                        RtnCode = GetCodeFromIndex(IoNoMS, sIndex)
                    Else
                        RtnCode = GetCodeFromIndex(IoNoSEED3, sIndex)
                    End If
                    If RtnCode = -1 Then RtnCode = 0
                    ' The code replaces all of OvrMd.OT, the field the ckbOROT boxes build bit by
                    ' bit.
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.OT = RtnCode
                End If

                If sender.Equals(cbxOvrIOSet) Then
                    sIndex = cbxOvrIOSet.SelectedIndex
                    ' Stores the raw index in OvrMd.IOSet with no -1 check, so an empty selection
                    ' stores -1.
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.OvrMd.IOSet = sIndex
                End If

                'エラー送出
                If sender.Equals(cbxErTemp) Then
                    sIndex = cbxErTemp.SelectedIndex
                    ' Index 1 or 2 goes straight into the low four bits, with the cbxErrScript
                    ' index in the upper four bits. For example, index 2 with script index 3 gives
                    ' 2 Or (3 << 4) = &H32.
                    If sIndex = 1 Or sIndex = 2 Then
                        ' And &HF keeps only four bits of the script index; an empty script
                        ' selection (-1) becomes 15, so index 1 would store &HF1.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ErrSnd.Temperature = sIndex Or ((cbxErrScript.SelectedIndex And &HF) << 4)
                    Else
                        ' Every other index, including -1 and 0, is converted by
                        ' GetErSendIndexToCode with the selected unit ID, and no script number is
                        ' packed.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ErrSnd.Temperature = GetErSendIndexToCode(SelectedID, cbxErTemp.SelectedIndex)
                    End If

                    ' The script box is enabled only when ErScrpCheck returns True, and its label
                    ' takes the same state.
                    cbxErrScript.Enabled = ErScrpCheck() ' スクリプトエラー
                    lblErrScript.Enabled = cbxErrScript.Enabled

                    If cbxErrScript.Enabled = False Then
                        ' Setting the index to 0 raises cbxErrScript's SelectedIndexChanged if it
                        ' was not already 0. That re-enters this handler, which rewrites all four
                        ' ErrSnd fields with script index 0 in their upper bits.
                        cbxErrScript.SelectedIndex = 0
                    End If
                End If

                If sender.Equals(cbxErMotor) Then
                    sIndex = cbxErMotor.SelectedIndex
                    If sIndex = 1 Or sIndex = 2 Then
                        ' Enabled here for index 1 or 2, but the ErScrpCheck result below sets the
                        ' final state in both branches.
                        cbxErrScript.Enabled = True
                        lblErrScript.Enabled = True
                        ' Same packing as the temperature field: index 1 with script index 2
                        ' stores &H21.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ErrSnd.Motor = sIndex Or ((cbxErrScript.SelectedIndex And &HF) << 4)
                    Else
                        ' Other indices are converted by GetErSendIndexToCode.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ErrSnd.Motor = GetErSendIndexToCode(SelectedID, cbxErMotor.SelectedIndex)
                    End If
                    ' Runs for every motor index. A disabled script box is then reset to 0, with
                    ' the same re-entry as in the temperature block.
                    cbxErrScript.Enabled = ErScrpCheck() 'スクリプトエラー
                    lblErrScript.Enabled = cbxErrScript.Enabled

                    If cbxErrScript.Enabled = False Then
                        cbxErrScript.SelectedIndex = 0
                    End If
                End If

                If sender.Equals(cbxErOt) Then
                    sIndex = cbxErOt.SelectedIndex
                    If sIndex = 1 Or sIndex = 2 Then
                        ' For index 1 or 2 the script box is enabled and stays enabled, because
                        ' ErScrpCheck is consulted only in the other branch.
                        cbxErrScript.Enabled = True
                        lblErrScript.Enabled = True
                        ' Packed as before: index 2 with script index 0 stores &H02.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ErrSnd.OT = sIndex Or ((cbxErrScript.SelectedIndex And &HF) << 4)
                    Else
                        ' Other indices go through GetErSendIndexToCode, after which ErScrpCheck
                        ' decides whether the script box stays enabled.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ErrSnd.OT = GetErSendIndexToCode(SelectedID, cbxErOt.SelectedIndex)
                        cbxErrScript.Enabled = ErScrpCheck() ' スクリプトエラー
                        lblErrScript.Enabled = cbxErrScript.Enabled

                        If cbxErrScript.Enabled = False Then
                            ' Resetting to 0 can re-enter this handler through cbxErrScript, as in
                            ' the temperature block.
                            cbxErrScript.SelectedIndex = 0
                        End If
                    End If
                    ' The second call of the method used at the top of the handler, made only on
                    ' this path, after the OT field and the script box are updated.
                    EditorMain.GetBasicParam(SelectedID, bParam)
                End If

                If sender.Equals(cbxErVoltage) Then
                    sIndex = cbxErVoltage.SelectedIndex
                    ' Same layout as the OT block: index 1 or 2 enables the script box and packs
                    ' the script index, and other indices consult ErScrpCheck.
                    If sIndex = 1 Or sIndex = 2 Then
                        cbxErrScript.Enabled = True
                        lblErrScript.Enabled = True
                        ' Example: index 1 with script index 5 stores &H51.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ErrSnd.Voltage = sIndex Or ((cbxErrScript.SelectedIndex And &HF) << 4)
                    Else
                        ' Converted code for indices other than 1 and 2.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ErrSnd.Voltage = GetErSendIndexToCode(SelectedID, cbxErVoltage.SelectedIndex)
                        cbxErrScript.Enabled = ErScrpCheck() 'スクリプトエラー
                        lblErrScript.Enabled = cbxErrScript.Enabled

                        If cbxErrScript.Enabled = False Then
                            ' May re-enter this handler through cbxErrScript, as in the blocks
                            ' above.
                            cbxErrScript.SelectedIndex = 0
                        End If
                    End If
                End If

                'Errorcode
                If sender.Equals(cbxErrScript) Then
                    ' A new script number has to be re-packed into every error field, so all four
                    ' are rebuilt here from their own combo boxes. The And &HF matters for an
                    ' empty box: -1 And &HF is 15, neither 1 nor 2, so the else branch runs.
                    sIndex = cbxErTemp.SelectedIndex And &HF
                    If sIndex = 1 Or sIndex = 2 Then
                        cbxErrScript.Enabled = True
                        lblErrScript.Enabled = True
                        ' With temperature index 1 and the new script index 4, the field becomes
                        ' &H41.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ErrSnd.Temperature = sIndex Or ((cbxErrScript.SelectedIndex And &HF) << 4)
                    Else
                        ' The else branch passes the unmasked SelectedIndex, so -1 reaches
                        ' GetErSendIndexToCode unchanged.
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ErrSnd.Temperature = GetErSendIndexToCode(SelectedID, cbxErTemp.SelectedIndex)
                    End If

                    ' Motor field rebuilt with the same test and packing.
                    sIndex = cbxErMotor.SelectedIndex And &HF
                    If sIndex = 1 Or sIndex = 2 Then
                        cbxErrScript.Enabled = True
                        lblErrScript.Enabled = True
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ErrSnd.Motor = sIndex Or ((cbxErrScript.SelectedIndex And &HF) << 4)
                    Else
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ErrSnd.Motor = GetErSendIndexToCode(SelectedID, cbxErMotor.SelectedIndex)
                    End If

                    ' OT field rebuilt the same way.
                    sIndex = cbxErOt.SelectedIndex And &HF
                    If sIndex = 1 Or sIndex = 2 Then
                        cbxErrScript.Enabled = True
                        lblErrScript.Enabled = True
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ErrSnd.OT = sIndex Or ((cbxErrScript.SelectedIndex And &HF) << 4)
                    Else
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ErrSnd.OT = GetErSendIndexToCode(SelectedID, cbxErOt.SelectedIndex)
                    End If

                    ' Voltage field rebuilt the same way. The script box's enabled state is not
                    ' recomputed in this block; it is only set True when a field uses index 1 or
                    ' 2.
                    sIndex = cbxErVoltage.SelectedIndex And &HF
                    If sIndex = 1 Or sIndex = 2 Then
                        cbxErrScript.Enabled = True
                        lblErrScript.Enabled = True
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ErrSnd.Voltage = sIndex Or ((cbxErrScript.SelectedIndex And &HF) << 4)
                    Else
                        EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ErrSnd.Voltage = GetErSendIndexToCode(SelectedID, cbxErVoltage.SelectedIndex)
                    End If

                End If

                'IOモード設定
                If sender.Equals(rbtCh1Standard) Then
                    ' IO channel codes are Standard 0, PulUp 1, PullDown 2, OutputE 3 and OutputD
                    ' 4. Checked is not tested, so an event from a button losing its check also
                    ' writes that button's code.
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.IOMd.Ch1 = 0
                ElseIf sender.Equals(rbtCh1PulUp) Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.IOMd.Ch1 = 1
                ElseIf sender.Equals(rbtCh1PullDown) Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.IOMd.Ch1 = 2
                ElseIf sender.Equals(rbtCh1OutputE) Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.IOMd.Ch1 = 3
                ElseIf sender.Equals(rbtCh1OutputD) Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.IOMd.Ch1 = 4
                ElseIf sender.Equals(rbtCh2Standard) Then
                    ' Channel 2 uses the same five codes in IOMd.Ch2.
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.IOMd.Ch2 = 0
                ElseIf sender.Equals(rbtCh2PulUp) Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.IOMd.Ch2 = 1
                ElseIf sender.Equals(rbtCh2PullDown) Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.IOMd.Ch2 = 2
                ElseIf sender.Equals(rbtCh2OutputE) Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.IOMd.Ch2 = 3
                ElseIf sender.Equals(rbtCh2OutputD) Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.IOMd.Ch2 = 4
                ElseIf sender.Equals(rbtCh3Standard) Then
                    ' Channel 3 uses the same codes in IOMd.Ch3.
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.IOMd.Ch3 = 0
                ElseIf sender.Equals(rbtCh3PulUp) Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.IOMd.Ch3 = 1
                ElseIf sender.Equals(rbtCh3PullDown) Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.IOMd.Ch3 = 2
                ElseIf sender.Equals(rbtCh3OutputE) Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.IOMd.Ch3 = 3
                ElseIf sender.Equals(rbtCh3OutputD) Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.IOMd.Ch3 = 4
                ElseIf sender.Equals(rbtCh4Standard) Then
                    ' Channel 4 uses the same codes in IOMd.Ch4.
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.IOMd.Ch4 = 0
                ElseIf sender.Equals(rbtCh4PulUp) Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.IOMd.Ch4 = 1
                ElseIf sender.Equals(rbtCh4PullDown) Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.IOMd.Ch4 = 2
                ElseIf sender.Equals(rbtCh4OutputE) Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.IOMd.Ch4 = 3
                ElseIf sender.Equals(rbtCh4OutputD) Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.IOMd.Ch4 = 4

                    'ADモード設定
                ElseIf sender.Equals(rbtADCh1Standard) Then
                    ' The AD channels use the IO codes 0 to 4 plus 5 for Analog, stored in
                    ' ADMd.Ch1 to ADMd.Ch4.
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ADMd.Ch1 = 0
                ElseIf sender.Equals(rbtADCh1PulUp) Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ADMd.Ch1 = 1
                ElseIf sender.Equals(rbtADCh1PullDown) Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ADMd.Ch1 = 2
                ElseIf sender.Equals(rbtADCh1OutputE) Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ADMd.Ch1 = 3
                ElseIf sender.Equals(rbtADCh1OutputD) Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ADMd.Ch1 = 4
                ElseIf sender.Equals(rbtADCh1Analog) Then
                    ' Analog is the only code above 4, and only the AD channels have it.
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ADMd.Ch1 = 5
                ElseIf sender.Equals(rbtADCh2Standard) Then
                    ' AD channel 2, codes 0 to 5 in ADMd.Ch2.
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ADMd.Ch2 = 0
                ElseIf sender.Equals(rbtADCh2PulUp) Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ADMd.Ch2 = 1
                ElseIf sender.Equals(rbtADCh2PullDown) Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ADMd.Ch2 = 2
                ElseIf sender.Equals(rbtADCh2OutputE) Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ADMd.Ch2 = 3
                ElseIf sender.Equals(rbtADCh2OutputD) Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ADMd.Ch2 = 4
                ElseIf sender.Equals(rbtADCh2Analog) Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ADMd.Ch2 = 5
                ElseIf sender.Equals(rbtADCh3Standard) Then
                    ' AD channel 3, codes 0 to 5 in ADMd.Ch3.
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ADMd.Ch3 = 0
                ElseIf sender.Equals(rbtADCh3PulUp) Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ADMd.Ch3 = 1
                ElseIf sender.Equals(rbtADCh3PullDown) Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ADMd.Ch3 = 2
                ElseIf sender.Equals(rbtADCh3OutputE) Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ADMd.Ch3 = 3
                ElseIf sender.Equals(rbtADCh3OutputD) Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ADMd.Ch3 = 4
                ElseIf sender.Equals(rbtADCh3Analog) Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ADMd.Ch3 = 5
                ElseIf sender.Equals(rbtADCh4Standard) Then
                    ' AD channel 4, codes 0 to 5 in ADMd.Ch4.
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ADMd.Ch4 = 0
                ElseIf sender.Equals(rbtADCh4PulUp) Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ADMd.Ch4 = 1
                ElseIf sender.Equals(rbtADCh4PullDown) Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ADMd.Ch4 = 2
                ElseIf sender.Equals(rbtADCh4OutputE) Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ADMd.Ch4 = 3
                ElseIf sender.Equals(rbtADCh4OutputD) Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ADMd.Ch4 = 4
                ElseIf sender.Equals(rbtADCh4Analog) Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ADMd.Ch4 = 5
                    'エキスパンション
                ElseIf sender.Equals(cbxBank1) Then
                    ' The expansion bank boxes store their raw SelectedIndex in ExIoMd.Bnk1 to
                    ' Bnk4, with no lookup and no -1 check.
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ExIoMd.Bnk1 = cbxBank1.SelectedIndex
                ElseIf sender.Equals(cbxBank2) Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ExIoMd.Bnk2 = cbxBank2.SelectedIndex
                ElseIf sender.Equals(cbxBank3) Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ExIoMd.Bnk3 = cbxBank3.SelectedIndex
                ElseIf sender.Equals(cbxBank4) Then
                    EditorMain.CommonClass.SEED(SelectedID - 1).BSet.ExIoMd.Bnk4 = cbxBank4.SelectedIndex
                End If

                ' Runs for every handled event, whichever control raised it. A False result from
                ' CompBasicParam against EditorMain.BasicConfTempDt marks the configuration as
                ' modified.
                If (CompBasicParam(SelectedID, EditorMain.BasicConfTempDt) = False) Then '現在表示中のSEEDサーボが変更された

                    ' The flag is indexed by DispFixedID, not SelectedID, and this handler only
                    ' ever sets it to 1, never back to 0.
                    EditorMain.BasicConfigModifyFlag(EditorMain.DispFixedID - 1) = 1
                End If

                ' Called after every handled change, whether or not the flag was set.
                btnRomRead_Color()
            End If
        End If
    End Sub
End Class
