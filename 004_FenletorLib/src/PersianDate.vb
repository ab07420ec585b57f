Imports System.Globalization

''' <summary>
''' A date kept as a Georgian DateTime and read as a Persian (Shamsi) date through
''' System.Globalization.PersianCalendar. An empty date (Ticks = 0, or before the calendar starts) has Year 0.
''' </summary>
Public Class PersianDate

    Private Shared ReadOnly Cal As New PersianCalendar
    Private Shared ReadOnly MonthNames() As String = {"فروردین", "اردیبهشت", "خرداد", "تیر", "مرداد", "شهریور", "مهر", "آبان", "آذر", "دی", "بهمن", "اسفند"}
    Private Shared ReadOnly DayNames() As String = {"یکشنبه", "دوشنبه", "سه‌شنبه", "چهارشنبه", "پنجشنبه", "جمعه", "شنبه"}

    Private _Value As Date
    Private _Error As Integer

    ''' <summary>Today.</summary>
    Public Sub New()
        _Value = Date.Today
    End Sub

    Public Sub New(ByVal GeorgianDate As Date)
        _Value = GeorgianDate
    End Sub

    ''' <summary>A Persian year, month and day. A date outside the calendar sets ErrorValue and keeps today.</summary>
    Public Sub New(ByVal Year As Integer, ByVal Month As Integer, ByVal Day As Integer)
        _Value = Date.Today
        SetPersian(Year, Month, Day)
    End Sub

    Private Sub SetPersian(ByVal y As Integer, ByVal m As Integer, ByVal d As Integer)
        _Error = 0
        If y < 100 AndAlso y >= 0 Then y += If(y < 50, 1400, 1300)
        If m < 1 OrElse m > 12 Then _Error = 2 : Return
        If y < 1 OrElse y > 9378 Then _Error = 1 : Return
        If d < 1 OrElse d > Cal.GetDaysInMonth(y, m) Then _Error = 3 : Return
        _Value = Cal.ToDateTime(y, m, d, _Value.Hour, _Value.Minute, _Value.Second, _Value.Millisecond)
    End Sub

    ''' <summary>0 when the last Persian date given was valid; 1 year, 2 month, 3 day out of range, 4 unreadable text.</summary>
    Public ReadOnly Property ErrorValue() As Integer
        Get
            Return _Error
        End Get
    End Property

    Public Property GeorgianValue() As Date
        Get
            Return _Value
        End Get
        Set(ByVal value As Date)
            _Value = value
            _Error = 0
        End Set
    End Property

    ''' <summary>The Georgian date as "yyyy/MM/dd".</summary>
    Public Property GeorgianStr() As String
        Get
            Return GeorgianString("/")
        End Get
        Set(ByVal value As String)
            Dim d As Date
            If Date.TryParse(Language.ReversNumFromStandardText(value), CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then GeorgianValue = d.Add(_Value.TimeOfDay)
        End Set
    End Property

    Public Function GeorgianString(Optional ByVal Separator As String = "/") As String
        Return _Value.ToString("yyyy" & Separator & "MM" & Separator & "dd", CultureInfo.InvariantCulture)
    End Function

    Public Property Ticks() As Long
        Get
            Return _Value.Ticks
        End Get
        Set(ByVal value As Long)
            _Value = New Date(value)
        End Set
    End Property

    Private ReadOnly Property IsEmpty() As Boolean
        Get
            Return _Value < Cal.MinSupportedDateTime
        End Get
    End Property

    Public ReadOnly Property Year() As Integer
        Get
            If IsEmpty Then Return 0
            Return Cal.GetYear(_Value)
        End Get
    End Property

    Public ReadOnly Property Month() As Integer
        Get
            If IsEmpty Then Return 0
            Return Cal.GetMonth(_Value)
        End Get
    End Property

    Public ReadOnly Property Day() As Integer
        Get
            If IsEmpty Then Return 0
            Return Cal.GetDayOfMonth(_Value)
        End Get
    End Property

    ''' <summary>Day of the Persian week: 0 for Saturday (شنبه) up to 6 for Friday (جمعه).</summary>
    Public ReadOnly Property DayOfWeek() As Integer
        Get
            Return (CInt(_Value.DayOfWeek) + 1) Mod 7
        End Get
    End Property

    ''' <summary>Days in the Persian month of this date.</summary>
    Public ReadOnly Property MonthDays() As Integer
        Get
            Return Cal.GetDaysInMonth(Year, Month)
        End Get
    End Property

    Public ReadOnly Property IsLeap() As Boolean
        Get
            Return Cal.IsLeapYear(Year)
        End Get
    End Property

    ''' <summary>
    ''' The date as text. Shamsi False gives the Georgian date. Reverse writes it day first.
    ''' TarikhBaGharn True drops the century (yy). Digits are standard.
    ''' </summary>
    Public Property Value(Optional ByVal Shamsi As Boolean = True, Optional ByVal Reverse As Boolean = False, Optional ByVal TarikhBaGharn As Boolean = False, Optional ByVal Separator As String = "/") As String
        Get
            If IsEmpty Then Return ""
            Dim y, m, d As Integer
            If Shamsi Then
                y = Year : m = Month : d = Day
            Else
                y = _Value.Year : m = _Value.Month : d = _Value.Day
            End If
            Dim ys As String = If(TarikhBaGharn, (y Mod 100).ToString("00"), y.ToString("0000"))
            If Reverse Then Return d.ToString("00") & Separator & m.ToString("00") & Separator & ys
            Return ys & Separator & m.ToString("00") & Separator & d.ToString("00")
        End Get
        Set(ByVal value As String)
            Dim p() As String = Language.ReversNumFromStandardText(If(value, "")).Trim.Split(New Char() {"/"c, "-"c, "\"c, "."c, " "c}, StringSplitOptions.RemoveEmptyEntries)
            Dim y, m, d As Integer
            If p.Length <> 3 OrElse Not Integer.TryParse(p(0), y) OrElse Not Integer.TryParse(p(1), m) OrElse Not Integer.TryParse(p(2), d) Then
                _Error = 4
                Return
            End If
            If Reverse OrElse (d > 31 AndAlso y <= 31) Then
                Dim t As Integer = y : y = d : d = t
            End If
            If Shamsi Then
                SetPersian(y, m, d)
            Else
                Try
                    If y < 100 Then y += 2000
                    _Value = New Date(y, m, d).Add(_Value.TimeOfDay)
                    _Error = 0
                Catch ex As ArgumentOutOfRangeException
                    _Error = 3
                End Try
            End If
        End Set
    End Property

    ''' <summary>The long form: level 1 "1405/09/24", level 2 "24 آذر 1405", level 3 "دوشنبه 24 آذر 1405".</summary>
    Public Function GetLongDate(Optional ByVal Level As Integer = 3, Optional ByVal TarikhBaGharn As Boolean = False, Optional ByVal Shamsi As Boolean = True) As String
        If IsEmpty Then Return ""
        If Level <= 1 Then Return Value(Shamsi, False, TarikhBaGharn, "/")
        Dim y As Integer = If(Shamsi, Year, _Value.Year)
        Dim s As String = CStr(If(Shamsi, Day, _Value.Day)) & " " & If(Shamsi, MonthNames(Month - 1), CultureInfo.InvariantCulture.DateTimeFormat.GetMonthName(_Value.Month)) & " " & If(TarikhBaGharn, (y Mod 100).ToString("00"), CStr(y))
        If Level >= 3 Then s = If(Shamsi, DayNames(CInt(_Value.DayOfWeek)), _Value.DayOfWeek.ToString) & " " & s
        Return s
    End Function

    ''' <summary>The long date followed by the time (HH:mm, or HH:mm:ss when ShowSeconds).</summary>
    Public Function GetLongDateTime(Optional ByVal Level As Integer = 3, Optional ByVal TarikhBaGharn As Boolean = False, Optional ByVal ShowSeconds As Boolean = False, Optional ByVal Shamsi As Boolean = True) As String
        Return GetLongDate(Level, TarikhBaGharn, Shamsi) & " " & TimeText(ShowSeconds)
    End Function

    ''' <summary>"yyyy/MM/dd - HH:mm" (yy when TarikhBaGharn), with seconds when ShowSeconds.</summary>
    Public Function GetDateTime(Optional ByVal TarikhBaGharn As Boolean = False, Optional ByVal ShowSeconds As Boolean = False) As String
        Return Value(True, False, TarikhBaGharn, "/") & " - " & TimeText(ShowSeconds)
    End Function

    Private Function TimeText(ByVal ShowSeconds As Boolean) As String
        Return _Value.ToString(If(ShowSeconds, "HH:mm:ss", "HH:mm"), CultureInfo.InvariantCulture)
    End Function

    ''' <summary>Adds to this date: "D" (or "DAY") days, "M" ("MONTH") Persian months, "Y" ("YEAR") Persian years, "W" ("WEEK") weeks.</summary>
    Public Sub Add(ByVal Interval As String, ByVal Number As Integer)
        Select Case Interval.Substring(0, 1).ToUpperInvariant
            Case "D" : _Value = _Value.AddDays(Number)
            Case "W" : _Value = _Value.AddDays(7 * Number)
            Case "M" : _Value = Cal.AddMonths(_Value, Number)
            Case "Y" : _Value = Cal.AddYears(_Value, Number)
            Case Else : Throw New ArgumentException("Interval", "Interval")
        End Select
    End Sub

    ''' <summary>Date1 - Date2 in "D" days, "W" weeks, "M" Persian months or "Y" Persian years.</summary>
    Public Shared Function Diff(ByVal Interval As String, ByVal Date1 As PersianDate, ByVal Date2 As PersianDate) As Integer
        Select Case Interval.Substring(0, 1).ToUpperInvariant
            Case "D" : Return CInt((Date1._Value.Date - Date2._Value.Date).TotalDays)
            Case "W" : Return CInt(Math.Truncate((Date1._Value.Date - Date2._Value.Date).TotalDays / 7))
            Case "M" : Return (Date1.Year - Date2.Year) * 12 + Date1.Month - Date2.Month
            Case "Y" : Return Date1.Year - Date2.Year
            Case Else : Throw New ArgumentException("Interval", "Interval")
        End Select
    End Function

    ''' <summary>A Georgian date as Persian date text (or as Georgian text when Georgian is True).</summary>
    Public Shared Function GeorgianToPersian(ByVal GeorgianDate As Date, Optional ByVal Georgian As Boolean = False, Optional ByVal TarikhBaGharn As Boolean = False, Optional ByVal Separator As String = "/") As String
        Return New PersianDate(GeorgianDate).Value(Not Georgian, False, TarikhBaGharn, Separator)
    End Function

    Public Overrides Function ToString() As String
        Return Value(True, False, False, "/")
    End Function
End Class
