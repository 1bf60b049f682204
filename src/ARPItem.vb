''' <summary>
''' ARPテーブルから検知したパソコン1台分の情報。CSVの1行に対応する。
''' </summary>
<Serializable()>
Public Class ARPItem
    ''' <summary>
    ''' The numeric values are what the CSV permission column holds; the tests read "1" as
    ''' ALLOWED_TEMPORARY.
    ''' </summary>
    Public Enum AllowState
        NOT_ALLOWED = 0
        ALLOWED_TEMPORARY = 1
        ALLOWED = 9
    End Enum

    Public MAC As String = ""
    Public IpAddress As String = ""
    Public HostName As String = ""
    Public LastWatchTime As String = ""
    Public FirstWatchTime As String = ""
    Public UserName As String = ""
    Public TelNo As String = ""
    Public MailAddress As String = ""
    Public AllowFlg As AllowState = AllowState.NOT_ALLOWED

    Public Function Clone() As ARPItem
        ' A shallow copy is enough here because every field is a String or an enum value.
        Return CType(Me.MemberwiseClone(), ARPItem)
    End Function
End Class
