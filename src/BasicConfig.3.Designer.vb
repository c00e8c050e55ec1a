Partial Class BasicConfig
    Inherits System.Windows.Forms.Form

    Friend WithEvents ckbFStopH2 As System.Windows.Forms.CheckBox
    Friend WithEvents ckbFStopH1 As System.Windows.Forms.CheckBox
    Friend WithEvents ckbRespMd As System.Windows.Forms.CheckBox
    Friend WithEvents ckbOverRunMode As System.Windows.Forms.CheckBox
    Friend WithEvents ckbScriptStopEn As System.Windows.Forms.CheckBox
    Friend WithEvents ckbMotorStopEn As System.Windows.Forms.CheckBox
    Friend WithEvents ckbIOEn As System.Windows.Forms.CheckBox
    Friend WithEvents ckbMotorComEn As System.Windows.Forms.CheckBox
    Friend WithEvents gbxScriptSetup As System.Windows.Forms.GroupBox
    Friend WithEvents pnlADBit1 As System.Windows.Forms.Panel
    Friend WithEvents rbtADCh1Analog As System.Windows.Forms.RadioButton
    Friend WithEvents rbtADCh1OutputE As System.Windows.Forms.RadioButton
    Friend WithEvents rbtADCh1PullDown As System.Windows.Forms.RadioButton
    Friend WithEvents rbtADCh1Standard As System.Windows.Forms.RadioButton
    Friend WithEvents rbtADCh1PulUp As System.Windows.Forms.RadioButton
    Friend WithEvents pnlADBit2 As System.Windows.Forms.Panel
    Friend WithEvents rbtADCh2Analog As System.Windows.Forms.RadioButton
    Friend WithEvents rbtADCh2OutputE As System.Windows.Forms.RadioButton
    Friend WithEvents rbtADCh2PullDown As System.Windows.Forms.RadioButton
    Friend WithEvents rbtADCh2Standard As System.Windows.Forms.RadioButton
    Friend WithEvents rbtADCh2PulUp As System.Windows.Forms.RadioButton
    Friend WithEvents pnlADBit3 As System.Windows.Forms.Panel
    Friend WithEvents rbtADCh3Analog As System.Windows.Forms.RadioButton
    Friend WithEvents rbtADCh3OutputE As System.Windows.Forms.RadioButton
    Friend WithEvents rbtADCh3PullDown As System.Windows.Forms.RadioButton
    Friend WithEvents rbtADCh3Standard As System.Windows.Forms.RadioButton
    Friend WithEvents rbtADCh3PulUp As System.Windows.Forms.RadioButton
    Friend WithEvents lblADIn As System.Windows.Forms.Label
    Friend WithEvents pnlADBit4 As System.Windows.Forms.Panel
    Friend WithEvents rbtADCh4Analog As System.Windows.Forms.RadioButton
    Friend WithEvents rbtADCh4OutputE As System.Windows.Forms.RadioButton
    Friend WithEvents rbtADCh4PullDown As System.Windows.Forms.RadioButton
    Friend WithEvents rbtADCh4Standard As System.Windows.Forms.RadioButton
    Friend WithEvents rbtADCh4PulUp As System.Windows.Forms.RadioButton
    Friend WithEvents lblADBit1 As System.Windows.Forms.Label
    Friend WithEvents LblSelectID As System.Windows.Forms.Label
    Friend WithEvents txtSelectID As System.Windows.Forms.Label
    Friend WithEvents lblFSTopIOSel As System.Windows.Forms.Label
    Friend WithEvents cbxFSTopMode As System.Windows.Forms.ComboBox
    Friend WithEvents rbtADCh1OutputD As System.Windows.Forms.RadioButton
    Friend WithEvents rbtADCh2OutputD As System.Windows.Forms.RadioButton
    Friend WithEvents rbtADCh3OutputD As System.Windows.Forms.RadioButton
End Class
