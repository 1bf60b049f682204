''' <summary>
''' Lets the user enter a serial number and reports which license it unlocks. On load it shows the
''' current license and serial number from the shared m_License and m_SerialNo values. The OK button
''' passes the entered text to m_License.SetSerial and picks a message from the string it returns.
''' The get-serial button hides this form, opens FrmHelpInquiry modally, then closes this form.
''' </summary>
Public Class frmInputSerial
    Private Sub frmInputSerial_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LblNowLicense.Text = m_License.GetLicense
        TxtNowNum.Text = m_SerialNo
        Me.Location = GetFormLocation(Me.Width, Me.Height)
    End Sub
    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Dim buf As String = ""
        ' Only "Enterprise", "Professional" and "ProToPer" are treated as accepted; any other
        ' result, including an empty string, shows the invalid-serial message.
        buf = m_License.SetSerial(TxtInputNum.Text)
        If buf = "Enterprise" Then
            MsgBox("ライセンス「" & buf & "」を確認しました。")
        ElseIf buf = "Professional" Then
            MsgBox("ライセンス「" & buf & "」を確認しました。")
        ElseIf buf = "ProToPer" Then
            MsgBox("ライセンス「Professional」を確認しましたが" & vbCrLf & "既にライセンス「Enterprise」を取得しています。")
        Else
            MsgBox("シリアル番号が正しくありません。")
        End If
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnGetSerial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGetSerial.Click
        ' Hiding first leaves only the inquiry dialog on screen; this form closes once that dialog
        ' returns.
        Me.Visible = False
        FrmHelpInquiry.ShowDialog()
        Me.Close()

    End Sub
End Class
