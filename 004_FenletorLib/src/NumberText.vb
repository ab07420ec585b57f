Imports System.Globalization

''' <summary>Numbers as the number boxes show them: standard digits, "." for decimals, "," between thousands.</summary>
Friend Module NumberText

    Friend Function Format(ByVal Value As Decimal, ByVal Thousands As Boolean) As String
        Return Value.ToString(If(Thousands, "#,##0.##########", "0.##########"), CultureInfo.InvariantCulture)
    End Function

    ''' <summary>Reads typed text (Persian or standard digits, separators allowed); False when it holds no number.</summary>
    Friend Function TryParse(ByVal Text As String, ByRef Value As Decimal) As Boolean
        Dim s As String = Language.ReversNumFromStandardText(If(Text, "")).Replace(",", "").Replace("٬", "").Replace("٫", ".").Replace("/", ".").Trim
        If s = "" OrElse s = "-" OrElse s = "." Then Value = 0 : Return True
        Return Decimal.TryParse(s, NumberStyles.Number, CultureInfo.InvariantCulture, Value)
    End Function

    ''' <summary>The key typed as the number boxes take it: Persian digits become standard, "٫" and "/" a decimal point.</summary>
    Friend Function KeyOf(ByVal c As Char) As Char
        Dim i As Integer = "۰۱۲۳۴۵۶۷۸۹".IndexOf(c)
        If i < 0 Then i = "٠١٢٣٤٥٦٧٨٩".IndexOf(c)
        If i >= 0 Then Return ChrW(AscW("0"c) + i)
        If c = "٫"c OrElse c = "/"c Then Return "."c
        Return c
    End Function
End Module
