''' <summary>
''' Tests ARPList in the temporary folder that AppTest prepares. They write CSV files by hand in
''' Shift_JIS, call ReadCSV, and check the parsed items, and where the list is written back they
''' check that WriteCSV reproduces the text exactly. Together they cover doubled quotes and commas
''' inside fields, padding of short rows, skipping of blank lines, the forced permission for this
''' PC's own MAC, and the value SetARPItem returns.
''' </summary>
Public Class ARPListTests
    Inherits AppTest

    <Fact>
    Public Sub CsvQuotesCommasAndJapaneseSurviveAReadAndWrite()
        Dim csv As String = """AA:BB:CC:00:00:01"",""10.9.0.5"",""pc-a"",""2026/12/01 10:00:00"",""2026/11/30 09:00:00""," &
                             """山田 """"太郎"""", 本社"","""",""a,b@example.jp"",""1""" & vbCrLf
        File.WriteAllText(CsvPath(), csv, System.Text.Encoding.GetEncoding("Shift_JIS"))
        m_ARPList.ReadCSV()
        Dim item = m_ARPList.GetARPItem("AA:BB:CC:00:00:01")
        Assert.Equal({"山田 ""太郎"", 本社", "", "a,b@example.jp"}, {item.UserName, item.TelNo, item.MailAddress})
        Assert.Equal(ARPItem.AllowState.ALLOWED_TEMPORARY, item.AllowFlg)
        m_ARPList.WriteCSV()
        ' Comparing the whole text shows that WriteCSV quotes every field, including empty ones,
        ' and ends each row with CRLF.
        Assert.Equal(csv, CsvText())
    End Sub

    ' 足りない列は空、空の許可欄は許可しない、このパソコン自身の 0 は許可する として読む。空行は読み飛ばす
    <Fact>
    Public Sub ReadingTheCsvFillsShortRowsAndAllowsThisPC()
        File.WriteAllText(CsvPath(), """AA:BB:CC:00:00:01"",""10.9.0.5""" & vbCrLf & vbCrLf &
                                     """AA:BB:CC:00:00:02"",""10.9.0.6"",""pc-b"","""","""","""","""","""",""""" & vbCrLf &
                                     """" & OwnMAC & """,""10.9.0.1"",""me"","""","""","""","""","""",""0""" & vbCrLf & vbCrLf)
        m_ARPList.ReadCSV()
        Dim items = m_ARPList.GetArpList().Cast(Of ARPItem).ToList()
        Assert.Equal({"AA:BB:CC:00:00:01", "AA:BB:CC:00:00:02", OwnMAC}, items.Select(Function(i) i.MAC))
        Assert.Equal("", items(0).HostName)
        ' The own MAC reads as 9 even though the file says 0, through StopMeFlg on the form
        ' AppTest created, while the empty flag on the second PC reads as 0.
        Assert.Equal({0, 0, 9}, items.Select(Function(i) CInt(i.AllowFlg)))
    End Sub

    ' ARPItem ごと加えた PC は最終検知時刻も残り、時刻の変わらない監視はその PC の許可状態を返す
    <Fact>
    Public Sub AWholeItemKeepsItsLastSeenTimeAndAnUnchangedPassReturnsItsState()
        Dim item As New ARPItem With {.MAC = "AA:BB:CC:00:00:01", .IpAddress = "10.9.0.5", .LastWatchTime = "2026/12/01 10:00:00",
                                      .AllowFlg = ARPItem.AllowState.ALLOWED_TEMPORARY}
        m_ARPList.SetARPItem(item)
        Assert.Equal("2026/12/01 10:00:00", m_ARPList.GetARPItem(item.MAC).LastWatchTime)
        Assert.Equal(ARPItem.AllowState.ALLOWED_TEMPORARY,
                     m_ARPList.SetARPItem(item.MAC, "10.9.0.5", "pc-a", "2026/12/01 10:00:00", ARPItem.AllowState.NOT_ALLOWED))
    End Sub
End Class
