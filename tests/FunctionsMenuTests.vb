Imports FendaNix

Public Class FunctionsMenuTests
    <Fact>
    Public Sub SetDateTimeIsLoggedWithTheTimeSent()
        PickController()
        Click("mnuDateTime")
        Dim sent = Text("tssUserMessage")
        Assert.StartsWith("Date/Time Set: ", sent)
        EventLogTests.ReadLog()
        Dim newest = OnUi(Function() CType(Find("lstEventLog"), ListView).Items(0))
        Assert.Equal("Date/Time Change ", newest.SubItems(2).Text)
        ' MM/dd HH:mm:ss sent; the record shows month and day without leading zeros.
        Dim at = DateTime.ParseExact(sent.Substring(15), "MM/dd HH:mm:ss", Nothing)
        Assert.Equal(at.ToString("M/d HH:mm:ss"), newest.SubItems(1).Text.Substring(0, newest.SubItems(1).Text.LastIndexOf(":"c)))
    End Sub

    <Fact>
    Public Sub BootVersionShowsTheFactoryData()
        PickController()
        Click("mnuBootVersion")
        Assert.Equal("Boot Version: 1.3  Hardware Version: 2.0", Text("tssUserMessage"))
    End Sub
End Class
