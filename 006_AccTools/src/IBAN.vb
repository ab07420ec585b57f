''' <summary>Iranian IBANs (sheba numbers): the ISO 13616 check and the bank the number names.</summary>
Public Class IBAN

    Public Enum Errors
        Ok = 0
        WrongFormat = 1
        WrongCheckDigits = 2
    End Enum

    ''' <summary>Checks an IBAN: "IR", two check digits and 22 digits, whose mod-97 remainder (ISO 13616) is 1.</summary>
    Public Shared Function CheckIBAN(ByVal Number As String) As Errors
        Dim s As String = Number.Replace(" ", "").ToUpperInvariant
        If s.Length <> 26 OrElse Not s.StartsWith("IR") OrElse Not s.Substring(2).All(AddressOf Char.IsDigit) Then Return Errors.WrongFormat
        ' The country letters go to the end as numbers (I = 18, R = 27) with the check digits.
        Dim Digits As String = s.Substring(4) & "1827" & s.Substring(2, 2)
        Dim Remainder As Integer = 0
        For Each c As Char In Digits
            Remainder = (Remainder * 10 + AscW(c) - AscW("0"c)) Mod 97
        Next
        Return If(Remainder = 1, Errors.Ok, Errors.WrongCheckDigits)
    End Function

    ''' <summary>The name of the bank whose code (digits 5 to 7 of the IBAN) the number holds; "" when unknown.</summary>
    Public Shared Function BankName(ByVal Number As String) As String
        Dim s As String = Number.Replace(" ", "").ToUpperInvariant
        If s.Length < 7 Then Return ""
        Select Case s.Substring(4, 3)
            Case "010" : Return "بانک مرکزی"
            Case "011" : Return "بانک صنعت و معدن"
            Case "012" : Return "بانک ملت"
            Case "013" : Return "بانک رفاه"
            Case "014" : Return "بانک مسکن"
            Case "015" : Return "بانک سپه"
            Case "016" : Return "بانک کشاورزی"
            Case "017" : Return "بانک ملی"
            Case "018" : Return "بانک تجارت"
            Case "019" : Return "بانک صادرات"
            Case "020" : Return "بانک توسعه صادرات"
            Case "021" : Return "پست بانک"
            Case "022" : Return "بانک توسعه تعاون"
            Case "054" : Return "بانک پارسیان"
            Case "055" : Return "بانک اقتصاد نوین"
            Case "056" : Return "بانک سامان"
            Case "057" : Return "بانک پاسارگاد"
            Case "058" : Return "بانک سرمایه"
            Case "059" : Return "بانک سینا"
            Case "061" : Return "بانک شهر"
            Case "062" : Return "بانک آینده"
            Case "064" : Return "بانک گردشگری"
            Case "066" : Return "بانک دی"
            Case "069" : Return "بانک ایران زمین"
            Case "070" : Return "بانک رسالت"
            Case Else : Return ""
        End Select
    End Function
End Class
