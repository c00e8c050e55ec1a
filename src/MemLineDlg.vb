''' <summary>
''' Shows the remembered lines in a dialog whose height can be changed but whose width stays fixed.
''' Load records the starting form size and control geometry, then stores how far the text box
''' bottom, panel and button sit from the form's bottom edge. SizeChanged uses those offsets to
''' stretch the text box and move the button and panel down with the form. FormClosed puts back the
''' stored sizes and positions. DispInit keeps SizeChanged idle until Load has filled the fields.
''' </summary>
Public Class MemLineDlg
    Public MySize As Size
    Public MemTbx As Size
    Public PrmLoc As Point
    Public btnLoc As Point
    Public txOffset As Integer
    Public PrmOffset As Integer
    Public btnOffset As Integer
    Public DispInit As Boolean = False
    ''' <summary>
    ''' A DisplayLanguge of 0 selects the Japanese captions and tooltip, and any other value selects
    ''' English.
    ''' </summary>
    Public Sub Language()
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            Me.Text = "記憶行"
            Me.btnClose.Text = "閉じる"
            ToolTip1.SetToolTip(Me.tbxMemLines, "編集メニューのコピー/切り取り/削除を行った行は記憶され貼り付けが可能になります。")
        Else
            Me.Text = "View Memory Line"
            Me.btnClose.Text = "Exit"
            ToolTip1.SetToolTip(Me.tbxMemLines, "The Line of Copy, Cut or Clear Edit Menu is memoriezed. These lines are paste enable.")
        End If
    End Sub
    Private Sub MemLineDlg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Ploc As Point = EditorMain.Location
        Me.Location = Ploc
        Me.MySize.Width = Me.Size.Width
        Me.MySize.Height = Me.Size.Height
        Me.MemTbx.Width = Me.tbxMemLines.Size.Width
        Me.MemTbx.Height = Me.tbxMemLines.Size.Height
        Me.btnLoc.X = Me.btnClose.Location.X
        Me.btnLoc.Y = Me.btnClose.Location.Y
        Me.PrmLoc.X = Me.pnlParam.Location.X
        Me.PrmLoc.Y = Me.pnlParam.Location.Y
        ' The offsets are distances from the form's bottom edge. For a 300-high form with a
        ' 200-high text box, txOffset is 100, so at a height of 400 the text box becomes 300.
        Me.txOffset = Me.MySize.Height - Me.MemTbx.Height
        Me.PrmOffset = Me.MySize.Height - Me.PrmLoc.Y
        Me.btnOffset = Me.MySize.Height - Me.btnLoc.Y
        '
        If EditorMain.Mainte_Mode = 1 Then
            Me.Icon = My.Resources.SEED2ndMaintenance
        End If
        '
        Language()
        ' Set last, so SizeChanged events raised while the form loads cannot run on zero offsets.
        Me.DispInit = True
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub MemLineDlg_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Size = New Size(Me.MySize.Width, Me.MySize.Height)
        Me.tbxMemLines.Size = New Size(Me.MemTbx.Width, Me.MemTbx.Height)
        Me.btnClose.Location = New Point(Me.btnLoc.X, Me.btnLoc.Y)
        Me.pnlParam.Location = New Point(Me.PrmLoc.X, Me.PrmLoc.Y)
    End Sub

    Private Sub MemLineDlg_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' Work is skipped while the form is minimized and before Load has recorded the base
        ' geometry.
        If Me.WindowState = FormWindowState.Minimized OrElse Me.DispInit = False Then
            Exit Sub
        End If
        Dim loc As Size
        Dim bloc As Point
        Dim tloc As Size
        loc = Me.Size
        loc.Width = Me.MySize.Width
        tloc.Width = Me.MemTbx.Width
        ' The height never drops below the starting height. Below that, the text box keeps its
        ' original height.
        If loc.Height < Me.MySize.Height Then
            loc.Height = Me.MySize.Height
            tloc.Height = Me.MemTbx.Height
        Else
            tloc.Height = loc.Height - Me.txOffset
        End If
        bloc.X = Me.btnLoc.X
        bloc.Y = loc.Height - Me.btnOffset
        Me.PrmLoc.X = Me.PrmLoc.X
        Me.PrmLoc.Y = loc.Height - Me.PrmOffset
        '
        Me.Size = New Size(Me.MySize.Width, loc.Height)
        Me.tbxMemLines.Size = New Size(Me.MemTbx.Width, tloc.Height)
        Me.btnClose.Location = New Point(Me.btnLoc.X, bloc.Y)
        Me.pnlParam.Location = New Point(Me.PrmLoc.X, Me.PrmLoc.Y)
    End Sub
End Class
