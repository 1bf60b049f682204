''' <summary>
''' Tests the DeviceSelect dialog against the adapters NetDevice reports on the test machine. The
''' first test registers an OnShown handler that picks the last listed adapter and presses OK. It
''' then checks that only IPv4 adapters were listed, that the choice was saved to the settings file
''' in the uppercase colon form, and that a new dialog's CheckDevice finds it. The second test
''' checks that with no IPv4 address on any adapter nothing is listed and no settings file is
''' written.
''' </summary>
Public Class DeviceSelectTests
    Inherits AppTest

    <Fact>
    Public Sub TheChosenAdapterIsSavedAndFoundAgain()
        Dim withIp = m_NetDevice.DeviceList().Where(Function(d) d.IpAddress <> "").ToList()
        Dim listed As New List(Of String)
        OnShown(Of DeviceSelect)(Sub(f)
                                     listed.AddRange(f.listDevice.Items.Cast(Of String))
                                     f.listDevice.SelectedIndex = listed.Count - 1
                                     f.btnOK.PerformClick()
                                 End Sub)
        Dim device As New DeviceSelect
        ' The result is False at first because the temporary folder holds no settings file, so no
        ' saved adapter can match.
        Assert.False(device.CheckDevice())
        device.ShowDialog()
        Assert.Equal(withIp.Select(Function(d) d.IpAddress & " : " & d.Description), listed)
        Dim saved = AppEnvironment.Load()
        Assert.Equal({withIp.Last.IpAddress, withIp.Last.MacAddress}, {saved.SelectedDeviceIP, saved.MyMacAddress})
        ' License が SerialAToMac / SerialBToMac と比べる形
        Assert.Matches("^([0-9A-F]{2}:){5}[0-9A-F]{2}$", saved.MyMacAddress)
        Assert.True(New DeviceSelect().CheckDevice())
    End Sub

    ' どのアダプタにも IPv4 アドレスがなければ何も並ばず、OK は押せない (tests/run がこのテストだけを
    ' そういう名前空間で実行する)
    <Fact, Trait("LAN", "noip")>
    Public Sub WithNoAdapterAddressNothingIsListedAndOKDoesNothing()
        Assert.NotEmpty(m_NetDevice.DeviceList())
        Dim listed As New List(Of Integer)
        OnShown(Of DeviceSelect)(Sub(f)
                                     listed.Add(f.listDevice.Items.Count)
                                     f.btnOK.PerformClick()
                                     f.btnClose.PerformClick()
                                 End Sub)
        Dim device As New DeviceSelect
        device.ShowDialog()
        Assert.Equal({0}, listed)
        Assert.Equal("", device.selectedDeviceIP)
        Assert.False(File.Exists(Path.Combine(Folder, "IntraBannin_Environment.xml")))
    End Sub
End Class
