''' <summary>
''' Stand-in for the genset controller, a device that this machine lacks; not part of the program.
''' It answers Modbus RTU on a serial port: function 3 (read holding registers), 5 (write single
''' coil), 6 (write single register), and the two custom flash functions the program sends, 9
''' (erase/finish, 10-byte reply) and 10 (byte write, 9-byte reply). It answers its own slave
''' address and address 0. Registers from 20000 on are the same store as the byte image that
''' function 10 writes at 0x4E20 (register 20000+k = bytes 0x4E20+2k, high byte first).
''' Usage: Controller.exe PORT DATAFILE [ADDRESS]. DATAFILE holds "address value" per line, # comments.
''' Each request is logged on one line to stdout.
''' </summary>
Module Controller
    Private ReadOnly Regs(65535) As UShort
    Private ReadOnly Coils As New Dictionary(Of Integer, Boolean)
    Private ReadOnly Flash As New Dictionary(Of UInteger, Byte)
    Private SlaveAddr As Byte = 1

    Sub Main(ByVal args() As String)
        If args.Length < 2 Then
            Console.Error.WriteLine("usage: Controller.exe PORT DATAFILE [ADDRESS]")
            Environment.Exit(2)
        End If
        If args.Length > 2 Then SlaveAddr = CByte(args(2))
        Load(args(1))
        Dim port As New IO.Ports.SerialPort(args(0), 9600, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One)
        port.Open()
        Console.WriteLine("controller stand-in on " & args(0) & ", address " & SlaveAddr)
        Dim frame As New List(Of Byte)
        Dim quiet As Integer = 0
        Do
            If port.BytesToRead > 0 Then
                Dim buf(port.BytesToRead - 1) As Byte
                Dim n As Integer = port.Read(buf, 0, buf.Length)
                For i As Integer = 0 To n - 1
                    frame.Add(buf(i))
                Next
                quiet = 0
                Dim need As Integer = FrameLength(frame)
                If need < 0 Then
                    Console.WriteLine("unknown function, dropped " & Hex(frame(1)))
                    frame.Clear()
                ElseIf need > 0 AndAlso frame.Count >= need Then
                    Dim req As Byte() = frame.GetRange(0, need).ToArray()
                    frame.Clear()
                    Dim reply As Byte() = Answer(req)
                    If reply IsNot Nothing Then port.Write(reply, 0, reply.Length)
                End If
            Else
                Threading.Thread.Sleep(2)
                quiet += 1
                ' a gap of more than about 50 ms ends an incomplete frame
                If quiet > 25 Then frame.Clear()
            End If
        Loop
    End Sub

    Private Sub Load(ByVal file As String)
        For Each raw As String In IO.File.ReadAllLines(file)
            Dim line As String = raw.Split("#"c)(0).Trim()
            If line = "" Then Continue For
            Dim parts As String() = line.Split(New Char() {" "c, vbTab}, StringSplitOptions.RemoveEmptyEntries)
            SetReg(ParseNum(parts(0)), ParseNum(parts(1)))
        Next
    End Sub

    Private Function ParseNum(ByVal s As String) As Integer
        If s.StartsWith("0x", StringComparison.OrdinalIgnoreCase) Then Return Convert.ToInt32(s.Substring(2), 16)
        Return CInt(s)
    End Function

    ''' <summary>Bytes a request of this function takes; 0 while unknown yet, -1 for a function it does not serve.</summary>
    Private Function FrameLength(ByVal f As List(Of Byte)) As Integer
        If f.Count < 2 Then Return 0
        Select Case f(1)
            Case 3, 5, 6
                Return 8
            Case 9
                Return 10
            Case 10
                If f.Count < 7 Then Return 0
                Return 9 + f(6)
            Case Else
                Return -1
        End Select
    End Function

    Private Function Answer(ByVal req As Byte()) As Byte()
        Dim n As Integer = req.Length
        If Crc(req, n - 2) <> (req(n - 2) Or (CInt(req(n - 1)) << 8)) Then
            Console.WriteLine("bad CRC, no reply")
            Return Nothing
        End If
        If req(0) <> SlaveAddr AndAlso req(0) <> 0 Then
            Console.WriteLine("address " & req(0) & " is not mine, no reply")
            Return Nothing
        End If
        Dim fn As Byte = req(1)
        Dim addr As Integer = (CInt(req(2)) << 8) Or req(3)
        Dim value As Integer = (CInt(req(4)) << 8) Or req(5)
        Dim reply As New List(Of Byte)
        Select Case fn
            Case 3
                Console.WriteLine("fc3 read " & addr & " count " & value)
                If value < 1 OrElse value > 125 OrElse addr + value > 65536 Then
                    Console.WriteLine("  count out of range, no reply")
                    Return Nothing
                End If
                reply.AddRange({req(0), fn, CByte(value * 2)})
                For i As Integer = 0 To value - 1
                    Dim v As UShort = GetReg(addr + i)
                    reply.Add(CByte(v >> 8))
                    reply.Add(CByte(v And &HFF))
                Next
            Case 5
                Coils(addr) = (value = &HFF00)
                Console.WriteLine("fc5 coil " & addr & " = " & Hex(value).PadLeft(4, "0"c))
                reply.AddRange(req.Take(6))
            Case 6
                SetReg(addr, value)
                Console.WriteLine("fc6 write " & addr & " = " & value)
                reply.AddRange(req.Take(6))
            Case 9
                Dim a As UInteger = FlashAddr(req)
                value = (CInt(req(6)) << 8) Or req(7)
                Console.WriteLine("fc9 flash 0x" & Hex(a) & " op " & value)
                ' op 1 (after 0) erases the 2048-byte sector; 2 ends a write
                If value = 1 Then
                    For b As UInteger = a To a + 2047UI
                        Flash.Remove(b)
                    Next
                End If
                reply.AddRange(req.Take(8))
            Case 10
                Dim a As UInteger = FlashAddr(req)
                Dim count As Integer = req(6)
                For i As Integer = 0 To count - 1
                    Flash(a + CUInt(i)) = req(7 + i)
                Next
                Console.WriteLine("fc10 bytes 0x" & Hex(a) & " count " & count & ":" & String.Concat(req.Skip(7).Take(count).Select(Function(b) " " & Hex(b).PadLeft(2, "0"c))))
                reply.AddRange(req.Take(7))
        End Select
        Dim c As Integer = Crc(reply.ToArray(), reply.Count)
        reply.Add(CByte(c And &HFF))
        reply.Add(CByte(c >> 8))
        Return reply.ToArray()
    End Function

    Private Function FlashAddr(ByVal req As Byte()) As UInteger
        Return (CUInt(req(2)) << 24) Or (CUInt(req(3)) << 16) Or (CUInt(req(4)) << 8) Or req(5)
    End Function

    Private Function GetByte(ByVal a As UInteger) As Byte
        Dim b As Byte
        If Flash.TryGetValue(a, b) Then Return b
        Return 0
    End Function

    Private Function GetReg(ByVal a As Integer) As UShort
        If a < 20000 Then Return Regs(a)
        Dim b As UInteger = CUInt(2 * a - 20000)
        Return (CUShort(GetByte(b)) << 8) Or GetByte(b + 1UI)
    End Function

    Private Sub SetReg(ByVal a As Integer, ByVal v As Integer)
        If a < 20000 Then
            Regs(a) = CUShort(v And &HFFFF)
        Else
            Dim b As UInteger = CUInt(2 * a - 20000)
            Flash(b) = CByte((v >> 8) And &HFF)
            Flash(b + 1UI) = CByte(v And &HFF)
        End If
    End Sub

    ''' <summary>CRC-16/Modbus of the first n bytes</summary>
    Private Function Crc(ByVal data As Byte(), ByVal n As Integer) As Integer
        Dim c As Integer = &HFFFF
        For i As Integer = 0 To n - 1
            c = c Xor data(i)
            For k As Integer = 0 To 7
                If (c And 1) = 1 Then c = (c >> 1) Xor &HA001 Else c >>= 1
            Next
        Next
        Return c
    End Function
End Module
