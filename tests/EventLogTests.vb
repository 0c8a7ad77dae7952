Imports FendaNix

''' <summary>
''' The tests run against a controller that keeps its event log as 16-byte records; the list shows
''' one row per record, newest first.
''' </summary>
Public Class EventLogTests
    Private Shared Function Rows() As List(Of String())
        ' Each row comes back as an array of its column texts, first column first.
        Return OnUi(Function() CType(Find("lstEventLog"), ListView).Items.Cast(Of ListViewItem).Select(Function(r) r.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray()).ToList())
    End Function

    Private Shared Function LogPointer() As Integer
        ' The controller keeps the offset of its next record as a little-endian Int32 at program
        ' data 0, and records are 16 bytes, so this over 16 counts the records while the log has
        ' not wrapped.
        Return OnUi(Function() BitConverter.ToInt32(Main.TCPRead_V1(0, 4, 0, False), 0))
    End Function

    Friend Shared Sub ReadLog(Optional holdTheWindow As Boolean = False)
        SelectTab(1)
        Click("tsbReadLog")
        ' Held busy, the window handles the worker's reports only once the walk has ended.
        If holdTheWindow Then OnUi(Sub() SpinWait.SpinUntil(Function() Not Main.blnReadLog))
        Dim until = DateTime.Now.AddSeconds(120)
        ' Done means the flag is clear and the button caption is back; after two minutes the wait
        ' gives up without failing.
        While (Main.blnReadLog Or Text("tsbReadLog") <> "Read Log") And DateTime.Now < until
            Thread.Sleep(200)
        End While
        Thread.Sleep(300)
    End Sub

    <Fact>
    Public Sub ReadLogListsTheControllersRecordsNewestFirst()
        PickController()
        ' A pointer off the 64-byte block grid makes the walk end inside a block.
        Do
            ' The controller logs every accepted program-data write as one 16-byte record of type
            ' 51, moving the pointer by 16.
            Click("tsbWriteParameters")
        Loop While LogPointer() Mod 64 = 0
        Dim now = DateTime.Now
        ReadLog()
        Dim log = Rows()
        Assert.Equal(LogPointer() \ 16, log.Count)
        ' The newest row is the last write, address 0x26 with 0x2E bytes, as the controller's
        ' type-51 payload holds them.
        Assert.Equal({"51", "Configuration Change", " Address: 0026 Bytes: 2E"}, {log(0)(0), log(0)(2), log(0)(3)})
        ' The record was stamped before now was taken, so it may carry the previous minute.
        Assert.Contains(log(0)(1).Substring(0, 11), {now.AddMinutes(-1).ToString("M/d HH:mm"), now.ToString("M/d HH:mm")})
        Assert.Equal("Power Up", log.Last()(2))
        ' The controller starts in normal position, input bit 10 and output bit 9 set, giving 0400
        ' and 0200, and logs both inverted in this oldest record.
        Assert.Equal("Firmware Version: 2.1  Inputs: 0400  Outputs: 0200", log.Last()(3))
        Assert.Equal("Read Log", Text("tsbReadLog"))
    End Sub

    <Fact>
    Public Sub BlocksReadWhileTheWindowIsBusyAreStillListed()
        PickController()
        ' Even with every report handled only after the walk ends, the list must hold one row per
        ' record.
        ReadLog(True)
        Assert.Equal(LogPointer() \ 16, Rows().Count)
    End Sub

    <Fact>
    Public Sub LeavingTheTabStopsARunningRead()
        PickController()
        SelectTab(1)
        Click("tsbReadLog")
        Assert.True(Main.blnReadLog)
        SelectTab(0)
        ' The flag drops as soon as the tab changes, while the caption is given a second to
        ' return.
        Assert.False(Main.blnReadLog)
        Thread.Sleep(1000)
        Assert.Equal("Read Log", Text("tsbReadLog"))
    End Sub

    <Fact>
    Public Sub ExportWritesEveryRowWithItsColumns()
        Dim file = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".txt")
        PickController()
        ReadLog()
        Click("tsbExportLog", file)
        Assert.Equal(Rows().Select(Function(r) String.Join(vbTab, r)), IO.File.ReadAllLines(file))
    End Sub
End Class

Public Class EventDecodeTests
    ''' <summary>A 16-byte record: type, time stamp (hundredths, s, min, h, day, month in BCD), payload.</summary>
    Private Shared Function Record(type As Byte, ParamArray payload() As Byte) As Byte()
        ' Every record gets the same BCD stamp: 45 hundredths, 30 s, 15 min, 09 h, day 25, month
        ' 12, shown as 12/25 09:15:30:45.
        Dim r() As Byte = {type, &H45, &H30, &H15, &H9, &H25, &H12, 0, 0, 0, 0, 0, 0, 0, 0, 0}
        Array.Copy(payload, 0, r, 7, payload.Length)
        Return r
    End Function

    <Fact>
    Public Sub RecordsDecodeHighestAddressFirstAndErasedOnesGiveNoRow()
        ' Four records in address order; type FF is what erased log memory reads as, since the
        ' controller fills its log with FF.
        Dim block = Record(&H59, 0, 17).Concat(Record(&HFF)).Concat(Record(&H51, 0, &H26, &H2E)).Concat(Record(&H44)).ToArray()
        Dim rows = OnUi(Function()
                            Dim list = CType(Find("lstEventLog"), ListView)
                            list.Items.Clear()
                            Main.FillEventLog(block)
                            Return list.Items.Cast(Of ListViewItem).Select(Function(r) String.Join("|", r.SubItems.Cast(Of ListViewItem.ListViewSubItem).Take(4).Select(Function(s) s.Text))).ToList()
                        End Function)
        ' Rows come in reverse address order and the FF record yields none; type 59 with code 17
        ' is a reverse throw.
        Assert.Equal({"44|12/25 09:15:30:45|Date/Time Change |",
                      "51|12/25 09:15:30:45|Configuration Change| Address: 0026 Bytes: 2E",
                      "59|12/25 09:15:30:45|Remote Command Received| Command: Throw Reverse"}, rows)
    End Sub
End Class
