' SCAFFOLD (issue 5): temporary declarations so the build compiles; each is replaced by the real member and removed.
Partial Public Class EditorMain
    Public Function MessageBx(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
        Return DialogResult.OK
    End Function
    Public Sub StatusDisplay(Message As String)
    End Sub
    Public Sub StatusDisplayClear()
    End Sub
    Public Sub ProgramDisplay(ID As Integer, ScrNo As Integer, firstLine As Integer, lastLine As Integer, data(,,) As String, mode As Integer)
    End Sub
    Public Function ProgramAnalysisItem(ID As Integer, StepNo As Integer, ByRef cmd As Integer, ByRef listNo As Integer, ByRef paraNum As Integer, ByRef data As String, ByRef para As String) As String
        Return ""
    End Function
    Public Function CutSelCode(s As String) As String
        Return s
    End Function
    Public Function CutLine(stepNo As Integer, scrNo As Integer) As DialogResult
        Return DialogResult.Cancel
    End Function
    Public Sub ScriptButton()
    End Sub
    Public Sub ProgressUndoBuff()
    End Sub
    Public Sub ScriptStep_Click(sender As Object, e As MouseEventArgs)
    End Sub
    Public Sub Panel1_MouseDown(sender As Object, e As MouseEventArgs)
    End Sub
    Public Sub Panel1_MouseMove(sender As Object, e As MouseEventArgs)
    End Sub
    Public Sub Panel1_MouseUp(sender As Object, e As MouseEventArgs)
    End Sub
    Public Sub StepLine1_KeyDown(sender As Object, e As KeyEventArgs)
    End Sub
End Class

Public Class WarningDlg
    Inherits System.Windows.Forms.Form
    Public ToolTip1 As New ToolTip
    Public ErrMessage As String
    Public ButtonFlag As Integer
    Public Mode As Integer
    Public tbxErrMsg As New TextBox
    Public Sub Language()
    End Sub
End Class
