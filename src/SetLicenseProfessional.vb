''' <summary>
''' Serial-number dialog that checks the typed serial through m_License.SetSerial. An empty result
''' means rejection and keeps the form open. Any other result is taken as the license name, which is
''' shown in the confirmation message before the form closes.
''' </summary>
Public Class SetLicenseProfessional
    Private Sub SetLicenseProfessional_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = GetFormLocation(Me.Width, Me.Height)
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Dim sResult As String
        sResult = m_License.SetSerial(Me.TxtSerial.Text)

        ' No particular edition is required here; a result such as "Professional" is accepted and
        ' displayed.
        If sResult = "" Then
            MsgBox("シリアル番号が正しくありません。")
        Else
            MsgBox("ライセンス「" & sResult & "」を確認しました。")
            Me.Close()
        End If
    End Sub

    Private Sub BtnGetLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGetLicense.Click
        FrmHelpInquiry.ShowDialog()
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
End Class
