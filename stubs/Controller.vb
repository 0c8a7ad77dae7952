' Controller stand-in: a plain replacement for the switch-machine controller, which is a device and
' is not rebuilt. It lets FendaNix run and be tested, and does for real what the program asks:
'   UDP 30718  search (00 00 00 F6) is answered with version and name; a settings write
'              (00 00 00 FD) keeps the IP, netmask, gateway and name it carries.
'   TCP 502    the read and write frames that TCPRead_V1 and TCPWrite_V1 build, answered with a
'              10-byte header and the payload asked for.
'   UDP 69     TFTP: a write stores the file in the folder named on the command line, a read
'              serves a file from there.
' It keeps its own event log of 16-byte records, time-stamped in BCD from its clock.
' Usage: mono Controller.exe <folder>
Module Controller
    ' Memory spaces, by the function byte of a read frame: 3 program data, 2 File A, 4 File B,
    ' 1 factory data.
    ReadOnly ProgramData(255) As Byte
    ReadOnly EventLog(128 * 1024 - 1) As Byte
    ' Boot version 1.3, hardware version 2.0.
    ReadOnly FactoryData() As Byte = {1, 3, 2, 0}
    ReadOnly Version() As Byte = {2, 1}
    ReadOnly Lock As New Object
    Dim ClockOffset As TimeSpan
    Dim Folder As String

    ' Program data: log pointer, network settings (IP, netmask, gateway, name, MAC), parameters,
    ' then the live input, output, status and fault words.
    Const LogPointer = 0, Network = 4, LiveWords = &H54
    ' Write frames: function 16 writes program data, function 5 is a command chosen by address.
    Const WriteData = 16, Command = 5, RemoteCommand = &H35, SetDateTime = &H44, Bootloader = &HABAB
    ' Bit n shows on the program's picture box n of its column; the bits follow the labels there.
    Const InputTD1 = 5, InputProxReverse = 9, InputProxNormal = 10
    Const OutputPositionReverse = 8, OutputPositionNormal = 9, OutputSwitchDisabled = 15
    Const StatusSwitchDisabled = 0, StatusPositionReverse = 14, StatusPositionNormal = 15

    Sub Main(args() As String)
        Folder = If(args.Length > 0, args(0), ".")
        For i = 0 To EventLog.Length - 1
            EventLog(i) = &HFF
        Next
        Store(Network, {198, 18, 0, 2, 255, 255, 255, 0, 198, 18, 0, 1})
        Store(Network + 12, Text.Encoding.ASCII.GetBytes("SWITCH MACHINE 1"))
        Store(Network + 28, {0, &H50, &HC2, &H12, &H34, &H56})
        Throw_(False)
        AddRecord(&H1, {Version(1), Version(0), Not Word(0)(0), Not Word(0)(1), Not Word(1)(0), Not Word(1)(1)})
        Call New Thread(AddressOf ServeSearch) With {.IsBackground = True}.Start()
        Call New Thread(AddressOf ServeTftp) With {.IsBackground = True}.Start()
        Console.WriteLine("controller up")
        ServeTcp()
    End Sub

    Sub Store(offset As Integer, data() As Byte)
        SyncLock Lock
            Array.Copy(data, 0, ProgramData, offset, data.Length)
        End SyncLock
    End Sub

    ' Live word n: 0 inputs, 1 outputs, 2 status, 3 faults, as two bytes low first.
    Function Word(n As Integer) As Byte()
        Return New Byte() {ProgramData(LiveWords + 2 * n), ProgramData(LiveWords + 2 * n + 1)}
    End Function

    Sub SetBit(n As Integer, bit As Integer, value As Boolean)
        Dim w As Integer = BitConverter.ToUInt16(Word(n), 0) And Not (1 << bit)
        If value Then w = w Or (1 << bit)
        Store(LiveWords + 2 * n, BitConverter.GetBytes(CUShort(w)))
    End Sub

    Sub Throw_(reverse As Boolean)
        SetBit(0, InputProxReverse, reverse) : SetBit(0, InputProxNormal, Not reverse)
        SetBit(1, OutputPositionReverse, reverse) : SetBit(1, OutputPositionNormal, Not reverse)
        SetBit(2, StatusPositionReverse, reverse) : SetBit(2, StatusPositionNormal, Not reverse)
    End Sub

    Function Bcd(value As Integer) As Byte
        Return CByte((value \ 10) * 16 + value Mod 10)
    End Function

    Function FromBcd(value As Byte) As Integer
        Return (value >> 4) * 10 + (value And &HF)
    End Function

    ' A record: type, time stamp (hundredths, seconds, minutes, hours, day, month in BCD), then
    ' nine payload bytes. The pointer at program data 0 is where the next record goes.
    Sub AddRecord(type As Byte, payload() As Byte)
        SyncLock Lock
            Dim ptr = BitConverter.ToInt32(ProgramData, LogPointer)
            Dim now = DateTime.Now + ClockOffset
            Dim rec() As Byte = {type, Bcd(now.Millisecond \ 10), Bcd(now.Second), Bcd(now.Minute), Bcd(now.Hour), Bcd(now.Day), Bcd(now.Month), 0, 0, 0, 0, 0, 0, 0, 0, 0}
            Array.Copy(payload, 0, rec, 7, payload.Length)
            Array.Copy(rec, 0, EventLog, ptr, 16)
            Array.Copy(BitConverter.GetBytes((ptr + 16) Mod EventLog.Length), 0, ProgramData, LogPointer, 4)
        End SyncLock
        Console.WriteLine("log {0:X2} {1}", type, BitConverter.ToString(payload))
    End Sub

    Sub ServeSearch()
        Dim udp As New UdpClient(30718) With {.EnableBroadcast = True}
        Do
            Dim from As New IPEndPoint(IPAddress.Any, 0)
            Dim packet = udp.Receive(from)
            If packet.Length < 4 OrElse packet(0) <> 0 OrElse packet(1) <> 0 OrElse packet(2) <> 0 Then Continue Do
            If packet(3) = &HF6 Then
                ' 0-3 reply code, 4-7 IP, 8-9 version, 10-25 name, 26-29 netmask.
                Dim reply(29) As Byte
                reply(3) = &HF7
                SyncLock Lock
                    Array.Copy(ProgramData, Network, reply, 4, 4)
                    Array.Copy(Version, 0, reply, 8, 2)
                    Array.Copy(ProgramData, Network + 12, reply, 10, 16)
                    Array.Copy(ProgramData, Network + 4, reply, 26, 4)
                End SyncLock
                udp.Send(reply, reply.Length, from)
            ElseIf packet(3) = &HFD AndAlso packet.Length >= 32 Then
                Dim settings(27) As Byte
                Array.Copy(packet, 4, settings, 0, 28)
                Store(Network, settings)
                Console.WriteLine("network settings {0}", BitConverter.ToString(settings))
            End If
        Loop
    End Sub

    Sub ServeTcp()
        Dim listener As New TcpListener(IPAddress.Any, 502)
        listener.Start()
        Do
            Dim client = listener.AcceptTcpClient()
            ThreadPool.QueueUserWorkItem(Sub() Serve(client))
        Loop
    End Sub

    Function ReadExactly(stream As Stream, count As Integer) As Byte()
        Dim buffer(count - 1) As Byte
        Dim got = 0
        While got < count
            Dim n = stream.Read(buffer, got, count - got)
            If n = 0 Then Return Nothing
            got += n
        End While
        Return buffer
    End Function

    ' Frame: transaction (2), protocol (2), length (2), then unit, function, address high and low,
    ' 0, count, and for a write the count data bytes. Length 6 is a read.
    Sub Serve(client As TcpClient)
        Try
            Using client
                Dim stream = client.GetStream()
                Dim head = ReadExactly(stream, 6)
                If head Is Nothing Then Return
                Dim body = ReadExactly(stream, head(5))
                If body Is Nothing OrElse body.Length < 6 Then Return
                Dim func = body(1), address = body(2) * 256 + body(3), count = body(5)
                Dim payload As Byte()
                If head(5) = 6 Then
                    payload = Read(func, address, count)
                Else
                    Dim data(body.Length - 7) As Byte
                    Array.Copy(body, 6, data, 0, data.Length)
                    payload = {Write(func, address, data)}
                End If
                Dim reply(9 + payload.Length) As Byte
                Array.Copy(head, reply, 5)
                reply(5) = CByte(4 + payload.Length)
                reply(6) = body(0) : reply(7) = func : reply(9) = CByte(payload.Length)
                Array.Copy(payload, 0, reply, 10, payload.Length)
                stream.Write(reply, 0, reply.Length)
                ' The program closes its end once it has the reply.
                ReadExactly(stream, 1)
            End Using
        Catch ex As Exception
            Console.WriteLine("tcp: " & ex.Message)
        End Try
    End Sub

    Function Read(func As Byte, address As Integer, count As Integer) As Byte()
        Dim source As Byte() = Nothing
        Select Case func
            Case 3 : source = ProgramData
            Case 2 : source = EventLog
            Case 4 : source = EventLog : address += &H10000
            Case 1 : source = FactoryData
        End Select
        If source Is Nothing Then Return New Byte() {}
        Dim result(count - 1) As Byte
        SyncLock Lock
            If address < source.Length Then Array.Copy(source, address, result, 0, Math.Min(count, source.Length - address))
        End SyncLock
        Return result
    End Function

    ' Returns 1 when the write is taken, 0 when it is refused.
    Function Write(func As Byte, address As Integer, data() As Byte) As Byte
        If func = WriteData AndAlso address + data.Length <= ProgramData.Length Then
            Store(address, data)
            AddRecord(&H51, {CByte(address >> 8), CByte(address And &HFF), CByte(data.Length)})
            Return 1
        End If
        If func <> Command Then Return 0
        Select Case address
            Case Bootloader
                Console.WriteLine("bootloader: waiting for firmware")
                Return 1
            Case RemoteCommand
                ' 16 throw normal, 17 throw reverse, &H2n / &H3n throw disable n on / off.
                Dim code = data(0)
                If (code = 16 Or code = 17) AndAlso (Word(2)(0) And (1 << StatusSwitchDisabled)) = 0 Then Throw_(code = 17)
                If code >> 4 = 2 Or code >> 4 = 3 Then
                    For td = 0 To 2
                        If (code And (1 << td)) <> 0 Then SetBit(0, InputTD1 - td, code >> 4 = 2)
                    Next
                    Dim disabled = (Word(0)(0) And &H38) <> 0
                    SetBit(1, OutputSwitchDisabled, disabled) : SetBit(2, StatusSwitchDisabled, disabled)
                End If
                AddRecord(&H59, {0, code})
                Return 1
            Case SetDateTime
                ' hundredths, seconds, minutes, hours, day, month in BCD, as the records hold them.
                Dim now = DateTime.Now
                Dim clock As New DateTime(now.Year, FromBcd(data(5)), FromBcd(data(4)), FromBcd(data(3)), FromBcd(data(2)), FromBcd(data(1)), FromBcd(data(0)) * 10)
                ClockOffset = clock - now
                AddRecord(&H44, {})
                Return 1
        End Select
        Return 0
    End Function

    Sub ServeTftp()
        Dim udp As New UdpClient(69)
        Do
            Dim from As New IPEndPoint(IPAddress.Any, 0)
            Dim request = udp.Receive(from)
            Dim name = Text.Encoding.ASCII.GetString(request, 2, request.Length - 2).Split(Chr(0))(0)
            Dim path = IO.Path.Combine(Folder, IO.Path.GetFileName(name))
            Dim op = request(1)
            ThreadPool.QueueUserWorkItem(Sub() Transfer(op, path, from))
        Loop
    End Sub

    ' Each transfer answers from a port of its own, as TFTP does.
    Sub Transfer(op As Byte, path As String, peer As IPEndPoint)
        Try
            Using udp As New UdpClient(New IPEndPoint(IPAddress.Any, 0))
                udp.Client.ReceiveTimeout = 5000
                udp.Connect(peer)
                Dim from As New IPEndPoint(IPAddress.Any, 0)
                If op = 2 Then
                    Dim received As New MemoryStream()
                    Dim block = 0
                    Do
                        udp.Send({0, 4, CByte(block >> 8), CByte(block And &HFF)}, 4)
                        Dim data = udp.Receive(from)
                        If data(1) <> 3 Then Exit Do
                        If data(2) * 256 + data(3) = ((block + 1) And &HFFFF) Then
                            block += 1
                            received.Write(data, 4, data.Length - 4)
                            If data.Length < 516 Then
                                udp.Send({0, 4, CByte(block >> 8), CByte(block And &HFF)}, 4)
                                File.WriteAllBytes(path, received.ToArray())
                                Console.WriteLine("tftp: stored {0} ({1} bytes)", path, received.Length)
                                Exit Do
                            End If
                        End If
                    Loop
                ElseIf op = 1 Then
                    If Not File.Exists(path) Then
                        Dim err = Text.Encoding.ASCII.GetBytes(Chr(0) & Chr(5) & Chr(0) & Chr(1) & "File not found" & Chr(0))
                        udp.Send(err, err.Length)
                        Return
                    End If
                    Dim content = File.ReadAllBytes(path)
                    For block = 1 To content.Length \ 512 + 1
                        Dim size = Math.Min(512, content.Length - (block - 1) * 512)
                        Dim packet(3 + size) As Byte
                        packet(1) = 3 : packet(2) = CByte((block >> 8) And &HFF) : packet(3) = CByte(block And &HFF)
                        Array.Copy(content, (block - 1) * 512, packet, 4, size)
                        udp.Send(packet, packet.Length)
                        ' Only the ACK of this block moves on; any other is ignored.
                        Dim ack As Byte()
                        Do
                            ack = udp.Receive(from)
                        Loop Until ack(1) = 4 AndAlso ack(2) * 256 + ack(3) = (block And &HFFFF)
                    Next
                    Console.WriteLine("tftp: served {0}", path)
                End If
            End Using
        Catch ex As Exception
            Console.WriteLine("tftp: " & ex.Message)
        End Try
    End Sub
End Module
