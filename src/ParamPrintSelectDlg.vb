''' <summary>
''' A settings dialog that chooses which setup groups (fixed, basic, motor initial) get printed,
''' using three shared flags on EditorMain. On load the checkboxes are filled from those flags, and
''' on close the boxes are written back, so the flags carry the choice to the caller. For DS_LT3 and
''' DS_LC1 models the motor option is locked and an MS note is added to the tooltips. Captions and
''' tooltip text follow EditorMain.CommonClass.DisplayLanguge.
''' </summary>
Public Class ParamPrintSelectDlg

    Public Const TOOLTIP_J As String = "印刷する設定パラメータの選択をします。"
    Public Const TOOLTIP_E As String = "Select Setup Parameter for Print."

    ''' <summary>
    ''' Both MS notes begin with a line break, so when appended to the general tooltip they show on
    ''' a second line.
    ''' </summary>
    Public Const TOOLTIP_MS_J As String = vbCrLf & "選択されているＩＤはＭＳのため、モータ初期設定は選択できません。"
    Public Const TOOLTIP_MS_E As String = vbCrLf & "Selected ID is MS. Therefor, not supported Motor Setup."

    Public Sub Language()

        ' A DisplayLanguge of 0 selects Japanese text and any other value selects English; TOOLTIP
        ' and TOOLTIP_MS use the same test.
        If (EditorMain.CommonClass.DisplayLanguge = 0) Then
            Me.Text = "SEED設定印刷選択"
            Me.btnOK.Text = "OK"
            Me.gbxSelectParam.Text = "印刷選択"
            Me.ckbMotorParam.Text = "モータ初期設定"
            Me.ckbBasicParam.Text = "基本設定"
            Me.ckbFixedParam.Text = "固定設定"
        Else
            Me.Text = "Print Select Setup"
            Me.btnOK.Text = "OK"
            Me.gbxSelectParam.Text = "Print Select"
            Me.ckbMotorParam.Text = "Motor Initial Setup"
            Me.ckbBasicParam.Text = "Basic Setup"
            Me.ckbFixedParam.Text = "Fixed Setup"
        End If

    End Sub

    Private Sub ParamPrintRangeDlg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' エディター(DS-LT3, DS-LC1)と方向矛盾するため印刷出来なくする（ToolTip表示）
        If EditorMain.ModelName(EditorMain.DispFixedID - 1) = EditorMain.enumModel.DS_LT3 Or
            EditorMain.ModelName(EditorMain.DispFixedID - 1) = EditorMain.enumModel.DS_LC1 Then
            If EditorMain.MotorParamPrint Then
                ckbMotorParam.Checked = EditorMain.MotorParamPrint
            End If
            ttpSelSetup.SetToolTip(gbxSelectParam, TOOLTIP() + TOOLTIP_MS())
            ttpSelSetup.SetToolTip(ckbFixedParam, TOOLTIP() + TOOLTIP_MS())
            ttpSelSetup.SetToolTip(ckbBasicParam, TOOLTIP() + TOOLTIP_MS())
            ckbMotorParam.Enabled = False
        Else
            ttpSelSetup.SetToolTip(gbxSelectParam, TOOLTIP())
            ttpSelSetup.SetToolTip(ckbFixedParam, TOOLTIP())
            ttpSelSetup.SetToolTip(ckbBasicParam, TOOLTIP())
            ttpSelSetup.SetToolTip(ckbMotorParam, TOOLTIP())
            ckbMotorParam.Enabled = True
        End If

        ckbFixedParam.Checked = EditorMain.FixedParamPrint
        ckbBasicParam.Checked = EditorMain.BasicParamPrint
        ' A disabled motor checkbox still shows the stored flag, so closing the dialog writes
        ' MotorParamPrint back unchanged.
        ckbMotorParam.Checked = EditorMain.MotorParamPrint

        ' 表示言語の設定
        Language()

    End Sub

    ''' <summary>
    ''' FormClosed fires however the dialog is closed, so the flags are saved on every close, not
    ''' only through btnOK.
    ''' </summary>
    Private Sub ParamPrintSelectDlg_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
    
        EditorMain.FixedParamPrint = ckbFixedParam.Checked
        EditorMain.BasicParamPrint = ckbBasicParam.Checked
        EditorMain.MotorParamPrint = ckbMotorParam.Checked
    
    End Sub

    Public Function TOOLTIP() As String
        If (EditorMain.CommonClass.DisplayLanguge = 0) Then TOOLTIP = TOOLTIP_J Else TOOLTIP = TOOLTIP_E
    End Function

    Public Function TOOLTIP_MS() As String
        If (EditorMain.CommonClass.DisplayLanguge = 0) Then TOOLTIP_MS = TOOLTIP_MS_J Else TOOLTIP_MS = TOOLTIP_MS_E
    End Function
End Class
