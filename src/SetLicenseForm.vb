''' <summary>
''' Serial-number dialog that passes the typed serial to m_License.SetSerialPro and closes only when
''' that call returns "Enterprise". Any other result shows an invalid-serial message and leaves the
''' dialog open for another attempt. The form is placed at load time from its own width and height.
''' </summary>
Public Class SetLicenseForm
    Private Sub SetLicenseForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = GetFormLocation(Me.Width, Me.Height)
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Dim Result As String
        Result = m_License.SetSerialPro(Me.TxtSerial.Text)
        If Result = "Enterprise" Then
            MsgBox("ライセンス「Enterprise」を確認しました。")
            Me.Close()
        Else
            MsgBox("シリアル番号が正しくありません。")
        End If
    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    Private Sub GetLicenseBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetLicenseBtn.Click
        ' Shown modally, so this form waits until the inquiry form is closed.
        FrmHelpInquiry.ShowDialog()
    End Sub
End Class
