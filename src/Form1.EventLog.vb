' Reads the device's event log and parameter block over the network and shows them on the form. A
' Read Log click flips blnReadLog and starts BackgroundWorkerEventLog. DoWork gets the current
' event pointer, then walks memory downward in 64-byte blocks, wrapping at 131072, until it meets
' the starting pointer again. Each full block is sent through ReportProgress, and FillEventLog
' decodes it on the UI thread into one list row per 16-byte record. g_IsNewProtocol picks TCPRead,
' which counts 16-bit words, or TCPRead_V1, which counts bytes. The bit checkboxes and the
' parameter read share g_bitfield.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Utility"

    ''' <summary>
    ''' Decodes a block of 16-byte records into lstEventLog, working from the last record back to
    ''' the first. Each record has a type byte at offset 0, timestamp bytes at 1-6 and a payload
    ''' from offset 7. data.Length is held in a Byte, so a block must be at most 255 bytes long.
    ''' </summary>
    Public Sub FillEventLog(data() As Byte)

        '  00 1e 00 0a 48 05 00 18 00 00 00 00 00 00 00 f0 command 0 data byte byte time
        '  00 1e 00 0a 48 05 00 31 00 ff 00 10 00 00 27 0f command 0 data 10 x3 11 20
        '  00 1e 00 0a 48 05 00 33 02 01 00 00 00 00 00 37 command 0 data nothing
        '  00 1e 00 0a 48 05 00 11 00 01 02 b6 ff b8 00 e4 command 0 cont events
        '  00 1e 00 0a 48 05 00 18 00 00 00 00 00 00 00 0e command 0 events start here
        '  10 00 04 00 10 00 00 00 00 00 00 00 00 00 00 00 commands
        '  00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00

        Dim eventCount As Byte = data.Length
        Dim lvi As ListViewItem
        Dim d() As String = {"", "", "", ""}
        Dim bt As String = ""
        Dim eventPtr As Byte
        Dim eventType As Byte
        Dim thisByte As Byte = 0
        Dim tempUS As UInt16
        Dim tempd As Double
        Dim tempstr As String = ""
        Dim hr, min, sec As Byte
        Dim m As String = ""
        ' Cleared only for records whose bytes 1-6 hold something other than a timestamp, so that
        ' the timestamp column is left blank.
        Dim kDateTimeColumn As Boolean = True
        Dim isValidEvent As Boolean
        Dim commandCode As Single = 0

        ' The empty Catch ends decoding at the first exception, and rows already added stay in the
        ' list.
        Try


            'One line per event 16 entries
            For cnt1 As Integer = eventCount To 0 Step -16
                ' Reset for each record because only the configuration-init case clears it.
                kDateTimeColumn = True
                ' For a 64-byte block, cnt1 takes the values 64, 48, 32, 16 and 0, and the pass at
                ' 0 has no record under it.
                If cnt1 = 0 Then Exit For

                d(0) = ""
                d(1) = ""
                d(2) = ""
                bt = ""
                ' cnt1 marks the end of the record, so the record starts 16 bytes lower. With cnt1
                ' = 64 it starts at index 48.
                eventPtr = cnt1 - 16
                thisByte = 0
                ' Keeps all 16 raw bytes as 32 hex digits for the last column.
                Do  'build hex string of 16 bytes
                    bt &= Hex(data(eventPtr + thisByte)).PadLeft(2, "0")
                    thisByte += 1
                Loop Until thisByte > 15

                'Save spots for date and time
                'date
                hr = (data(eventPtr + 6) And 31)
                ' Byte 6, masked to 5 bits, is shown before the slash and byte 5, masked to 6
                ' bits, after it. Hex() is used, so a stored 0x12 prints as "12".
                min = (data(eventPtr + 5) And 63)
                m = Hex(hr) & "/" & Hex(min)  'DD/MM
                'time
                hr = (data(eventPtr + 4) And 63)
                ' Byte 4 (6 bits), byte 3 (7 bits) and byte 2 (7 bits) become hh:mm:ss, each
                ' padded to two hex digits.
                min = (data(eventPtr + 3) And 127)
                sec = (data(eventPtr + 2) And 127)
                m &= " " & Hex(hr).PadLeft(2, "0") & ":" & Hex(min).PadLeft(2, "0") & ":" & Hex(sec).PadLeft(2, "0") & ":"
                ' Record byte 1 is added as a fourth two-digit field after the seconds.
                m &= Hex(data(eventPtr + 1)).PadLeft(2, "0")

                ' Read from the record start: for cnt1 = 64 this is data(48).
                eventType = data(cnt1 - 16)
                ' Payload pointer at record offset 7, so the payload is bytes 7-15. For cnt1 = 64
                ' it is data(55).
                eventPtr = cnt1 - 9
                tempstr = ""
                ' Only a type of 255 turns this off, and such a record gives no row.
                isValidEvent = True
                Select Case eventType
                    Case EVENT_POWERUP
                        d(0) = "Power Up"
                        ' Payload byte 1 is printed before the dot and byte 0 after it, both in
                        ' decimal, so bytes 3, 2 give "2.3".
                        d(1) = "Firmware Version: " & data(eventPtr + 1).ToString() & "." & data(eventPtr)

                        'intputs
                        hr = Not (data(eventPtr + 3))
                        ' Input and output bytes are bit-inverted before display. A stored 0xFE
                        ' shows as 01, and the byte at the higher offset is printed first.
                        sec = Not (data(eventPtr + 2))
                        d(1) &= "  Inputs: " & Hex(hr).PadLeft(2, "0") & Hex(sec).PadLeft(2, "0")

                        'outputs
                        hr = Not (data(eventPtr + 5))
                        sec = Not (data(eventPtr + 4))
                        d(1) &= "  Outputs: " & Hex(hr).PadLeft(2, "0") & Hex(sec).PadLeft(2, "0")

                    Case EVENT_LASTPOWERDOWN
                        d(0) = "last Power Down"
                        'date
                        hr = (data(eventPtr + 3) And 31)
                        ' Payload bytes 3 and 2 are the date, masked to 5 and 6 bits as in the
                        ' record timestamp.
                        min = (data(eventPtr + 2) And 63)
                        d(1) = Hex(hr) & "/" & Hex(min) & " @ " 'DD/MM
                        'time
                        hr = (data(eventPtr + 0) And 127)
                        min = (data(eventPtr + 1) And 31)
                        ' Payload byte 1 (5 bits) is printed first and byte 0 (7 bits) second,
                        ' joined by a colon.
                        d(1) &= Hex(min).PadLeft(2, "0") & ":" & Hex(hr).PadLeft(2, "0")

                    Case EVENT_SOFTWAREWDT
                        d(0) = "* Software WDT *"
                    Case EVENT_DTMFTIMELOCK
                        d(0) = "DTMF Time Lock"
                        thisByte = data(eventPtr)
                        ' Only the low two bits matter. A value of 2 or 3 leaves the detail column
                        ' empty.
                        thisByte = thisByte And 3
                        If thisByte = 0 Then
                            d(1) = "Timer Expired"
                        ElseIf thisByte = 1 Then
                            d(1) = "Timer Started"
                        End If

                    Case EVENT_AUTORESTORE
                        d(0) = "Auto Restore Timer"
                        ' Little-endian count from payload bytes 1-2.
                        tempUS = BitConverter.ToUInt16(data, eventPtr + 1)
                        ' Count times 4 ticks of 0.005 s, in minutes. For example, 3000 × 4 ×
                        ' 0.005 / 60 = 1.0, shown as "01.0".
                        tempd = tempUS * 4 * 0.005 / 60

                        ' The low nibble picks the state. Values 3, 5-7 and 9-15 leave the detail
                        ' column empty.
                        hr = data(eventPtr) And &HF
                        If hr = 1 Then
                            d(1) = "Timer Started    Auto Restore Time: " & tempd.ToString("00.0") & " mins"
                        ElseIf hr = 2 Then
                            d(1) = "Timer Reset"
                        ElseIf hr = 4 Then
                            d(1) = "Timer Paused"  'set when Mxio board resets and when a manual throw is interrupted.
                        ElseIf hr = 0 Then
                            d(1) = "Timer Stopped"  'set on valid pressure switch complete when auto returning
                        ElseIf hr = 8 Then
                            d(1) = "Auto Restore Elapsed"  'set when timer interval is exceeded
                        End If

                    Case EVENT_INPUTCHANGE
                        d(0) = "Input Change"
                        ' Payload byte 0 is the input number. It names the input here and picks
                        ' the bit tested in both state words below.
                        tempstr = decodeInput(data(eventPtr))

                        d(1) = " Input: " & tempstr & " _ Previous: "
                        ' Previous state word from payload bytes 1-2, and the current word follows
                        ' at bytes 3-4.
                        tempUS = BitConverter.ToUInt16(data, eventPtr + 1) 'low && high byte
                        tempstr = "ON "
                        ' A set bit reads as OFF. For input 3 with a word of 0x0008, this prints
                        ' OFF.
                        If tempUS And (1 << CInt(data(eventPtr))) Then tempstr = "OFF "
                        d(1) &= tempstr

                        tempUS = BitConverter.ToUInt16(data, eventPtr + 3)
                        tempstr = "ON "
                        If tempUS And (1 << CInt(data(eventPtr))) Then tempstr = "OFF "
                        d(1) &= " _ Current: " & tempstr

                        'Outputs
                        sec = Not (data(eventPtr + 6))
                        ' Output bytes sit at payload 5-6 here, and byte 6 is printed first.
                        hr = Not (data(eventPtr + 5))
                        d(1) &= " Outputs: " & Hex(sec).PadLeft(2, "0") & Hex(hr).PadLeft(2, "0")

                    Case EVENT_MANUALOVERRIDE
                        d(0) = "Manual Override"

                        d(1) = "Override: "
                        tempstr = "OFF "
                        ' Bit 0 of payload byte 0 is the override state, and inputs and outputs
                        ' follow in bytes 1-4.
                        If data(eventPtr) And &H1 Then tempstr = "ON "
                        d(1) &= tempstr

                        'Inputs
                        sec = Not (data(eventPtr + 2))
                        hr = Not (data(eventPtr + 1))
                        d(1) &= "  Inputs: " & Hex(sec).PadLeft(2, "0") & Hex(hr).PadLeft(2, "0")

                        'Outputs
                        sec = Not (data(eventPtr + 4))
                        hr = Not (data(eventPtr + 3))
                        d(1) &= "  Outputs: " & Hex(sec).PadLeft(2, "0") & Hex(hr).PadLeft(2, "0")

                    Case EVENT_STARTTHROW
                        d(0) = "Throw Request"
                        ' Bit 7 tells a started throw from a refused one, and the two branches
                        ' read different flag bits from the same byte.
                        If data(eventPtr) And &H80 Then
                            'Throw Started 
                            tempstr = "Normal "
                            If data(eventPtr) And &H1 Then tempstr = "Reverse "

                            d(1) = "_Throw " & tempstr & "Started  "
                            tempstr = "False "
                            If data(eventPtr) And &H10 Then tempstr = "True "
                            d(1) &= "_Is Manual Override: " & tempstr

                            tempstr = "False "
                            ' A set bit 6 also renames the row, so auto returns are listed under
                            ' their own name.
                            If data(eventPtr) And &H40 Then 'TS_THROW_IS_AUTO_RETURNING
                                tempstr = "True "
                                d(0) = "Auto Return Request"
                            End If
                            d(1) &= " _Is Auto Returning? : " & tempstr

                            'Outputs
                            sec = Not (data(eventPtr + 1))
                            ' Output bytes at payload 1-2, with byte 2 printed first.
                            hr = Not (data(eventPtr + 2))
                            d(1) &= " Outputs:" & Hex(hr).PadLeft(2, "0") & Hex(sec).PadLeft(2, "0")

                        Else 'Throw/Action not started why?
                            ' The refusal reasons come from bits 5, 4 and 2. Any mix of them may
                            ' be set, and each is printed.
                            d(1) = "Throw Not Started  _Throw In Progress: "
                            tempstr = "False "
                            If data(eventPtr) And &H20 Then tempstr = "True  "
                            d(1) &= tempstr & "_Manual Override: "

                            tempstr = "False "
                            If data(eventPtr) And &H10 Then tempstr = "True  " 'THROW_MANUAL_OVERRIDE
                            d(1) &= tempstr & "_Throw Disabled: "

                            tempstr = "False "
                            If data(eventPtr) And &H4 Then tempstr = "True "
                            d(1) &= tempstr

                            'Outputs
                            sec = Not (data(eventPtr + 1))
                            hr = Not (data(eventPtr + 2))
                            d(1) &= " Outputs: " & Hex(hr).PadLeft(2, "0") & Hex(sec).PadLeft(2, "0")

                        End If
                        'Throw starting

                    Case EVENT_MOTORSTARTERDELAY
                        d(0) = "Motor Starter Delay Elapse"
                        tempstr = "Normal "
                        If data(eventPtr) And &H1 Then tempstr = "Reverse "

                        d(1) = "Throw: " & tempstr
                        tempUS = BitConverter.ToUInt16(data, eventPtr + 1)
                        ' The delay counts 0.005 s ticks. For example, 200 gives 1.000 Seconds
                        ' with the N3 format.
                        tempd = tempUS * 0.005

                        d(1) &= " Delay Time: " & tempd.ToString("N3") & " Seconds"

                    Case EVENT_THROWDISABLE
                        d(0) = "Throw Disable"
                        d(1) = "Is Throw Disabled? "
                        tempstr = " No "
                        ' Any nonzero payload byte counts as disabled.
                        If data(eventPtr) And &HFF Then tempstr = " Yes "
                        d(1) &= tempstr

                        'Outputs
                        sec = Not (data(eventPtr + 1))
                        hr = Not (data(eventPtr + 2))
                        d(1) &= " Outputs: " & Hex(hr).PadLeft(2, "0") & Hex(sec).PadLeft(2, "0")
                        'disable

                    Case EVENT_THROWTIMEOUT
                        d(0) = "Throw Timeout"

                        d(1) = "Throw Normal  "
                        ' Bit 0 picks the direction and bit 3 the auto-return flag.
                        If data(eventPtr) And &H1 Then d(1) = "Throw Reverse  "

                        tempstr = " False "
                        If data(eventPtr) And &H8 Then tempstr = " True " 'TS_THROW_IS_AUTO_RETURNING
                        d(1) &= " AutoReturn: " & tempstr

                        'Timeout value
                        tempUS = BitConverter.ToUInt16(data, eventPtr + 1)
                        ' 0.005 s ticks from payload bytes 1-2. The outputs then come from bytes
                        ' 3-4, not 1-2 as in most cases.
                        tempd = tempUS * 0.005

                        d(1) &= " Programmed Timeout: " & tempd.ToString("N3") & " Seconds"

                        'Outputs
                        sec = Not (data(eventPtr + 3))
                        hr = Not (data(eventPtr + 4))
                        d(1) &= " Outputs: " & Hex(hr).PadLeft(2, "0") & Hex(sec).PadLeft(2, "0")


                    Case EVENT_THROWCOMPLETE
                        d(0) = "Throw Complete"
                        tempstr = "Normal "
                        ' Four flags from bits 0-3 of payload byte 0, printed in bit order.
                        If data(eventPtr) And &H1 Then tempstr = "Reverse "

                        d(1) = "_Throw: " & tempstr & "_Crossover: "
                        tempstr = "False "
                        If data(eventPtr) And &H2 Then tempstr = "True "

                        d(1) &= tempstr & "_DTMF Output: "
                        tempstr = "False "
                        If data(eventPtr) And &H4 Then tempstr = "True "  'THROW_DTMF_LIMITED
                        d(1) &= tempstr & "_Was Auto Returning?: "
                        tempstr = "False "
                        If data(eventPtr) And &H8 Then tempstr = "True "  'THROW_AUTO_RETURN_COMPLETE
                        d(1) &= tempstr

                    Case EVENT_VALVEOFF
                        d(0) = "Valve Output Off"
                        ' Only the single values 1, 2, 4 and 8 get a name. Any other value, 3
                        ' included, leaves just the outputs text.
                        Select Case data(eventPtr)
                            Case 1  'TS_VALVE_NORMAL
                                d(1) = " Normal Valve "
                            Case 2
                                d(1) = " AUX Normal Valve "
                            Case 4
                                d(1) = " Reverse Valve "
                            Case 8
                                d(1) = " AUX Reverse Valve "

                            Case 3
                                'Both the normal and reverse valve have set this event.
                        End Select

                        'Outputs
                        sec = Not (data(eventPtr + 1))
                        hr = Not (data(eventPtr + 2))
                        d(1) &= " Outputs: " & Hex(hr).PadLeft(2, "0") & Hex(sec).PadLeft(2, "0")
                    Case EVENT_PRESSURESWITCHCOMPLETE
                        d(0) = " Pressure Switch Complete "
                        tempstr = " False"
                        ' Bit 0 tells normally closed, and the input bytes follow at payload 1-2.
                        If data(eventPtr) And &H1 Then tempstr = " True"
                        d(1) = "Is Switch Normal Closed? " & tempstr

                        'Inputs
                        sec = Not (data(eventPtr + 1))
                        hr = Not (data(eventPtr + 2))
                        d(1) &= " Inputs: " & Hex(hr).PadLeft(2, "0") & Hex(sec).PadLeft(2, "0")

                    Case EVENT_AUXPRESSURESWITCHCOMPLETE
                        d(0) = " AUX Pressure Switch Complete "
                        tempstr = " False"
                        If data(eventPtr) And &H1 Then tempstr = " True"
                        d(1) = "Is Switch Normal Closed? " & tempstr

                        'Inputs
                        sec = Not (data(eventPtr + 1))
                        hr = Not (data(eventPtr + 2))
                        d(1) &= " Inputs: " & Hex(hr).PadLeft(2, "0") & Hex(sec).PadLeft(2, "0")

                    Case EVENT_POSITIONCHAGE
                        d(0) = "Position Output"
                        tempstr = "None "
                        d(1) = "_Previous: "

                        ' The low nibble is the previous position and the high nibble the current
                        ' one. Within each, Normal is tested before Reverse and Reverse before
                        ' Gapped, and no bit set gives "None".
                        If data(eventPtr) And &H1 Then
                            tempstr = "Normal "
                        ElseIf data(eventPtr) And &H2 Then
                            tempstr = "Reverse "
                        ElseIf data(eventPtr) And &H4 Then
                            tempstr = "Gapped "
                        End If
                        d(1) &= tempstr

                        tempstr = "None "
                        If data(eventPtr) And &H10 Then
                            tempstr = "Normal "
                        ElseIf data(eventPtr) And &H20 Then
                            tempstr = "Reverse "
                        ElseIf data(eventPtr) And &H40 Then
                            tempstr = "Gapped "
                        End If
                        d(1) &= "_Current: " & tempstr

                        'Outputs
                        sec = Not (data(eventPtr + 1))
                        hr = Not (data(eventPtr + 2))
                        d(1) &= " Outputs: " & Hex(hr).PadLeft(2, "0") & Hex(sec).PadLeft(2, "0")

                    Case EVENT_BATTERYVOLTAGE
                        d(0) = "Battery Voltage "
                        ' A single-line If with Else If chains, so bit 0 wins over bit 1 and bit 1
                        ' over bit 2. With none set, the text starts straight at the voltage.
                        If (data(eventPtr) And 1) = 1 Then d(1) = "Voltage Warning: " Else If (data(eventPtr) And 2) = 2 Then d(1) = "Voltage Fault: " Else If (data(eventPtr) And 4) = 4 Then d(1) = "Voltage Okay: "
                        ' The three voltage bytes are printed in decimal: the reading at payload
                        ' 1, the warning threshold at 3 and the fault threshold at 2.
                        d(1) &= data(eventPtr + 1) & "V Warning Threshold: " & data(eventPtr + 3) & " V  Fault Threshold: " & data(eventPtr + 2) & " V"

                    Case EVENT_THROWNOTCOMPLETE
                        d(0) = "Throw Not Complete"
                        'last byte is count

                    Case EVENT_FAULTINDICATION
                        ' The lowest set bit of payload byte 0 names the fault. With no bit set,
                        ' the name is empty because tempstr was cleared for this record.
                        d(0) = "Fault Indication"
                        'reg name, previous, current, output bits

                        If data(eventPtr) And &H1 Then
                            tempstr = "loopback "
                        ElseIf data(eventPtr) And &H2 Then
                            tempstr = "Voltage "
                        ElseIf data(eventPtr) And &H4 Then
                            tempstr = "Throw Timeout "
                        ElseIf data(eventPtr) And &H8 Then
                            tempstr = "Prox "
                        ElseIf data(eventPtr) And &H10 Then
                            tempstr = "Correspondence "
                        ElseIf data(eventPtr) And &H20 Then
                            tempstr = "Remote Correspondence "
                        ElseIf data(eventPtr) And &H40 Then
                            tempstr = "Remote Heartbeat Timeout "
                        End If
                        d(1) = tempstr & "Fault _Previous: "
                        tempstr = "Off"
                        ' The whole payload byte 0 masks the previous byte (payload 1) and the
                        ' current byte (payload 3 is outputs, so current is payload 2). Any common
                        ' set bit gives On.
                        If data(eventPtr) And data(eventPtr + 1) Then tempstr = "On"
                        d(1) &= tempstr & " _Current "

                        tempstr = "Off"
                        If data(eventPtr) And data(eventPtr + 2) Then tempstr = "On"
                        d(1) &= tempstr

                        'Outputs
                        sec = Not (data(eventPtr + 3))
                        hr = Not (data(eventPtr + 4))
                        d(1) &= " Outputs: " & Hex(hr).PadLeft(2, "0") & Hex(sec).PadLeft(2, "0")

                    Case EVENT_LOOPBACKERROR
                        'merge into one event
                        d(0) = "Loopback Fault"

                        'Outputs
                        d(1) = "Outputs: "
                        ' Outputs come from payload 0-1 and loopbacks from 2-3, each inverted with
                        ' the higher byte printed first.
                        sec = Not (data(eventPtr))
                        hr = Not (data(eventPtr + 1))
                        d(1) &= Hex(hr).PadLeft(2, "0") & Hex(sec).PadLeft(2, "0")

                        'Loopbacks
                        sec = Not (data(eventPtr + 2))
                        hr = Not (data(eventPtr + 3))
                        d(1) &= " Loopback: " & Hex(hr).PadLeft(2, "0") & Hex(sec).PadLeft(2, "0")

                    Case EVENT_MAINTENANCELOCKOUT
                        d(0) = "Maintenance Lockout "
                        tempstr = " False "
                        ' The lockout flag is bit 0 of payload byte 2, while the outputs use bytes
                        ' 0-1.
                        If data(eventPtr + 2) And 1 Then tempstr = " True "
                        d(1) = "Lockout Enabled? " & tempstr

                        'outputs
                        sec = Not (data(eventPtr))
                        hr = Not (data(eventPtr + 1))
                        d(1) &= " Outputs: " & Hex(hr).PadLeft(2, "0") & Hex(sec).PadLeft(2, "0")
                    Case EVENT_RTCERROR
                        d(0) = "Timekeeping Error "
                    Case EVENT_DATETIMECHANGE

                        d(0) = "Date/Time Change "

                    Case EVENT_CONFIGINIT
                        ' This record puts configuration values in bytes 1-10 where other records
                        ' keep the timestamp. They are read from the record start, and words are
                        ' printed with the higher byte first, so bytes 3-4 = 0x34, 0x12 show as
                        ' 1234.
                        d(0) = "Initial Configuration"
                        'The MX stores the initial configuration value twice at address 0 and 16.  If they are different the MX generates this event

                        d(1) = "Bitfield: " & Hex(data(cnt1 - 15)).PadLeft(2, "0")
                        d(1) &= " Debounce: " & Hex(data(cnt1 - 14)).PadLeft(2, "0")
                        d(1) &= " Normal Timeout: " & Hex(data(cnt1 - 12)).PadLeft(2, "0") & Hex(data(cnt1 - 13)).PadLeft(2, "0")
                        d(1) &= " Reverse Timeout: " & Hex(data(cnt1 - 10)).PadLeft(2, "0") & Hex(data(cnt1 - 11)).PadLeft(2, "0")
                        d(1) &= " Pressure Switch " & Hex(data(cnt1 - 8)).PadLeft(2, "0") & Hex(data(cnt1 - 9)).PadLeft(2, "0")
                        d(1) &= " Prox Debounce: " & Hex(data(cnt1 - 6)).PadLeft(2, "0") & Hex(data(cnt1 - 7)).PadLeft(2, "0")

                        ' Blanks the timestamp column, because bytes 1-6 of this record are not a
                        ' time.
                        kDateTimeColumn = False

                    Case EVENT_CONFIGCHANGE
                        d(0) = "Configuration Change"
                        ' The address bytes are printed in stored order: payload 0 first, then
                        ' payload 1.
                        d(1) = " Address: " & Hex(data(eventPtr)).PadLeft(2, "0") & Hex(data(eventPtr + 1)).PadLeft(2, "0")
                        d(1) &= " Bytes: " & Hex(data(eventPtr + 2)).PadLeft(2, "0")

                    Case EVENT_REMOTECOMMANDRECEIVED
                        d(0) = "Remote Command Received"
                        ' Big-endian code from payload bytes 0-1. For example, 0x12, 0x34 gives 18
                        ' × 256 + 52 = 4660, which is 0x1234.
                        commandCode = data(eventPtr) * 256 + data(eventPtr + 1)
                        tempstr = DefineCommand(commandCode)
                        d(1) = " Command: " & tempstr

                    Case EVENT_SENDREMOTECOMMAND
                        d(0) = "Send Remote Command"
                        commandCode = data(eventPtr) * 256 + data(eventPtr + 1)
                        tempstr = DefineCommand(commandCode)
                        d(1) = " Command: " & tempstr

                    Case EVENT_REMOTECOMMANDTIMEOUT
                        d(0) = "Remote Command Fail - No Response"

                    Case 255
                        ' No row is added for type 255.
                        isValidEvent = False

                    Case Else
                        d(0) = "Undefined"
                        ' Unknown types show payload bytes 0-4 as raw hex so that nothing is lost.
                        d(1) = "Data :" & Hex(data(eventPtr)).PadLeft(2, "0") & Hex(data(eventPtr + 1)).PadLeft(2, "0") & Hex(data(eventPtr + 2)).PadLeft(2, "0") & Hex(data(eventPtr + 3)).PadLeft(2, "0") & Hex(data(eventPtr + 4)).PadLeft(2, "0")
                End Select


                If isValidEvent = True Then
                    ' The columns are, in order: type in hex, timestamp, event name, details and
                    ' the raw record.
                    lvi = lstEventLog.Items.Add(Hex(eventType).PadLeft(2, "0"))
                    If Not kDateTimeColumn Then m = ""
                    lvi.SubItems.Add(m)
                    lvi.SubItems.Add(d(0))
                    lvi.SubItems.Add(d(1))
                    lvi.SubItems.Add(bt)

                End If
            Next

        Catch ex As Exception

        End Try
    End Sub

#End Region


#Region "bit maps"

    ''' <summary>
    ''' One handler serves all sixteen boxes. It writes box N's state into bit N-1 of g_bitfield, so
    ''' chkbits1 is bit 0 and chkbits16 is bit 15 (0x8000).
    ''' </summary>
    Private Sub chkbits_CheckStateChanged(sender As Object, e As EventArgs) _
    Handles chkbits1.CheckStateChanged, chkbits2.CheckStateChanged, chkbits3.CheckStateChanged, chkbits4.CheckStateChanged, chkbits5.CheckStateChanged, chkbits6.CheckStateChanged, chkbits7.CheckStateChanged,
                chkbits8.CheckStateChanged, chkbits9.CheckStateChanged, chkbits10.CheckStateChanged, chkbits11.CheckStateChanged, chkbits12.CheckStateChanged, chkbits13.CheckStateChanged, chkbits14.CheckStateChanged,
                chkbits15.CheckStateChanged, chkbits16.CheckStateChanged, chkbits15.CheckedChanged

        Dim chk As CheckBox = DirectCast(sender, CheckBox)
        Dim bitNum As String
        ' The prefix chkbits is 7 characters long, so the rest of the name is the bit number, e.g.
        ' "12".
        bitNum = chk.Name.Substring(7, chk.Name.Length - 7)
        ' VB binds the subtraction tighter than the shift, so this is 1 << (N-1). The bit is
        ' cleared first and set again only if checked, so running twice for one change gives the
        ' same result.
        g_bitfield = g_bitfield And Not (1 << CByte(bitNum) - 1)
        If chk.Checked Then g_bitfield = g_bitfield Or (1 << CByte(bitNum) - 1)

        ' Option 15 enables the limited DTMF checkbox only while it is checked. Mono raises
        ' CheckedChanged, not CheckStateChanged, when FillCheckboxes sets Checked, so box 15
        ' answers both.
        If bitNum = "15" Then
            chkLimitedDTMF.Enabled = False
            If chk.Checked Then chkLimitedDTMF.Enabled = True
        End If
    End Sub

#End Region

#Region "Event Log Read"

    ''' <summary>
    ''' Acts as a toggle. The first click starts a read, and a second click clears blnReadLog, which
    ''' the worker loop checks on each pass.
    ''' </summary>
    Private Sub tsbReadLog_Click(sender As Object, e As EventArgs) Handles tsbReadLog.Click
        If Not CheckNetworkConnect() Then Exit Sub

        blnReadLog = Not blnReadLog
        If blnReadLog Then
            ' If the worker is still busy finishing, the flag is put back so that the toggle stays
            ' in step with the button.
            If BackgroundWorkerEventLog.IsBusy <> True Then
                lstEventLog.Items.Clear()
                tsbReadLog.Text = "Stop Read"
                BackgroundWorkerEventLog.RunWorkerAsync()
            Else
                blnReadLog = False
            End If
        End If
    End Sub

    Private Sub BackgroundWorkerEventLog_ProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorkerEventLog.ProgressChanged
        ' Blocks that arrive after a cancellation request are dropped.
        If BackgroundWorkerEventLog.CancellationPending Then Exit Sub

        ' The block comes with its report: by the time this runs, the worker may already have
        ' put the next block in g_EventBytes.
        FillEventLog(e.UserState)

    End Sub

    'Passes up to ProgressChanged every time a block of events is read.
    'After all events are read the flag is cleared so this sub ends.
    Private Sub BackgroundWorkerEventLog_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerEventLog.DoWork
        'This BGW runs on a separate thread to allow a manual stop.

        _EthernetCom = New EthernetCom
        ' start first holds the 4-byte event pointer and later the bytes of each block address.
        Dim start() As Byte
        Dim data() As Byte
        Dim eventAddr As Integer = 0
        Dim commFault As Boolean = False
        Dim startAddr As Long
        Dim Initial As Boolean = True
        Dim chunk As Byte
        ' Counts consecutive reads that return fewer bytes than asked, and four in a row end the
        ' walk.
        Dim shortReads As Byte = 0

        Try
            ' Exit Sub here and below still runs the Finally, so blnReadLog is cleared on every
            ' way out.
            If BackgroundWorkerEventLog.CancellationPending Then Exit Sub
            'Is this the first log read since power up
            If g_IsNewProtocol Then
                ' The new protocol counts 16-bit words, so 2 words give the same 4 bytes that the
                ' V1 read asks for by byte count.
                start = TCPRead(0, 2, 3, commFault)  'read current event pointer 0x0000
            Else
                start = TCPRead_V1(0, 4, 0, commFault)  'read current event pointer 0x0000
            End If
            ' A communication failure on the pointer read ends the worker before any block is
            ' read.
            If commFault Then Exit Sub

            'Event pointer stored little endian LSB, MSB.  Convert to Int32.
            If start.Length = 4 Then eventAddr = BitConverter.ToInt32(start, 0) Else Exit Sub
            ' startAddr keeps the starting pointer so the loop can tell when it has wrapped round.
            startAddr = eventAddr

            ' Each pass reads one block below the last, until the flag is cleared, four short
            ' reads occur, or the pointer wraps back to the start.
            Do While blnReadLog
                'Anytime the read fails repeatedly, stop trying to read.

                If shortReads >= 4 Then Exit Do

                ' Each block is 64 bytes, four 16-byte records.
                ' FillEventLog steps by 16, so the size has to stay a multiple of 16.
                chunk = &H40

                'If event address is 0 then the last event was the first event in memory.  Set the current pointer to the last event.
                If eventAddr = 0 Then
                    'MxDevice g_EventLastAddr = 0x20000 = 131072.  Numbers of location is x20000 
                    eventAddr = 131072
                Else
                    ' Fewer than 64 bytes remain below eventAddr, so only the records left are read.
                    ' With eventAddr = 48 the block is 48 bytes down to address 0, and the next pass
                    ' wraps to 131072.
                    If (eventAddr - &H40) < 0 Then
                        ' Rounds the remaining space down to whole records, so a pointer of 48
                        ' gives a 48-byte block.
                        chunk = CByte(eventAddr / 16)
                        chunk = CByte(chunk * 16)
                    End If
                End If

                ' Once a block has been shown, reaching the starting pointer again means the walk
                ' has wrapped round the whole log. Initial keeps the first pass, whose eventAddr
                ' equals the start, from ending the read.
                If Not Initial Then If eventAddr = startAddr Or eventAddr - startAddr = 131072 Then Exit Sub
                ' The last block stops at the starting pointer, which need not be a multiple of 64.
                If Not Initial And eventAddr > startAddr And eventAddr - chunk < startAddr Then chunk = CByte(eventAddr - startAddr)
                ' The pointer is moved down before the read, so each request covers eventAddr -
                ' chunk up to just below the previous eventAddr and the log is walked downwards
                ' through memory.
                eventAddr = eventAddr - chunk
                ' Little-endian bytes of the new block address. Byte 2 tells whether the address
                ' is 0x10000 or above.
                start = BitConverter.GetBytes(eventAddr)

                If g_IsNewProtocol Then
                    ' start(2) holds bits 16-23 of the byte address, so addresses from 0x10000 up
                    ' use the upper-bank command and only the low 16 bits are sent. For eventAddr =
                    ' 0x1FFC0 this sends 0xFFC0 with command 0x43.
                    If start(2) Then
                        ' chunk / 2 converts the byte count to words, so 64 bytes are asked for as
                        ' 32 words.
                        data = TCPRead(CUShort(eventAddr And &HFFFF), CByte(chunk / 2), &H43, commFault)
                    Else
                        data = TCPRead(CUShort(eventAddr And &HFFFF), CByte(chunk / 2), &H42, commFault)
                    End If
                Else
                    If start(2) Then
                        ' V1 takes the count in bytes and uses commands 2 and 1 for the upper and
                        ' lower 64 KB.
                        data = TCPRead_V1(CUShort(eventAddr And &HFFFF), chunk, &H2, commFault)
                    Else
                        data = TCPRead_V1(CUShort(eventAddr And &HFFFF), chunk, &H1, commFault)
                    End If
                End If

                ' A failed block read ends the whole read, not just this block.
                If commFault Then Exit Sub
                'Copy all of the event to the global buffer and report progress to populate the listview
                If data.Length = chunk Then
                    ' g_EventBytes keeps the latest full block, while the list is filled from the
                    ' array passed with the report.
                    g_EventBytes = data
                    shortReads = 0
                    ' ReportProgress runs ProgressChanged on the UI thread, which decodes
                    ' the block sent with it into the list.
                    BackgroundWorkerEventLog.ReportProgress(0, data) 'This upload the values through the progress change sub
                    Initial = False
                Else
                    ' shortReads counts consecutive short replies here and any good block resets it.
                    ' eventAddr has already moved down, so a short block is not asked for again.
                    shortReads += 1
                End If

            Loop

        Catch ex As Exception
            blnReadLog = False
        Finally
            ' Runs after the normal end, Exit Sub, Exit Do and exceptions, so the next Read Log
            ' click always starts from a cleared flag.
            blnReadLog = False
        End Try
    End Sub

    ''' <summary>
    ''' Leaving the tab ends the worker loop at its next check.
    ''' </summary>
    Private Sub tabEventLog_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabEventLog.Leave
        ' Stops a running read as a second click on Read Log does.
        blnReadLog = False
    End Sub

    ''' <summary>
    ''' Writes the list to a text file of the user's choosing. Cancelling the dialog writes nothing.
    ''' </summary>
    Private Sub tsbExportLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbExportLog.Click
        Dim line As String
        dlgSaveFile.Filter = "Text File|*.txt"
        dlgSaveFile.Title = "Select file save location"
        dlgSaveFile.FileName = ""
        If dlgSaveFile.ShowDialog() <> DialogResult.OK Then Exit Sub
        Try
            ' One line a row, its columns separated by tabs.
            FileOpen(1, dlgSaveFile.FileName, OpenMode.Output)
            ' Each row is the item text followed by its four subitems, so each line has five
            ' tab-separated fields.
            For Each lvi As ListViewItem In lstEventLog.Items
                line = lvi.Text
                For idx = 1 To lvi.SubItems.Count - 1
                    line &= vbTab & lvi.SubItems(idx).Text
                Next
                PrintLine(1, line)
            Next
            WriteStatus("Log Exported")
        Catch ex As Exception
            WriteStatus("Export Error")
        Finally
            ' Closes file number 1 whether or not the writing threw.
            FileClose(1)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after DoWork ends for any reason, and restores the toggle button for
    ''' the next read.
    ''' </summary>
    Private Sub BackgroundWorkerEventLog_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorkerEventLog.RunWorkerCompleted
        blnReadLog = False
        tsbReadLog.Text = "Read Log"
    End Sub

#End Region

#Region "Read Write Parameters"

    ''' <summary>
    ''' Refresh repaints the status bar at once, so a message shows even while the UI thread then
    ''' blocks in a network read.
    ''' </summary>
    Public Sub WriteStatus(message As String)
        tssUserMessage.Text = message
        StatusStrip1.Refresh()
    End Sub

    ''' <summary>
    ''' Reads the 46-byte parameter block on the UI thread and spreads it over the settings
    ''' controls. Most timers are 16-bit little-endian counts of 0.005 s ticks.
    ''' </summary>
    Private Sub tsbReadParameters_Click(sender As Object, e As EventArgs) Handles tsbReadParameters.Click
        Dim bytes As Byte
        Dim commFault As Boolean

        Dim us As UInt16
        Dim data() As Byte
        Try
            ' Disabled to stop re-entry during the blocking read. The Finally turns it back on
            ' after every exit, including Exit Sub.
            tsbReadParameters.Enabled = False
            ' 0x17 = 23 words, or 46 bytes.
            bytes = &H17
            commFault = False
            If Not CheckNetworkConnect() Then Exit Sub
            WriteStatus("Reading...")

            If g_IsNewProtocol Then
                ' Word address 19 is byte address 38 (0x26), the same place the V1 read starts at
                ' by byte address.
                data = TCPRead(19, bytes, 3, commFault)
            Else
                data = TCPRead_V1(&H26, bytes * 2, 0, commFault)
            End If

            ' From here bytes is the expected length in bytes, 46, for either protocol.
            bytes *= 2
            If commFault Then Exit Sub

            ' Every offset below up to 45 is valid only when the whole block has arrived.
            If data.Length <> bytes Then
                MessageBox.Show("read error")
                WriteStatus("Read Error")
                Exit Sub
            End If

            ' Bytes 0-1 give the sixteen option bits. FillCheckboxes then shows them on the
            ' chkbits boxes.
            g_bitfield = BitConverter.ToUInt16(data, 0)
            FillCheckboxes()
            ' Single bytes 2 and 7-10 are 0.005 s ticks. For example, 20 gives 0.1 s.
            txtInputDebounce.Value = data(2) * 0.005

            txtNormalDebounce.Value = data(7) * 0.005
            txtReverseDebounce.Value = data(8) * 0.005
            txtAUXNormalDebounce.Value = data(9) * 0.005
            txtAUXReverseDebounce.Value = data(10) * 0.005
            Dim tempd As Double
            ' Each word from offset 18 to 38 is a tick count. For example, 2000 × 0.005 gives 10
            ' seconds.
            us = BitConverter.ToUInt16(data, 18)
            tempd = us * 0.005
            txtThrowNormal.Value = tempd.ToString()
            us = BitConverter.ToUInt16(data, 20)
            tempd = us * 0.005
            txtThrowReverse.Value = tempd.ToString()
            us = BitConverter.ToUInt16(data, 22)
            tempd = us * 0.005
            txtMotorStarter.Value = tempd.ToString()

            us = BitConverter.ToUInt16(data, 24)
            tempd = us * 0.005
            txtKeepalive.Value = tempd.ToString()
            txtVoltageFault.Value = data(26).ToString()
            txtVoltageWarning.Value = data(27).ToString()

            us = BitConverter.ToUInt16(data, 28)
            tempd = us * 0.005
            txtProxDebounce.Value = tempd.ToString()

            us = BitConverter.ToUInt16(data, 30)
            tempd = us * 0.005
            txtAUXKeepalive.Value = tempd.ToString()

            us = BitConverter.ToUInt16(data, 32)
            tempd = us * 0.005
            txtGappedBlinkTime.Value = tempd.ToString()

            us = BitConverter.ToUInt16(data, 34)
            tempd = us * 0.005
            txtThrowDisableDebounce.Value = tempd.ToString()

            us = BitConverter.ToUInt16(data, 36)
            tempd = us * 0.005
            txtLOSTimer.Value = tempd.ToString()

            us = BitConverter.ToUInt16(data, 38)
            tempd = us * 0.005
            txtDTMFPulseTime.Value = tempd.ToString()

            us = BitConverter.ToUInt16(data, 40)
            ' The two time-lock and auto-restore words are in 4-tick units shown as minutes,
            ' matching the auto-restore event decoding. For example, 3000 gives 1.0.
            tempd = us * 4 * 0.005 / 60
            txtDTMFTimeLock.Value = tempd.ToString()

            us = BitConverter.ToUInt16(data, 42)
            tempd = us * 4 * 0.005 / 60
            txtAutoRestore.Value = tempd.ToString()

            ' Byte 44 is a single-byte tick count, and byte 45 holds the DTMF mode bits.
            tempd = data(44) * 0.005
            txtDelayAnnounceCounter.Value = tempd.ToString()

            chkLimitedDTMF.Checked = False

            If (data(45) And 1) > 0 Then chkLimitedDTMF.Checked = True  'bit 0 = limited.  Bit 7 = full
            WriteStatus("Read Successful")

        Catch ex As Exception
            WriteStatus("Read Error")
        Finally
            ' Runs on every path out of the Try, so the Read Parameters button never stays
            ' disabled.
            tsbReadParameters.Enabled = True
        End Try

    End Sub

#End Region

End Class
