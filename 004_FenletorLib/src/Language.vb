Imports System.Text

''' <summary>
''' Persian text in one standard form: Arabic Yeh and Kaf become Persian ی and ک, Arabic digits
''' Persian digits (۰-۹), standard digits (0-9) too on request; and the keyboard language of the input.
''' </summary>
Public Module Language

    Public Enum Keyboards
        FarsiKB
        EnglishKB
    End Enum

    Private Const PersianDigits As String = "۰۱۲۳۴۵۶۷۸۹"
    Private Const ArabicDigits As String = "٠١٢٣٤٥٦٧٨٩"

    ''' <summary>
    ''' The text in standard form. RemoveExtraSpaces trims it and turns each run of spaces into one.
    ''' ChangeDigitShapes writes standard digits as Persian digits; otherwise they stay as they are.
    ''' </summary>
    Public Function StandardText(ByVal Text As String, Optional ByVal RemoveExtraSpaces As Boolean = False, Optional ByVal ChangeDigitShapes As Boolean = False) As String
        If String.IsNullOrEmpty(Text) Then Return If(Text, "")
        Dim sb As New StringBuilder(Text.Length)
        Dim lastSpace As Boolean = False
        For Each c As Char In Text
            Select Case c
                Case ChrW(&H64A), ChrW(&H649) : c = ChrW(&H6CC)   ' ي ى -> ی
                Case ChrW(&H643) : c = ChrW(&H6A9)                ' ك -> ک
            End Select
            Dim i As Integer = ArabicDigits.IndexOf(c)
            If i >= 0 Then c = PersianDigits(i)
            If ChangeDigitShapes AndAlso c >= "0"c AndAlso c <= "9"c Then c = PersianDigits(AscW(c) - AscW("0"c))
            If RemoveExtraSpaces AndAlso Char.IsWhiteSpace(c) AndAlso c <> ChrW(&H200C) Then
                If lastSpace Then Continue For
                lastSpace = True
                c = " "c
            Else
                lastSpace = False
            End If
            sb.Append(c)
        Next
        Return If(RemoveExtraSpaces, sb.ToString.Trim, sb.ToString)
    End Function

    ''' <summary>The text with Persian and Arabic digits written as standard digits (0-9).</summary>
    Public Function ReversNumFromStandardText(ByVal Text As String) As String
        If String.IsNullOrEmpty(Text) Then Return If(Text, "")
        Dim a() As Char = Text.ToCharArray
        For k As Integer = 0 To a.Length - 1
            Dim i As Integer = PersianDigits.IndexOf(a(k))
            If i < 0 Then i = ArabicDigits.IndexOf(a(k))
            If i >= 0 Then a(k) = ChrW(AscW("0"c) + i)
        Next
        Return New String(a)
    End Function

    ''' <summary>The text with every space (and zero-width non-joiner) taken out.</summary>
    Public Function RemoveSpace(ByVal Text As String) As String
        If Text Is Nothing Then Return ""
        Dim sb As New StringBuilder(Text.Length)
        For Each c As Char In Text
            If Not Char.IsWhiteSpace(c) AndAlso c <> ChrW(&H200C) Then sb.Append(c)
        Next
        Return sb.ToString
    End Function

    ''' <summary>The keyboard language of the input: switches to an installed Persian or English input language.</summary>
    Public Property Keyboard() As Keyboards
        Get
            Try
                If InputLanguage.CurrentInputLanguage.Culture.TwoLetterISOLanguageName = "fa" Then Return Keyboards.FarsiKB
            Catch ex As Exception
            End Try
            Return Keyboards.EnglishKB
        End Get
        Set(ByVal value As Keyboards)
            Dim lang As String = If(value = Keyboards.FarsiKB, "fa", "en")
            Try
                For Each il As InputLanguage In InputLanguage.InstalledInputLanguages
                    If il.Culture.TwoLetterISOLanguageName = lang Then
                        InputLanguage.CurrentInputLanguage = il
                        Exit For
                    End If
                Next
            Catch ex As Exception
                ' No input language can be chosen here (as on a terminal without a keyboard layout).
            End Try
        End Set
    End Property
End Module
