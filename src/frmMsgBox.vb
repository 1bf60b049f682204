''' <summary>
''' A custom message box whose height comes from the number of CRLF-separated lines in Message and
''' whose width depends on whether BtnTxt is visible. Each button stores a code in rReturnValue and
''' closes the form: 1 for OK, 2 for Cancel, 3 for BtnTxt. The caller reads ReturnValue after the
''' dialog closes, and it stays 0 if the form is closed any other way.
''' </summary>
Public Class frmMsgBox
    Private Sub frmMsgBox_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Rows As Integer = RowsCount(Me.Message.Text)
        ' Each line takes 13 pixels plus 110 for the rest of the form, so 3 lines give 149.
        Me.Height = (Rows * 13) + 110
        If Me.BtnTxt.Visible Then
            Me.Width = 350
        Else
            Me.Width = 300
        End If
        Me.Location = GetFormLocation(Me.Width, Me.Height)

    End Sub

    Private rReturnValue As Integer
    Public Property ReturnValue() As Integer
        Get
            ReturnValue = rReturnValue
        End Get
        Set(ByVal Value As Integer)

        End Set
    End Property

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        rReturnValue = 1
        Me.Close()
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        rReturnValue = 2
        Me.Close()
    End Sub

    Private Sub BtnTxt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTxt.Click
        rReturnValue = 3
        Me.Close()
    End Sub

    Private Function RowsCount(ByVal msg As String) As Integer
        ' Only CRLF breaks are counted, not a lone LF, and an empty message still gives one row.
        Dim Buf() As String = Split(msg, vbCrLf)
        RowsCount = Buf.Length
    End Function
End Class
