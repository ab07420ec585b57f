''' <summary>Numbers in Persian words.</summary>
Public NotInheritable Class ToWords

    ''' <summary>
    ''' The constructor is private because there are only shared members.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Ones goes up to 19 because the teens are single words. Index 0 is empty, so a zero digit
    ''' adds nothing.
    ''' </summary>
    Private Shared ReadOnly Ones() As String = {"", "یک", "دو", "سه", "چهار", "پنج", "شش", "هفت", "هشت", "نه", "ده", "یازده", "دوازده", "سیزده", "چهارده", "پانزده", "شانزده", "هفده", "هجده", "نوزده"}
    Private Shared ReadOnly Tens() As String = {"", "", "بیست", "سی", "چهل", "پنجاه", "شصت", "هفتاد", "هشتاد", "نود"}
    Private Shared ReadOnly Hundreds() As String = {"", "یکصد", "دویست", "سیصد", "چهارصد", "پانصد", "ششصد", "هفتصد", "هشتصد", "نهصد"}
    Private Shared ReadOnly Groups() As String = {"", "هزار", "میلیون", "میلیارد", "تریلیون", "کوادریلیون"}
    Private Shared ReadOnly Fractions() As String = {"", "دهم", "صدم", "هزارم", "ده‌هزارم", "صدهزارم", "میلیونیم"}

    ''' <summary>The number in Persian words: "صفر" for 0, "منفی ..." below 0, decimals as "... ممیز ... صدم".</summary>
    Public Shared Function Persian(ByVal Number As Decimal) As String
        If Number = 0 Then Return "صفر"
        ' A negative number is written as "منفی" followed by the words for its absolute value.
        If Number < 0 Then Return "منفی " & Persian(-Number)
        Dim whole As Decimal = Decimal.Truncate(Number)
        ' A number below 1 keeps "صفر" for its whole part, as in "صفر ممیز پنج دهم" for 0.5.
        Dim s As String = If(whole = 0, "صفر", WholeWords(whole))
        Dim frac As Decimal = Number - whole
        If frac <> 0 Then
            Dim digits As Integer = 0
            ' The fraction is multiplied by 10 until it is whole, for at most six digits. For
            ' example, 0.25 → 2.5 → 25 with 2 digits gives "بیست و پنج صدم". Digits beyond the
            ' sixth are cut off.
            While frac <> Decimal.Truncate(frac) AndAlso digits < Fractions.Length - 1
                frac *= 10
                digits += 1
            End While
            s &= " ممیز " & WholeWords(Decimal.Truncate(frac)) & " " & Fractions(digits)
        End If
        Return s
    End Function

    Private Shared Function WholeWords(ByVal n As Decimal) As String
        Dim parts As New List(Of String)
        Dim g As Integer = 0
        While n > 0
            ' The number is taken in groups of three from the right. For 1250: 250 at g=0, then 1
            ' at g=1 ("یک هزار"), joined as "یک هزار و دویست و پنجاه". Empty groups, such as the
            ' middle one in 1000005, are skipped.
            Dim three As Integer = CInt(n Mod 1000)
            n = Decimal.Truncate(n / 1000)
            If three > 0 Then
                ' A non-zero group with no name in Groups throws.
                If g >= Groups.Length Then Throw New OverflowException
                parts.Insert(0, Below1000(three) & If(g > 0, " " & Groups(g), ""))
            End If
            g += 1
        End While
        Return String.Join(" و ", parts)
    End Function

    Private Shared Function Below1000(ByVal n As Integer) As String
        Dim p As New List(Of String)
        ' For example, 305 → "سیصد", remainder 5 → "پنج", which gives "سیصد و پنج".
        If n >= 100 Then p.Add(Hundreds(n \ 100)) : n = n Mod 100
        If n >= 20 Then p.Add(Tens(n \ 10)) : n = n Mod 10
        If n > 0 Then p.Add(Ones(n))
        Return String.Join(" و ", p)
    End Function
End Class
