' Stands in for Microsoft's VB6 compatibility library: the helpers that the forms call as VB6.*.

Public Module Support
    ''' <summary>
    ''' Formats through the Visual Basic runtime; a numeric string is formatted as the number, any
    ''' other string is returned as it is.
    ''' </summary>
    Public Function Format(ByVal Expression As Object, Optional ByVal Style As String = "") As String
        If TypeOf Expression Is String Then
            If Not Microsoft.VisualBasic.Information.IsNumeric(Expression) Then Return CStr(Expression)
            Expression = CDbl(Expression)
        End If
        Return Microsoft.VisualBasic.Strings.Format(Expression, Style)
    End Function

    Public Function GetItemString(ByVal LB As ComboBox, ByVal Index As Integer) As String
        Return LB.GetItemText(LB.Items(Index))
    End Function
End Module
