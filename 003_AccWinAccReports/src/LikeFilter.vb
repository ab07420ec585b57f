''' <summary>
''' Text typed by the user, put into a DataView filter (RowFilter, Select, a BindingSource's
''' Filter).
''' </summary>
Friend Module LikeFilter

    ''' <summary>
    ''' Makes Text ready to stand between the quotes of a LIKE pattern: the wildcards * and % and the
    ''' brackets [ ] are wrapped in brackets so they match as themselves, and a quote is doubled so
    ''' it stays inside the literal. "50%" becomes "50[%]", "a'b" becomes "a''b", Nothing becomes "".
    ''' </summary>
    Friend Function EscapeLike(ByVal Text As String) As String
        If Text Is Nothing Then Return ""
        Dim sb As New System.Text.StringBuilder()
        For Each c As Char In Text
            If c = "["c OrElse c = "]"c OrElse c = "*"c OrElse c = "%"c Then
                sb.Append("["c).Append(c).Append("]"c)
            ElseIf c = "'"c Then
                sb.Append("''")
            Else
                sb.Append(c)
            End If
        Next
        Return sb.ToString()
    End Function

End Module
