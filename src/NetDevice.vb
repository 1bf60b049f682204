Imports System.Net.NetworkInformation
Imports System.Net.Sockets

''' <summary>
''' このパソコンのネットワークアダプタの一覧を取得する。
''' </summary>
Public Class NetDevice
    Public Class DeviceItem
        Public Name As String = ""
        Public Description As String = ""
        ' IPv4アドレス。ない場合は ""
        Public IpAddress As String = ""
        ' 大文字・コロン区切り (例 02:FC:00:00:00:01)
        Public MacAddress As String = ""
    End Class

    ''' <summary>
    ''' One entry is returned per adapter, including adapters without IPv4; the caller filters them
    ''' when that matters.
    ''' </summary>
    Public Function DeviceList() As List(Of DeviceItem)
        Dim list As New List(Of DeviceItem)
        For Each nic As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
            Dim itm As New DeviceItem
            itm.Name = nic.Name
            itm.Description = nic.Description
            ' Only the first IPv4 unicast address is taken; IPv6 addresses are skipped, and an
            ' adapter with none keeps IpAddress empty.
            For Each addr As UnicastIPAddressInformation In nic.GetIPProperties().UnicastAddresses
                If addr.Address.AddressFamily = AddressFamily.InterNetwork Then
                    itm.IpAddress = addr.Address.ToString()
                    Exit For
                End If
            Next
            Dim macBytes As New List(Of String)
            ' Each byte becomes two uppercase hex digits, so 2 becomes 02 and 252 becomes FC,
            ' matching the form WatchPC produces from the ARP output.
            For Each b As Byte In nic.GetPhysicalAddress().GetAddressBytes()
                macBytes.Add(b.ToString("X2"))
            Next
            ' An adapter that reports no physical address bytes gets an empty MacAddress.
            itm.MacAddress = String.Join(":", macBytes.ToArray())
            list.Add(itm)
        Next
        Return list
    End Function
End Class
