Imports System.Diagnostics

''' <summary>
''' 装置の代役：stubs/start-standin.sh で socat の pty 対と代役（既定 ユニット 1=MC1A3, 3=SEED2）を起動し、
''' プログラム側の pty を Port に返す。テストプロセスは LD_PRELOAD に stubs/ptyshim.c の .so を付けて動かすこと。
''' Unit("off 3") でユニット 3 の電源を切る（"on 3" で戻す）。
''' </summary>
Public Class DeviceFixture
    Implements IDisposable
    Public Port As String
    Public ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "qn-dev-" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        Me.New("1=MC1A3", "3=SEED2")
    End Sub

    Public Sub New(ParamArray units() As String)
        Dim repo As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(Path.Combine(repo, "stubs", "start-standin.sh")) : repo = Path.GetDirectoryName(repo) : Loop
        Dim p As Process = Process.Start(New ProcessStartInfo("bash", """" & Path.Combine(repo, "stubs", "start-standin.sh") & """ " & Dir & " " & String.Join(" ", units)) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim l As String = p.StandardOutput.ReadLine()
        Do Until l Is Nothing
            If l.StartsWith("ComPort=") Then Port = l.Substring(8)
            l = p.StandardOutput.ReadLine()
        Loop
    End Sub

    Public Sub Unit(cmd As String)
        Dim b() As Byte = Text.Encoding.ASCII.GetBytes(cmd & vbLf)
        Using f As New FileStream(Path.Combine(Dir, "ctl"), FileMode.Open, FileAccess.Write)
            f.Write(b, 0, b.Length)
        End Using
        Threading.Thread.Sleep(100)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As String In {"standin.pid", "socat.pid"}
            Try : Process.GetProcessById(CInt(File.ReadAllText(Path.Combine(Dir, f)).Trim())).Kill() : Catch : End Try
        Next
    End Sub
End Class
