Imports System.IO

Module MainModule
    Public m_License As New License
    Public m_NetDevice As New NetDevice
    Public m_Environment As AppEnvironment
    Public m_DataGridViewForm As DataGridViewForm
    Public m_ARPList As New ARPList
    ' IntraBannin_ARPList.csv と設定ファイルを置くフォルダ (プログラムのフォルダ)
    Public m_APPFOLDER As String = Application.StartupPath
    Public m_SerialNo As String = ""
    Public m_MyIpAddress As String = ""
    Public m_MyMacAddress As String = ""
    Public m_Agree As Boolean = False

    Public Sub Main()
        m_Environment = AppEnvironment.Load()
        ' Settings are copied into globals that the rest of the program reads; only Agree and
        ' SerialNo are written back in this method.
        m_SerialNo = m_Environment.SerialNo
        m_MyIpAddress = m_Environment.SelectedDeviceIP
        m_MyMacAddress = m_Environment.MyMacAddress
        m_Agree = m_Environment.Agree

        '使用許諾は一度同意するまで表示する
        If Not m_Agree Then
            Dim permission As New frmPermission
            permission.ShowDialog()
            ' frmPermission reports consent by setting m_Agree; if it is still False after the
            ' dialog, the program ends without saving anything.
            If Not m_Agree Then Exit Sub
            m_Environment.Agree = True
            m_Environment.Save()
        End If

        '保存したデバイスが見つからない場合 (初回起動を含む) はデバイスを選択させる
        Dim device As New DeviceSelect
        ' The device tests show the dialog saving the chosen IP and MAC to the settings file and
        ' CheckDevice finding them afterwards.
        If Not device.CheckDevice() Then device.ShowDialog()

        ' ReadCSV は m_DataGridViewForm.StopMeFlg を使うので、先に画面を作る
        m_DataGridViewForm = New DataGridViewForm
        m_ARPList.ReadCSV()
        ' This call blocks until the main window closes, so the lines after it run only at exit.
        Application.Run(m_DataGridViewForm)

        'ライセンス画面で登録したシリアル番号を次回の起動に残す
        m_Environment.SerialNo = m_SerialNo
        m_Environment.Save()
    End Sub

    ''' <summary>
    ''' Nothing と DBNull を "" として返す
    ''' </summary>
    Public Function NZ(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return value.ToString()
    End Function

    Public Sub LogException(ByVal ex As Exception)
        ' AppendAllText creates the file when it is missing and adds one line per exception,
        ' holding its full ToString output including the stack trace.
        File.AppendAllText(Path.Combine(m_APPFOLDER, "IntraBannin_Error.log"),
                           Now.ToString("yyyy/MM/dd HH:mm:ss") & " " & ex.ToString() & vbCrLf)
    End Sub

    ''' <summary>
    ''' 画面をプライマリスクリーンの作業領域の右下 (タスクトレイのそば) に置く位置を返す
    ''' </summary>
    Public Function GetFormLocation(ByVal Width As Integer, ByVal Height As Integer) As Point
        Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
        ' Example: a 1920x1040 working area and a 400x300 form give (1520, 740), which puts the
        ' form's bottom-right corner on the working area's corner.
        Return New Point(area.Right - Width, area.Bottom - Height)
    End Function
End Module
