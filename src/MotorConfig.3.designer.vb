Partial Class MotorConfig
    Inherits System.Windows.Forms.Form

    Friend WithEvents nudInposition As NumericUpDownNoHw.NumericUpdownNoHw
    Friend WithEvents nudAutoCurrentDown As NumericUpDownNoHw.NumericUpdownNoHw

    Friend WithEvents nudCurLmt As NumericUpDownNoHw.NumericUpdownNoHw
    Friend WithEvents nudDecel As NumericUpDownNoHw.NumericUpdownNoHw
    Friend WithEvents nudAccel As NumericUpDownNoHw.NumericUpdownNoHw
    Friend WithEvents nudPunch As NumericUpDownNoHw.NumericUpdownNoHw
    Friend WithEvents nudDGain As NumericUpDownNoHw.NumericUpdownNoHw
    Friend WithEvents nudIGain As NumericUpDownNoHw.NumericUpdownNoHw
    Friend WithEvents nudPGain As NumericUpDownNoHw.NumericUpdownNoHw
    Friend WithEvents nudInitSpeed As NumericUpDownNoHw.NumericUpdownNoHw
    Friend WithEvents nudCCWLimit As NumericUpDownNoHw.NumericUpdownNoHw
    Friend WithEvents nudCWLimit As NumericUpDownNoHw.NumericUpdownNoHw
    Friend WithEvents nudHiVoltage As NumericUpDownNoHw.NumericUpdownNoHw
    Friend WithEvents nudLoVoltage As NumericUpDownNoHw.NumericUpdownNoHw
    Friend WithEvents nudTemperLimit As NumericUpDownNoHw.NumericUpdownNoHw
    Friend WithEvents nudPulseMargin As NumericUpDownNoHw.NumericUpdownNoHw
    Friend WithEvents nudEncTimeOut As NumericUpDownNoHw.NumericUpdownNoHw
    Friend WithEvents btnUnlock As System.Windows.Forms.Button
    Friend WithEvents btnROMWrite As System.Windows.Forms.Button
    Friend WithEvents txtSelectID As Label
    Friend WithEvents LblSelectID As Label
    Friend WithEvents nudCprm4 As NumericUpDownNoHw.NumericUpdownNoHw
    Friend WithEvents nudCprm3 As NumericUpDownNoHw.NumericUpdownNoHw
    Friend WithEvents nudCprm2 As NumericUpDownNoHw.NumericUpdownNoHw
    Friend WithEvents nudCprm1 As NumericUpDownNoHw.NumericUpdownNoHw
    Friend WithEvents lblCurPrm As Label
    Friend WithEvents lblMtCurLmt As Label
    Friend WithEvents nudMtCurLmt As NumericUpDownNoHw.NumericUpdownNoHw
    Friend WithEvents lblCprm4 As Label
    Friend WithEvents lblCprm3 As Label
    Friend WithEvents lblCprm2 As Label
    Friend WithEvents lblCprm1 As Label
    Friend WithEvents lblCprm3Unit As Label
    Friend WithEvents lblContAdjUnit As Label
    Friend WithEvents nudContAdj As NumericUpDownNoHw.NumericUpdownNoHw
    Friend WithEvents lblContAdj As Label
    Friend WithEvents pbxLock As PictureBox
    Friend WithEvents lblNoteWriteReboot As Label
End Class
