' A settings dialog for the serial link that the program calls CAN: it fills its combo boxes and
' numeric boxes from EditorMain.CommonClass, tracks user edits, and writes the values back only
' when OK is confirmed. Load builds the item lists first, then shows the stored values, resets the
' edit counter and applies the label language. Each control's Enter handler takes a snapshot of
' its text and sets a focus flag. SelectedIndexChanged or ValueChanged and Leave compare against
' that snapshot, add an asterisk to the label and bump ModifyFlag. OK and Cancel ask for
' confirmation only when ModifyFlag is nonzero.
Imports System.IO.Ports

Public Class SetConfig
    ''' <summary>
    ''' Counts detected edits rather than holding a true/false value. One change can be counted
    ''' twice (once on selection and again on Leave), so only zero versus nonzero matters. Changing
    ''' a value back to its original never lowers the count or removes the asterisk.
    ''' </summary>
    Private ModifyFlag As Integer = 0
    Private iniFlag As Boolean = True
    ''' <summary>
    ''' Text snapshots taken when each control gains focus. The Leave and change handlers compare
    ''' the current text against these to decide whether the user altered the value.
    ''' </summary>
    Private ComData As String = Nothing
    Private BaudRateData As String = Nothing
    Private ParityData As String = Nothing
    Private DataBitsData As String = Nothing
    Private StopBitsData As String = Nothing
    Private ReadBufferData As String = Nothing
    Private WriteBufferData As String = Nothing
    ''' <summary>
    ''' Set only while the matching control has focus, so values assigned by code during Load or
    ''' Language do not count as user edits.
    ''' </summary>
    Private ComFFlag As Boolean = False
    Private BaudRateFFlag As Boolean = False
    Private ParityFFlag As Boolean = False
    Private DataBitsFFlag As Boolean = False
    Private StopBitsFFlag As Boolean = False
    Private ReadBufferFFlag As Boolean = False
    Private WriteBufferFFlag As Boolean = False
    ''' <summary>
    ''' Slots 0 to 4 receive the five combo boxes in Load and Language; the remaining slots stay
    ''' Nothing.
    ''' </summary>
    Private CANConfigObj(9) As ComboBox
    ''' <summary>
    ''' The label index order (port, baud, parity, data bits, stop bits, read buffer, write buffer)
    ''' is shared by both arrays and by every Label()(n) call below.
    ''' </summary>
    Private Label_J() As String = {"COMポート", "ボーレート", "パリティ", "データ長",
                                     "ストップビット", "受信バッファサイズ", "送信バッファサイズ"}
    Private Label_E() As String = {"Port Name", "Baud Rate", "Parity", "Data Bits",
                                     "Stop Bits", "Read Buffer Size", "Write Buffer Size"}


    Public Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    ''' <summary>
    ''' Copies the current control values into the shared CommonClass settings; OK calls it just
    ''' before saving and reapplying the port.
    ''' </summary>
    Private Sub SetSelectCommonValue()
        EditorMain.CommonClass.CANPortName = cbxPortSelect.Text
        EditorMain.CommonClass.CANBaudRate = Val(cbxBaudrate.Text)
        ' ParityIndex turns the shown name into an index, and the cases map 0 to 4 onto None, Odd,
        ' Even, Mark and Space. An index outside 0 to 4 leaves CANParity unchanged.
        Select Case EditorMain.DefineClass.ParityIndex(cbxParity.Text)
            Case 0
                EditorMain.CommonClass.CANParity = Parity.None
            Case 2
                EditorMain.CommonClass.CANParity = Parity.Even
            Case 1
                EditorMain.CommonClass.CANParity = Parity.Odd
            Case 3
                EditorMain.CommonClass.CANParity = Parity.Mark
            Case 4
                EditorMain.CommonClass.CANParity = Parity.Space
        End Select
        EditorMain.CommonClass.CANDataBits = Val(cbxDataBits.Text)
        ' Index 0 to 3 maps to None, One, Two and OnePointFive; any other index keeps the previous
        ' CANStopBits.
        Select Case EditorMain.DefineClass.StopBitsIndex(cbxStopBits.Text)
            Case 0
                EditorMain.CommonClass.CANStopBits = StopBits.None
            Case 1
                EditorMain.CommonClass.CANStopBits = StopBits.One
            Case 2
                EditorMain.CommonClass.CANStopBits = StopBits.Two
            Case 3
                EditorMain.CommonClass.CANStopBits = StopBits.OnePointFive
        End Select
        ' Val turns the Decimal value into a Double via its string form, so 4096D becomes 4096.
        EditorMain.CommonClass.CANReadBuffer = Val(nudReadBufferSize.Value)
        EditorMain.CommonClass.CANWriteBuffer = Val(nudWriteBufferSize.Value)
    End Sub

    ''' <summary>
    ''' The reverse of SetSelectCommonValue: it shows the stored CommonClass settings in the
    ''' controls. Assigning Text selects a matching item, which raises SelectedIndexChanged, but the
    ''' focus flags are off here, so nothing counts as an edit.
    ''' </summary>
    Private Sub SetCommonValueSelct()
        cbxPortSelect.Text = EditorMain.CommonClass.CANPortName
        cbxBaudrate.Text = EditorMain.CommonClass.CANBaudRate.ToString()
        cbxDataBits.Text = EditorMain.CommonClass.CANDataBits.ToString()
        Select Case EditorMain.CommonClass.CANParity
            Case Parity.None
                cbxParity.Text = EditorMain.DefineClass.ParityName(EditorMain.DefineClass.PARITY_NONE)
            Case Parity.Even
                cbxParity.Text = EditorMain.DefineClass.ParityName(EditorMain.DefineClass.PARITY_EVEN)
            Case Parity.Odd
                cbxParity.Text = EditorMain.DefineClass.ParityName(EditorMain.DefineClass.PARITY_ODD)
            Case Parity.Mark
                cbxParity.Text = EditorMain.DefineClass.ParityName(EditorMain.DefineClass.PARITY_MARK)
            Case Parity.Space
                cbxParity.Text = EditorMain.DefineClass.ParityName(EditorMain.DefineClass.PARITY_SPACE)
        End Select
        Select Case EditorMain.CommonClass.CANStopBits
            ' A stored StopBits.None is shown as one stop bit, so the dialog never displays the
            ' None choice that the stop-bits handler rejects.
            Case StopBits.None
                cbxStopBits.Text = EditorMain.DefineClass.StopBitsName(EditorMain.DefineClass.StopBits_1)
            Case StopBits.One
                cbxStopBits.Text = EditorMain.DefineClass.StopBitsName(EditorMain.DefineClass.StopBits_1)
            Case StopBits.Two
                cbxStopBits.Text = EditorMain.DefineClass.StopBitsName(EditorMain.DefineClass.StopBits_2)
            Case StopBits.OnePointFive
                cbxStopBits.Text = EditorMain.DefineClass.StopBitsName(EditorMain.DefineClass.StopBits_1_5)
        End Select
        nudReadBufferSize.Value = EditorMain.CommonClass.CANReadBuffer
        nudWriteBufferSize.Value = EditorMain.CommonClass.CANWriteBuffer
    End Sub
    ''' <summary>
    ''' Public so the label language can be refreshed from outside the form. It rewrites the label
    ''' texts, fills CANConfigObj and shows the stored values again, then sets the caption and
    ''' button texts.
    ''' </summary>
    Public Sub Language()

        lblPortSelect.Text = Label()(0)
        lblBaudrate.Text = Label()(1)
        lblParity.Text = Label()(2)
        lblDataLen.Text = Label()(3)
        lblStopBit.Text = Label()(4)
        lbltbxReadBufferSize.Text = Label()(5)
        lblWriteBufferSize.Text = Label()(6)

        CANConfigObj(0) = cbxPortSelect
        CANConfigObj(1) = cbxBaudrate
        CANConfigObj(2) = cbxParity
        CANConfigObj(3) = cbxDataBits
        CANConfigObj(4) = cbxStopBits

        cbxPortSelect.Text = EditorMain.CommonClass.CANPortName
        cbxBaudrate.Text = EditorMain.CommonClass.CANBaudRate.ToString()
        cbxDataBits.Text = EditorMain.CommonClass.CANDataBits.ToString()
        Select Case EditorMain.CommonClass.CANParity
            Case Parity.None
                cbxParity.Text = EditorMain.DefineClass.ParityName(EditorMain.DefineClass.PARITY_NONE)
            Case Parity.Even
                cbxParity.Text = EditorMain.DefineClass.ParityName(EditorMain.DefineClass.PARITY_EVEN)
            Case Parity.Odd
                cbxParity.Text = EditorMain.DefineClass.ParityName(EditorMain.DefineClass.PARITY_ODD)
            Case Parity.Mark
                cbxParity.Text = EditorMain.DefineClass.ParityName(EditorMain.DefineClass.PARITY_MARK)
            Case Parity.Space
                cbxParity.Text = EditorMain.DefineClass.ParityName(EditorMain.DefineClass.PARITY_SPACE)
        End Select
        Select Case EditorMain.CommonClass.CANStopBits
            Case StopBits.None
                cbxStopBits.Text = EditorMain.DefineClass.StopBitsName(EditorMain.DefineClass.StopBits_1)
            Case StopBits.One
                cbxStopBits.Text = EditorMain.DefineClass.StopBitsName(EditorMain.DefineClass.StopBits_1)
            Case StopBits.Two
                cbxStopBits.Text = EditorMain.DefineClass.StopBitsName(EditorMain.DefineClass.StopBits_2)
            Case StopBits.OnePointFive
                cbxStopBits.Text = EditorMain.DefineClass.StopBitsName(EditorMain.DefineClass.StopBits_1_5)
        End Select

        ' Only this exact language value gets Japanese captions; any other value gets English.
        ' Label() instead tests the language setting against 0.
        If EditorMain.CommonClass.DisplayLanguge = EditorMain.DefineClass.JPN Then
            Me.Text = "CAN通信設定"
            gbxCANConfig.Text = "CAN通信設定"
            btnSetConfigCancel.Text = "キャンセル"
            btnSetConfigOK.Text = "OK"
        Else
            Me.Text = "CAN Port Setup"
            gbxCANConfig.Text = "CAN Port Setup"
            btnSetConfigCancel.Text = "CANCEL"
            btnSetConfigOK.Text = "OK"
        End If
    End Sub
    ''' <summary>
    ''' Item lists must be filled before SetCommonValueSelct, so that the stored texts can match and
    ''' select existing items.
    ''' </summary>
    Private Sub SetConfig_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim idx As Integer

        If EditorMain.Mainte_Mode = EditorMain.DefineClass.MAINTE_NORMAL Then '2021/10/1
            Me.Icon = My.Resources.SEED2ndMaintenance
        End If
        lblPortSelect.Text = Label()(0)
        lblBaudrate.Text = Label()(1)
        lblParity.Text = Label()(2)
        lblDataLen.Text = Label()(3)
        lblStopBit.Text = Label()(4)
        lbltbxReadBufferSize.Text = Label()(5)
        lblWriteBufferSize.Text = Label()(6)

        CANConfigObj(0) = cbxPortSelect
        CANConfigObj(1) = cbxBaudrate
        CANConfigObj(2) = cbxParity
        CANConfigObj(3) = cbxDataBits
        CANConfigObj(4) = cbxStopBits

        cbxPortSelect.Items.Clear()
        ' Port names are sorted by length and then alphabetically, so COM10, COM2, COM1 are listed
        ' as COM1, COM2, COM10 instead of placing COM10 before COM2.
        Dim ports() As String = SerialPort.GetPortNames().OrderBy(Function(s) s.Length).ThenBy(Function(s) s).ToArray()
        cbxPortSelect.Items.AddRange(ports)
        ' INI で指定したポート（例：pty）が一覧に無くても選べるようにする
        If Not ports.Contains(EditorMain.CommonClass.CANPortName) Then cbxPortSelect.Items.Add(EditorMain.CommonClass.CANPortName)

        With cbxBaudrate
            .Items.Clear()
            For idx = 0 To EditorMain.DefineClass.BaudRateMax - 1
                .Items.Add(EditorMain.DefineClass.BaudRateName(idx))
            Next
        End With

        ' Unlike the port and baud lists, the parity, data-bit and stop-bit lists are appended
        ' without Clear, so they rely on Load running once per form instance.
        With cbxParity
            For idx = 0 To EditorMain.DefineClass.ParityMax - 1
                .Items.Add(EditorMain.DefineClass.ParityName(idx))
            Next
        End With

        With cbxDataBits
            For idx = 0 To EditorMain.DefineClass.DataBitsMax - 1
                .Items.Add(EditorMain.DefineClass.DataBitsName(idx))
            Next
        End With

        With cbxStopBits
            For idx = 0 To EditorMain.DefineClass.StopBitsMax - 1
                .Items.Add(EditorMain.DefineClass.StopBitsName(idx))
            Next
        End With


        SetCommonValueSelct()

        ' Resets the counter after values are put into the controls by code, so the dialog opens
        ' as unmodified.
        ModifyFlag = 0

        ' Runs after SetCommonValueSelct, showing the same stored values again and setting the
        ' captions for the current language.
        Language()
    End Sub

    'OKボタン押下処理
    Private Sub btnSetConfigOK_Click(sender As Object, e As EventArgs) Handles btnSetConfigOK.Click
        ' With no edits, the dialog simply closes without saving. With edits, choosing Cancel in
        ' the confirmation box leaves the dialog open with its values intact.
        If ModifyFlag <> 0 Then
            If EditorMain.MessageBx(EditorMain.CNF_MSG_SETUP_MODIFIED & vbCrLf _
                                            & EditorMain.CNF_MSG_SAVE_MODIFIED_SETUP & vbCrLf _
                                          & EditorMain.CNF_MSG_CONF, EditorMain.TTL_SAVE_SETUP, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then

                ' The order matters: the values must reach CommonClass before SaveConfig writes
                ' them and before CANSerialConfiguration applies them to the port.
                SetSelectCommonValue()
                EditorMain.SaveConfig()
                EditorMain.CANSerialConfiguration()
                Me.Close()
            End If
        Else
            Me.Close()
        End If
    End Sub

    'キャンセルボタン押下処理
    Private Sub btnSetConfigCancel_Click(sender As Object, e As EventArgs) Handles btnSetConfigCancel.Click
        ' Discarding needs no cleanup, because CommonClass is only written by SetSelectCommonValue
        ' on the OK path.
        If ModifyFlag <> 0 Then
            If EditorMain.MessageBx(EditorMain.CNF_MSG_SETUP_MODIFIED & vbCrLf _
                                            & EditorMain.CNF_MSG_DISCARD_SETUP & vbCrLf _
                                            & EditorMain.CNF_MSG_CONF, EditorMain.TTL_SAVE_SETUP, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                Me.Close()
            End If
        Else
            Me.Close()
        End If
    End Sub

#Region "CAN自動発生設定　コンボボックス動作制御"
    'COMポート コンボボックス
    Private Sub cbxPortSelect_Enter(sender As Object, e As EventArgs) Handles cbxPortSelect.Enter
        ' Snapshot plus flag: changes made while this box has focus are compared against the text
        ' it had on entry.
        ComData = cbxPortSelect.Text
        ComFFlag = True
    End Sub
    Private Sub cbxPortSelect_Leave(sender As Object, e As EventArgs) Handles cbxPortSelect.Leave
        ' A final comparison on leaving catches typed text that never raised SelectedIndexChanged.
        If Not cbxPortSelect.Text.Equals(ComData) Then
            lblPortSelect.Text = Label()(0) + "*"
            ModifyFlag += 1
        End If
        ComFFlag = False
    End Sub

    Private Sub cbxPortSelect_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxPortSelect.SelectedIndexChanged
        ' Only selections made while the box has focus are counted, which filters out selections
        ' made by code.
        If ComFFlag Then
            If Not cbxPortSelect.Text.Equals(ComData) Then
                lblPortSelect.Text = Label()(0) + "*"
                ModifyFlag += 1
            End If
        End If
    End Sub


    Private Sub cbxPortSelect_DropDown(sender As Object, e As EventArgs) Handles cbxPortSelect.DropDown
        ' Rescans the ports each time the list opens, so adapters plugged in after Load appear
        ' without reopening the dialog.
        cbxPortSelect.Items.Clear()
        Dim ports() As String = SerialPort.GetPortNames().OrderBy(Function(s) s.Length).ThenBy(Function(s) s).ToArray()
        cbxPortSelect.Items.AddRange(ports)
        ' INI で指定したポート（例：pty）が一覧に無くても選べるようにする
        If Not ports.Contains(EditorMain.CommonClass.CANPortName) Then cbxPortSelect.Items.Add(EditorMain.CommonClass.CANPortName)
    End Sub

    'ボーレート コンボボックス
    Private Sub cbxBaudrate_Enter(sender As Object, e As EventArgs) Handles cbxBaudrate.Enter
        BaudRateData = cbxBaudrate.Text
        BaudRateFFlag = True
    End Sub
    Private Sub cbxBaudrate_Leave(sender As Object, e As EventArgs) Handles cbxBaudrate.Leave
        If Not cbxBaudrate.Text.Equals(BaudRateData) Then
            lblBaudrate.Text = Label()(1) + "*"
            ModifyFlag += 1
        End If
        BaudRateFFlag = False
    End Sub
    Private Sub cbxBaudrate_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxBaudrate.SelectedIndexChanged
        If BaudRateFFlag Then
            If Not cbxBaudrate.Text.Equals(BaudRateData) Then
                lblBaudrate.Text = Label()(1) + "*"
                ModifyFlag += 1
            End If
        End If
    End Sub

    'パリティ コンボボックス
    Private Sub cbxParity_Enter(sender As Object, e As EventArgs) Handles cbxParity.Enter
        ParityData = cbxParity.Text
        ParityFFlag = True
    End Sub
    Private Sub cbxParity_Leave(sender As Object, e As EventArgs) Handles cbxParity.Leave
        If Not cbxParity.Text.Equals(ParityData) Then
            lblParity.Text = Label()(2) + "*"
            ModifyFlag += 1
        End If
        ParityFFlag = False
    End Sub
    Private Sub cbxParity_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxParity.SelectedIndexChanged
        If ParityFFlag Then
            If Not cbxParity.Text.Equals(ParityData) Then
                lblParity.Text = Label()(2) + "*"
                ModifyFlag += 1
            End If
        End If
    End Sub


    'データ長 コンボボックス
    Private Sub cbxDataBits_Enter(sender As Object, e As EventArgs) Handles cbxDataBits.Enter
        DataBitsData = cbxDataBits.Text
        DataBitsFFlag = True
    End Sub
    Private Sub cbxDataBits_Leave(sender As Object, e As EventArgs) Handles cbxDataBits.Leave
        If Not cbxDataBits.Text.Equals(DataBitsData) Then
            lblDataLen.Text = Label()(3) + "*"
            ModifyFlag += 1
        End If
        DataBitsFFlag = False
    End Sub
    Private Sub cbxDataBits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxDataBits.SelectedIndexChanged
        If DataBitsFFlag Then
            If Not cbxDataBits.Text.Equals(DataBitsData) Then
                lblDataLen.Text = Label()(3) + "*"
                ModifyFlag += 1
            End If
        End If
    End Sub

    'ストップビット コンボボックス
    Private Sub cbxStopBit_Enter(sender As Object, e As EventArgs) Handles cbxStopBits.Enter
        StopBitsData = cbxStopBits.Text
        StopBitsFFlag = True
    End Sub
    Private Sub cbxStopBit_Leave(sender As Object, e As EventArgs) Handles cbxStopBits.Leave
        If Not cbxStopBits.Text.Equals(StopBitsData) Then
            lblStopBit.Text = Label()(4) + "*"
            ModifyFlag += 1
        End If
        StopBitsFFlag = False
    End Sub
    Private Sub cbxStopBits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxStopBits.SelectedIndexChanged
        ' The None choice is rejected before the edit check runs: a notice is shown and the box
        ' falls back to one stop bit. This check runs even without focus.
        If cbxStopBits.Text.Equals(EditorMain.DefineClass.StopBitsName(EditorMain.DefineClass.StopBits_NONE)) Then
            EditorMain.MessageBx(EditorMain.WRN_MSG_STOP_BIT_NONE, Label()(4), MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' This assignment raises SelectedIndexChanged again, and that pass takes the Else
            ' branch, so with focus set it is counted against the snapshot.
            cbxStopBits.Text = EditorMain.DefineClass.StopBitsName(EditorMain.DefineClass.StopBits_1)
        Else
            If StopBitsFFlag Then
                If Not cbxStopBits.Text.Equals(StopBitsData) Then
                    lblStopBit.Text = Label()(4) + "*"
                    ModifyFlag += 1
                End If
            End If
        End If
    End Sub
    Private Sub nudReadBufferSize_Enter(sender As Object, e As EventArgs) Handles nudReadBufferSize.Enter
        ' The Decimal value is stored in a String field through implicit conversion. Leave then
        ' compares the control's Text against it, so the two string forms must match for no edit
        ' to be seen.
        ReadBufferData = nudReadBufferSize.Value
        ReadBufferFFlag = True
    End Sub

    Private Sub nudReadBufferSize_Leave(sender As Object, e As EventArgs) Handles nudReadBufferSize.Leave
        If Not nudReadBufferSize.Text.Equals(ReadBufferData) Then
            lbltbxReadBufferSize.Text = Label()(5) + "*"
            ModifyFlag += 1
        End If
        ReadBufferFFlag = False
    End Sub
    Private Sub nudReadBufferSize_ValueChanged(sender As Object, e As EventArgs) Handles nudReadBufferSize.ValueChanged
        ' Odd sizes are forced down to even, so 4097 becomes 4096. Mod gives a nonzero result for
        ' any odd value, negative ones included, and that counts as True.
        Dim val = Convert.ToInt32(nudReadBufferSize.Value)
        If val Mod 2 Then
            val -= 1
            ' The clamp can undo the rounding. With an odd Minimum of 1, the value 1 drops to 0
            ' and is clamped back to 1. Setting an equal Value raises no further event, so this
            ' cannot loop.
            If val > nudReadBufferSize.Maximum Then
                val = nudReadBufferSize.Maximum
            ElseIf val < nudReadBufferSize.Minimum Then
                val = nudReadBufferSize.Minimum
            End If
            ' Assigning a new Value raises ValueChanged again with the even number. Both the
            ' nested pass and this one run the edit check, so one edit may be counted twice.
            nudReadBufferSize.Value = val
        End If
        If ReadBufferFFlag Then
            If Not nudReadBufferSize.Text.Equals(ReadBufferData) Then
                lbltbxReadBufferSize.Text = Label()(5) + "*"
                ModifyFlag += 1
            End If
        End If
    End Sub

    Private Sub nudWriteBufferSize_Enter(sender As Object, e As EventArgs) Handles nudWriteBufferSize.Enter
        WriteBufferData = nudWriteBufferSize.Value
        WriteBufferFFlag = True
    End Sub

    Private Sub nudWriteBufferSize_Leave(sender As Object, e As EventArgs) Handles nudWriteBufferSize.Leave
        If Not nudWriteBufferSize.Text.Equals(WriteBufferData) Then
            lblWriteBufferSize.Text = Label()(6) + "*"
            ModifyFlag += 1
        End If
        WriteBufferFFlag = False
    End Sub
    Private Sub nudWriteBufferSize_ValueChanged(sender As Object, e As EventArgs) Handles nudWriteBufferSize.ValueChanged
        ' Same even-only rounding and clamping as the read buffer. For example, 1025 becomes 1024.
        Dim val = Convert.ToInt32(nudWriteBufferSize.Value)
        If val Mod 2 Then
            val -= 1
            If val > nudWriteBufferSize.Maximum Then
                val = nudWriteBufferSize.Maximum
            ElseIf val < nudWriteBufferSize.Minimum Then
                val = nudWriteBufferSize.Minimum
            End If
            nudWriteBufferSize.Value = val
        End If
        If WriteBufferFFlag Then
            If Not nudWriteBufferSize.Text.Equals(WriteBufferData) Then
                lblWriteBufferSize.Text = Label()(6) + "*"
                ModifyFlag += 1
            End If
        End If
    End Sub

    Private Sub nud_TextChanged(sender As Object, e As EventArgs) Handles nudReadBufferSize.TextChanged, nudWriteBufferSize.TextChanged
        ' Late-bound through sender, so it serves both numeric boxes. Empty or lone minus-sign
        ' input is replaced with the box's Minimum, so later Value and Text reads see a number.
        If sender.Text = "" Or sender.Text = "-" Then
            '作成途中の場合、有効な値に置き換える。
            sender.Text = sender.Minimum.ToString
            sender.Value = Convert.ToDecimal(sender.Text)
        End If
    End Sub
#End Region

    Public Function Label() As String()
        ' Returns the field array itself, not a copy. A language setting of 0 selects the Japanese
        ' labels, and any other value selects the English ones.
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            Return Label_J
        Else
            Return Label_E
        End If

    End Function
End Class
