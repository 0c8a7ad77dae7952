Imports System.Drawing
Imports FendaNix

Public Class RemoteFunctionTests
    ''' <summary>
    ''' A box counts as lit when its back colour is anything other than Silver.
    ''' </summary>
    Private Shared Function Lit(box As String) As Boolean
        Dim colour = OnUi(Function() Find(box).BackColor)
        Return colour <> Color.Silver
    End Function

    Private Shared Sub OnTab()
        PickController()
        SelectTab(2)
    End Sub

    <Fact>
    Public Sub SingleReadShowsEachBitOnItsBox()
        OnTab()
        Click("btnReadBitfield")
        Assert.Equal("Read Successful", Text("tssUserMessage"))
        ' Reads the same four 16-bit words straight from the device so that each box can be
        ' checked against them. Faults is checked for bits 0 to 8, and the other words for bits 0
        ' to 15.
        Dim words = OnUi(Function() Main.TCPRead_V1(&H54, 8, 0, False))
        Dim names() As String = {"Input", "Output", "Bitfield", "Faults"}
        For word = 0 To 3
            For bit = 0 To If(word = 3, 8, 15)
                Assert.True(((BitConverter.ToUInt16(words, word * 2) >> bit) And 1) = If(Lit(names(word) & bit), 1, 0), names(word) & bit)
            Next
        Next
    End Sub

    <Fact>
    Public Sub CommandsMoveAndDisableTheSwitch()
        OnTab()
        Click("btnRemoteThrowReverse")
        Assert.Equal("Throw Reverse Sent", Text("tssUserMessage"))
        Click("btnReadBitfield")
        ' After a throw reverse, bit 14 is lit and bit 15 is not.
        Assert.True(Lit("Bitfield14"))
        Assert.False(Lit("Bitfield15"))
        Click("btnSwitchDisable")
        ' While the switch is disabled, throw normal leaves bit 14 lit, and bit 0 shows the
        ' disabled state.
        Click("btnRemoteThrowNormal")
        Click("btnReadBitfield")
        Assert.True(Lit("Bitfield0"))
        Assert.True(Lit("Bitfield14"))
        Click("btnSwitchEnable")
        Click("btnRemoteThrowNormal")
        Click("btnReadBitfield")
        ' Enabling clears bit 0, and the throw normal now lights bit 15.
        Assert.False(Lit("Bitfield0"))
        Assert.True(Lit("Bitfield15"))
    End Sub

    <Fact>
    Public Sub ContinuousReadFollowsCommandsUntilTheTabIsLeft()
        OnTab()
        Click("btnRemoteThrowNormal")
        Click("btnReadBitfieldCont")
        Click("btnRemoteThrowReverse")
        ' Gives the continuous read time to pick up the reverse.
        Thread.Sleep(1500)
        Assert.True(Lit("Bitfield14"))
        ' Leaving the tab clears blnRemoteFunctions. After returning, the boxes are not refreshed,
        ' so bit 14 stays lit even after throw normal.
        SelectTab(0)
        Assert.False(Main.blnRemoteFunctions)
        SelectTab(2)
        Click("btnRemoteThrowNormal")
        Thread.Sleep(1000)
        Assert.True(Lit("Bitfield14"))
    End Sub
End Class
