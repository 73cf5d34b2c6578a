''' <summary>
''' Jw_cad's screen colours, read from the registry key HKEY_CURRENT_USER\Software\Jw_cad\Jw_win,
''' values Color00 (background) to Color09 (line colours 1 to 8 and the auxiliary colour), each a
''' COLORREF number 0x00BBGGRR.
''' </summary>
Public Class GetJwwRegistColor

    Public Structure JwwColorData
        Public strColor00 As String
        Public strColor01 As String
        Public strColor02 As String
        Public strColor03 As String
        Public strColor04 As String
        Public strColor05 As String
        Public strColor06 As String
        Public strColor07 As String
        Public strColor08 As String
        Public strColor09 As String
    End Structure

    ''' <summary>
    ''' Each colour as hex digits BBGGRR, as ColorName reads them.
    ''' </summary>
    Public JwwColorType As JwwColorData

    ''' <summary>
    ''' False when the key or a value is missing; the fields then stay as they are.
    ''' </summary>
    Public Function GetColor() As Boolean
        Dim strColor(9) As String
        Dim objValue As Object
        Dim intCount As Integer

        Using regKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Jw_cad\Jw_win")
            If regKey Is Nothing Then Return False
            For intCount = 0 To 9
                objValue = regKey.GetValue("Color" & Format(intCount, "00"))
                If objValue Is Nothing Then Return False
                strColor(intCount) = Hex(objValue)
            Next intCount
        End Using

        With JwwColorType
            .strColor00 = strColor(0)
            .strColor01 = strColor(1)
            .strColor02 = strColor(2)
            .strColor03 = strColor(3)
            .strColor04 = strColor(4)
            .strColor05 = strColor(5)
            .strColor06 = strColor(6)
            .strColor07 = strColor(7)
            .strColor08 = strColor(8)
            .strColor09 = strColor(9)
        End With
        Return True
    End Function
End Class
