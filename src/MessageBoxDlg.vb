''' <summary>
''' Shows a custom message box. Before showing it, the caller sets msg, ttl, btn and ico, and also
''' img when ico is None. Load places the message, grows the height by the number of line breaks,
''' picks the picture, and creates the buttons that btn asks for, centred on the form with Click
''' handlers wired. Each Click handler stores a DialogResult and calls MyClose, which removes and
''' disposes the created buttons and the resource icon before closing. Button captions come from the
''' BTN_TTL_* functions, which choose Japanese or English by DisplayLanguge.
''' </summary>
Public Class MessageBoxDlg
    Public msg As String
    Public ttl As String
    Public btn As MessageBoxButtons
    Public ico As MessageBoxIcon
    Public key As DialogResult
    ''' <summary>
    ''' Used as the picture only when ico is None. It is scaled to 50 pixels wide.
    ''' </summary>
    Public img As Image
    '
    Private OkBtn As Button
    Private CancelBtn As Button
    Private YesBtn As Button
    Private NoBtn As Button
    Private IconPos As Point
    Private IconSize As Size
    '
    Private Const MSG_POS_X As Integer = 55
    Private Const MSG_POS_Y As Integer = 14
    Private Const BTN_WIDTH As Integer = 100
    Private Const BTN_HEIGHT As Integer = 23
    Private Const BTN_SIDE_SPACE As Integer = 20
    Private Const BTN_SEPARATE_SPACE As Integer = 10
    Private Const DEFAULT_DLG_HEIGHT As Integer = 130
    '
    Private Const ICON_POS_X As Integer = 12
    Private Const ICON_POS_Y As Integer = 12
    Private Const ICON_WIDTH As Integer = 32
    Private Const ICON_HEIGHT As Integer = 32
    Private Const PICON_WIDTH As Integer = 50
    Private Const PICON_HEIGHT As Integer = 50
    '
    Private Const BTN_TTL_YES_J As String = "はい"
    Private Const BTN_TTL_YES_E As String = "YES"
    Private Const BTN_TTL_NO_J As String = "いいえ"
    Private Const BTN_TTL_NO_E As String = "NO"
    Private Const BTN_TTL_OK_J As String = "OK"
    Private Const BTN_TTL_OK_E As String = "OK"
    Private Const BTN_TTL_CANCEL_J As String = "ｷｬﾝｾﾙ"
    Private Const BTN_TTL_CANCEL_E As String = "CANCEL"

    Public Sub Language()
    End Sub
    Private Sub MessageBxDlg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dmy As Integer
        '
        If EditorMain.Mainte_Mode = 1 Then
            Me.Icon = My.Resources.SEED2ndMaintenance
        End If
        ' With the control box hidden, the title bar has no close button, so the created buttons
        ' are the way out of the dialog.
        ControlBox = False
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Fixed3D
        Me.Message.Location = New Point(MSG_POS_X, MSG_POS_Y)
        Me.Message.Text = msg
        Me.Text = ttl
        ' Counts the CRLF breaks by cutting at the last one each time. The count stops once it
        ' passes BTN_SEPARATE_SPACE, so n is at most 11. For "a" CRLF "b" CRLF "c", n is 2, and
        ' with a 9 point font the height is 130 + 18 = 148.
        Dim ms As String = msg
        Dim n As Integer = 0
        Do
            dmy = ms.LastIndexOf(vbCrLf)
            If dmy = -1 Then
                Exit Do
            End If
            ms = ms.Substring(0, dmy)
            n = n + 1
            If n > BTN_SEPARATE_SPACE Then
                Exit Do
            End If
        Loop
        '
        Dim dlg As Size
        '
        dlg.Width = Me.Message.Location.X + Me.Message.Size.Width + (10 + 30)
        dlg.Height = CInt(DEFAULT_DLG_HEIGHT + (Me.Message.Font.Size * n))
        '
        Me.PictureBox1.Location = New Point(12, 12)
        Me.PictureBox1.Size = New Size(32, 32)
        '
        Select Case Me.ico
            Case MessageBoxIcon.None
                ' Moves the message 18 to the right to make room for the 50-wide picture, then
                ' recomputes the width. The picture height keeps the image's ratio: a 100x60 image
                ' shows as 50x30.
                Me.Message.Location = New Point(Me.Message.Location.X + 18, Me.Message.Location.Y)
                dlg.Width = Me.Message.Location.X + Me.Message.Size.Width + (10 + 30)
                Dim W As Integer = Me.img.Size.Width
                Dim H As Integer = Me.img.Size.Height
                Me.PictureBox1.Size = New Size(PICON_WIDTH, CInt(PICON_WIDTH * H / W))
                Me.PictureBox1.Image = Me.img
            Case MessageBoxIcon.Hand
                Me.PictureBox1.Image = My.Resources.Hand
            Case MessageBoxIcon.Question
                Me.PictureBox1.Image = My.Resources.Question
            Case MessageBoxIcon.Exclamation
                Me.PictureBox1.Image = My.Resources.Exclamation
            Case MessageBoxIcon.Asterisk
                Me.PictureBox1.Image = My.Resources.Asterisk
        End Select
        Select Case Me.btn
            Case MessageBoxButtons.OK
                ' With one button, the width is at least 140. The button's left edge is width/2 -
                ' 53, so a 300-wide dialog puts it at 97. Buttons in every case sit 73 above the
                ' dialog's bottom.
                If dlg.Width < (10 + 120 + 10) Then
                    dlg.Width = 10 + 120 + 10
                End If
                OkBtn = New Button
                OkBtn.Size = New Size(BTN_WIDTH, BTN_HEIGHT)
                OkBtn.Text = BTN_TTL_OK()
                OkBtn.Location = New Point(CInt((dlg.Width / 2) - (100 / 2) - 6 / 2), dlg.Height - 73)
                Me.Controls.Add(OkBtn)
                AddHandler OkBtn.Click, AddressOf OkBtn_Click
                ' The first button gets the focus.
                Me.ActiveControl = OkBtn
            Case MessageBoxButtons.OKCancel
                If dlg.Width < 250 Then
                    dlg.Width = 250
                End If
                OkBtn = New Button
                OkBtn.Size = New Size(BTN_WIDTH, BTN_HEIGHT)
                OkBtn.Text = BTN_TTL_OK()
                ' OK ends 3 short of the centre and Cancel starts at the centre. At the minimum
                ' width of 250, OK is at 22 and Cancel at 125.
                OkBtn.Location = New Point(CInt((dlg.Width / 2) - 100 - 6 / 2), dlg.Height - 73)
                Me.Controls.Add(OkBtn)
                CancelBtn = New Button
                CancelBtn.Size = New Size(BTN_WIDTH, BTN_HEIGHT)
                CancelBtn.Text = BTN_TTL_CANCEL()
                CancelBtn.Location = New Point(CInt(dlg.Width / 2), dlg.Height - 73)
                Me.Controls.Add(CancelBtn)
                AddHandler OkBtn.Click, AddressOf OkBtn_Click
                AddHandler CancelBtn.Click, AddressOf CancelBtn_Click
                Me.ActiveControl = OkBtn
            Case MessageBoxButtons.YesNoCancel
                If dlg.Width < 360 Then
                    dlg.Width = 360
                End If
                YesBtn = New Button
                YesBtn.Size = New Size(BTN_WIDTH, BTN_HEIGHT)
                YesBtn.Text = BTN_TTL_YES()
                ' No is centred, Yes sits to its left and Cancel to its right. At 360 wide the
                ' left edges are 27, 130 and 233.
                YesBtn.Location = New Point(CInt((dlg.Width / 2) - 100 - 100 / 2 - 6 / 2), dlg.Height - 73)
                Me.Controls.Add(YesBtn)
                NoBtn = New Button
                NoBtn.Size = New Size(BTN_WIDTH, BTN_HEIGHT)
                NoBtn.Text = BTN_TTL_NO()
                NoBtn.Location = New Point(CInt((dlg.Width / 2) - (100 / 2)), dlg.Height - 73)
                Me.Controls.Add(NoBtn)
                CancelBtn = New Button
                CancelBtn.Size = New Size(BTN_WIDTH, BTN_HEIGHT)
                CancelBtn.Text = BTN_TTL_CANCEL()
                CancelBtn.Location = New Point(CInt((dlg.Width / 2) + (100 / 2) + 6 / 2), dlg.Height - 73)
                Me.Controls.Add(CancelBtn)
                AddHandler YesBtn.Click, AddressOf YesBtn_Click
                AddHandler NoBtn.Click, AddressOf NoBtn_Click
                AddHandler CancelBtn.Click, AddressOf CancelBtn_Click
                Me.ActiveControl = YesBtn
            Case MessageBoxButtons.YesNo
                If dlg.Width < 250 Then
                    dlg.Width = 250
                End If
                YesBtn = New Button
                YesBtn.Size = New Size(BTN_WIDTH, BTN_HEIGHT)
                YesBtn.Text = BTN_TTL_YES()
                YesBtn.Location = New Point(CInt((dlg.Width / 2) - 100 - 6 / 2), dlg.Height - 73)
                Me.Controls.Add(YesBtn)
                NoBtn = New Button
                NoBtn.Size = New Size(BTN_WIDTH, BTN_HEIGHT)
                NoBtn.Text = BTN_TTL_NO()
                NoBtn.Location = New Point(CInt(dlg.Width / 2), dlg.Height - 73)
                Me.Controls.Add(NoBtn)
                AddHandler YesBtn.Click, AddressOf YesBtn_Click
                AddHandler NoBtn.Click, AddressOf NoBtn_Click
                Me.ActiveControl = YesBtn
        End Select
        ' Applied once, after every width minimum has been enforced, so the buttons placed from
        ' dlg.Width line up with the final size.
        Me.Size = dlg
    End Sub
    ''' <summary>
    ''' Removes only the buttons created for the current btn value. The picture image is disposed
    ''' only for the built-in icons, because for None it is the caller's img.
    ''' </summary>
    Private Sub MyClose()
        Select Case Me.btn
            Case MessageBoxButtons.OK
                Me.Controls.Remove(OkBtn)
                OkBtn.Dispose()
            Case MessageBoxButtons.OKCancel
                Me.Controls.Remove(OkBtn)
                Me.Controls.Remove(CancelBtn)
                OkBtn.Dispose()
                CancelBtn.Dispose()
            Case MessageBoxButtons.YesNoCancel
                Me.Controls.Remove(YesBtn)
                Me.Controls.Remove(NoBtn)
                Me.Controls.Remove(CancelBtn)
                YesBtn.Dispose()
                NoBtn.Dispose()
                CancelBtn.Dispose()
            Case MessageBoxButtons.YesNo
                Me.Controls.Remove(YesBtn)
                Me.Controls.Remove(NoBtn)
                YesBtn.Dispose()
                NoBtn.Dispose()
        End Select
        If Me.ico <> MessageBoxIcon.None Then
            Me.PictureBox1.Image.Dispose()
            Me.PictureBox1.Image = Nothing
        End If
        Me.Close()
    End Sub
    Private Sub OkBtn_MouseClick(sender As Object, e As EventArgs)
        Me.DialogResult = DialogResult.OK
        MyClose()
    End Sub
    Private Sub CancelBtn_MouseClick(sender As Object, e As EventArgs)
        Me.DialogResult = DialogResult.Cancel
        MyClose()
    End Sub
    Private Sub YesBtn_MouseClick(sender As Object, e As EventArgs)
        Me.DialogResult = DialogResult.Yes
        MyClose()
    End Sub
    Private Sub NoBtn_MouseClick(sender As Object, e As EventArgs)
        Me.DialogResult = DialogResult.No
        MyClose()
    End Sub
    ''' <summary>
    ''' The DialogResult is stored before MyClose, so the caller can read it once the form has
    ''' closed.
    ''' </summary>
    Private Sub OkBtn_Click(sender As Object, e As EventArgs)
        Me.DialogResult = DialogResult.OK
        MyClose()
    End Sub
    Private Sub CancelBtn_Click(sender As Object, e As EventArgs)
        Me.DialogResult = DialogResult.Cancel
        MyClose()
    End Sub
    Private Sub YesBtn_Click(sender As Object, e As EventArgs)
        Me.DialogResult = DialogResult.Yes
        MyClose()
    End Sub
    Private Sub NoBtn_Click(sender As Object, e As EventArgs)
        Me.DialogResult = DialogResult.No
        MyClose()
    End Sub

    ''' <summary>
    ''' Assigning to the function name sets the return value. A DisplayLanguge of 0 gives the
    ''' Japanese caption, and any other value gives English.
    ''' </summary>
    Public Function BTN_TTL_YES() As String
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            BTN_TTL_YES = BTN_TTL_YES_J
        Else
            BTN_TTL_YES = BTN_TTL_YES_E
        End If
    End Function
    Public Function BTN_TTL_NO() As String
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            BTN_TTL_NO = BTN_TTL_NO_J
        Else
            BTN_TTL_NO = BTN_TTL_NO_E
        End If
    End Function
    Public Function BTN_TTL_OK() As String
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            BTN_TTL_OK = BTN_TTL_OK_J
        Else
            BTN_TTL_OK = BTN_TTL_OK_E
        End If
    End Function
    Public Function BTN_TTL_CANCEL() As String
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            BTN_TTL_CANCEL = BTN_TTL_CANCEL_J
        Else
            BTN_TTL_CANCEL = BTN_TTL_CANCEL_E
        End If
    End Function
End Class
