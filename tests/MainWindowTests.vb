Imports System.Reflection

Public Class MainWindowTests
    Inherits AppTest

    ' 手で書いた IntraBannin_ARPList.csv を読み込んで一覧を開く。開いた時の監視で、3行目に
    ' このパソコン自身が加わる (テスト用のネットワーク名前空間の ARP テーブルは空)
    Private Function OpenList() As DataGridViewForm
        ' The second PC has empty user fields and an empty permission column, and both PCs are
        ' read as not allowed.
        File.WriteAllText(CsvPath(),
            """AA:BB:CC:00:00:01"",""10.9.0.5"",""pc-a"",""2026/12/01 10:00:00"",""2026/11/30 09:00:00"",""山田"",""03-0000-0000"",""yamada@example.jp"",""0""" & vbCrLf &
            """AA:BB:CC:00:00:02"",""10.9.0.6"",""pc-b"",""2026/12/01 10:00:00"",""2026/11/30 09:00:00"","""","""","""",""""" & vbCrLf,
            Text.Encoding.GetEncoding("Shift_JIS"))
        m_ARPList.ReadCSV()
        ' Show raises Load, which runs the first watch pass, writes the CSV and rebuilds the grid
        ' before the test goes on.
        m_DataGridViewForm.Show()
        Return m_DataGridViewForm
    End Function

    Private Function ReadAgain() As ARPList
        ' A separate ARPList reads the file from disk, so the assertions check what was saved
        ' rather than what is in memory.
        Dim list As New ARPList
        list.ReadCSV()
        Return list
    End Function

    <Fact>
    Public Sub TheGridShowsTheListInCsvOrder()
        Dim main = OpenList()
        Dim rows = GridRows()
        Assert.Equal({"AA:BB:CC:00:00:01|10.9.0.5|pc-a|2026/12/01 10:00:00|2026/11/30 09:00:00|山田|03-0000-0000|yamada@example.jp|許可しない",
                      "AA:BB:CC:00:00:02|10.9.0.6|pc-b|2026/12/01 10:00:00|2026/11/30 09:00:00||||許可しない"}, rows.Take(2))
        ' In the own row the IP is empty because m_MyIpAddress was reset to "", the host name is
        ' the machine's, the backreference requires equal first and last watch times, and the
        ' permission shows as allowed.
        Assert.Matches("^" & OwnMAC & "\|\|" & Net.Dns.GetHostName() & "\|([0-9/]{10} [0-9:]{8})\|\1\|\|\|\|許可する$", rows(2))
        Assert.Equal({"MAC", "IP", "ホスト名", "最終検知時刻", "新規検知時刻", "氏名", "電話番号", "メールアドレス", "接続許可"},
                     main.DgvARPList.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText))
        Assert.True(main.NotifyIcon.Visible)
        ' 選択を戻すパソコンがなければ、既定どおり1行目を選択する
        Assert.True(main.DgvARPList.Rows(0).Selected)
    End Sub

    <Fact>
    Public Sub EachMenuItemOpensItsDialog()
        Dim main = OpenList()
        ' The main form is recorded too, which is why Shown starts with DataGridViewForm.
        OnShown(Of Form)(Sub(f) If f IsNot main Then f.Close())
        For Each item In {main.MnuDeviceSelect, main.MnuManual, main.MnuInquiry, main.MnuInputSerial,
                          main.MnuProfessional, main.MnuEnterprise, main.MnuAbout, main.MnuDeleteAll}
            item.PerformClick()
        Next
        Assert.Equal({"DataGridViewForm", "DeviceSelect", "frmHelpManual", "FrmHelpInquiry", "frmInputSerial",
                      "SetLicenseProfessional", "SetLicenseForm", "frmHelp", "frmMsgBox"}, Shown)
        ' 確認画面を閉じただけではすべて削除しない
        Assert.Equal(3, ReadAgain().GetArpList().Count)
        main.MnuExit.PerformClick()
        ' MnuExit closes the form, and FormClosed hides the tray icon.
        Assert.False(main.Visible)
        Assert.False(main.NotifyIcon.Visible)
    End Sub

    <Fact>
    Public Sub EditingACellInTheGridIsSavedToTheCsvAndAWatchPassLeavesTheEditAlone()
        Dim main = OpenList()
        Dim grid = main.DgvARPList
        grid.CurrentCell = grid.Rows(1).Cells(main.ColUserName.Index)
        grid.BeginEdit(True)
        grid.EditingControl.Text = "鈴"
        ' 入力の途中で監視が来ても、入力は続けられる
        Call New WatchPC().Watch()
        ' RefreshGrid returned early because a cell was in edit mode, so the editor survived the
        ' pass.
        Assert.True(grid.IsCurrentCellInEditMode)
        grid.EditingControl.Text &= "木"
        ' EndEdit raises CellEndEdit, which stores the value and rewrites the CSV.
        grid.EndEdit()
        Assert.Contains("""AA:BB:CC:00:00:02"",""10.9.0.6"",""pc-b"",""2026/12/01 10:00:00"",""2026/11/30 09:00:00"",""鈴木"",""""", CsvText())
        Assert.Equal("鈴木", ReadAgain().GetARPItem("AA:BB:CC:00:00:02").UserName)
    End Sub

    ' 電話番号のセルのダブルクリック。2回目のクリックでセルの編集が始まる
    Private Sub DoubleClickRow(ByVal grid As DataGridView, ByVal row As Integer)
        grid.CurrentCell = grid.Rows(row).Cells(6)
        grid.BeginEdit(True)
        ' OnCellDoubleClick is protected, so reflection raises the event the same way the grid
        ' itself would.
        GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(6, row)})
    End Sub

    <Fact>
    Public Sub ChangesMadeInEntryPCAreSavedToTheCsv()
        Dim main = OpenList()
        Dim ownButtons As New List(Of Boolean)
        OnShown(Of EntryPC)(Sub(f)
                                ' The dialog receives the clone made in CellDoubleClick, so its
                                ' MAC tells which row was opened.
                                If f.aitem.MAC = OwnMAC Then
                                    ' このパソコン自身は「許可する」しか選べない
                                    ownButtons.AddRange({f.TxtAllowFlg_0.Enabled, f.TxtAllowFlg_1.Enabled, f.TxtAllowFlg_9.Enabled})
                                    f.BtnCancel.PerformClick()
                                Else
                                    f.TxtTelNo.Text = "03-1111-2222"
                                    f.TxtAllowFlg_1.Checked = True
                                    f.BtnOk.PerformClick()
                                End If
                            End Sub)
        DoubleClickRow(main.DgvARPList, 0)
        DoubleClickRow(main.DgvARPList, 2)
        Assert.Equal({False, False, True}, ownButtons)
        Assert.Contains("""山田"",""03-1111-2222"",""yamada@example.jp"",""1""", CsvText())
        Assert.Equal("一時許可", main.DgvARPList.Rows(0).Cells(main.ColAllowFlg.Index).Value)
        Dim item = ReadAgain().GetARPItem("AA:BB:CC:00:00:01")
        ' The last-seen time keeps the value from the file: the watch pass did not see this PC,
        ' and saving from EntryPC does not change it.
        Assert.Equal({"03-1111-2222", "2026/12/01 10:00:00"}, {item.TelNo, item.LastWatchTime})
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheSelectedRowsOnlyAfterOKEvenAfterAWatchPass()
        Dim main = OpenList()
        ' These are the answers to the three confirmations, in order: cancel the first delete,
        ' then accept the second delete and the delete-all.
        Dim answers As New Queue(Of Boolean)({False, True, True})
        Dim textButtons As New List(Of Boolean)
        OnShown(Of frmMsgBox)(Sub(f)
                                  textButtons.Add(f.BtnTxt.Visible)
                                  If answers.Dequeue() Then f.BtnOk.PerformClick() Else f.BtnCancel.PerformClick()
                              End Sub)
        main.DgvARPList.CurrentCell = main.DgvARPList.Rows(1).Cells(main.ColUserName.Index)
        ' Row 1 is current and row 2, this PC's own row, joins the selection, so two PCs are
        ' selected.
        main.DgvARPList.Rows(2).Selected = True
        ' 監視が一覧を作り直しても、選んだパソコンを削除する。入力中のセルがあっても一覧から消す
        Call New WatchPC().Watch()
        Assert.True(main.DgvARPList.BeginEdit(True))
        main.MnuDelete.PerformClick()
        ' The first answer was Cancel, so the file still contains the second PC.
        Assert.Contains("AA:BB:CC:00:00:02", CsvText())
        main.MnuDelete.PerformClick()
        Assert.Equal({"AA:BB:CC:00:00:01"}, ReadAgain().GetArpList().Cast(Of ARPItem).Select(Function(i) i.MAC))
        ' The grid matches the file, showing that RefreshGrid rebuilt the rows once EndEdit had
        ' ended the edit.
        Assert.Equal(1, main.DgvARPList.Rows.Count)
        main.DgvARPList.CurrentCell = main.DgvARPList.Rows(0).Cells(main.ColUserName.Index)
        main.DgvARPList.BeginEdit(True)
        main.MnuDeleteAll.PerformClick()
        ' After delete-all the CSV file still exists but is empty.
        Assert.Equal("", CsvText())
        Assert.Equal(0, main.DgvARPList.Rows.Count)
        ' Every confirmation box had its extra text button hidden.
        Assert.Equal({False, False, False}, textButtons)
    End Sub
End Class
