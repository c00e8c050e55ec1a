' Fills the motor configuration form from the stored settings of one unit in
' EditorMain.CommonClass.SEED, and sets which controls are shown, enabled, placed and ranged. The
' layout depends on EditorMain.ModelName, CtlrMD and EncMD. Several controls are shared between
' layouts: nudCprm1–4, nudPGain, nudPunch and their labels are moved, relabelled and given new
' bounds in each branch. Each stored value is checked against the current bounds of its control. A
' value that is out of range is written back into the shared model before the control is set.
' DispBusy is True for the whole fill.
Imports System.Threading
Imports System.IO
Imports System.Runtime.InteropServices
Imports NumericUpDownNoHw

Partial Public Class MotorConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ID is a 1-based unit number, so ID 2 reads SEED(1) and ModelName(1). It is typed Object, so
    ''' ID - 1 is evaluated late-bound, and a non-numeric ID fails at the first index. The method
    ''' also reads the form-level CtlrMD, EncMD and SelectedID. It changes the model as well as the
    ''' controls, because any out-of-range field is reset in EditorMain.CommonClass.SEED.
    ''' </summary>
    Private Sub ItemsInit(ID As Object)
        'Init all object for choosed SEED Need Speed mode and parameter 
        DispBusy = True

        Dim idx As Integer
        Dim vmin, vmax As Integer
        '************************************************
        'SEED<<NUD Size & Location & Range>>
        'SET TL/BL (400Kpps Speed file)NUD item Location
        nudCprm1.Location = New Point(156, 81)
        ' The controls are put back at a base position first, because later branches move them
        ' (for example nudCprm1 to 257,81). This undoes whatever layout an earlier pass left
        ' behind.
        lblCprm1.Location = New Point(155, 69)
        nudCprm2.Location = New Point(230, 81)
        nudCprm3.Location = New Point(230, 81)
        nudPGain.Location = New Point(156, 177)
        lblCurPrm.Text = SEED3_TL_ST_CURPR()

        'SET TL/ST NumericUpDown item Location
        nudCprm1.Location = New Point(156, 81)
        ' This second block runs after the first, so its positions win. For example, nudCprm3
        ' starts at (304, 81) when the branches below begin.
        lblCprm2.Location = New Point(228, 69)
        nudCprm2.Location = New Point(230, 81)
        nudCprm3.Location = New Point(304, 81)
        nudPGain.Location = New Point(156, 177)

        ' Made visible again here because the TL/BL layout at the end of the model 3–6 branch
        ' hides these two labels.
        lblPGain.Visible = True
        lblPGainUnit.Visible = True

        'SEED 3 Unit Range
        nudAccel.Maximum = EditorMain.DefineClass.SEED3_STMC_RAT_MAX
        ' These bounds must be set before the accel/decel clamps further down, because those
        ' clamps read nudAccel and nudDecel Minimum and Maximum to decide what is in range.
        nudAccel.Minimum = EditorMain.DefineClass.SEED3_STMC_RAT_MIN
        nudDecel.Maximum = EditorMain.DefineClass.SEED3_STMC_RAT_MAX
        nudDecel.Minimum = EditorMain.DefineClass.SEED3_STMC_RAT_MIN

        'I Gain D Gain is not use at SEED 3
        lblIGain.Visible = False
        nudIGain.Visible = False
        lblIGainUnit.Visible = False
        lblDGain.Visible = False
        nudDGain.Visible = False
        lblDGainUnit.Visible = False
        'SEED<<NUD Size & Location & Range>>
        '************************************************

        '################################################
        'Pulse Divide Init
        cbxPulseDivide.Items.Clear()
        ' The combo list is cleared and rebuilt on each call, so items do not pile up.
        ' PulseDivideItems must hold at least as many entries as the index chosen at the
        ' micro-step scan (up to five), or setting SelectedIndex throws.
        For idx = 0 To UBound(PulseDivideItems)
            cbxPulseDivide.Items.Add(PulseDivideItems(idx))
        Next
        '################################################

        'SEED<< Current Limit >>
        'If over the command closed/refrensh  range by written by hand => refrensh  to Max or Min value

        vmin = Convert.ToInt32(nudCurLmt.Minimum)
        vmax = Convert.ToInt32(nudCurLmt.Maximum)
        ' Every field follows the same pattern. A stored value outside the control's
        ' Minimum..Maximum is replaced in the model by the minimum. With bounds 0..100, a stored
        ' 150 becomes 0 and 0 is shown. Or evaluates both comparisons; the result is the same as
        ' OrElse here.
        If EditorMain.CommonClass.SEED(ID - 1).MSet.Curst.CurLmt < vmin Or EditorMain.CommonClass.SEED(ID - 1).MSet.Curst.CurLmt > vmax Then
            EditorMain.CommonClass.SEED(ID - 1).MSet.Curst.CurLmt = vmin
        End If
        ' NumericUpDown.Value throws ArgumentOutOfRangeException for a value outside its bounds,
        ' so the clamp above must come first.
        nudCurLmt.Value = Convert.ToDecimal(EditorMain.CommonClass.SEED(ID - 1).MSet.Curst.CurLmt)
        'SEED<< Current Limit  END >>

        'SEED<< Auto Down >>
        vmin = Convert.ToInt32(nudAutoCurrentDown.Minimum)
        vmax = Convert.ToInt32(nudAutoCurrentDown.Maximum)
        If EditorMain.CommonClass.SEED(ID - 1).MSet.Curst.CurDwn < vmin Or EditorMain.CommonClass.SEED(ID - 1).MSet.Curst.CurDwn > vmax Then
            EditorMain.CommonClass.SEED(ID - 1).MSet.Curst.CurDwn = vmin
        End If
        nudAutoCurrentDown.Value = Convert.ToDecimal(EditorMain.CommonClass.SEED(ID - 1).MSet.Curst.CurDwn)
        'SEED<< Auto Down  END >>

        'SEED<< Speed Limit >>
        vmin = Convert.ToInt32(nudSpdLmt.Minimum)
        vmax = Convert.ToInt32(nudSpdLmt.Maximum)
        If EditorMain.CommonClass.SEED(ID - 1).MSet.SpdLmt < vmin Or EditorMain.CommonClass.SEED(ID - 1).MSet.SpdLmt > vmax Then
            EditorMain.CommonClass.SEED(ID - 1).MSet.SpdLmt = vmin
        End If
        nudSpdLmt.Value = Convert.ToDecimal(EditorMain.CommonClass.SEED(ID - 1).MSet.SpdLmt)
        'SEED<< Speed Limit END >>

        'SEED<< INPOSITION >>
        vmin = Convert.ToInt32(nudInposition.Minimum)
        vmax = Convert.ToInt32(nudInposition.Maximum)
        If EditorMain.CommonClass.SEED(ID - 1).MSet.Inp < vmin Or EditorMain.CommonClass.SEED(ID - 1).MSet.Inp > vmax Then
            EditorMain.CommonClass.SEED(ID - 1).MSet.Inp = vmin
        End If
        nudInposition.Value = Convert.ToDecimal(EditorMain.CommonClass.SEED(ID - 1).MSet.Inp)
        'SEED<< INPOSITION END >>

        'SEED<< Accelation >>
        vmin = Convert.ToInt32(nudAccel.Minimum)
        vmax = Convert.ToInt32(nudAccel.Maximum)
        If EditorMain.CommonClass.SEED(ID - 1).MSet.AR.Acc < vmin Or EditorMain.CommonClass.SEED(ID - 1).MSet.AR.Acc > vmax Then
            EditorMain.CommonClass.SEED(ID - 1).MSet.AR.Acc = vmin
        End If
        ' Uses the SEED3 ratio range set near the top of the method, not a range from the
        ' designer.
        nudAccel.Value = Convert.ToDecimal(EditorMain.CommonClass.SEED(ID - 1).MSet.AR.Acc)
        'SEED<< Accelation END >>

        'SEED<< Deceleration >>
        vmin = Convert.ToInt32(nudDecel.Minimum)
        vmax = Convert.ToInt32(nudDecel.Maximum)
        If EditorMain.CommonClass.SEED(ID - 1).MSet.AR.Dec < vmin Or EditorMain.CommonClass.SEED(ID - 1).MSet.AR.Dec > vmax Then
            EditorMain.CommonClass.SEED(ID - 1).MSet.AR.Dec = vmin
        End If
        nudDecel.Value = Convert.ToDecimal(EditorMain.CommonClass.SEED(ID - 1).MSet.AR.Dec)
        'SEED<< Deceleration END >>

        'SEED<< Init Speed >>
        vmin = Convert.ToInt32(nudInitSpeed.Minimum)
        vmax = Convert.ToInt32(nudInitSpeed.Maximum)
        If EditorMain.CommonClass.SEED(ID - 1).MSet.Gain.Proportion < vmin Or EditorMain.CommonClass.SEED(ID - 1).MSet.Gain.Proportion > vmax Then
            EditorMain.CommonClass.SEED(ID - 1).MSet.Gain.Proportion = vmin
        End If
        nudInitSpeed.Value = Convert.ToDecimal(EditorMain.CommonClass.SEED(ID - 1).MSet.Gain.Proportion)
        'SEED<< Init Speed  END >>

        'SEED<< CW Limit >> CCW Limit

        vmin = Convert.ToInt32(nudCWLimit.Minimum)
        vmax = Convert.ToInt32(nudCWLimit.Maximum)
        If EditorMain.CommonClass.SEED(ID - 1).MSet.CwLmt < vmin Or EditorMain.CommonClass.SEED(ID - 1).MSet.CwLmt > vmax Then
            ' Unlike the other fields, an out-of-range CW limit is reset to the control's maximum,
            ' not its minimum.
            EditorMain.CommonClass.SEED(ID - 1).MSet.CwLmt = vmax
        End If

        nudCWLimit.Value = Convert.ToDecimal(EditorMain.CommonClass.SEED(ID - 1).MSet.CwLmt)

        vmin = Convert.ToInt32(nudCCWLimit.Minimum)
        vmax = Convert.ToInt32(nudCCWLimit.Maximum)
        If EditorMain.CommonClass.SEED(ID - 1).MSet.CcwLmt < vmin Or EditorMain.CommonClass.SEED(ID - 1).MSet.CcwLmt > vmax Then
            ' The CCW limit follows the usual rule and falls back to its minimum, so a bad pair
            ' resets to the widest span the two controls allow.
            EditorMain.CommonClass.SEED(ID - 1).MSet.CcwLmt = vmin
        End If
        nudCCWLimit.Value = Convert.ToDecimal(EditorMain.CommonClass.SEED(ID - 1).MSet.CcwLmt)


        'SEED<< CW Limit  END >> CCW Limit


        'SEED<< Motor Parameter >>
        'SEED<< Micro Step Resolution >>
        If EditorMain.CommonClass.SEED(ID - 1).MSet.MtrReso.MicroStepResolution = 0 Then
            ' Zero is turned into 1 so that the bit scan below always has a bit to find, and the
            ' stored resolution stops being zero.
            EditorMain.CommonClass.SEED(ID - 1).MSet.MtrReso.MicroStepResolution = 1
        End If
        Dim pdval As Integer = EditorMain.CommonClass.SEED(ID - 1).MSet.MtrReso.MicroStepResolution
        Dim jdx, mask As Integer
        mask = 1
        ' The index is the position of the lowest set bit among bits 0–4. A value of 4 (binary
        ' 100) stops at jdx = 2. A value of 6 stops at jdx = 1, because the lower bit is tested
        ' first.
        For jdx = 0 To 4
            If (pdval And mask) = mask Then
                Exit For
            End If
            mask = mask << 1
        Next
        ' If none of the low five bits is set, the loop finishes with jdx = 5. For example, 32
        ' gives 5, which is mapped to entry 0.
        If jdx > 4 Then jdx = 0
        cbxPulseDivide.SelectedIndex = jdx
        'SEED<< Micro Step Resolution End>>

        'SEED<< Motor Direction >>
        If EditorMain.CommonClass.SEED(SelectedID - 1).MSet.MtrReso.MotorDirection = 0 Then
            ckbMotorDir.Checked = False
        Else
            ckbMotorDir.Checked = True
        End If
        'SEED<< Motor Direction End>>

        'SEED<< Encoder Direction >>
        If EditorMain.CommonClass.SEED(SelectedID - 1).MSet.MtrReso.EncoderDirection = 0 Then
            ckbEncDir.Checked = False
        Else
            ckbEncDir.Checked = True
        End If
        'SEED<< Encoder Direction End>>

        If EditorMain.CommonClass.SEED(SelectedID - 1).MSet.MtrReso.DCMotor2Direction = 0 Then
            ckbDCMotor2Dir.Checked = False
        Else
            ckbDCMotor2Dir.Checked = True
        End If

        'SEED<< Motor Error Status >>(Encoder Time out & Margin )

        vmin = Convert.ToInt32(nudEncTimeOut.Minimum)
        vmax = Convert.ToInt32(nudEncTimeOut.Maximum)

        If EditorMain.CommonClass.SEED(ID - 1).MSet.MtrErSt.TimeOut < vmin Or EditorMain.CommonClass.SEED(ID - 1).MSet.MtrErSt.TimeOut > vmax Then
            EditorMain.CommonClass.SEED(ID - 1).MSet.MtrErSt.TimeOut = vmin
        End If
        nudEncTimeOut.Value = Convert.ToDecimal(EditorMain.CommonClass.SEED(ID - 1).MSet.MtrErSt.TimeOut)

        vmin = Convert.ToInt32(nudPulseMargin.Minimum)
        vmax = Convert.ToInt32(nudPulseMargin.Maximum)

        If EditorMain.CommonClass.SEED(ID - 1).MSet.MtrErSt.Torelance < vmin Or EditorMain.CommonClass.SEED(ID - 1).MSet.MtrErSt.Torelance > vmax Then
            EditorMain.CommonClass.SEED(ID - 1).MSet.MtrErSt.Torelance = vmin
        End If
        nudPulseMargin.Value = Convert.ToDecimal(EditorMain.CommonClass.SEED(ID - 1).MSet.MtrErSt.Torelance)
        'SEED<< Motor Error Status END >>

        'SEED<< Motor Control Error >>
        'Temperature limit , Voltage L/H limit
        vmin = Convert.ToInt32(nudTemperLimit.Minimum)
        vmax = Convert.ToInt32(nudTemperLimit.Maximum)
        If EditorMain.CommonClass.SEED(ID - 1).MSet.MtrCtrEr.Temprature < vmin Or EditorMain.CommonClass.SEED(ID - 1).MSet.MtrCtrEr.Temprature > vmax Then
            EditorMain.CommonClass.SEED(ID - 1).MSet.MtrCtrEr.Temprature = vmin
        End If
        nudTemperLimit.Value = Convert.ToDecimal(EditorMain.CommonClass.SEED(ID - 1).MSet.MtrCtrEr.Temprature)

        vmin = Convert.ToInt32(nudLoVoltage.Minimum)
        vmax = Convert.ToInt32(nudLoVoltage.Maximum)
        If EditorMain.CommonClass.SEED(ID - 1).MSet.MtrCtrEr.LoVoltage < vmin Or EditorMain.CommonClass.SEED(ID - 1).MSet.MtrCtrEr.LoVoltage > vmax Then
            EditorMain.CommonClass.SEED(ID - 1).MSet.MtrCtrEr.LoVoltage = vmin
        End If
        nudLoVoltage.Value = Convert.ToDecimal(EditorMain.CommonClass.SEED(ID - 1).MSet.MtrCtrEr.LoVoltage)


        vmin = Convert.ToInt32(nudHiVoltage.Minimum)
        vmax = Convert.ToInt32(nudHiVoltage.Maximum)
        If EditorMain.CommonClass.SEED(ID - 1).MSet.MtrCtrEr.HiVoltage < vmin Or EditorMain.CommonClass.SEED(ID - 1).MSet.MtrCtrEr.HiVoltage > vmax Then
            EditorMain.CommonClass.SEED(ID - 1).MSet.MtrCtrEr.HiVoltage = vmin
        End If
        nudHiVoltage.Value = Convert.ToDecimal(EditorMain.CommonClass.SEED(ID - 1).MSet.MtrCtrEr.HiVoltage)


        'SEED<< Motor Control Error END >>

        Dim Idy As Integer = 0
        ' Models 3, 4, 5 and 6 take the Else branch with the four-parameter current row. Every
        ' other model value hides that row and takes this branch.
        If EditorMain.ModelName(ID - 1) <> 3 And EditorMain.ModelName(ID - 1) <> 4 And EditorMain.ModelName(ID - 1) <> 5 And EditorMain.ModelName(ID - 1) <> 6 Then
            lblCurPrm.Visible = False
            lblCprm1.Visible = False
            nudCprm1.Visible = False
            lblCprm2.Visible = False
            nudCprm2.Visible = False
            lblCprm3.Visible = False
            nudCprm3.Visible = False
            lblCprm3Unit.Visible = False
            lblCprm4.Visible = False
            nudCprm4.Visible = False
            lblPGain.Text = MotorConfigItems()(9)
            lblPGainUnit.Text = SEED2_PGAIN_UNIT
            ' The punch width and range are changed before the punch value is assigned, so the
            ' value is checked against this model's limits.
            nudPunch.Size = New Size(NUD8_WIDTH, nudPunch.Size.Height)
            lblPunchUnit.Location = New Point(nudPunch.Location.X + NUD8_WIDTH + UNIT_LOCATE_SPACE, lblPunchUnit.Location.Y)
            nudPunch.Maximum = Convert.ToDecimal(EditorMain.DefineClass.SEED2_PUNCH_MAX)
            nudPunch.Minimum = Convert.ToDecimal(EditorMain.DefineClass.SEED2_PUNCH_MIN)

            'Proportional gain .ImplicitConversion from nummeric updown to interger
            vmin = Convert.ToInt32(nudPGain.Minimum)
            vmax = Convert.ToInt32(nudPGain.Maximum)
            If EditorMain.CommonClass.SEED(ID - 1).MSet.Gain.Proportion < vmin Or EditorMain.CommonClass.SEED(ID - 1).MSet.Gain.Proportion > vmax Then
                EditorMain.CommonClass.SEED(ID - 1).MSet.Gain.Proportion = vmin
            End If
            nudPGain.Value = Convert.ToDecimal(EditorMain.CommonClass.SEED(ID - 1).MSet.Gain.Proportion)

            'Integral gain.   ImplicitConversion from nummeric updown to interger
            vmin = Convert.ToInt32(nudIGain.Minimum)
            vmax = Convert.ToInt32(nudIGain.Maximum)
            If EditorMain.CommonClass.SEED(ID - 1).MSet.Gain.Integral < vmin Or EditorMain.CommonClass.SEED(ID - 1).MSet.Gain.Integral > vmax Then
                EditorMain.CommonClass.SEED(ID - 1).MSet.Gain.Integral = vmin
            End If
            nudIGain.Value = Convert.ToDecimal(EditorMain.CommonClass.SEED(ID - 1).MSet.Gain.Integral)

            'Differential gain.   ImplicitConversion from nummeric updown to interger
            vmin = Convert.ToInt32(nudDGain.Minimum)
            vmax = Convert.ToInt32(nudDGain.Maximum)
            If EditorMain.CommonClass.SEED(ID - 1).MSet.Gain.Differential < vmin Or EditorMain.CommonClass.SEED(ID - 1).MSet.Gain.Differential > vmax Then
                EditorMain.CommonClass.SEED(ID - 1).MSet.Gain.Differential = vmin
            End If
            nudDGain.Value = Convert.ToDecimal(EditorMain.CommonClass.SEED(ID - 1).MSet.Gain.Differential)
            'SEED<< Proportional gain & Integral gain & Diffemt Gain>>

            'SEED<< Punch Value >>
            Idy = EditorMain.CommonClass.SEED(ID - 1).MSet.Gain.Punch
            If Idy < EditorMain.DefineClass.SEED2_PUNCH_MIN Or Idy > EditorMain.DefineClass.SEED2_PUNCH_MAX Then
                Idy = EditorMain.DefineClass.SEED2_PUNCH_MIN
            End If
            nudPunch.Value = Convert.ToDecimal(Idy)

            ' The continue-adjust and motor current limit controls are hidden here. The model 3–6
            ' branch shows them again.
            lblContAdj.Visible = False
            nudContAdj.Visible = False
            lblContAdjUnit.Visible = False
            lblContAdj.Visible = False
            nudContAdj.Visible = False
            lblMtCurLmt.Visible = False
            nudMtCurLmt.Visible = False
            ' CtlrMD 3 and 4 use the gain and punch controls. Other modes use auto current down
            ' and the initial speed controls instead.
            If CtlrMD <> 3 And CtlrMD <> 4 Then
                lblAutoCurrentDown.Enabled = True
                nudAutoCurrentDown.Enabled = True
                lblAutoCurrentDownUnit.Enabled = True
                lblSpeedRate.Enabled = True

                nudAccel.Enabled = True
                nudDecel.Enabled = True
                lblSpeedRateUnit.Enabled = True
                ' The unit text is set again because the other CtlrMD path may have replaced it
                ' with DC_ACCELERATION_UNIT on an earlier call.
                lblSpeedRateUnit.Text = "(×10)pps/s"
                lblInitSpeed.Enabled = True
                nudInitSpeed.Enabled = True
                lblInitSpeedUnit.Enabled = True

                lblPGain.Enabled = False
                nudPGain.Enabled = False
                lblPGainUnit.Enabled = False

                lblIGain.Enabled = False
                nudIGain.Enabled = False
                lblIGainUnit.Enabled = False

                lblDGain.Enabled = False
                nudDGain.Enabled = False
                lblDGainUnit.Enabled = False

                lblPunch.Enabled = False
                nudPunch.Enabled = False
                lblPunchUnit.Enabled = False

                ' The pulse divide combo can be edited only when CtlrMD is 2.
                If CtlrMD = 2 Then
                    lblPlsDiv.Enabled = True
                    cbxPulseDivide.Enabled = True
                Else
                    lblPlsDiv.Enabled = False
                    cbxPulseDivide.Enabled = False
                End If

                ckbDCMotor2Dir.Enabled = False
                lblDCMt2Dir.Enabled = False
            Else
                lblAutoCurrentDown.Enabled = False
                nudAutoCurrentDown.Enabled = False
                lblAutoCurrentDownUnit.Enabled = False
                lblSpeedRate.Enabled = True

                nudAccel.Enabled = True
                nudDecel.Enabled = True
                lblSpeedRateUnit.Enabled = True
                lblSpeedRateUnit.Text = DC_ACCELERATION_UNIT

                ' Only CtlrMD 4 keeps DC_ACCELERATION_UNIT and the DC motor 2 direction box.
                ' CtlrMD 3 goes back to the pps/s text.
                If CtlrMD = 4 Then
                    ckbDCMotor2Dir.Enabled = True
                    lblDCMt2Dir.Enabled = True
                Else
                    lblSpeedRateUnit.Text = "(×10)pps/s"
                    ckbDCMotor2Dir.Enabled = False
                    lblDCMt2Dir.Enabled = False
                End If
                lblInitSpeed.Enabled = False
                nudInitSpeed.Enabled = False
                lblInitSpeedUnit.Enabled = False

                lblPGain.Enabled = True
                nudPGain.Enabled = True
                lblPGainUnit.Enabled = True

                lblIGain.Enabled = True
                nudIGain.Enabled = True
                lblIGainUnit.Enabled = True

                lblDGain.Enabled = True
                nudDGain.Enabled = True
                lblDGainUnit.Enabled = True

                lblPunch.Enabled = True
                nudPunch.Enabled = True
                lblPunchUnit.Enabled = True

                lblPlsDiv.Enabled = False
                cbxPulseDivide.Enabled = False

            End If

        Else
            lblAutoCurrentDown.Enabled = True
            nudAutoCurrentDown.Enabled = True
            lblAutoCurrentDownUnit.Enabled = True


            ' Lays out the four-box current parameter row with its labels on row 69 and its boxes
            ' on row 81. This replaces any TL/BL layout left by an earlier call.
            lblCurPrm.Visible = True
            lblCurPrm.Text = SEED3_TL_ST_CURPR()
            lblCprm1.Location = New Point(156, 69)
            nudCprm1.Location = New Point(156, 81)
            lblCprm2.Location = New Point(230, 69)
            nudCprm2.Location = New Point(230, 81)
            lblCprm3.Location = New Point(304, 69)
            nudCprm3.Location = New Point(304, 81)
            lblCprm3Unit.Location = New Point(359, 87)
            lblCprm4.Location = New Point(410, 69)
            nudCprm4.Location = New Point(410, 81)

            nudPGain.Location = New Point(156, 177)
            ' The P gain label text comes from entry 8 of MotorConfigItems here, and from entry 9
            ' in the other branch.
            lblPGain.Text = MotorConfigItems()(8)
            lblPGainUnit.Text = SEED3_PGAIN_UNIT
            ' A wider punch box and the SEED3 punch range replace the narrower SEED2 setup. The
            ' unit label is moved to stay next to the new width.
            nudPunch.Size = New Size(NUD16_WIDTH, nudPunch.Size.Height)
            lblPunchUnit.Location = New Point(nudPunch.Location.X + NUD16_WIDTH + UNIT_LOCATE_SPACE, lblPunchUnit.Location.Y)
            nudPunch.Maximum = Convert.ToDecimal(EditorMain.DefineClass.SEED3_PUNCH_MAX)
            nudPunch.Minimum = Convert.ToDecimal(EditorMain.DefineClass.SEED3_PUNCH_MIN)

            'SEED 3   Start-contiune-speed
            vmin = Convert.ToInt32(nudInitSpeed.Minimum)
            vmax = Convert.ToInt32(nudInitSpeed.Maximum)
            If EditorMain.CommonClass.SEED(ID - 1).MSet.GMS3.StartRate < vmin Or EditorMain.CommonClass.SEED(ID - 1).MSet.GMS3.StartRate > vmax Then
                EditorMain.CommonClass.SEED(ID - 1).MSet.GMS3.StartRate = vmin
            End If
            nudInitSpeed.Value = Convert.ToDecimal(EditorMain.CommonClass.SEED(ID - 1).MSet.GMS3.StartRate)

            'SEED 3  P gain
            vmin = Convert.ToInt32(nudPGain.Minimum)
            vmax = Convert.ToInt32(nudPGain.Maximum)
            If EditorMain.CommonClass.SEED(ID - 1).MSet.GMS3.SpeedGain < vmin Or EditorMain.CommonClass.SEED(ID - 1).MSet.GMS3.SpeedGain > vmax Then
                EditorMain.CommonClass.SEED(ID - 1).MSet.GMS3.SpeedGain = vmin
            End If
            ' P gain is taken from GMS3.SpeedGain here, not from Gain.Proportion as in the other
            ' model branch.
            nudPGain.Value = Convert.ToDecimal(EditorMain.CommonClass.SEED(ID - 1).MSet.GMS3.SpeedGain)

            'SEED 3  "Continiu Adjustment"
            vmin = Convert.ToInt32(nudContAdj.Minimum)
            vmax = Convert.ToInt32(nudContAdj.Maximum)
            If EditorMain.CommonClass.SEED(ID - 1).MSet.GMS3.ContinueRate < vmin Or EditorMain.CommonClass.SEED(ID - 1).MSet.GMS3.ContinueRate > vmax Then
                EditorMain.CommonClass.SEED(ID - 1).MSet.GMS3.ContinueRate = vmin
            End If
            nudContAdj.Value = Convert.ToDecimal(EditorMain.CommonClass.SEED(ID - 1).MSet.GMS3.ContinueRate)


            ' SEED<< DC Motor START Punch D9[1] as nummeric up down value (800/bit  *   D9[1] )
            Idy = Convert.ToDecimal(EditorMain.CommonClass.SEED(ID - 1).MSet.GMS3.StartRate)
            If Idy < EditorMain.DefineClass.SEED3_PUNCH_MIN Or Idy > EditorMain.DefineClass.SEED3_PUNCH_MAX Then
                Idy = EditorMain.DefineClass.SEED3_PUNCH_MIN
            End If
            nudPunch.Value = Convert.ToDecimal(Idy)

            lblContAdj.Visible = True
            nudContAdj.Visible = True
            lblContAdjUnit.Visible = True


            ' The continue-adjust and motor current limit controls are shown only for models 3–6.
            lblMtCurLmt.Visible = True
            nudMtCurLmt.Visible = True


            'SEED<< Motor current limit
            vmin = Convert.ToInt32(nudMtCurLmt.Minimum)
            vmax = Convert.ToInt32(nudMtCurLmt.Maximum)
            If EditorMain.CommonClass.SEED(ID - 1).MSet.MtrCtrEr.Current < vmin Or EditorMain.CommonClass.SEED(ID - 1).MSet.MtrCtrEr.Current > vmax Then
                EditorMain.CommonClass.SEED(ID - 1).MSet.MtrCtrEr.Current = vmin
            End If
            nudMtCurLmt.Value = Convert.ToDecimal(EditorMain.CommonClass.SEED(ID - 1).MSet.MtrCtrEr.Current)

            ' CtlrMD values other than 3 or 4 show the four current parameters (CPS3 fields).
            ' Their labels come from row 0 of CurrentParamLabel.
            If CtlrMD <> 3 And CtlrMD <> 4 Then
                lblCprm1.Visible = True
                lblCprm1.Text = CurrentParamLabel()(0, 0)
                ' The first label's position depends on the display language: language 0 puts it
                ' at x = 155, any other at x = 90.
                If EditorMain.CommonClass.DisplayLanguge = 0 Then
                    lblCprm1.Location = New Point(155, 69)
                Else
                    lblCprm1.Location = New Point(90, 69)
                End If
                nudCprm1.Visible = True
                ' The maximum is set before vmax is read, so the CERateA clamp uses NUD8_MAX and
                ' not a bound left by the TL/BL layout.
                nudCprm1.Maximum = EditorMain.DefineClass.NUD8_MAX

                nudCprm1.Size = nudCprm2.Size

                'Current for RegAD value
                vmin = Convert.ToInt32(nudCprm1.Minimum)
                vmax = Convert.ToInt32(nudCprm1.Maximum)
                If EditorMain.CommonClass.SEED(ID - 1).MSet.CPS3.CERateA < vmin Or EditorMain.CommonClass.SEED(ID - 1).MSet.CPS3.CERateA > vmax Then
                    EditorMain.CommonClass.SEED(ID - 1).MSet.CPS3.CERateA = vmin
                End If
                nudCprm1.Value = Convert.ToDecimal(EditorMain.CommonClass.SEED(ID - 1).MSet.CPS3.CERateA)
                ' Tooltips use row 0 of CurrentParamToolTip, with columns 0 to 3 matching boxes 1
                ' to 4.
                ToolTip1.SetToolTip(nudCprm1, CurrentParamToolTip()(0, 0))

                lblCprm2.Visible = True
                lblCprm2.Text = CurrentParamLabel()(0, 1)
                nudCprm2.Visible = True
                vmin = Convert.ToInt32(nudCprm2.Minimum)
                vmax = Convert.ToInt32(nudCprm2.Maximum)
                If EditorMain.CommonClass.SEED(ID - 1).MSet.CPS3.CERateB < vmin Or EditorMain.CommonClass.SEED(ID - 1).MSet.CPS3.CERateB > vmax Then
                    EditorMain.CommonClass.SEED(ID - 1).MSet.CPS3.CERateB = vmin
                End If
                nudCprm2.Value = Convert.ToDecimal(EditorMain.CommonClass.SEED(ID - 1).MSet.CPS3.CERateB)
                ToolTip1.SetToolTip(nudCprm2, CurrentParamToolTip()(0, 1))

                lblCprm3.Visible = True
                lblCprm3.Text = CurrentParamLabel()(0, 2)
                nudCprm3.Visible = True
                vmin = Convert.ToInt32(nudCprm3.Minimum)
                vmax = Convert.ToInt32(nudCprm3.Maximum)
                If EditorMain.CommonClass.SEED(ID - 1).MSet.CPS3.CEDiffSpeed < vmin Or EditorMain.CommonClass.SEED(ID - 1).MSet.CPS3.CEDiffSpeed > vmax Then
                    EditorMain.CommonClass.SEED(ID - 1).MSet.CPS3.CEDiffSpeed = vmin
                End If
                nudCprm3.Value = Convert.ToDecimal(EditorMain.CommonClass.SEED(ID - 1).MSet.CPS3.CEDiffSpeed)
                lblCprm3Unit.Visible = True
                ToolTip1.SetToolTip(nudCprm3, CurrentParamToolTip()(0, 2))

                lblCprm4.Visible = True
                lblCprm4.Text = CurrentParamLabel()(0, 3)
                ' The bounds of nudCprm4 are read before it is made visible. Visibility has no
                ' effect on Minimum or Maximum.
                vmin = Convert.ToInt32(nudCprm4.Minimum)
                vmax = Convert.ToInt32(nudCprm4.Maximum)
                If EditorMain.CommonClass.SEED(ID - 1).MSet.CPS3.OC < vmin Or EditorMain.CommonClass.SEED(ID - 1).MSet.CPS3.OC > vmax Then
                    EditorMain.CommonClass.SEED(ID - 1).MSet.CPS3.OC = vmin
                End If
                nudCprm4.Visible = True
                nudCprm4.Value = Convert.ToDecimal(EditorMain.CommonClass.SEED(ID - 1).MSet.CPS3.OC)
                ToolTip1.SetToolTip(nudCprm4, CurrentParamToolTip()(0, 3))
                lblSpeedRateUnit.Text = "(×10)pps/s"
                lblInitSpeed.Enabled = True
                nudInitSpeed.Enabled = True
                lblInitSpeedUnit.Enabled = True

                lblPGain.Enabled = True
                nudPGain.Enabled = True
                lblPGainUnit.Enabled = True

                lblPunch.Enabled = False
                nudPunch.Enabled = False
                lblPunchUnit.Enabled = False

                If CtlrMD = 2 Then
                    lblPlsDiv.Enabled = True
                    cbxPulseDivide.Enabled = True
                Else
                    lblPlsDiv.Enabled = False
                    cbxPulseDivide.Enabled = False
                End If

                ckbDCMotor2Dir.Enabled = False
                lblDCMt2Dir.Enabled = False
            Else
                lblAutoCurrentDown.Enabled = False
                nudAutoCurrentDown.Enabled = False
                lblAutoCurrentDownUnit.Enabled = False

                ' CtlrMD 3 or 4 reuses the same row for the IDG3 gains and a switch threshold,
                ' with new label texts and positions.
                lblCurPrm.Text = SEED3_TL_BL_GAIN()
                lblCprm1.Text = SEED3_TL_BL_PGAIN

                nudCprm1.Location = New Point(257, 81)
                nudCprm1.Size = nudPGain.Size
                vmin = Convert.ToInt32(nudCprm1.Minimum)
                ' vmin is read before and vmax after Maximum is raised to NUD16_MAX. The range
                ' check for IGain therefore uses the 16-bit upper bound.
                nudCprm1.Maximum = EditorMain.DefineClass.NUD16_MAX
                vmax = Convert.ToInt32(nudCprm1.Maximum)
                If EditorMain.CommonClass.SEED(ID - 1).MSet.IDG3.IGain < vmin Or EditorMain.CommonClass.SEED(ID - 1).MSet.IDG3.IGain > vmax Then
                    EditorMain.CommonClass.SEED(ID - 1).MSet.IDG3.IGain = vmin
                End If
                nudCprm1.Visible = True
                nudCprm1.Value = Convert.ToDecimal(EditorMain.CommonClass.SEED(ID - 1).MSet.IDG3.IGain)
                ' The tooltips for this layout come from row 2 of CurrentParamToolTip.
                ToolTip1.SetToolTip(nudCprm1, CurrentParamToolTip()(2, 0))


                lblCprm2.Visible = True
                lblCprm2.Text = SEED3_TL_BL_IGAIN
                lblCprm2.Location = New Point(257, 69)
                nudCprm2.Location = New Point(358, 81)
                vmin = Convert.ToInt32(nudCprm2.Minimum)
                vmax = Convert.ToInt32(nudCprm2.Maximum)
                If EditorMain.CommonClass.SEED(ID - 1).MSet.IDG3.DGain < vmin Or EditorMain.CommonClass.SEED(ID - 1).MSet.IDG3.DGain > vmax Then
                    EditorMain.CommonClass.SEED(ID - 1).MSet.IDG3.DGain = vmin
                End If
                nudCprm2.Visible = True
                nudCprm2.Value = Convert.ToDecimal(EditorMain.CommonClass.SEED(ID - 1).MSet.IDG3.DGain)
                ToolTip1.SetToolTip(nudCprm2, CurrentParamToolTip()(2, 1))

                lblCprm3.Text = SEED3_TL_BL_DGAIN
                lblCprm3.Location = New Point(357, 69)
                lblCprm3.Visible = True

                ' The P gain label is hidden and nudPGain is moved up to row 81, so it becomes the
                ' first box in the gain row. The position set at the start of the model 3–6 branch
                ' puts it back at 177 on a later call.
                lblPGain.Visible = False
                lblPGainUnit.Visible = False
                nudPGain.Location = New Point(156, 81)
                lblCprm4.Visible = True
                lblCprm4.Location = New Point(360, 10)
                lblCprm4.Text = SEED3_TL_BL_SWTHR()
                ' nudCprm4 is hidden. nudCprm3 moves up to (360, 21) to hold the switch threshold,
                ' with its unit label placed beside it.
                nudCprm4.Visible = False
                nudCprm3.Visible = True
                nudCprm3.Location = New Point(360, 21)
                vmin = Convert.ToInt32(nudCprm3.Minimum)
                vmax = Convert.ToInt32(nudCprm3.Maximum)
                If EditorMain.CommonClass.SEED(ID - 1).MSet.IDG3.SwThr < vmin Or EditorMain.CommonClass.SEED(ID - 1).MSet.IDG3.SwThr > vmax Then
                    EditorMain.CommonClass.SEED(ID - 1).MSet.IDG3.SwThr = vmin
                End If
                nudCprm3.Value = Convert.ToDecimal(EditorMain.CommonClass.SEED(ID - 1).MSet.IDG3.SwThr)
                lblCprm3Unit.Visible = True

                lblCprm3Unit.Location = New Point(420, 25)
                lblCprm3Unit.Text = SEED3_TL_BL_SWTUN
                lblInitSpeed.Enabled = False
                nudInitSpeed.Enabled = False
                lblInitSpeedUnit.Enabled = False

                lblPGain.Enabled = True
                nudPGain.Enabled = True
                lblPGainUnit.Enabled = True

                lblPunch.Enabled = True
                nudPunch.Enabled = True
                lblPunchUnit.Enabled = True

                ' As in the other model branch, only CtlrMD 4 enables DC motor 2 direction.
                ' Otherwise the speed-rate unit goes back to the pps/s text.
                If CtlrMD = 4 Then
                    ckbDCMotor2Dir.Enabled = True
                    lblDCMt2Dir.Enabled = True
                Else
                    lblSpeedRateUnit.Text = "(×10)pps/s"
                    ckbDCMotor2Dir.Enabled = False
                    lblDCMt2Dir.Enabled = False

                End If
                lblPlsDiv.Enabled = False
                cbxPulseDivide.Enabled = False

            End If


        End If

        ' The encoder direction box can be edited only when EncMD is 1. Its checked state was
        ' already set from the model above.
        If EncMD = 1 Then 'If there is a Encorder 
            lblEncDir.Enabled = True
            ckbEncDir.Enabled = True
        Else
            lblEncDir.Enabled = False
            ckbEncDir.Enabled = False
        End If
        ' DispBusy is cleared only after every Value and Checked assignment above has run.
        DispBusy = False
    End Sub
End Class
