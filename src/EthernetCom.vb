' Talks to a device over IPv4 TCP on port 502, the well-known Modbus port, through a shared
' NetworkConfig that holds the local and remote addresses, the expected reply length and the
' reply-format flags. ReadLocalHost fills that config from the active Ethernet adapter, and
' CheckNetworkConfig stops a send when no adapter was found. The two TCPCommunicate overloads bind
' to the local address, connect with a one-second polled wait, send one request and poll for a
' reply. The byte overload returns the reply payload as bytes, while the string overload sends
' text and returns the reply as hex, retrying when nothing arrives. When binding fails because the
' stored local address is gone, NetworkInterfaceChange refreshes it from the same adapter.
Imports System.Threading, System.IO, System.Net.NetworkInformation, System.Net.Sockets, System.Net

Public Class EthernetCom

    ''' <summary>
    ''' A running clock in seconds for the wait loops. Unlike the seconds-since-midnight Timer, it
    ''' does not go back to 0 at midnight.
    ''' </summary>
    Public Shared Function Seconds() As Double
        ' GetTimestamp ticks divided by ticks per second; only the difference between two readings
        ' matters, e.g. Seconds() + 1 marks a deadline one second ahead.
        Return Stopwatch.GetTimestamp / Stopwatch.Frequency
    End Function

    ''' <summary>
    ''' Scans every adapter, and for each Ethernet adapter whose status is Up it copies each IPv4
    ''' address into the config, so the last match found wins, along with that adapter's Id and
    ''' Name. The same object is changed and returned; with no match Enabled stays False and the
    ''' other fields keep their earlier values.
    ''' </summary>
    Public Function ReadLocalHost(ByVal networkconfig As NetworkConfig) As NetworkConfig
        Try
            Dim mycounter As Integer = 0
            Dim localhostname As String = Dns.GetHostName()
            Dim localhost As IPHostEntry
            Dim localaddy As IPAddress()
            Dim ipHostInfo As IPHostEntry

            localhost = Dns.GetHostEntry(localhostname)
            localaddy = localhost.AddressList

            ipHostInfo = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName())

            ' Cleared before the scan, so Enabled ends True only if this call finds a suitable
            ' address.
            networkconfig.Enabled = False
            Dim nics As NetworkInterface() = NetworkInterface.GetAllNetworkInterfaces()
            For mycounter = 0 To nics.Length - 1
                If nics(mycounter).NetworkInterfaceType.ToString = "Ethernet" Then
                    If nics(mycounter).OperationalStatus.ToString = "Up" Then
                        For Each ip_ In nics(mycounter).GetIPProperties.UnicastAddresses

                            'Only IPV4 is supported at the moment, so we need to filter for those
                            If ip_.Address.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork Then ' Ipv4
                                networkconfig.localIP = ip_.Address
                                ' TCPCommunicate uses Port both as the remote port and as the
                                ' local bind port.
                                networkconfig.Port = 502 'Modbus
                                networkconfig.formatstring = True
                                networkconfig.Enabled = True
                                networkconfig.nicID = nics(mycounter).Id
                                networkconfig.Name = nics(mycounter).Name
                            End If
                        Next
                    End If
                End If
            Next

            Return networkconfig
        Catch ex As Exception
            ' On an exception the config comes back as far as the scan got, so Enabled may still
            ' be False.
            Return networkconfig
        End Try

    End Function

    ''' <summary>
    ''' Returns False after telling the user when ReadLocalHost found no adapter; the button the
    ''' user picks does not change the result.
    ''' </summary>
    Public Function CheckNetworkConfig(ByVal NetworkConfig As NetworkConfig) As Boolean
        Try
            If NetworkConfig.Enabled = False Then
                Dim message As String = "No network connection detected" & Environment.NewLine & "View List of Network Adapters?"
                Dim title As String = "Communication Error.."
                MessageBox.Show(message, title, MessageBoxButtons.YesNoCancel)
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
        Return True

    End Function


    ''' <summary>
    ''' Looks up the stored adapter by nicID and adopts its first IPv4 address, telling the user
    ''' if that address differs. If the adapter is gone, nothing changes; exceptions are ignored.
    ''' </summary>
    Public Sub NetworkInterfaceChange(ByVal networkConfig As NetworkConfig)
        Try
            Dim nics As NetworkInterface() = NetworkInterface.GetAllNetworkInterfaces()
            Dim i As Integer

            For i = 0 To nics.Length - 1
                ' Matched by the Id that ReadLocalHost stored, not by name.
                If nics(i).Id = networkConfig.nicID Then
                    For Each ipp In nics(i).GetIPProperties.UnicastAddresses
                        ' Only IPv4 is supported, as in ReadLocalHost.
                        If ipp.Address.AddressFamily <> AddressFamily.InterNetwork Then Continue For
                        If Not networkConfig.localIP.ToString = ipp.Address.ToString Then
                            Dim message As String = "Network configuration change detected" & Environment.NewLine &
                            "Please retry communication"
                            Dim title As String = "Configuration change detected"
                            MessageBox.Show(message, title, MessageBoxButtons.OK)
                        End If
                        ' The adapter's first IPv4 address is taken whether or not it changed.
                        networkConfig.localIP = ipp.Address
                        Exit Sub
                    Next
                End If
            Next

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sends buffer and returns the reply payload: bytesToRead bytes after a 10-byte header, or
    ''' with newprotocol the count given in reply byte 5. On no connection, a short reply,
    ''' formatstring False or a caught error it returns a one-element array holding a zero byte.
    ''' </summary>
    Public Function TCPCommunicate(ByVal buffer() As Byte, ByVal bytesToRead As Byte, ByVal NetworkConfig As NetworkConfig) As Byte()
        Dim emptyreturn As Byte() = New Byte(0) {}

        ' Define var
        Dim client As TcpClient = Nothing
        Dim socket As New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)

        ' Bind runs before the Try, so a bind failure, such as a local address that no longer
        ' exists, goes to the caller instead of returning the one-byte result.
        socket.Bind(New IPEndPoint(NetworkConfig.localIP, NetworkConfig.Port))
        ' The expected reply length includes the 10 header bytes; e.g. bytesToRead 4 makes
        ' readBytes 14.
        NetworkConfig.readBytes = bytesToRead + 10
        Try

            ' Create Client and Connect to server
            client = New TcpClient()
            client.ReceiveBufferSize = NetworkConfig.readBytes

            ' The connection starts asynchronously and is polled; if it is not up within one
            ' second the user is told and the one-byte result comes back.
            client.BeginConnect(NetworkConfig.IP, NetworkConfig.Port, Nothing, Nothing)
            Dim end_ As Double = Seconds() + 1
            Do Until Seconds() > end_ Or client.Connected
            Loop

            ' Get TCP stream for write/read operations
            If client.Connected Then
                Dim stream As NetworkStream = client.GetStream()
                Try
                    ' Write data for transmission
                    stream.Write(buffer, 0, buffer.Length)

                    ' Receive Response
                    end_ = Seconds() + 0.5

                    ' Busy-waits up to half a second for exactly readBytes bytes; a reply of any
                    ' other length ends the wait only at the deadline, and whatever has arrived
                    ' then is read.
                    Do Until Seconds() >= end_ Or NetworkConfig.readBytes = client.Available
                    Loop

                    ' Success Exit with no read bytes
                    If bytesToRead = 0 Then Return emptyreturn

                    ' Read data to buffer
                    If client.Available > 0 Then
                        ' buffer is reused for the reply, sized to the bytes that have arrived.
                        ReDim buffer(client.Available - 1)
                        stream.Read(buffer, 0, buffer.Length)
                        If NetworkConfig.formatstring Then
                            If NetworkConfig.newprotocol = True Then
                                ' Byte 5 gives the payload length and the payload starts at byte
                                ' 6; e.g. a 9-byte reply with byte 5 equal to 3 returns bytes 6 to
                                ' 8. A reply too short for that count gives the one-byte result.
                                If buffer.Length < 6 OrElse buffer.Length < 6 + CInt(buffer(5)) Then Return emptyreturn
                                ReDim emptyreturn(buffer(5) - 1)
                                Array.Copy(buffer, 6, emptyreturn, 0, buffer(5))
                            Else
                                ' Fixed layout of 10 header bytes then bytesToRead payload bytes;
                                ' with bytesToRead 4, a 14-byte reply yields bytes 10 to 13.
                                If buffer.Length < 10 + bytesToRead Then Return emptyreturn
                                ReDim emptyreturn(bytesToRead - 1)
                                Array.Copy(buffer, 10, emptyreturn, 0, bytesToRead)
                            End If
                        End If
                    End If

                Catch ex As Exception
                    Return emptyreturn
                Finally
                    stream.Dispose()
                    stream.Close()
                End Try
            Else
                MessageBox.Show("No TCP Connection at: " & NetworkConfig.IP.ToString)
            End If
            ' Also reached when nothing arrived, or when formatstring is False, in which case the
            ' bytes read are not copied and the single zero byte comes back.
            Return emptyreturn
        Catch ex As Exception
            Return emptyreturn
        Finally
            ' Clean up
            client.Close()
            socket.Close()
        End Try

    End Function

    ''' <summary>
    ''' Converts to Hex
    ''' </summary>
    Public Function TCPCommunicate(ByVal NetworkConfig As NetworkConfig) As String
        ' Sends strTxData as one byte per character and returns the reply as uppercase hex, two
        ' digits per byte, without the first 10 bytes when formatstring is True. It makes up to
        ' three attempts, each with a new TcpClient, but retries only when a connection was made
        ' and no reply arrived; a failed connection returns an empty string at once.
        Dim attempts As Integer
        Dim x As Integer
        Dim value As Integer
        Dim end_ As Double
        Dim returnvalue As String = ""
        Dim bRetry As Boolean = True
        Try '*SocketException
            Try
                If CheckNetworkConfig(NetworkConfig) = False Then
                    Return ""
                End If
                ' Define var
                Dim client As TcpClient = Nothing
                Dim socket As New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
                Dim buffer(NetworkConfig.strTxData.Length - 1) As Byte
                attempts = 0
                ' Bind sits outside the inner Try, whose Catch swallows everything, so a
                ' SocketException from here is the one the handler below can see.
                socket.Bind(New IPEndPoint(NetworkConfig.localIP, NetworkConfig.Port))
                Try

                    ' attempts 0, 1 and 2 allow three passes; bRetry is cleared only once reply
                    ' bytes have been read.
                    While bRetry And attempts <= 2
                        client = New TcpClient()
                        client.ReceiveBufferSize = NetworkConfig.readBytes
                        client.BeginConnect(NetworkConfig.IP, NetworkConfig.Port, Nothing, Nothing)
                        end_ = Seconds() + 1
                        Do Until Seconds() > end_ Or client.Connected
                        Loop

                        ' Get TCP stream for write/read operations
                        If Not client.Connected Then
                            returnvalue = "No TCP Connection at " & NetworkConfig.IP.ToString & Environment.NewLine
                            returnvalue &= "Please check all connections and IP configurations and retry"
                            MessageBox.Show(returnvalue, "Communication Error..", MessageBoxButtons.OK)
                            Return ""
                        End If
                        Dim stream As NetworkStream = client.GetStream()

                        Try
                            ' Anywhere between sending or expecting data connection is mostly lost
                            If stream.CanRead And stream.CanWrite Then

                                For x = 0 To NetworkConfig.strTxData.Length - 1
                                    ' Each character becomes one byte taken from its Asc code.
                                    value = Asc(NetworkConfig.strTxData.Substring(x, 1))
                                    buffer(x) = CByte(value)
                                Next
                                stream.Write(buffer, 0, buffer.Length)
                                ' Set the timeout for the maximum wait
                                end_ = Seconds() + 0.45


                                ' Waits up to 0.45 s for exactly readBytes bytes, as the byte
                                ' overload does.
                                Do Until Seconds() >= end_ Or NetworkConfig.readBytes = client.Available
                                Loop

                                ' readBytes 0 means no reply is expected: after a further 0.25 s
                                ' pause a single space is returned, which differs from the empty
                                ' string used for failures.
                                If NetworkConfig.readBytes = 0 Then
                                    end_ = Seconds() + 0.25
                                    Do Until Seconds() >= end_
                                        ' Wait for process to finish before returning something.
                                    Loop
                                    Return " "
                                End If
                                If client.Available > 0 Then

                                    Dim ReceivedBuffer(client.Available - 1) As Byte
                                    attempts = 0 ' If we get here we connected and can exit the loop.
                                    bRetry = False
                                    stream.Read(ReceivedBuffer, 0, ReceivedBuffer.Length)
                                    returnvalue = ""
                                    For x = 0 To ReceivedBuffer.Length - 1
                                        ' Hex gives no leading zero, so PadLeft keeps two digits
                                        ' per byte; e.g. byte 10 becomes 0A.
                                        returnvalue &= Hex(ReceivedBuffer(x)).PadLeft(2, "0"c)
                                    Next
                                    If NetworkConfig.formatstring Then
                                        ' 20 hex characters are the 10 header bytes; a 12-byte
                                        ' reply gives 24 characters and keeps the last 4, and a
                                        ' reply under 10 bytes is returned whole.
                                        If Not returnvalue.Length < 20 Then
                                            returnvalue = returnvalue.Substring(20, returnvalue.Length - 20)
                                        End If
                                    End If
                                End If
                            End If
                        Catch ex As Exception
                        Finally
                            stream.Dispose()
                            stream.Close()
                        End Try ' End of stream
                        ' When no data arrived, the stream is disposed and the loop tries again
                        ' with a new client.
                        attempts += 1
                        If Not bRetry Then Return returnvalue
                    End While

                Catch ex As Exception
                Finally
                    ' Clean up
                    client.Close()
                    socket.Close()
                End Try

            Catch ex As SocketException
                ' Winsock error 10049 means the requested address is not available, as when
                ' binding to a local IP that is no longer assigned; the stored address is
                ' refreshed from the adapter and the call returns an empty string.
                If ex.ErrorCode = 10049 Then NetworkInterfaceChange(NetworkConfig)
            Catch ex As Exception
                Return ""
            End Try
        Finally
            ' Runs on every exit, so a caller setting formatstring False affects only this one
            ' call.
            NetworkConfig.formatstring = True
        End Try
        ' Reached after three passes with no reply or after the SocketException handler, and in
        ' both cases returnvalue is empty.
        Return returnvalue
    End Function

End Class
