' Collects a calendar note for one day and adds it as rows to the Notes table of a calendar
' dataset supplied by the caller. The caller should set Date and CalendarData before showing the
' dialog, because the OK handler reads both. The three radio options decide who receives the note:
' the current user, every user in the Users table, or the users checked in the list. Rows are only
' added to the in-memory dataset here. The dialog then closes with OK, or with Cancel.
Imports FenletorLib
Imports AccWin.AccTools

Public Class azCalendarNote
    Private _ActiveDate As PersianDate
    Private dsoCalendar As dsCalendar

    Public Property [Date]() As PersianDate
        Get
            Return _ActiveDate
        End Get
        Set(ByVal value As PersianDate)
            _ActiveDate = value
            lblNote.Text = "ثبت يادداشت براي روز " & _ActiveDate.GetLongDate(3, False)
        End Set
    End Property

    Public Property CalendarData() As dsCalendar
        Get
            Return dsoCalendar
        End Get
        Set(ByVal value As dsCalendar)
            dsoCalendar = value
            ' Rebuilds the list from the Users table and pre-checks only the current user's entry.
            lbUsers.Items.Clear()
            For Each user As dsCalendar.UsersRow In dsoCalendar.Users
                lbUsers.Items.Add(user.Name, user.ID = CurUser.ID)
            Next
        End Set
    End Property

    Private Sub azCalendar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then
            txtSubject.Focus()
        End If
    End Sub

    Private Sub rbForSelected_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbForSelected.CheckedChanged
        ' The user list can be used only while the selected-users option is active.
        lbUsers.Enabled = rbForSelected.Checked
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' A subject made only of spaces counts as empty, and the dialog stays open.
        If txtSubject.Text.Trim.Length <= 0 Then
            AzMsgBox.Show("لازم است متن موضوع را مشخص نماييد ", "عدم وجود اطلاعات كافي")
            Exit Sub
        End If

        If rbForOwn.Checked Then
            ' The note date is stored as a Gregorian string such as 2024/03/05, and the current
            ' user's ID is passed as both the first and the last values.
            dsoCalendar.Notes.AddNotesRow(CurUser.ID, _ActiveDate.GeorgianValue.ToString("yyyy/MM/dd"), txtSubject.Text, txtDescription.Text, 0, Now.ToString("yyyy/MM/dd"), CurUser.ID)

        ElseIf rbForAll.Checked Then
            For Each user As dsCalendar.UsersRow In dsoCalendar.Users
                dsoCalendar.Notes.AddNotesRow(user.ID, _ActiveDate.GeorgianValue.ToString("yyyy/MM/dd"), txtSubject.Text, txtDescription.Text, 0, Now.ToString("yyyy/MM/dd"), CurUser.ID)
            Next
        ElseIf rbForSelected.Checked Then
            If lbUsers.CheckedItems.Count > 0 Then
                For Each selectedName As String In lbUsers.CheckedItems
                    ' Checked items are names, so each is matched back to its Users row. Quotes
                    ' are doubled so that O'Neil becomes 'O''Neil' in the filter, and the first
                    ' match is used.
                    dsoCalendar.Notes.AddNotesRow(DirectCast(dsoCalendar.Users.Select("Name='" & selectedName.Replace("'", "''") & "'")(0), dsCalendar.UsersRow).ID, _ActiveDate.GeorgianValue.ToString("yyyy/MM/dd"), txtSubject.Text, txtDescription.Text, 0, Now.ToString("yyyy/MM/dd"), CurUser.ID)
                Next
            Else
                AzMsgBox.Show("شخص يا اشخاص گيرنده پيغام را مشخص نماييد ", "عدم وجود اطلاعات كافي")
                ' When nothing is checked, no rows are added and the dialog stays open.
                Exit Sub
            End If
        End If

        DialogResult = System.Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Close()
    End Sub
End Class
