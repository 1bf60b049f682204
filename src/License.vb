''' <summary>
''' Decides the license tier by comparing the stored serial number m_SerialNo with the MacAddress of
''' every device in m_NetDevice.DeviceList(). A serial is 16 hex digits in four dot-separated
''' groups; ReSerialNo XORs each group with a fixed mask, and SerialBToMac and SerialAToMac each
''' turn the groups into a colon-separated MAC-style string. A match through the B mapping means
''' Enterprise and a match through the A mapping means Professional; GetLicense checks them in that
''' order and falls back to Personal. SetSerial and SetSerialPro check a typed serial and store it
''' in m_SerialNo only when it matches a device.
''' </summary>
Public Class License

    ''' <summary>
    ''' ライセンス種別を取得する
    ''' </summary>
    Public Function GetLicense() As String
        ' If anything in the checks throws, the caller gets an empty string instead of a tier.
        Try
            'エンプライズ
            If LicenseEnabled() Then
                Return "Enterprise"
            End If

            'プロフェッショナル
            If LicenseProfessionalEnabled() Then
                Return "Professional"
            End If

            ' Reached whenever neither mapping matches any device, including when no valid serial
            ' is stored.
            Return "Personal"
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' エンプライズライセンスチェック
    ''' </summary>
    Public Function LicenseEnabled() As Boolean
        ' 19 characters is four 4-digit groups plus three dots. The stored form is passed through
        ' ReSerialNo again before the B mapping.
        If NZ(m_SerialNo).Length() = 19 Then
            For Each item As NetDevice.DeviceItem In m_NetDevice.DeviceList()
                Dim aString As String
                aString = item.MacAddress
                Dim [aS] As String
                [aS] = ReSerialNo(m_SerialNo)
                [aS] = SerialBToMac(ReSerialNo(m_SerialNo))
                ' One matching device is enough. The comparison is exact string equality, so the
                ' MacAddress text must use the same case and colon format that SerialBToMac
                ' produces.
                If SerialBToMac(ReSerialNo(m_SerialNo)) = aString Then
                    Return True
                End If
            Next
            Return False
        End If

        Return False

    End Function

#Region "Professional Version"
    ''' <summary>
    ''' Same loop as LicenseEnabled, but it matches through SerialAToMac.
    ''' </summary>
    Public Function LicenseProfessionalEnabled() As Boolean
        If NZ(m_SerialNo).Length() = 19 Then
            For Each item As NetDevice.DeviceItem In m_NetDevice.DeviceList()
                Dim aString As String
                aString = item.MacAddress
                If SerialAToMac(ReSerialNo(m_SerialNo)) = aString Then
                    Return True
                End If
            Next
            Return False
        End If

        Return False

    End Function

    ''' <summary>
    ''' Returns "Enterprise", "Professional", "ProToPer", or an empty string when nothing matched.
    ''' </summary>
    Public Function SetSerial(ByVal SerialNum As String) As String
        Try
            ' Dots and commas are dropped and letters are upper-cased, so "12ab.34cd,56ef.7890"
            ' becomes "12AB34CD56EF7890", 16 characters.
            Dim strSerialNum As String = Replace(Replace(SerialNum, ".", ""), ",", "").ToUpper
            If strSerialNum.Length <> 16 Then
                '桁数が違う場合はNOT
                Return ""
            End If


            Dim SerialTxt(3) As String
            SerialTxt(0) = Mid(strSerialNum, 1, 4)
            SerialTxt(1) = Mid(strSerialNum, 5, 4)
            SerialTxt(2) = Mid(strSerialNum, 9, 4)
            SerialTxt(3) = Mid(strSerialNum, 13, 4)

            ' The groups are rejoined with dots because ReSerialNo and SerialBToMac split on ".".
            strSerialNum = SerialTxt(0) & "." & SerialTxt(1) & "." & SerialTxt(2) & "." & SerialTxt(3)
            strSerialNum = ReSerialNo(strSerialNum)

            For Each item As NetDevice.DeviceItem In m_NetDevice.DeviceList()
                Dim aString As String
                aString = item.MacAddress
                ' For each device the B mapping is tested before the A mapping, so a serial that
                ' matches both on the same device counts as Enterprise.
                If SerialBToMac(strSerialNum) = aString Then
                    '単に会社判定です
                    m_SerialNo = ReSerialNo(strSerialNum)
                    Return "Enterprise"
                ElseIf SerialAToMac(strSerialNum) = aString Then
                    ' If an Enterprise serial is already stored, a Professional serial is not
                    ' saved and m_SerialNo stays as it was.
                    If LicenseEnabled() Then
                        Return "ProToPer"
                    End If
                    '単に会社判定です
                    m_SerialNo = ReSerialNo(strSerialNum)
                    Return "Professional"
                End If
            Next
            ' No device matched, so m_SerialNo is left unchanged.
            Return ""
        Catch ex As Exception
            ' A group that is not valid hex makes Convert.ToInt64 throw, and that ends up here.
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Same checks as SetSerial, but only the Enterprise (B) mapping is accepted.
    ''' </summary>
    Public Function SetSerialPro(ByVal SerialNum As String) As String
        Try
            Dim strSerialNum As String = Replace(Replace(SerialNum, ".", ""), ",", "").ToUpper
            If strSerialNum.Length <> 16 Then
                '桁数が違う場合はNOT
                Return ""
            End If


            Dim SerialTxt(3) As String
            SerialTxt(0) = Mid$(strSerialNum, 1, 4)
            SerialTxt(1) = Mid$(strSerialNum, 5, 4)
            SerialTxt(2) = Mid$(strSerialNum, 9, 4)
            SerialTxt(3) = Mid$(strSerialNum, 13, 4)

            strSerialNum = SerialTxt(0) & "." & SerialTxt(1) & "." & SerialTxt(2) & "." & SerialTxt(3)
            strSerialNum = ReSerialNo(strSerialNum)

            For Each item As NetDevice.DeviceItem In m_NetDevice.DeviceList()
                Dim aString As String
                aString = item.MacAddress
                If SerialBToMac(strSerialNum) = aString Then
                    '単に会社判定です
                    m_SerialNo = ReSerialNo(strSerialNum)
                    Return "Enterprise"
                End If
            Next
            Return ""
        Catch ex As Exception
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' シリアル番号を変換する
    ''' </summary>
    Public Function SerialAToMac(ByVal SerialA As String) As String
        ' Strips ".", ",", ";" and ":", so a dotted or colon-separated string is accepted.
        SerialA = Replace(Replace(Replace(Replace(SerialA, ".", ""), ",", ""), ";", ""), ":", "")

        Dim strSerialNum As String = Replace(Replace(SerialA, ".", ""), ",", "").ToUpper
        If strSerialNum.Length <> 16 Then
            '桁数が違う場合はNOT
            Return ""
        End If


        Dim SerialTxt(3) As String
        SerialTxt(0) = Mid(strSerialNum, 1, 4)
        SerialTxt(1) = Mid(strSerialNum, 5, 4)
        SerialTxt(2) = Mid(strSerialNum, 9, 4)
        SerialTxt(3) = Mid(strSerialNum, 13, 4)


        strSerialNum = SerialTxt(0) & "." & SerialTxt(1) & "." & SerialTxt(2) & "." & SerialTxt(3)

        ' Each group x becomes Hex(65536 - x ± a per-group constant), padded to four digits. For
        ' example, group "FFFF" with +1283 gives 65536 - 65535 + 1283 = 1284 = &H504, written
        ' "0504".
        Dim Serial() As String = Split(strSerialNum, ".")

        '復号用（ADD)
        Serial(0) = Hex(65536 - Convert.ToInt64(Serial(0), 16) + 1283).PadLeft(4, "0")
        Serial(1) = Hex(65536 - Convert.ToInt64(Serial(1), 16) + 162).PadLeft(4, "0")
        Serial(2) = Hex(65536 - Convert.ToInt64(Serial(2), 16) - 304).PadLeft(4, "0")
        Serial(3) = Hex(65536 - Convert.ToInt64(Serial(3), 16) - 610).PadLeft(4, "0")

        ':編集分
        Dim MacTxt(11) As String
        ' Mid is 1-based. The first digit of each group is never used, so 12 of the 16 digits
        ' become the 12 MAC digits in a fixed shuffled order.
        MacTxt(0) = Mid(Serial(0), 3, 1)
        MacTxt(1) = Mid(Serial(3), 3, 1)
        MacTxt(2) = Mid(Serial(3), 4, 1)

        MacTxt(3) = Mid(Serial(1), 4, 1)
        MacTxt(4) = Mid(Serial(3), 2, 1)

        MacTxt(5) = Mid(Serial(0), 4, 1)
        MacTxt(6) = Mid(Serial(2), 2, 1)

        MacTxt(7) = Mid(Serial(1), 2, 1)
        MacTxt(8) = Mid(Serial(2), 3, 1)

        MacTxt(9) = Mid(Serial(1), 3, 1)
        MacTxt(10) = Mid(Serial(0), 2, 1)
        MacTxt(11) = Mid(Serial(2), 4, 1)

        Dim strSerialB As String = Nothing
        ' The six pairs joined by colons give the "XX:XX:XX:XX:XX:XX" form.
        strSerialB = MacTxt(0) & MacTxt(1) & ":" & MacTxt(2) & MacTxt(3) & ":" & MacTxt(4) & MacTxt(5) & ":" & MacTxt(6) & MacTxt(7) & ":" & MacTxt(8) & MacTxt(9) & ":" & MacTxt(10) & MacTxt(11)

        Return strSerialB
    End Function

    ''' <summary>
    ''' Unlike SerialAToMac, this does no stripping or length check, so the input must already be
    ''' four dot-separated hex groups.
    ''' </summary>
    Public Function SerialBToMac(ByVal SerialTxt As String) As String

        ' The constants and the digit order differ from SerialAToMac, so one serial gives two
        ' different candidate MACs.
        Dim Serial() As String = Split(SerialTxt, ".")

        '復号用（ADD)
        Serial(0) = Hex(65536 - Convert.ToInt64(Serial(0), 16) - 153).PadLeft(4, "0")
        Serial(1) = Hex(65536 - Convert.ToInt64(Serial(1), 16) + 738).PadLeft(4, "0")
        Serial(2) = Hex(65536 - Convert.ToInt64(Serial(2), 16) - 3471).PadLeft(4, "0")
        Serial(3) = Hex(65536 - Convert.ToInt64(Serial(3), 16) + 1039).PadLeft(4, "0")


        ':編集分
        Dim MacTxt(11) As String
        ' Again only positions 2 to 4 of each group are taken, in a different order from the A
        ' mapping.
        MacTxt(0) = Mid(Serial(3), 3, 1)
        MacTxt(1) = Mid(Serial(1), 4, 1)

        MacTxt(2) = Mid(Serial(0), 3, 1)
        MacTxt(3) = Mid(Serial(2), 3, 1)

        MacTxt(4) = Mid(Serial(0), 2, 1)
        MacTxt(5) = Mid(Serial(3), 2, 1)

        MacTxt(6) = Mid(Serial(1), 3, 1)
        MacTxt(7) = Mid(Serial(2), 2, 1)

        MacTxt(8) = Mid(Serial(0), 4, 1)
        MacTxt(9) = Mid(Serial(1), 2, 1)

        MacTxt(10) = Mid(Serial(3), 4, 1)
        MacTxt(11) = Mid(Serial(2), 4, 1)

        Dim strSerialB As String = Nothing
        strSerialB = MacTxt(0) & MacTxt(1) & ":" & MacTxt(2) & MacTxt(3) & ":" & MacTxt(4) & MacTxt(5) & ":" & MacTxt(6) & MacTxt(7) & ":" & MacTxt(8) & MacTxt(9) & ":" & MacTxt(10) & MacTxt(11)

        Return strSerialB
    End Function

#End Region

#Region "共通処理"
    ''' <summary>
    ''' シリアル番号を再変換する
    ''' </summary>
    Public Function ReSerialNo(ByVal SerialNo As String) As String
        '表示用
        Dim Serial() As String = Split(SerialNo, ".")

        '復号用（ADD)
        For I As Integer = 0 To 3
            ' XOR with a fixed mask undoes itself. For example, "FFFF" gives "3E0C", and "3E0C"
            ' gives "FFFF" again.
            Serial(I) = Hex(Convert.ToInt64(Serial(I), 16) Xor &HC1F3)
        Next
        ' The result is rejoined with dots so it can be split again by the mapping functions.
        Return Serial(0) & "." & Serial(1) & "." & Serial(2) & "." & Serial(3)
    End Function

#End Region


End Class
