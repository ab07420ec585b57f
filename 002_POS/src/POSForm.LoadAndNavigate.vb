' Loads, displays and navigates point-of-sale records and keeps the item list and totals in step.
' ShowDialog checks permission, creates the data object and calls LoadRec. LoadRec either locks
' and opens a record for editing, opens it read-only, or adds a new header row, and then ShowData
' fills the controls. ShowData and item deletion both end in ComputeDetailSums, which rebuilds the
' total and folds a rounding amount into the discount field, using that field's Tag to remember
' the previous rounding. ActiveRow, DetailRow and InitialID are shared across the handlers, and
' shortcuts reach navigation through GoPrev, GoNext and btnGoList_Click.
Imports AccWin.AccTools
Imports AccWin.AccTools.PublicValues
Imports AccWinData

Partial Public Class POSForm
    Inherits BaseForm

    ''' <summary>
    ''' Records which header to open and then defers to the parameterless ShowDialog, which reads
    ''' InitialID. Without POS access bit 2 the form is never shown and Cancel comes back.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal MainID As Long) As DialogResult
        If (CurUser.Access.POS And 2L) = 0 Then
            Return Windows.Forms.DialogResult.Cancel
        End If
        ' This overload returns None in design mode, while the parameterless one returns Cancel.
        If DesignMode Then Return Windows.Forms.DialogResult.None

        InitialID = MainID
        Return ShowDialog()
    End Function

    Public Overloads Function ShowDialog() As DialogResult
        If (CurUser.Access.POS And 2L) = 0 Then
            Return Windows.Forms.DialogResult.Cancel
        End If
        If DesignMode Then Return Windows.Forms.DialogResult.Cancel

        Cursor = Cursors.WaitCursor
        DataObj = New POSData
        ActiveRow = Nothing

        ' -1 as Number means no preferred number for a new record. An InitialID of -1 leads
        ' LoadRec to start a new record.
        LoadRec(InitialID, -1)
        btnPrint.Enabled = (CurUser.Access.POS And 64L) <> 0
        btnDelete.Enabled = (CurUser.Access.POS And 4L) <> 0
        btnNewCustomer.Enabled = (CurUser.Access.POS And 32L) <> 0
        ' Sorting by ID descending puts the most recently added items at the top of the grid.
        dsoPOS.ViwPOSDetail.DefaultView.Sort = " ID DESC "
        grdMainAutoResize.DataMember = ""
        grdMainAutoResize.DataSource = dsoPOS.ViwPOSDetail.DefaultView
        ' cbUnit is filled before any record is shown because ShowData uses it as a lookup from
        ' unit value to unit name.
        Common.SetSmallListComboBox(cbUnit, AccTypes.SmallListTypes.Unit)

        Dim RetVal As DialogResult = MyBase.ShowDialog()

        'Cleanup
        dsoPOS.POSMain.DefaultView.RowFilter = "PersonTotalID = 0"
        ' Header rows that never got a person (PersonTotalID = 0) count as unused new rows and are
        ' removed after the dialog closes. The loop always takes index 0, so it depends on each
        ' deletion dropping that row from the filtered view.
        Do While dsoPOS.POSMain.DefaultView.Count > 0 'Delete new empty rows
            Common.DeleteRow(dsoPOS.POSMain.DefaultView(0).Row)
        Loop

        InitialID = -1
        ' Keeping the last shown row lets the next ShowData skip fetching the user's last record
        ' from the database.
        OldRow = ActiveRow
        Return RetVal
    End Function

    ''' <summary>
    ''' Uses txtDescription's Enabled state as the marker for the form's current state, so a repeat
    ''' call with the same value does nothing. Print still needs access bit 64 even when enabling.
    ''' New-customer depends only on access bit 32, whatever Enable is.
    ''' </summary>
    Private Sub EnableForm(Optional ByVal Enable As Boolean = True)
        If txtDescription.Enabled = Enable Then Return

        Panel2.Enabled = Enable
        Panel5.Enabled = Enable
        Panel6.Enabled = Enable
        GroupBox2.Enabled = Enable
        btnSave.Enabled = Enable
        btnPrint.Enabled = Enable AndAlso (CurUser.Access.POS And 64L) <> 0
        btnDeletePOS.Enabled = Enable
        btnNewCustomer.Enabled = (CurUser.Access.POS And 32L) <> 0
        btnReturn.Enabled = Enable
        btnUser.Enabled = Enable
    End Sub

    ''' <summary>
    ''' Tag is zeroed together with the discount value because ComputeDetailSums subtracts the Tag
    ''' as the previous rounding amount.
    ''' </summary>
    Private Sub POSForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If DesignMode Then Return
        Cursor = Cursors.WaitCursor

        Label19.Text = SharedData.AppConfig.Company.PriceUnit
        lblToman.Text = SharedData.AppConfig.Company.PriceUnit
        txtDescription.AutoCompleteCustomSource = Common.GetList("POSMain", "Description", 1)
        txtDiscont.Value = 0
        txtDiscont.Tag = 0
        txtPOS.Value = 0
        txtPayed.Value = 0
        Cursor = Cursors.Default
        WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Returns False when the load is refused: the user declines to discard edits, the record is
    ''' locked, or a new record is needed without access bit 1. Number is used only to seed the
    ''' number of a new record.
    ''' </summary>
    Private Function LoadRec(ByVal ID As Long, ByVal Number As Long) As Boolean
        Dim ChangedCount As Integer
        If ActiveRow IsNot Nothing AndAlso _
            ActiveRow.RowState = DataRowState.Unchanged AndAlso SavePOS(ChangedCount) AndAlso ChangedCount > 0 Then
            ActiveRow.RejectChanges()
            If FenletorLib.AzMsgBox.Show(FormName & " در حال ويرايش، ذخيره نشده است." & vbCrLf & vbCrLf & "آيا مي‌خواهيد تغييرات از بين بروند؟!", "خطر از بين رفتن تغييرات", MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.Yes Then Return False
        End If
        ' Editing needs access bit 8, but a new record (ID < 0) is always opened editable. Only
        ' the editable path checks the lock first, and it fills with the third flag True. The
        ' read-only path fills with False and disables the form.
        If (CurUser.Access.POS And 8L) > 0 OrElse ID < 0 Then
            If DataObj.IsLocked(ID) Then
                FenletorLib.AzMsgBox.Show(FormName & " شماره " & DataObj.GetNumberByID(ID) & " در حال ويرايش توسط شخص ديگري است!", "استفاده همزمان")
                Return False
            End If
            DataObj.FillByID(ID, dsoPOS, True, False)
            EnableForm()
        Else
            DataObj.FillByID(ID, dsoPOS, False, False)
            EnableForm(False)
        End If
        ' Restricts the detail grid to this header's items and hides Status 1 rows unless the
        ' show-returned box is checked.
        dsoPOS.ViwPOSDetail.DefaultView.RowFilter = "MainID=" & ID
        If Not cbShowReturned.Checked Then dsoPOS.ViwPOSDetail.DefaultView.RowFilter &= " AND Status <> 1"

        If dsoPOS.POSMain.Count > 0 Then
            ActiveRow = dsoPOS.POSMain.FindByID(ID)
            ' A header with no cash name is claimed by the current cash name. A header from
            ' another cash name is shown but disabled.
            If ActiveRow.IsCashNameNull Then
                ActiveRow.CashName = txtCashName.Text
            End If
            If ActiveRow.CashName.Trim <> txtCashName.Text.Trim Then EnableForm(False)
        Else
            If (CurUser.Access.POS And 1L) <= 0 Then Return False
            ActiveRow = Nothing
        End If

        IsNew = (ActiveRow Is Nothing)
        If IsNew Then
            ' The next number is the last number plus one. The requested Number is used only when
            ' that gives 1 and Number is positive. For example, last 0 with Number 50 gives 50,
            ' and last 7 gives 8 whatever Number is.
            Dim NewNumber As Long = DataObj.GetLastNumber + 1
            If NewNumber = 1 AndAlso Number > 0 Then NewNumber = Number
            ActiveRow = dsoPOS.POSMain.AddPOSMainRow(0, 0, NewNumber, Now, 0, 0, 0, 0, SharedData.AppConfig.POS.POSDiscription.Trim, 0, False, 0, 0, Now, CurUser.ID, Now, 0, txtCashName.Text, Nothing, Nothing, Nothing, "", False, CurUser.Title, "", Nothing, Nothing)
        End If

        ShowData()
        Return True
    End Function

    ''' <summary>
    ''' Copies ActiveRow into the controls and prepares the detail rows for display. ShowingData is
    ''' True for the whole time.
    ''' </summary>
    Private Sub ShowData()
        Text = SharedData.AppConfig.POS.POSName.Trim
        FormName = Text
        ShowingData = True
        If OldRow Is Nothing Then OldRow = DataObj.GetLastPOS(CurUser.ID)
        epMain.SetError(txtNumber, "")
        epMain.SetError(txtDayNumber, "")
        epMain.SetError(grdMainAutoResize, "")
        btnDeletePOS.Enabled = Not IsNew

        Dim Acc As dsAccounts.AccListRow
        With ActiveRow
            ToolTip1.SetToolTip(btnUser, AccWin.AccTools.Security.GetUserName(.Updater) & " ساعت " & .UpdateDate.ToShortTimeString & " " & New FenletorLib.PersianDate(.UpdateDate).GetLongDate(3, False))
            txtNumber.Value = .Number
            ' The day counter is the count of headers dated today plus one, so it shows this
            ' record's position in today's sequence as if it were the newest.
            txtDayNumber.Value = DataObj.GetCountMain(" YEAR(Date) = " & Now.Year & " and Month(Date) = " & Now.Month & " and Day(Date) = " & Now.Day) + 1
            lblDateTime.Text = New FenletorLib.PersianDate(._Date).GetDateTime(True, False)
            acPerson.SetSelected(.PersonTotalID, .PersonControlID, .PersonDetailID1, .PersonDetailID2)
            txtDescription.Text = .Description.Trim
            ' Clears the item entry fields so a fresh item can be typed for the loaded record.
            btnNew_Click(Nothing, Nothing)

            dsoPOS.ViwPOSDetail.DefaultView.RowFilter = "MainID=" & ActiveRow.ID
            If Not cbShowReturned.Checked Then dsoPOS.ViwPOSDetail.DefaultView.RowFilter &= " AND Status <> 1"
            For Each DetailRow As dsPOS.ViwPOSDetailRow In .GetViwPOSDetailRows
                If DetailRow.Status = 1 Then DetailRow.ForeColor = Color.Red.ToArgb
                Acc = SharedData.FindAccListRow(DetailRow.OrderTotalID, DetailRow.OrderControlID, DetailRow.OrderDetailID1, DetailRow.OrderDetailID2, True, False)
                If Acc IsNot Nothing Then
                    DetailRow.OrderTitle = Acc.Title
                    ' Strips the Unicode left-to-right and right-to-left embedding marks (U+202A,
                    ' U+202B) that the account code may carry before measuring its length.
                    DetailRow.OrderCode = Acc.Code.Replace(ChrW(&H202A), "")
                    DetailRow.OrderCode = DetailRow.OrderCode.Replace(ChrW(&H202B), "")
                    ' Shortens long codes to the part after the last dash, but never to fewer than
                    ' the last CodeLen characters. With CodeLen 4, "12-3456" becomes "3456",
                    ' "123456-78" becomes "6-78", and a code with no dash stays whole.
                    If DetailRow.OrderCode.Length > SharedData.AppConfig.POS.CodeLen Then
                        Dim DashPos As Integer = DetailRow.OrderCode.LastIndexOf("-") + 1
                        If DashPos > DetailRow.OrderCode.Length - SharedData.AppConfig.POS.CodeLen Then DashPos = DetailRow.OrderCode.Length - SharedData.AppConfig.POS.CodeLen
                        DetailRow.OrderCode = DetailRow.OrderCode.Substring(DashPos)
                    End If
                End If
                If DetailRow.IsStatusNull Then DetailRow.Status = 0
                If DetailRow.POSDetailRow.IsUnitNull Then DetailRow.POSDetailRow.Unit = 0
                ' Selecting the unit value in cbUnit and reading back its Text turns the stored
                ' unit into a display name. The fixed fallback label covers values the list does
                ' not contain.
                cbUnit.SelectedValue = DetailRow.POSDetailRow.Unit
                If cbUnit.Text <> "" Then
                    DetailRow.UnitName = cbUnit.Text
                Else
                    DetailRow.UnitName = "واحد"
                End If
                ' Accepting the display-only edits stops the coloring, codes and unit names from
                ' showing as pending changes on save.
                DetailRow.AcceptChanges()
            Next
            ' IChangingSum brackets the programmatic writes to the discount and payment fields.
            ' The stored discount also becomes the Tag, so ComputeDetailSums treats it as the
            ' previous rounding amount.
            IChangingSum = True
            txtDiscont.Value = .Discont
            txtDiscont.Tag = .Discont
            txtPOS.Value = .PayPOS
            txtCash.Value = .PayCash
            IChangingSum = False
            ComputeDetailSums()

            txtOrderCode.Focus()
            txtOrderCode.SelectAll()
            ShowingData = False
        End With
    End Sub

    ''' <summary>
    ''' Resolves a typed number to an ID and passes the number on, so an unknown number can become
    ''' the number of a new record (see LoadRec).
    ''' </summary>
    Private Function LoadRecByNumber(ByVal Number As Long) As Boolean
        Return LoadRec(DataObj.GetIDByNumber(Number), Number)
    End Function

    ''' <summary>
    ''' The mouse and key handlers all relabel the return button by the Shift state, so its caption
    ''' follows the key while the form is in use.
    ''' </summary>
    Private Sub POSForm_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If My.Computer.Keyboard.ShiftKeyDown Then
            btnReturn.Text = "برگشت از &عودتي"
        Else
            btnReturn.Text = "&عودتي"
        End If
    End Sub

    Private Sub POSForm_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If My.Computer.Keyboard.ShiftKeyDown Then
            btnReturn.Text = "برگشت از &عودتي"
        Else
            btnReturn.Text = "&عودتي"
        End If

        ' BypassKey swallows exactly one key press and then resets itself.
        If BypassKey Then
            e.Handled = True
            BypassKey = False
        End If
    End Sub

    Private Sub btnPrevNum_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrevNum.Click
        GoPrev()
    End Sub

    Private Sub btnNextNum_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNextNum.Click
        GoNext()
    End Sub

    Private Function GoPrev() As Boolean
        ' Having no earlier record is not an error, just a beep, and the current record stays
        ' loaded.
        Dim ID As Long = DataObj.GetPrevNumberID(ActiveRow.Number)
        If ID <= 0 Then
            FenletorLib.Tools.MultiBeep()
            Return False
        End If
        LoadRec(ID, -1)
        Return True
    End Function

    Private Function GoNext() As Boolean
        ' Moving past the newest record opens a new blank record instead of stopping.
        Dim ID As Long = DataObj.GetNextNumberID(ActiveRow.Number)
        If ID <= 0 Then
            LoadRec(-1, -1)
            Return True
        End If
        LoadRec(ID, -1)
        Return True
    End Function

    Private Sub POSForm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.Shift Then
            btnReturn.Text = "برگشت از &عودتي"
        Else
            btnReturn.Text = "&عودتي"
        End If
    End Sub

    Private Sub POSForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Shift Then
            btnReturn.Text = "برگشت از &عودتي"
        Else
            btnReturn.Text = "&عودتي"
        End If

        ' Ctrl+Left goes to the next record and Ctrl+Right to the previous one. Handled is set
        ' only if the move happened.
        If e.KeyCode = Keys.Left AndAlso e.Modifiers = Keys.Control Then
            e.Handled = GoNext()
            Return
        End If
        If e.KeyCode = Keys.Right AndAlso e.Modifiers = Keys.Control Then
            e.Handled = GoPrev()
            Return
        End If

        If e.KeyCode = Keys.Return Then
            ' Enter edits the selected item when the grid has focus, or when an earlier handler
            ' already consumed the key while the total label's container has focus. Insert below
            ' follows the same rule to start a new item.
            If (e.Handled AndAlso lblTotalSum.ContainsFocus) OrElse (Not e.Handled And grdMainAutoResize.ContainsFocus) Then
                btnGoList_Click(Nothing, Nothing)
                e.Handled = True
                grdMainAutoResize.Focus()
            End If
            Return
        End If
        If e.KeyCode = Keys.Insert Then
            If (e.Handled AndAlso lblTotalSum.ContainsFocus) OrElse (Not e.Handled And grdMainAutoResize.ContainsFocus) Then
                btnNew_Click(Nothing, Nothing)
                e.Handled = True
                grdMainAutoResize.Focus()
            End If
            Return
        End If
    End Sub

    Private Sub POSForm_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        If DataObj IsNot Nothing Then DataObj.Clear()
        If ActiveRow IsNot Nothing Then ActiveRow = Nothing
    End Sub

    Private Sub btnEnd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEnd.Click, miEnd.Click
        ' Asks for confirmation only when items are listed and the form was not opened for a given
        ' ID. Setting DialogResult to None on refusal keeps the form open.
        If dsoPOS.ViwPOSDetail.DefaultView.Count > 0 AndAlso InitialID = -1 Then
            If FenletorLib.AzMsgBox.Show("آيا از فرم ثبت " & FormName & " خارج مي‌شويد؟", "توجه", MessageBoxButtons.YesNo, MessageBoxIcon.Information) <> Windows.Forms.DialogResult.Yes Then
                DialogResult = Windows.Forms.DialogResult.None
                Return
            End If
        End If
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNew.Click, miNew.Click
        txtOrderCode.Text = ""
        acOrder.SetSelected(0, 0, 0, 0)
        txtOrderCode.Focus()
        btnAdd.Text = "F9: ا&ضافه"
    End Sub

    ''' <summary>
    ''' From the grid, loads the selected item into the entry fields for editing and relabels the
    ''' add button as an edit. From anywhere else it only moves focus to the grid.
    ''' </summary>
    Private Sub btnGoList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGoList.Click, miGoList.Click
        If grdMainAutoResize.Focused Then
            DetailRow = GetSelectedDetail()
            If DetailRow IsNot Nothing Then
                Dim Request As String = DetailRow.Request.ToString
                ' A code longer than CodeLen already carries its quantity, so no quantity is
                ' appended.
                If DetailRow.OrderCode.Trim.Length > SharedData.AppConfig.POS.CodeLen Then
                    Request = ""
                ElseIf SharedData.AppConfig.POS.FixedDecimal Then
                    ' With fixed decimals the quantity is rebuilt as FixedLen integer digits and
                    ' then fraction digits, with no point, padded to ValueLen. With FixedLen 3 and
                    ' ValueLen 5, "12.5" becomes "012.5", then "0125", then "01250". "7" becomes
                    ' "007", and since no fraction digits remain it becomes "00700".
                    Dim FixedLen As Integer = Request.IndexOf(".")
                    If FixedLen < 0 Then FixedLen = Request.Length
                    If FixedLen > SharedData.AppConfig.POS.FixedLen Then
                        FenletorLib.AzMsgBox.Show("طول قسمت صحيح مقدار «" & Request & "» بيش از «" & SharedData.AppConfig.POS.FixedLen & "» رقم است. ارقام از سمت چپ حذف شدند.")
                        ' Extra integer digits are cut from the left: with FixedLen 3, "1234.5"
                        ' keeps "234.5".
                        Request = Request.Substring(FixedLen - SharedData.AppConfig.POS.FixedLen)
                    ElseIf FixedLen < SharedData.AppConfig.POS.FixedLen Then
                        Request = FenletorLib.Tools.Zeros(SharedData.AppConfig.POS.FixedLen - FixedLen) & Request
                    End If
                    FixedLen = SharedData.AppConfig.POS.FixedLen
                    Dim ValueLen As String = Request.Length - FixedLen - 1
                    If ValueLen > (SharedData.AppConfig.POS.ValueLen - FixedLen) Then ValueLen = (SharedData.AppConfig.POS.ValueLen - FixedLen)
                    If ValueLen <= 0 Then
                        Request = Request.Substring(0, FixedLen) & FenletorLib.Tools.Zeros(SharedData.AppConfig.POS.ValueLen - FixedLen)
                    Else
                        Request = Request.Substring(0, FixedLen) & Request.Substring(FixedLen + 1, ValueLen)
                    End If
                    If Request.Length > SharedData.AppConfig.POS.ValueLen Then
                        FenletorLib.AzMsgBox.Show("طول عدد بيش از حداكثر تعداد ارقام پيش بيني شده است.")
                        Request = Request.Substring(0, Request.Length)
                    ElseIf Request.Length < SharedData.AppConfig.POS.ValueLen Then
                        Request &= FenletorLib.Tools.Zeros(SharedData.AppConfig.POS.ValueLen - Request.Length)
                    End If
                End If
                txtOrderCode.Text = DetailRow.OrderCode & Request
                acOrder.SetSelected(DetailRow.OrderTotalID, DetailRow.OrderControlID, DetailRow.OrderDetailID1, DetailRow.OrderDetailID2)
                txtNetPrice.Value = DetailRow.NetPrice
                If DetailRow.IsUnitNameNull Then DetailRow.UnitName = "واحد"
                cbUnit.SelectedIndex = cbUnit.FindStringExact(DetailRow.UnitName)
                If cbUnit.SelectedIndex < 0 Then cbUnit.SelectedValue = SharedData.AppConfig.[Global].DefaultUnit
                SharedData.AppConfig.[Global].DefaultUnit = cbUnit.SelectedIndex
                btnAdd.Text = "F9: ا&صلاح"
                txtOrderCode.Focus()
                txtOrderCode.SelectAll()
            End If
        Else
            grdMainAutoResize.Focus()
        End If
    End Sub

    Private Sub grdMainAutoResize_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMainAutoResize.Enter
        btnGoList.Text = "F5: اص&لاح كالاي انتخاب شده"
        miGoList.Text = "اصلاح كالاي انتخاب شده"
    End Sub

    Private Sub grdMainAutoResize_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMainAutoResize.Leave
        btnGoList.Text = "F5: &ليست فعال شود"
        miGoList.Text = "ليست فعال شود"
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click, miDelete.Click
        Dim DelRow As dsPOS.ViwPOSDetailRow = GetSelectedDetail()
        If DelRow Is Nothing Then Return
        If FenletorLib.AzMsgBox.Show("شما در حال حذف <RED><B>" & DelRow.OrderTitle & "</B></RED> از " & FormName & " هستيد." & vbCrLf & vbCrLf & _
                         "آيا مطمئن هستيد؟", "خطر حذف", MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.Yes Then Return
        ' Drops the edit reference first so the item being edited is not left pointing at a
        ' deleted row.
        If DelRow Is DetailRow Then DetailRow = Nothing
        ' The underlying detail row is deleted as well as its view row. The totals are then
        ' recomputed, saved with the deleted flag, and the filter is applied again.
        Common.DeleteRow(DelRow.POSDetailRow)
        Common.DeleteRow(DelRow)
        ComputeDetailSums()
        SaveToDBDeleted()
        dsoPOS.ViwPOSDetail.DefaultView.RowFilter = "MainID=" & ActiveRow.ID
        If Not cbShowReturned.Checked Then dsoPOS.ViwPOSDetail.DefaultView.RowFilter &= " AND Status <> 1"
    End Sub

    ''' <summary>
    ''' Each repaint moves the current cell back to the last row when filtering or deletion has
    ''' shrunk the view below it. Delete (with access bit 4) and edit are enabled only when a row is
    ''' current.
    ''' </summary>
    Private Sub grdMainAutoResize_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles grdMainAutoResize.Paint
        If dsoPOS.ViwPOSDetail.DefaultView.Count > 0 AndAlso grdMainAutoResize.CurrentRowIndex >= 0 Then
            If grdMainAutoResize.CurrentRowIndex >= dsoPOS.ViwPOSDetail.DefaultView.Count Then grdMainAutoResize.CurrentCell = grdMainAutoResize.Rows(dsoPOS.ViwPOSDetail.DefaultView.Count - 1).Cells(grdMainAutoResize.FirstColumn)
            btnDelete.Enabled = (CurUser.Access.POS And 4L) <> 0
            btnGoList.Enabled = True
        Else
            btnDelete.Enabled = False
            btnGoList.Enabled = False
        End If
    End Sub

    Private Sub grdMainAutoResize_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMainAutoResize.DoubleClick
        If sender Is grdMainAutoResize Then
            Dim ht As DataGridView.HitTestInfo = grdMainAutoResize.HitTest(grdMainAutoResize.PointToClient(MousePosition).X, grdMainAutoResize.PointToClient(MousePosition).Y)
            ' A double-click outside a cell, or on the "selected" column, is ignored. This test
            ' runs only when the grid itself raised the event, so programmatic calls skip it.
            If ht.Type <> DataGridViewHitTestType.Cell OrElse grdMainAutoResize.Columns(ht.ColumnIndex).DataPropertyName.ToLower = "selected" Then Return
        End If
        If grdMainAutoResize.CurrentRowIndex < 0 Then Return
        DetailRow = GetSelectedDetail()
        btnGoList_Click(sender, e)
    End Sub


    Public Function GetSelectedDetail() As dsPOS.ViwPOSDetailRow
        ' Reads the late-bound ROW of the bound item, which is the typed detail row behind the
        ' grid's current row.
        If grdMainAutoResize.CurrentRow IsNot Nothing Then Return grdMainAutoResize.CurrentRow.DataBoundItem.ROW
        Return Nothing
    End Function

    ''' <summary>
    ''' Sums quantity and price over visible items, skipping Status 1, and shows the price total.
    ''' The previous rounding (Tag) is added back and a new rounding amount is put into the discount
    ''' in its place.
    ''' </summary>
    Private Sub ComputeDetailSums()
        Dim Qty As Decimal = 0
        Dim Price As Decimal = 0
        For Each RowView As DataRowView In dsoPOS.ViwPOSDetail.DefaultView
            Dim Row As dsPOS.ViwPOSDetailRow = RowView.Row
            If Row.Status = 1 Then Continue For
            Qty += Row.Request
            Price += Row.TotalPrice
        Next
        lblTotalSum.Value = Price
        Dim Total As Decimal = lblTotalSum.Value - txtDiscont.Value
        If txtDiscont.Tag IsNot Nothing Then Total += txtDiscont.Tag
        ' Rounding works on 10^HundredValue. With HundredValue 2 and a total of 12345,
        ' HundredDiscont drops the remainder 45. Otherwise the total is rounded to the nearest
        ' 100, so 12345 gives 45 and 12367 gives -33, which raises the total.
        If Total Mod 10 ^ SharedData.AppConfig.POS.HundredValue > 0 Then
            Dim Discont As Decimal
            If SharedData.AppConfig.POS.HundredDiscont Then
                Discont = Total Mod 10 ^ SharedData.AppConfig.POS.HundredValue
            Else
                Discont = Total - Math.Round(Total / CDec(10 ^ SharedData.AppConfig.POS.HundredValue), MidpointRounding.ToEven) * CDec(10 ^ SharedData.AppConfig.POS.HundredValue)
            End If
            txtDiscont.Value += Discont - txtDiscont.Tag
            txtDiscont.Tag = Discont
        End If
        ' The count is of visible rows, so returned items hidden by the filter are not counted.
        lblCount.Value = dsoPOS.ViwPOSDetail.DefaultView.Count
    End Sub

    ''' <summary>
    ''' Recomputes the totals first and requires at least one visible item row. Otherwise the grid
    ''' gets an error mark and the result is False.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        ValidateForm = True
        ComputeDetailSums()
        epMain.SetError(grdMainAutoResize, "")
        If dsoPOS.ViwPOSDetail.DefaultView.Count <= 0 Then
            epMain.SetError(grdMainAutoResize, "كالا(ها) را مشخص نماييد")
            ValidateForm = False
        Else : epMain.SetError(grdMainAutoResize, "")
        End If
    End Function

    ''' <summary>
    ''' The two save helpers differ only in the second flag passed to Save. The True form is the one
    ''' used right after an item is deleted.
    ''' </summary>
    Private Sub SaveToDB()
        DataObj.Save(dsoPOS, False, False)
    End Sub

    Private Sub SaveToDBDeleted()
        DataObj.Save(dsoPOS, True, False)
    End Sub

End Class
