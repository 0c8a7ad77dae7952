' Moves controller parameters between the form's controls, a text file and the device, and scales
' them the same way each time: each stored count is 0.005 on the form, and the two lock and
' restore timers count in steps of four and are shown divided by 60. A UDP broadcast search fills
' lstUDPSearch, and clicking a row picks the controller used by the later TCP reads and writes.
' Network settings are read into the fill fields for a dialog, and writeNetworkConfig broadcasts
' them back. Firmware goes out on BackgroundWorker1; mnuUpdate_Click locks the controls with
' DisableForm, and RunWorkerCompleted unlocks them. Remote-function reads and commands, clock
' setting and version reads go through TCPRead_V1 and TCPWrite_V1.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Parameters File"

    Public Sub OpenFromFile()

        Dim Data As String = ""
        Dim arr As Byte()
        Dim lastIdx As Byte
        Dim strByteVal As String = ""
        Dim dblTemp As Double


        OpenFileDialog1.Title = "Select file to open"

        OpenFileDialog1.Filter = "Config File|*.iprg"
        OpenFileDialog1.FileName = ""

        If (OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then

            Dim file As String = ""

            file = OpenFileDialog1.FileName
            Try
                FileOpen(1, file, OpenMode.Input)
                'grab the header
                Input(1, Data)
                ' The first two reads take the name line and the version line that SaveToFile
                ' writes, and each overwrites Data, so only the third line, the hex data, is kept.
                Input(1, Data)
                Input(1, Data)

                ' Two hex characters make one byte, so a 70-character line gives 35 bytes and
                ' lastIdx 34. Because lastIdx is a Byte, a line of more than 512 characters
                ' overflows here and the Catch reports it.
                lastIdx = (Data.Length / 2) - 1
                ReDim arr(lastIdx)

                For cnt = 0 To lastIdx
                    strByteVal = Data.Substring(cnt * 2, 2)
                    ' Each pair of hex digits becomes one byte: "2C01" gives &H2C then &H01.
                    arr(cnt) = Val("&h" & strByteVal)
                Next
                ' Bytes 0 and 1 hold the bitfield word, read back in the same byte order that
                ' BitConverter.GetBytes used in SaveToFile. FillCheckboxes runs next, after
                ' g_bitfield has been set.
                g_bitfield = BitConverter.ToUInt16(arr, 0)

                FillCheckboxes()

                ' Byte 2 is a single byte, and each count is 0.005 on the form, so 4 shows as
                ' 0.02.
                txtInputDebounce.Value = arr(2) * 0.005
                ' Words sit at odd offsets (3, 5, 7, 9, then 13 to 27) because byte 2 and bytes 11
                ' and 12 are single bytes. For example, &H2C,&H01 is 300 counts and shows as 1.5.
                dblTemp = BitConverter.ToUInt16(arr, 3) * 0.005
                txtThrowNormal.Value = dblTemp.ToString

                dblTemp = BitConverter.ToUInt16(arr, 5) * 0.005
                txtThrowReverse.Value = dblTemp.ToString

                dblTemp = BitConverter.ToUInt16(arr, 7) * 0.005
                txtMotorStarter.Value = dblTemp.ToString

                dblTemp = BitConverter.ToUInt16(arr, 9) * 0.005
                txtKeepalive.Value = dblTemp.ToString

                ' The two voltage values are stored as plain byte counts, with no scaling.
                txtVoltageFault.Value = arr(11).ToString
                txtVoltageWarning.Value = arr(12).ToString

                dblTemp = BitConverter.ToUInt16(arr, 13) * 0.005
                txtProxDebounce.Value = dblTemp.ToString

                dblTemp = BitConverter.ToUInt16(arr, 15) * 0.005
                txtAUXKeepalive.Value = dblTemp.ToString

                dblTemp = BitConverter.ToUInt16(arr, 17) * 0.005
                txtGappedBlinkTime.Value = dblTemp.ToString

                dblTemp = BitConverter.ToUInt16(arr, 19) * 0.005
                txtThrowDisableDebounce.Value = dblTemp.ToString

                dblTemp = BitConverter.ToUInt16(arr, 21) * 0.005
                txtLOSTimer.Value = dblTemp.ToString

                dblTemp = BitConverter.ToUInt16(arr, 23) * 0.005
                txtDTMFPulseTime.Value = dblTemp.ToString


                ' These two timers count in steps of four and are shown divided by 60. A raw 3000
                ' gives 3000 × 4 × 0.005 / 60 = 1.
                dblTemp = BitConverter.ToUInt16(arr, 25) * 4 * 0.005 / 60
                txtDTMFTimeLock.Value = dblTemp.ToString


                dblTemp = BitConverter.ToUInt16(arr, 27) * 4 * 0.005 / 60
                txtAutoRestore.Value = dblTemp.ToString

                ' Bytes 29 to 33 are single bytes in 0.005 steps, so they top out at 255 × 0.005 =
                ' 1.275.
                dblTemp = arr(29) * 0.005
                txtNormalDebounce.Value = dblTemp.ToString

                dblTemp = arr(30) * 0.005
                txtReverseDebounce.Value = dblTemp.ToString

                dblTemp = arr(31) * 0.005
                txtAUXNormalDebounce.Value = dblTemp.ToString

                dblTemp = arr(32) * 0.005
                txtAUXReverseDebounce.Value = dblTemp.ToString


                dblTemp = arr(33) * 0.005
                txtDelayAnnounceCounter.Value = dblTemp.ToString

                ' Byte 34 is read only when the line carries it. A 34-byte line stops after byte
                ' 33 and leaves the checkbox as it was.
                If (arr.Length >= 35) Then
                    chkLimitedDTMF.Checked = False

                    ' The byte And -1 keeps its value, so any nonzero byte ticks the box.
                    ' SaveToFile writes 1 or 0 here.
                    If (arr(34) And -1) Then
                        chkLimitedDTMF.Checked = True
                    End If

                End If

            Catch ex As Exception
                ' Errors from the file read, from short arrays or from out-of-range values all end
                ' here.
                MainError()
            Finally

                ' A bad file leaves every field set before the failure in place, and the error is
                ' shown.
                FileClose(1)
            End Try
        End If

    End Sub

    Public Sub SaveToFile()

        Dim wordBytes(1) As Byte
        ' The 35 bytes follow the same layout that OpenFromFile reads: bitfield 0–1, input
        ' debounce 2, words 3–10, voltages 11–12, words 13–28, bytes 29–33, flag 34.
        Dim ParamBytes(34) As Byte
        ' The form values are divided by 0.005, and the results round to the nearest count when
        ' they are stored. A result too big for a UInt16 or Byte throws an OverflowException, and
        ' because this happens before the Try, it leaves SaveToFile without reaching MainError.
        Dim Params(16) As UInt16
        Dim idx As Byte


        wordBytes = BitConverter.GetBytes(g_bitfield)
        ParamBytes(0) = wordBytes(0)
        ParamBytes(1) = wordBytes(1)
        ParamBytes(2) = (txtInputDebounce.Value / 0.005)
        Params(0) = (txtThrowNormal.Value / 0.005)
        Params(1) = (txtThrowReverse.Value / 0.005)
        Params(2) = (txtMotorStarter.Value / 0.005)
        Params(3) = (txtKeepalive.Value / 0.005)
        Params(4) = (txtProxDebounce.Value / 0.005)
        Params(5) = (txtAUXKeepalive.Value / 0.005)
        Params(6) = (txtGappedBlinkTime.Value / 0.005)
        Params(7) = (txtThrowDisableDebounce.Value / 0.005)
        Params(8) = (txtLOSTimer.Value / 0.005)
        Params(9) = (txtDTMFPulseTime.Value / 0.005)
        ' This undoes the divide-by-60, step-of-four scaling in OpenFromFile: 1 × 60 / 0.005 / 4 =
        ' 3000.
        Params(10) = (CDbl(txtDTMFTimeLock.Value) * 60 / 0.005) / 4
        Params(11) = (CDbl(txtAutoRestore.Value) * 60 / 0.005) / 4
        Params(12) = (txtNormalDebounce.Value / 0.005)
        Params(13) = (txtReverseDebounce.Value / 0.005)
        Params(14) = (txtAUXNormalDebounce.Value / 0.005)
        Params(15) = (txtAUXReverseDebounce.Value / 0.005)
        Params(16) = (txtDelayAnnounceCounter.Value / 0.005)

        ' Params 0 to 3 fill bytes 3 to 10, two bytes each in GetBytes order.
        idx = 3
        For cnt = 0 To 3
            wordBytes = BitConverter.GetBytes(Params(cnt))
            ParamBytes(idx) = wordBytes(0)
            idx += 1
            ParamBytes(idx) = wordBytes(1)
            idx += 1
        Next

        ParamBytes(11) = txtVoltageFault.Value
        ParamBytes(12) = txtVoltageWarning.Value

        ' Params 4 to 11 fill bytes 13 to 28, after the two voltage bytes.
        idx = 13
        For cnt = 4 To 11
            wordBytes = BitConverter.GetBytes(Params(cnt))
            ParamBytes(idx) = wordBytes(0)
            idx += 1
            ParamBytes(idx) = wordBytes(1)
            idx += 1
        Next
        ' These five are stored as single bytes, so a value over 255 counts (1.275 on the form)
        ' overflows.
        ParamBytes(29) = Params(12)
        ParamBytes(30) = Params(13)
        ParamBytes(31) = Params(14)
        ParamBytes(32) = Params(15)
        ParamBytes(33) = Params(16)

        ParamBytes(34) = 0
        If (chkLimitedDTMF.Checked) Then
            ParamBytes(34) = 1
        End If

        Try

            dlgSaveFile.Filter = "(*.Iprg)|*.Iprg"
            dlgSaveFile.Title = "Select file save location"
            dlgSaveFile.FileName = ""

            Dim result As DialogResult = dlgSaveFile.ShowDialog()
            ' Test result.  
            Dim file As String = ""
            Dim line As String = ""
            ' On Cancel nothing is written and no file is opened.
            If result = DialogResult.OK Then

                file = dlgSaveFile.FileName
                FileOpen(1, file, OpenMode.Output)
                ' WriteLine writes each string in quotes, and Input in OpenFromFile strips them
                ' again. These are the two header lines that OpenFromFile skips.
                WriteLine(1, "19138 Switch Controller")
                WriteLine(1, "Version Number: " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build)
                For cnt = 0 To ParamBytes.Length - 1
                    ' Each byte is padded to two hex digits, &H5 becomes "05", so 35 bytes make
                    ' one 70-character line that OpenFromFile can split in pairs.
                    line = line & Hex(ParamBytes(cnt)).PadLeft(2, "0")
                Next
                WriteLine(1, line)

            End If
        Catch ex As Exception
            MainError()
        Finally
            FileClose(1)
        End Try


    End Sub

#End Region


#Region "Parameters Write"

    Private Sub tsbWriteParameters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbWriteParameters.Click
        Dim wordBytes(1) As Byte
        Dim Params(16) As UInt16
        Dim WriteBuffer As Byte()
        Dim result As Boolean = False
        Dim idx As Byte = 0

        Try

            ' The button stays off during the write. The Finally turns it back on even after the
            ' Return or Exit Sub below.
            tsbWriteParameters.Enabled = False

            If Not (CheckNetworkConnect()) Then
                Return
            End If

            WriteStatus("Writing Parameters...")

            Params(0) = (txtThrowNormal.Value / 0.005)
            Params(1) = (txtThrowReverse.Value / 0.005)
            Params(2) = (txtMotorStarter.Value / 0.005)
            Params(3) = (txtKeepalive.Value / 0.005)
            Params(4) = (txtProxDebounce.Value / 0.005)
            Params(5) = (txtAUXKeepalive.Value / 0.005)
            Params(6) = (txtGappedBlinkTime.Value / 0.005)
            Params(7) = (txtThrowDisableDebounce.Value / 0.005)
            Params(8) = (txtLOSTimer.Value / 0.005)
            Params(9) = (txtDTMFPulseTime.Value / 0.005)
            Params(10) = (CDbl(txtDTMFTimeLock.Value) * 60 / 0.005) / 4
            Params(11) = (CDbl(txtAutoRestore.Value) * 60 / 0.005) / 4
            Params(12) = (txtNormalDebounce.Value / 0.005)
            Params(13) = (txtReverseDebounce.Value / 0.005)
            Params(14) = (txtAUXNormalDebounce.Value / 0.005)
            Params(15) = (txtAUXReverseDebounce.Value / 0.005)
            Params(16) = (txtDelayAnnounceCounter.Value / 0.005)

            ' The device buffer is 46 bytes and its layout differs from the file: bitfield 0–1,
            ' bytes 2–17, words 18–25, voltages 26–27, words 28–43, byte 44, flag 45.
            ReDim WriteBuffer(45)
            wordBytes = BitConverter.GetBytes(g_bitfield)
            WriteBuffer(0) = wordBytes(0)
            WriteBuffer(1) = wordBytes(1)
            ' Bytes 2 to 17 all get the input debounce count first. The four lines after this loop
            ' then overwrite bytes 7 to 10, so they must come after it.
            For cnt = 2 To 17
                WriteBuffer(cnt) = (txtInputDebounce.Value / 0.005)
            Next
            ' Each of these is a UInt16 narrowed to one byte, so a value over 255 overflows and
            ' the Catch shows "Write Error".
            WriteBuffer(7) = Params(12)
            WriteBuffer(8) = Params(13)
            WriteBuffer(9) = Params(14)
            WriteBuffer(10) = Params(15)
            ' Params 0 to 3 go to bytes 18 to 25, two bytes each in GetBytes order.
            idx = 18
            For cnt = 0 To 3
                wordBytes = BitConverter.GetBytes(Params(cnt))
                WriteBuffer(idx) = wordBytes(0)
                idx += 1
                WriteBuffer(idx) = wordBytes(1)
                idx += 1
            Next

            WriteBuffer(26) = txtVoltageFault.Value
            WriteBuffer(27) = txtVoltageWarning.Value

            ' Params 4 to 11 go to bytes 28 to 43.
            idx = 28
            For cnt = 4 To 11
                wordBytes = BitConverter.GetBytes(Params(cnt))
                WriteBuffer(idx) = wordBytes(0)
                idx += 1
                WriteBuffer(idx) = wordBytes(1)
                idx += 1
            Next
            ' Only the low byte of the delay-announce counter is placed: 300 counts (&H12C) puts
            ' &H2C at byte 44.
            wordBytes = BitConverter.GetBytes(Params(16))
            WriteBuffer(44) = wordBytes(0)
            WriteBuffer(45) = 0
            If (chkLimitedDTMF.Checked) Then
                WriteBuffer(45) = 1
            End If
            ' The same buffer is sent by whichever write routine matches g_IsNewProtocol.
            If (g_IsNewProtocol) Then
                result = TCPWrite(WriteBuffer, 19, 23, 16)
            Else
                result = TCPWrite_V1(WriteBuffer, &H26, 46, 16)
            End If

            ' A failed write shows both a message box and the status text. Exit Sub still passes
            ' through the Finally.
            If (result = False) Then
                MessageBox.Show("Write error")
                WriteStatus("Write Error")
                Exit Sub
            End If
            WriteStatus("Write Successful")
        Catch ex As Exception

            ' Exceptions, overflow from the conversions among them, only set the status. No
            ' message box appears.
            WriteStatus("Write Error")

        Finally
            tsbWriteParameters.Enabled = True
        End Try

    End Sub

#End Region

#Region "File Menu"

    Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click
        SaveToFile()
    End Sub

    Private Sub mnuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpen.Click
        OpenFromFile()
    End Sub

#End Region

#Region "Communication"

#Region "UDP search"


    ''' <summary>
    ''' If the connection is off, this warns the user, reloads the local-host settings and shows the
    ''' local IP. It returns Enabled from the reloaded copy. Assigning to the ByVal parameter never
    ''' replaces the caller's variable.
    ''' </summary>
    Public Function CheckNetworkConnection(ByVal NetworkConfig As NetworkConfig) As Boolean
        Try
            ' Check if there is a network connection.
            If NetworkConfig.Enabled = False Then
                System.Windows.Forms.MessageBox.Show("No network connection detected", "Communication Error..", MessageBoxButtons.OK)

                NetworkConfig = _EthernetCom.ReadLocalHost(NetworkConfig)
                statusLocalIP.Text = "Local IP: " + NetworkConfig.localIP.ToString()
            End If
        Catch ex As Exception
            Return NetworkConfig.Enabled
        End Try

        Return NetworkConfig.Enabled

    End Function

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click

        If Not (CheckNetworkConnection(NetworkConfig)) Then
            Return
        End If

        Dim sendData(3) As Byte
        Dim remoteEndPoint As Net.IPEndPoint
        Dim localEndPoint As Net.IPEndPoint
        Dim udpClient As Net.Sockets.UdpClient

        localEndPoint = New System.Net.IPEndPoint(NetworkConfig.localIP, 0)
        ' The query is broadcast to every host on port 30718 from an ephemeral local port bound to
        ' the chosen local IP.
        remoteEndPoint = New System.Net.IPEndPoint(System.Net.IPAddress.Parse("255.255.255.255"), 30718)
        udpClient = New System.Net.Sockets.UdpClient(localEndPoint)

        Dim delayTime As Double = 0

        Try

            sendData(0) = 0
            sendData(1) = 0
            sendData(2) = 0
            ' The 4-byte query is three zero bytes and then &HF6. writeNetworkConfig uses the same
            ' header with &HFD.
            sendData(3) = &HF6

            lstUDPSearch.Items.Clear()
            ' The whole form is disabled during the search, and the Finally turns it back on.
            ' DoEvents keeps the window repainting while the loop runs.
            Me.Enabled = False

            ' There are two rounds of 51 sends, each followed by a wait of about 10 ms, so the
            ' search runs for roughly a second. Each reply is read at most once per send.
            For cnt2 As Byte = 0 To 1

                For cnt = 0 To 50
                    Application.DoEvents()
                    udpClient.Send(sendData, sendData.Length, remoteEndPoint)

                    'Delay
                    delayTime = EthernetCom.Seconds() + 0.01
                    Do
                        'wait 10mS
                    Loop Until EthernetCom.Seconds() >= delayTime

                    ' Only replies of 30 bytes or more are read, because the columns below use
                    ' bytes up to 25.
                    If (udpClient.Available >= 30) Then
                        ' Receive takes localEndPoint ByRef and replaces it with the sender's
                        ' endpoint. That is why the device address is read from localEndPoint.
                        Dim returnData As Byte() = udpClient.Receive(localEndPoint)
                        ' take the IP address of the responding device from its endpoint
                        Dim returnString As String = localEndPoint.ToString()
                        Dim ipaddress As String = ""
                        Dim idx As Byte = 0
                        Do
                            If (returnString.Substring(idx, 1) = ":") Then
                                Exit Do
                            End If
                            ipaddress = ipaddress & returnString.Substring(idx, 1)
                            idx += 1
                        Loop

                        Dim itm As ListViewItem
                        Dim itm2 As ListViewItem
                        Dim bInList As Boolean = False
                        'look for the IP address in the list
                        If lstUDPSearch.Items.Count > 0 Then
                            For X = 0 To lstUDPSearch.Items.Count - 1
                                itm = lstUDPSearch.Items(X)
                                If (itm.SubItems(0).Text = ipaddress) Then
                                    bInList = True
                                    Exit For
                                End If
                            Next
                        End If

                        ' A device that answers more than once is added only once, keyed on the IP
                        ' in column 0.
                        If (bInList = False) Then
                            ' Add the ipaddress device to the list.
                            itm2 = lstUDPSearch.Items.Add(ipaddress)
                            returnString = ""
                            ' Bytes 10 to 25 become the 16-character second column.
                            ' FillNetworkConfig later takes that column as the name it sends back.
                            For idx = 10 To 25
                                returnString = returnString & Chr(returnData(idx))
                            Next

                            itm2.SubItems.Add(returnString)

                            ' Bytes 8 and 9 become the third column as "major.minor", for example
                            ' 2 and 5 give "2.5".
                            returnString = returnData(8).ToString() + "." + returnData(9).ToString()
                            itm2.SubItems.Add(returnString)


                        End If
                    End If
                Next

            Next
        Catch ex As Exception

        Finally
            ' The socket is closed here even when the loop throws, but the Catch hides the error.
            Me.Enabled = True
            udpClient.Close()
        End Try


    End Sub

    Private Sub lstUDPSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstUDPSearch.Click
        ' The clicked row becomes the controller that every device job talks to.
        If lstUDPSearch.SelectedItems.Count = 0 Then Return
        ' fillSelectedIndex remembers which row was picked.
        fillSelectedIndex = lstUDPSearch.SelectedIndices(0)
        NetworkConfig.IP = Net.IPAddress.Parse(lstUDPSearch.Items(fillSelectedIndex).Text)
        g_NetworkEnabled = True
        statusRemoteIP.Text = "Remote IP: " & NetworkConfig.IP.ToString
    End Sub


#End Region


#End Region

#Region "FillNetwork Configuration"

    Public Sub FillNetworkConfig()
        Dim ReadBytes() As Byte
        Dim tmp As String = ""
        Dim readLen As Integer = 17
        Dim ComError As Boolean = False

        Dim frmNetwork As New frmNetworkConfig

        Try
            'Check if a network device has been selected form the list view
            If (lstUDPSearch.SelectedItems.Count) Then

                Dim intIndex As Integer = lstUDPSearch.SelectedIndices(0)

                Dim strDevice As String = lstUDPSearch.Items.Item(intIndex).SubItems(1).Text
                ' TCP/IP communication
                ' IP, Mask, gateway
                NetworkConfig.Port = 502
                NetworkConfig.formatstring = True

                If (g_IsNewProtocol) Then
                    ' 17 is a count of words. The old protocol is asked for 34, and both paths
                    ' expect 34 bytes back.
                    ReadBytes = TCPRead(2, readLen, 3, ComError)
                Else
                    ReadBytes = TCPRead_V1(4, readLen * 2, 0, ComError)
                End If

                ' A communication error or a short reply returns silently, and no dialog opens.
                If (ComError = True) Then
                    Return
                End If
                readLen = readLen * 2
                If (ReadBytes.Length <> readLen) Then
                    Exit Sub
                End If

                'Display Network Configuration in a Dialog Box
                tmp = ReadBytes(0).ToString + "." _
                    + ReadBytes(1).ToString + "." _
                    + ReadBytes(2).ToString + "." _
                    + ReadBytes(3).ToString
                fillIP = tmp

                tmp = ReadBytes(4).ToString + "." _
                    + ReadBytes(5).ToString + "." _
                    + ReadBytes(6).ToString + "." _
                    + ReadBytes(7).ToString
                fillNetmask = tmp

                tmp = ReadBytes(8).ToString + "." _
                    + ReadBytes(9).ToString + "." _
                    + ReadBytes(10).ToString + "." _
                    + ReadBytes(11).ToString
                fillGateway = tmp

                fillNetBios = strDevice

                ' Bytes 28 to 33 are shown as a colon-separated MAC, each as two hex digits, for
                ' example "00:20:4A:...".
                tmp = Hex(ReadBytes(28)).PadLeft(2, "0") + ":" _
                    + Hex(ReadBytes(29)).PadLeft(2, "0") + ":" _
                    + Hex(ReadBytes(30)).PadLeft(2, "0") + ":" _
                    + Hex(ReadBytes(31)).PadLeft(2, "0") + ":" _
                    + Hex(ReadBytes(32)).PadLeft(2, "0") + ":" _
                    + Hex(ReadBytes(33)).PadLeft(2, "0")
                fillMAC = tmp

                ' The fill fields are all set before the modal dialog opens.
                frmNetwork.ShowDialog()

            End If

        Catch ex As Exception
            MainError()
        End Try

    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click

        ' The network settings are read only after the connection check passes.
        If Not (CheckNetworkConnect()) Then
            Return
        End If

        FillNetworkConfig()

    End Sub

    Public Function writeNetworkConfig() As Boolean
        Dim tmp As String = ""
        Dim ipAddr As Net.IPAddress
        Dim b As Byte = 0
        Dim endByte As Byte = 32
        ' The packet has 32 bytes: a 4-byte header, IP at 4, netmask at 8, gateway at 12, and a
        ' 16-character name at 16.
        Dim sendData(endByte - 1) As Byte
        Dim ipBytes() As Byte

        Try

            Dim remoteEndPoint As Net.IPEndPoint
            Dim localEndPoint As Net.IPEndPoint
            Dim udpClient As Net.Sockets.UdpClient

            localEndPoint = New System.Net.IPEndPoint(NetworkConfig.localIP, 0)
            remoteEndPoint = New System.Net.IPEndPoint(System.Net.IPAddress.Parse("255.255.255.255"), 30718)
            udpClient = New System.Net.Sockets.UdpClient(localEndPoint)


            sendData(0) = 0
            sendData(1) = 0
            sendData(2) = 0
            sendData(3) = &HFD


            ' A fill field that is not a valid address makes Parse throw, and the function then
            ' returns False.
            ipAddr = System.Net.IPAddress.Parse(fillIP)
            ipBytes = ipAddr.GetAddressBytes()
            For b = 0 To 3
                sendData(4 + b) = ipBytes(b)
            Next

            ipAddr = System.Net.IPAddress.Parse(fillNetmask)
            ipBytes = ipAddr.GetAddressBytes()
            For b = 0 To 3
                sendData(8 + b) = ipBytes(b)
            Next

            ipAddr = System.Net.IPAddress.Parse(fillGateway)
            ipBytes = ipAddr.GetAddressBytes()
            For b = 0 To 3
                sendData(12 + b) = ipBytes(b)
            Next

            tmp = fillNetBios
            ' The name is padded with spaces to 16 characters. For a name longer than 16, 16 minus
            ' the length is negative, the Byte assignment overflows, and the function returns
            ' False.
            b = 16 - tmp.Length
            Do Until b = 0
                tmp = tmp + " "
                b -= 1
            Loop

            For b = 0 To 15
                ' Asc gives one code per character, so "SW1" goes out as the codes for "SW1"
                ' followed by 13 spaces.
                sendData(16 + b) = Asc(tmp.Substring(b, 1))
            Next

            ' The settings are broadcast, not sent to a chosen IP, to the same port the search
            ' uses. Success only means the send did not throw.
            udpClient.Send(sendData, sendData.Length, remoteEndPoint)
            udpClient.Close()

            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Accepts the digits '0' to '9' (&amp;H30–&amp;H39), backspace and the period. Any other key,
    ''' such as 'a' (&amp;H61), returns False.
    ''' </summary>
    Public Function DigitTextKeyPress(ByVal intKeyAscii As Integer) As Boolean

        Dim isValid As Boolean = False

        If (intKeyAscii >= &H30 And intKeyAscii <= &H39) Then
            isValid = True
        End If

        Select Case intKeyAscii
            Case &H8
                isValid = True
            Case &H2E '(period)
                isValid = True
        End Select

        Return isValid

    End Function
#End Region

    ''' <summary>
    ''' DisableForm and EnableForm toggle the same six controls, so the two calls must be paired.
    ''' RunWorkerCompleted makes the EnableForm call after a transfer.
    ''' </summary>
    Public Sub DisableForm()
        Panel5.Enabled = False
        ToolStrip2.Enabled = False
        ToolStrip1.Enabled = False
        MenuStrip1.Enabled = False
        GroupBox2.Enabled = False
        lstUDPSearch.Enabled = False
    End Sub
    Public Sub EnableForm()
        Panel5.Enabled = True
        ToolStrip2.Enabled = True
        ToolStrip1.Enabled = True
        MenuStrip1.Enabled = True
        GroupBox2.Enabled = True
        lstUDPSearch.Enabled = True
    End Sub
    Public Function MessageBoxDefaultUpgrade() As String
        ' The address shown here is the RecoveryIP setting, the one mnuDefaultUpdate_Click sends to.
        MessageBoxDefaultUpgrade = "Recover Firmware using Default Config" + System.Environment.NewLine
        MessageBoxDefaultUpgrade += "IP Address: " & System.Configuration.ConfigurationManager.AppSettings("RecoveryIP") + System.Environment.NewLine
        MessageBoxDefaultUpgrade += "Gateway:    192.168.1.1" + System.Environment.NewLine
        MessageBoxDefaultUpgrade += "Netmask:    255.255.255.0" + System.Environment.NewLine
        MessageBoxDefaultUpgrade += "Please ensure PC Is on same network" + System.Environment.NewLine
        MessageBoxDefaultUpgrade += System.Environment.NewLine + "Proceed with recovery?"

    End Function


    Private Sub mnuDefaultUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDefaultUpdate.Click
        Dim file As String = ""

        Try
            ' Nothing happens unless the user answers Yes and then picks a file.
            Dim result = MessageBox.Show(MessageBoxDefaultUpgrade(), "Firmware Recovery", MessageBoxButtons.YesNo)
            If result <> DialogResult.Yes Then
                Exit Sub
            End If

            OpenFileDialog1.Filter = "MM4Z (*.ifrm)|*.ifrm"
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.DefaultExt = ""

            Dim result2 As DialogResult = OpenFileDialog1.ShowDialog()

            If result2 <> DialogResult.OK Then
                Exit Sub
            End If

            'sending firmware
            ProgressBarInit(FileLen(OpenFileDialog1.FileName))

            'Delay 1 second
            Dim delayTime As Double
            ' This busy wait holds the UI thread for about a second.
            delayTime = EthernetCom.Seconds() + 1
            Do While delayTime >= EthernetCom.Seconds()
            Loop

            tssUserMessage.Text = "Updating Firmware..."
            ' Recovery targets the default address of the RecoveryIP setting and skips the
            ' connection check, because the controller may not answer at its configured address.
            NetworkConfig.IP = System.Net.IPAddress.Parse(System.Configuration.ConfigurationManager.AppSettings("RecoveryIP"))

            file = OpenFileDialog1.FileName
            ' If the worker is already running, RunWorkerAsync throws and the Catch shows "Update
            ' Failed".
            BackgroundWorker1.RunWorkerAsync(file)

        Catch ex As Exception
            tssUserMessage.Text = "Update Failed"
        End Try
    End Sub

    Private Sub mnuUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUpdate.Click

        Dim file As String = ""
        Dim WriteBuffer(5) As Byte
        Dim delayTime As Double

        Try

            If Not (CheckNetworkConnect()) Then
                Return
            End If

            OpenFileDialog1.Filter = "MM4Z (*.ifrm)|*.ifrm"
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.DefaultExt = ""

            Dim result2 As DialogResult = OpenFileDialog1.ShowDialog()

            If result2 <> DialogResult.OK Then
                Exit Sub
            End If


            ' Before the file is sent, a 6-byte zero buffer is written to address &HABAB. The
            ' result of that write is not checked.
            If (g_IsNewProtocol) Then
                TCPWrite(WriteBuffer, &HABAB, 1, &H44)
            Else
                TCPWrite_V1(WriteBuffer, &HABAB, 1, 5)
            End If

            'sending firmware
            ProgressBarInit(FileLen(OpenFileDialog1.FileName))

            'Delay 1 second
            delayTime = EthernetCom.Seconds() + 1
            Do While delayTime >= EthernetCom.Seconds()
            Loop

            tssUserMessage.Text = "Updating Firmware..."
            ' The form stays disabled until RunWorkerCompleted. If an exception happens before the
            ' worker starts, the Catch re-enables it.
            DisableForm()
            file = OpenFileDialog1.FileName
            BackgroundWorker1.RunWorkerAsync(file)

        Catch ex As Exception
            EnableForm()
            tssUserMessage.Text = "Update Failed"
        End Try
    End Sub


    Private Sub BackgroundWorker1_ProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        ' Progress reports that arrive after a cancellation request are ignored.
        If Not BackgroundWorker1.CancellationPending Then
            ' ProgressPercentage carries the characters sent so far (AdvanceProgress), within the
            ' range ProgressBarInit set to the file's length.
            tssProgressBar.Value = e.ProgressPercentage
        End If

    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' Sends the firmware file to NetworkConfig.IP; Put reports each block through
        ' UpdateProgress.
        Dim tftp As New TFTPClient(NetworkConfig.IP.ToString)
        ' The remote name is the bare file name, and the local source is the full path passed to
        ' RunWorkerAsync.
        tftp.Put(IO.Path.GetFileName(CStr(e.Argument)), CStr(e.Argument))
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' The controls are restored whether the transfer succeeded or failed.
        EnableForm()
        ' Put passes its errors on, and a transfer counts only when every block went out.
        If e.Error Is Nothing And progressComplete = progressMax Then
            tssUserMessage.Text = "Firmware Update Complete"
        Else
            tssUserMessage.Text = "Update Failed"
        End If
    End Sub

#Region "Remote Functions"

    ''' <summary>
    ''' Reads the input, output, status and fault words (8 bytes of program data at &amp;H54, low
    ''' byte first) and shows bit n of each on its picture box n: lit when set, Silver when clear.
    ''' </summary>
    Public Sub ReadRemoteFunctions()
        Dim commFault As Boolean
        Dim names() As String = {"Input", "Output", "Bitfield", "Faults"}
        Dim data() As Byte = TCPRead_V1(&H54, 8, 0, commFault)
        ' A fault or a reply that is not exactly 8 bytes leaves every box unchanged.
        If commFault OrElse data.Length <> 8 Then
            WriteStatus("Read Error")
            Exit Sub
        End If
        For word = 0 To 3
            ' Word n is built from bytes 2n and 2n+1. For example, bytes &H05,&H00 in the Input
            ' word light Input0 and Input2.
            Dim bits As UShort = BitConverter.ToUInt16(data, word * 2)
            For bit = 0 To 15
                ' Faults has boxes 0 to 8 only.
                For Each box As Control In Panel4.Controls.Find(names(word) & bit, False)
                    ' Find searches only Panel4's direct children. A name with no box returns
                    ' nothing, so that bit is skipped. Fault bits show Red and the rest Lime.
                    box.BackColor = If((bits And (1 << bit)) = 0, Color.Silver, If(word = 3, Color.Red, Color.Lime))
                Next
            Next
        Next
        WriteStatus("Read Successful")
    End Sub

    Private Sub btnReadBitfield_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadBitfield.Click
        If Not CheckNetworkConnect() Then Exit Sub
        ReadRemoteFunctions()
    End Sub

    Private Sub btnReadBitfieldCont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadBitfieldCont.Click
        ' A second click stops the reads.
        If Not blnRemoteFunctions AndAlso Not CheckNetworkConnect() Then Exit Sub
        blnRemoteFunctions = Not blnRemoteFunctions
        TimerRemoteFunctions.Enabled = blnRemoteFunctions
    End Sub

    Private Sub TimerRemoteFunctions_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerRemoteFunctions.Tick
        ' A tick that comes while a read waits (a message box pumps the timer) is skipped.
        If bRemoteFunctionBusy Then Exit Sub
        ' The flag is set around the read so that a nested tick returns at once.
        bRemoteFunctionBusy = True
        ReadRemoteFunctions()
        bRemoteFunctionBusy = False
    End Sub

    Private Sub tabRemoteFunctions_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabRemoteFunctions.Leave
        ' Leaving the tab stops the continuous reads and resets the toggle, so the next click
        ' starts them again.
        blnRemoteFunctions = False
        TimerRemoteFunctions.Enabled = False
    End Sub

    Private Sub btnRemoteCommand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoteThrowNormal.Click, btnRemoteThrowReverse.Click, btnSwitchDisable.Click, btnSwitchEnable.Click
        Dim WriteBuffer(0) As Byte
        If Not CheckNetworkConnect() Then Exit Sub
        ' Command codes as DefineCommand decodes them; the switch is disabled through Throw
        ' Disable #1.
        If sender Is btnRemoteThrowNormal Then
            WriteBuffer(0) = 16
        ElseIf sender Is btnRemoteThrowReverse Then
            WriteBuffer(0) = 17
        ElseIf sender Is btnSwitchDisable Then
            WriteBuffer(0) = 33
        Else
            ' The remaining sender is btnSwitchEnable.
            WriteBuffer(0) = 49
        End If
        ' Function 5 is the command write, as for the bootloader; the address picks the remote
        ' function.
        If TCPWrite_V1(WriteBuffer, EVENT_REMOTEFUNCTION, 1, 5) Then
            WriteStatus(DefineCommand(WriteBuffer(0)) & " Sent")
        Else
            WriteStatus("Command Error")
        End If
    End Sub

#End Region

#Region "Functions Menu"

    Private Sub mnuDateTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDateTime.Click
        Dim WriteBuffer(5) As Byte
        Dim now As DateTime = DateTime.Now
        ' The layout of an event record's time stamp: hundredths, seconds, minutes, hours, day,
        ' month, each in BCD (25 goes as &H25).
        Dim stamp() As Integer = {now.Millisecond \ 10, now.Second, now.Minute, now.Hour, now.Day, now.Month}
        ' The send happens only if the connection check passes.
        If Not CheckNetworkConnect() Then Exit Sub
        For idx = 0 To 5
            ' Val reads the decimal digits as hex, so 25 becomes &H25 (37). Every field is below
            ' 100, so each fits in one byte. No year is sent.
            WriteBuffer(idx) = CByte(Val("&H" & stamp(idx)))
        Next
        If TCPWrite_V1(WriteBuffer, EVENT_DATETIMECHANGE, 6, 5) Then
            ' The status repeats the local time that was captured and sent.
            WriteStatus("Time Set: " & now.ToString("MM/dd HH:mm:ss"))
        Else
            WriteStatus("Date/Time Error")
        End If
    End Sub

    Private Sub mnuBootVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBootVersion.Click
        Dim commFault As Boolean
        If Not CheckNetworkConnect() Then Exit Sub
        ' Factory data starts with the boot version, then the hardware version, major first.
        Dim data() As Byte = TCPRead_V1(0, 4, 3, commFault)
        If commFault OrElse data.Length <> 4 Then
            WriteStatus("Read Error")
        Else
            ' Each byte is shown as a decimal number, for example 1, 4, 2, 0 shows "1.4" and
            ' "2.0".
            MessageBox.Show("Boot Version: " & data(0) & "." & data(1) & "  Hardware Version: " & data(2) & "." & data(3), "Boot/Hardware Version", MessageBoxButtons.OK)
        End If
    End Sub

#End Region

End Class
