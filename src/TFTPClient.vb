' Implements a TFTP client over UDP: Get downloads a remote file to disk and Put uploads a local
' file, both in lockstep with one block of up to 512 bytes in flight at a time. The Create methods
' build the request, data and ACK packets with two-byte big-endian block numbers, and a transfer
' ends on the first packet shorter than the full 516 bytes. After the first reply, each transfer
' switches to the port the server answered from. Server error packets become TFTPException, and
' receive timeouts reach the caller as socket exceptions.
Imports System.Net.Sockets, System.Net

Public Class TFTPClient
    Public Enum Opcodes
        Unknown = 0
        Read = 1    'Read request (RRQ)
        Write = 2   'Write request (WRQ)
        Data = 3    'Data packet
        Ack = 4     'Acknowledgment
        [Error] = 5 'Error
    End Enum

    ''' <summary>
    ''' The member name, lowercased, is sent as the mode string, so renaming a member changes the
    ''' value on the wire; members after Unknown number 1 to 3.
    ''' </summary>
    Public Enum Modes
        Unknown = 0
        NetAscii    'Text file
        Octet       'Binary file
        Mail        'Receiving user instead of file
    End Enum

    ''' <summary>
    ''' Exception thrown for any TFTP-specific errors
    ''' </summary>
    Public Class TFTPException
        Inherits Exception

        Public ErrorMessage As String = ""
        Public ErrorCode As Integer = -1

        Public Sub New(ByVal errCode As Integer, ByVal errMsg As String)
            ErrorCode = errCode
            ErrorMessage = errMsg
        End Sub

        ''' <summary>
        ''' The base Exception message is never set here, so this override is where the code and
        ''' text are shown.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return String.Format("TFTPException: ErrorCode: {0} Message: {1}", ErrorCode, ErrorMessage)
        End Function
    End Class

    Private tftpPort As Integer
    Private tftpServer As String = ""

    Public Sub New(ByVal serverName As String)
        ' 69 is the standard TFTP port.
        Me.New(serverName, 69)
    End Sub

    Public Sub New(ByVal serverName As String, ByVal serverPort As Integer)
        Me.Server = serverName
        Me.Port = serverPort
    End Sub

    Public Property Port() As Integer
        Get
            Return tftpPort
        End Get
        Private Set(ByVal value As Integer)
            tftpPort = value
        End Set
    End Property

    Public Property Server() As String
        Get
            Return tftpServer
        End Get
        Private Set(ByVal value As String)
            tftpServer = value
        End Set
    End Property

    ''' <summary>
    ''' Downloads in netascii mode unless a mode is given.
    ''' </summary>
    Public Sub [Get](ByVal remoteFile As String, ByVal localFile As String)
        [Get](remoteFile, localFile, Modes.NetAscii)
    End Sub

    Public Sub [Get](ByVal remoteFile As String, ByVal localFile As String, ByVal tftpMode As Modes)
        Dim bytesReceived As Integer = 0
        Dim nextBlockNr As Integer = 1
        Dim tftpReq As Byte() = CreateRequestPacket(Opcodes.Read, remoteFile, tftpMode)
        ' 516 bytes holds the largest packet: 4 header bytes plus 512 data bytes.
        Dim tftpAck As Byte() = New Byte(515) {}

        ' FileMode.Create truncates any existing local file.
        Dim tftpFileStream As New System.IO.BinaryWriter(New System.IO.FileStream(localFile, System.IO.FileMode.Create,
                                                                                  System.IO.FileAccess.Write, System.IO.FileShare.Read))

        Dim ipHostInfo As IPHostEntry = Dns.GetHostEntry(tftpServer)
        ' Only the first resolved address is used; it may be IPv6, and that sets the socket family
        ' below.
        Dim ipTftpEndPoint As New IPEndPoint(ipHostInfo.AddressList(0), tftpPort)
        Dim ipRemoteEndPoint As EndPoint = ipTftpEndPoint
        Dim tftpSocket As New Socket(ipTftpEndPoint.Address.AddressFamily, SocketType.Dgram, ProtocolType.Udp)

        tftpSocket.SendTo(tftpReq, tftpReq.Length, SocketFlags.None, ipTftpEndPoint)

        ' A reply later than one second makes ReceiveFrom throw a SocketException.
        tftpSocket.ReceiveTimeout = 1000
        bytesReceived = tftpSocket.ReceiveFrom(tftpAck, ipRemoteEndPoint)
        ' The server answers from a new port and ACKs must go there, so the endpoint takes that
        ' port.
        ipTftpEndPoint.Port = DirectCast(ipRemoteEndPoint, IPEndPoint).Port

        Do
            ' Bytes 2 and 3 hold the error code high byte first, and the message runs from byte 4
            ' with NULs trimmed.
            If tftpAck(1) = Opcodes.[Error] Then
                tftpFileStream.Close()
                tftpSocket.Close()
                Throw New TFTPException(((CInt(tftpAck(2)) << 8) And &HFF00) Or tftpAck(3), Text.Encoding.ASCII.GetString(tftpAck, 4, bytesReceived - 4).Trim(Chr(0)))
            End If
            ' Only the expected block is written and acknowledged; a repeated earlier block is
            ' skipped without an ACK.
            If (((CInt(tftpAck(2)) << 8) And &HFF00) Or tftpAck(3)) = nextBlockNr Then
                tftpFileStream.Write(tftpAck, 4, bytesReceived - 4)
                ' The ACK carries the number of the block received, then the next one is awaited.
                tftpReq = CreateAckPacket(nextBlockNr)
                nextBlockNr += 1
                tftpSocket.SendTo(tftpReq, tftpReq.Length, SocketFlags.None, ipTftpEndPoint)
            End If
            ' A packet under 516 bytes is the last block, e.g. 4 header bytes plus 200 data bytes.
            If bytesReceived < 516 Then
                Exit Do
            End If
            bytesReceived = tftpSocket.ReceiveFrom(tftpAck, ipRemoteEndPoint)
        Loop
        tftpSocket.Close()
        tftpFileStream.Close()

    End Sub

    Public Sub Put(ByVal remoteFile As String, ByVal localFile As String)
        ' Uploads in octet mode unless a mode is given.
        Put(remoteFile, localFile, Modes.Octet)
    End Sub

    ''' <summary>
    ''' Passes the byte count of the block just sent; any exception from the form is swallowed, so
    ''' progress display cannot stop a transfer.
    ''' </summary>
    Public Sub UpdateProgress(ByVal current As Integer)
        Try
            Form1.f.AdvanceProgress(current)
        Catch ex As Exception
        End Try
    End Sub

    Public Sub Put(ByVal remoteFile As String, ByVal localFile As String, ByVal tftpMode As Modes)
        ' The server address comes from Form1.f.NetworkConfig.IP, not from Server; only the port
        ' comes from this object.
        Dim serverAddress As IPAddress = Form1.f.NetworkConfig.IP
        Dim bytesReceived As Integer = 0
        Dim lastBlockNr As Integer = 0
        Dim tftpReq As Byte() = CreateRequestPacket(Opcodes.Write, remoteFile, tftpMode)
        Dim tftpAck As Byte() = New Byte(515) {}
        Dim convert_bytes As Byte() = New Byte(1) {}
        Dim tftpFileStream As New System.IO.FileStream(localFile, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.ReadWrite)
        ' Latin-1 maps each byte to the character of the same value, and no byte order mark is
        ' taken from the file's first bytes.
        Dim sr As New System.IO.StreamReader(tftpFileStream, Text.Encoding.GetEncoding(28591), False)
        Dim ipTftpEndPoint As New IPEndPoint(serverAddress, tftpPort)
        Dim ipRemoteEndPoint As EndPoint = ipTftpEndPoint
        Dim tftpSocket As New Socket(ipTftpEndPoint.Address.AddressFamily, SocketType.Dgram, ProtocolType.Udp)

        ' The whole file is read to text up front, and each character later becomes its byte again.
        Dim compactstring As String = sr.ReadToEnd   'This is a very large line - do this first
        Dim stringlength As Integer = compactstring.Length
        Dim stringstart As Integer = 0
        Dim DataBuffer As Byte()

        Dim current As Integer
        Dim chararray As Char() = New Char(0) {}
        tftpSocket.SendTo(tftpReq, tftpReq.Length, SocketFlags.None, ipTftpEndPoint)

        tftpSocket.ReceiveTimeout = 4000
        ' The reply to the write request should be the ACK of block 0, which matches lastBlockNr
        ' 0.
        bytesReceived = tftpSocket.ReceiveFrom(tftpAck, ipRemoteEndPoint)
        ipTftpEndPoint.Port = DirectCast(ipRemoteEndPoint, IPEndPoint).Port
        ' The file is already held in compactstring, so its handle can close before the transfer.
        tftpFileStream.Close()


        'For lower speed application this needs some more calculation
        Try
            ' Any exception in this loop, including the TFTPException below and receive timeouts,
            ' goes on to the caller. Finally still closes the socket and the file.
            Do


                If tftpAck(1) = Opcodes.[Error] Then
                    tftpFileStream.Close()
                    tftpSocket.Close()
                    Throw New TFTPException(((CInt(tftpAck(2)) << 8) And &HFF00) Or tftpAck(3), Text.Encoding.ASCII.GetString(tftpAck, 4, bytesReceived - 4).Trim(Chr(0)))
                End If

                ' No slot when nothing is left: a file of whole blocks ends with an empty block.
                DataBuffer = New Byte(Math.Min(stringlength, 1) - 1) {}
                current = 0

                ' Moves up to 512 characters into DataBuffer, growing it by one slot per
                ' character, while stringstart and stringlength track what is left.
                While stringlength > 0
                    chararray = compactstring.Substring(stringstart, 1).ToCharArray()
                    ' Read as Latin-1, every character is below 256 and gives back the file's byte.
                    DataBuffer(current) = Convert.ToByte(chararray(0))
                    stringstart += 1
                    stringlength -= 1
                    current += 1
                    ' Stops at 512 bytes, which makes a full block, or at the end of the file.
                    If stringlength = 0 Or current >= 512 Then Exit While
                    ReDim Preserve DataBuffer(DataBuffer.Length)
                End While


                If tftpAck(1) = Opcodes.Ack Then
                    ' On a little-endian machine element 1 is the high byte, compared with ACK
                    ' byte 2, and element 0 the low byte, compared with byte 3.
                    convert_bytes = BitConverter.GetBytes(lastBlockNr)
                    If tftpAck(2) = convert_bytes(1) And tftpAck(3) = convert_bytes(0) Then
                        ' The block number rises only on a matching ACK, so each data block
                        ' follows the ACK of the one before.
                        lastBlockNr += 1
                        tftpReq = CreateDataPacket(lastBlockNr, DataBuffer)
                        tftpSocket.SendTo(tftpReq, tftpReq.Length, SocketFlags.None, ipTftpEndPoint)
                        UpdateProgress(current)
                    Else
                        ' Not the ACK of the last block sent: the characters taken go back, to be
                        ' sent when that ACK comes.
                        stringstart -= current
                        stringlength += current
                    End If

                End If

                ' Ends once a packet shorter than 516 bytes has been sent; e.g. a 1000-byte file
                ' goes as packets of 516 and 492 bytes, and the loop leaves after the second.
                If tftpReq.Length < 516 Then
                    Exit Do
                End If
                bytesReceived = tftpSocket.ReceiveFrom(tftpAck, ipRemoteEndPoint)
            Loop
        Finally

            tftpSocket.Close()
            tftpFileStream.Close()
        End Try
    End Sub

    Public Function CreateRequestPacket(ByVal opCode As Opcodes, ByVal remoteFile As String, ByVal tftpMode As Modes) As Byte()
        Dim index As Integer = 0
        Dim tftpModeString As String = tftpMode.ToString().ToLowerInvariant()
        ' Length is 2 opcode bytes, the file name, a NUL, the mode and a NUL: e.g. a.bin in octet
        ' mode gives 2 + 5 + 1 + 5 + 1 = 14. ASCII encoding writes one byte per character.
        Dim packet As Byte() = New Byte(tftpModeString.Length + remoteFile.Length + 3) {}
        packet(0) = 0
        packet(1) = CByte(opCode)
        index = 2
        index += Text.Encoding.ASCII.GetBytes(remoteFile, 0, remoteFile.Length, packet, index)
        packet(index) = 0
        index += 1
        index += Text.Encoding.ASCII.GetBytes(tftpModeString, 0, tftpModeString.Length, packet, index)
        packet(index) = 0
        Return packet
    End Function

    Private Function CreateDataPacket(ByVal blockNr As Integer, ByVal data As Byte()) As Byte()
        ' 4 header bytes then the data; an empty data array gives a 4-byte packet, which ends a
        ' file made of whole blocks.
        Dim packet As Byte() = New Byte(4 + (data.Length - 1)) {}
        packet(0) = 0
        packet(1) = CByte(Opcodes.Data)
        ' Only the low 16 bits are sent, high byte first; e.g. block 300 gives 0x01 then 0x2C.
        packet(2) = CByte(((blockNr >> 8) And &HFF))
        packet(3) = CByte((blockNr And &HFF))
        Array.Copy(data, 0, packet, 4, data.Length)
        Return packet
    End Function

    ''' <summary>
    ''' Uses the same big-endian block number layout as data packets, with no payload.
    ''' </summary>
    Private Function CreateAckPacket(ByVal blockNr As Integer) As Byte()
        Dim packet As Byte() = New Byte(3) {}
        packet(0) = 0
        packet(1) = CByte(Opcodes.Ack)
        packet(2) = CByte((blockNr >> 8) And &HFF)
        packet(3) = CByte(blockNr And &HFF)
        Return packet
    End Function
End Class
