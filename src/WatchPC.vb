Imports System.Globalization
Imports System.Net
Imports System.Text.RegularExpressions

''' <summary>
''' このパソコンの ARP テーブル (arp -a) を読み、検知したパソコンを m_ARPList に記録する。
''' ほかのパソコンには何も送らない。
''' </summary>
Public Class WatchPC
    ' IPv4 アドレスと MAC (Windows は 00-11-22-33-44-55、Debian は 00:11:22:33:44:55) を含む行
    Private Shared ReadOnly ArpLine As New Regex("(\d{1,3}(?:\.\d{1,3}){3})\D.*?\b([0-9A-Fa-f]{2}(?:[-:][0-9A-Fa-f]{2}){5})\b")

    ''' <summary>
    ''' arp -a を実行して監視を1回行う
    ''' </summary>
    Public Sub Watch()
        Try
            ' UseShellExecute must be False for RedirectStandardOutput to work, and CreateNoWindow
            ' keeps a console window from opening.
            Dim info As New ProcessStartInfo("arp", "-a")
            info.UseShellExecute = False
            info.RedirectStandardOutput = True
            info.CreateNoWindow = True
            Dim ArpText As String
            Using arp As Process = Process.Start(info)
                ' Reading all the output before WaitForExit prevents a deadlock when arp fills the
                ' pipe buffer.
                ArpText = arp.StandardOutput.ReadToEnd()
                arp.WaitForExit()
            End Using
            Watch(ArpText)
        Catch ex As Exception
            ' Any failure, such as arp not being found or the CSV write failing, is logged and the
            ' pass is skipped; the next timer tick tries again.
            MainModule.LogException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' arp -a の出力の各行を1台のパソコンとして記録し、一覧を保存して画面に表示する
    ''' </summary>
    Public Sub Watch(ByVal ArpText As String)
        ' One timestamp covers the whole pass, so every PC seen in it gets the same time;
        ' InvariantCulture keeps "/" and ":" literal whatever the user's locale.
        Dim WatchTime As String = Now.ToString("yyyy/MM/dd HH:mm:ss", CultureInfo.InvariantCulture)
        ' Splitting on LF alone leaves a trailing CR on Windows lines, which the regex tolerates
        ' because it is not anchored at the end.
        For Each line As String In ArpText.Split(ControlChars.Lf)
            Dim m As Match = ArpLine.Match(line)
            ' 見出しや未解決 (incomplete) の行は読み飛ばす
            If Not m.Success Then Continue For
            ' Windows hyphens become colons and letters become uppercase, so both platforms'
            ' output maps to the same key format.
            Dim MAC As String = m.Groups(2).Value.Replace("-", ":").ToUpper()
            If MAC = WatchPCConst.WATCH_PC_BROADCAST_MAC Or MAC = WatchPCConst.WATCH_PC_ERR_MAC Then Continue For
            Dim IpAddress As String = m.Groups(1).Value
            ' The return value, which the tests show is the stored state for a known PC, is not
            ' used here.
            m_ARPList.SetARPItem(MAC, IpAddress, GetHostName(IpAddress), WatchTime, ARPItem.AllowState.NOT_ALLOWED)
        Next
        ' このパソコン自身 (StopMeFlg により許可として記録される)
        If m_MyMacAddress <> "" Then
            ' The ARP table does not list the machine itself, so this PC is added from the
            ' settings, with its IP from the chosen adapter and its name from Dns.GetHostName.
            m_ARPList.SetARPItem(m_MyMacAddress, m_MyIpAddress, Dns.GetHostName(), WatchTime, ARPItem.AllowState.NOT_ALLOWED)
        End If
        ' The CSV is written on every pass even when nothing changed; RefreshGrid runs on the UI
        ' thread because Watch is called from the Load handler and a Forms timer.
        m_ARPList.WriteCSV()
        m_DataGridViewForm.RefreshGrid()
    End Sub

    ' 名前が引けない場合は WATCH_PC_UNIDENTIFIED (SetARPItem は既存のホスト名を上書きしない)
    Private Function GetHostName(ByVal IpAddress As String) As String
        Try
            ' Any exception from the lookup, not only name-not-found, yields the constant.
            Return Dns.GetHostEntry(IpAddress).HostName
        Catch ex As Exception
            Return WatchPCConst.WATCH_PC_UNIDENTIFIED
        End Try
    End Function
End Class
