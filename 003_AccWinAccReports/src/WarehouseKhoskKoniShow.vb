' Shows the rows of dsMain.ViwAccWarehouse in a grid after the owning WarehouseKhoskKoniPanel
' fills the dataset; the same panel supplies the range, account and person choices used for the
' header captions. Load computes totals over the whole view. Moving the current cell replaces them
' with running totals up to that row. Row selection keeps a separate pair of selection totals,
' whose panel is shown only while they are nonzero. Search, the selected-rows toggle and hiding
' the selection panel all write the single RowFilter of the view's DefaultView, so each replaces
' whatever filter the others set.
Imports FenletorLib.Language
Imports FenletorLib.AccNumbers
Imports AccData
Imports AccWinData
Imports AccWin.AccTools

Public Class WarehouseKhoskKoniShow

    ''' <summary>
    ''' Holds the highest one-based position the current cell has reached in
    ''' grdMain_CurrentCellChanged; grdMain_Sorted resets it to an inclusive row index.
    ''' </summary>
    Private LastNumber As Long = 0

    ''' <summary>
    ''' Set only by the Show and ShowDialog overloads below. Load and printing read the panel's
    ''' controls through it, so the form must be opened through one of those overloads.
    ''' </summary>
    Private _WarehouseForm As WarehouseKhoskKoniPanel
    ''' <summary>
    ''' Shadows the base Show so that the owning panel is stored before the base call raises Load.
    ''' </summary>
    Public Shadows Sub Show(ByVal ParentForm As WarehouseKhoskKoniPanel)
        _WarehouseForm = ParentForm
        MyBase.Show()
    End Sub
    ''' <summary>
    ''' Modal counterpart of Show; the panel is likewise stored before the base call raises Load.
    ''' </summary>
    Public Shadows Function ShowDialog(ByVal ParentForm As WarehouseKhoskKoniPanel) As DialogResult
        _WarehouseForm = ParentForm
        Return MyBase.ShowDialog()
    End Function

    ''' <summary>
    ''' Returns keyboard focus to the grid each time the form is activated.
    ''' </summary>
    Private Sub WarehouseKhoskKoniShow_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        grdMain.Focus()
    End Sub

    Private Sub Warehouse_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skipped in the designer, where no panel has been passed in.
        If Not Me.DesignMode Then
            Cursor = Cursors.WaitCursor
            ' The price and total price columns share one number format, built from the configured
            ' count of warehouse decimals.
            Dim fmt As String = NumberFormat(SharedData.AppConfig.Warehouse.Decimals)
            dgcPrice.DefaultCellStyle.Format = fmt
            dgcTotalPrice.DefaultCellStyle.Format = fmt
            '--------------------Setting color format
            pnlUp.BackColor = AccToolsSettings.ReportBackColor
            pnlDown.BackColor = AccToolsSettings.ReportBackColor
            Label1.BackColor = AccToolsSettings.ReportBackColor
            Label3.BackColor = AccToolsSettings.ReportBackColor
            Label7.BackColor = AccToolsSettings.ReportBackColor
            Label8.BackColor = AccToolsSettings.ReportBackColor
            Label12.BackColor = AccToolsSettings.ReportBackColor
            Label15.BackColor = AccToolsSettings.ReportBackColor
            lblCoName.BackColor = AccToolsSettings.ReportBackColor
            lblFrom.BackColor = AccToolsSettings.ReportBackColor
            lblFromValue.BackColor = AccToolsSettings.ReportBackColor
            lblTitle.BackColor = AccToolsSettings.ReportBackColor
            lblTo.BackColor = AccToolsSettings.ReportBackColor
            lblToValue.BackColor = AccToolsSettings.ReportBackColor
            lblItemCount.BackColor = AccToolsSettings.ReportBackColor
            lblRequestSum.BackColor = AccToolsSettings.ReportBackColor
            lblTotalSum.BackColor = AccToolsSettings.ReportBackColor
            lblAccount.BackColor = AccToolsSettings.ReportBackColor
            lblCode.BackColor = AccToolsSettings.ReportBackColor
            Label1.ForeColor = AccToolsSettings.ReportLabel
            Label3.ForeColor = AccToolsSettings.ReportLabel
            Label7.ForeColor = AccToolsSettings.ReportLabel
            Label8.ForeColor = AccToolsSettings.ReportLabel
            Label12.ForeColor = AccToolsSettings.ReportLabel
            Label15.ForeColor = AccToolsSettings.ReportLabel
            lblCoName.ForeColor = AccToolsSettings.ReportValue
            lblFrom.ForeColor = AccToolsSettings.ReportLabel
            lblFromValue.ForeColor = AccToolsSettings.ReportValue
            lblTitle.ForeColor = AccToolsSettings.ReportValue
            lblTo.ForeColor = AccToolsSettings.ReportLabel
            lblToValue.ForeColor = AccToolsSettings.ReportValue
            lblItemCount.ForeColor = AccToolsSettings.ReportValue
            lblRequestSum.ForeColor = AccToolsSettings.ReportValue
            lblTotalSum.ForeColor = AccToolsSettings.ReportValue
            lblAccount.ForeColor = AccToolsSettings.ReportValue
            lblCode.ForeColor = AccToolsSettings.ReportValue
            ' The grid is detached while the panel refills dsMain. It is bound again only after
            ' the totals below have been computed.
            grdMain.DataSource = Nothing
            _WarehouseForm.PrepareData(dsMain)
            lblCoName.Text = SharedData.AppConfig.Company.Title
            With _WarehouseForm
                ' The captions follow the panel's range choice. A date range is shown in the
                ' company's configured calendar and century style; otherwise a document number
                ' range is shown.
                If (.rbByDate.Checked) Then
                    lblFrom.Text = "از تاریخ: "
                    lblTo.Text = "تا تاریخ: "
                    lblFromValue.Text = .txtDateFrom.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn)
                    lblToValue.Text = .txtDateTo.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn)
                Else
                    lblFrom.Text = "از سند:"
                    lblTo.Text = "تا سند:"
                    lblFromValue.Text = .txtDocFrom.Value
                    lblToValue.Text = .txtDocTo.Value
                End If
                ' With no account chosen, the caption shows the all-accounts text and an empty
                ' code. A chosen person is appended to the account caption in either case.
                If Not .acAccount.SelectedRow Is Nothing Then
                    With CType(.acAccount.SelectedRow, dsAccounts.AccListRow)
                        lblAccount.Text = .Title
                        lblCode.Text = .Code
                    End With
                Else
                    lblAccount.Text = "همه"
                    lblCode.Text = ""
                End If
                If Not .acPerson.SelectedRow Is Nothing Then
                    lblAccount.Text &= " برای " & CType(.acPerson.SelectedRow, dsAccounts.AccListRow).Title
                End If
                ' The position counter starts at the first row. Its denominator is the row count
                ' of the table.
                lblItemCount.Text = "1" & " از " & dsMain.ViwAccWarehouse.Count
                lblTotalSum.Value = 0
                lblRequestSum.Value = 0
                Dim dr As dsReports2.ViwAccWarehouseRow
                ' Every row in the view adds its TotalPrice and both request columns. Example: two
                ' rows with TotalPrice 100 and 50, RequestIn 3 and 0, and RequestOut 0 and 2 give
                ' totals of 150 and 5.
                For Each drv As DataRowView In dsMain.ViwAccWarehouse.DefaultView
                    dr = CType(drv.Row, dsReports2.ViwAccWarehouseRow)
                    lblTotalSum.Value += dr.TotalPrice
                    lblRequestSum.Value += dr.RequestIn
                    lblRequestSum.Value += dr.RequestOut
                Next
            End With
            grdMain.DataSource = dsMain.ViwAccWarehouse.DefaultView
            grdMain.Focus()
            Cursor = Cursors.Default
            WindowState = FormWindowState.Maximized
        End If
    End Sub

#Region " --<< Main Grid Event Handling >>-- "
    Private Sub grdMainNoAutoSize_EnterPressed(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdMain.EnterPressed
        btnShowDoc_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Runs on every repaint, so the buttons follow the view after filtering or sorting without
    ''' handlers of their own. If the view has shrunk below the current index, the current row is
    ''' moved to the last row; for example, 4 remaining rows and index 7 move it to index 3. With an
    ''' empty view or no current row, the print, select and document buttons are disabled.
    ''' </summary>
    Private Sub grdMain_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles grdMain.Paint
        If dsMain.ViwAccWarehouse.DefaultView.Count > 0 AndAlso grdMain.CurrentRowIndex >= 0 Then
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
    ''' Sums the rows in view order from the first row through the current one, so the totals labels
    ''' become running totals. The loop ends at the row that is the same object as the current row.
    ''' Example: current index 2 sums rows 0, 1 and 2 and leaves CurrentID at 3.
    ''' </summary>
    Private Sub grdMain_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMain.CurrentCellChanged
        If dsMain.ViwAccWarehouse.DefaultView.Count > 0 AndAlso grdMain.CurrentRowIndex >= 0 Then
            Dim dr As dsReports2.ViwAccWarehouseRow = CType(dsMain.ViwAccWarehouse.DefaultView(grdMain.CurrentRowIndex).Row, dsReports2.ViwAccWarehouseRow)
            Dim RequestSum As Decimal = 0
            Dim CurrentID As Long = 0
            Dim TotalSum As Decimal = 0
            For Each drv As DataRowView In dsMain.ViwAccWarehouse.DefaultView
                CurrentID += 1
                With CType(drv.Row, dsReports2.ViwAccWarehouseRow)
                    RequestSum += .RequestIn
                    TotalSum += .TotalPrice
                    If .RequestOut > 0 Then
                        RequestSum += .RequestOut
                        TotalSum += .TotalPrice
                    End If
                    If (Object.ReferenceEquals(drv.Row, dr)) Then Exit For
                End With
            Next
            ' LastNumber only grows here; it goes down only when the grid is sorted.
            If CurrentID > LastNumber Then
                LastNumber = CurrentID
            End If
            lblRequestSum.Value = RequestSum
            lblTotalSum.Value = TotalSum
            ' The position is one-based within the filtered view, while the denominator counts
            ' every row of the table.
            lblItemCount.Text = grdMain.CurrentRowIndex + 1 & " از " & dsMain.ViwAccWarehouse.Count()
        End If
    End Sub

    Private Sub grdMain_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMain.Sorted
        ' Clears every ForeColor value set on a row of the table, whether or not the current
        ' filter shows that row.
        For Each dr As dsReports2.ViwAccWarehouseRow In dsMain.ViwAccWarehouse.Select("not ForeColor is null")
            dr.SetForeColorNull()
        Next

        ' This is an inclusive upper index. For example, 25 displayed rows and 10 rows in the
        ' view give 9, so the loop reads indexes 0 to 9.
        LastNumber = Math.Min(grdMain.DisplayedRowCount(False), dsMain.ViwAccWarehouse.DefaultView.Count - 1)
        Dim j As dsReports2.ViwAccWarehouseRow, RequestSumIn As Long = 0, RequestSumOut As Long = 0
        ' With an empty view the upper index is -1, so the loop body never runs.
        For i As Integer = 0 To LastNumber
            j = CType(dsMain.ViwAccWarehouse.DefaultView(i).Row, dsReports2.ViwAccWarehouseRow)
            RequestSumIn += j.RequestIn
            RequestSumOut += j.RequestOut
        Next
    End Sub

    ''' <summary>
    ''' A Nothing argument triggers a full recount over every row of the table whose Selected column
    ''' is true, regardless of the view's filter. Otherwise only the one row carried in e is added
    ''' to or taken off the totals.
    ''' </summary>
    Private Sub grdMain_RowSelected(ByVal sender As Object, ByVal e As AccWin.AccTools.azDataGridViw.AccGridRowSelectedEvent) Handles grdMain.RowSelected
        If e Is Nothing Then
            lblRequestSelSum.Value = 0
            lblTotalSelSum.Value = 0
            For Each dr As dsReports2.ViwAccWarehouseRow In dsMain.ViwAccWarehouse.Select("Selected")
                lblRequestSelSum.Value += dr.RequestIn
                lblTotalSelSum.Value += dr.TotalPrice
                If dr.RequestOut > 0 Then
                    lblRequestSelSum.Value += dr.RequestOut
                    lblTotalSelSum.Value += dr.TotalPrice
                End If
            Next
        Else
            Dim dr As dsReports2.ViwAccWarehouseRow = CType(e.Row, dsReports2.ViwAccWarehouseRow)
            ' When Action is True the row's amounts are taken off the selection totals; otherwise
            ' they are added.
            If e.Action = True Then
                lblRequestSelSum.Value -= dr.RequestIn
                lblRequestSelSum.Value -= dr.RequestOut
                lblTotalSelSum.Value -= dr.TotalPrice
                If dr.RequestOut > 0 Then lblTotalSelSum.Value -= dr.TotalPrice
            Else
                lblRequestSelSum.Value += dr.RequestIn
                lblRequestSelSum.Value += dr.RequestOut
                lblTotalSelSum.Value += dr.TotalPrice
                If dr.RequestOut > 0 Then lblTotalSelSum.Value += dr.TotalPrice
            End If
        End If
        lblSelCount.Value = grdMain.SelectedCount
        ' Visibility depends on the sums, not the count, so selected rows whose amounts total zero
        ' leave the panel hidden. Hiding the panel also clears the view filter, through
        ' pnlSelectionSum_VisibleChanged.
        pnlSelectionSum.Visible = (lblRequestSelSum.Value + lblTotalSelSum.Value) <> 0
    End Sub

    Private Sub grdMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMain.DoubleClick
        ' A double click on the grid opens the document only when it lands on a cell outside the
        ' column bound to Selected. A call from any other sender opens the document without a hit
        ' test.
        If sender Is grdMain Then
            With grdMain.HitTest(grdMain.PointToClient(MousePosition).X, grdMain.PointToClient(MousePosition).Y)
                If .Type <> DataGridViewHitTestType.Cell OrElse grdMain.Columns(.ColumnIndex).DataPropertyName.ToLower = "selected" Then GoTo DoNothing
            End With
        End If
        btnShowDoc_Click(sender, e)
DoNothing:
    End Sub

#End Region

    ''' <summary>
    ''' Subscribers receive the sender of the click, key press or menu item that triggered the
    ''' action.
    ''' </summary>
    Public Event ShowDocument As LedgerShow.ShowDocHandler
    Private Sub btnShowDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowDoc.Click
        If dsMain.ViwAccWarehouse.DefaultView.Count > 0 AndAlso grdMain.CurrentRowIndex >= 0 Then
            With CType(dsMain.ViwAccWarehouse.DefaultView(grdMain.CurrentRowIndex).Row, dsReports2.ViwAccWarehouseRow)
                ' A positive WarehouseID raises kind 0 with that ID. A zero or negative
                ' WarehouseID falls back to kind 1 with the row's DocItemID.
                If .WarehouseID > 0 Then
                    RaiseEvent ShowDocument(sender, New LedgerShow.ShowDocEvent(0, .WarehouseID))
                Else
                    RaiseEvent ShowDocument(sender, New LedgerShow.ShowDocEvent(1, .DocItemID))
                End If
            End With
            ' Repaints after the handlers return, which also runs grdMain_Paint again.
            Refresh()
        End If
    End Sub

#Region " Search & Filter "
    ''' <summary>
    ''' One search form lives as long as this form, so its fields keep the previous search's values
    ''' when it is shown again.
    ''' </summary>
    Private frmSearch As New WarehouseSearch
    Private Sub btnSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' Selection works by passing an Insert key press to the grid's ProcessKeyDown.
        grdMain.ProcessKeyDown(sender, New KeyEventArgs(Keys.Insert), True)
    End Sub

    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        With frmSearch
            ' Cancelling the dialog leaves the current filter as it is.
            If .ShowDialog = DialogResult.OK Then
                ' The always-true " 0=0 " lets every condition below be appended with a leading
                ' AND.
                Dim str As String = " 0=0 "
                ' The normalized description is written back into the search box, so the next
                ' opening shows it.
                .txtDescription.Text = StandardText(.txtDescription.Text.Trim, True, SharedData.AppConfig.Global.ChangeDigitShapes)
                If .txtDescription.Text.Trim <> "" Then
                    ' Single quotes are doubled so the text stays inside the filter's string
                    ' literal, and like wildcards and brackets are bracketed.
                    Dim searchText As String = EscapeLike(.txtDescription.Text)
                    ' From-start matching anchors the text at the beginning of Description or
                    ' PersonTitle; otherwise the text may occur anywhere in either column.
                    If .cbSearchFromStart.Checked Then
                        str &= " AND (Description like '" & searchText & "%' or PersonTitle like '" & searchText & "%')"
                    Else
                        str &= " AND (Description like '%" & searchText & "%' or PersonTitle like '%" & searchText & "%')"
                    End If
                End If
                If .cbByNumber.Checked Then
                    str &= " AND Number >= " & .txtNumFrom.Value & " AND Number <= " & .txtNumTo.Value
                End If
                If .cbByDate.Checked Then
                    ' Dates are written in the invariant MM/dd/yyyy form inside # delimiters, the
                    ' literal form that DataColumn expressions read. The upper bound of 23:59:59
                    ' keeps rows from any time on the last day.
                    str &= " AND Date >=  #" & .txtDateFrom.DateValue.GeorgianValue.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "# AND Date <=  #" & .txtDateTo.DateValue.GeorgianValue.ToString("MM/dd/yyyy 23:59:59", Globalization.CultureInfo.InvariantCulture) & "#"
                End If
                ' A row passes when either RequestIn or RequestOut lies within the range.
                If .cbByRequest.Checked Then
                    str &= " AND ((RequestIn >= " & .txtRequestFrom.Value & " AND RequestIn <= " & .txtRequestTo.Value
                    str &= ") OR (RequestOut >= " & .txtRequestFrom.Value & " AND RequestOut <= " & .txtRequestTo.Value & "))"
                End If
                ' " 0=0 " on its own is five characters, so a search with no condition ticked
                ' clears the filter instead of setting a trivial one. A filter set here also
                ' replaces a Selected filter.
                If str.Length <= 5 Then str = String.Empty
                dsMain.ViwAccWarehouse.DefaultView.RowFilter = str
            End If
        End With
    End Sub
#End Region
    Private Sub btnGoods_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Printing is limited to landscape papers, with A4 landscape preset. Printing only the
    ''' selected rows is preset when the selection panel is visible.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim frm As New PrinterOptions
        With frm
            .rbA4Portrait.Enabled = False
            .rbA4Landscape.IsChecked = True
            .gbPrintRegion.Enabled = True
            .SetEnablePaper(PrinterOptions.PaperType.A3Landscape, True)
            .SetEnablePaper(PrinterOptions.PaperType.A4Landscape, True)
            .cbUseAlternate.Enabled = True
            .cbMultiLine.Enabled = True
            .gbSortOn.Enabled = True
            If pnlSelectionSum.Visible Then
                .rbPrintSelected.IsChecked = True
            Else
                .rbPrintAll.IsChecked = True
            End If
            If (.ShowDialog = Windows.Forms.DialogResult.OK) Then
                With New WarehouseKhoskKoniPrint
                    Dim ReportTitle As String = "صورت ریز فروش"
                    Dim FromToTitle1 As String, FromToTitle2 As String, StrAccount As String, StrCode As String
                    With _WarehouseForm
                        ' The print header captions come from the panel, built the same way as the
                        ' screen captions in Load.
                        If .acAccount.SelectedRow Is Nothing Then
                            StrAccount = "نـام كـالا: «همه كالاها»"
                            StrCode = "كـد كالا:"
                        Else
                            StrAccount = "نـام كـالا:" & .acAccount.SelectedRow.Item("Title")
                            StrCode = "كـد كالا:" & .acAccount.SelectedRow.Item("Code")
                        End If

                        If (.rbByDate.Checked) Then
                            FromToTitle1 = "از تاریخ: " & .txtDateFrom.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn)
                            FromToTitle2 = "تا تاریخ: " & .txtDateTo.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn)
                        Else
                            FromToTitle1 = "از سند:" & .txtDocFrom.Value
                            FromToTitle2 = "تا سند:" & .txtDocTo.Value
                        End If
                    End With
                    ' The default sort is written to the view itself, so the grid keeps that order
                    ' after printing.
                    If frm.rbSortAsDefault.IsChecked Then
                        dsMain.ViwAccWarehouse.DefaultView.Sort = "Date, IsInOrOut, Number, ID"
                    End If
                    ' The report receives the whole table, the options form and this form's
                    ' MdiParent.
                    .ShowReport(ReportTitle, dsMain.ViwAccWarehouse, FromToTitle1, FromToTitle2, StrAccount, StrCode, frm, Me.MdiParent)
                End With
            End If
        End With
    End Sub
    ''' <summary>
    ''' The menu items reuse the matching button handlers.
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

    Private Sub btnEnd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        Me.Close()
    End Sub

    Private Sub btnShowSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowSelected.Click
        ' Any non-empty filter, including one set by search, counts here as the selected view, so
        ' the click clears it.
        If dsMain.ViwAccWarehouse.DefaultView.RowFilter = "" Then
            dsMain.ViwAccWarehouse.DefaultView.RowFilter = "Selected"
            btnShowSelected.Text = "همه"
        Else
            dsMain.ViwAccWarehouse.DefaultView.RowFilter = ""
            btnShowSelected.Text = "انتخاب شده‌ها"
        End If
    End Sub

    Private Sub btnSaveList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveList.Click
        ' Exports the grid under the form's caption.
        grdMain.Export(Me.Text, True, True)
    End Sub

    Private Sub btnCloseSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseSum.Click
        pnlSelectionSum.Visible = False
    End Sub

    Private Sub pnlSelectionSum_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlSelectionSum.VisibleChanged
        ' Whether the selection panel is hidden by its close button or by the selection totals
        ' reaching zero, any filter is dropped and the toggle's caption is restored.
        If Not pnlSelectionSum.Visible AndAlso dsMain.ViwAccWarehouse.DefaultView.RowFilter <> "" Then
            dsMain.ViwAccWarehouse.DefaultView.RowFilter = ""
            btnShowSelected.Text = "انتخاب شده‌ها"
        End If
    End Sub
End Class
