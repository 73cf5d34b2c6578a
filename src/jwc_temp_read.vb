''' <summary>
''' Reads the drawing header that Jw_cad writes to jwc_temp.txt (Shift_JIS, one record a line).
''' </summary>
Public Class jwc_temp_read

    Public Structure JwcHeader
        Public strHs() As String ' hs: strHs(k + 1) is the scale of layer group k
        Public strHcw() As String ' hcw: text width of text type 1 to 10
        Public strHch() As String ' hch: text height
        Public strHcd() As String ' hcd: text spacing
        Public strHp(,) As String ' hpn: strHp(1, n) is x and strHp(2, n) is y
        Public strDefGlay As String ' lg: write layer group (hex digit)
        Public strDefLay As String ' ly: write layer (hex digit)
        Public strDefLineColor As String ' lc
        Public strDefLineType As String ' lt
        Public strDefMojiType As String ' cn
        Public strDefMojiKiten As String ' no record: keeps its initial value
    End Structure

    Public Structure JwcTemp
        Public SudtHeader As JwcHeader
    End Structure

    Public JwcTempData As JwcTemp

    ''' <summary>
    ''' False when the file is missing or can't be read.
    ''' </summary>
    Public Function Jwc_Temp_Get(ByVal strFileName As String, ByVal intMode As Integer) As Boolean
        Dim strLines() As String
        Dim strItem() As String
        Dim intNo As Integer

        Try
            strLines = System.IO.File.ReadAllLines(strFileName, System.Text.Encoding.GetEncoding("Shift_JIS"))
        Catch ex As Exception
            Return False
        End Try

        With JwcTempData.SudtHeader
            ReDim .strHs(16)
            ReDim .strHcw(10)
            ReDim .strHch(10)
            ReDim .strHcd(10)
            ReDim .strHp(2, 1)
            .strDefMojiKiten = "0"

            For Each strLine As String In strLines
                strItem = strLine.Split(New Char() {" "c, vbTab}, StringSplitOptions.RemoveEmptyEntries)
                If strItem.Length = 0 Then Continue For

                Select Case strItem(0)
                    Case "hs"
                        Header_Set(strItem, .strHs)
                    Case "hcw"
                        Header_Set(strItem, .strHcw)
                    Case "hch"
                        Header_Set(strItem, .strHch)
                    Case "hcd"
                        Header_Set(strItem, .strHcd)
                End Select

                If strItem(0) Like "hp#*" AndAlso strItem.Length >= 3 Then
                    intNo = Val(Mid(strItem(0), 3))
                    If intNo > UBound(.strHp, 2) Then ReDim Preserve .strHp(2, intNo)
                    .strHp(1, intNo) = strItem(1)
                    .strHp(2, intNo) = strItem(2)
                ElseIf strItem(0).Length > 2 AndAlso Mid(strItem(0), 3, 1) <> Chr(34) Then
                    Select Case Left(strItem(0), 2)
                        Case "lg"
                            .strDefGlay = Mid(strItem(0), 3)
                        Case "ly"
                            .strDefLay = Mid(strItem(0), 3)
                        Case "lc"
                            .strDefLineColor = Mid(strItem(0), 3)
                        Case "lt"
                            .strDefLineType = Mid(strItem(0), 3)
                        Case "cn"
                            .strDefMojiType = Mid(strItem(0), 3)
                    End Select
                End If
            Next
        End With

        Return True
    End Function

    ' The numbers after the record name go to indexes 1, 2, … of the target.
    Private Sub Header_Set(ByVal strItem() As String, ByVal strTarget() As String)
        Array.Copy(strItem, 1, strTarget, 1, Math.Min(strItem.Length, strTarget.Length) - 1)
    End Sub
End Class
