Imports FenletorLib
Imports AccWin.AccTools

''' <summary>
''' Shows the current user's notes of one day (CalendarData.Notes); a note can be marked done
''' (Status 1, no longer shown in the calendar) or deleted. OK keeps the changes for the caller
''' to save; Cancel undoes them.
''' </summary>
Public Class azCalendarView
    ''' <summary>
    ''' Each property setter refills the list, and ShowNotes does nothing until both the dataset and
    ''' the date are set, so callers may assign them in either order. Every list item keeps its
    ''' NotesRow in Tag, which SelectedNote reads back for the description, done and delete
    ''' handlers. Edits go straight into the shared dataset rather than a copy. Cancel rejects
    ''' pending changes on the whole Notes table, so it also undoes changes made before the dialog
    ''' opened that were not yet accepted.
    ''' </summary>
    Private _ActiveDate As PersianDate
    Private dsoCalendar As dsCalendar

    Public Property [Date]() As PersianDate
        Get
            Return _ActiveDate
        End Get
        Set(ByVal value As PersianDate)
            _ActiveDate = value
            lblNote.Text = "يادداشت‌هاي روز " & _ActiveDate.GetLongDate(3, False)
            ShowNotes()
        End Set
    End Property

    Public Property CalendarData() As dsCalendar
        Get
            Return dsoCalendar
        End Get
        Set(ByVal value As dsCalendar)
            dsoCalendar = value
            ShowNotes()
        End Set
    End Property

    Private Sub ShowNotes()
        lvNotes.Items.Clear()
        txtDescription.Text = ""
        If dsoCalendar Is Nothing OrElse _ActiveDate Is Nothing Then Exit Sub
        ' The Gregorian date is written as an invariant MM/dd/yyyy literal, so the filter
        ' expression parses the same way under any culture.
        For Each Note As dsCalendar.NotesRow In dsoCalendar.Notes.Select("UserID=" & CurUser.ID & " AND NoteDate = #" & _ActiveDate.GeorgianValue.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "#")
            Dim item As ListViewItem = lvNotes.Items.Add(Note.Subject)
            item.SubItems.Add(If(Note.Status = 0, "انجام نشده", "انجام شده"))
            item.Tag = Note
        Next
        ' Selecting the first item raises SelectedIndexChanged, which fills the description box
        ' that was cleared above.
        If lvNotes.Items.Count > 0 Then lvNotes.Items(0).Selected = True
    End Sub

    Private Function SelectedNote() As dsCalendar.NotesRow
        If lvNotes.SelectedItems.Count = 0 Then Return Nothing
        Return DirectCast(lvNotes.SelectedItems(0).Tag, dsCalendar.NotesRow)
    End Function

    Private Sub lvNotes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvNotes.SelectedIndexChanged
        Dim Note As dsCalendar.NotesRow = SelectedNote()
        If Note Is Nothing Then
            txtDescription.Text = ""
        ElseIf Note.IsDescriptionNull Then
            txtDescription.Text = ""
        Else
            txtDescription.Text = Note.Description
        End If
    End Sub

    Private Sub btnDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDone.Click
        Dim Note As dsCalendar.NotesRow = SelectedNote()
        If Note Is Nothing Then Exit Sub
        ' Status 0 becomes 1 and any other value becomes 0, so a status of 2 would become 0.
        Note.Status = If(Note.Status = 0, 1, 0)
        lvNotes.SelectedItems(0).SubItems(1).Text = If(Note.Status = 0, "انجام نشده", "انجام شده")
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim Note As dsCalendar.NotesRow = SelectedNote()
        If Note Is Nothing Then Exit Sub
        ' The list is not data-bound, so the row is marked deleted here and its item is removed
        ' separately below. Cancel's RejectChanges can bring back a row that already existed.
        Note.Delete()
        lvNotes.Items.Remove(lvNotes.SelectedItems(0))
        txtDescription.Text = ""
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        DialogResult = System.Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If dsoCalendar IsNot Nothing Then dsoCalendar.Notes.RejectChanges()
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Close()
    End Sub
End Class
