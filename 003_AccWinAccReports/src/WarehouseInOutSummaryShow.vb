' Shows the warehouse in/out rows that a WarehouseInOutPanel loads into dsMain in a maximized
' grid, with header labels for the date or document range and totals of quantity and price. The
' panel is passed in through the Show or ShowDialog overloads and must be set before Load runs,
' because Load asks it to fill the dataset and reads its criteria. As the current cell moves, a
' running total from the top of the view down to the current row is shown. Ticking rows keeps
' separate sums in a selection panel, and hiding that panel also drops the "Selected" row filter.
' Search ticks rows matched by a DataTable filter expression, and Print passes the table and the
' panel's range to a print report.
Imports FenletorLib
Imports AccWin.AccTools
Imports AccWin.AccTools.Common
Imports AccWinData

Public Class WarehouseInOutSummaryShow
    ''' <summary>
    ''' Highest number of rows the running-total loop has counted up to the current row during this
    ''' form's life.
    ''' </summary>
    Private LastNumber As Long = 0
    ''' <summary>
    ''' Source panel set by Show or ShowDialog; Load, Print and the header labels read their
    ''' criteria and data from it.
    ''' </summary>
    Private _WarehouseForm As WarehouseInOutPanel
    ''' <summary>
    ''' Keeps the buttons in step with the view on every repaint, because filtering can empty the
    ''' view or leave the current row past its end.
    ''' </summary>
    Private Sub grdMain_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles grdMain.Paint
        If dsMain.ViwAccWarehouse.DefaultView.Count > 0 AndAlso grdMain.CurrentRowIndex >= 0 Then
            ' Clamps the current row when the view has shrunk, e.g. 10 rows filtered down to 4
            ' with row 7 current moves it to index 3.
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

    Private Sub grdMain_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMain.CurrentCellChanged
        If dsMain.ViwAccWarehouse.DefaultView.Count > 0 AndAlso grdMain.CurrentRowIndex >= 0 Then
            ' The current row is taken through DefaultView, so the grid index follows the view's
            ' sort and filter, not the table's order.
            Dim aRow As dsReports2.ViwAccWarehouseRow = CType(dsMain.ViwAccWarehouse.DefaultView.Item(grdMain.CurrentRowIndex).Row, dsReports2.ViwAccWarehouseRow)
            ' A row with error text shows it in the message panel; otherwise the panel is hidden.
            If Not aRow Is Nothing AndAlso Not aRow.IsErrorTextNull Then
                pnlMsg.Visible = True
                lblMsg.Text = aRow.ErrorText
            Else
                pnlMsg.Visible = False
            End If
            Dim sumReq As Decimal = 0D, sumMony As Decimal = 0D
            Dim Counter As Long = 0
            ' Sums Request and TotalPrice from the top of the view down to the current row
            ' inclusive; with Requests 5, 3, 2 and the second row current, lblSum shows 8.
            For Each dvr As DataRowView In dsMain.ViwAccWarehouse.DefaultView
                Counter += 1
                Dim Row As dsReports2.ViwAccWarehouseRow = dvr.Row
                sumReq += Row.Request
                sumMony += Row.TotalPrice
                If Row Is aRow Then Exit For
            Next
            If Counter > LastNumber Then LastNumber = Counter
            lblSum.Value = sumReq
            lblRialSum.Value = sumMony
        End If
    End Sub

    Private Sub grdMain_RowSelected(ByVal sender As Object, ByVal e As AccTools.azDataGridViw.AccGridRowSelectedEvent) Handles grdMain.RowSelected
        Dim aRow As dsReports2.ViwAccWarehouseRow
        If e Is Nothing Then  ' Select All Rows
            lblSelSum.Value = 0
            lblSelRialSum.Value = 0
            ' Table.Select("Selected") reads every ticked row in the table, ignoring any view
            ' filter, so the sums are rebuilt from scratch.
            For Each row As Data.DataRow In dsMain.ViwAccWarehouse.Select("Selected")
                aRow = CType(row, dsReports2.ViwAccWarehouseRow)
                lblSelSum.Value += aRow.Request
                lblSelRialSum.Value += aRow.TotalPrice
            Next
        Else
            aRow = CType(e.Row, dsReports2.ViwAccWarehouseRow)
            ' A single row event adjusts the sums incrementally instead of rescanning the table.
            If e.Action Then ' => Unselect
                lblSelSum.Value -= aRow.Request
                lblSelRialSum.Value -= aRow.TotalPrice
            Else
                lblSelSum.Value += aRow.Request
                lblSelRialSum.Value += aRow.TotalPrice
            End If
        End If

        lblSelCount.Value = grdMain.SelectedCount
        ' The panel shows only while the selected quantity sum is nonzero, so a selection whose
        ' Requests total 0 also hides it.
        pnlSelectionSum.Visible = lblSelSum.Value <> 0
    End Sub

    Private Sub grdMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMain.DoubleClick
        If sender Is grdMain Then
            ' The hit test uses the current mouse position, since the DoubleClick event carries no
            ' coordinates.
            Dim hit As DataGridView.HitTestInfo = grdMain.HitTest(grdMain.PointToClient(Control.MousePosition).X, grdMain.PointToClient(Control.MousePosition).Y)
            ' A double-click outside a cell, or on the Selected checkbox column, does nothing, so
            ' ticking a box does not also open a document.
            If hit.Type <> DataGridViewHitTestType.Cell OrElse grdMain.Columns(hit.ColumnIndex).DataPropertyName.ToLower = "selected" Then
                Exit Sub
            End If
        End If
        btnShowDoc_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Load dereferences _WarehouseForm, so it is set here before the base Show raises Load.
    ''' </summary>
    Public Shadows Sub Show(ByVal ParentForm As WarehouseInOutPanel)
        _WarehouseForm = ParentForm
        MyBase.Show()
    End Sub

    ''' <summary>
    ''' Same as Show, but modal; the panel is set before the base ShowDialog raises Load.
    ''' </summary>
    Public Shadows Function ShowDialog(ByVal ParentForm As WarehouseInOutPanel) As DialogResult
        _WarehouseForm = ParentForm
        Return MyBase.ShowDialog()
    End Function

    Private Sub WarehouseInOutSummaryShow_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        grdMain.Focus()
    End Sub

    Private Sub Warehouse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' At design time the panel and settings are not available, so Load stops here.
        If Me.DesignMode Then Exit Sub
        Me.Cursor = Cursors.WaitCursor

        ' One format string derived from the configured warehouse decimals is shared by the price
        ' and both quantity columns.
        Dim NumberFormat As String = Common.NumberFormat(SharedData.AppConfig.Warehouse.Decimals)
        dgcTotalPrice.DefaultCellStyle.Format = NumberFormat
        dgcRequestIn.DefaultCellStyle.Format = NumberFormat
        dgcRequestOut.DefaultCellStyle.Format = NumberFormat

        pnlUp.BackColor = AccToolsSettings.ReportBackColor
        pnlDown.BackColor = AccToolsSettings.ReportBackColor
        Label1.BackColor = AccToolsSettings.ReportBackColor
        Label8.BackColor = AccToolsSettings.ReportBackColor
        Label15.BackColor = AccToolsSettings.ReportBackColor
        Label10.BackColor = AccToolsSettings.ReportBackColor
        lblCoName.BackColor = AccToolsSettings.ReportBackColor
        lblFrom.BackColor = AccToolsSettings.ReportBackColor
        lblFromValue.BackColor = AccToolsSettings.ReportBackColor
        lblTitle.BackColor = AccToolsSettings.ReportBackColor
        lblTo.BackColor = AccToolsSettings.ReportBackColor
        lblToValue.BackColor = AccToolsSettings.ReportBackColor
        lblRialSum.BackColor = AccToolsSettings.ReportBackColor
        lblSum.BackColor = AccToolsSettings.ReportBackColor
        lblTotalItem.BackColor = AccToolsSettings.ReportBackColor

        Label1.ForeColor = AccToolsSettings.ReportLabel
        Label8.ForeColor = AccToolsSettings.ReportLabel
        Label15.ForeColor = AccToolsSettings.ReportLabel
        Label10.ForeColor = AccToolsSettings.ReportLabel
        lblCoName.ForeColor = AccToolsSettings.ReportValue
        lblFrom.ForeColor = AccToolsSettings.ReportLabel
        lblFromValue.ForeColor = AccToolsSettings.ReportValue
        lblTitle.ForeColor = AccToolsSettings.ReportValue
        lblTo.ForeColor = AccToolsSettings.ReportLabel
        lblToValue.ForeColor = AccToolsSettings.ReportValue
        lblRialSum.ForeColor = AccToolsSettings.ReportValue
        lblSum.ForeColor = AccToolsSettings.ReportValue
        lblTotalItem.ForeColor = AccToolsSettings.ReportValue

        With _WarehouseForm
            ' The panel fills dsMain before anything below reads ViwAccWarehouse.
            .PrepareData(dsMain, True)
            lblCoName.Text = SharedData.AppConfig.Company.Title
            ' With the panel's second-unit option checked, the quantity columns bind to the
            ' RequestIn2 and RequestOut2 fields instead.
            If .cbUseUnit2.Checked Then
                dgcRequestOut.DataPropertyName = "RequestOut2"
                dgcRequestIn.DataPropertyName = "RequestIn2"
            Else
                dgcRequestOut.DataPropertyName = "RequestOut"
                dgcRequestIn.DataPropertyName = "RequestIn"
            End If

            lblTitle.Text = _WarehouseForm.Text
            ' The header says "from date / to date" for a date range, otherwise "from document /
            ' to document" with the document numbers.
            If .rbByDate.Checked Then
                lblFrom.Text = "از تاریخ: "
                lblTo.Text = "تا تاریخ: "
                lblFromValue.Text = .txtDateFrom.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
                lblToValue.Text = .txtDateTo.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
            Else
                lblFrom.Text = "از سند:"
                lblTo.Text = "تا سند:"
                lblFromValue.Text = .txtDocFrom.Value
                lblToValue.Text = .txtDocTo.Value

            End If

            ' Counts table rows, so the total item count ignores any later view filter.
            lblTotalItem.Value = dsMain.ViwAccWarehouse.Count
            lblSum.Value = 0
            lblRialSum.Value = 0
            ' The header sums TotalPrice and RequestIn only; the current-cell handler later
            ' replaces lblSum with running sums of Request.
            For Each r As dsReports2.ViwAccWarehouseRow In dsMain.ViwAccWarehouse
                lblRialSum.Value += r.TotalPrice
                lblSum.Value += r.RequestIn
            Next
            ' The grid is bound after the totals are computed, so the change and paint handlers
            ' see a filled view.
            grdMain.DataSource = dsMain.ViwAccWarehouse.DefaultView
        End With
        grdMain.Focus()
        Me.Cursor = Cursors.Default

        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub grdMainNoAutoSize_EnterPressed(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdMain.EnterPressed
        btnShowDoc_Click(sender, e)
    End Sub

    Public Event ShowDocument As LedgerShow.ShowDocHandler

    Private Sub btnShowDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowDoc.Click
        ' Double-click, Enter and the menu item all land here, so showing a document currently
        ' gives only the under-construction message.
        AzMsgBox.ShowUnderConstruction()
    End Sub

    Private Sub btnSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' Passes an Insert key to the grid, so selecting a row follows the grid's Insert handling.
        grdMain.ProcessKeyDown(sender, New KeyEventArgs(Keys.Insert), True)
    End Sub

    ''' <summary>
    ''' One search form lives as long as this form, so its fields keep the last criteria between
    ''' searches.
    ''' </summary>
    Private frmSearch As New WarehouseSearch

    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        With frmSearch
            If .ShowDialog() = DialogResult.OK Then
                ' The always-true " 0=0 " seed lets each criterion be appended with a leading AND.
                Dim FilterExpression As String = " 0=0 "
                ' The description is normalized and written back into the search box before it is
                ' used.
                .txtDescription.Text = Language.StandardText(.txtDescription.Text.Trim, True, SharedData.AppConfig.Global.ChangeDigitShapes)
                If .txtDescription.Text.Trim <> "" Then
                    ' From-start search anchors the pattern with only a trailing %, while the
                    ' other branch wraps it in % on both sides.
                    If .cbSearchFromStart.Checked Then
                        ' Single quotes are doubled to escape them inside the expression's string
                        ' literal, and like wildcards and brackets are bracketed.
                        FilterExpression &= " AND Description like '" & EscapeLike(.txtDescription.Text) & "%'"
                    Else
                        FilterExpression &= " AND Description like '%" & EscapeLike(.txtDescription.Text) & "%'"
                    End If
                End If
                If .cbByNumber.Checked Then
                    FilterExpression &= " AND Number >= " & .txtNumFrom.Value & " AND Number <= " & .txtNumTo.Value
                End If
                If .cbByDate.Checked Then
                    ' Dates use invariant MM/dd/yyyy inside # delimiters, and the upper bound adds
                    ' 23:59:59 so rows later on the last day still match.
                    FilterExpression &= " AND Date >=  #" & .txtDateFrom.DateValue.GeorgianValue.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "# " & _
                    "AND Date <=  #" & .txtDateTo.DateValue.GeorgianValue.ToString("MM/dd/yyyy 23:59:59", Globalization.CultureInfo.InvariantCulture) & "#"
                End If
                If frmSearch.cbByRequest.Checked Then
                    ' A row matches when either its incoming or its outgoing quantity lies in the
                    ' range.
                    FilterExpression &= " AND ((RequestIn >= " & .txtRequestFrom.Value & " AND RequestIn <= " & .txtRequestTo.Value
                    FilterExpression &= ") OR (RequestOut >= " & .txtRequestFrom.Value & " AND RequestOut <= " & .txtRequestTo.Value & "))"
                End If
                ' " 0=0 " is exactly 5 characters, so with no criterion added the expression
                ' becomes empty and Select returns all rows.
                If FilterExpression.Length <= 5 Then FilterExpression = String.Empty
                ' Matching rows are ticked while existing ticks stay, so repeated searches add to
                ' the selection.
                For Each Row As dsReports2.ViwAccWarehouseRow In dsMain.ViwAccWarehouse.Select(FilterExpression)
                    Row.Selected = True
                Next
            End If
        End With
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' A5 sizes are disabled, and A4 portrait is the default paper for this report.
        Dim PrintOp As New PrinterOptions
        With PrintOp
            .rbA4Portrait.IsChecked = True
            .gbPrintRegion.Enabled = True
            .SetEnablePaper(PrinterOptions.PaperType.A5Landscape, False)
            .SetEnablePaper(PrinterOptions.PaperType.A5Portrait, False)
            .cbUseAlternate.Enabled = True
            .cbMultiLine.Enabled = True
            .gbSortOn.Enabled = True
            ' While the selection panel is visible, the print region defaults to the selected
            ' rows.
            If pnlSelectionSum.Visible Then
                .rbPrintSelected.IsChecked = True
            Else
                .rbPrintAll.IsChecked = True
            End If
            If .ShowDialog = DialogResult.OK Then
                Dim rpt As New WarehouseInOutPrint
                Dim Title As String = lblTitle.Text
                Dim FromDate As String
                Dim ToDate As String
                With _WarehouseForm
                    If .rbByDate.Checked Then
                        FromDate = "از تاریخ: " & .txtDateFrom.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
                        ToDate = "تا تاریخ: " & .txtDateTo.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
                    Else
                        FromDate = "از سند:" & .txtDocFrom.Value
                        ToDate = "تا سند:" & .txtDocTo.Value
                    End If

                    ' The sort is set on the same DefaultView the grid is bound to, so the grid
                    ' stays sorted by Number after printing.
                    If PrintOp.rbSortAsDefault.IsChecked Then
                        dsMain.ViwAccWarehouse.DefaultView.Sort = "Number"
                    End If
                    rpt.ShowReport(Title, dsMain.ViwAccWarehouse, FromDate, ToDate, PrintOp, MdiParent)
                End With
            End If
        End With
    End Sub

    ''' <summary>
    ''' Menu items reuse the button handlers so both paths behave the same.
    ''' </summary>
    Private Sub miShowDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miShowDoc.Click
        btnShowDoc_Click(sender, e)
    End Sub

    Private Sub miSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miSelect.Click
        btnSelect_Click(sender, e)
    End Sub

    Private Sub miSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miSearch.Click
        btnSearch_Click(sender, e)
    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        Me.Close()
    End Sub

    Private Sub btnShowSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowSelected.Click
        ' Toggles the view between only ticked rows and all rows; the button text switches between
        ' "all" and "selected ones".
        If dsMain.ViwAccWarehouse.DefaultView.RowFilter = "" Then
            dsMain.ViwAccWarehouse.DefaultView.RowFilter = "Selected"
            btnShowSelected.Text = "همه"
        Else
            dsMain.ViwAccWarehouse.DefaultView.RowFilter = ""
            btnShowSelected.Text = "انتخاب شده‌ها"
        End If
    End Sub

    Private Sub btnCloseSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseSum.Click
        ' Hiding the panel triggers the VisibleChanged handler below, which also clears the
        ' filter.
        pnlSelectionSum.Visible = False
    End Sub

    Private Sub pnlSelectionSum_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlSelectionSum.VisibleChanged
        ' Whenever the selection panel hides, either by its close button or by the selected sum
        ' reaching zero, any filter is cleared so the grid never stays limited to ticked rows.
        If pnlSelectionSum.Visible = False AndAlso dsMain.ViwAccWarehouse.DefaultView.RowFilter <> "" Then
            dsMain.ViwAccWarehouse.DefaultView.RowFilter = ""
            btnShowSelected.Text = "انتخاب شده‌ها"
        End If
    End Sub
End Class
