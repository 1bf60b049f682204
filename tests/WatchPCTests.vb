''' <summary>
''' Feeds ARP command output in Windows and Debian formats to WatchPC.Watch and checks the grid
''' rows, the saved CSV and the balloon count. Showing the main form runs one watch first, which
''' adds this PC's own row, and starts a 60-second timer. The constructor counts balloons, so the
''' tests can tell new PCs from known ones. The time each row was last seen is read back from the
''' grid, not computed, because Watch stamps it.
''' </summary>
Public Class WatchPCTests
    Inherits AppTest

    ' 10.210.0.2 はテスト用ネットワーク名前空間の hosts で pc-two、10.210.0.3 は名前が引けない
    Private balloons As Integer

    Public Sub New()
        ' Attached before Show, so the balloon from the watch that runs when the form opens is
        ' counted too.
        AddHandler m_DataGridViewForm.NotifyIcon.BalloonTipShown, Sub() balloons += 1
    End Sub

    <Fact>
    Public Sub WindowsArpOutputUpdatesKnownPCsAndKeepsTheirNames()
        ' Two known PCs are saved in Shift_JIS. The grid shows the last field "0" as 許可しない and "1"
        ' as 一時許可.
        File.WriteAllText(CsvPath(),
            """02:00:00:00:02:02"",""10.210.0.2"",""old-name"",""2026/12/01 10:00:00"",""2026/11/30 09:00:00"",""佐藤"","""","""",""0""" & vbCrLf &
            """02:00:00:00:02:03"",""10.210.0.99"",""printer"",""2026/12/01 10:00:00"",""2026/11/30 09:00:00"","""","""","""",""1""" & vbCrLf,
            Text.Encoding.GetEncoding("Shift_JIS"))
        m_ARPList.ReadCSV()
        Dim main = m_DataGridViewForm
        main.Show()
        ' 開いた時の監視で、このパソコン自身だけが新しい
        Assert.Equal(1, balloons)
        Assert.True(main.WatchTimer.Enabled)
        Assert.Equal(60000, main.WatchTimer.Interval)

        Call New WatchPC().Watch("Interface: 10.210.0.1 --- 0xb" & vbCrLf &
                                 "  Internet Address      Physical Address      Type" & vbCrLf &
                                 "  10.210.0.2            02-00-00-00-02-02     dynamic" & vbCrLf &
                                 "  10.210.0.3            02-00-00-00-02-03     dynamic" & vbCrLf &
                                 "  10.210.0.255          ff-ff-ff-ff-ff-ff     static" & vbCrLf)
        Dim now = GridRows()(0).Split("|"c)(3)
        Assert.Equal({"02:00:00:00:02:02|10.210.0.2|pc-two|" & now & "|2026/11/30 09:00:00|佐藤|||許可しない",
                      "02:00:00:00:02:03|10.210.0.3|printer|" & now & "|2026/11/30 09:00:00||||一時許可"}, GridRows().Take(2))
        Assert.Equal(3, GridRows().Count)
        Assert.Contains("""02:00:00:00:02:03"",""10.210.0.3"",""printer"",""" & now & """", CsvText())
    End Sub

    <Fact>
    Public Sub DebianArpOutputAddsNewPCsWithABalloonEach()
        m_DataGridViewForm.Show()
        ' Incomplete entries and the 0f MAC add no rows. The count of 3 balloons is this PC at
        ' Show plus the two new PCs.
        Call New WatchPC().Watch("pc-two (10.210.0.2) at 02:00:00:00:02:02 [ether] on ib0" & vbLf &
                                 "? (10.210.0.3) at 02:00:00:00:02:03 [ether] PERM on ib0" & vbLf &
                                 "? (10.210.0.4) at <incomplete> on ib0" & vbLf &
                                 "? (10.210.0.9) at 0f:0f:0f:0f:0f:0f [ether] on ib0" & vbLf)
        Assert.Equal(3, balloons)
        Dim rows = GridRows()
        ' Row 0 is this PC, added at Show with an empty IP and an earlier time, so the watch time
        ' is taken from row 1.
        Dim now = rows(1).Split("|"c)(3)
        Assert.Matches("^[0-9]{4}/[0-9]{2}/[0-9]{2} [0-9]{2}:[0-9]{2}:[0-9]{2}$", now)
        ' このパソコン自身は開いた時の監視で加わっている
        Assert.Matches("^" & OwnMAC & "\|\|" & Net.Dns.GetHostName() & "\|" & now & "\|[0-9/ :]{19}\|\|\|\|許可する$", rows(0))
        Assert.Equal({"02:00:00:00:02:02|10.210.0.2|pc-two|" & now & "|" & now & "||||許可しない",
                      "02:00:00:00:02:03|10.210.0.3|" & WatchPCConst.WATCH_PC_UNIDENTIFIED & "|" & now & "|" & now & "||||許可しない"}, rows.Skip(1))
        ' A fresh ARPList read back from the CSV shows that all three rows were saved.
        Dim saved As New ARPList
        saved.ReadCSV()
        Assert.Equal(3, saved.GetArpList().Count)
    End Sub
End Class
