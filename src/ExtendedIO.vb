Partial Public Class ExtendedIO
    Inherits System.Windows.Forms.Form

    'オープン時の処理
    Public Sub Language()

        ' Any value other than 0 selects English, so an unknown language setting still gets full
        ' captions.
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            '日本語
            Me.Text = "MS 拡張IO"

            btnCancel.Text = "キャンセル"
            btnOK.Text = "OK"

            'pnlBit0
            lblIO20.Text = "23  22  21  20"
            ' Each label names four channels in hex, highest first, so "27  26  25  24" covers
            ' channels 24 to 27 read right to left. The order should match the radio-button
            ' columns beneath the label.
            lblIO24.Text = "27  26  25  24"
            lblIO28.Text = "2B  2A  29  28"
            ' Only the top label of each group carries the I/O caption. The channel numbers are
            ' the same in both languages, so any change here must also be made in the English
            ' branch.
            lblIO2C.Text = "拡張I/O 2F  2E  2D  2C"

            'pnlBit1
            lblIO10.Text = "13  12  11  10"
            lblIO14.Text = "17  16  15  14"
            lblIO18.Text = "1B  1A  19  18"
            lblIO1C.Text = "拡張I/O 1F  1E  1D  1C"

        Else
            '英語
            Me.Text = "MS Extend IO"

            ' Only the title, this caption and the group prefixes differ between the two branches.
            ' OK stays the same in both.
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
        ' Language only assigns texts, so calling it again after the setting changes refreshes
        ' every caption without side effects.
        Language()
    End Sub
End Class
