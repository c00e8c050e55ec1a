Namespace Global.NumericUpDownNoHw

    ''' <summary>
    ''' マウスホイールで値が変わらない NumericUpDown（WheelEnable = False のとき）
    ''' </summary>
    Public Class NumericUpdownNoHw
        Inherits System.Windows.Forms.NumericUpDown

        ''' <summary>
        ''' Defaults to True, so the control behaves like a plain NumericUpDown until a caller turns
        ''' the wheel off.
        ''' </summary>
        Public Property WheelEnable As Boolean = True

        Protected Overrides Sub OnMouseWheel(ByVal e As System.Windows.Forms.MouseEventArgs)
            If WheelEnable Then
                MyBase.OnMouseWheel(e)
            ElseIf TypeOf e Is System.Windows.Forms.HandledMouseEventArgs Then
                ' When the wheel is disabled the base handler is skipped, so Value is left alone.
                ' Marking the event handled also keeps Windows Forms from forwarding the wheel to
                ' the parent control.
                DirectCast(e, System.Windows.Forms.HandledMouseEventArgs).Handled = True
            End If
        End Sub

        ''' <summary>
        ''' 数字の欄をスピンボタンの左に収める（Mono は欄を全幅に広げ、右寄せの数字がボタンの下に隠れる）
        ''' </summary>
        Protected Overrides Sub OnLayout(ByVal e As System.Windows.Forms.LayoutEventArgs)
            MyBase.OnLayout(e)
            ' Only narrows the text box when it overlaps the buttons and never widens it. The
            ' indices assume Controls(0) is the spin button and Controls(1) the text box.
            If Controls(1).Right > Controls(0).Left Then Controls(1).Width = Controls(0).Left - Controls(1).Left
        End Sub

        ''' <summary>
        ''' Value と違う数が表示されたら打ち込みとして扱い、Value は表示中の数を返す
        ''' （Mono は数値の書き直しで表示が変わらなかった後、最初の打ち込みを見落とす）
        ''' </summary>
        Protected Overrides Sub OnTextBoxTextChanged(ByVal source As Object, ByVal e As System.EventArgs)
            Dim shown As Decimal
            MyBase.OnTextBoxTextChanged(source, e)
            ' Setting UserEdit makes the NumericUpDown Value getter parse the text first. A text
            ' that fails to parse or differs from Value counts as typed, while an equal number
            ' leaves UserEdit as it was.
            If Not UserEdit AndAlso Not (Decimal.TryParse(Text, shown) AndAlso shown = Value) Then UserEdit = True
        End Sub

    End Class

End Namespace
