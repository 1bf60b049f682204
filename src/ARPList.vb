' Keeps the list of PCs seen on the network as ARPItem objects, keyed by MAC address in a COL, and
' saves and loads that list as a Shift_JIS CSV file. Every ARPList method that changes the
' collection first waits on m_Mutex and releases it in Finally, so calls from different threads do
' not interleave. COL pairs two ArrayLists so that the same index holds a key and its value.
' WriteCSV passes each item's nine fields to CSVWriter, which quotes every field. ReadCSV rebuilds
' items from CSVReader rows in the same column order.
Option Explicit On

Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Text
Imports System.Security.Cryptography
''' <summary>
''' Items live in m_ARPItemCol with their MAC string as key. A Mutex is owned by the thread that
''' waited on it, so each WaitOne here is paired with a ReleaseMutex on the same thread.
''' </summary>
<Serializable()>
Public Class ARPList
    Public Sub RemoveAll()
        Me.m_Mutex.WaitOne()
        Try
            Me.m_ARPItemCol.Clear()
        Catch ex As Exception
            MainModule.LogException(ex)
        Finally
            Me.m_Mutex.ReleaseMutex()
        End Try
    End Sub
    ''' <summary>
    ''' Each MAC is removed by key. A MAC that is not in the list makes COL.Remove throw; the
    ''' exception is logged and the loop ends there, so MACs after it in MAClist stay in the list.
    ''' </summary>
    Public Sub RemoveARPItem(ByVal MAClist As ArrayList)
        Me.m_Mutex.WaitOne()
        Try
            For Each MAC As String In MAClist
                Me.m_ARPItemCol.Remove(MAC)
            Next
        Catch ex As Exception
            MainModule.LogException(ex)
        Finally
            Me.m_Mutex.ReleaseMutex()
        End Try
    End Sub
    ''' <summary>
    ''' An unknown MAC gets Nothing from COL's key indexer, so Nothing is returned without an
    ''' exception.
    ''' </summary>
    Public Function GetARPItem(ByVal MAC As String) As ARPItem
        Try
            Return CType(Me.m_ARPItemCol.Item(MAC), ARPItem)
        Catch ex As Exception
            MainModule.LogException(ex)
            Return Nothing
        End Try
    End Function
    ' フォームのメニューからも実行されるので排他制御している
    Public Function SetARPItem(ByVal MAC As String,
                               ByVal IpAddress As String,
                               ByVal HostName As String,
                               ByVal LastWatchTime As String,
                               ByVal AllowState As ARPItem.AllowState) As ARPItem.AllowState
        ' Merges one sighting of a PC into the list and returns the allow state the caller acts
        ' on. A new MAC gets a fresh item whose state comes from AllowState, except that
        ' NOT_ALLOWED is raised to ALLOWED when StopMeFlg is true for that MAC. The tray icon then
        ' shows its balloon for 5000 ms. An existing item keeps its own AllowFlg, because the
        ' AllowState argument is read only for new items.
        Dim NewItem As Boolean
        Me.m_Mutex.WaitOne()
        Try
            Dim ARPItem As ARPItem = CType(Me.m_ARPItemCol.Item(MAC), ARPItem)
            NewItem = (ARPItem Is Nothing)
            If NewItem Then
                ARPItem = New ARPItem
                If MainModule.m_DataGridViewForm.StopMeFlg(MAC) And AllowState = ARPItem.AllowState.NOT_ALLOWED Then
                    ARPItem.AllowFlg = ARPItem.AllowState.ALLOWED
                Else
                    ARPItem.AllowFlg = AllowState
                End If
                MainModule.m_DataGridViewForm.NotifyIcon.ShowBalloonTip(5000)

            Else
                ' An unchanged LastWatchTime means nothing is updated, not even the IP or host
                ' name, and the stored state is returned. Return still runs Finally, so the mutex
                ' is released.
                If ARPItem.LastWatchTime = LastWatchTime Then
                    Return ARPItem.AllowFlg
                End If
            End If
            ARPItem.LastWatchTime = LastWatchTime
            ' In VB, comparing a String with Nothing is also true for an empty string, so an item
            ' loaded with a blank first-seen column is given the current time here as well.
            If ARPItem.FirstWatchTime = Nothing Then
                ARPItem.FirstWatchTime = LastWatchTime
            End If
            ARPItem.MAC = MAC
            ARPItem.IpAddress = IpAddress
            ' ホスト名が不明の場合は更新しない
            If HostName <> WatchPCConst.WATCH_PC_UNIDENTIFIED Then
                ARPItem.HostName = HostName
            Else
                ' An unidentified name never replaces a known one, but it fills an empty name. For
                ' example, a PC first seen unnamed stores WATCH_PC_UNIDENTIFIED, and a real name
                ' seen later overwrites it.
                If ARPItem.HostName = "" Then
                    ARPItem.HostName = HostName
                End If
            End If
            ' An existing item was changed in place through the reference the collection holds, so
            ' only a new item is added. COL does not check keys, so adding again would store a
            ' second entry under the same MAC.
            If NewItem Then Me.m_ARPItemCol.Add(ARPItem, ARPItem.MAC)
            Return ARPItem.AllowFlg
        Catch ex As Exception
            MainModule.LogException(ex)
        Finally
            Me.m_Mutex.ReleaseMutex()
        End Try
    End Function
    ''' <summary>
    ''' Copies every field of the given item into the list, AllowFlg and FirstWatchTime included,
    ''' through the nine-argument overload. Unlike the merging overload, it keeps none of the stored
    ''' state. The argument object itself is not stored.
    ''' </summary>
    Public Sub SetARPItem(ByVal ARPItem As ARPItem)
        SetARPItem(ARPItem.MAC,
                   ARPItem.IpAddress,
                   ARPItem.LastWatchTime,
                   ARPItem.FirstWatchTime,
                   ARPItem.HostName,
                   ARPItem.UserName,
                   ARPItem.TelNo,
                   ARPItem.MailAddress,
                   ARPItem.AllowFlg)
    End Sub
    ''' <summary>
    ''' Overwrites all nine fields of the item for MAC, creating and adding a new item if the MAC is
    ''' absent.
    ''' </summary>
    Private Sub SetARPItem(ByVal MAC As String,
                               ByVal IpAddress As String,
                               ByVal LastWatchTime As String,
                               ByVal FirstWatchTime As String,
                               ByVal HostName As String,
                               ByVal UserName As String,
                               ByVal TelNo As String,
                               ByVal MailAddress As String,
                               ByVal AllowFlg As ARPItem.AllowState)
        Me.m_Mutex.WaitOne()
        Try
            Dim ARPItem As ARPItem = CType(Me.m_ARPItemCol.Item(MAC), ARPItem)
            Dim NewItem = (ARPItem Is Nothing)
            If NewItem Then ARPItem = New ARPItem
            ARPItem.MAC = MAC
            ARPItem.IpAddress = IpAddress
            ARPItem.LastWatchTime = LastWatchTime
            ARPItem.FirstWatchTime = FirstWatchTime
            ARPItem.HostName = HostName
            ARPItem.UserName = UserName
            ARPItem.TelNo = TelNo
            ARPItem.MailAddress = MailAddress
            ARPItem.AllowFlg = AllowFlg
            If NewItem Then Me.m_ARPItemCol.Add(ARPItem, ARPItem.MAC)
        Catch ex As Exception
            MainModule.LogException(ex)
        Finally
            Me.m_Mutex.ReleaseMutex()
        End Try
    End Sub
    ''' <summary>
    ''' Exit Sub inside Try still runs Finally, so the mutex is also released for an unknown MAC.
    ''' There is no Catch, so an exception reaches the caller after the release.
    ''' </summary>
    Public Sub UpdateAllowState(ByVal MAC As String, ByVal state As ARPItem.AllowState)
        Me.m_Mutex.WaitOne()
        Try
            Dim ARPItem As ARPItem = CType(Me.m_ARPItemCol.Item(MAC), ARPItem)
            If ARPItem Is Nothing Then Exit Sub
            ARPItem.AllowFlg = state
        Finally
            Me.m_Mutex.ReleaseMutex()
        End Try
    End Sub
    Public Sub UpdateCell(ByVal MAC As String, ByVal ColumnNum As Integer, ByVal ChangedValue As String)
        Me.m_Mutex.WaitOne()
        Try
            Dim ARPItem As ARPItem = CType(Me.m_ARPItemCol.Item(MAC), ARPItem)
            If ARPItem Is Nothing Then Exit Sub
            ' Only column numbers 2, 5, 6 and 7 change a field (host, user, telephone, mail). Any
            ' other number leaves the item unchanged.
            If ColumnNum = 2 Then
                ARPItem.HostName = ChangedValue
            ElseIf ColumnNum = 5 Then
                ARPItem.UserName = ChangedValue
            ElseIf ColumnNum = 6 Then
                ARPItem.TelNo = ChangedValue
            ElseIf ColumnNum = 7 Then
                ARPItem.MailAddress = ChangedValue
            End If
        Finally
            Me.m_Mutex.ReleaseMutex()
        End Try
    End Sub
    ''' <summary>
    ''' Builds a new COL that holds each item's Clone result under the same MAC and in the same
    ''' order. The caller can therefore enumerate it after the mutex is released, while m_ARPItemCol
    ''' keeps changing.
    ''' </summary>
    Public Function GetArpList() As COL
        Me.m_Mutex.WaitOne()
        Dim itemList As New COL
        For Each ARPItem As ARPItem In Me.m_ARPItemCol
            itemList.Add(ARPItem.Clone, ARPItem.MAC)
        Next
        Me.m_Mutex.ReleaseMutex()
        Return itemList
    End Function
    Public Sub WriteCSV(ByVal FilePath As String)
        Dim writer As CSVWriter = Nothing
        Me.m_Mutex.WaitOne()
        Try
            If System.IO.File.Exists(FilePath) = True Then
                System.IO.File.Delete(FilePath)
            End If
            ' Each item becomes one row of nine quoted columns in the order ReadCSV expects: MAC,
            ' IP, host, last seen, first seen, user, telephone, mail, allow state.
            writer = New CSVWriter(FilePath, "Shift_JIS")
            For Each ARPItem As ARPItem In Me.m_ARPItemCol
                writer.AppendColumn(ARPItem.MAC)
                writer.AppendColumn(ARPItem.IpAddress)
                writer.AppendColumn(ARPItem.HostName)
                writer.AppendColumn(ARPItem.LastWatchTime)
                writer.AppendColumn(ARPItem.FirstWatchTime)
                writer.AppendColumn(ARPItem.UserName)
                writer.AppendColumn(ARPItem.TelNo)
                writer.AppendColumn(ARPItem.MailAddress)
                ' CStr of an enum gives its numeric value, which ReadCSV turns back into the enum
                ' with CInt.
                writer.AppendColumn(CStr(ARPItem.AllowFlg))
                writer.WriteLine()
            Next
        Catch ex As Exception
            MainModule.LogException(ex)
        Finally
            ' The mutex is released before the writer is closed. The inner Try keeps a failure
            ' here from leaving Finally with an exception.
            Try
                Me.m_Mutex.ReleaseMutex()
                If writer IsNot Nothing Then writer.Close()
            Catch ex As Exception
            End Try
        End Try
    End Sub
    Public Sub WriteCSV()
        ' Saves to m_StoreFileName inside MainModule.m_APPFOLDER, the same path that ReadCSV()
        ' reads.
        Me.WriteCSV(MainModule.m_APPFOLDER & "\" & Me.m_StoreFileName)
    End Sub
    Public Sub ReadCSV(ByVal FilePath As String)
        Dim CSVReader As CSVReader = Nothing
        Try
            ' A missing file leaves the current list untouched. Otherwise the list is cleared and
            ' rebuilt entirely from the file.
            If System.IO.File.Exists(FilePath) = False Then Exit Sub
            Me.m_Mutex.WaitOne()
            Me.m_ARPItemCol.Clear()
            CSVReader = New CSVReader(FilePath, "Shift_JIS")
            Dim rowlist As System.Collections.ArrayList
            While True
                rowlist = CSVReader.ReadLine
                ' Exit Sub at end of file still runs Finally, which releases the mutex and closes
                ' the reader.
                If rowlist Is Nothing Then Exit Sub
                ' A blank line holds no PC.
                If rowlist.Count = 0 Then Continue While
                Dim ARPItem As New ARPItem
                ARPItem.MAC = ParseArrayList(rowlist, 0)
                ARPItem.IpAddress = ParseArrayList(rowlist, 1)
                ARPItem.HostName = ParseArrayList(rowlist, 2)
                ARPItem.LastWatchTime = ParseArrayList(rowlist, 3)
                ARPItem.FirstWatchTime = ParseArrayList(rowlist, 4)
                ARPItem.UserName = ParseArrayList(rowlist, 5)
                ARPItem.TelNo = ParseArrayList(rowlist, 6)
                ARPItem.MailAddress = ParseArrayList(rowlist, 7)
                Dim str As String = ParseArrayList(rowlist, 8)
                ' An empty or absent ninth column loads as NOT_ALLOWED. The StopMeFlg rule of
                ' SetARPItem applies here too, so such a MAC loads as ALLOWED. The string is
                ' compared with the enum after VB converts between them.
                If str.Length = 0 Then str = CStr(ARPItem.AllowState.NOT_ALLOWED)
                If MainModule.m_DataGridViewForm.StopMeFlg(ARPItem.MAC) And str = ARPItem.AllowState.NOT_ALLOWED Then str = CStr(ARPItem.AllowState.ALLOWED)
                ARPItem.AllowFlg = CType(CInt(str), ARPItem.AllowState)
                ' Rows are added without checking keys, so a MAC that appears twice in the file is
                ' stored twice, and key lookups find the first.
                Me.m_ARPItemCol.Add(ARPItem, ARPItem.MAC)
            End While
        Catch ex As Exception
            MainModule.LogException(ex)
        Finally
            Try
                Me.m_Mutex.ReleaseMutex()
                CSVReader.Close()
            Catch ex As Exception
            End Try
        End Try
    End Sub
    Public Sub ReadCSV()
        Me.ReadCSV(MainModule.m_APPFOLDER & "\" & Me.m_StoreFileName)
    End Sub
    ''' <summary>
    ''' Missing trailing columns read as empty strings, so a row with fewer than nine fields still
    ''' loads. For example, a row with three fields gives empty times, user, telephone and mail, and
    ''' the allow state NOT_ALLOWED.
    ''' </summary>
    Private Shared Function ParseArrayList(ByVal list As ArrayList, ByVal index As Integer) As String
        If index < list.Count Then Return list.Item(index).ToString
        Return ""
    End Function

    Private m_StoreFileName As String = "IntraBannin_ARPList.csv"
    Private m_ARPItemCol As COL
    ''' <summary>
    ''' Created unowned (False); the first WaitOne takes ownership for the calling thread.
    ''' </summary>
    Protected m_Mutex As New System.Threading.Mutex(False)
    Public Sub New()
        m_ARPItemCol = New COL
    End Sub
End Class
''' <summary>
''' An ordered collection that keeps keys and values in two parallel ArrayLists: index i of _Keys is
''' the key for index i of _Vals, so every insert and remove touches both at the same index. Keys
''' need not be unique and may be Nothing. Key lookups use ArrayList.IndexOf and so find the first
''' key that Equals the argument.
''' </summary>
<Serializable()> _
Public Class COL
    Implements ICollection
#Region " IndexerName "
    'Default Propertyを作る
    Default Public Property Item(ByVal Index As Integer) As Object
        Get
            Return Me._Vals.Item(Index)
        End Get
        Set(ByVal Value As Object)
            Me._Vals.Item(Index) = Value
        End Set
    End Property
    ''' <summary>
    ''' A String argument selects this overload and an Integer selects the index one. A missing key
    ''' gives Nothing on Get. Set with a missing key passes -1 to the ArrayList, which throws.
    ''' </summary>
    Default Public Property Item(ByVal Key As Object) As Object
        Get
            If Me.IndexOfKey(Key) < 0 Then Return Nothing
            Return Me._Vals.Item(Me.IndexOfKey(Key))
        End Get
        Set(ByVal Value As Object)
            Me._Vals.Item(Me.IndexOfKey(Key)) = Value
        End Set
    End Property
#End Region
#Region " Property "
    Public ReadOnly Property Count() As Integer Implements ICollection.Count
        Get
            Return Me._Vals.Count
        End Get
    End Property

    Public ReadOnly Property IsSynchronized() As Boolean Implements ICollection.IsSynchronized
        Get
            Return Me._Vals.IsSynchronized
        End Get
    End Property
    Public ReadOnly Property SyncRoot() As Object Implements ICollection.SyncRoot
        Get
            Return Me._Vals.SyncRoot
        End Get
    End Property
#End Region
#Region " Method "
    Sub New()
    End Sub
    'Add
    Public Sub Add(ByVal Value As Object)
        ' Stores the value with a Nothing key.
        Me.Add(Value, Nothing)
    End Sub
    Public Sub Add(ByVal Value As Object, ByVal Key As Object)
        Me._Vals.Add(Value)
        Me._Keys.Add(Key)
    End Sub
    Public Sub Add(ByVal Value As Object, ByVal Key As Object, ByVal Before As Integer)
        Me.AddBefore(Value, Key, Before)
    End Sub
    ''' <summary>
    ''' Before is ignored here and in the other four-argument overload; the value goes after After.
    ''' </summary>
    Public Sub Add(ByVal Value As Object, ByVal Key As Object, ByVal Before As Integer, ByVal After As Integer)
        Me.AddAfter(Value, Key, After)
    End Sub
    Public Sub Add(ByVal Value As Object, ByVal Key As Object, ByVal Before As Object)
        Me.AddBefore(Value, Key, Before)
    End Sub
    Public Sub Add(ByVal Value As Object, ByVal Key As Object, ByVal Before As Object, ByVal After As Object)
        Me.AddAfter(Value, Key, After)
    End Sub
    Public Sub AddBefore(ByVal Value As Object, ByVal Key As Object, ByVal Before As Integer)
        ' Before must be an existing index from 0 to Count - 1. An empty COL therefore cannot take
        ' AddBefore, and appending needs Add or AddAfter.
        If Not Me.IsValidIndex(Before) Then Throw New Exception("Indexが範囲を超えています。")

        Me._Vals.Insert(Before, Value)
        Me._Keys.Insert(Before, Key)
    End Sub
    Public Sub AddBefore(ByVal Value As Object, ByVal Key As Object, ByVal Before As Object)
        Me.AddBefore(Value, Key, Me.IndexOfKey(Before))
    End Sub
    Public Sub AddAfter(ByVal Value As Object, ByVal Key As Object, ByVal After As Integer)
        If Not Me.IsValidIndex(After) Then Throw New Exception("Indexが範囲を超えています。")

        ' When After is the last index, the value is appended. For example, with 3 items After = 2
        ' appends, while After = 0 inserts at index 1.
        If Me._Vals.Count - 1 = After Then
            Me.Add(Value, Key)
        Else
            Me._Vals.Insert(After + 1, Value)
            Me._Keys.Insert(After + 1, Key)
        End If
    End Sub
    Public Sub AddAfter(ByVal Value As Object, ByVal Key As Object, ByVal After As Object)
        Me.AddAfter(Value, Key, Me.IndexOfKey(After))
    End Sub
    'Remove
    Public Sub Remove(ByVal Index As Integer)
        If Not Me.IsValidIndex(Index) Then Throw New Exception("Indexが範囲を超えています。")
        Me._Vals.RemoveAt(Index)
        Me._Keys.RemoveAt(Index)
    End Sub
    ''' <summary>
    ''' A key that is not present gives index -1, which fails IsValidIndex and throws.
    ''' </summary>
    Public Sub Remove(ByVal Key As String)
        Me.Remove(Me.IndexOfKey(Key))
    End Sub
    Public Sub Clear()
        Me._Vals.Clear()
        Me._Keys.Clear()
    End Sub
    'ICollection
    Public Sub CopyTo(ByVal array As System.Array, ByVal index As Integer) Implements System.Collections.ICollection.CopyTo
        ' Only values are copied; keys stay behind.
        Me._Vals.CopyTo(array, index)
    End Sub
    'Method
    Public Function IsValidIndex(ByVal Index As Integer) As Boolean
        Return (0 <= Index And Index < Me._Vals.Count)
    End Function
    Public Function IndexOfKey(ByVal Key As Object) As Integer
        Return Me._Keys.IndexOf(Key)
    End Function
    Public Function IndexOfKey(ByVal Key As Object, ByVal StartIndex As Integer) As Integer
        Return Me._Keys.IndexOf(Key, StartIndex)
    End Function
    Public Function IndexOfKey(ByVal Key As Object, ByVal StartIndex As Integer, ByVal Count As Integer) As Integer
        Return Me._Keys.IndexOf(Key, StartIndex, Count)
    End Function
    Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        ' Enumerates values only, in index order.
        Return Me._Vals.GetEnumerator()
    End Function
#End Region
#Region " Member "
    'フィールドも作る
    Private _Keys As ArrayList = New ArrayList
    Private _Vals As ArrayList = New ArrayList
#End Region
End Class

'CSVReaderクラス
'Shift JIS（CP932）エンコードのCSVファイルを読み取るためのクラス
Public Class CSVReader
    'StreamReaderオブジェクト
    Private reader As System.IO.StreamReader

    '指定されたファイルを開く
    'System.Text.Encoding.GetEncoding()の引数に渡せるエンコードであれば開ける
    Public Sub New(ByVal FilePath As String, ByVal Encode As String)
        Me.reader = New System.IO.StreamReader(FilePath, System.Text.Encoding.GetEncoding(Encode))
    End Sub

    'CSVファイルから、1行読み込む
    '戻り値： 読み込んだ１行のArrayList。ファイルの終端ならNothing。
    '         フィールドの値(String)を、列の順に格納している。
    Public Function ReadLine() As System.Collections.ArrayList
        ' Walks the line once and toggles isField on each unpaired quote, so commas inside quotes
        ' stay in the value. The quotes that open and close a field are not kept. For example, the
        ' line "a,b",c yields a,b and c.
        Dim lineArray As New System.Collections.ArrayList
        '行を読み込む
        Dim line As String = reader.ReadLine
        If line Is Nothing Then
            '終端なら、Nothingを返す
            Return Nothing
        Else
            '引用符で囲まれたフィールドかどうか示す
            Dim isField As Boolean = False
            'フィールドの値を構築する
            Dim fieldBuf As New System.Text.StringBuilder
            '各文字を見る
            Dim i As Integer
            For i = 0 To line.Length - 1
                'その文字
                Dim c As Char = line.Chars(i)
                If c.ToString.Equals(",") Then
                    '区切り文字ならば、
                    'フィールドの値を得る
                    If isField Then
                        '引用符で囲まれていれば、区切り文字は普通の文字
                        fieldBuf.Append(c)
                    Else
                        isField = False
                        ' CSVWriter writes an empty value as two quotes, which this loop reads as
                        ' one escaped quote. A field holding only one quote is therefore taken as
                        ' empty.
                        If fieldBuf.ToString.Equals(Chr(34)) Then
                            lineArray.Add("")
                        Else
                            lineArray.Add(fieldBuf.ToString)
                        End If
                        '新しいフィールドを構築する準備をする
                        fieldBuf = New System.Text.StringBuilder
                    End If
                ElseIf c.ToString.Equals(Chr(34)) Then
                    '引用符ならば、
                    If i <> line.Length - 1 Then
                        ' The check against the last index comes first, so line(i + 1) is never
                        ' read past the end. A doubled quote adds one quote, and advancing i skips
                        ' its partner.
                        If line(i + 1).ToString.Equals(Chr(34)) Then
                            '引用符が引用符でエスケープされているなら、引用符を追加
                            fieldBuf.Append(c)
                            'インデックスを次に進める
                            i += 1
                        Else
                            isField = Not isField
                        End If
                    Else
                        'フィールドの区切りの引用符かもしれない
                        isField = Not isField
                    End If
                Else
                    'それ以外ならフィールドに追加
                    fieldBuf.Append(c)
                End If
            Next
            ' The last field has no comma after it, so it is added here.
            If fieldBuf.ToString.Length > 0 Then
                'まだフィールドの値があれば、追加する
                If fieldBuf.ToString.Equals(Chr(34)) Then
                    lineArray.Add("")
                Else
                    lineArray.Add(fieldBuf.ToString)
                End If
            ElseIf line.Length > 0 AndAlso line(line.Length - 1).ToString.Equals(",") Then
                lineArray.Add("")
            End If
            Return lineArray
        End If
    End Function

    'CSVファイルを閉じる
    Public Sub Close()
        reader.Close()
    End Sub
End Class

''' <summary>
''' Builds one row at a time in lineBuf and writes it on WriteLine. Close must be called to flush
''' the StreamWriter and release the file.
''' </summary>
Public Class CSVWriter
    '出力するフィールドの値を構成する文字列
    Private lineBuf As New System.Text.StringBuilder
    'StreamWriterオブジェクト
    Private writer As System.IO.StreamWriter

    '指定されたファイルを、上書きモードで開く
    'System.Text.Encoding.GetEncoding()の引数に渡せるエンコードであれば開ける
    Public Sub New(ByVal FilePath As String, ByVal Encode As String)
        ' Append is False, so an existing file is overwritten.
        Me.writer = New System.IO.StreamWriter(FilePath, False, System.Text.Encoding.GetEncoding(Encode))
    End Sub

    '１フィールドの値を追記する
    'フィールドの値
    Public Sub AppendColumn(ByVal Column As String)
        ' Every appended column starts with a quote, so the buffer is non-empty after the first
        ' column even if its value was empty, and each later column gets its comma.
        If lineBuf.ToString.Length > 0 Then
            '１フィールド目でなければ、区切り文字を追加する
            lineBuf.Append(",")
        End If
        lineBuf.Append("""")
        '各文字について調べる
        Dim i As Integer
        For i = 0 To Column.Length - 1
            Dim c As Char = Column.Chars(i)
            ' Every value is quoted and each quote inside it is doubled. For example, the value 5"
            ' is written as "5""".
            If c.ToString.Equals(Chr(34)) Then
                '引用符なら、引用符をもう一つ追加する
                lineBuf.Append(c)
            End If
            lineBuf.Append(c)
        Next
        lineBuf.Append("""")
    End Sub

    '１行の内容を連結し、書き込む
    Public Sub WriteLine()
        '行内容のバッファリングを終了し、書き込む
        lineBuf.Append(vbCrLf)
        ' Ends the row with CRLF, and the new buffer makes the next AppendColumn start a first
        ' column without a comma.
        writer.Write(lineBuf.ToString)
        '次の行の処理の準備として、バッファを初期化する
        lineBuf = New System.Text.StringBuilder
    End Sub

    'CSVファイルを閉じる
    Public Sub Close()
        writer.Close()
    End Sub
End Class
