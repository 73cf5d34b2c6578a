''' <summary>
''' Jw_cad's dimension settings (寸法設定), read from the registry key
''' HKEY_CURRENT_USER\Software\Jw_cad\Jw_win, values MOJINO (text type 1 to 10), FONT, SENColor,
''' HIKIDASHIColor, TENColor (colours 1 to 9), HANARE and TSUKIDASHI (mm on paper).
''' </summary>
Public Class GetJwwRegistSunpo

    Public Structure JwwSunpoData
        Public intMOJINO As Integer ' 寸法値の文字種
        Public FONT As String ' 寸法値のフォント
        Public intSENColor As Integer ' 寸法線色
        Public intHIKIDASHIColor As Integer ' 引出線色
        Public intTENColor As Integer ' 矢印・点色
        Public dblHANARE As Double ' 指示点からの引出線位置
        Public dblTSUKIDASHI As Double ' 引出線の突出寸法
    End Structure

    Public JwwSunpoState As JwwSunpoData

    ''' <summary>
    ''' False when the key or a value is missing; the fields then stay as they are.
    ''' </summary>
    Public Function GetSunpo() As Boolean
        Dim objValue(6) As Object
        Dim strName() As String = {"MOJINO", "FONT", "SENColor", "HIKIDASHIColor", "TENColor", "HANARE", "TSUKIDASHI"}
        Dim intCount As Integer

        Using regKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Jw_cad\Jw_win")
            If regKey Is Nothing Then Return False
            For intCount = 0 To 6
                objValue(intCount) = regKey.GetValue(strName(intCount))
                If objValue(intCount) Is Nothing Then Return False
            Next intCount
        End Using

        With JwwSunpoState
            .intMOJINO = objValue(0)
            .FONT = objValue(1)
            .intSENColor = objValue(2)
            .intHIKIDASHIColor = objValue(3)
            .intTENColor = objValue(4)
            .dblHANARE = objValue(5)
            .dblTSUKIDASHI = objValue(6)
        End With
        Return True
    End Function
End Class
