''' <summary>
''' Tests the three licence dialogs opened from the main window's menu, driving each one from inside
''' its modal loop through OnShown handlers. One test enters each wrong serial and presses OK, then
''' closes the dialog, and checks for nine identical error messages, an unchanged m_SerialNo and the
''' Personal licence. The other presses each dialog's request button and checks that FrmHelpInquiry
''' opens after each dialog.
''' </summary>
Public Class LicenseDialogTests
    Inherits AppTest

    ' 正しいシリアル番号は作らない。空欄、桁数違い、16桁の誤った番号を試す
    Private ReadOnly wrongSerials As String() = {"", "1234-5678", "ABCD.EF01.2345.6789"}

    ''' <summary>
    ''' Three serials in each of three dialogs give the nine messages the test expects.
    ''' </summary>
    Private Sub TryWrongSerials(ByVal serialBox As TextBox, ByVal okButton As Button, ByVal closeButton As Button)
        For Each serial In wrongSerials
            serialBox.Text = serial
            okButton.PerformClick()
        Next
        closeButton.PerformClick()
    End Sub

    <Fact>
    Public Sub EveryLicenceDialogRefusesWrongAndEmptySerials()
        Dim main = m_DataGridViewForm
        OnShown(Of frmInputSerial)(Sub(f) TryWrongSerials(f.TxtInputNum, f.BtnOk, f.BtnClose))
        OnShown(Of SetLicenseProfessional)(Sub(f) TryWrongSerials(f.TxtSerial, f.BtnOk, f.BtnClose))
        OnShown(Of SetLicenseForm)(Sub(f) TryWrongSerials(f.TxtSerial, f.OkButton, f.CloseButton))
        main.MnuInputSerial.PerformClick()
        main.MnuProfessional.PerformClick()
        main.MnuEnterprise.PerformClick()
        Assert.Equal(Enumerable.Repeat("シリアル番号が正しくありません。", 9), Messages)
        Assert.Equal("", m_SerialNo)
        Assert.Equal("Personal", m_License.GetLicense())
    End Sub

    <Fact>
    Public Sub SerialRequestButtonsOpenTheInquiryForm()
        OnShown(Of FrmHelpInquiry)(Sub(f) f.BtnClose.PerformClick())
        OnShown(Of frmInputSerial)(Sub(f) f.BtnGetSerial.PerformClick())
        OnShown(Of SetLicenseProfessional)(Sub(f)
                                               f.BtnGetLicense.PerformClick()
                                               f.BtnClose.PerformClick()
                                           End Sub)
        OnShown(Of SetLicenseForm)(Sub(f)
                                       f.GetLicenseBtn.PerformClick()
                                       f.CloseButton.PerformClick()
                                   End Sub)
        m_DataGridViewForm.MnuInputSerial.PerformClick()
        m_DataGridViewForm.MnuProfessional.PerformClick()
        m_DataGridViewForm.MnuEnterprise.PerformClick()
        ' Shown lists forms in the order they appear, so the inquiry form right after each licence
        ' dialog ties it to that dialog's button.
        Assert.Equal({"frmInputSerial", "FrmHelpInquiry", "SetLicenseProfessional", "FrmHelpInquiry", "SetLicenseForm", "FrmHelpInquiry"}, Shown)
    End Sub
End Class
