' SCAFFOLD (issue 2): temporary declarations so the build compiles; each is replaced by the real member and removed.
Partial Public Class EditorMain
    Public Sub SaveConfig()
    End Sub
End Class
