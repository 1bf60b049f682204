' Dialog for viewing and editing one ARPItem. The caller sets aitem before the form loads, and
' Load copies its fields into the controls. OK writes back only the user name, phone, mail address
' and allow state, and only where they differ, setting modified whenever a write happens. Cancel
' clears modified.
Imports System.DBNull
Public Class EntryPC

    ''' <summary>
    ''' Load dereferences this item, so it must be assigned before the form is shown.
    ''' </summary>
    Public aitem As ARPItem
    Public modified As Boolean = False

    ''' <summary>
    ''' Maps the three allow checkboxes to one AllowState, checking NOT_ALLOWED, then
    ''' ALLOWED_TEMPORARY, then ALLOWED, so the first checked box wins.
    ''' </summary>
    Private Property SelectedState() As ARPItem.AllowState
        Get
            If TxtAllowFlg_0.Checked Then Return ARPItem.AllowState.NOT_ALLOWED
            If TxtAllowFlg_1.Checked Then Return ARPItem.AllowState.ALLOWED_TEMPORARY
            If TxtAllowFlg_9.Checked Then Return ARPItem.AllowState.ALLOWED
        End Get

        Set(ByVal value As ARPItem.AllowState)
            ' Clearing all three first leaves at most one box checked after any assignment.
            TxtAllowFlg_0.Checked = False
            TxtAllowFlg_1.Checked = False
            TxtAllowFlg_9.Checked = False
            If value = ARPItem.AllowState.NOT_ALLOWED Then
                TxtAllowFlg_0.Checked = True
            End If
            If value = ARPItem.AllowState.ALLOWED_TEMPORARY Then
                TxtAllowFlg_1.Checked = True
            End If
            If value = ARPItem.AllowState.ALLOWED Then
                TxtAllowFlg_9.Checked = True
            End If

        End Set
    End Property

    Private Sub EntryPC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtLastWatchTime.Text = aitem.LastWatchTime
        TxtFirstWatchTime.Text = aitem.FirstWatchTime
        TxtMAC.Text = aitem.MAC
        TxtIpAddress.Text = aitem.IpAddress
        TxtUserName.Text = aitem.UserName
        TxtHostName.Text = aitem.HostName
        TxtTelNo.Text = aitem.TelNo
        TxtMailAddress.Text = aitem.MailAddress
        SelectedState = aitem.AllowFlg

        ' For the item whose MAC equals m_MyMacAddress, the two restrictive options are disabled,
        ' leaving only ALLOWED selectable.
        If aitem.MAC = m_MyMacAddress Then
            TxtAllowFlg_0.Enabled = False
            TxtAllowFlg_1.Enabled = False
        End If

        Me.Location = GetFormLocation(Me.Width, Me.Height)
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        modified = False
        Me.Close()
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ' The stored value goes through NZ before Equals, so a stored "abc" against a typed "abc"
        ' counts as unchanged and writes nothing.
        If NZ(aitem.UserName).Equals(TxtUserName.Text) = False Then
            aitem.UserName = TxtUserName.Text
            modified = True
        End If
        If NZ(aitem.TelNo).Equals(TxtTelNo.Text) = False Then
            aitem.TelNo = TxtTelNo.Text
            modified = True
        End If
        If NZ(aitem.MailAddress).Equals(TxtMailAddress.Text) = False Then
            aitem.MailAddress = TxtMailAddress.Text
            modified = True
        End If
        ' The allow state is written back only when the selection differs from the stored flag.
        If aitem.AllowFlg <> SelectedState Then
            aitem.AllowFlg = SelectedState
            modified = True
        End If
        Me.Close()

    End Sub

End Class
