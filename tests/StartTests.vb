Imports System.Net.NetworkInformation
Imports FendaNix

Public Class StartTests
    <Fact>
    Public Sub OpensWithTitleAndLocalAddress()
        ' Uses the first Ethernet interface that is up and its first IPv4 address, the same
        ' address the status bar is expected to show.
        Dim wired = NetworkInterface.GetAllNetworkInterfaces().First(Function(n) n.NetworkInterfaceType = NetworkInterfaceType.Ethernet And n.OperationalStatus = OperationalStatus.Up)
        Dim address = wired.GetIPProperties().UnicastAddresses.First(Function(a) a.Address.AddressFamily = Net.Sockets.AddressFamily.InterNetwork).Address
        ' The title carries only the major and minor parts of the assembly version.
        Dim version = GetType(Form1).Assembly.GetName().Version
        Assert.Equal("19138 Switch Controller V" & version.Major & "." & version.Minor, OnUi(Function() Main.Text))
        Assert.Equal("Local IP: " & address.ToString(), Text("statusLocalIP"))
    End Sub
End Class
