Namespace Global.NumericUpDownNoHw

    ''' <summary>
    ''' マウスホイールで値が変わらない NumericUpDown（WheelEnable = False のとき）
    ''' </summary>
    Public Class NumericUpdownNoHw
        Inherits System.Windows.Forms.NumericUpDown

        Public Property WheelEnable As Boolean = True

        Protected Overrides Sub OnMouseWheel(ByVal e As System.Windows.Forms.MouseEventArgs)
            If WheelEnable Then
                MyBase.OnMouseWheel(e)
            ElseIf TypeOf e Is System.Windows.Forms.HandledMouseEventArgs Then
                DirectCast(e, System.Windows.Forms.HandledMouseEventArgs).Handled = True
            End If
        End Sub

    End Class

End Namespace
