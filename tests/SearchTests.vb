Imports FendaNix

Public Class SearchTests
    <Fact>
    Public Sub SearchListsTheControllerOnce()
        Click("btnSearch")
        ' Each row is flattened to IP|name|version, so one Equal checks both the row count and the
        ' row contents.
        Dim rows = OnUi(Function() CType(Find("lstUDPSearch"), ListView).Items.Cast(Of ListViewItem).Select(Function(r) r.Text & "|" & r.SubItems(1).Text & "|" & r.SubItems(2).Text).ToList())
        Assert.Equal({"198.18.0.2|SWITCH MACHINE 1|2.1"}, rows)
    End Sub

    <Fact>
    Public Sub ClickOnARowPicksThatController()
        PickController()
        Assert.Equal("Remote IP: 198.18.0.2", Text("statusRemoteIP"))
        Assert.Equal("198.18.0.2", Main.NetworkConfig.IP.ToString())
        Click("tsbReadParameters")
        Assert.Equal("Read Successful", Text("tssUserMessage"))
    End Sub

    <Fact>
    Public Sub WithNoControllerPickedDeviceJobsSayNoRemoteIPSelected()
        ' With the network flag off, a device job shows only the one message box and leaves the
        ' flag off. Messages is cleared first because the list is shared across tests.
        Main.g_NetworkEnabled = False
        Messages.Clear()
        Click("tsbReadParameters", "OK")
        Assert.Equal({"No Remote IP Selected"}, Messages)
        Assert.False(Main.g_NetworkEnabled)
    End Sub
End Class
