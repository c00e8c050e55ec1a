' SCAFFOLD (issue 6): temporary declarations so the build compiles; each is replaced by the real member and removed.
Partial Public Class EditorMain
    Public Function IsScriptState(ID As Integer) As Integer
        Return -1
    End Function
    Public Function IsMotorState(ID As Integer, mode As Integer) As Integer
        Return -1
    End Function
    Public Function NowPosDisp(ID As Integer) As Integer
        Return -1
    End Function
    Public Sub TrgPosDisp(ID As Integer)
    End Sub
    Public Sub MotionStateDisp(ID As Integer, mode As Integer)
    End Sub
    Public Function PrgLockCheck(ID As Integer) As DialogResult
        Return DialogResult.Cancel
    End Function
    Public Sub btnAStop_Click(sender As Object, e As EventArgs)
    End Sub
    Public Sub btnReleaseAStop_Click(sender As Object, e As EventArgs)
    End Sub
End Class

Partial Public Class RegisterDlg
    Private Sub RegisterDlg_Load(sender As Object, e As EventArgs)
    End Sub
    Private Sub btnReRead_Click(sender As Object, e As EventArgs)
    End Sub
    Private Sub tmRegMonit_Tick(sender As Object, e As EventArgs)
    End Sub
End Class
