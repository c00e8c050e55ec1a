''' <summary>
''' バージョン適合確認：接続中の各ユニットの機種・ファームウェア版数・対応エディタ版数を一覧し、
''' 本エディタ(EditorVersion)との適合(EdtVerConf)を示す
''' </summary>
Public Class ConformVersionDlg
    Inherits System.Windows.Forms.Form
    Public ToolTip1 As New ToolTip
    Public lvwVersion As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True}
    Public btnOK As New Button With {.Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}

    Public Sub New()
        Me.Text = "Version"
        Me.ClientSize = New Size(560, 300)
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Controls.Add(lvwVersion)
        Me.Controls.Add(btnOK)
        Me.AcceptButton = btnOK
        ' Only column 0 gets its header here; Language fills headers 1 to 4 on every Load, so they
        ' follow DisplayLanguge as it is when the dialog opens.
        lvwVersion.Columns.Add("ID", 40) : lvwVersion.Columns.Add("", 80) : lvwVersion.Columns.Add("", 130)
        lvwVersion.Columns.Add("", 130) : lvwVersion.Columns.Add("", 170)
    End Sub

    ''' <summary>版数を "V 主.副" の形（WRN_MSG_EDT_MISSMATCH と同じ）にする</summary>
    Private Function VerText(ByVal v As ULong) As String
        ' Bits 16 to 39 become the major part and bits 0 to 15 the minor part, both in hex, and
        ' the mask drops bits above 39. For v = &H0102030405 the major part is Hex(&H10203) =
        ' "10203", and the minor part is PadZeroM applied to "405" with width 4.
        Return "V " & Hex((v And &HFFFFFF0000L) >> 16) & "." & EditorMain.PadZeroM(Hex(v And &HFFFFL), 4)
    End Function

    Private Sub ConformVersionDlg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim cf As EditorMain.EdtVerConf
        ' Language runs before rows are added so the headers are ready, and Clear removes rows
        ' left from an earlier Load of the same instance.
        Language()
        lvwVersion.Items.Clear()
        For ID As Integer = 1 To EditorMain.MAX_CTRL_OBJ
            ' ConnectedID and SEED are indexed from 0, so unit ID n sits at n - 1, while
            ' isFirmEditorVersion takes the ID itself.
            If EditorMain.ConnectedID(ID - 1) = EditorMain.CONNECT.OK Then
                With EditorMain.CommonClass.SEED(ID - 1).FSet
                    ' 完全一致＝適合、設定ファイルと同じ上位桁の一致（isFirmEditorVersion）＝使用可能、それ以外＝不適合
                    If .EditorVer.Ver = EditorMain.EditorVersion Then
                        cf = EditorMain.EdtVerConf.OK
                    ElseIf EditorMain.isFirmEditorVersion(ID) Then
                        cf = EditorMain.EdtVerConf.PROBABLY_USEABLE
                    Else
                        cf = EditorMain.EdtVerConf.NO
                    End If
                    ' ConfText()(cf) indexes by the enum's numeric value, so the order of
                    ' ConfText's three strings must follow the values of OK, PROBABLY_USEABLE and
                    ' NO.
                    lvwVersion.Items.Add(New ListViewItem({ID.ToString, Trim(.Model), VerText(.FirmVer.Ver), VerText(.EditorVer.Ver), ConfText()(cf)}))
                End With
            End If
        Next
    End Sub

    Private Function ConfText() As String()
        ' DisplayLanguge 0 selects Japanese, and any other value gives English.
        If EditorMain.CommonClass.DisplayLanguge = 0 Then Return {"適合", "使用可能（要確認）", "不適合"}
        Return {"OK", "Probably usable", "Not conform"}
    End Function

    Public Sub Language()
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            Me.Text = "バージョン適合確認  （エディタ " & EditorMain.lblVersion.Text & "）"
            lvwVersion.Columns(1).Text = "機種" : lvwVersion.Columns(2).Text = "ファームウェア"
            lvwVersion.Columns(3).Text = "対応エディタ" : lvwVersion.Columns(4).Text = "適合"
        Else
            Me.Text = "Version Conformity  (Editor " & EditorMain.lblVersion.Text & ")"
            lvwVersion.Columns(1).Text = "Model" : lvwVersion.Columns(2).Text = "Firmware"
            lvwVersion.Columns(3).Text = "Editor" : lvwVersion.Columns(4).Text = "Conformity"
        End If
        btnOK.Text = "OK"
    End Sub
End Class
