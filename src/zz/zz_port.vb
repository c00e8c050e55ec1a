' SCAFFOLD (issue 4): temporary declarations so the build compiles; each is replaced by the real member and removed.
Partial Public Class EditorMain
    Public Function CANPortWrite(data As String) As Integer
        Throw New NotImplementedException()
    End Function
    Public Function GetPacketResponse() As Integer
        Throw New NotImplementedException()
    End Function
    Public Function CANPortPacketRead(ByRef buf() As Byte, offset As Integer, count As Integer) As Integer
        Throw New NotImplementedException()
    End Function
    Public Function CANPortDiscared() As Integer
        Throw New NotImplementedException()
    End Function
    Public Function GetPacketString(pkt() As Byte) As String
        Throw New NotImplementedException()
    End Function
    Public Function GetResponse(ByRef buf() As Byte) As Integer
        Throw New NotImplementedException()
    End Function
    Public Function CANPortBytesToRead() As Integer
        Throw New NotImplementedException()
    End Function
    Public Function CANPortReadByte(ByRef b As Byte) As Integer
        Throw New NotImplementedException()
    End Function
    Public Sub CANPortClose()
    End Sub
    Public Function CANConnectsub() As Integer
        Return -1
    End Function
    Public Sub CANCutsub()
    End Sub
    Public Sub CANSerialConfiguration()
    End Sub
    Public Sub ScanID()
    End Sub
    Public Sub ResetConnectedStatus()
    End Sub
    Public Sub Delay(ms As Integer)
    End Sub
    Public Function CANUSBStatus(ByRef st() As Byte) As Integer
        Return -1
    End Function
    Public Sub CheckConnectID(ID As Integer)
    End Sub
    Public Function ERR_MSG_UNDER_FLOW_RING_BUFFER_RECEIVE() As String
        Return ""
    End Function
    Public Function isFirmEditorVersion(ID As Integer) As Boolean
        Return True
    End Function
    Public Function ConvertVerTxtToInt64(s As String) As Long
        Return 0
    End Function
    Public Sub RenewModelFromModelStr(ID As Integer, model As String)
    End Sub
End Class

Public Class ConformVersionDlg
    Inherits System.Windows.Forms.Form
    Public ToolTip1 As New ToolTip
    Public Sub Language()
    End Sub
End Class
