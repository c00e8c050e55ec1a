' Holds the motor-settings form logic that sets background colours to mark edited values, checks
' paired limits when a numeric box loses focus, and picks the text tables for the current display
' language. CompMotorParam and nud_Leave both work on the same per-axis setup array held by
' EditorMain.CommonClass.SEED, where an ID of 1 selects element 0. nud_Leave writes the limit
' boxes into the entry for SelectedID, and CompMotorParam reads the entry for the ID it is given
' and compares it with a caller-supplied MotorSetup. CtlrMD and the model number decide which
' underlying fields share the generic nudCprm1 to nudCprm4 boxes and the initial-speed and punch
' boxes. The language getters return the Japanese table when DisplayLanguge is 0 and the English
' table for any other value.
Partial Public Class MotorConfig
    Inherits System.Windows.Forms.Form

    '言語対応


    Structure ItemsTable
        ''' <summary>
        ''' Pairs a display name with an integer number; the structure has only these two fields.
        ''' </summary>
        Dim Name As String
        Dim No As Integer
    End Structure

    ''' <summary>
    ''' Members count up from 0, so FirmVer is 0 and Limit is 18.
    ''' </summary>
    Enum MotorConfigItemsNo
        FirmVer
        EditVer
        CurLmt
        SpdLmt
        CurCoef
        Inp
        SpdRt
        IniSpd
        Gain
        PGain
        IGain
        DGain
        Punch
        ContAdj
        CWLmt
        CCWLmt
        PlsDiv
        MtEr
        Limit
        ''' <summary>
        ''' Equals 19, the number of members before it, so it can serve as a count or a loop bound.
        ''' </summary>
        MotorConfigItemsEnd
    End Enum

    ''' <summary>
    ''' Returns True only when every compared field matches; one mismatch leaves c False for good.
    ''' When FormInit is False no comparison runs, no colours change, and True comes back.
    ''' </summary>
    Public Function CompMotorParam(ByVal ID As Integer, ByVal Source As Common.MotorSetup) As Boolean
        Dim c As Boolean = True
        ' The whole comparison and all colour changes are skipped until the form reports it is
        ' initialised.
        If FormInit Then
            ' Each check follows the same pattern: a differing field paints its control with
            ' EditRenewBack, and a matching field resets it to the normal Window colour.
            If My.Forms.EditorMain.CommonClass.SEED(ID - 1).MSet.Curst.CurLmt <> Source.Curst.CurLmt Then
                c = False
                nudCurLmt.BackColor = My.Forms.EditorMain.DefineClass.EditRenewBack
            Else
                nudCurLmt.BackColor = System.Drawing.SystemColors.Window
            End If
            If My.Forms.EditorMain.CommonClass.SEED(ID - 1).MSet.Curst.CurDwn <> Source.Curst.CurDwn Then
                c = False
                nudAutoCurrentDown.BackColor = My.Forms.EditorMain.DefineClass.EditRenewBack
            Else
                nudAutoCurrentDown.BackColor = System.Drawing.SystemColors.Window
            End If
            If My.Forms.EditorMain.CommonClass.SEED(ID - 1).MSet.SpdLmt <> Source.SpdLmt Then
                c = False
                nudSpdLmt.BackColor = My.Forms.EditorMain.DefineClass.EditRenewBack
            Else
                nudSpdLmt.BackColor = System.Drawing.SystemColors.Window
            End If
            ' For CtlrMD 3 or 4, nudCprm1 to nudCprm3 show the IDG3 fields, and for any other mode
            ' nudCprm1 to nudCprm4 show the CPS3 fields. In the IDG3 branch nudCprm4 is not
            ' touched and keeps whatever colour it already had.
            If Not (CtlrMD = 3) And Not (CtlrMD = 4) Then
                If My.Forms.EditorMain.CommonClass.SEED(ID - 1).MSet.CPS3.CERateA <> Source.CPS3.CERateA Then
                    c = False
                    nudCprm1.BackColor = My.Forms.EditorMain.DefineClass.EditRenewBack
                Else
                    nudCprm1.BackColor = System.Drawing.SystemColors.Window
                End If
                If My.Forms.EditorMain.CommonClass.SEED(ID - 1).MSet.CPS3.CERateB <> Source.CPS3.CERateB Then
                    c = False
                    nudCprm2.BackColor = My.Forms.EditorMain.DefineClass.EditRenewBack
                Else
                    nudCprm2.BackColor = System.Drawing.SystemColors.Window
                End If
                If My.Forms.EditorMain.CommonClass.SEED(ID - 1).MSet.CPS3.CEDiffSpeed <> Source.CPS3.CEDiffSpeed Then
                    c = False
                    nudCprm3.BackColor = My.Forms.EditorMain.DefineClass.EditRenewBack
                Else
                    nudCprm3.BackColor = System.Drawing.SystemColors.Window
                End If
                If My.Forms.EditorMain.CommonClass.SEED(ID - 1).MSet.CPS3.OC <> Source.CPS3.OC Then
                    c = False
                    nudCprm4.BackColor = My.Forms.EditorMain.DefineClass.EditRenewBack
                Else
                    nudCprm4.BackColor = System.Drawing.SystemColors.Window
                End If
            Else
                ' IGain, DGain and SwThr map to nudCprm1, nudCprm2 and nudCprm3, in place of the
                ' CPS3 fields in the other branch.
                If My.Forms.EditorMain.CommonClass.SEED(ID - 1).MSet.IDG3.IGain <> Source.IDG3.IGain Then
                    c = False
                    nudCprm1.BackColor = My.Forms.EditorMain.DefineClass.EditRenewBack
                Else
                    nudCprm1.BackColor = System.Drawing.SystemColors.Window
                End If
                If My.Forms.EditorMain.CommonClass.SEED(ID - 1).MSet.IDG3.DGain <> Source.IDG3.DGain Then
                    c = False
                    nudCprm2.BackColor = My.Forms.EditorMain.DefineClass.EditRenewBack
                Else
                    nudCprm2.BackColor = System.Drawing.SystemColors.Window
                End If
                If My.Forms.EditorMain.CommonClass.SEED(ID - 1).MSet.IDG3.SwThr <> Source.IDG3.SwThr Then
                    c = False
                    nudCprm3.BackColor = My.Forms.EditorMain.DefineClass.EditRenewBack
                Else
                    nudCprm3.BackColor = System.Drawing.SystemColors.Window
                End If
            End If
            If My.Forms.EditorMain.CommonClass.SEED(ID - 1).MSet.Inp <> Source.Inp Then
                c = False
                nudInposition.BackColor = My.Forms.EditorMain.DefineClass.EditRenewBack
            Else
                nudInposition.BackColor = System.Drawing.SystemColors.Window
            End If
            If My.Forms.EditorMain.CommonClass.SEED(ID - 1).MSet.AR.Acc <> Source.AR.Acc Then
                c = False
                nudAccel.BackColor = My.Forms.EditorMain.DefineClass.EditRenewBack
            Else
                nudAccel.BackColor = System.Drawing.SystemColors.Window
            End If
            If My.Forms.EditorMain.CommonClass.SEED(ID - 1).MSet.AR.Dec <> Source.AR.Dec Then
                c = False
                nudDecel.BackColor = My.Forms.EditorMain.DefineClass.EditRenewBack
            Else
                nudDecel.BackColor = System.Drawing.SystemColors.Window
            End If
            ' A Proportion mismatch paints both nudInitSpeed and nudPGain, but only the enabled
            ' ones. A match resets both whether or not they are enabled.
            If My.Forms.EditorMain.CommonClass.SEED(ID - 1).MSet.Gain.Proportion <> Source.Gain.Proportion Then
                c = False
                If nudInitSpeed.Enabled Then
                    nudInitSpeed.BackColor = My.Forms.EditorMain.DefineClass.EditRenewBack
                End If
                If nudPGain.Enabled Then
                    nudPGain.BackColor = My.Forms.EditorMain.DefineClass.EditRenewBack
                End If
            Else
                ' These colours are not final, because later checks can paint the same boxes
                ' again.
                nudInitSpeed.BackColor = System.Drawing.SystemColors.Window
                nudPGain.BackColor = System.Drawing.SystemColors.Window
            End If
            If My.Forms.EditorMain.CommonClass.SEED(ID - 1).MSet.Gain.Integral <> Source.Gain.Integral Then
                c = False
                nudIGain.BackColor = My.Forms.EditorMain.DefineClass.EditRenewBack
            Else
                nudIGain.BackColor = System.Drawing.SystemColors.Window
            End If
            If My.Forms.EditorMain.CommonClass.SEED(ID - 1).MSet.Gain.Differential <> Source.Gain.Differential Then
                c = False
                nudDGain.BackColor = My.Forms.EditorMain.DefineClass.EditRenewBack
            Else
                nudDGain.BackColor = System.Drawing.SystemColors.Window
            End If
            If My.Forms.EditorMain.CommonClass.SEED(ID - 1).MSet.Gain.Punch <> Source.Gain.Punch Then
                c = False
                nudPunch.BackColor = My.Forms.EditorMain.DefineClass.EditRenewBack
            Else
                nudPunch.BackColor = System.Drawing.SystemColors.Window
            End If
            ' The StartRate check runs only for model numbers 3 to 6, and CtlrMD decides which box
            ' shows it. For example, with model 4 and CtlrMD 3, a StartRate mismatch paints
            ' nudPunch, which replaces the colour the Punch check set just above.
            If My.Forms.EditorMain.ModelName(ID - 1) = 3 Or My.Forms.EditorMain.ModelName(ID - 1) = 4 Or My.Forms.EditorMain.ModelName(ID - 1) = 5 Or My.Forms.EditorMain.ModelName(ID - 1) = 6 Then
                If My.Forms.EditorMain.CommonClass.SEED(ID - 1).MSet.GMS3.StartRate <> Source.GMS3.StartRate Then
                    c = False
                    If Not (CtlrMD = 3) And Not (CtlrMD = 4) Then
                        nudInitSpeed.BackColor = My.Forms.EditorMain.DefineClass.EditRenewBack
                    Else
                        nudPunch.BackColor = My.Forms.EditorMain.DefineClass.EditRenewBack
                    End If
                ElseIf Not (CtlrMD = 3) And Not (CtlrMD = 4) Then
                    nudInitSpeed.BackColor = System.Drawing.SystemColors.Window
                Else
                    nudPunch.BackColor = System.Drawing.SystemColors.Window
                End If
            End If
            ' This check runs for every model and comes after the Proportion check, so it decides
            ' the final colour of nudPGain. If Proportion differs but SpeedGain matches, nudPGain
            ' ends on Window, although c stays False.
            If My.Forms.EditorMain.CommonClass.SEED(ID - 1).MSet.GMS3.SpeedGain <> Source.GMS3.SpeedGain Then
                c = False
                nudPGain.BackColor = My.Forms.EditorMain.DefineClass.EditRenewBack
            Else
                nudPGain.BackColor = System.Drawing.SystemColors.Window
            End If
            If My.Forms.EditorMain.CommonClass.SEED(ID - 1).MSet.GMS3.ContinueRate <> Source.GMS3.ContinueRate Then
                c = False
                nudContAdj.BackColor = My.Forms.EditorMain.DefineClass.EditRenewBack
            Else
                nudContAdj.BackColor = System.Drawing.SystemColors.Window
            End If
            If My.Forms.EditorMain.CommonClass.SEED(ID - 1).MSet.CwLmt <> Source.CwLmt Then
                c = False
                nudCWLimit.BackColor = My.Forms.EditorMain.DefineClass.EditRenewBack
            Else
                nudCWLimit.BackColor = System.Drawing.SystemColors.Window
            End If
            If My.Forms.EditorMain.CommonClass.SEED(ID - 1).MSet.CcwLmt <> Source.CcwLmt Then
                c = False
                nudCCWLimit.BackColor = My.Forms.EditorMain.DefineClass.EditRenewBack
            Else
                nudCCWLimit.BackColor = System.Drawing.SystemColors.Window
            End If
            ' MicroStepResolution is shown in a combo box rather than a numeric box.
            If My.Forms.EditorMain.CommonClass.SEED(ID - 1).MSet.MtrReso.MicroStepResolution <> Source.MtrReso.MicroStepResolution Then
                c = False
                cbxPulseDivide.BackColor = My.Forms.EditorMain.DefineClass.EditRenewBack
            Else
                cbxPulseDivide.BackColor = System.Drawing.SystemColors.Window
            End If
            If My.Forms.EditorMain.CommonClass.SEED(ID - 1).MSet.MtrReso.MotorDirection <> Source.MtrReso.MotorDirection Then
                c = False
                ckbMotorDir.BackColor = My.Forms.EditorMain.DefineClass.EditRenewBack
            Else
                ' The direction check boxes reset to SystemColors.Control instead of Window, which
                ' keeps them on the form's background colour when unchanged.
                ckbMotorDir.BackColor = System.Drawing.SystemColors.Control
            End If
            If My.Forms.EditorMain.CommonClass.SEED(ID - 1).MSet.MtrReso.EncoderDirection <> Source.MtrReso.EncoderDirection Then
                c = False
                ckbEncDir.BackColor = My.Forms.EditorMain.DefineClass.EditRenewBack
            Else
                ckbEncDir.BackColor = System.Drawing.SystemColors.Control
            End If
            If My.Forms.EditorMain.CommonClass.SEED(ID - 1).MSet.MtrReso.DCMotor2Direction <> Source.MtrReso.DCMotor2Direction Then
                c = False
                ckbDCMotor2Dir.BackColor = My.Forms.EditorMain.DefineClass.EditRenewBack
            Else
                ckbDCMotor2Dir.BackColor = System.Drawing.SystemColors.Control
            End If
            If My.Forms.EditorMain.CommonClass.SEED(ID - 1).MSet.MtrErSt.TimeOut <> Source.MtrErSt.TimeOut Then
                c = False
                nudEncTimeOut.BackColor = My.Forms.EditorMain.DefineClass.EditRenewBack
            Else
                nudEncTimeOut.BackColor = System.Drawing.SystemColors.Window
            End If
            If My.Forms.EditorMain.CommonClass.SEED(ID - 1).MSet.MtrErSt.Torelance <> Source.MtrErSt.Torelance Then
                c = False
                nudPulseMargin.BackColor = My.Forms.EditorMain.DefineClass.EditRenewBack
            Else
                nudPulseMargin.BackColor = System.Drawing.SystemColors.Window
            End If
            If My.Forms.EditorMain.CommonClass.SEED(ID - 1).MSet.MtrCtrEr.Temprature <> Source.MtrCtrEr.Temprature Then
                c = False
                nudTemperLimit.BackColor = My.Forms.EditorMain.DefineClass.EditRenewBack
            Else
                nudTemperLimit.BackColor = System.Drawing.SystemColors.Window
            End If
            If My.Forms.EditorMain.CommonClass.SEED(ID - 1).MSet.MtrCtrEr.LoVoltage <> Source.MtrCtrEr.LoVoltage Then
                c = False
                nudLoVoltage.BackColor = My.Forms.EditorMain.DefineClass.EditRenewBack
            Else
                nudLoVoltage.BackColor = System.Drawing.SystemColors.Window
            End If
            If My.Forms.EditorMain.CommonClass.SEED(ID - 1).MSet.MtrCtrEr.HiVoltage <> Source.MtrCtrEr.HiVoltage Then
                c = False
                nudHiVoltage.BackColor = My.Forms.EditorMain.DefineClass.EditRenewBack
            Else
                nudHiVoltage.BackColor = System.Drawing.SystemColors.Window
            End If
            If My.Forms.EditorMain.CommonClass.SEED(ID - 1).MSet.MtrCtrEr.Current <> Source.MtrCtrEr.Current Then
                c = False
                nudMtCurLmt.BackColor = My.Forms.EditorMain.DefineClass.EditRenewBack
            Else
                nudMtCurLmt.BackColor = System.Drawing.SystemColors.Window
            End If
        End If
        ' Returns False if any comparison above failed.
        Return c
    End Function

    ''' <summary>
    ''' One Leave handler for all the numeric boxes. Because sender is an Object, Text, Minimum and
    ''' Value are resolved late at run time. Only the two soft-limit boxes and the two voltage boxes
    ''' are written back into SEED here.
    ''' </summary>
    Private Sub nud_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSpdLmt.Leave, nudInposition.Leave, nudAutoCurrentDown.Leave, nudCurLmt.Leave, nudDecel.Leave, nudAccel.Leave, nudPunch.Leave, nudDGain.Leave, nudIGain.Leave, nudPGain.Leave, nudInitSpeed.Leave, nudCCWLimit.Leave, nudCWLimit.Leave, nudHiVoltage.Leave, nudLoVoltage.Leave, nudTemperLimit.Leave, nudPulseMargin.Leave, nudEncTimeOut.Leave, nudCprm4.Leave, nudCprm3.Leave, nudCprm2.Leave, nudCprm1.Leave, nudMtCurLmt.Leave, nudContAdj.Leave
        ' A blank or lone minus sign is replaced with the box's Minimum, and Value is then set
        ' from that text so the two stay in step.
        If sender.Text = "" Or sender.Text = "-" Then
            sender.Text = sender.Minimum.ToString()
            sender.Value = Convert.ToDecimal(sender.Text)
        End If
        ' Convert.ToInt32 on a Decimal rounds half to even, so a Value of 2.5 is stored as 2 and
        ' 3.5 as 4.
        If sender.Equals(nudCWLimit) Then
            My.Forms.EditorMain.CommonClass.SEED(SelectedID - 1).MSet.CwLmt = Convert.ToInt32(nudCWLimit.Value)
            ' The value is stored before the check, so an out-of-order pair stays saved and only a
            ' warning appears. CW must be strictly greater than CCW: CW 100 with CCW 100 triggers
            ' the warning, and CW 101 with CCW 100 does not.
            If My.Forms.EditorMain.CommonClass.SEED(SelectedID - 1).MSet.CwLmt <= My.Forms.EditorMain.CommonClass.SEED(SelectedID - 1).MSet.CcwLmt Then
                My.Forms.EditorMain.MessageBx(My.Forms.EditorMain.WRN_MSG_PLUS_SOFT_LIMIT_VALUE_SMALLER(), My.Forms.EditorMain.TTL_SOFT_LIMIT(), MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Return
            End If
        ElseIf sender.Equals(nudCCWLimit) Then
            ' The same strict CW greater than CCW rule is checked from the CCW side, with a
            ' message aimed at the minus limit.
            My.Forms.EditorMain.CommonClass.SEED(SelectedID - 1).MSet.CcwLmt = Convert.ToInt32(nudCCWLimit.Value)
            If My.Forms.EditorMain.CommonClass.SEED(SelectedID - 1).MSet.CwLmt <= My.Forms.EditorMain.CommonClass.SEED(SelectedID - 1).MSet.CcwLmt Then
                My.Forms.EditorMain.MessageBx(My.Forms.EditorMain.WRN_MSG_MINUS_SOFT_LIMIT_VALUE_BIGGER(), My.Forms.EditorMain.TTL_SOFT_LIMIT(), MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Return
            End If
        ElseIf sender.Equals(nudLoVoltage) Then
            ' The low voltage must be strictly below the high one. For example, Lo 12 with Hi 12
            ' warns, and Lo 11 with Hi 12 passes. As with the soft limits, the value is stored
            ' even when the warning appears.
            My.Forms.EditorMain.CommonClass.SEED(SelectedID - 1).MSet.MtrCtrEr.LoVoltage = Convert.ToInt32(nudLoVoltage.Value)
            If My.Forms.EditorMain.CommonClass.SEED(SelectedID - 1).MSet.MtrCtrEr.LoVoltage >= My.Forms.EditorMain.CommonClass.SEED(SelectedID - 1).MSet.MtrCtrEr.HiVoltage Then
                My.Forms.EditorMain.MessageBx(My.Forms.EditorMain.WRN_MSG_MINIMUM_VOLT_LIMIT_VALUE_BIGGER(), My.Forms.EditorMain.TTL_VOLT_LIMIT(), MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Return
            End If
        ElseIf sender.Equals(nudHiVoltage) Then
            My.Forms.EditorMain.CommonClass.SEED(SelectedID - 1).MSet.MtrCtrEr.HiVoltage = Convert.ToInt32(nudHiVoltage.Value)
            ' There is no Return here because nothing follows in the handler; the stored value
            ' stays either way.
            If My.Forms.EditorMain.CommonClass.SEED(SelectedID - 1).MSet.MtrCtrEr.LoVoltage >= My.Forms.EditorMain.CommonClass.SEED(SelectedID - 1).MSet.MtrCtrEr.HiVoltage Then
                My.Forms.EditorMain.MessageBx(My.Forms.EditorMain.WRN_MSG_MAXIMUM_VOLT_LIMIT_VALUE_SMALLER(), My.Forms.EditorMain.TTL_VOLT_LIMIT(), MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The array comes back by reference, so a caller that changes an element changes the shared
    ''' table used by later calls.
    ''' </summary>
    Public Function MotorConfigItems() As String()
        Dim c() As String
        ' Only 0 selects Japanese, and every other DisplayLanguge value falls through to English.
        If My.Forms.EditorMain.CommonClass.DisplayLanguge = 0 Then
            c = MotorConfigItems_J
        Else
            c = MotorConfigItems_E
        End If
        Return c
    End Function

    ''' <summary>
    ''' Chooses the string between the _J and _E forms using the same DisplayLanguge test.
    ''' </summary>
    Public Function SEED3_TL_BL_GAIN() As String
        Dim c As String
        If My.Forms.EditorMain.CommonClass.DisplayLanguge = 0 Then
            c = SEED3_TL_BL_GAIN_J
        Else
            c = SEED3_TL_BL_GAIN_E
        End If
        Return c
    End Function

    Public Function SEED3_TL_ST_CURPR() As String
        Dim c As String
        If My.Forms.EditorMain.CommonClass.DisplayLanguge = 0 Then
            c = SEED3_TL_ST_CURPR_J
        Else
            c = SEED3_TL_ST_CURPR_E
        End If
        Return c
    End Function

    ''' <summary>
    ''' Returns a two-dimensional label table, chosen by the same language test as the getters
    ''' above, again by reference.
    ''' </summary>
    Public Function CurrentParamLabel() As String(,)
        Dim c(,) As String
        If My.Forms.EditorMain.CommonClass.DisplayLanguge = 0 Then
            c = CurrentParamLabel_J
        Else
            c = CurrentParamLabel_E
        End If
        Return c
    End Function

    ''' <summary>
    ''' Uses the same language switch as CurrentParamLabel.
    ''' </summary>
    Public Function CurrentParamToolTip() As String(,)
        Dim c(,) As String
        If My.Forms.EditorMain.CommonClass.DisplayLanguge = 0 Then
            c = CurrentParamToolTip_J
        Else
            c = CurrentParamToolTip_E
        End If
        Return c
    End Function

    ''' <summary>
    ''' Follows the same 0-for-Japanese, otherwise-English rule as the other text getters.
    ''' </summary>
    Public Function SEED3_TL_BL_SWTHR() As String
        Dim c As String
        If My.Forms.EditorMain.CommonClass.DisplayLanguge = 0 Then
            c = SEED3_TL_BL_SWTHR_J
        Else
            c = SEED3_TL_BL_SWTHR_E
        End If
        Return c
    End Function

End Class
