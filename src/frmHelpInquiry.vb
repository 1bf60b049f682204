''' <summary>
''' Small inquiry dialog. It positions itself through MainModule on load, opens the inquiry web page
''' when its link is clicked, and closes on its button.
''' </summary>
Public Class FrmHelpInquiry

    Private Sub FrmHelpInquiry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = MainModule.GetFormLocation(Me.Width, Me.Height)
    End Sub

    Private Sub LinkLabel_LinkClicked(ByVal sender As System.Object, _
        ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
            Handles LinkLabel.LinkClicked
        ' Passes the address to the shell, which opens it in the default browser.
        Process.Start("https://www.vendor.example/intra-bannin/inquiry/")
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
End Class
