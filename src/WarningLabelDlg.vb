''' <summary>
''' A warning dialog that shows the text of ErrMessage and closes on OK. On load it records the form
''' size, text box size and button position as baselines, and DispInit then turns on the resize
''' handler. Each resize keeps the form at its baseline width, stops the height going below the
''' baseline, and moves the text box height and button by the height gained. Closing puts the
''' baseline layout back, and UpdateMsg copies a changed ErrMessage into the text box.
''' </summary>
Public Class WarningLabelDlg
    Public ErrMessage As String
    Public MySize As Size
    Public ErTbx As Size
    Public btnLoc As Point
    Public Sub Language()
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            Me.Text = "ラベル・エラー"
            btnOK.Text = "OK"
            Me.lblWarnTitle.Text = "警告内容"
        Else
            Me.Text = "Label Error"
            btnOK.Text = "OK"
            Me.lblWarnTitle.Text = "Warning Contents"
        End If
    End Sub
    ''' <summary>
    ''' Stays False until Load has captured the baselines, so SizeChanged events raised before then
    ''' leave the layout alone.
    ''' </summary>
    Public DispInit As Boolean = False

    Private Sub WarningLabelDlg_Load(sender As Object, e As EventArgs) Handles Me.Load
        If EditorMain.Mainte_Mode = 1 Then
            Me.Icon = My.Resources.SEED2ndMaintenance
        End If
        Me.Text = EditorMain.TTL_ERR_LABEL()
        lblWarnTitle.Text = EditorMain.CNF_MSG_ERR_LABEL_CONTENTS()
        Location = EditorMain.Location
        MySize.Width = Size.Width
        MySize.Height = Size.Height
        ErTbx.Width = tbxErrMsg.Size.Width
        ErTbx.Height = tbxErrMsg.Size.Height
        btnLoc.X = btnOK.Location.X
        btnLoc.Y = btnOK.Location.Y
        tbxErrMsg.Text = ErrMessage
        Console.Beep()
        Me.ActiveControl = btnOK
        Me.BringToFront()
        ' Runs after the EditorMain texts are set, so its title and label strings are the ones
        ' shown.
        Language()
        DispInit = True
    End Sub
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
    Private Sub WarningLabelDlg_SizeChaged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        Dim FrmSz As Size
        Dim TbxSz As Size
        Dim BtnLc As Point
        If Me.WindowState <> FormWindowState.Minimized Then
            If DispInit Then
                FrmSz.Width() = MySize.Width
                TbxSz.Width = ErTbx.Width
                FrmSz = Size
                If FrmSz.Height < MySize.Height Then
                    FrmSz.Height() = MySize.Height
                    ' The text box keeps the same bottom margin as at load: baseline form 300 and
                    ' box 200 give a 100 margin, so a 400-high form gets a 300-high box.
                    TbxSz.Height = FrmSz.Height - (MySize.Height - ErTbx.Height)
                Else
                    TbxSz.Height = FrmSz.Height - (MySize.Height - ErTbx.Height)
                    TbxSz.Width = ErTbx.Width
                End If
                BtnLc.X = btnLoc.X
                BtnLc.Y = FrmSz.Height - (MySize.Height - btnLoc.Y)
                ' Setting Size raises SizeChanged again, but that pass computes the same values.
                Size = New Size(MySize.Width, FrmSz.Height)
                tbxErrMsg.Size = New Size(ErTbx.Width, TbxSz.Height)
                btnOK.Location = New Point(BtnLc.X, BtnLc.Y)
            End If
        End If
    End Sub
    Private Sub WarningLabelDlg_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Size = New Size(MySize.Width, MySize.Height)
        tbxErrMsg.Size = New Size(ErTbx.Width, ErTbx.Height)
        btnOK.Location = New Point(btnLoc.X, btnLoc.Y)
    End Sub

    Public Sub UpdateMsg()
        tbxErrMsg.Text = ErrMessage
    End Sub
    Private Sub WarningLabelDlg_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Activate()
    End Sub
End Class
