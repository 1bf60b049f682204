Imports System.Reflection
Imports System.Threading

''' <summary>
''' 各テストの前に MainModule の状態を空のフォルダで作り直す。モーダル画面は、その画面の
''' メッセージループの中で動くタイマーから操作する。
''' </summary>
Public MustInherit Class AppTest
    Implements IDisposable

    Protected Const OwnMAC As String = "02:00:00:00:00:01"
    ''' <summary>
    ''' Each test instance gets its own folder name, and Dispose deletes that folder with its
    ''' contents.
    ''' </summary>
    Protected ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "IntraBanninTest_" & Guid.NewGuid().ToString("N"))
    ' OnShown で操作した画面の型名 (表示された順)
    Protected ReadOnly Shown As New List(Of String)
    ' MsgBox で表示された文
    Protected ReadOnly Messages As New List(Of String)
    ''' <summary>
    ''' The timers are kept so that Dispose can dispose every polling timer OnShown started.
    ''' </summary>
    Private ReadOnly timers As New List(Of System.Windows.Forms.Timer)
    ''' <summary>
    ''' Exceptions from the UI thread and from OnShown actions are collected here rather than
    ''' failing inside a modal loop, and Dispose rethrows them together.
    ''' </summary>
    Private ReadOnly errors As New List(Of Exception)

    Protected Sub New()
        Directory.CreateDirectory(Folder)
        ' MainModule keeps its state in shared globals, so every test resets them; m_APPFOLDER
        ' sends both the CSV and the settings file into the temporary folder.
        m_APPFOLDER = Folder
        m_Environment = New AppEnvironment
        m_ARPList = New ARPList
        m_SerialNo = ""
        m_MyIpAddress = ""
        ' A fixed own MAC lets the tests recognize this PC's row by a known value.
        m_MyMacAddress = OwnMAC
        m_Agree = False
        m_DataGridViewForm = New DataGridViewForm
        ' Exceptions from UI-thread event handlers go to Application.ThreadException instead of
        ' escaping; collecting them here keeps them from being lost.
        AddHandler Application.ThreadException, AddressOf OnThreadException
        ' MsgBox は閉じて、その文を Messages に残す
        OnShown(Of Form)(Sub(f)
                             ' This handler is registered with record False, so message boxes
                             ' never appear in Shown; any other form type is left to the tests'
                             ' own handlers.
                             If f.GetType().Name <> "MessageBoxForm" Then Exit Sub
                             ' The message text is read from the private msgbox_text field by
                             ' reflection, and the box is then closed so the code that called
                             ' MsgBox can continue.
                             Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                             f.Close()
                         End Sub, False)
    End Sub

    Private Sub OnThreadException(ByVal sender As Object, ByVal e As ThreadExceptionEventArgs)
        errors.Add(e.Exception)
    End Sub

    ''' <summary>
    ''' 表示された T の画面に、表示されるたびに一度 action を行う。record なら型名を Shown に残す。
    ''' Mono がバルーンの表示に使う画面 (BalloonWindow) は除く
    ''' </summary>
    Protected Sub OnShown(Of T As Form)(ByVal action As Action(Of T), Optional ByVal record As Boolean = True)
        ' Each registration has its own set of forms it has already handled, so an action runs
        ' once per showing even though the timer keeps polling every 50 ms.
        Dim handled As New HashSet(Of Form)
        ' A Forms timer ticks on the UI thread inside whichever message loop is running, including
        ' the one ShowDialog starts, which is how actions reach modal dialogs.
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   ' ToList takes a snapshot of OpenForms first, because an action
                                   ' may close forms and change the collection while it is being
                                   ' enumerated.
                                   For Each f As T In Application.OpenForms.OfType(Of T)().Where(Function(x) x.Visible AndAlso Not handled.Contains(x) AndAlso x.GetType().Name <> "BalloonWindow").ToList()
                                       ' 閉じた画面 (既定のインスタンスなど) がまた表示されたら、もう一度操作する
                                       Dim hidden As EventHandler = Nothing
                                       ' The handler is held in a variable so it can remove
                                       ' itself; once the form is hidden it leaves handled and is
                                       ' acted on again the next time it is shown.
                                       hidden = Sub(s, e)
                                                    If f.Visible Then Exit Sub
                                                    handled.Remove(f)
                                                    RemoveHandler f.VisibleChanged, hidden
                                                End Sub
                                       AddHandler f.VisibleChanged, hidden
                                       handled.Add(f)
                                       If record Then Shown.Add(f.GetType().Name)
                                       Try
                                           ' An action that throws is recorded and its form is
                                           ' closed, so a failing test ends the modal dialog
                                           ' instead of hanging on it.
                                           action(f)
                                       Catch ex As Exception
                                           errors.Add(ex)
                                           f.Close()
                                       End Try
                                   Next
                               End Sub
        timers.Add(timer)
        timer.Start()
    End Sub

    ' 一覧の各行を "|" でつないだ文字列
    Protected Function GridRows() As List(Of String)
        ' NZ turns empty cells into "", so an empty field shows as nothing between two bars.
        Return m_DataGridViewForm.DgvARPList.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) NZ(c.Value)))).ToList()
    End Function

    Protected Function CsvPath() As String
        Return Path.Combine(Folder, "IntraBannin_ARPList.csv")
    End Function

    Protected Function CsvText() As String
        ' The CSV is read as Shift_JIS, the same encoding the tests use when writing it by hand.
        Return File.ReadAllText(CsvPath(), Text.Encoding.GetEncoding("Shift_JIS"))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each timer In timers
            timer.Dispose()
        Next
        RemoveHandler Application.ThreadException, AddressOf OnThreadException
        ' 閉じる時にトレイアイコンを隠す (Mono は NotifyIcon を components で破棄しない)
        If m_DataGridViewForm IsNot Nothing Then
            m_DataGridViewForm.Close()
            m_DataGridViewForm.Dispose()
        End If
        ' The folder is deleted before the rethrow below, so it is removed even when errors were
        ' collected.
        Directory.Delete(Folder, True)
        ' Rethrowing here fails the test with every exception gathered while it ran.
        If errors.Count > 0 Then Throw New AggregateException(errors)
    End Sub
End Class
