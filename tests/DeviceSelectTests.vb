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
        Assert.False(device.CheckDevice())
        device.ShowDialog()
        Assert.Equal(withIp.Select(Function(d) d.IpAddress & " : " & d.Description), listed)
        Dim saved = AppEnvironment.Load()
        Assert.Equal({withIp.Last.IpAddress, withIp.Last.MacAddress}, {saved.SelectedDeviceIP, saved.MyMacAddress})
        ' License が SerialAToMac / SerialBToMac と比べる形
        Assert.Matches("^([0-9A-F]{2}:){5}[0-9A-F]{2}$", saved.MyMacAddress)
        Assert.True(New DeviceSelect().CheckDevice())
    End Sub
End Class
