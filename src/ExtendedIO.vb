' Shows and edits the mode of each extended IO channel &H10 to &H2F as a row of five radio
' buttons, with captions set by display language. On load it checks each row's stored mode from
' Input.GetIoMode and attaches one CheckedChanged handler per button. Channels form banks of eight
' that share one mode, so checking a mode in any row checks it across that row's bank. IOMode
' reads back the checked index in mode order.
Partial Public Class ExtendedIO
    Inherits System.Windows.Forms.Form

    'オープン時の処理
    Public Sub Language()

        ' A value of 0 selects Japanese; any other value selects English.
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            '日本語
            Me.Text = "MS 拡張IO"

            btnCancel.Text = "キャンセル"
            btnOK.Text = "OK"

            'pnlBit0
            lblIO20.Text = "23  22  21  20"
            lblIO24.Text = "27  26  25  24"
            lblIO28.Text = "2B  2A  29  28"
            lblIO2C.Text = "拡張I/O 2F  2E  2D  2C"

            'pnlBit1
            lblIO10.Text = "13  12  11  10"
            lblIO14.Text = "17  16  15  14"
            lblIO18.Text = "1B  1A  19  18"
            lblIO1C.Text = "拡張I/O 1F  1E  1D  1C"

        Else
            '英語
            Me.Text = "MS Extend IO"

            btnCancel.Text = "CANCEL"
            btnOK.Text = "OK"

            'pnlBit0
            lblIO20.Text = "23  22  21  20"
            lblIO24.Text = "27  26  25  24"
            lblIO28.Text = "2B  2A  29  28"
            lblIO2C.Text = "Ext.I/O 2F  2E  2D  2C"

            'pnlBit1
            lblIO10.Text = "13  12  11  10"
            lblIO14.Text = "17  16  15  14"
            lblIO18.Text = "1B  1A  19  18"
            lblIO1C.Text = "Ext.I/O 1F  1E  1D  1C"
        End If

    End Sub
    Private Sub ExtendedIO_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Language()
        ' 拡張IOのモードは8本ずつのBANKごとに1つ(ExIoMd.Bnk1～4)：各IOにそのBANKのモードを表示する
        For ch = &H10 To &H2F
            For md = 0 To 4
                ' Mode index 4 is analog, so it stays enabled only for channels &H10 to &H17.
                rbtIO(ch)(md).Enabled = (md < 4 Or ch < &H18)   'アナログ入力はBANK1(10～17)のみ
                ' A stored analog mode on a higher bank leaves the row unchecked, so IOMode
                ' returns -1 for it.
                rbtIO(ch)(md).Checked = (md = Input.GetIoMode(EditorMain.DispFixedID, ch) And rbtIO(ch)(md).Enabled)
                RemoveHandler rbtIO(ch)(md).CheckedChanged, AddressOf rbtIO_CheckedChanged   'Loadは表示のたびに来るので二重に登録しない
                AddHandler rbtIO(ch)(md).CheckedChanged, AddressOf rbtIO_CheckedChanged
            Next
        Next
    End Sub

    ''' <summary>
    ''' IO(&amp;H10～&amp;H2F)のラジオボタンをモード(BasicConfig.BankIO)順に返す：標準,プルアップ,プルダウン,出力,アナログ
    ''' </summary>
    Private Function rbtIO(ByVal ch As Integer) As RadioButton()
        ' Channel &H1A, for example, maps to the panel "pnlIOBit1A".
        Dim c = gbxExtendedIO.Controls("pnlIOBit" & Hex(ch)).Controls
        ' Reorders the panel's children so that the array index equals the mode number.
        Return {c(3), c(4), c(2), c(1), c(0)}
    End Function

    ''' <summary>
    ''' IOに表示中のモード(BANKの設定値)。どれも選ばれていなければ-1
    ''' </summary>
    Public Function IOMode(ByVal ch As Integer) As Integer
        Return Array.FindIndex(rbtIO(ch), Function(r) r.Checked)
    End Function

    'BANK内の8本は同じモードなので、選んだモードをBANKの全IOに表示する
    Private Sub rbtIO_CheckedChanged(sender As Object, e As EventArgs)
        If Not sender.Checked Then Exit Sub
        ' Skips the eight characters of "pnlIOBit" and parses the rest as hex.
        Dim ch = Convert.ToInt32(sender.Parent.Name.Substring(8), 16)
        Dim md = Array.IndexOf(rbtIO(ch), sender)
        ' For &H1A, this runs from &H18 to &H1F.
        For i = ch And &H38 To ch Or 7
            rbtIO(i)(md).Checked = True
        Next
    End Sub
End Class
