''' <summary>
''' Stand-in for one generator-protection module on the RS-485 line (Modbus RTU): not the real
''' module, only what the program reads and writes. It opens its end of a pseudo-terminal pair
''' (stubs/module.sh makes the pair with socat) and answers function 3 (read registers) and 6
''' (write one register) at its own address, register 1201.
''' Registers: 0-8 status words, 9-91 the live values in JianKongData order, 1000-1009, 1100-1102
''' and 1200-1204 the configuration, 9000-9028 the calibration factors (1000 = 1.000).
''' Inputs, as name=value on the command line or on standard input: uab ubc uca (V), ia ib ic
''' (0.1 A), pf (0.01), freq (0.1 Hz), anga angb angc (°), pot1..pot4, battery, sw, hw, year,
''' month, day, badcrc (1 spoils every answer's CRC), and rNNNN for register NNNN. Each request
''' is written to standard output.
''' </summary>
Module Program
    Private Regs As New Dictionary(Of Integer, Integer)
    Private Inputs As New Dictionary(Of String, Double)
    Private Lock As New Object

    Sub Main(ByVal args() As String)
        For Each r In {0, 1000, 1100, 1200, 9000}
            For i = 0 To If(r = 0, 8, If(r = 1000, 9, If(r = 1100, 2, If(r = 1200, 4, 28))))
                Regs(r + i) = If(r = 9000, 1000, 0)
            Next
        Next
        Dim defaults() As Integer = {0, 380, 500, 0, 100, 100, 1, 1, 10, 0}
        For i = 0 To 9 : Regs(1000 + i) = defaults(i) : Next
        Regs(1100) = 500 : Regs(1101) = 500 : Regs(1102) = 500 : Regs(1200) = 301 : Regs(1201) = 1
        For Each kv In {"uab=400", "ubc=400", "uca=400", "ia=500", "ib=500", "ic=500", "pf=80", "freq=500", "anga=0", "angb=120", "angc=240",
                        "pot1=50", "pot2=10", "pot3=80", "pot4=5", "battery=240", "sw=19", "hw=10", "year=24", "month=6", "day=1", "badcrc=0"}
            SetValue(kv)
        Next
        For Each a In args.Skip(1)
            SetValue(a)
        Next
        ' One unbuffered stream each way: a shared buffer would send what was read back out.
        Dim line As New IO.FileStream(args(0), IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite, 1)
        Dim answerLine As New IO.FileStream(args(0), IO.FileMode.Open, IO.FileAccess.Write, IO.FileShare.ReadWrite, 1)
        Dim t As New Threading.Thread(Sub()
                                          Dim s As String = Console.ReadLine()
                                          While s IsNot Nothing
                                              SetValue(s)
                                              s = Console.ReadLine()
                                          End While
                                      End Sub)
        t.IsBackground = True
        t.Start()
        Console.WriteLine("ready")
        Dim buf As New List(Of Byte)
        Dim chunk(255) As Byte
        Do
            Dim n = line.Read(chunk, 0, chunk.Length)
            If n <= 0 Then Exit Do
            buf.AddRange(chunk.Take(n))
            While buf.Count >= 8
                Dim frame = buf.Take(8).ToArray()
                If Crc(frame, 6) <> frame(6) + frame(7) * 256 Then
                    buf.RemoveAt(0)
                    Continue While
                End If
                buf.RemoveRange(0, 8)
                Dim answer As Byte()
                SyncLock Lock
                    answer = Handle(frame)
                End SyncLock
                If answer IsNot Nothing Then
                    answerLine.Write(answer, 0, answer.Length)
                    answerLine.Flush()
                End If
            End While
        Loop
    End Sub

    Sub SetValue(ByVal kv As String)
        Dim p = kv.Trim().Split("="c)
        If p.Length <> 2 Then Exit Sub
        SyncLock Lock
            If p(0).StartsWith("r") AndAlso IsNumeric(p(0).Substring(1)) Then
                Regs(CInt(p(0).Substring(1))) = CInt(p(1)) And &HFFFF
            Else
                Inputs(p(0)) = Val(p(1))
            End If
        End SyncLock
    End Sub

    ''' <summary>The answer to one request, or Nothing where none is sent (another address, or broadcast).</summary>
    Function Handle(ByVal f() As Byte) As Byte()
        Dim addr = f(0), fn = f(1)
        Dim start = f(2) * 256 + f(3), value = f(4) * 256 + f(5)
        If addr <> 0 AndAlso addr <> Regs(1201) Then Return Nothing
        Console.WriteLine(If(fn = 3, "read " & start & " " & value, If(fn = 6, "write " & start & "=" & value, "function " & fn)) & If(addr = 0, " broadcast", ""))
        Dim reply As New List(Of Byte) From {addr, fn}
        If fn = 3 Then
            If value < 1 OrElse Not Enumerable.Range(start, value).All(AddressOf Known) Then Return Refuse(addr, fn, 2)
            reply.Add(CByte(value * 2))
            For r = start To start + value - 1
                Dim v = Read(r)
                reply.Add(CByte(v >> 8 And &HFF))
                reply.Add(CByte(v And &HFF))
            Next
        ElseIf fn = 6 Then
            If Not Regs.ContainsKey(start) OrElse start < 1000 Then Return Refuse(addr, fn, 2)
            Regs(start) = value
            reply.AddRange(f.Skip(2).Take(4))
        Else
            Return Refuse(addr, fn, 1)
        End If
        If addr = 0 Then Return Nothing
        Return Finish(reply)
    End Function

    Function Refuse(ByVal addr As Byte, ByVal fn As Byte, ByVal code As Byte) As Byte()
        If addr = 0 Then Return Nothing
        Return Finish(New List(Of Byte) From {addr, CByte(fn Or &H80), code})
    End Function

    Function Finish(ByVal reply As List(Of Byte)) As Byte()
        Dim c = Crc(reply.ToArray(), reply.Count) Xor If(Inputs("badcrc") <> 0, &HFFFF, 0)
        reply.Add(CByte(c And &HFF))
        reply.Add(CByte(c >> 8))
        Return reply.ToArray()
    End Function

    Function Known(ByVal r As Integer) As Boolean
        Return (r >= 9 And r <= 91) Or Regs.ContainsKey(r)
    End Function

    ''' <summary>A register: stored, or a live value computed from the inputs and the factors.</summary>
    Function Read(ByVal r As Integer) As Integer
        If r < 9 Or r > 91 Then Return Regs(r)
        Dim i = r - 9
        Dim at400 = Inputs("freq") = 4000
        Dim line() As Double = {Inputs("uab"), Inputs("ubc"), Inputs("uca")}
        Dim cur() As Double = {Inputs("ia"), Inputs("ib"), Inputs("ic")}
        Dim pfBase = If(Regs(1000) = 1, If(at400, 26, 19), If(at400, 22, 16))
        Dim u(2), a(2), pf(2), s(2), p(2), q(2) As Double
        For k = 0 To 2
            u(k) = line(k) * Factor(If(at400, 3, 0) + k)
            a(k) = cur(k) * Factor(12 + k)
            pf(k) = Math.Min(100, Inputs("pf") * Factor(pfBase + k))
            s(k) = u(k) / Math.Sqrt(3) * a(k) / 1000
            p(k) = s(k) * pf(k) / 100
            q(k) = s(k) * Math.Sqrt(1 - (pf(k) / 100) ^ 2)
        Next
        Select Case i
            Case 0 To 2 : Return CInt(u(i))
            Case 6 To 8 : Return CInt(Inputs({"anga", "angb", "angc"}(i - 6)))
            Case 9 : Return CInt(Inputs("freq"))
            Case 13 To 15 : Return CInt(a(i - 13))
            Case 26 To 49
                Dim kind = {p, q, s}((i - 26) \ 8)
                Dim k = ((i - 26) Mod 8) \ 2
                Dim v = CLng(If(k = 3, kind.Sum(), kind(k)))
                Return CInt(If((i - 26) Mod 2 = 0, v And &HFFFF, v >> 16 And &HFFFF))
            Case 50 To 52 : Return CInt(pf(i - 50))
            Case 53 : Return CInt(pf.Average())
            Case 64 : Return Regs(1200)
            Case 65 : Return CInt(Inputs("sw"))
            Case 66 : Return CInt(Inputs("hw"))
            Case 67 : Return CInt(Inputs("year"))
            Case 68 : Return CInt(Inputs("month"))
            Case 69 : Return CInt(Inputs("day"))
            Case 72 : Return CInt(Inputs("battery") * Factor(25))
            Case 76 To 78 : Return CInt(Inputs("pot" & (i - 75)))
            Case 80 : Return CInt(Inputs("pot4"))
        End Select
        Return 0
    End Function

    Function Factor(ByVal index As Integer) As Double
        Return Regs(9000 + index) / 1000
    End Function

    ''' <summary>Modbus CRC-16 (polynomial A001, start FFFF) of the first n bytes.</summary>
    Function Crc(ByVal data() As Byte, ByVal n As Integer) As Integer
        Dim c = &HFFFF
        For i = 0 To n - 1
            c = c Xor data(i)
            For b = 1 To 8
                c = If((c And 1) <> 0, (c >> 1) Xor &HA001, c >> 1)
            Next
        Next
        Return c
    End Function
End Module
