''' <summary>
''' Wraps String.Substring to mimic classic VB's one-based Left, Mid and Right, returning the whole
''' string or an empty string when a length or start runs past the end instead of throwing, and
''' counts a string's bytes in Shift_JIS. Each member is shared and stateless, so they can be called
''' independently.
''' </summary>
Public Class VBStrings
    Public Shared Function Left(ByVal stTarget As String, _
                       ByVal iLength As Integer) As String

        If iLength <= stTarget.Length Then
            Return stTarget.Substring(0, iLength)
        End If
        Return stTarget
    End Function
    ' 文字列左側からの取り出し

    Public Overloads Shared Function Mid(ByVal stTarget As String, _
                           ByVal iStart As Integer) As String

        If iStart <= stTarget.Length Then
            Return stTarget.Substring(iStart - 1)
        End If
        Return String.Empty
    End Function
    ' 文字列中央からの取り出し

    Public Overloads Shared Function Mid(ByVal stTarget As String, _
                                          ByVal iStart As Integer, _
                                          ByVal iLength As Integer) As String

        If iStart <= stTarget.Length Then
            ' When the requested span overruns the end, the rest of the string is returned, e.g.
            ' Mid("abcde", 2, 10) gives 2+10-1 = 11 > 5, so "bcde".
            If iStart + iLength - 1 <= stTarget.Length Then
                Return stTarget.Substring(iStart - 1, iLength)
            End If
            Return stTarget.Substring(iStart - 1)
        End If
        Return String.Empty
    End Function
    ' 文字列中央からの取り出し

    Public Shared Function Right(ByVal stTarget As String, _
                       ByVal iLength As Integer) As String

        If iLength <= stTarget.Length Then
            ' Right("abcde", 2) takes Substring(5 - 2) = "de".
            Return stTarget.Substring(stTarget.Length - iLength)
        End If
        Return stTarget
    End Function
    ' 文字列右側からの取り出し

    Public Shared Function LenB(ByVal stTarget As String) As Integer
        ' Under Shift_JIS, full-width Japanese characters count as two bytes and ASCII as one.
        Return System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(stTarget)
    End Function
    ' 文字列バイト数取得

End Class
