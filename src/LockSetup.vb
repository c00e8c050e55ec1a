''' <summary>
''' A form that picks a connected ID and opens a LockUnlock dialog for one of three lock targets:
''' basic setup, motor initial setup or program setup. On load it fills the ID combo box from
''' EditorMain.ConnectedID, preselects EditorMain.DispFixedID and sets which target buttons are
''' enabled through SeedEnable, which runs again whenever the selection changes. The three target
''' buttons share one Click handler. It checks EditorMain state, asks EditorMain.ConfigPassword with
''' the button's function number, then shows LockUnlock for the selected ID. Captions and tooltips
''' come from the Japanese or English constants according to EditorMain.CommonClass.DisplayLanguge.
''' </summary>
Public Class LockSetup
    '2020.12. ロック操作の追加。基本設定、モータ設定、プログラム設定操作のロック等
    Public Const LOCK_BASIC_CONFIG_J As String = "基本設定"
    Public Const LOCK_MOTOR_CONFIG_J As String = "モータ初期設定"
    Public Const LOCK_PROGR_CONFIG_J As String = "プログラム設定"
    Public Const LOCK_BASIC_CONFIG_E As String = "Basic Setup"
    Public Const LOCK_MOTOR_CONFIG_E As String = "Motor Initial Setup"
    Public Const LOCK_PROGR_CONFIG_E As String = "Program Setup"
    ''' <summary>
    ''' Array order matches the buttons: index 0 is basic, 1 is motor and 2 is program, as read in
    ''' the load handler.
    ''' </summary>
    Public ButtonTitle_J() As String = {LOCK_BASIC_CONFIG_J, LOCK_MOTOR_CONFIG_J, LOCK_PROGR_CONFIG_J}
    Public ButtonTitle_E() As String = {LOCK_BASIC_CONFIG_E, LOCK_MOTOR_CONFIG_E, LOCK_PROGR_CONFIG_E}
    Public LockButton(2) As Button

    '*************************************************************
    'スクリプト・ポイントデータのロック機能を許可する条件を制御
    '*************************************************************
    Private Sub SeedEnable(ByVal ID As Integer)
        ' ID is one-based while ConnectedID is zero-based, so ID 1 reads element 0. Only a value
        ' of exactly 1 enables the buttons, whereas the load handler lists any non-zero entry, so
        ' an ID with another non-zero value is listed with all three buttons disabled.
        If (EditorMain.ConnectedID(ID - 1) = 1) Then
            btnBasicConfig.Enabled = True
            '2019.05 マスタ（ID7)／アドバンスト（ID8)はモータ設定なし
            If EditorMain.ModelName(ID - 1) = EditorMain.TspModelName.Advance_A Or
               EditorMain.ModelName(ID - 1) = EditorMain.TspModelName.CRLK12A Then
                ' These two models keep motor setup locked out even while connected.
                btnMotorConfig.Enabled = False
            Else
                btnMotorConfig.Enabled = True
            End If
            btnProgram.Enabled = True
        Else
            btnBasicConfig.Enabled = False
            btnMotorConfig.Enabled = False
            btnProgram.Enabled = False
        End If

    End Sub


    Public Sub Language()

        ' A DisplayLanguge of 0 selects Japanese, and any other value selects English.
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            Me.Text = "メモリ・ロック設定"
            Me.btnClose.Text = "終了"
            Me.ToolTip1.SetToolTip(btnClose, "メモリ・ロック設定を終了します。")
            Me.lblTargetID.Text = "ID"

            Me.btnProgram.Text = LOCK_PROGR_CONFIG_J
            Me.ToolTip1.SetToolTip(btnProgram, "スクリプト、ポイント・データのメモリ・ロック操作をします。")
            Me.btnMotorConfig.Text = LOCK_MOTOR_CONFIG_J
            Me.ToolTip1.SetToolTip(btnMotorConfig, "モータ初期設定のメモリ・ロック操作をします。")
            Me.btnBasicConfig.Text = LOCK_BASIC_CONFIG_J
            Me.ToolTip1.SetToolTip(btnBasicConfig, "基本設定のメモリ・ロック操作をします。")
        Else
            Me.Text = "Memory Lock Setup"
            Me.btnClose.Text = "Exit"
            Me.ToolTip1.SetToolTip(btnClose, "Exit Memory lock Setup.")
            Me.lblTargetID.Text = "ID"

            Me.btnProgram.Text = LOCK_PROGR_CONFIG_E
            Me.ToolTip1.SetToolTip(btnProgram, "Memory Lock Operation for Script and Point data.")
            Me.btnMotorConfig.Text = LOCK_MOTOR_CONFIG_E
            Me.ToolTip1.SetToolTip(btnMotorConfig, "Memory Lock Operation for Motor Initial Setup.")
            Me.btnBasicConfig.Text = LOCK_BASIC_CONFIG_E
            Me.ToolTip1.SetToolTip(btnBasicConfig, "Memory Lock Operation for Basic Setup.")
        End If
    End Sub

    Private Sub LockSetup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call Language()

        If (EditorMain.Mainte_Mode = 1) Then '2016.02
            Me.Icon = My.Resources.SEED2ndMaintenance '2016.02
        End If

        cbxTargetID.Items.Clear()
        Dim cnt As Integer = 0
        Dim firstVisibleIdx As Integer
        ' Scans IDs 1 to 14, that is, ConnectedID elements 0 to 13.
        For id As Integer = 1 To 14 '2020.10
            If EditorMain.ConnectedID(id - 1) <> 0 Then
                cbxTargetID.Items.Add(id.ToString)
                ' Records the combo position, not the ID. For example, with IDs 2, 5 and 9
                ' connected and DispFixedID 5, the position is 1. If DispFixedID is not listed,
                ' the first item is selected.
                If id = EditorMain.DispFixedID Then firstVisibleIdx = cnt
                cnt += 1
            End If
        Next
        ' Setting SelectedIndex raises SelectedIndexChanged, so SeedEnable has already run for the
        ' selected item before the explicit call below.
        cbxTargetID.SelectedIndex = firstVisibleIdx

        Call SeedEnable(EditorMain.DispFixedID)

        'ボタンタイトルを備えた配列作成
        btnBasicConfig.Text = ButtonTitle()(0)
        ' Takes the captions from the same language-dependent arrays that Language uses.
        btnMotorConfig.Text = ButtonTitle()(1) '2021.05
        btnProgram.Text = ButtonTitle()(2)

        Me.ActiveControl = btnClose
        Call Language()

    End Sub

    '20201217 ロック操作
    Private Sub btnBasicConfig_Click(sender As Object, e As EventArgs) _
        Handles btnBasicConfig.Click, btnMotorConfig.Click, btnProgram.Click
        ' A pending motor-control receive blocks every lock operation before the selected ID is
        ' even read.
        If (EditorMain.IsReceiveMotorCont()) Then '2018
            EditorMain.MessageBx(EditorMain.CNF_MSG_MS_MOTOR_CONT_RECEIVE_ACCESS_NOT_ONLY_FOUCED_OUTAGE(),
                        EditorMain.TTL_COM_PORT(), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim nFuncNum As Integer
        ' The combo items are ID strings, so this yields the numeric ID.
        Dim selectedId As Integer = Convert.ToInt32(cbxTargetID.SelectedItem)
        Dim isScriptRunning As Integer = EditorMain.IsScriptState(selectedId)
        ' Script states 0 or 3 proceed, 1 or 2 show a script-access warning, and -1 shows a cable
        ' warning. Any other value does nothing.
        If (isScriptRunning = 0 Or isScriptRunning = 3) Then
            Dim isMotorContRunning As Integer = EditorMain.IsMotorState(selectedId, 0)
            ' A non-zero motor state ends the click without any message.
            If (isMotorContRunning = 0) Then
                Dim LockUnlock1 = New LockUnlock
                ' The sender tells which of the three buttons was pressed. FuncName takes that
                ' button's current, language-dependent caption, and nFuncNum 1 to 3 goes to
                ' ConfigPassword.
                If (sender.Equals(btnBasicConfig)) Then
                    LockUnlock1.FuncName = btnBasicConfig.Text
                    nFuncNum = 1
                ElseIf (sender.Equals(btnMotorConfig)) Then '2021.05
                    LockUnlock1.FuncName = btnMotorConfig.Text
                    nFuncNum = 2
                ElseIf (sender.Equals(btnProgram)) Then
                    LockUnlock1.FuncName = btnProgram.Text
                    nFuncNum = 3
                End If
                '2010.10
                EditorMain.PasswordResult = False

                ' The lock dialog opens only when the password check returns OK. The dialog object
                ' is disposed either way.
                If EditorMain.ConfigPassword(2, nFuncNum) = DialogResult.OK Then
                    LockUnlock1.SelectedID = Convert.ToInt32(cbxTargetID.SelectedItem)
                    LockUnlock1.ShowDialog()
                End If
                LockUnlock1.Dispose()
            End If
        ElseIf (isScriptRunning = 1 Or isScriptRunning = 2) Then
            EditorMain.MessageBx(EditorMain.WRN_MSG_SCRP_ACSS(), EditorMain.TTL_WRN(),
                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        ElseIf (isScriptRunning = -1) Then
            ' Chr(13) and Chr(10) put the two messages on separate lines.
            EditorMain.MessageBx(EditorMain.ERR_MSG_CAN_MOTOR_SETUP_FORR_DISP() + Chr(13) + Chr(10) +
                EditorMain.WRN_MSG_CABL_CONNECT(), EditorMain.TTL_WRN(),
                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub nud_TextChanged(sender As Object, e As EventArgs)
        ' Works through late binding and expects an object with Text, Minimum and Value. Empty or
        ' "-" text is replaced by the minimum.
        If sender.Text = "" Or sender.Text = "-" Then
            sender.Text = sender.Minimum.ToString
            sender.Value = Convert.ToDecimal(sender.Text)
        End If
    End Sub

    Private Sub cbxTargetID_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxTargetID.SelectedIndexChanged
        Dim id As Integer = Convert.ToInt32(cbxTargetID.SelectedItem)
        ' Refreshes the enabled buttons for the newly chosen ID.
        Call SeedEnable(id)
    End Sub

    'ボタンタイトルを備えた配列作成
    Function ButtonTitle() As String()
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            Return ButtonTitle_J
        Else
            Return ButtonTitle_E
        End If
    End Function

End Class
