''' <summary>
''' 文字列幅の計算（縮尺を掛ける前の用紙上の幅）
''' </summary>
Public Class StringLength
    ' Width = bytes × width / 2 + (bytes − 1) × spacing / 2, bytes counted in Shift_JIS.
    Public Shared Function Moji_Wide(ByVal strMoji As String, ByVal dblWidth As Double, ByVal dblSpace As Double) As Double
        Dim intByte As Integer = VBStrings.LenB(strMoji)
        Return intByte * dblWidth / 2 + (intByte - 1) * dblSpace / 2
    End Function
End Class
