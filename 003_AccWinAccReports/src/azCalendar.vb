' Shows a Persian-calendar month picker as a 42-cell grid in lvDays, optionally marking the
' current user's notes from a dsCalendar dataset. Show stores the start date and dataset before
' the form loads, and Load fills the notes table and draws the first month. ShowDay rebuilds the
' grid from the shared ActiveDate, using day events read by LoadEvents and notes found in the
' dataset. The year, month, day and Today handlers update ActiveDate and raise DateChanged. The
' note dialogs save changes back through the shared daUserNotes adapter.
Imports FenletorLib

Public Class azCalendar
    Public Delegate Sub DateChangedHandler(ByVal sender As Object, ByVal e As DateChangedEventClass)
    Public Event DateChanged As DateChangedHandler

    ''' <summary>
    ''' The values must be stored before MyBase.Show, because Show raises Load, which reads them.
    ''' </summary>
    Public Sub Show(ByVal StartDate As DateTime, Optional ByVal ds As dsCalendar = Nothing)
        _StartDate = StartDate
        _dsInfo = ds
        MyBase.Show()
    End Sub

    Private _StartDate As DateTime = Now
    Private _dsInfo As dsCalendar = Nothing

    Private Sub azCalendar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If DesignMode Then Return


        ' Without a dataset, both note buttons are disabled and the form shrinks by 31 pixels. The
        ' connection is set up before Fill so the adapter can load the notes.
        btnNote.Enabled = _dsInfo IsNot Nothing
        AccTools.SharedData.SetConnection(AccTools.SharedData.daUserNotes)
        If Not (_dsInfo Is Nothing) Then
            AccTools.SharedData.daUserNotes.Fill(_dsInfo.Notes)
            btnNote.Enabled = True
            btnView.Enabled = True
        Else
            btnNote.Enabled = False
            btnView.Enabled = False
            Me.Height -= 31
        End If
        ShowDay(_StartDate)
    End Sub

    Private Sub ShowDay(ByVal Today As DateTime)
        ActiveDate = New PersianDate(Today)
        ShowDay()
        lvDays.Focus()
    End Sub

    Private ActiveDate As PersianDate = Nothing

    ''' <summary>
    ''' Indexed directly by day number, 1 to 31. Index 0 is never filled by LoadEvents.
    ''' </summary>
    Private MonthEvents() As String = {"", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", _
        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""}

    ''' <summary>
    ''' Reads the "[MM]" section for MonthNo from the events file in the current directory, written
    ''' as UTF-16. Each "day=text" line goes into MonthEvents(day). The lines before the header are
    ''' skipped, reading stops at the next "[" line, and lines without "=", without a number, or
    ''' with a day outside 1..31 are ignored. If the file or section is missing, every entry stays
    ''' empty.
    ''' </summary>
    Private Sub LoadEvents(ByVal MonthNo As Integer)
        Const EventsFile As String = "AzCalendarEvents.ini"
        For I As Integer = 0 To MonthEvents.Length - 1 Step 1
            MonthEvents.SetValue("", I)
        Next
        If IO.File.Exists(EventsFile) Then
            Dim rd As New IO.StreamReader(EventsFile, System.Text.Encoding.Unicode)
            Try
                Dim BeginStr As String = "[" & MonthNo.ToString("00") & "]"
                While Not rd.EndOfStream
                    If rd.ReadLine = BeginStr Then Exit While
                End While
                Dim lin As String
                While Not rd.EndOfStream
                    lin = rd.ReadLine
                    If lin.StartsWith("[") Then Exit While
                    Dim Pos As Integer = lin.IndexOf("=")
                    If Pos >= 0 Then
                        Dim Day As Integer = 0
                        If Integer.TryParse(lin.Substring(0, Pos), Day) Then
                            If Day >= 1 AndAlso Day <= 31 Then
                                MonthEvents.SetValue(lin.Substring(Pos + 1), Day)
                            End If
                        End If
                    End If
                End While
            Finally
                rd.Close()
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Lays out six weeks of seven cells (items 0..41). Cells belonging to the previous or next
    ''' month get InactiveBorder text, which the click handlers use to tell them apart. Setting
    ''' cbMonth and numYear here fires their change handlers, but their equality guards make those
    ''' calls do nothing.
    ''' </summary>
    Private Sub ShowDay()
        Me.Cursor = Cursors.WaitCursor
        Me.SuspendLayout()
        lvDays.SuspendLayout()
        cbMonth.SelectedIndex = ActiveDate.Month - 1
        numYear.Value = ActiveDate.Year
        Dim FromPd As New PersianDate(ActiveDate.Year, ActiveDate.Month, 1)
        Dim PrevMonthPd As New PersianDate(ActiveDate.Year, ActiveDate.Month, 1)
        PrevMonthPd.Add("MONTH", -1)
        Dim n As Integer = 0
        lvDays.Items.Clear()
        ' Fills the days before the 1st with the last days of the previous month. For example, if
        ' DayOfWeek is 3 and the previous month has 31 days, the cells show 29, 30 and 31, and n
        ' ends at 3.
        If FromPd.DayOfWeek > 0 Then
            For n = 0 To FromPd.DayOfWeek - 1 Step 1
                Dim item As ListViewItem = lvDays.Items.Add(CStr(PrevMonthPd.MonthDays - FromPd.DayOfWeek + n + 1))
                item.BackColor = SystemColors.Window
                item.ForeColor = SystemColors.InactiveBorder
                item.ToolTipText = "تعطيل"
            Next
        Else
            n = 0
        End If
        LoadEvents(ActiveDate.Month)

        For i As Integer = 1 To FromPd.MonthDays Step 1
            Dim item As ListViewItem = lvDays.Items.Add(i.ToString)
            item.Selected() = (ActiveDate.Day = i)
            ' n counts the cells so far, so n Mod 7 = 6 is the last column of each week.
            If n Mod 7 = 6 Then item.ForeColor() = Color.Red
            n += 1
            Dim TTip As String = ""
            ' An event value ends in a two-character suffix that is cut from the tooltip. A final
            ' "1" gives red on BurlyWood. For example, "Text,1" shows the tooltip "Text" in red.
            If MonthEvents(i).Length > 0 Then
                TTip &= MonthEvents(i).Substring(0, MonthEvents(i).Length - 2) & ControlChars.CrLf
                If MonthEvents(i).EndsWith("1") Then
                    item.ForeColor = Color.Red : item.BackColor = Color.BurlyWood
                Else
                    item.BackColor = Color.Lavender
                End If
            End If
            If Not (_dsInfo Is Nothing) Then
                ' FromPd is reused here. VB evaluates the For upper bound once, so this does not
                ' change the loop count.
                FromPd = New PersianDate(ActiveDate.Year, ActiveDate.Month, i)
                ' Matches the current user's notes with Status 0 on this day's Gregorian value. A
                ' match turns the cell Lime, overriding any event color, and lists the note
                ' subjects in numbered order.
                Dim nList() As dsCalendar.NotesRow = _dsInfo.Notes.Select("Status=0 AND UserID=" & AccTools.PublicValues.CurUser.ID & " AND NoteDate = '" & FromPd.GeorgianValue & "'")
                Dim k As Integer = 0
                If nList.Length > 0 Then
                    item.BackColor = Color.Lime
                    For Each NoteRw As dsCalendar.NotesRow In nList
                        k += 1
                        TTip &= k & "- " & NoteRw.Subject & ControlChars.CrLf
                    Next
                End If
            End If
            item.ToolTipText = TTip
        Next
        ' Fills the remaining cells up to 42 with the next month's days, starting at 1. For
        ' example, with n = 34 it adds 1 to 8.
        For I As Integer = n To 41 Step 1
            Dim item As ListViewItem = lvDays.Items.Add(CStr(I - n + 1))
            item.BackColor = SystemColors.Window
            item.ForeColor = SystemColors.InactiveBorder
            item.ToolTipText = "تعطيل"
        Next
        lvDays.ResumeLayout()
        Me.ResumeLayout()
        Cursor = Cursors.Default
    End Sub

    Private Sub btnToday_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToday.Click
        ShowDay(Now)
        RaiseEvent DateChanged(Me, New DateChangedEventClass(ActiveDate))
    End Sub

    Private Sub numYear_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numYear.ValueChanged
        ' Only acts when the year really changed, so the assignment inside ShowDay does not
        ' trigger it again.
        If Not (ActiveDate Is Nothing OrElse ActiveDate.Year = numYear.Value) Then
            ActiveDate = New PersianDate(CInt(numYear.Value), ActiveDate.Month, ActiveDate.Day)
            RaiseEvent DateChanged(Me, New DateChangedEventClass(ActiveDate))
            ShowDay()
        End If
    End Sub

    Private Sub cbMonth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMonth.SelectedIndexChanged
        If Not (ActiveDate Is Nothing OrElse ActiveDate.Month = cbMonth.SelectedIndex + 1) Then
            ActiveDate = New PersianDate(ActiveDate.Year, cbMonth.SelectedIndex + 1, ActiveDate.Day)
            RaiseEvent DateChanged(Me, New DateChangedEventClass(ActiveDate))
            ShowDay()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub lvDays_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvDays.MouseDoubleClick
        ' Filler cells (InactiveBorder) are excluded. Without a dataset, a double-click just
        ' closes the form.
        If Not (_dsInfo Is Nothing OrElse ActiveDate Is Nothing) AndAlso lvDays.SelectedItems.Count > 0 AndAlso _
                lvDays.SelectedItems(0).ForeColor <> SystemColors.InactiveBorder Then
            ' Moves ActiveDate to the clicked day before opening the view dialog, raising
            ' DateChanged only when the day differs.
            If CDbl(lvDays.SelectedItems(0).Text) > 0 AndAlso IsNumeric(lvDays.SelectedItems(0).Text) AndAlso ActiveDate.Day <> CDbl(lvDays.SelectedItems(0).Text) Then
                ActiveDate = New PersianDate(ActiveDate.Year, ActiveDate.Month, CInt(lvDays.SelectedItems(0).Text))
                RaiseEvent DateChanged(Me, New DateChangedEventClass(ActiveDate))
            End If
            Dim frm As New azCalendarView With {.CalendarData = _dsInfo, .Date = ActiveDate}
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Saves the notes only when the dialog returns OK, then redraws so the note colors
                ' and tooltips refresh.
                AccTools.SharedData.daUserNotes.Update(_dsInfo.Notes)
                ShowDay()
            End If
        ElseIf _dsInfo Is Nothing Then
            Me.Close()
        End If
    End Sub

    Private Sub lvDays_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvDays.SelectedIndexChanged
        If Not (ActiveDate Is Nothing) Then
            If lvDays.SelectedItems.Count > 0 AndAlso CDbl(lvDays.SelectedItems(0).Text) > 0 AndAlso IsNumeric(lvDays.SelectedItems(0).Text) AndAlso ActiveDate.Day <> CDbl(lvDays.SelectedItems(0).Text) Then
                ' A filler cell moves to the adjacent month. Day numbers over 15 can only be
                ' previous-month cells, and smaller ones next-month cells. ActiveDate is shifted
                ' by one month and then rebuilt with the clicked day.
                If lvDays.SelectedItems(0).ForeColor = SystemColors.InactiveBorder Then
                    Dim NewDay As Integer = CInt(lvDays.SelectedItems(0).Text)
                    If NewDay > 15 Then
                        ActiveDate.Add("M", -1)
                    Else
                        ActiveDate.Add("M", 1)
                    End If
                    ActiveDate = New PersianDate(ActiveDate.Year, ActiveDate.Month, NewDay)
                    RaiseEvent DateChanged(Me, New DateChangedEventClass(ActiveDate))
                    ShowDay()
                Else
                    ' A cell in the current month only changes the day, so no redraw is needed.
                    ActiveDate = New PersianDate(ActiveDate.Year, ActiveDate.Month, CInt(lvDays.SelectedItems(0).Text))
                    RaiseEvent DateChanged(Me, New DateChangedEventClass(ActiveDate))
                End If
            End If
        End If
    End Sub

    Private Sub btnNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNote.Click
        ' Opens the note editor for ActiveDate. This requires a dataset and a selected cell.
        If Not (_dsInfo Is Nothing OrElse ActiveDate Is Nothing) AndAlso lvDays.SelectedItems.Count > 0 Then
            Dim frm As New azCalendarNote With {.CalendarData = _dsInfo, .Date = ActiveDate}
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                AccTools.SharedData.daUserNotes.Update(_dsInfo.Notes)

                ShowDay()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Event data for DateChanged, carrying the selected PersianDate.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class DateChangedEventClass
        Inherits System.EventArgs
        Private CurDate As PersianDate

        Public ReadOnly Property NewDate() As PersianDate
            Get
                Return CurDate
            End Get
        End Property

        Public Sub New(ByVal pd As PersianDate)
            CurDate = pd
        End Sub
    End Class

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        ' Reuses the double-click logic. That handler never reads its arguments, so passing
        ' Nothing works.
        lvDays_MouseDoubleClick(Nothing, Nothing)
    End Sub
End Class
