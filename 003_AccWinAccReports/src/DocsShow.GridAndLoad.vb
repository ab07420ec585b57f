' Shows the accounting document items that match chosen accounts, a date range and a document
' number range in a grid, with running debit and credit totals. The Load handler sets the default
' ranges, column formats and colours, and calls LoadReport when a document number was passed to
' Show. LoadReport builds a WHERE clause with ComputeFilter and fills dsMain.AccDocs.
' grdMain_Sorted recomputes the totals and marks in red each row where the running balance reaches
' zero. Selection events keep separate selected-row sums. Double-click, Enter and the show button
' all go through btnShowDoc_Click, which raises ShowDocument.
Option Explicit On

Imports System.Windows.Forms
Imports AccWin.AccReports.AzDataGridView.AccDataGridViewTextBoxColumn
Imports FenletorTools
Imports FenletorLib
Imports AccWin.AccTools
Imports AccWin.AccTools.azDataGridViw
Imports AccWin.AccFormDesign.AccControl
Imports AccWinData

Partial Public Class DocsShow
    Inherits BaseFormKryp
    ''' <summary>
    ''' Keeps the debit, credit and remainder columns at one shared width, and ignores widths of 10
    ''' or less. Each assignment raises this event again, but the inequality guards stop the loop.
    ''' For example, dragging Debit to 120 sets Credit and Rem to 120. Their own events then find
    ''' every width already at 120 and change nothing.
    ''' </summary>
    Private Sub grdMain_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles grdMainNoAutoSize.ColumnWidthChanged
        If e.Column.Width > 10 Then
            If e.Column Is dgcCredit OrElse e.Column Is dgcDebit OrElse e.Column Is dgcRem Then

                If dgcDebit.Width <> e.Column.Width Then dgcDebit.Width = e.Column.Width
                If dgcCredit.Width <> e.Column.Width Then dgcCredit.Width = e.Column.Width
                If dgcRem.Width <> e.Column.Width Then dgcRem.Width = e.Column.Width
            End If
        End If
    End Sub
    ''' <summary>
    ''' Turns the export, select and show buttons on only when the view has rows and a valid current
    ''' row. After the view shrinks, for example when the Selected filter leaves 3 of 10 rows while
    ''' the current index is 8, the current row is pulled back to index 2.
    ''' </summary>
    Private Sub grdMain_Paint(ByVal sender As Object, _
                     ByVal e As System.Windows.Forms.PaintEventArgs) Handles grdMainNoAutoSize.Paint
        If dsMain.AccDocs.DefaultView.Count > 0 Then
            If grdMainNoAutoSize.CurrentRow IsNot Nothing AndAlso grdMainNoAutoSize.CurrentRowIndex >= 0 Then
                If grdMainNoAutoSize.CurrentRowIndex >= dsMain.AccDocs.DefaultView.Count Then
                    grdMainNoAutoSize.CurrentRowIndex = dsMain.AccDocs.DefaultView.Count - 1
                End If
                btnExcel.Enabled = True
                btnSelect.Enabled = True
                btnShowDoc.Enabled = True
            Else
                btnExcel.Enabled = False
                btnSelect.Enabled = False
                btnShowDoc.Enabled = False
            End If
        Else
            btnExcel.Enabled = False
            btnSelect.Enabled = False
            btnShowDoc.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Typing a letter or digit on the grid moves focus to the search box and starts its text with
    ''' that character. The caret goes to the end so that further typing appends. Backspace clears
    ''' the search box instead.
    ''' </summary>
    Private Sub grdMain_KeyPress(sender As Object, e As KeyPressEventArgs) Handles grdMainNoAutoSize.KeyPress
        If Char.IsLetterOrDigit(e.KeyChar) Then
            txtSearch.Focus()
            txtSearch.Text = e.KeyChar
            txtSearch.SelectionStart = txtSearch.Text.Length
        ElseIf e.KeyChar = ChrW(Keys.Back) Then
            txtSearch.Focus()
            txtSearch.Text = ""
        End If
    End Sub

    Private Sub grdMain_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMainNoAutoSize.CurrentCellChanged
        If Created AndAlso Visible Then

        End If
    End Sub
    ''' <summary>
    ''' Clears earlier highlights, then walks the view in display order and adds up debit and
    ''' credit. A row is marked red when the running totals are equal. For example, rows of debit
    ''' 100, credit 60 and credit 40 turn the third row red.
    ''' </summary>
    Private Sub grdMain_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMainNoAutoSize.Sorted
        Dim Doc As dsReports2.AccDocsRow
        For Each Doc In dsMain.AccDocs.Select("not ForeColor is null")
            Doc.SetForeColorNull()
        Next
        ' ItemID is appended once as the last sort key, so rows with equal keys keep a fixed order
        ' and the running totals stay repeatable. The check keeps it from being added again on
        ' every sort.
        If dsMain.AccDocs.DefaultView.Sort.IndexOf("[ItemID]") < 0 Then dsMain.AccDocs.DefaultView.Sort &= ", [ItemID]"
        ' LastRowIndex is shared with LoadReport, which resets it to 0 before each fill.
        LastRowIndex = dsMain.AccDocs.DefaultView.Count - 1
        Dim Credit As Long = 0, Debit As Long = 0, x As Integer
        For x = 0 To LastRowIndex
            Doc = dsMain.AccDocs.DefaultView(x).Row
            Debit = Debit + Doc.Debit
            Credit = Credit + Doc.Credit
            If Credit = Debit Then Doc.ForeColor = Color.Red.ToArgb
        Next
        ' The remainder goes on the larger side only. When debit and credit are equal, both
        ' remainders stay 0.
        lblCreditSum.Value = Credit : lblDebitSum.Value = Debit
        lblDebitRem.Value = 0 : lblCreditRem.Value = 0
        If Credit > Debit Then
            lblCreditRem.Value = Credit - Debit
        Else
            lblDebitRem.Value = Debit - Credit
        End If
    End Sub
    ''' <summary>
    ''' Repeats the recolouring in grdMain_Sorted but leaves the total and remainder labels
    ''' unchanged.
    ''' </summary>
    Private Sub grdMain_Sort(ByVal sender As Object, ByVal NewSort As String)
        Dim Doc As dsReports2.AccDocsRow
        For Each Doc In dsMain.AccDocs.Select("not ForeColor is null")
            Doc.SetForeColorNull()
        Next
        If dsMain.AccDocs.DefaultView.Sort.IndexOf("[ItemID]") < 0 Then dsMain.AccDocs.DefaultView.Sort &= ", [ItemID]"
        LastRowIndex = dsMain.AccDocs.DefaultView.Count - 1
        Dim Credit As Long = 0, Debit As Long = 0, x As Integer
        For x = 0 To LastRowIndex
            Doc = dsMain.AccDocs.DefaultView(x).Row
            Debit = Debit + Doc.Debit
            Credit = Credit + Doc.Credit
            If Credit = Debit Then Doc.ForeColor = Color.Red.ToArgb
        Next

    End Sub
    ''' <summary>
    ''' With no event data, the selected sums are rebuilt from every row whose Selected column is
    ''' true. Otherwise they are adjusted by one row: a true Action subtracts that row's amounts and
    ''' a false Action adds them.
    ''' </summary>
    Private Sub grdMainNoAutoSize_RowSelected(sender As Object, e As AccTools.azDataGridViw.AccGridRowSelectedEvent) Handles grdMainNoAutoSize.RowSelected
        If e Is Nothing Then
            lblSelDebitSum.Value = 0
            lblSelCreditSum.Value = 0
            Dim Doc As dsReports2.AccDocsRow
            For Each Doc In dsMain.AccDocs.Select("Selected")
                lblSelDebitSum.Value += Doc.Debit
                lblSelCreditSum.Value += Doc.Credit
            Next
        Else
            Dim Doc As dsReports2.AccDocsRow = e.Row
            If e.Action Then
                lblSelDebitSum.Value -= Doc.Debit
                lblSelCreditSum.Value -= Doc.Credit
            Else
                lblSelDebitSum.Value += Doc.Debit
                lblSelCreditSum.Value += Doc.Credit
            End If
        End If
        ' The navigator's count item shows the number of selected rows, not the total row count.
        BindingNavigatorCountItem.Text = grdMainNoAutoSize.SelectedCount
        ' For example, selected sums of debit 500 and credit 200 give a debit remainder of 300 and
        ' a credit remainder of 0.
        If lblSelDebitSum.Value > lblSelCreditSum.Value Then
            lblSelDebitRem.Value = lblSelDebitSum.Value - lblSelCreditSum.Value
            lblSelCreditRem.Value = 0
        Else
            lblSelDebitRem.Value = 0
            lblSelCreditRem.Value = lblSelCreditSum.Value - lblSelDebitSum.Value
        End If
        ' The selection panel is hidden whenever both selected sums are zero, even if rows with
        ' zero amounts are selected.
        pnlSelectionSum.Visible = (lblSelDebitSum.Value + lblSelCreditSum.Value) <> 0

    End Sub

    ''' <summary>
    ''' When the grid raises the event, the current mouse position is hit-tested. Double-clicks on
    ''' headers, on empty space or on the column bound to "selected" are ignored, so toggling a
    ''' selection does not open the document. Other senders go straight to the show action.
    ''' </summary>
    Private Sub grdMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMainNoAutoSize.DoubleClick
        If sender Is grdMainNoAutoSize Then
            Dim TestInfo As System.Windows.Forms.DataGridView.HitTestInfo
            TestInfo = grdMainNoAutoSize.HitTest(grdMainNoAutoSize.PointToClient(Control.MousePosition).X, grdMainNoAutoSize.PointToClient(Control.MousePosition).Y)
            If TestInfo.Type <> DataGridViewHitTestType.Cell OrElse grdMainNoAutoSize.Columns(TestInfo.ColumnIndex).DataPropertyName.ToLower = "selected" Then Exit Sub
        End If
        btnShowDoc_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Stores the document number and the Excel flag before the base Show. The Load handler, which
    ''' runs on the first show, then sees the document number.
    ''' </summary>
    Public Sub Show(ByVal DocNum As Long, Optional ByVal SaveExcel As Boolean = False)
        _DocNumber = DocNum
        _SaveExcel = SaveExcel
        MyBase.Show()
    End Sub
    Private Sub DocsShow_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        grdMainNoAutoSize.Focus()
    End Sub
    ''' <summary>
    ''' Turns a code into a hyphen-joined form by replacing every Common.CodeSeparator with "-".
    ''' </summary>
    Public Function MakeCodeJoinable(ByVal Code As String) As String
        Return Code.Replace(Common.CodeSeparator, "-")
    End Function
    ''' <summary>
    ''' Overwrites Filter with a WHERE clause body. It always requires a TotalID. Each account
    ''' picker that has a selected row adds an equality test on its ID. The date and number ranges
    ''' are always added.
    ''' </summary>
    Public Sub ComputeFilter(ByRef Filter As String)
        Filter = " not Doc.TotalID is null "
        Filter = " not Doc.TotalID is null "
        If acTotal.SelectedRow IsNot Nothing Then
            Filter &= " AND Doc.TotalID=" & acTotal.SelectedRow.Item("ID")
        End If
        If acControl.SelectedRow IsNot Nothing Then
            Filter &= " AND Doc.ControlID=" & acControl.SelectedRow.Item("ID")
        End If
        If acDetail1.SelectedRow IsNot Nothing Then
            Filter &= " AND Doc.DetailID1=" & acDetail1.SelectedRow.Item("ID")
        End If
        If acDetail2.SelectedRow IsNot Nothing Then
            Filter &= " AND Doc.DetailID2=" & acDetail2.SelectedRow.Item("ID")
        End If
        ' Dates are sent as Gregorian text, and SQL Server style 111 reads them as yyyy/mm/dd.
        ' The upper bound is the start of the next day, so the last day is not cut off at midnight.
        Filter &= " AND DocDate >= Convert(datetime, '" & txtDateFrom.DateValue.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111) AND DocDate < Convert(datetime, '" & txtDateTo.DateValue.GeorgianValue.AddDays(1).ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111)"
        ' Both ends are inclusive. For example, From 5 and To 9 give " AND Number >= 5 AND Number
        ' <=9".
        Filter &= " AND Number >= " & txtDocFrom.Value & " AND Number <=" & txtDocTo.Value
    End Sub

    ''' <summary>
    ''' Skipped in the designer. At run time it fills the range controls from the stored documents,
    ''' formats and colours the grid, and loads data only when a document number was given.
    ''' </summary>
    Private Sub DocsShow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then
            Cursor = Cursors.WaitCursor
            ' The selection-sum panel is placed at a fixed X of 250, and its Y is kept.
            pnlSelectionSum.Location = New Point(250, pnlSelectionSum.Location.Y)
            ' Descriptions wrap onto several lines only when the global multiline setting is on.
            dgcDescription.DefaultCellStyle.WrapMode = IIf(SharedData.AppConfig.Global.UseMultilineDescription, DataGridViewTriState.True, DataGridViewTriState.False)
            Using Doc As New Document
                ' A year of 0 from the first or last stored date falls back to a new PersianDate.
                txtDateFrom.DateValue = New PersianDate(Doc.GetFirstDate)
                If txtDateFrom.DateValue.Year = 0 Then txtDateFrom.DateValue = New PersianDate
                LastDocDate = Doc.GetLastDate
                txtDateTo.DateValue = New PersianDate(LastDocDate)
                If txtDateTo.DateValue.Year = 0 Then txtDateTo.DateValue = New PersianDate
                ' The number range runs from 1 to the last document number and defaults to the
                ' whole range.
                txtDocFrom.Minimum = 1 : txtDocFrom.Maximum = Doc.GetLastNumber : txtDocTo.Minimum = txtDocFrom.Minimum : txtDocTo.Maximum = txtDocFrom.Maximum
                txtDocFrom.Value = txtDocFrom.Minimum : txtDocTo.Value = txtDocFrom.Maximum
            End Using
            ' A positive document number inside that range narrows both ends to that document. A
            ' number above the maximum keeps the full range.
            If _DocNumber > 0 Then
                If _DocNumber <= txtDocFrom.Maximum Then
                    txtDocFrom.Value = _DocNumber : txtDocTo.Value = _DocNumber
                End If
            End If
            Dim FormatType As String = Common.NumberFormat
            dgcDebit.DefaultCellStyle.Format = FormatType : dgcCredit.DefaultCellStyle.Format = FormatType
            dgcRem.DefaultCellStyle.Format = FormatType
            dgcDebit.DefaultCellStyle.NullValue = "--" : dgcCredit.DefaultCellStyle.NullValue = "--" : dgcRem.DefaultCellStyle.NullValue = "--"
            ' The date column binds to the Persian date field or the Gregorian one, according to
            ' the company setting.
            If SharedData.AppConfig.Company.TarikhShamsi Then dgcDocDatePer.DataPropertyName = "DocDatePer" Else dgcDocDatePer.DataPropertyName = "DocDate"
            grdMainNoAutoSize.SuspendLayout()
            pnlUp.BackColor = AccToolsSettings.ReportBackColor : pnlDown.BackColor = AccToolsSettings.ReportBackColor
            Label1.BackColor = AccToolsSettings.ReportBackColor : Label14.BackColor = AccToolsSettings.ReportBackColor : Label15.BackColor = AccToolsSettings.ReportBackColor : Label16.BackColor = AccToolsSettings.ReportBackColor : Label18.BackColor = AccToolsSettings.ReportBackColor : Label2.BackColor = AccToolsSettings.ReportBackColor : Label4.BackColor = AccToolsSettings.ReportBackColor : Label9.BackColor = AccToolsSettings.ReportBackColor
            Label3.BackColor = AccToolsSettings.ReportBackColor : Label7.BackColor = AccToolsSettings.ReportBackColor : Label8.BackColor = AccToolsSettings.ReportBackColor : Label10.BackColor = AccToolsSettings.ReportBackColor : Label11.BackColor = AccToolsSettings.ReportBackColor
            lblCreditRem.BackColor = AccToolsSettings.ReportBackColor : lblCreditSum.BackColor = AccToolsSettings.ReportBackColor : lblDebitRem.BackColor = AccToolsSettings.ReportBackColor : lblDebitSum.BackColor = AccToolsSettings.ReportBackColor
            lblCreditItem.BackColor = AccToolsSettings.ReportBackColor : lblDebitItem.BackColor = AccToolsSettings.ReportBackColor
            Label1.ForeColor = AccToolsSettings.ReportLabel : Label16.ForeColor = AccToolsSettings.ReportLabel : Label18.ForeColor = AccToolsSettings.ReportLabel : Label2.ForeColor = AccToolsSettings.ReportLabel : Label4.ForeColor = AccToolsSettings.ReportLabel : Label9.ForeColor = AccToolsSettings.ReportLabel
            Label3.ForeColor = AccToolsSettings.ReportLabel : Label7.ForeColor = AccToolsSettings.ReportLabel : Label8.ForeColor = AccToolsSettings.ReportLabel : Label10.ForeColor = AccToolsSettings.ReportLabel : Label11.ForeColor = AccToolsSettings.ReportLabel
            Label1.ForeColor = AccToolsSettings.ReportLabel : Label14.ForeColor = AccToolsSettings.ReportLabel : Label15.ForeColor = AccToolsSettings.ReportLabel
            lblCreditSum.ForeColor = AccToolsSettings.ReportValue : lblDebitRem.ForeColor = AccToolsSettings.ReportValue
            lblDebitSum.ForeColor = AccToolsSettings.ReportValue : lblDebitItem.ForeColor = AccToolsSettings.ReportValue : lblCreditItem.ForeColor = AccToolsSettings.ReportValue : lblTotalItem.ForeColor = AccToolsSettings.ReportValue
            ' These widths raise ColumnWidthChanged, which keeps the three amount columns equal.
            dgcCredit.Width = My.Settings.NumberColumnWidth : dgcDebit.Width = My.Settings.NumberColumnWidth : dgcRem.Width = My.Settings.NumberColumnWidth
            dgcDocDatePer.Width = My.Settings.DateColumnWidth : dgcNumber.Width = My.Settings.DocNoColumnWidth
            grdMainNoAutoSize.ResumeLayout()
            ' Any nonzero document number triggers a load. A negative one loads with the full
            ' number range. With 0, no data is fetched here.
            If _DocNumber <> 0 Then LoadReport()
            If AccToolsSettings.AutoResizeLists Then
            End If
            Cursor = Cursors.Default
            Me.WindowState = FormWindowState.Maximized
        End If
    End Sub

    ''' <summary>
    ''' Refills the grid from the database using the current filter controls. The grid is unbound
    ''' during the fill and bound again to the sorted view at the end.
    ''' </summary>
    Private Sub LoadReport()
        LastRowIndex = 0
        Dim Filter As String = ""
        Cursor = Cursors.WaitCursor
        Me.grdMainNoAutoSize.DataSource = Nothing
        ComputeFilter(Filter)
        daDocumentGoods.SelectCommand.Connection = SharedData.MainConnection
        Dim SQL As String = daDocumentGoods.SelectCommand.CommandText
        Dim dt As New DataTable
        Try
            ' Clearing first stops rows from earlier loads from piling up.
            dsMain.AccDocs.Clear()
            btnShowDoc.Enabled = True
            ' The WHERE clause is appended to the adapter's stored command text. The Finally block
            ' restores that text, so the next call starts clean even if Fill throws.
            daDocumentGoods.SelectCommand.CommandText &= " Where " & Filter
            daDocumentGoods.Fill(dsMain.AccDocs)
        Finally
            daDocumentGoods.SelectCommand.CommandText = SQL
        End Try
        Label3.Visible = True : Label7.Visible = True
        Dim Doc As New Document
        ' When the view already has this sort, grdMain_Sorted is called directly to recompute
        ' totals and highlights. Otherwise only the sort string is assigned here.
        If dsMain.AccDocs.DefaultView.Sort = "[Number], [ShowOrder], [ItemID]" Then
            grdMain_Sorted(Nothing, Nothing)
        Else
            dsMain.AccDocs.DefaultView.Sort = "[Number], [ShowOrder], [ItemID]"
        End If
        ' Accepting changes makes the freshly loaded rows unchanged, so the ForeColor edits made
        ' while sorting are not pending changes.
        dsMain.AccDocs.AcceptChanges()
        If lblDebitSum.Value > lblCreditSum.Value Then
            lblDebitRem.Value = lblDebitSum.Value - lblCreditSum.Value
            lblCreditRem.Value = 0
        Else
            lblDebitRem.Value = 0
            lblCreditRem.Value = lblCreditSum.Value - lblDebitSum.Value
        End If
        ' Shows position 1 out of the view's row count.
        lblTotalItem.Text = "1" & " از " & dsMain.AccDocs.DefaultView.Count
        ' Truncate drops the fraction, for example 1234.6 becomes 1234. Any other setting except
        ' NoChange rounds to whole numbers with Math.Round's default round-half-to-even, so 1234.5
        ' becomes 1234 and 1235.5 becomes 1236. This runs after the total labels were set above,
        ' so those labels come from the amounts before rounding.
        If SharedData.AppConfig.Company.RialDecimalLedger <> AccConfigurationValues.CompanyInfo.DecimalCutType.NoChange Then
            For Each Doc3 As dsReports2.AccDocsRow In dsMain.AccDocs
                Select Case SharedData.AppConfig.Company.RialDecimalLedger
                    Case AccConfigurationValues.CompanyInfo.DecimalCutType.Truncate
                        Doc3.Debit = Math.Truncate(Doc3.Debit) : Doc3.Credit = Math.Truncate(Doc3.Credit)
                    Case Else
                        Doc3.Debit = Math.Round(Doc3.Debit, 0) : Doc3.Credit = Math.Round(Doc3.Credit, 0)
                End Select
            Next
        End If
        grdMainNoAutoSize.DataSource = dsMain.AccDocs.DefaultView
        txtSearch.Tag = grdMainNoAutoSize
        ' Accepts the rounding edits so they are not pending changes either.
        dsMain.AccDocs.AcceptChanges()
        ' The grid opens positioned on its last row.
        grdMainNoAutoSize.MoveLast()
        Doc.Dispose()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Swallows, once, the KeyPress that follows a KeyDown already handled in me_KeyDown, then
    ''' clears the flag.
    ''' </summary>
    Private Sub me_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If BypassKey Then
            e.Handled = True : BypassKey = False
        End If
    End Sub
    ''' <summary>
    ''' Opens the item dialog for the current row's ItemID. The dialog is 30 pixels narrower than
    ''' the form, and its top is lined up on screen with the current row's top edge.
    ''' </summary>
    Private Sub ShowItem()
        If dsMain.AccDocs.DefaultView.Count > 0 Then
            If grdMainNoAutoSize.CurrentRow IsNot Nothing AndAlso grdMainNoAutoSize.CurrentRowIndex >= 0 Then
                Dim Doc As dsReports2.AccDocsRow = dsMain.AccDocs.DefaultView(grdMainNoAutoSize.CurrentRowIndex).Row
                Dim dlg As New ShowDocItem
                If ParentForm IsNot Nothing Then dlg.Left = Left + ParentForm.DesktopLocation.X
                dlg.Left = Left + 30 : dlg.Width = Width - 30
                dlg.Top = PointToScreen(New Point(1, grdMainNoAutoSize.GetCellDisplayRectangle(0, grdMainNoAutoSize.CurrentRowIndex, True).Top)).Y
                dlg.ShowDialog(Doc.ItemID)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter in the grid does the same as the show-document button.
    ''' </summary>
    Private Sub grdMainNoAutoSize_EnterPressed(sender As Object, e As KeyEventArgs) Handles grdMainNoAutoSize.EnterPressed
        btnShowDoc_Click(sender, e)
    End Sub
    ''' <summary>
    ''' The grid handles the key first. If it leaves the key unhandled, Left or Right opens the item
    ''' dialog and Escape closes the form. BypassKey records the outcome, so me_KeyPress can drop
    ''' the matching character.
    ''' </summary>
    Private Sub me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.Handled = False Then
            grdMainNoAutoSize.azDataGridViw_KeyDown(sender, e)
            If e.Handled = False Then
                Select Case e.KeyCode
                    Case Keys.Left
                        ShowItem()
                    Case Keys.Right
                        ShowItem()
                    Case Keys.Escape
                        Close()
                        e.Handled = True
                    Case Else

                End Select
            End If
        End If
        BypassKey = e.Handled
    End Sub

    ''' <summary>
    ''' Raises ShowDocument with the current row's document ID and item ID, but only for IDs greater
    ''' than 0.
    ''' </summary>
    Private Sub btnShowDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowDoc.Click
        If dsMain.AccDocs.DefaultView.Count > 0 Then
            If grdMainNoAutoSize.CurrentRow IsNot Nothing AndAlso grdMainNoAutoSize.CurrentRowIndex >= 0 Then
                Dim Doc As dsReports2.AccDocsRow = dsMain.AccDocs.DefaultView(grdMainNoAutoSize.CurrentRowIndex).Row
                If Doc.ID > 0 Then
                    RaiseEvent ShowDocument(Me, New ShowDocEvent(Doc.ID, Doc.ItemID, ShowDocEvent.FormType.Documnet))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selecting is done by sending an Insert key to the grid, whose own key handling toggles the
    ''' selection.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        grdMainNoAutoSize.ProcessKeyDown(sender, New KeyEventArgs(Keys.Insert), True)
    End Sub

    ''' <summary>
    ''' The export title is built from the company system name, the active year and the document
    ''' number range.
    ''' </summary>
    Private Sub btnExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        grdMainNoAutoSize.Export("اسناد " & SharedData.AppConfig.Company.SysName & " " & PublicValues.ActiveYear & " از " & txtDocFrom.Value & " تا " & txtDocTo.Value, True, True)
    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Switches the view between all rows and rows whose Selected column is true. The button
    ''' caption then names the other choice. The Paint handler pulls the current row back into the
    ''' shorter view.
    ''' </summary>
    Private Sub btnShowSelected_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowSelected.Click
        If dsMain.AccDocs.DefaultView.RowFilter = "" Then
            dsMain.AccDocs.DefaultView.RowFilter = "Selected"
            btnShowSelected.Text = "همه"
        Else
            dsMain.AccDocs.DefaultView.RowFilter = ""
            btnShowSelected.Text = "انتخاب شده‌ها"
        End If
    End Sub

    ''' <summary>
    ''' After the navigator refreshes its items, the move buttons and the count are turned back on,
    ''' so the navigator's own position state never leaves them disabled.
    ''' </summary>
    Private Sub BindingNavigator1_RefreshItems(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigator1.RefreshItems
        Me.BindingNavigatorMoveFirstItem.Enabled = True
        Me.BindingNavigatorMovePreviousItem.Enabled = True
        Me.BindingNavigatorMoveNextItem.Enabled = True
        Me.BindingNavigatorMoveLastItem.Enabled = True
        Me.BindingNavigatorCountItem.Enabled = True
    End Sub

    ''' <summary>
    ''' The first and last navigator buttons jump to selected rows through the grid, not to the ends
    ''' of the whole list.
    ''' </summary>
    Private Sub BindingNavigatorMoveFirstItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorMoveFirstItem.Click
        grdMainNoAutoSize.MoveFirstSelected()
    End Sub
    Private Sub BindingNavigatorMoveLastItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorMoveLastItem.Click
        grdMainNoAutoSize.MoveLastSelected()
    End Sub
End Class
