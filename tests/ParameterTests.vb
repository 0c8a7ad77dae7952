Imports FendaNix

Public Class ParameterTests
    ' A value for each of the 23 fields, each on the fields' 5 ms (or 4-tick minute) grid.
    Private Shared ReadOnly Values As New Dictionary(Of String, Decimal) From {
        {"txtInputDebounce", 0.05D}, {"txtNormalDebounce", 0.1D}, {"txtReverseDebounce", 0.15D},
        {"txtAUXNormalDebounce", 0.2D}, {"txtAUXReverseDebounce", 0.25D}, {"txtThrowNormal", 2.5D},
        {"txtThrowReverse", 3.5D}, {"txtMotorStarter", 1.25D}, {"txtKeepalive", 4.75D},
        {"txtVoltageFault", 20D}, {"txtVoltageWarning", 24D}, {"txtProxDebounce", 0.5D},
        {"txtAUXKeepalive", 5.5D}, {"txtGappedBlinkTime", 0.75D}, {"txtThrowDisableDebounce", 0.3D},
        {"txtLOSTimer", 7.5D}, {"txtDTMFPulseTime", 1.5D}, {"txtDTMFTimeLock", 1.5D},
        {"txtAutoRestore", 12.5D}, {"txtDelayAnnounceCounter", 1.2D}}

    ''' <summary>
    ''' Scale 1 writes the listed values and scale 0 writes zero into every listed field, so a later
    ''' read or open has to restore each of them.
    ''' </summary>
    Private Shared Sub SetFields(scale As Decimal, bits As UShort, limited As Boolean)
        OnUi(Sub()
                 For Each v In Values
                     CType(Find(v.Key), NumericUpDown).Value = v.Value * scale
                 Next
                 CType(Find("chkLimitedDTMF"), CheckBox).Checked = limited
             End Sub)
        ' The boxes are clicked, as a user does.
        For bit = 0 To 15
            ' Box N holds bit N-1, so bit 0 is chkbits1. A box is clicked only when its state
            ' differs from the wanted bit, because each click toggles it. With &HE5C3, bit 0 is
            ' set, so chkbits1 ends up checked.
            If OnUi(Function() CType(Find("chkbits" & (bit + 1)), CheckBox).Checked) <> ((bits And (1 << bit)) <> 0) Then Click("chkbits" & (bit + 1))
        Next
    End Sub

    Private Shared Function Fields() As String
        ' Values are formatted to three decimals so the snapshot compares as one string. The
        ' program's own g_bitfield is included, so the snapshot checks the bitfield itself and not
        ' just the boxes.
        Return OnUi(Function() String.Join(" ", Values.Keys.Select(Function(k) CType(Find(k), NumericUpDown).Value.ToString("0.000"))) &
                        " bits " & Main.g_bitfield & " limited " & CType(Find("chkLimitedDTMF"), CheckBox).Checked)
    End Function

    <Fact>
    Public Sub WriteThenReadBringsBackEveryField()
        PickController()
        ' &HE5C3 has bit 14 set, so box 15 is checked and the Limited DTMF box is enabled before
        ' the write.
        SetFields(1D, &HE5C3US, True)
        Dim written = Fields()
        Click("tsbWriteParameters")
        Assert.Equal("Write Successful", Text("tssUserMessage"))
        ' Everything is zeroed so that only a working read can bring the snapshot back.
        SetFields(0D, 0, False)
        Click("tsbReadParameters")
        Assert.Equal("Read Successful", Text("tssUserMessage"))
        Assert.Equal(written, Fields())
        ' Box 15, set by the read, enables Limited DTMF Only.
        Assert.True(OnUi(Function() Find("chkLimitedDTMF").Enabled))
    End Sub

    <Fact>
    Public Sub AFailedReadSaysReadError()
        PickController()
        ' Pointing at an address with no controller makes the read fail. The two "OK" answers
        ' close the windows that open while it fails.
        Main.NetworkConfig.IP = Net.IPAddress.Parse("198.18.0.9")
        Try
            Click("tsbReadParameters", "OK", "OK")
            Assert.Equal("Read Error", Text("tssUserMessage"))
        Finally
            ' The program is started once and shared by every test, so the working address must be
            ' restored for the tests that follow.
            Main.NetworkConfig.IP = Net.IPAddress.Parse("198.18.0.2")
        End Try
    End Sub

    <Fact>
    Public Sub OptionBoxesSetAndClearTheirBits()
        SetFields(1D, 0, False)
        Click("chkbits15")
        ' Box 15 maps to bit 14, giving &H4000.
        Assert.Equal(&H4000US, Main.g_bitfield)
        Assert.True(OnUi(Function() Find("chkLimitedDTMF").Enabled))
        Click("chkbits1")
        ' A second click on box 15 clears bit 14, leaving only bit 0 (&H1) and disabling Limited
        ' DTMF.
        Click("chkbits15")
        Assert.Equal(&H1US, Main.g_bitfield)
        Assert.False(OnUi(Function() Find("chkLimitedDTMF").Enabled))
    End Sub

    <Fact>
    Public Sub SaveThenOpenRestoresTheFields()
        ' A fresh GUID name keeps runs from reading each other's files.
        Dim file = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".iprg")
        SetFields(1D, &H8001US, True)
        Dim saved = Fields()
        ' The file name is the answer typed into the save dialog.
        Click("mnuSave", file)
        ' The third line is the 35-byte image: bitfield low first, input debounce 10 ticks, throw
        ' normal 500 ticks, ..., DTMF time lock 4500 at 25, limited DTMF flag last.
        Dim line = IO.File.ReadAllLines(file)(2).Trim(""""c)
        ' "0180" is &H8001 with its low byte first.
        Assert.Equal("01800AF401", line.Substring(0, 10))
        Assert.Equal("9411", line.Substring(50, 4))
        ' From hex offset 68 on is byte 34, the 35th and last byte of the image.
        Assert.Equal("01", line.Substring(68))
        SetFields(0D, 0, False)
        Click("mnuOpen", file)
        Assert.Equal(saved, Fields())
    End Sub

    <Fact>
    Public Sub AShortParameterLineLeavesLimitedDtmfAsItWas()
        Dim file = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".iprg")
        ' This image is 34 bytes long (66 zeros plus "C8"), one byte short, so it has no limited
        ' DTMF flag. Its one nonzero byte, C8 (200), loads as 1 at 5 ms per tick.
        IO.File.WriteAllLines(file, {"""19138 Switch Controller""", """Version Number: 1.0.0""", """" & New String("0"c, 66) & "C8"""})
        SetFields(0D, 0, True)
        Click("mnuOpen", file)
        Assert.True(OnUi(Function() CType(Find("chkLimitedDTMF"), CheckBox).Checked))
        Assert.Equal(1D, OnUi(Function() CType(Find("txtDelayAnnounceCounter"), NumericUpDown).Value))
    End Sub
End Class
