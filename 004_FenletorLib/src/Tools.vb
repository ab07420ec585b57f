''' <summary>Small helpers: amounts in words, zero padding, beeps and simple arithmetic in text.</summary>
Public NotInheritable Class Tools

    Private Sub New()
    End Sub

    ''' <summary>The number in Persian words (e.g. 1250 -> "یک هزار و دویست و پنجاه").</summary>
    Public Shared Function Num2Alphabet(ByVal Number As Decimal) As String
        Return ToWords.Persian(Number)
    End Function

    ''' <summary>A text of Count zeros ("" for none).</summary>
    Public Shared Function Zeros(ByVal Count As Integer) As String
        Return New String("0"c, Math.Max(0, Count))
    End Function

    ''' <summary>Beeps a few times, to call attention to an error at the counter.</summary>
    Public Shared Sub MultiBeep(Optional ByVal Count As Integer = 3)
        For i As Integer = 1 To Count
            Console.Beep()
            Threading.Thread.Sleep(60)
        Next
    End Sub

    ''' <summary>
    ''' Works out an arithmetic expression in text: numbers (Persian or standard digits), + - * / and
    ''' parentheses. The result as text, in standard digits.
    ''' </summary>
    Public Shared Function CalcFloat(ByVal Expression As String) As String
        Dim s As String = Language.ReversNumFromStandardText(If(Expression, "")).Replace(",", "").Replace("×", "*").Replace("÷", "/")
        Dim pos As Integer = 0
        Dim r As Double = Sum(s, pos)
        Skip(s, pos)
        If pos < s.Length Then Throw New FormatException("CalcFloat: " & Expression)
        Return r.ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Shared Sub Skip(ByVal s As String, ByRef pos As Integer)
        While pos < s.Length AndAlso Char.IsWhiteSpace(s(pos))
            pos += 1
        End While
    End Sub

    Private Shared Function Sum(ByVal s As String, ByRef pos As Integer) As Double
        Dim r As Double = Product(s, pos)
        Do
            Skip(s, pos)
            If pos >= s.Length OrElse (s(pos) <> "+"c AndAlso s(pos) <> "-"c) Then Return r
            Dim op As Char = s(pos)
            pos += 1
            Dim v As Double = Product(s, pos)
            r = If(op = "+"c, r + v, r - v)
        Loop
    End Function

    Private Shared Function Product(ByVal s As String, ByRef pos As Integer) As Double
        Dim r As Double = Factor(s, pos)
        Do
            Skip(s, pos)
            If pos >= s.Length OrElse (s(pos) <> "*"c AndAlso s(pos) <> "/"c) Then Return r
            Dim op As Char = s(pos)
            pos += 1
            Dim v As Double = Factor(s, pos)
            r = If(op = "*"c, r * v, r / v)
        Loop
    End Function

    Private Shared Function Factor(ByVal s As String, ByRef pos As Integer) As Double
        Skip(s, pos)
        If pos >= s.Length Then Throw New FormatException("CalcFloat: " & s)
        If s(pos) = "-"c Then pos += 1 : Return -Factor(s, pos)
        If s(pos) = "+"c Then pos += 1 : Return Factor(s, pos)
        If s(pos) = "("c Then
            pos += 1
            Dim r As Double = Sum(s, pos)
            Skip(s, pos)
            If pos >= s.Length OrElse s(pos) <> ")"c Then Throw New FormatException("CalcFloat: " & s)
            pos += 1
            Return r
        End If
        Dim start As Integer = pos
        While pos < s.Length AndAlso (Char.IsDigit(s(pos)) OrElse s(pos) = "."c)
            pos += 1
        End While
        If pos = start Then Throw New FormatException("CalcFloat: " & s)
        Return Double.Parse(s.Substring(start, pos - start), Globalization.CultureInfo.InvariantCulture)
    End Function
End Class
