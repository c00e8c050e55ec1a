' SCAFFOLD (issue 8): temporary declarations so the build compiles; each is replaced by the real member and removed.
Partial Public Class EditorMain
    Public Function AllPointRead(ID As Integer) As Integer
        Return -1
    End Function
    Public Function AllPointWrite(ID As Integer) As Integer
        Return -1
    End Function
    Public Sub OnePointWrite(ID As Integer, pointNo As Integer)
    End Sub
    Public Sub RenewOrgPointData(ID As Integer)
    End Sub
End Class

Partial Public Class PointDataDlg
    Public Sub PointPanelOn(ID As Integer)
    End Sub
    Private Sub tmContPGO_Tick(sender As Object, e As EventArgs)
    End Sub
End Class

Partial Public Class FileBatDlg
    Private Sub ReadControl_Handler()
    End Sub
    Private Sub WriteControl_Handler()
    End Sub
    Private Sub OneFileRead_Sub()
    End Sub
End Class

Public Class IDSelectDlg
    Inherits System.Windows.Forms.Form
    Public ToolTip1 As New ToolTip
    Public Sub Language()
    End Sub
End Class

Public Class PointReadConf
    Inherits System.Windows.Forms.Form
    Public ID As Integer
End Class

Public Class PadTimeDlg
    Inherits System.Windows.Forms.Form
    Public ToolTip1 As New ToolTip
    Public Sub Language()
    End Sub
End Class

Public Class PointRangeDlg
    Inherits System.Windows.Forms.Form
    Public WTitle As String
    Public OTitle As String
    Public MaxData As Integer
    Public MinData As Integer
End Class
