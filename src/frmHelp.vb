''' <summary>
''' Shows the help/about dialog. On load it fills the version, license and serial number labels,
''' then positions itself through MainModule using its own size. Clicking the link opens the product
''' site in the default browser, and the OK button closes the dialog.
''' </summary>
Public Class frmHelp

    Private Sub frmHelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The version text is fixed here, not read from the assembly.
        Me.LblVersionInt.Text = "1.0"
        Call SetLicenseEnabled()
        ' When the serial number is empty, a fixed placeholder is shown instead of a blank label.
        If m_SerialNo = "" Then
            Me.LblSerialNo.Text = "なし"
        Else
            Me.LblSerialNo.Text = m_SerialNo
        End If
        Me.Location = MainModule.GetFormLocation(Me.Width, Me.Height)
    End Sub

    Private Sub SetLicenseEnabled()
        ' Shows whatever the shared license object reports.
        Me.LblLicenseBool.Text = MainModule.m_License.GetLicense
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles BtnOk.Click
        Me.Close()
    End Sub

    Private Sub LinkLabel_LinkClicked(ByVal sender As System.Object, _
            ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
            Handles LinkLabel.LinkClicked
        System.Diagnostics.Process.Start("http://www.vendor.example/intra-bannin/")
    End Sub

End Class
