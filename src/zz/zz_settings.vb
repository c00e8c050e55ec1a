' SCAFFOLD (issue 7): temporary declarations so the build compiles; each is replaced by the real member and removed.
Partial Public Class EditorMain
    Public Function ConfigRead(ID As Integer, mode As Integer) As Integer
        Return -1
    End Function
    Public Function FixParamRead(ID As Integer) As Integer
        Return -1
    End Function
    Public Function MotorParamRead(ID As Integer) As Integer
        Return -1
    End Function
    Public Function MotorParamWrite(ID As Integer) As Integer
        Return -1
    End Function
    Public Function MotorConfigFileRead(ID As Integer, fileName As String) As Integer
        Return -4
    End Function
    Public Function ConfigPassword(mode As Integer, item As Integer) As DialogResult
        Return DialogResult.Cancel
    End Function
End Class

Public Class Password
    Inherits System.Windows.Forms.Form
    Public ToolTip1 As New ToolTip
    Public Sub Language()
    End Sub
End Class

Partial Public Class BasicConfig
    Private Sub InitializeComponent()
    End Sub
End Class
