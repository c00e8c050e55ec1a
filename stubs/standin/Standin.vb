' Device stand-in (not part of QuateNex): answers on one end of a socat pty pair as the USB-CAN
' adapter (LAWICEL-style ASCII: S8/O/C/F/V/t, 0x04) and as SEED units 1..14, with the frame layouts the
' program's code uses (where the code leaves a layout open, the stand-in picks one). Settings, locks, scripts, points,
' motion and script runs follow the frames received and the state each unit holds. A plain stand-in for
' what the device measures: current (0x43), temperature/voltage (0x45) and IO (0x47/0x48) are fixed
' readings, and the adapter status (F) reports no fault.
' Usage: mono Standin.exe <pty> <ID>=<MODEL>[:<firm 10 hex>[:<editor 10 hex>]] ...
' Standard input: "off N" = unit N stops answering (power off), "on N" = power on again (settings come
' back from ROM: only those committed with 0F/1F/2F survive, and an ID change committed with 1F takes effect).
Imports System.IO
Imports System.Threading

Module Standin
    Class Unit
        Public ID, PendingID, Model As Integer
        Public Powered As Boolean = True
        Public Blocks(&H2F)(), Rom(&H2F)() As Byte          ' 設定ブロック 01～2F（各 5 バイト）の RAM と ROM
        Public Locked(2) As Boolean, LockCode(2) As Integer ' 0 基本 / 1 モータ / 2 プログラム
        Public Script(8, 255)() As Byte                     ' スクリプト 1～8、行 1～255（6 バイト）
        Public PtSpd(2047), PtPos(2047) As Integer
        Public Reg(15) As Integer
        Public Motor, CtrlSt, ScrSt, ScrNo, ScrLine, ScrPt As Integer
        Public Pos, StartPos, Target, Speed As Integer, MoveStart As DateTime, WaitUntil As DateTime
        Public PendScr, PendCount, PendKind As Integer ' PendKind: &H32 スクリプト / &H3B ポイント
        Function MaxLine() As Integer
            Return If(Model <= 2, 99, 255)
        End Function
    End Class

    ReadOnly ModelNames() As String = {"", "SEED", "SEED2", "MC1A3", "MC3A3", "BL1A3", "BL3A3", "MS1A", "MS3A", "MSFL"}
    Dim Units As New List(Of Unit)
    Dim OutS As FileStream
    Dim Lk As New Object
    Dim IsOpen As Boolean

    Sub Main(args() As String)
        For Each a As String In args.Skip(1)
            Dim p() As String = a.Split("="c, ":"c)
            Dim u As New Unit With {.ID = CInt(p(0)), .Model = Array.IndexOf(ModelNames, p(1))}
            If u.Model < 1 Then Console.Error.WriteLine("unknown model " & p(1)) : Environment.Exit(2)
            For c As Integer = 1 To &H2F : u.Blocks(c) = New Byte(4) {} : Next
            u.Blocks(1) = Text.Encoding.ASCII.GetBytes(p(1).PadRight(5))
            u.Blocks(2) = {0, 0, 0, 0, CByte(u.ID)}
            u.Blocks(3) = HexBytes(If(p.Length > 2, p(2), "0070000000"))
            u.Blocks(4) = HexBytes(If(p.Length > 3, p(3), "0000007060"))
            u.Blocks(5) = {0, 0, 1, 0, 240}
            u.Blocks(6) = {1, 1, 0, 0, 0}
            u.Blocks(7) = {0, 30, 0, 20, 100}
            u.Blocks(8) = {0, 40, 0, 10, 0}
            u.Blocks(9) = {3, 232, 15, 160, 0}
            u.Blocks(&H10)(0) = CByte(u.ID)
            u.Blocks(&H20) = {0, 100, 50, 0, 0}
            u.Blocks(&H21) = {15, 160, 0, 0, 0}
            u.Blocks(&H23) = {0, 10, 0, 0, 0}
            u.Blocks(&H24) = {3, 232, 3, 232, 0}
            u.Blocks(&H25) = {0, 100, 0, 0, 0}
            For s As Integer = 1 To 8 : For l As Integer = 1 To 255 : u.Script(s, l) = {255, 255, 255, 255, 255, 255} : Next : Next
            u.PendingID = u.ID
            u.Rom = u.Blocks.Select(Function(b) b?.ToArray()).ToArray()
            Units.Add(u)
        Next
        Dim InS As New FileStream(args(0), FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
        OutS = New FileStream(args(0), FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
        Dim t As New Thread(AddressOf ConsoleLoop) With {.IsBackground = True}
        t.Start()
        Dim line As New Text.StringBuilder
        Do
            Dim b As Integer = InS.ReadByte()
            If b < 0 Then Thread.Sleep(10) : Continue Do
            If b = 13 Then
                SyncLock Lk
                    Adapter(line.ToString())
                End SyncLock
                line.Clear()
            ElseIf b <> 10 Then
                line.Append(ChrW(b))
            End If
        Loop
    End Sub

    Sub ConsoleLoop()
        Do
            Dim s As String = Console.ReadLine()
            If s Is Nothing Then Return
            Dim p() As String = s.Split(" "c)
            If p.Length < 2 Then Continue Do
            SyncLock Lk
                For Each u As Unit In Units.Where(Function(x) x.ID = CInt(p(1)))
                    u.Powered = (p(0) = "on")
                    If u.Powered Then u.Blocks = u.Rom.Select(Function(b) b?.ToArray()).ToArray() : u.ID = u.Blocks(&H10)(0) : u.PendingID = u.ID ' 電源投入：ROM から
                Next
            End SyncLock
        Loop
    End Sub

    Sub Send(s As String)
        Dim b() As Byte = Text.Encoding.ASCII.GetBytes(s)
        OutS.Write(b, 0, b.Length) : OutS.Flush()
    End Sub

    ''' <summary>アダプタ：１行（CR まで）のコマンドに答える</summary>
    Sub Adapter(c As String)
        Const BEL As String = ChrW(7)
        If c = "" Then Send(BEL) : Return
        Select Case c(0)
            Case "S"c
                Send(If(IsOpen OrElse c.Length <> 2 OrElse c(1) < "0"c OrElse c(1) > "8"c, BEL, vbCr))
            Case "O"c
                Send(If(IsOpen, BEL, vbCr)) : IsOpen = True
            Case "C"c
                Send(vbCr) : IsOpen = False
            Case "F"c
                Send(If(IsOpen, "F00" & vbCr, BEL))
            Case "V"c
                Send("V1013" & vbCr)
            Case ChrW(4)                                      ' 0x04: 送信バッファクリア
                Send(vbCr)
            Case "t"c
                Dim d() As Byte = Nothing
                If Not IsOpen OrElse Not ParseFrame(c, d) Then Send(BEL) : Return
                Send("z" & vbCr)
                Thread.Sleep(1)
                Dim canID As Integer = Convert.ToInt32(c.Substring(1, 3), 16)
                If d.Length = 8 AndAlso (d(0) >> 4) = 15 Then
                    For Each u As Unit In Units.ToArray()
                        If u.Powered AndAlso (canID = 0 Or canID = (&H300 Or u.ID) Or canID = (&H3F0 Or u.ID)) AndAlso ((d(0) And 15) = 0 Or (d(0) And 15) = u.ID) Then
                            Dim resp As List(Of Byte()) = UnitFrame(u, d, (d(0) And 15) = 0)
                            If (d(0) And 15) <> 0 Then
                                For Each r As Byte() In resp
                                    Send("t30F8" & String.Concat(r.Select(Function(x) x.ToString("X2"))) & vbCr)
                                Next
                            End If
                        End If
                    Next
                End If
            ' Any other command, such as 'T' for extended frames or 'r' and 'R' for remote frames,
            ' gets BEL here, whereas a LAWICEL adapter accepts those.
            Case Else
                Send(BEL)
        End Select
    End Sub

    Function ParseFrame(c As String, ByRef d() As Byte) As Boolean
        If c.Length < 5 OrElse c(4) < "0"c OrElse c(4) > "8"c Then Return False
        Dim n As Integer = AscW(c(4)) - 48
        If c.Length <> 5 + 2 * n OrElse Not c.Substring(1).All(Function(x) Uri.IsHexDigit(x)) Then Return False
        d = HexBytes(c.Substring(5))
        Return True
    End Function

    Function HexBytes(h As String) As Byte()
        Return Enumerable.Range(0, h.Length \ 2).Select(Function(i) Convert.ToByte(h.Substring(2 * i, 2), 16)).ToArray()
    End Function

    Function S24(d() As Byte, i As Integer) As Integer
        Dim v As Integer = (CInt(d(i)) << 16) Or (CInt(d(i + 1)) << 8) Or d(i + 2)
        Return If(v >= &H800000, v - &H1000000, v)
    End Function

    Function Frm(u As Unit, b1 As Integer, cmd As Integer, ParamArray p() As Integer) As Byte()
        Dim r(7) As Byte
        r(0) = CByte((u.ID << 4) Or 15) : r(1) = CByte(b1 And 255) : r(2) = CByte(cmd)
        For i As Integer = 0 To Math.Min(p.Length, 5) - 1 : r(3 + i) = CByte(p(i) And 255) : Next
        Return r
    End Function

    ''' <summary>s24 値の応答 "NF 00 CC sel v2 v1 v0 00"</summary>
    Function ValFrm(u As Unit, cmd As Integer, sel As Integer, v As Integer) As Byte()
        Return Frm(u, 0, cmd, sel, v >> 16, v >> 8, v, 0)
    End Function

    ''' <summary>動作を時間で進める（速度 pps で目標へ）、スクリプトを１行ずつ進める</summary>
    Sub Advance(u As Unit)
        If u.Motor = 1 Then
            Dim moved As Double = DateTime.Now.Subtract(u.MoveStart).TotalSeconds * Math.Max(u.Speed, 1)
            If moved >= Math.Abs(u.Target - u.StartPos) Then u.Pos = u.Target : u.Motor = 2 Else u.Pos = u.StartPos + CInt(Math.Sign(u.Target - u.StartPos) * moved)
        End If
        Do While u.ScrSt = 1 And u.Motor <> 1 And DateTime.Now >= u.WaitUntil
            If u.ScrLine < 1 Or u.ScrLine > u.MaxLine() Then u.ScrSt = 0 : u.ScrNo = 0 : Exit Do
            Dim l() As Byte = u.Script(u.ScrNo, u.ScrLine)
            u.ScrLine += 1
            Select Case l(0)
                Case &H63, &H66 : Move(u, (CInt(l(1)) << 8) Or l(2), S24(l, 3), l(0) = &H66)
                Case &H79 : u.WaitUntil = DateTime.Now.AddMilliseconds((CInt(l(1)) << 8) Or l(2))
                Case &H80 : u.Reg(l(1) And 15) = If(l(2) = &HFF, S24(l, 3), u.Reg(l(2) And 15))   ' 代入（代入先, 代入元 / FF = 値）
                Case &H7F, &HFF, 0 : u.ScrSt = 0 : u.ScrNo = 0 : u.ScrLine = 0
            End Select
        Loop
    End Sub

    Sub Move(u As Unit, spd As Integer, v As Integer, absolute As Boolean)
        If u.Motor = 0 Or u.Motor >= 11 Or u.CtrlSt = 3 Then Return
        u.StartPos = u.Pos : u.Target = If(absolute, v, u.Pos + v) : u.Speed = spd : u.MoveStart = DateTime.Now : u.Motor = 1
    End Sub

    ''' <summary>ユニット宛て（または同報）フレームを処理し、PC への応答フレームを返す</summary>
    Function UnitFrame(u As Unit, d() As Byte, bc As Boolean) As List(Of Byte())
        Dim r As New List(Of Byte())
        Dim cmd As Integer = d(2), p3 As Integer = d(3), p4 As Integer = d(4), p5 As Integer = d(5)
        Dim echo As Boolean = True
        Advance(u)
        ' 0x32 / 0x3B の後：b1 ≠ 0 のフレームは行・ポイントのデータ
        If u.PendCount > 0 And d(1) <> 0 Then
            If u.PendKind = &H32 Then
                If d(1) <= u.MaxLine() Then u.Script(u.PendScr, d(1)) = d.Skip(2).ToArray()
            ElseIf d(1) <= 2047 Then
                u.PtSpd(d(1)) = (CInt(d(3)) << 8) Or d(4) : u.PtPos(d(1)) = S24(d, 5)
            End If
            u.PendCount -= 1
            If u.Blocks(&H16)(0) = 1 Then r.Add(Frm(u, d(1), d(2), d(3), d(4), d(5), d(6), d(7)))
            Return r
        End If
        u.PendCount = 0
        Select Case cmd
            Case &HF, &H1F, &H2F                              ' ROM 書き込み：その領域の RAM を ROM へ（ID 変更は 1F で確定）
                For c As Integer = Math.Max(1, cmd - &HF) To cmd - 1 : u.Rom(c) = u.Blocks(c).ToArray() : Next
                If cmd = &H1F Then u.Rom(&H10)(0) = CByte(u.PendingID)
            Case &H3F                                         ' スクリプト・ポイントの ROM 書き込み（RAM のみ保持）
            Case &H1E, &H2E, &H3E                             ' ロック / アンロック
                Dim a As Integer = (cmd >> 4) - 1, code As Integer = (p4 << 8) Or p5
                If p3 = 0 Then u.Locked(a) = True : u.LockCode(a) = code
                If p3 = 1 And code = u.LockCode(a) Then u.Locked(a) = False
                If u.Model = 2 Then r.Add(Frm(u, 0, cmd, If(u.Locked(a), 0, 1))) : echo = False
            Case 1 To &H2A                                    ' 設定ブロック書き込み（ロック中の領域は無視）
                If cmd = &H10 Then u.PendingID = p3
                If Not (cmd >= &H10 And cmd <= &H19 And u.Locked(0)) And Not (cmd >= &H20 And u.Locked(1)) And cmd <> &H10 Then u.Blocks(cmd) = d.Skip(3).ToArray()
            Case &H30                                         ' スクリプト読み出し
                For l As Integer = p4 To Math.Min(p4 + Math.Max(p5, 1) - 1, u.MaxLine())
                    Dim s() As Byte = u.Script(Math.Max(1, Math.Min(8, p3)), l)
                    r.Add(Frm(u, l, s(0), s(1), s(2), s(3), s(4), s(5)))
                Next
                echo = False
            Case &H32
                u.PendKind = cmd : u.PendScr = Math.Max(1, Math.Min(8, p3)) : u.PendCount = p5
            Case &H3A, &H3B                                   ' ポイント（MS は開始・終了が各 2 バイト）
                Dim st As Integer = If(u.Model >= 7, (p3 << 8) Or p4, p3), en As Integer = If(u.Model >= 7, (p5 << 8) Or d(6), p4)
                If cmd = &H3B Then
                    u.PendKind = cmd : u.PendCount = Math.Max(0, en - st + 1)
                Else
                    For p As Integer = st To Math.Min(en, 2047)
                        r.Add(Frm(u, p, &H3A, u.PtSpd(p) >> 8, u.PtSpd(p), u.PtPos(p) >> 16, u.PtPos(p) >> 8, u.PtPos(p)))
                    Next
                    echo = False
                End If
            Case &H40                                         ' 設定読み出し（1E/2E/3E はロック状態）
                For c As Integer = p3 To Math.Min(p4, &H3E)
                    If c = &H1E Or c = &H2E Or c = &H3E Then
                        r.Add(Frm(u, 0, c, If(u.Locked((c >> 4) - 1), 0, 1)))
                    ElseIf c >= 1 And c <= &H2F Then
                        r.Add(Frm(u, 0, c, u.Blocks(c)(0), u.Blocks(c)(1), u.Blocks(c)(2), u.Blocks(c)(3), u.Blocks(c)(4)))
                    End If
                Next
                echo = False
            Case &H41 : r.Add(ValFrm(u, cmd, p4, If(p4 = 1, u.Speed, u.Target))) : echo = False
            Case &H42 : r.Add(ValFrm(u, cmd, p4, If(p4 = 0, u.Pos, If(p4 = 1, If(u.Motor = 1, u.Speed, 0), u.Target - u.Pos)))) : echo = False
            Case &H43 : r.Add(ValFrm(u, cmd, p4, If(u.Motor = 0, 0, If(p4 = 0, 100, 95)))) : echo = False
            Case &H44 : r.Add(ValFrm(u, cmd, p4, {u.Motor, If(u.CtrlSt = 3, 3, u.ScrSt), u.ScrNo, u.ScrLine, u.ScrPt, u.CtrlSt, 0}(Math.Min(p4, 6)))) : echo = False
            Case &H45 : r.Add(ValFrm(u, cmd, p4, If(p4 = 0, 30, 240))) : echo = False
            Case &H47 : r.Add(ValFrm(u, cmd, p4, 0)) : echo = False
            Case &H48 : r.Add(ValFrm(u, cmd, p4, 0)) : echo = False
            Case &H4A : r.Add(ValFrm(u, cmd, p4, If(p4 >= 10 And p4 <= 15, u.Reg(p4), 0))) : echo = False
            Case &H50 : If u.Motor < 11 Then u.Motor = If(p4 = 1, 2, 0)
            Case &H52
                If p4 = 0 Then u.ScrSt = 0 : u.ScrNo = 0 : u.CtrlSt = 0
                If p4 = 1 And u.ScrSt = 1 Then u.ScrSt = 3 : u.CtrlSt = 2
                If p4 = 2 And u.CtrlSt = 2 Then u.ScrSt = 1 : u.CtrlSt = 0
            Case &H53
                If p4 = 1 Then
                    u.CtrlSt = 3 : u.ScrSt = 0 : u.ScrNo = 0
                    If u.Motor = 1 Then u.Target = u.Pos : u.Motor = 2
                Else
                    u.CtrlSt = 0
                End If
            Case &H54 : If u.Motor >= 11 Then u.Motor = 0
                u.CtrlSt = 0
            Case &H5D : If p4 >= 1 And p4 <= 2047 Then Move(u, u.PtSpd(p4), u.PtPos(p4), True) ' ポイントGO（ID, 点番号）
            Case &H5F : If u.CtrlSt <> 3 Then u.ScrSt = 1 : u.ScrNo = Math.Max(1, Math.Min(8, p4)) : u.ScrLine = 1
            Case &H63, &H66 : Move(u, (p3 << 8) Or p4, S24(d, 5), cmd = &H66)
            Case &H6F : u.Pos = 0 : u.Target = 0 : u.StartPos = 0 : If u.CtrlSt = 3 Then u.CtrlSt = 0
        End Select
        Advance(u)
        If echo And u.Blocks(&H16)(0) = 1 Then r.Add(Frm(u, d(1), d(2), d(3), d(4), d(5), d(6), d(7)))
        Return r
    End Function
End Module
