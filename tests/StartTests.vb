''' <summary>
''' Runs MainModule.Main end to end and checks which forms it opens, in order, through the Shown
''' list the base class fills. Handlers registered with OnShown act on each form as it appears, so
''' Main runs to its end without waiting for a user. The second test calls Main twice in a row, so
''' whatever the first run saves decides what the second run asks for.
''' </summary>
Public Class StartTests
    Inherits AppTest

    ' 一覧の画面は Main が作る
    Public Sub New()
        ' The base class builds the list form, so it is disposed and cleared here; the first test
        ' can then check that Main never created one.
        m_DataGridViewForm.Dispose()
        m_DataGridViewForm = Nothing
    End Sub

    <Fact>
    Public Sub CancelOnTheAgreementEndsTheProgram()
        OnShown(Of Form)(Sub(f)
                             ' The agreement form is cancelled, and any other form is closed so
                             ' that Main cannot block on it.
                             If TypeOf f Is frmPermission Then CType(f, frmPermission).BtnCancel.PerformClick() Else f.Close()
                         End Sub)
        MainModule.Main()
        Assert.Equal({"frmPermission"}, Shown)
        Assert.Null(m_DataGridViewForm)
        Assert.False(AppEnvironment.Load().Agree)
    End Sub

    <Fact>
    Public Sub AgreementAndAdapterAreAskedOnceThenTheListOpens()
        OnShown(Of frmPermission)(Sub(f)
                                      f.RadioAgree.Checked = True
                                      f.BtnOk.PerformClick()
                                  End Sub)
        OnShown(Of DeviceSelect)(Sub(f)
                                     f.listDevice.SelectedIndex = f.listDevice.Items.Count - 1
                                     f.btnOK.PerformClick()
                                 End Sub)
        ' 一覧を開いた時のシリアル番号を残し、ライセンス画面が受け付けた番号の代わり (正しい番号ではない) を入れる
        Dim serialsAtOpen As New List(Of String)
        OnShown(Of DataGridViewForm)(Sub(f)
                                         serialsAtOpen.Add(m_SerialNo)
                                         m_SerialNo = "0000.0000.0000.0000"
                                         f.Close()
                                     End Sub)
        MainModule.Main()
        Assert.Equal({"frmPermission", "DeviceSelect", "DataGridViewForm"}, Shown)

        Shown.Clear()
        ' On the second run the agreement and the adapter are already saved, so only the list
        ' opens. It sees the serial number the first handler wrote, while the first run saw an
        ' empty one.
        MainModule.Main()
        Assert.Equal({"DataGridViewForm"}, Shown)
        Assert.Equal({"", "0000.0000.0000.0000"}, serialsAtOpen)
    End Sub
End Class
