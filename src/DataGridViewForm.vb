''' <summary>
''' Main window that lists the detected PCs from m_ARPList in a grid. It runs a watch pass when it
''' loads and on every WatchTimer tick, and it saves each user change back to the CSV. Every change
''' follows the same order: update m_ARPList, call WriteCSV, then call RefreshGrid, which rebuilds
''' the rows while keeping the current cell and selection keyed by MAC. Cell edits go through
''' UpdateCell using the grid's column index, so the column order must match the CSV. A double click
''' opens EntryPC on a clone of the item and stores it only when the dialog reports a modification,
''' and each delete action asks for confirmation through frmMsgBox first.
''' </summary>
Public Class DataGridViewForm

    ''' <summary>
    ''' A single instance serves both the Load handler and the timer, and each pass calls
    ''' RefreshGrid on m_DataGridViewForm itself.
    ''' </summary>
    Private watcher As New WatchPC

    Private Sub DataGridViewForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' 開いた時に1回、その後は1分ごとに LAN を監視する
        watcher.Watch()
        Me.WatchTimer.Start()
    End Sub

    Private Sub WatchTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles WatchTimer.Tick
        watcher.Watch()
    End Sub

    ''' <summary>
    ''' 一覧を ARPList の内容で作り直す。列の順は CSV と同じ (UpdateCell の列番号)
    ''' 入力中のセルがあれば作り直さない (次の更新で表示する)。選択していたパソコンと現在のセルは MAC で戻す
    ''' </summary>
    Public Sub RefreshGrid()
        ' Rows.Clear would end the active edit and lose the typed text, which the tests expect to
        ' survive a watch pass.
        If Me.DgvARPList.IsCurrentCellInEditMode Then Exit Sub
        ' The selection is captured by MAC before the rows are cleared, because row indexes no
        ' longer hold once the list is rebuilt.
        Dim MAClist As ArrayList = SelectedMACList()
        Dim CurrentMAC As String = ""
        Dim CurrentColumn As Integer = 0
        If Me.DgvARPList.CurrentCell IsNot Nothing Then
            CurrentMAC = RowMAC(Me.DgvARPList.CurrentCell.RowIndex)
            CurrentColumn = Me.DgvARPList.CurrentCell.ColumnIndex
        End If
        Me.DgvARPList.Rows.Clear()
        For Each aitem As ARPItem In m_ARPList.GetArpList()
            Dim index As Integer = Me.DgvARPList.Rows.Add(aitem.MAC, aitem.IpAddress, aitem.HostName, aitem.LastWatchTime, aitem.FirstWatchTime,
                                                          aitem.UserName, aitem.TelNo, aitem.MailAddress, AllowText(aitem.AllowFlg))
            ' Setting CurrentCell changes the grid's selection, which is why the saved selection
            ' is re-applied below once the current cell is confirmed.
            If aitem.MAC = CurrentMAC Then Me.DgvARPList.CurrentCell = Me.DgvARPList.Rows(index).Cells(CurrentColumn)
        Next
        ' 現在のセルがなかった時や、そのパソコンを削除した時は既定の選択のまま
        If Me.DgvARPList.CurrentCell Is Nothing OrElse RowMAC(Me.DgvARPList.CurrentCell.RowIndex) <> CurrentMAC Then Exit Sub
        ' Each row's Selected flag is set from the saved MAC list, so rows of deleted PCs drop out
        ' and newly detected PCs start unselected.
        For Each row As DataGridViewRow In Me.DgvARPList.Rows
            row.Selected = MAClist.Contains(RowMAC(row.Index))
        Next
    End Sub

    ' EntryPC のラジオボタンと同じ表記
    Private Function AllowText(ByVal state As ARPItem.AllowState) As String
        Select Case state
            Case ARPItem.AllowState.NOT_ALLOWED
                Return "許可しない"
            Case ARPItem.AllowState.ALLOWED_TEMPORARY
                Return "一時許可"
            Case ARPItem.AllowState.ALLOWED
                Return "許可する"
        End Select
        ' Any other numeric value, such as one read from the CSV that is not 0, 1 or 9, shows as
        ' an empty cell.
        Return ""
    End Function

    ''' <summary>
    ''' このパソコン自身の MAC は常に許可する (不許可として保存しない)
    ''' </summary>
    Public Function StopMeFlg(ByVal MAC As String) As Boolean
        ' This is an exact string comparison; NetDevice produces uppercase, colon-separated MACs,
        ' and WatchPC normalizes ARP MACs to the same form.
        Return MAC = m_MyMacAddress
    End Function

    Private Function RowMAC(ByVal rowIndex As Integer) As String
        ' The MAC is read by ColMAC.Index rather than a fixed position, and NZ guards against
        ' Nothing or DBNull cell values.
        Return NZ(Me.DgvARPList.Rows(rowIndex).Cells(Me.ColMAC.Index).Value)
    End Function

    ' 選択した行の MAC
    Private Function SelectedMACList() As ArrayList
        ' Assigning to the function name builds the result in place; with no rows selected the
        ' list is empty, which MnuDelete treats as nothing to do.
        SelectedMACList = New ArrayList
        For Each row As DataGridViewRow In Me.DgvARPList.SelectedRows
            SelectedMACList.Add(RowMAC(row.Index))
        Next
    End Function

    Private Sub DgvARPList_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvARPList.CellEndEdit
        ' The row's MAC identifies the item and the grid column index picks the field, so the grid
        ' columns must keep the CSV order; the file is rewritten after every finished edit.
        m_ARPList.UpdateCell(RowMAC(e.RowIndex), e.ColumnIndex, NZ(Me.DgvARPList.Rows(e.RowIndex).Cells(e.ColumnIndex).Value))
        m_ARPList.WriteCSV()
    End Sub

    Private Sub DgvARPList_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvARPList.CellDoubleClick
        ' Clicks on the column header arrive with RowIndex -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        ' ダブルクリックで始まったセルの編集を終えてから開く (RefreshGrid は編集中の一覧を作り直さない)
        Me.DgvARPList.EndEdit()
        Dim entry As New EntryPC
        ' Editing a clone means a cancelled dialog leaves the stored item untouched; SetARPItem
        ' replaces it only when modified is True.
        entry.aitem = m_ARPList.GetARPItem(RowMAC(e.RowIndex)).Clone()
        entry.ShowDialog()
        If entry.modified Then
            m_ARPList.SetARPItem(entry.aitem)
            m_ARPList.WriteCSV()
            Me.RefreshGrid()
        End If
        ' ShowDialog does not dispose a form when it closes, so the form is disposed here whether
        ' or not anything changed.
        entry.Dispose()
    End Sub

    ' OK が押された場合 True
    Private Function ConfirmDelete(ByVal msg As String) As Boolean
        Dim box As New frmMsgBox
        box.Message.Text = msg
        ' Hiding the extra text button leaves only OK and Cancel; the delete test checks that it
        ' is hidden every time.
        box.BtnTxt.Visible = False
        box.ShowDialog()
        ' Any ReturnValue other than 1 counts as a refusal, which the menu test relies on when it
        ' simply closes the box.
        ConfirmDelete = (box.ReturnValue = 1)
        box.Dispose()
    End Function

    Private Sub MnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuDelete.Click
        ' EndEdit commits any pending cell edit through CellEndEdit first; otherwise RefreshGrid
        ' would skip the rebuild while a cell is still in edit mode and leave the deleted rows on
        ' screen.
        Me.DgvARPList.EndEdit()
        Dim MAClist As ArrayList = SelectedMACList()
        If MAClist.Count = 0 Then Exit Sub
        If Not ConfirmDelete("選択したパソコンを一覧から削除しますか？") Then Exit Sub
        m_ARPList.RemoveARPItem(MAClist)
        m_ARPList.WriteCSV()
        Me.RefreshGrid()
    End Sub

    Private Sub MnuDeleteAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuDeleteAll.Click
        ' Same reason as in MnuDelete_Click: the edit must be ended before the list is cleared and
        ' rebuilt.
        Me.DgvARPList.EndEdit()
        If Not ConfirmDelete("すべてのパソコンを一覧から削除しますか？") Then Exit Sub
        ' RemoveAll only clears the list; WriteCSV then leaves an empty file, as the delete test
        ' expects.
        m_ARPList.RemoveAll()
        m_ARPList.WriteCSV()
        Me.RefreshGrid()
    End Sub

    Private Sub MnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuExit.Click
        Me.Close()
    End Sub

    Private Sub ShowDialogForm(ByVal dialog As Form)
        dialog.ShowDialog()
        ' Each menu item creates a new dialog, so the dialog is disposed here once its modal loop
        ' returns.
        dialog.Dispose()
    End Sub

    Private Sub MnuDeviceSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuDeviceSelect.Click
        ShowDialogForm(New DeviceSelect)
    End Sub

    Private Sub MnuManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuManual.Click
        ShowDialogForm(New frmHelpManual)
    End Sub

    Private Sub MnuInquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuInquiry.Click
        ShowDialogForm(New FrmHelpInquiry)
    End Sub

    Private Sub MnuInputSerial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuInputSerial.Click
        ShowDialogForm(New frmInputSerial)
    End Sub

    Private Sub MnuProfessional_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuProfessional.Click
        ShowDialogForm(New SetLicenseProfessional)
    End Sub

    Private Sub MnuEnterprise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuEnterprise.Click
        ShowDialogForm(New SetLicenseForm)
    End Sub

    Private Sub MnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuAbout.Click
        ShowDialogForm(New frmHelp)
    End Sub

    Private Sub NotifyIcon_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon.DoubleClick
        ' Show, then restore from minimized, and only then Activate, so the window comes to the
        ' front already at normal size.
        Me.Show()
        Me.WindowState = FormWindowState.Normal
        Me.Activate()
    End Sub

    Private Sub DataGridViewForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Mono は終了時にトレイアイコンの後始末で落ちるので、閉じるときに隠す
        Me.NotifyIcon.Visible = False
    End Sub
End Class
