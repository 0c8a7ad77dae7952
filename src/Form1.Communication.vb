' Talks to a switch controller over TCP and hosts the form's startup, network-status, progress and
' event-log logic. TCPRead, TCPWrite and their _V1 variants each create a new EthernetCom and
' build a Modbus TCP style header: transaction 1, protocol 0, a length byte, unit &HFF, a function
' code, a big-endian 16-bit address and a count. They pass that frame, an expected reply size and
' the shared NetworkConfig to TCPCommunicate. Form1_Load sets NetworkConfig defaults and
' subscribes to network changes, which refresh the local IP label through ReadNetworkConfig.
' ReadLog reads a log pointer with TCPRead, then walks the log backwards in chunks while
' blnReadLog stays True.
Imports System.ComponentModel
Imports System.Net
Imports System.Net.NetworkInformation
Imports System.Net.Sockets


Partial Public Class Form1

    Inherits System.Windows.Forms.Form
    Public g_AppFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Prirerel Design\Switch Machine"
    ''' <summary>
    ''' Shared by every TCP method. Replaced wholesale whenever ReadLocalHost is called.
    ''' </summary>
    Public NetworkConfig As New NetworkConfig

    ''' <summary>
    ''' Each TCP method and ReadLog overwrite this with a new instance, so it holds whichever one
    ''' was created last.
    ''' </summary>
    Private WithEvents _EthernetCom As EthernetCom
    Public blnReadLog As Boolean = False
    Public blnRemoteFunctions As Boolean = False
    Public bRemoteFunctionBusy As Boolean = False

    ''' <summary>
    ''' A VB upper bound of 128 gives 129 elements.
    ''' </summary>
    Public bytes_perAddress(128) As Byte
    ''' <summary>
    ''' Sixteen flags, where bit n drives chkbits(n+1) in FillCheckboxes.
    ''' </summary>
    Public g_bitfield As UShort = 0
    Public g_TabAdded As Boolean = False
    Public g_IPbitfield As Byte = 0
    ''' <summary>
    ''' Must be True, along with NetworkConfig.Enabled, for CheckNetworkConnect to succeed.
    ''' </summary>
    Public g_NetworkEnabled As Boolean = False
    Public g_IsNewProtocol As Boolean = False

    Public Const EVENT_LOOPBACKERROR As Integer = &H40 'Error Code for Loop Back Error
    Public Const EVENT_RTCERROR As Integer = &H43 'Error Code for RTC Error
    Public Const EVENT_DATETIMECHANGE As Integer = &H44 'Error Code for Date/Time Change

    Public fillIP As String = ""
    Public fillNetBios As String = ""
    Public fillGateway As String = ""
    Public fillNetmask As String = ""
    Public fillDescription As String = ""

    Public Shared Event UpdateProgress As UpdateProgressEventHandler

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' current is an increment, not a position: three calls with 10 report 10, 20 and 30. Any
    ''' exception is swallowed, so a reporting failure never reaches the caller.
    ''' </summary>
    Public Sub AdvanceProgress(ByVal current As Integer)
        Try
            ' Called on the firmware worker's thread, so the total reaches the bar through
            ' BackgroundWorker1_ProgressChanged.
            progressComplete += current
            BackgroundWorker1.ReportProgress(progressComplete)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Resets the bar and the running total together, so a following run of AdvanceProgress calls
    ''' counts from zero against max.
    ''' </summary>
    Public Sub ProgressBarInit(ByVal max As Integer)
        tssProgressBar.Minimum = 0
        tssProgressBar.Value = 0
        progressComplete = 0
        tssProgressBar.Maximum = max
        progressMax = max
    End Sub

    ''' <summary>
    ''' Builds the text from the VB Err object, which reflects the exception caught by the calling
    ''' Catch block. Error numbers 8006 and 8010 get an extra hint to change the com port.
    ''' </summary>
    Public Sub MainError()

        Dim msg As String = "Error completeing opperation" & Environment.NewLine & Environment.NewLine
        msg += "Error details:" & Environment.NewLine
        msg += "Error #" + Str(Err.Number) & Chr(13)
        msg += Err.Description
        If ((Err.Number = 8006) Or (Err.Number = 8010)) Then
            msg = Chr(13) & msg + ". Change comport and retry."
        End If

        MessageBox.Show(msg, "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)

    End Sub

    ''' <summary>
    ''' The adapter check is tested before the remote IP selection, so only the first failing
    ''' check's message is shown. On failure the local host settings are re-read and the label
    ''' updated. Any exception yields False without a message.
    ''' </summary>
    Public Function CheckNetworkConnect() As Boolean
        Dim errMsg As String = ""
        Dim bRet As Boolean = True

        Try

            If (Not NetworkConfig.Enabled) Then
                errMsg = "Network interface not connected"
                bRet = False
            ElseIf (g_NetworkEnabled = False) Then
                errMsg = "No Remote IP Selected"
                bRet = False
            End If

            If (Not bRet) Then
                MessageBox.Show(errMsg, "No Connection", MessageBoxButtons.OK)
                NetworkConfig = _EthernetCom.ReadLocalHost(NetworkConfig)
                statusLocalIP.Text = "Local IP: " & NetworkConfig.localIP.ToString
            End If

        Catch ex As Exception
            Return False
        End Try

        Return bRet

    End Function

    ''' <summary>
    ''' Uses its own EthernetCom rather than the shared field. The returned config replaces
    ''' NetworkConfig, including the defaults set in Form1_Load.
    ''' </summary>
    Public Sub ReadNetworkConfig()
        Dim Er As New EthernetCom
        NetworkConfig = Er.ReadLocalHost(NetworkConfig)
        statusLocalIP.Text = "Local IP: " & NetworkConfig.localIP.ToString
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The shared instance is set first so f is available even if a later step fails. Any
            ' failure in this block is reported and the remaining steps are skipped.
            f = Me
            'Default configuration read
            NetworkConfig.Port = 502

            NetworkConfig.formatstring = True
            NetworkConfig.localIP = IPAddress.Parse("0.0.0.0")

            g_bitfield = 0
            g_IPbitfield = 0

            ' AdvanceProgress depends on WorkerReportsProgress being True here; otherwise its
            ' ReportProgress call would fail and be silently dropped.
            Me.BackgroundWorker1.WorkerSupportsCancellation = True
            Me.BackgroundWorker1.WorkerReportsProgress = True

            Me.BackgroundWorkerEventLog.WorkerSupportsCancellation = True
            Me.BackgroundWorkerEventLog.WorkerReportsProgress = True

            NetAvailHandler = New NetworkAvailabilityChangedEventHandler(AddressOf NetworkChange_NetworkAvailabilityChanged)
            AddHandler NetworkChange.NetworkAvailabilityChanged, NetAvailHandler

            ReadNetworkConfig()

            ' The title shows major.minor only, so assembly version 2.5 displays as "V2.5".
            Me.Text = "19138 Switch Controller V" & Me.GetType().Assembly.GetName().Version.Major & "." & Me.GetType().Assembly.GetName().Version.Minor

        Catch ex As Exception
            MainError()
        End Try


    End Sub


    Public Sub NetworkChange_NetworkAvailabilityChanged(sender As Object, e As NetworkAvailabilityEventArgs)
        ' Raised on a background thread, so the status label is set on the window's own thread.
        BeginInvoke(New MethodInvoker(AddressOf ReadNetworkConfig))
    End Sub


    ''' <summary>
    ''' MemorySpace selects the function code: 0 gives 3, 1 gives 2, 2 gives 4 and 3 gives 1. Any
    ''' other value leaves byte 7 at 0. The reply from TCPCommunicate is returned unchanged, with
    ''' bytes as the expected size. On an exception, a message box is shown, blnException is set and
    ''' Nothing is returned.
    ''' </summary>
    Public Function TCPRead_V1(ByVal address As UShort, ByVal bytes As Byte, MemorySpace As Byte, ByRef blnException As Boolean) As Byte()
        Dim result As Byte()
        Dim wrBuf(11) As Byte
        Dim addrBuf() As Byte

        addrBuf = System.BitConverter.GetBytes(address)
        _EthernetCom = New EthernetCom

        Try

            blnException = False

            ' prepare command
            wrBuf(0) = 0 'transaction identifier
            wrBuf(1) = 1
            wrBuf(2) = 0 'protocol identifier
            wrBuf(3) = 0
            wrBuf(4) = 0
            wrBuf(5) = 6 'length
            wrBuf(6) = &HFF 'Unit Identifier
            If MemorySpace = 0 Then
                wrBuf(7) = 3 '1=FileA, 2 = FileB, 3=ProgramData, 4=FactoryData, 5-PortData
            ElseIf MemorySpace = 1 Then  'File A
                wrBuf(7) = 2
            ElseIf MemorySpace = 2 Then  'File B
                wrBuf(7) = 4
            ElseIf MemorySpace = 3 Then  'Factory Data
                wrBuf(7) = 1
            End If
            ' GetBytes puts the low byte first on little-endian hosts, so the high byte goes out
            ' first: address &H1234 becomes &H12 then &H34.
            wrBuf(8) = addrBuf(1)
            wrBuf(9) = addrBuf(0)

            wrBuf(10) = 0 'always zero
            wrBuf(11) = bytes

            result = _EthernetCom.TCPCommunicate(wrBuf, bytes, NetworkConfig)

            Return result

        Catch ex As Exception
            MessageBox.Show(ex.Message, "error")
            blnException = True
            Return Nothing

        End Try
    End Function


    ''' <summary>
    ''' The payload is appended after a 12-byte header, and the length byte counts 6 plus the
    ''' payload. With bytes = 4 the frame grows to 16 bytes and buffer(0..3) fills positions 12–15.
    ''' Success needs a one-byte reply equal to 1. The header is built outside the Try, so anything
    ''' thrown there reaches the caller instead of becoming False.
    ''' </summary>
    Public Function TCPWrite_V1(ByVal buffer() As Byte, ByVal address As UShort, ByVal bytes As Byte, ByVal FunctionCode As Byte) As Boolean
        Dim wrBuf(11) As Byte
        Dim addrBuf() As Byte
        Dim idxBytes As UShort
        Dim length As UShort
        Dim bufIdx As Byte
        Dim result() As Byte

        addrBuf = System.BitConverter.GetBytes(address)
        _EthernetCom = New EthernetCom

        ' prepare command
        wrBuf(0) = 0 'transaction identifier
        wrBuf(1) = 1
        wrBuf(2) = 0 'protocol identifier
        wrBuf(3) = 0
        wrBuf(4) = 0
        wrBuf(5) = 6 + bytes 'length
        wrBuf(6) = &HFF 'Unit Identifier


        wrBuf(7) = FunctionCode

        wrBuf(8) = addrBuf(1)
        wrBuf(9) = addrBuf(0)

        wrBuf(10) = 0 'always zero
        wrBuf(11) = bytes

        Try


            length = 11 + bytes
            ReDim Preserve wrBuf(length)
            bufIdx = 0

            For idxBytes = 12 To length

                wrBuf(idxBytes) = buffer(bufIdx)
                bufIdx += 1

            Next

            result = _EthernetCom.TCPCommunicate(wrBuf, 1, NetworkConfig)

            If result.Length = 1 And result(0) = 1 Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception

            Return False

        End Try

    End Function

    ''' <summary>
    ''' Here bytes is a count of 16-bit registers, and byte 12 holds the payload size in bytes. With
    ''' bytes = 3 the length field is 13, byte 12 is 6, and buffer(0..5) lands at positions 13–18 of
    ''' a 19-byte frame. A payload shorter than bytes*2 throws inside the Try and returns False.
    ''' </summary>
    Public Function TCPWrite(ByVal buffer() As Byte, ByVal address As UShort, ByVal bytes As Byte, ByVal FunctionCode As Byte) As Boolean
        Dim wrBuf(12) As Byte
        Dim addrBuf() As Byte
        Dim idxBytes As UShort
        Dim length As UShort
        Dim bufIdx As Byte
        Dim result() As Byte

        addrBuf = System.BitConverter.GetBytes(address)
        _EthernetCom = New EthernetCom

        ' prepare command
        wrBuf(0) = 0 'transaction identifier
        wrBuf(1) = 1
        wrBuf(2) = 0 'protocol identifier
        wrBuf(3) = 0
        wrBuf(4) = 0
        wrBuf(5) = 7 + bytes * 2 'length
        wrBuf(6) = &HFF 'Unit Identifier

        wrBuf(7) = FunctionCode


        wrBuf(8) = addrBuf(1)
        wrBuf(9) = addrBuf(0)

        wrBuf(10) = 0 'always zero
        wrBuf(11) = bytes


        wrBuf(12) = bytes * 2

        Try


            length = 12 + bytes * 2
            ReDim Preserve wrBuf(length)
            bufIdx = 0

            For idxBytes = 13 To length


                wrBuf(idxBytes) = buffer(bufIdx)
                bufIdx += 1

            Next

            ' Success requires a 6-byte reply. For function 16 its last byte must echo the
            ' register count. Functions 6 and &H44 accept any 6-byte reply, and other function
            ' codes fall through to the default False.
            result = _EthernetCom.TCPCommunicate(wrBuf, 5, NetworkConfig)
            If result.Length = 6 Then
                If FunctionCode = 16 Then
                    If result(5) = bytes Then
                        Return True
                    Else
                        Return False
                    End If
                ElseIf FunctionCode = 6 Then
                    Return True
                ElseIf FunctionCode = &H44 Then
                    Return True
                End If
            Else
                Return False
            End If


        Catch ex As Exception

            Return False

        End Try


    End Function
    ''' <summary>
    ''' bytes is a register count, so the reply is expected to carry bytes*2 data bytes behind a
    ''' 3-byte prefix whose third byte is the data length. With bytes = 4 an 11-byte reply is
    ''' required, and result(3..10) is copied into an 8-byte array. A reply of any other length
    ''' returns Nothing without setting blnException.
    ''' </summary>
    Public Function TCPRead(ByVal address As UShort, ByVal bytes As Byte, ByVal FunctionCode As Byte, ByRef blnException As Boolean) As Byte()
        Dim result As Byte()
        Dim wrBuf(11) As Byte
        Dim addrBuf() As Byte
        Dim retBuf() As Byte

        addrBuf = System.BitConverter.GetBytes(address)
        _EthernetCom = New EthernetCom

        Try

            blnException = False

            ' prepare command
            wrBuf(0) = 0 'transaction identifier
            wrBuf(1) = 1
            wrBuf(2) = 0 'protocol identifier
            wrBuf(3) = 0
            wrBuf(4) = 0
            wrBuf(5) = 6 'length
            wrBuf(6) = &HFF 'Unit Identifier
            wrBuf(7) = FunctionCode

            wrBuf(8) = addrBuf(1)
            wrBuf(9) = addrBuf(0)

            wrBuf(10) = 0 'always zero
            wrBuf(11) = bytes

            result = _EthernetCom.TCPCommunicate(wrBuf, bytes * 2, NetworkConfig)

            If result.Length = (bytes * 2) + 3 Then
                ReDim retBuf(result(2) - 1)
                Array.Copy(result, 3, retBuf, 0, retBuf.Length)
            End If

            Return retBuf

        Catch ex As Exception
            MessageBox.Show(ex.Message, "error")
            blnException = True
            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Each of the 16 bits sets one checkbox, with bit idx mapping to chkbits(idx+1). g_bitfield =
    ''' &amp;H0005 checks chkbits1 and chkbits3 and clears the rest.
    ''' </summary>
    Public Sub FillCheckboxes()

        Dim blnChecked As Boolean = False

        For idx As Integer = 0 To 15
            blnChecked = False

            If (g_bitfield And (1 << idx)) <> 0 Then
                blnChecked = True
            End If
            Select Case (idx)
                Case 0
                    chkbits1.Checked = blnChecked

                Case 1
                    chkbits2.Checked = blnChecked

                Case 2
                    chkbits3.Checked = blnChecked

                Case 3
                    chkbits4.Checked = blnChecked

                Case 4
                    chkbits5.Checked = blnChecked

                Case 5
                    chkbits6.Checked = blnChecked

                Case 6
                    chkbits7.Checked = blnChecked

                Case 7
                    chkbits8.Checked = blnChecked

                Case 8
                    chkbits9.Checked = blnChecked

                Case 9
                    chkbits10.Checked = blnChecked

                Case 10
                    chkbits11.Checked = blnChecked

                Case 11
                    chkbits12.Checked = blnChecked

                Case 12
                    chkbits13.Checked = blnChecked

                Case 13
                    chkbits14.Checked = blnChecked

                Case 14
                    chkbits15.Checked = blnChecked

                Case 15
                    chkbits16.Checked = blnChecked

            End Select

        Next


    End Sub




    Public Sub Main()

        Try
            'simple way to detect working subnet
            Dim SMIP As String = System.Configuration.ConfigurationManager.AppSettings("ConnectProbeIP")

            ' A missing or malformed ConnectProbeIP setting throws here and is caught by the outer
            ' Catch.
            Dim ipAddr As IPAddress = IPAddress.Parse(SMIP)

            ' One probe to the ConnectProbeIP setting's host on port 502 with a 1-second timeout;
            ' results go only to the console.
            Dim myEndPoint As New IPEndPoint(ipAddr, 502)

            ' Connection timeout in milliseconds
            Dim timeOut As Integer = 1000

            Try
                ' Create a connections manager and attempt to obtain a connection.
                Dim mgr As New cliConnector

                Console.WriteLine("Attempting to connect to " &
                  myEndPoint.Address.ToString() & ":" & myEndPoint.Port.ToString())
                ' Connect failures, including the timeout, go to the inner Catch, so they print
                ' "Connection Failed" rather than the resolve message.
                Dim cnx As TcpClient = mgr.Connect(myEndPoint, timeOut)
                Console.WriteLine("Connection Succeeded")
                cnx.Close()

            Catch ex As Exception
                Console.WriteLine("Connection Failed - " & ex.Message)
            End Try

        Catch ex As Exception
            Console.WriteLine("Unable to resolve IP address from host name")
        End Try
    End Sub
    ''' <summary>
    ''' Runs until blnReadLog is cleared or a read fails, and shows "Stop Read" on the button
    ''' meanwhile. The Finally block restores the caption on every exit, including the early
    ''' Returns.
    ''' </summary>
    Public Sub ReadLog()
        Dim dataRaw() As Byte
        Dim data() As Byte
        Dim eventAddr As Integer = 0
        Dim byteVal() As Byte

        Dim blnException As Boolean = False

        Dim eventLogFunctionCode As Byte

        _EthernetCom = New EthernetCom

        tsbReadLog.Text = "Stop Read"

        Try

            ' Reads 4 registers (8 bytes) at address 0 with function 3. Its first four bytes, read
            ' as a little-endian Int32, give the address where the backward walk starts.
            dataRaw = TCPRead(0, 4, &H3, blnException)

            If blnException Then
                Return
            End If

            eventAddr = BitConverter.ToInt32(dataRaw, 0)
            lstEventLog.Items.Clear()
            While (blnReadLog = True)


                ' Each chunk is 64 bytes.
                Dim NumBytes As Byte = &H40

                ' An address of 0 wraps to 128 KiB (131072), so the walk continues from the top.
                ' When fewer than 64 bytes remain, the chunk is cut to a multiple of 16: 48 gives
                ' 48, after which eventAddr reaches 0 and the next pass wraps.
                If (eventAddr = 0) Then
                    eventAddr = 128 * 1024
                ElseIf (eventAddr - &H40) < 0 Then
                    NumBytes = eventAddr / 16
                    NumBytes = NumBytes * 16
                End If
                eventAddr -= NumBytes

                byteVal = BitConverter.GetBytes(eventAddr)


                ' Only the low 16 bits are sent as the address, so the function code selects the
                ' bank. 131008 (&H1FFC0) has byte 2 = 1, so it uses &H43 with address &HFFC0.
                If byteVal(2) <> 0 Then
                    eventLogFunctionCode = &H43
                Else
                    eventLogFunctionCode = &H42
                End If

                ' TCPRead counts 16-bit words, so a chunk of NumBytes bytes is half as many words.
                data = TCPRead(eventAddr And &HFFFF, CByte(NumBytes / 2), eventLogFunctionCode, blnException)

                If blnException Then
                    Return
                End If


                ' Only chunks of exactly the requested size reach FillEventLog. A short reply
                ' leaves data as Nothing, so data.Length throws and the Catch clears blnReadLog,
                ' which ends the loop.
                If data.Length = NumBytes Then

                    FillEventLog(data)

                End If


            End While

        Catch ex As Exception
            blnReadLog = False
            Return

        Finally
            tsbReadLog.Text = "Read Log"

        End Try

    End Sub
    ''' <summary>
    ''' Matches single values 1, 4, 8 and 16 only, so a byte with several bits set returns the
    ''' unrecognized text. The padding spaces let callers concatenate the result directly.
    ''' </summary>
    Public Function decodeFault(ByVal number As Byte) As String
        Dim desc As String = " Fault Not Recognized "

        Select Case (number)
            Case 1
                desc = " Loopback "

            Case 4
                desc = " Throw Timeout "

            Case 8
                desc = " Prox "

            Case 16
                desc = " Out Of Correspondence "

        End Select

        decodeFault = desc

    End Function
    ''' <summary>
    ''' Values 0–15 each have a label; anything else returns the padded "not valid" text.
    ''' </summary>
    Public Function decodeInput(ByVal number As Byte) As String
        Dim desc As String = " Input Not Valad "

        Select Case (number)
            Case 0
                desc = " Pushbutton Normal "

            Case 1
                desc = " Pushbutton Reverse "

            Case 2
                desc = " Pushbutton Toggle "

            Case 3
                desc = " AUX Normal "

            Case 4
                desc = " AUX Reverse "

            Case 5
                desc = " Feedback Normal "

            Case 6
                desc = " Feedback Reverse "

            Case 7
                desc = " AUX Feedback Normal "

            Case 8
                desc = " AUX Feedback Reverse "

            Case 9
                desc = " Pressure Switch "

            Case 10
                desc = " Throw Disable #1 "

            Case 11
                desc = " Throw Disable #2 "

            Case 12
                desc = " Throw Disable #3 "

            Case 13
                desc = " Manual Override "

            Case 14
                desc = " AUX Pressure Switch "

            Case 15
                desc = " Maintenance Lockout "

        End Select

        decodeInput = desc

    End Function
    ''' <summary>
    ''' The Single is compared to whole numbers, so fractional or unlisted values return an empty
    ''' string.
    ''' </summary>
    Public Function DefineCommand(ByVal data As Single) As String
        Dim str As String = ""

        Select Case data

            Case 16
                str = "Throw Normal"

            Case 17
                str = "Throw Reverse"

            Case 21
                str = "Maintenenace Lockout Enable"

            Case 22
                str = "Maintenance Lockout Disable"

            Case 33
                str = "Throw Disable #1 On"

            Case 34
                str = "Throw Disable #2 On"

            Case 36
                str = "Throw Disable #3 On"

            Case 49
                str = "Throw Disable #1 Off"

            Case 50
                str = "Throw Disable #2 Off"

            Case 52
                str = "Throw Disable #3 Off"

        End Select

        DefineCommand = str

    End Function

End Class
