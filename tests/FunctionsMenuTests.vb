Imports FendaNix

Public Class FunctionsMenuTests
    <Fact>
    Public Sub SetDateTimeIsLoggedWithTheTimeSent()
        PickController()
        Click("mnuDateTime")
        Dim sent = Text("tssUserMessage")
        Assert.StartsWith("Time Set: ", sent)
        ' Whole in the field, as the user reads it.
        Assert.True(OnUi(Function() TextRenderer.MeasureText(sent, Item("tssUserMessage").Font).Width <= Item("tssUserMessage").Width))
        EventLogTests.ReadLog()
        Dim newest = OnUi(Function() CType(Find("lstEventLog"), ListView).Items(0))
        Assert.Equal("Date/Time Change ", newest.SubItems(2).Text)
        ' MM/dd HH:mm:ss sent; the record shows month and day without leading zeros.
        Dim at = DateTime.ParseExact(sent.Substring(10), "MM/dd HH:mm:ss", Nothing)
        Assert.Equal(at.ToString("M/d HH:mm:ss"), newest.SubItems(1).Text.Substring(0, newest.SubItems(1).Text.LastIndexOf(":"c)))
    End Sub

    <Fact>
    Public Sub BootVersionShowsTheFactoryData()
        PickController()
        Click("mnuBootVersion", "OK")
        Assert.Equal("Boot Version: 1.3  Hardware Version: 2.0", Messages.Last())
    End Sub
End Class
