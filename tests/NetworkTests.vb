Imports System.Reflection
Imports FendaNix

Public Class NetworkTests
    Private Shared Function Field(dialog As Form, name As String) As Control
        ' Searches the whole control tree and takes the first control with that name; a missing
        ' name throws.
        Return dialog.Controls.Find(name, True)(0)
    End Function

    Private Shared Sub WriteName(name As String, ParamArray more() As Object)
        PickController()
        ' The first answer handles the edit dialog by typing the name and pressing Write; any
        ' further answers follow it for later prompts.
        Dim answers As New List(Of Object) From {
            CType(Sub(dialog As Form)
                      Field(dialog, "txtNetBios").Text = name
                      CType(Field(dialog, "btnWrite"), Button).PerformClick()
                  End Sub, Action(Of Form))}
        answers.AddRange(more)
        Click("btnEdit", answers.ToArray())
    End Sub

    <Fact>
    Public Sub EditShowsTheSettingsAndWriteRenamesTheController()
        Dim shown As New List(Of String)
        PickController()
        Click("btnEdit", CType(Sub(dialog As Form)
                                   shown.AddRange({"txtIP", "txtSubnet", "txtGateway", "txtNetBios", "lblMAC"}.Select(Function(n) Field(dialog, n).Text))
                                   ' The read-only panel: the value beside the Subnet Mask and Gateway captions.
                                   shown.AddRange({"Label15", "Label14"}.Select(Function(n) Field(dialog, "Panel2").Controls.Cast(Of Control).First(Function(c) c.Left > 100 And c.Top = Field(dialog, n).Top).Text))
                                   CType(Field(dialog, "btnCancel"), Button).PerformClick()
                               End Sub, Action(Of Form)))
        ' These match the settings the controller starts with; the MAC is shown as six
        ' colon-separated hex pairs.
        Assert.Equal({"198.18.0.2", "255.255.255.0", "198.18.0.1", "SWITCH MACHINE 1", "00:50:C2:12:34:56", "255.255.255.0", "198.18.0.1"}, shown)
        Try
            WriteName("YARD EAST")
            ' An accepted write leaves the search list empty until the next search.
            Assert.Equal(0, OnUi(Function() CType(Find("lstUDPSearch"), ListView).Items.Count))
            Click("btnSearch")
            ' The search reply carries the full 16-byte name field, so the nine letters come back
            ' with seven trailing spaces.
            Assert.Equal("YARD EAST       ", OnUi(Function() CType(Find("lstUDPSearch"), ListView).Items(0).SubItems(1).Text))
        Finally
            ' Puts the starting name back, so the other tests find the controller as before.
            WriteName("SWITCH MACHINE 1")
        End Try
    End Sub

    <Fact>
    Public Sub ABadAddressIsNotWrittenAndOtherKeysAreDropped()
        Dim stays As Boolean
        Dim dropped As New List(Of Boolean)
        Messages.Clear()
        PickController()
        Click("btnEdit", CType(Sub(dialog As Form)
                                   Dim ip = Field(dialog, "txtIP")
                                   For Each key In "a9.-"
                                       Dim press As New KeyPressEventArgs(key)
                                       ' OnKeyPress is protected, so it is called through
                                       ' reflection; Handled set to True means the key was
                                       ' dropped.
                                       ip.GetType().GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ip, {press})
                                       dropped.Add(press.Handled)
                                   Next
                                   ' 300 is past the 255 an octet can hold, so Write must refuse
                                   ' the settings.
                                   Field(dialog, "txtGateway").Text = "198.18.0.300"
                                   CType(Field(dialog, "btnWrite"), Button).PerformClick()
                               End Sub, Action(Of Form)), "OK",
                         CType(Sub(dialog As Form)
                                   ' Runs only if the dialog comes back after the refusal.
                                   stays = True
                                   CType(Field(dialog, "btnCancel"), Button).PerformClick()
                               End Sub, Action(Of Form)))
        ' The only message is the refusal, answered by the OK in the answer list.
        Assert.Equal({"Network Config not written"}, Messages)
        Assert.True(stays)
        ' Letters and dashes are dropped; digits and dots are kept.
        Assert.Equal({True, False, False, True}, dropped)
        ' Unlike an accepted write, the refused one leaves the listed controller in place.
        Assert.Equal(1, OnUi(Function() CType(Find("lstUDPSearch"), ListView).Items.Count))
    End Sub
End Class

Public Class OfferedCallTests
    <Fact>
    Public Sub TCPCommunicateReturnsTheReplyAsHex()
        PickController()
        ' readBytes covers the 10-byte reply header plus the 12 bytes asked for.
        Dim config As New NetworkConfig With {.IP = Main.NetworkConfig.IP, .localIP = Main.NetworkConfig.localIP, .Port = 502, .Enabled = True, .formatstring = True, .readBytes = 12 + 10}
        ' A V1 read of 12 bytes of program data at 4: IP, netmask, gateway. Under Mono, Asc takes
        ' UTF-8, so the characters stay below 128.
        config.strTxData = String.Concat(New Byte() {0, 1, 0, 0, 0, 6, 1, 3, 0, 4, 0, 12}.Select(Function(b) Chr(b)))
        Assert.Equal("C6120002FFFFFF00C6120001", New EthernetCom().TCPCommunicate(config))
    End Sub

    <Fact>
    Public Sub TFTPGetFetchesAFileWhole()
        Dim name = Guid.NewGuid().ToString("N") & ".bin"
        Dim content = Enumerable.Range(0, 1300).Select(Function(i) CByte(i Mod 251)).ToArray()
        IO.File.WriteAllBytes(Path.Combine(Environment.GetEnvironmentVariable("FENDANIX_TFTP"), name), content)
        Dim local = Path.Combine(Path.GetTempPath(), name)
        ' The controller serves the 1300 bytes as blocks of 512, 512 and 276, each waiting for its
        ' ACK.
        Call New TFTPClient("198.18.0.2").Get(name, local)
        Assert.Equal(content, IO.File.ReadAllBytes(local))
    End Sub

    <Fact>
    Public Sub TheProbeReportsARefusedConnectAsASocketError()
        ' Nothing listens on port 503 of the stand-in.
        Assert.Throws(Of Net.Sockets.SocketException)(Function() New Form1.cliConnector().Connect(New Net.IPEndPoint(Net.IPAddress.Parse("198.18.0.2"), 503), 3000))
    End Sub

    <Fact>
    Public Sub MainProbesTheConfiguredAddress()
        Dim output As New StringWriter()
        Dim before = Console.Out
        ' Console output is captured around the call and put back even if the call throws.
        Console.SetOut(output)
        Try
            OnUi(Sub() Main.Main())
        Finally
            Console.SetOut(before)
        End Try
        ' Splitting on both CR and LF and dropping empties accepts either line ending; exactly
        ' these two lines may appear.
        Assert.Equal({"Attempting to connect to 198.18.0.2:502", "Connection Succeeded"}, output.ToString().Split({vbLf, vbCr}, StringSplitOptions.RemoveEmptyEntries))
    End Sub
End Class
