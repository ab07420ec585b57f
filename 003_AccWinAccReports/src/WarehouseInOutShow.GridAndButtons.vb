' A Windows Forms report window that lists warehouse in/out rows held in dsMain.ViwAccWarehouse,
' shows their totals, and lets the user filter, select, print and open the documents behind them.
' It depends on the WarehouseInOutPanel stored in _WarehouseForm: that panel fills the dataset
' through PrepareData and supplies the report's title, date or document range, and column choices.
' Show or ShowDialog must store the panel before Load runs. RefreshList rebuilds the data and
' totals on load and on each timer tick. Grid events keep the running totals, the selection totals
' and the enabled state of the buttons in step with the rows of DefaultView, which both the search
' box and the show-selected toggle filter.
Imports AccWin.AccTools
Imports AccWinData
Imports FenletorLib

Partial Public Class WarehouseInOutShow
    Inherits AccWin.AccTools.BaseFormKryp

    ''' <summary>
    ''' Runs on every repaint, so it follows any change in the number of visible rows, such as a new
    ''' RowFilter. If the current row index points past the end of a shrunken view, it is pulled
    ''' back to the last row. The buttons that act on a current row are enabled only while the view
    ''' has a row.
    ''' </summary>
    Private Sub grdMain_Paint(sender As Object, e As PaintEventArgs) Handles grdMain.Paint
        If dsMain.ViwAccWarehouse.DefaultView.Count > 0 AndAlso _
        grdMain.CurrentRowIndex >= 0 Then
            If grdMain.CurrentRowIndex >= dsMain.ViwAccWarehouse.DefaultView.Count Then grdMain.CurrentRowIndex = dsMain.ViwAccWarehouse.DefaultView.Count - 1

            btnPrint.Enabled = True
            btnSelect.Enabled = True
            btnShowDoc.Enabled = True
        Else
            btnPrint.Enabled = False
            btnSelect.Enabled = False
            btnShowDoc.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Shows the current row's error text, if it has any, and computes running totals from the top
    ''' of the filtered view down to and including the current row.
    ''' </summary>
    Private Sub grdMain_CurrentCellChanged(sender As Object, e As EventArgs) Handles grdMain.CurrentCellChanged
        If dsMain.ViwAccWarehouse.DefaultView.Count > 0 AndAlso _
            grdMain.CurrentRowIndex >= 0 Then
            Dim rowView As DataRowView = dsMain.ViwAccWarehouse.DefaultView(grdMain.CurrentRowIndex)
            Dim row As dsReports2.ViwAccWarehouseRow = rowView.Row
            If row IsNot Nothing AndAlso Not row.IsErrorTextNull Then
                pnlMsg.Visible = True
                lblMsg.Text = row.ErrorText
            Else
                pnlMsg.Visible = False
            End If
            Dim SumOfRequest As Decimal = 0, SumOfSection As Long = 0, SumOfRial As Decimal = 0
            Dim SumOfVRequest As Decimal = 0

            ' The loop walks the view in display order and stops after adding the current row. For
            ' example, with the cursor on view index 2, rows 0, 1 and 2 are summed and
            ' SumOfSection ends at 3.
            For Each drv As DataRowView In dsMain.ViwAccWarehouse.DefaultView
                SumOfSection += 1
                Dim ViwRow As dsReports2.ViwAccWarehouseRow = drv.Row
                SumOfRequest += ViwRow.Request
                SumOfRial += ViwRow.TotalPrice
                SumOfVRequest += ViwRow.VRequest
                If ViwRow Is row Then Exit For
            Next
            ' LastNumber only grows here; it keeps the largest row count reached.
            If SumOfSection > LastNumber Then LastNumber = SumOfSection
            lblSum.Value = SumOfRequest
            lblRialSum.Value = SumOfRial
            lblVerify.Value = SumOfVRequest
            lblVRem.Value = SumOfRequest - SumOfVRequest
        End If
    End Sub
    ''' <summary>
    ''' Keeps the selection totals up to date. A Nothing argument triggers a full recount, and
    ''' otherwise the single row in the event is added or removed.
    ''' </summary>
    Private Sub grdMain_RowSelected(sender As Object, e As AccTools.azDataGridViw.AccGridRowSelectedEvent) Handles grdMain.RowSelected
        If e Is Nothing Then
            lblSelSum.Value = 0
            lblSelRialSum.Value = 0
            lblSelVerify.Value = 0
            ' The Select("Selected") filter expression matches the rows whose Boolean Selected
            ' column is True, whatever RowFilter the grid is currently using.
            For Each row As AccWinData.dsReports2.ViwAccWarehouseRow In dsMain.ViwAccWarehouse.Select("Selected")
                lblSelSum.Value += row.Request
                lblSelRialSum.Value += row.TotalPrice
                lblSelVerify.Value += row.VRequest
            Next
        Else
            Dim ViwRow As AccWinData.dsReports2.ViwAccWarehouseRow = e.Row
            ' A True Action subtracts the row from the totals, and a False Action adds it.
            If e.Action Then
                lblSelSum.Value -= ViwRow.Request
                lblSelRialSum.Value -= ViwRow.TotalPrice
                lblSelVerify.Value -= ViwRow.VRequest
            Else
                lblSelSum.Value += ViwRow.Request
                lblSelRialSum.Value += ViwRow.TotalPrice
                lblSelVerify.Value += ViwRow.VRequest
            End If
        End If
        lblSelCount.Value = grdMain.SelectedCount
        lblSelVRem.Value = lblSelSum.Value - lblSelVerify.Value
        ' The panel depends on the summed Request, not on the count. If the selected rows' Request
        ' values add up to zero, the panel stays hidden even though rows are selected. Hiding it
        ' also clears any RowFilter, through pnlSelectionSum_VisibleChanged.
        pnlSelectionSum.Visible = lblSelSum.Value <> 0
    End Sub
    ''' <summary>
    ''' A double-click opens the current row's document, except when it lands outside a cell or on
    ''' the Selected column, where the double-click is ignored. If sender is not grdMain, the hit
    ''' test is skipped and the document is opened.
    ''' </summary>
    Private Sub grdMain_DoubleClick(sender As Object, e As System.EventArgs) Handles grdMain.DoubleClick
        If sender Is grdMain Then
            Dim hti As DataGridView.HitTestInfo = grdMain.HitTest(grdMain.PointToClient(Control.MousePosition).X, grdMain.PointToClient(Control.MousePosition).Y)
            If hti.Type <> DataGridViewHitTestType.Cell OrElse _
                grdMain.Columns(hti.ColumnIndex).DataPropertyName.ToLower = "selected" Then
                Exit Sub
            End If
        End If
        btnShowDoc_Click(sender, e)
    End Sub
    ''' <summary>
    ''' _WarehouseForm must be set before the base Show, because Warehouse_Load dereferences it. The
    ''' plain inherited Show would leave it unset.
    ''' </summary>
    Public Shadows Sub Show(ByVal ParentForm As WarehouseInOutPanel)
        _WarehouseForm = ParentForm
        MyBase.Show()
    End Sub
    Public Shadows Function ShowDialog(ByVal ParentForm As WarehouseInOutPanel) As DialogResult
        _WarehouseForm = ParentForm
        Return MyBase.ShowDialog
    End Function
    Private Sub WarehouseInOutShow_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        grdMain.Focus()
    End Sub

    ''' <summary>
    ''' The design-mode guard keeps data loading and access to the parent panel out of the designer.
    ''' Formats come first, then column visibility and header text, then the data is loaded through
    ''' RefreshList.
    ''' </summary>
    Private Sub Warehouse_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then
            Cursor = Cursors.WaitCursor
            Dim numFormat As String = Common.NumberFormat(SharedData.AppConfig.Warehouse.Decimals)
            dgcPrice.DefaultCellStyle.Format = numFormat
            dgcTotalPrice.DefaultCellStyle.Format = numFormat
            dgcVRequest.DefaultCellStyle.Format = numFormat

            ' The verification columns appear only when the parent panel's cbOutput box is
            ' checked.
            If Not _WarehouseForm.cbOutput.Checked Then
                dgcVRequest.Visible = False
                dgcVDatePer.Visible = False
                dgcVUpdaterName.Visible = False
            End If

            pnlUp.BackColor = AccToolsSettings.ReportBackColor
            pnlDown.BackColor = AccToolsSettings.ReportBackColor

            Me.Label1.BackColor = AccToolsSettings.ReportBackColor
            Me.Label8.BackColor = AccToolsSettings.ReportBackColor
            Me.Label15.BackColor = AccToolsSettings.ReportBackColor
            Me.Label10.BackColor = AccToolsSettings.ReportBackColor
            Me.lblCoName.BackColor = AccToolsSettings.ReportBackColor
            Me.lblFrom.BackColor = AccToolsSettings.ReportBackColor
            Me.lblFromValue.BackColor = AccToolsSettings.ReportBackColor
            Me.lblTitle.BackColor = AccToolsSettings.ReportBackColor
            Me.lblTo.BackColor = AccToolsSettings.ReportBackColor
            Me.lblToValue.BackColor = AccToolsSettings.ReportBackColor
            Me.lblRialSum.BackColor = AccToolsSettings.ReportBackColor
            Me.lblSum.BackColor = AccToolsSettings.ReportBackColor
            Me.lblTotalItem.BackColor = AccToolsSettings.ReportBackColor

            Me.Label1.ForeColor = AccToolsSettings.ReportLabel
            Me.Label8.ForeColor = AccToolsSettings.ReportLabel
            Me.Label15.ForeColor = AccToolsSettings.ReportLabel
            Me.Label10.ForeColor = AccToolsSettings.ReportLabel
            Me.lblCoName.ForeColor = AccToolsSettings.ReportValue
            Me.lblFrom.ForeColor = AccToolsSettings.ReportLabel
            Me.lblFromValue.ForeColor = AccToolsSettings.ReportValue
            Me.lblTitle.ForeColor = AccToolsSettings.ReportValue
            Me.lblTo.ForeColor = AccToolsSettings.ReportLabel
            Me.lblToValue.ForeColor = AccToolsSettings.ReportValue
            Me.lblRialSum.ForeColor = AccToolsSettings.ReportValue
            Me.lblSum.ForeColor = AccToolsSettings.ReportValue
            Me.lblTotalItem.ForeColor = AccToolsSettings.ReportValue

            ' FinancialAccess.Price is tested as a bit flag on the user's warehouse access. If
            ' that bit is clear, both price columns are hidden.
            Dim HasDollar As Boolean = (PublicValues.CurUser.Access.Warehouse And FinancialAccess.Price) > 0
            dgcPrice.Visible = HasDollar
            dgcTotalPrice.Visible = HasDollar

            With _WarehouseForm
                Me.lblCoName.Text = SharedData.AppConfig.Company.Title
                If .cbUseUnit2.Checked Then
                    dgcRequest2.Visible = True
                Else
                    dgcRequest2.Visible = False
                End If

                Me.lblTitle.Text = .Text
                ' The header shows the same range the parent panel used: dates, formatted with the
                ' company's calendar and century settings, or document numbers.
                If .rbByDate.Checked Then
                    Me.lblFrom.Text = "از تاریخ: "
                    Me.lblTo.Text = "تا تاریخ: "
                    Me.lblFromValue.Text = .txtDateFrom.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, , Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
                    Me.lblToValue.Text = .txtDateTo.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, , Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
                Else
                    Me.lblFrom.Text = "از سند:"
                    Me.lblTo.Text = "تا سند:"
                    Me.lblFromValue.Text = .txtDocFrom.Value
                    Me.lblToValue.Text = .txtDocTo.Value
                End If
            End With
            RefreshList()
            grdMain.Focus()
            Cursor = Cursors.Default
            Me.WindowState = FormWindowState.Maximized
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the whole list: it clears the dataset, refills it through the panel's PrepareData,
    ''' recomputes the totals and fills the display-only columns. The grid is unbound while this
    ''' happens and rebound at the end. The function always returns True.
    ''' </summary>
    Private Function RefreshList() As Boolean
        ' Detaching the grid first stops it from reacting to each row as the table is cleared and
        ' refilled.
        grdMain.DataSource = Nothing
        dsMain.Clear()
        ' Hiding the selection panel here also clears any active RowFilter through its
        ' VisibleChanged handler, but only when the panel was visible before.
        pnlSelectionSum.Visible = False
        _WarehouseForm.PrepareData(dsMain, False)
        With _WarehouseForm
            lblTotalItem.Value = dsMain.ViwAccWarehouse.Count
            lblSum.Value = 0
            lblRialSum.Value = 0
            lblVerify.Value = 0
            ' The overall totals cover every row in the table, whatever filter is on the view.
            ' lblSum adds RequestIn here, while the running totals in grdMain_CurrentCellChanged
            ' add Request.
            For Each row As AccWinData.dsReports2.ViwAccWarehouseRow In dsMain.ViwAccWarehouse
                lblRialSum.Value += row.TotalPrice
                lblSum.Value += row.RequestIn
                lblVerify.Value += row.VRequest
                ' Rows with no verifying user, or a user ID of zero or less, get empty
                ' verification date and name text instead of a formatted date or a looked-up name.
                If row.IsVUpdaterNull OrElse row.VUpdater <= 0 Then
                    row.VDatePer = ""
                Else
                    row.VDatePer = New PersianDate(row.VDate).Value(SharedData.AppConfig.Company.TarikhShamsi, , Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
                End If
                If row.IsVUpdaterNull OrElse row.VUpdater <= 0 Then
                    row.VUpdatername = ""
                Else
                    row.VUpdatername = Security.GetUserName(row.VUpdater)
                End If
                row.WarehouseName = Warehouse.WareNames(row.WarehouseNo)
            Next
            lblVRem.Value = lblSum.Value - lblVerify.Value
            ' The grid is bound to DefaultView, so the RowFilter and Sort values set elsewhere in
            ' this class decide what the grid shows.
            grdMain.DataSource = dsMain.ViwAccWarehouse.DefaultView
        End With
        Return True
    End Function
    Private Sub grdMainNoAutoSize_EnterPressed(sender As Object, e As KeyEventArgs) Handles grdMain.EnterPressed
        btnShowDoc_Click(sender, e)
    End Sub
    ''' <summary>
    ''' A row that has a DocItemID above zero opens as a warehouse document. Any other row opens as
    ''' a ledger document, using its own ID. The later Refresh only repaints the form and does not
    ''' reload the data.
    ''' </summary>
    Private Sub btnShowDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowDoc.Click
        If dsMain.ViwAccWarehouse.DefaultView.Count > 0 AndAlso _
        grdMain.CurrentRowIndex >= 0 Then
            Dim rowView As DataRowView = dsMain.ViwAccWarehouse.DefaultView(grdMain.CurrentRowIndex)
            Dim row As dsReports2.ViwAccWarehouseRow = rowView.Row
            If row.DocItemID > 0 Then
                RaiseEvent ShowDocument(sender, New LedgerShow.ShowDocEvent(DocEventType.Warehouse, row.DocItemID))
            Else
                RaiseEvent ShowDocument(sender, New LedgerShow.ShowDocEvent(DocEventType.Ledger, row.ID))
            End If
            Refresh()
        End If
    End Sub
    ''' <summary>
    ''' The Insert key is sent through the grid's own key handling, so a button or menu selection
    ''' follows the same path as the keyboard.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        grdMain.ProcessKeyDown(sender, New KeyEventArgs(Keys.Insert), True)
    End Sub
    ''' <summary>
    ''' Builds a DataTable filter from the search dialog and marks every matching row as Selected.
    ''' Rows that were selected earlier stay selected, so repeated searches add to the selection.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        With frmSearch
            If .ShowDialog() = DialogResult.OK Then
                ' The " 0=0 " seed is always true, so each condition can be added with " AND "
                ' without a special case for the first one.
                Dim SearchCriteria As String = " 0=0 "

                .txtDescription.Text = Language.StandardText(.txtDescription.Text.Trim, True, SharedData.AppConfig.Global.ChangeDigitShapes)
                If .txtDescription.Text.Trim <> "" Then
                    If .cbSearchFromStart.Checked Then
                        ' Single quotes are doubled so the typed text stays inside the
                        ' filter's string literal, and like wildcards and brackets are bracketed.
                        SearchCriteria = SearchCriteria & " AND Description like '" & EscapeLike(.txtDescription.Text) & "%'"
                    Else
                        SearchCriteria = SearchCriteria & " AND Description like '%" & EscapeLike(.txtDescription.Text) & "%'"
                    End If
                End If

                If .cbByNumber.Checked Then
                    SearchCriteria = SearchCriteria & " AND Number >= " & .txtNumFrom.Value & " AND Number <= " & .txtNumTo.Value
                End If

                If .cbByDate.Checked Then
                    ' DataColumn expressions read dates between # signs in invariant
                    ' month/day/year form. The upper bound uses 23:59:59 so rows from anywhere in
                    ' the last day match.
                    SearchCriteria = SearchCriteria & " AND Date >=  #" & .txtDateFrom.DateValue.GeorgianValue.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "# AND Date <=  #" & .txtDateTo.DateValue.GeorgianValue.ToString("MM/dd/yyyy 23:59:59", Globalization.CultureInfo.InvariantCulture) & "#"
                End If

                If .cbByRequest.Checked Then
                    ' The quantity range matches a row if either its incoming or its outgoing
                    ' quantity falls inside the range.
                    SearchCriteria = SearchCriteria & " AND ((RequestIn >= " & .txtRequestFrom.Value & " AND RequestIn <= " & .txtRequestTo.Value
                    SearchCriteria = SearchCriteria & ") OR (RequestOut >= " & .txtRequestFrom.Value & " AND RequestOut <= " & .txtRequestTo.Value & "))"
                End If

                ' The seed " 0=0 " is exactly 5 characters long, so length 5 means no condition
                ' was added. The empty criteria string then makes Select return all rows, and
                ' every row gets selected.
                If SearchCriteria.Length <= 5 Then
                    SearchCriteria = String.Empty
                End If

                Dim RowList() As DataRow = dsMain.ViwAccWarehouse.Select(SearchCriteria)
                For Each r As AccWinData.dsReports2.ViwAccWarehouseRow In RowList
                    r.Selected = True
                Next
            End If
        End With
    End Sub
    ''' <summary>
    ''' Opens the print options with A4 portrait preselected and two other paper types disabled.
    ''' "Print selected" is preselected while the selection panel is visible, and "print all"
    ''' otherwise.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim PrintOption As New PrinterOptions
        With PrintOption
            .rbA4Portrait.IsChecked = True
            .gbPrintRegion.Enabled = True
            .SetEnablePaper(PrinterOptions.PaperType.A4Landscape, False)
            .SetEnablePaper(PrinterOptions.PaperType.A5Portrait, False)
            .cbUseAlternate.Enabled = True
            .cbMultiLine.Enabled = True
            .gbSortOn.Enabled = True
            If pnlSelectionSum.Visible Then
                .rbPrintSelected.IsChecked = True
            Else
                .rbPrintAll.IsChecked = True
            End If
            If .ShowDialog = DialogResult.OK Then
                Dim PrintObject As New WarehouseInOutPrint
                With _WarehouseForm
                    Dim Title As String = Me.lblTitle.Text
                    Dim FromValue As String
                    Dim ToValue As String
                    If .rbByDate.Checked Then
                        FromValue = "از تاریخ: " & .txtDateFrom.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, , Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
                        ToValue = "تا تاریخ: " & .txtDateTo.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, , Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
                    Else
                        FromValue = "از سند:" & .txtDocFrom.Value
                        ToValue = "تا سند:" & .txtDocTo.Value
                    End If

                    ' The default sort is set on the same DefaultView the grid is bound to. It
                    ' stays in place after printing, so the grid's order changes too.
                    If PrintOption.rbSortAsDefault.IsChecked Then
                        dsMain.ViwAccWarehouse.DefaultView.Sort = "Date, Number, InOrOut"
                    End If
                    PrintObject.ShowReport(Title, dsMain.ViwAccWarehouse, FromValue, ToValue, PrintOption, MdiParent)
                End With
            End If
        End With
    End Sub
    Private Sub miShowDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miShowDoc.Click
        btnShowDoc_Click(sender, e)
    End Sub
    Private Sub miSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miSelect.Click
        btnSelect_Click(sender, e)
    End Sub
    Private Sub miSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miSearch.Click
        btnSearch_Click(sender, e)
    End Sub
    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        Close()
    End Sub
    ''' <summary>
    ''' Switches between showing only the Selected rows and showing all rows. When a search filter
    ''' is active, RowFilter is not empty, so the first click clears that filter instead of
    ''' switching to the selected rows. The new button text uses ChrW(&amp;H200C), a zero-width
    ''' non-joiner, between the two parts of the word.
    ''' </summary>
    Private Sub btnShowSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowSelected.Click
        If dsMain.ViwAccWarehouse.DefaultView.RowFilter = "" Then
            dsMain.ViwAccWarehouse.DefaultView.RowFilter = "Selected"
            btnShowSelected.Text = "همه"
        Else
            dsMain.ViwAccWarehouse.DefaultView.RowFilter = ""
            btnShowSelected.Text = "انتخاب شده" & ChrW(&H200C) & "ها"
        End If
    End Sub
    Private Sub btnSaveList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveList.Click
        grdMain.Export(Text, True, True)
    End Sub
    Private Sub btnCloseSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseSum.Click
        Me.pnlSelectionSum.Visible = False
    End Sub
    ''' <summary>
    ''' Whenever the selection panel is hidden, whether by its close button or by RefreshList, any
    ''' RowFilter is removed and the toggle button's text is reset.
    ''' </summary>
    Private Sub pnlSelectionSum_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlSelectionSum.VisibleChanged
        If Not pnlSelectionSum.Visible AndAlso dsMain.ViwAccWarehouse.DefaultView.RowFilter <> "" Then
            dsMain.ViwAccWarehouse.DefaultView.RowFilter = ""
            btnShowSelected.Text = "انتخاب شده" & ChrW(&H200C) & "ها"
        End If
    End Sub
    ''' <summary>
    ''' Each keystroke replaces the view's RowFilter. This also drops a "Selected" filter without
    ''' changing the toggle button's text.
    ''' </summary>
    Private Sub txtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        If txtSearch.Text.Trim <> "" Then
            ' The text is normalized in two ways, with the last StandardText argument False and
            ' then True. Text columns match if they contain either form. The raw trimmed text is
            ' used for the numeric, Code and DatePer columns.
            Dim KsearchVal As String = EscapeLike(Language.StandardText(txtSearch.Text.Trim, True, False))
            Dim YsearchVal As String = EscapeLike(Language.StandardText(txtSearch.Text.Trim, True, True))
            Dim SearchText As String = EscapeLike(txtSearch.Text.Trim)
            ' Numeric columns are converted to strings and matched as prefixes. Code and DatePer
            ' match anywhere in the value. DatePer is also matched against the search text after
            ' Common.StrRevBySeparator has processed it using "/".
            Dim sort As String = _
                "Description like '%" & YsearchVal & "%' OR " & _
                "Description like '%" & KsearchVal & "%' OR " & _
                "DetailDescription like '%" & YsearchVal & "%' OR " & _
                "DetailDescription like '%" & KsearchVal & "%' OR " & _
                "OrderTitle like '%" & YsearchVal & "%' OR " & _
                "OrderTitle like '%" & KsearchVal & "%' OR " & _
                "OtherTitle like '%" & YsearchVal & "%' OR " & _
                "OtherTitle like '%" & KsearchVal & "%' OR " & _
                "PersonTitle like '%" & YsearchVal & "%' OR " & _
                "PersonTitle like '%" & KsearchVal & "%' OR " & _
                "Convert(NetPrice, 'System.String') like '" & SearchText & "%' " & _
                " OR Convert(Request, 'System.String') like '" & SearchText & "%' " & _
                " OR Convert(Value2, 'System.String') like '" & SearchText & "%' " & _
                " OR Convert(RequestIn, 'System.String') like '" & SearchText & "%' " & _
                " OR Convert(RequestIn2, 'System.String') like '" & SearchText & "%' " & _
                " OR Convert(RequestOut, 'System.String') like '" & SearchText & "%' " & _
                " OR Convert(RequestOut2, 'System.String') like '" & SearchText & "%' " & _
                " OR Convert(RequestPayeh, 'System.String') like '" & SearchText & "%' " & _
                " OR Convert(RequestRem, 'System.String') like '" & SearchText & "%' " & _
                " OR Convert(RequestRem2, 'System.String') like '" & SearchText & "%' " & _
                " OR Convert(TotalPrice, 'System.String') like '" & SearchText & "%' " & _
                " OR Code like '%" & SearchText & "%' " & _
                " OR DatePer like '%" & SearchText & "%'" & _
                " OR DatePer like '%" & Common.StrRevBySeparator(SearchText, "/") & "%'"
            dsMain.ViwAccWarehouse.DefaultView.RowFilter = sort
        Else
            dsMain.ViwAccWarehouse.DefaultView.RowFilter = ""
        End If
    End Sub

    ''' <summary>
    ''' Each tick reloads the whole list through RefreshList, which resets the totals and hides the
    ''' selection panel.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        RefreshList()
    End Sub

    ''' <summary>
    ''' A three-state cycle. Checked reloads every 300000 ms (5 × 60 × 1000, five minutes),
    ''' Indeterminate every 60000 ms, and Unchecked stops the timer.
    ''' </summary>
    Private Sub cbRefresh_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbRefresh.CheckStateChanged
        If cbRefresh.CheckState = Windows.Forms.CheckState.Checked Then
            Timer1.Enabled = True
            Timer1.Interval = 5 * 60 * 1000
            cbRefresh.Text = "بازسازی هر 5 دقیقه"
        ElseIf cbRefresh.CheckState = Windows.Forms.CheckState.Indeterminate Then
            Timer1.Enabled = True
            Timer1.Interval = 60 * 1000
            cbRefresh.Text = "بازسازی هر 1 دقیقه"
        Else
            Timer1.Enabled = False
            cbRefresh.Text = "بازسازی خودکار"
        End If
    End Sub
End Class
