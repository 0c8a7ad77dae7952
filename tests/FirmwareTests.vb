Imports FendaNix

Public Class FirmwareTests
    ''' <summary>
    ''' Uploads land in the folder the controller was started with, so this variable must name that
    ''' folder for the byte-for-byte checks.
    ''' </summary>
    Private Shared ReadOnly Folder As String = Environment.GetEnvironmentVariable("FENDANIX_TFTP")

    Private Shared Function Firmware(size As Integer) As String
        Dim file = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".ifrm")
        Dim text As New Text.StringBuilder()
        While text.Length < size
            ' Each line is 42 characters shaped like a hex record, its address field being the
            ' text's length so far; the text is then cut to exactly size characters, so 3000 takes
            ' 72 lines with the last cut to 18.
            text.Append(":10" & (text.Length Mod 65536).ToString("X4") & "00" & New String("A"c, 32) & vbLf)
        End While
        IO.File.WriteAllText(file, text.ToString().Substring(0, size))
        Return file
    End Function

    Private Shared Sub WaitForUpdate()
        Dim until = DateTime.Now.AddSeconds(60)
        ' Waits up to a minute while the status line still reads the updating message.
        While Text("tssUserMessage") = "Updating Firmware..." And DateTime.Now < until
            Thread.Sleep(1000)
        End While
        Thread.Sleep(300)
    End Sub

    Private Shared Sub AssertFormUsable()
        ' After an update, or a failed one, the panel, the menu and the search list must all be
        ' enabled again.
        Assert.True(OnUi(Function() Find("Panel5").Enabled And Find("MenuStrip1").Enabled And Find("lstUDPSearch").Enabled))
    End Sub

    <Fact>
    Public Sub UpdateSendsTheFileWholeAndFillsTheBar()
        PickController()
        Dim file = Firmware(3000)
        Click("mnuUpdate", file)
        WaitForUpdate()
        Assert.Equal("Firmware Update Complete", Text("tssUserMessage"))
        Assert.Equal(IO.File.ReadAllBytes(file), IO.File.ReadAllBytes(Path.Combine(Folder, Path.GetFileName(file))))
        Dim bar = OnUi(Function() CType(Item("tssProgressBar"), ToolStripProgressBar))
        ' The bar counts bytes: 3000 sent of 3000, the file's size.
        Assert.Equal(3000, OnUi(Function() bar.Value))
        Assert.Equal(3000, OnUi(Function() bar.Maximum))
        AssertFormUsable()
    End Sub

    <Fact>
    Public Sub UpdateSendsABinaryFileByteForByte()
        PickController()
        Dim file = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".ifrm")
        ' Every byte value, starting FF FE as a UTF-16 text would.
        IO.File.WriteAllBytes(file, Enumerable.Range(0, 1300).Select(Function(i) CByte(255 - i Mod 256)).ToArray())
        Click("mnuUpdate", file)
        WaitForUpdate()
        Assert.Equal("Firmware Update Complete", Text("tssUserMessage"))
        Assert.Equal(IO.File.ReadAllBytes(file), IO.File.ReadAllBytes(Path.Combine(Folder, Path.GetFileName(file))))
    End Sub

    <Fact>
    Public Sub RecoveryNamesItsAddressAndSendsWholeBlocks()
        ' 1536 bytes is three full 512-byte blocks, so the transfer must end with an empty data
        ' packet; the controller stores a file only on a packet shorter than 516 bytes.
        Dim file = Firmware(1536)
        Messages.Clear()
        Click("mnuDefaultUpdate", "Yes", file)
        WaitForUpdate()
        Assert.Contains("IP Address: 198.18.0.2", Messages(0))
        Assert.Equal("Firmware Update Complete", Text("tssUserMessage"))
        Assert.Equal(IO.File.ReadAllBytes(file), IO.File.ReadAllBytes(Path.Combine(Folder, Path.GetFileName(file))))
    End Sub

    <Fact>
    Public Sub WithNoControllerTheUpdateFailsAndTheFormIsUsable()
        PickController()
        ' No controller answers at .9; the address is put back so later tests reach the controller
        ' again.
        Main.NetworkConfig.IP = Net.IPAddress.Parse("198.18.0.9")
        Try
            Click("mnuUpdate", Firmware(600), "OK")
            WaitForUpdate()
            Assert.Equal("Update Failed", Text("tssUserMessage"))
            AssertFormUsable()
        Finally
            Main.NetworkConfig.IP = Net.IPAddress.Parse("198.18.0.2")
        End Try
    End Sub
End Class
