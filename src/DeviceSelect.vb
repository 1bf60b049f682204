''' <summary>
''' Shows a dialog that lists the network adapters having an IP address and lets the user pick one.
''' On load it fills the combo box and a parallel list of device items in the same order,
''' preselecting the saved IP or else the first entry. OK copies the chosen item's IP and MAC into
''' the environment settings and the shared globals, saves, and closes; Close leaves the selection
''' empty. CheckDevice separately reports whether the current global IP and MAC pair still matches a
''' listed adapter.
''' </summary>
Public Class DeviceSelect
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化処理を追加します。

    End Sub

#End Region

    Private selectedIP As String
    ''' <summary>
    ''' Kept in step with listDevice.Items so a combo index maps straight to its device item;
    ''' entries are added to both only together.
    ''' </summary>
    Private listItems As New List(Of NetDevice.DeviceItem)

    Public ReadOnly Property selectedDeviceIP() As String
        Get
            ' Returns an empty string rather than Nothing when OK was never pressed.
            If selectedIP Is Nothing Then
                selectedIP = ""
            End If
            Return selectedIP
        End Get
    End Property

    '------------------------------------------------------------------------
    '機能：装備しているNICのうち有効なデバイスがあるかどうかを返す
    '引数：なし
    '戻値：True：あり  False：なし
    '------------------------------------------------------------------------
    Public Function CheckDevice() As Boolean
        'デバイスが1個もない場合はFalse
        If m_NetDevice.DeviceList.Count = 0 Then Return False

        For Each itm As NetDevice.DeviceItem In m_NetDevice.DeviceList
            Dim strIp As String
            Dim strMac As String
            strIp = itm.IpAddress
            strMac = itm.MacAddress

            'アサインしているIPと一致し、且つMacアドレスが保存してあるものと一致した場合はTrueを返す。
            If strIp.Length > 0 And strMac.Length > 0 Then
                If strIp = m_MyIpAddress And strMac = m_MyMacAddress Then
                    Return True
                End If
            End If
        Next
        Return False
    End Function

    Private Sub DeviceSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If m_Environment.SelectedDeviceIP Is Nothing Then _
            m_Environment.SelectedDeviceIP = ""

        ' DropDownList forbids typed text, so SelectedIndex can only point at a listed entry.
        listDevice.DropDownStyle = ComboBoxStyle.DropDownList
        listDevice.Items.Clear()
        listItems.Clear()

        'デバイスが1個もない場合
        If m_NetDevice.DeviceList.Count = 0 Then
            MsgBox("使用できるデバイスがありません")
            btnOK.Enabled = False
            Return
        End If

        For Each itm As NetDevice.DeviceItem In m_NetDevice.DeviceList
            Dim strIp As String
            Dim strDeviceDesc As String
            strIp = itm.IpAddress
            ' Unaddressed adapters are skipped in both lists, e.g. with three adapters and the
            ' middle one without an IP, combo indexes 0 and 1 hold the first and third.
            If strIp.Length > 0 Then
                strDeviceDesc = itm.Description
                Dim strComboBoxItem As String = strIp & " : " & strDeviceDesc
                Me.listDevice.Items.Add(strComboBoxItem)
                listItems.Add(itm)
                If strIp.Equals(m_Environment.SelectedDeviceIP) Then
                    Me.listDevice.SelectedItem = strComboBoxItem
                End If
            End If

        Next
        ' Falls back to the first listed adapter when the saved IP matched none. When no adapter
        ' has an IP address nothing is listed, and OK stays disabled.
        If listDevice.SelectedIndex < 0 And listDevice.Items.Count > 0 Then listDevice.SelectedIndex = 0
        btnOK.Enabled = (listDevice.Items.Count > 0)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim itm As NetDevice.DeviceItem
        ' Relies on the index alignment from Load, which enables OK only with at least one entry
        ' and always preselects one.
        itm = listItems(listDevice.SelectedIndex)
        m_Environment.SelectedDeviceIP = itm.IpAddress
        m_Environment.MyMacAddress = itm.MacAddress
        selectedIP = itm.IpAddress
        m_MyIpAddress = itm.IpAddress
        m_MyMacAddress = itm.MacAddress
        ' Runs after the environment fields are set so the chosen IP and MAC are what gets
        ' persisted.
        m_Environment.Save()
        Me.Close()

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Callers can read an empty selectedDeviceIP as a cancelled choice.
        selectedIP = ""
        Me.Close()
    End Sub

End Class
