' Shows a warehouse purchase report in a grid, with running and selection totals, search
' filtering, printing and opening of source documents. The parent WarehouseKhoskKoniKharidPanel is
' handed in through Show or ShowDialog; on Load it fills dsMain through PrepareData, and its date,
' document and account choices become the header labels. All grid handlers work on
' dsMain.ViwAccWarehouse.DefaultView, so the row filter, sort and current row index all refer to
' that one view. Search, the selected-rows toggle and closing the selection panel all write the
' same RowFilter, so each replaces the filter set by the others.
Imports FenletorLib
Imports AccWin.AccTools
Imports AccWin.AccTools.SharedData

Public Class WarehouseKhoskKoniKharidShow
    ''' <summary>
    ''' Largest 1-based position reached by the running-total loop in grdMain_CurrentCellChanged.
    ''' grdMain_Sorted resets it to the displayed row count, capped at the last view index.
    ''' </summary>
    Dim LastNumber As Long = 0
    ''' <summary>
    ''' Parent panel, set only by the Show and ShowDialog overloads below. Load dereferences it, so
    ''' the form has to be opened through one of those overloads.
    ''' </summary>
    Dim _WarehouseForm As WarehouseKhoskKoniKharidPanel

#Region "Init"
    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub


    ''' <summary>
    ''' Keeps the parent panel before showing, because Load reads the data and the header values
    ''' from it.
    ''' </summary>
    Public Sub Show(ByVal ParentForm As WarehouseKhoskKoniKharidPanel)

        _WarehouseForm = ParentForm
        MyBase.Show()

    End Sub

    Public Function ShowDialog(ByVal ParentForm As WarehouseKhoskKoniKharidPanel) As DialogResult

        _WarehouseForm = ParentForm
        Return MyBase.ShowDialog()

    End Function

    ''' <summary>
    ''' Each time the form is activated, focus goes back to the grid, so keyboard navigation and
    ''' Enter work at once.
    ''' </summary>
    Private Sub WarehouseKhoskKoniKharidShow_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        grdMain.Focus()

    End Sub

    ''' <summary>
    ''' Builds the whole report in order: styling, data fill, header labels, then the totals over
    ''' every row in the view. The grid is bound only after the totals are summed.
    ''' </summary>
    Private Sub Warehouse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Skipped in the designer, where no parent panel exists.
        If Me.DesignMode Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        ' Price columns share the number format built from the configured warehouse decimal count.
        Dim fmt As String = Common.NumberFormat(AppConfig.Warehouse.Decimals)
        dgcPrice.DefaultCellStyle.Format = fmt
        dgcTotalPrice.DefaultCellStyle.Format = fmt
        pnlUp.BackColor = AccToolsSettings.ReportBackColor
        pnlDown.BackColor = AccToolsSettings.ReportBackColor
        Me.Label1.BackColor = AccToolsSettings.ReportBackColor
        Me.Label3.BackColor = AccToolsSettings.ReportBackColor
        Me.Label7.BackColor = AccToolsSettings.ReportBackColor
        Me.Label8.BackColor = AccToolsSettings.ReportBackColor
        Me.Label12.BackColor = AccToolsSettings.ReportBackColor
        Me.Label15.BackColor = AccToolsSettings.ReportBackColor
        Me.lblCoName.BackColor = AccToolsSettings.ReportBackColor
        Me.lblFrom.BackColor = AccToolsSettings.ReportBackColor
        Me.lblFromValue.BackColor = AccToolsSettings.ReportBackColor
        Me.lblTitle.BackColor = AccToolsSettings.ReportBackColor
        Me.lblTo.BackColor = AccToolsSettings.ReportBackColor
        Me.lblToValue.BackColor = AccToolsSettings.ReportBackColor
        Me.lblItemCount.BackColor = AccToolsSettings.ReportBackColor
        Me.lblRequestSum.BackColor = AccToolsSettings.ReportBackColor
        Me.lblTotalSum.BackColor = AccToolsSettings.ReportBackColor
        Me.lblAccount.BackColor = AccToolsSettings.ReportBackColor
        Me.lblCode.BackColor = AccToolsSettings.ReportBackColor
        Me.Label1.ForeColor = AccToolsSettings.ReportLabel
        Me.Label3.ForeColor = AccToolsSettings.ReportLabel
        Me.Label7.ForeColor = AccToolsSettings.ReportLabel
        Me.Label8.ForeColor = AccToolsSettings.ReportLabel
        Me.Label12.ForeColor = AccToolsSettings.ReportLabel
        Me.Label15.ForeColor = AccToolsSettings.ReportLabel
        Me.lblCoName.ForeColor = AccToolsSettings.ReportValue
        Me.lblFrom.ForeColor = AccToolsSettings.ReportLabel
        Me.lblFromValue.ForeColor = AccToolsSettings.ReportValue
        Me.lblTitle.ForeColor = AccToolsSettings.ReportValue
        Me.lblTo.ForeColor = AccToolsSettings.ReportLabel
        Me.lblToValue.ForeColor = AccToolsSettings.ReportValue
        Me.lblItemCount.ForeColor = AccToolsSettings.ReportValue
        Me.lblRequestSum.ForeColor = AccToolsSettings.ReportValue
        Me.lblTotalSum.ForeColor = AccToolsSettings.ReportValue
        Me.lblAccount.ForeColor = AccToolsSettings.ReportValue
        Me.lblCode.ForeColor = AccToolsSettings.ReportValue

        ' Unbinds the grid first, so the fill done by PrepareData is not shown row by row while
        ' dsMain changes.
        Me.grdMain.DataSource = Nothing
        _WarehouseForm.PrepareData(dsMain)

        lblCoName.Text = AppConfig.Company.Title
        With _WarehouseForm
            If .rbByDate.Checked Then
                lblFrom.Text = "از تاریخ: "
                lblTo.Text = "تا تاریخ: "
                ' The century flag is passed inverted, since Xor True negates the TarikhBaGharn
                ' setting.
                lblFromValue.Text = .txtDateFrom.DateValue.Value(AppConfig.Company.TarikhShamsi, , AppConfig.Company.TarikhBaGharn Xor True, "/")
                lblToValue.Text = .txtDateTo.DateValue.Value(AppConfig.Company.TarikhShamsi, , AppConfig.Company.TarikhBaGharn Xor True, "/")
            Else
                lblFrom.Text = "از سند:"
                lblTo.Text = "تا سند:"
                lblFromValue.Text = .txtDocFrom.Value
                lblToValue.Text = .txtDocTo.Value
            End If

            ' With no account chosen, the label reads "همه" and the code is blank; a chosen person
            ' is then appended to whichever text is there.
            If .acAccount.SelectedRow IsNot Nothing Then
                Dim SelAccount As AccWinData.dsAccounts.AccListRow = .acAccount.SelectedRow
                lblAccount.Text = SelAccount.Title
                lblCode.Text = SelAccount.Code
                SelAccount = Nothing
            Else
                lblAccount.Text = "همه"
                lblCode.Text = ""
            End If

            If .acPerson.SelectedRow IsNot Nothing Then
                lblAccount.Text &= " برای " & CType(.acPerson.SelectedRow, AccWinData.dsAccounts.AccListRow).Title
            End If

        End With

        ' Counter starts at row 1 of the full table count. Count is on the table, not the view, so
        ' rows hidden by a filter are still counted.
        Me.lblItemCount.Text = "1 از " & Me.dsMain.ViwAccWarehouse.Count
        Me.lblTotalSum.Value = 0
        Me.lblRequestSum.Value = 0

        ' Initial totals add TotalPrice once per row, and both RequestIn and RequestOut, over the
        ' unfiltered view.
        For Each rowView As DataRowView In dsMain.ViwAccWarehouse.DefaultView
            Dim v As AccWinData.dsReports2.ViwAccWarehouseRow = CType(rowView.Row, AccWinData.dsReports2.ViwAccWarehouseRow)
            Me.lblTotalSum.Value += v.TotalPrice
            Me.lblRequestSum.Value += v.RequestIn
            Me.lblRequestSum.Value += v.RequestOut
        Next

        Me.grdMain.DataSource = Me.dsMain.ViwAccWarehouse.DefaultView
        Me.grdMain.Focus()
        Dim AutoSize As Boolean = AccToolsSettings.AutoResizeLists
        Me.Cursor = Cursors.Default
        Me.WindowState = FormWindowState.Maximized
    End Sub
#End Region

#Region "Events"
    ''' <summary>
    ''' Runs on every repaint. If a filter has shrunk the view below the current index, it moves the
    ''' current row to the last row. It enables the row-dependent buttons only when a current row
    ''' exists.
    ''' </summary>
    Private Sub grdMain_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles grdMain.Paint
        If Me.dsMain.ViwAccWarehouse.DefaultView.Count > 0 AndAlso grdMain.CurrentRowIndex >= 0 Then
            If grdMain.CurrentRowIndex >= Me.dsMain.ViwAccWarehouse.DefaultView.Count Then
                grdMain.CurrentRowIndex = Me.dsMain.ViwAccWarehouse.DefaultView.Count - 1
            End If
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
    ''' Recomputes the request and price totals from the top of the view down to and including the
    ''' current row. A row with RequestOut &gt; 0 adds its RequestOut and adds its TotalPrice a
    ''' second time. Example: rows (In 5, Out 0, Price 100) and (In 0, Out 3, Price 40), current on
    ''' the second row: Req = 5+0+3 = 8, Total = 100+40+40 = 180.
    ''' </summary>
    Private Sub grdMain_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMain.CurrentCellChanged
        If Me.dsMain.ViwAccWarehouse.DefaultView.Count <= 0 OrElse grdMain.CurrentRowIndex < 0 Then Exit Sub
        Dim CurrentRow As AccWinData.dsReports2.ViwAccWarehouseRow = CType(Me.dsMain.ViwAccWarehouse.DefaultView(grdMain.CurrentRowIndex).Row, AccWinData.dsReports2.ViwAccWarehouseRow)
        Dim Req As Decimal = 0
        Dim Index As Long = 0
        Dim Total As Decimal = 0
        For Each v As DataRowView In Me.dsMain.ViwAccWarehouse.DefaultView
            Index += 1
            With CType(v.Row, AccWinData.dsReports2.ViwAccWarehouseRow)
                Req += .RequestIn
                Total += .TotalPrice
                If .RequestOut > 0 Then
                    Req += .RequestOut
                    Total += .TotalPrice
                End If
                ' Compares DataRow references, so the loop stops at the current row whatever the
                ' sort order is.
                If v.Row Is CurrentRow Then Exit For
            End With
        Next

        If Index > LastNumber Then LastNumber = Index
        Me.lblRequestSum.Value = Req
        Me.lblTotalSum.Value = Total
        ' The position shown is the view index + 1, but the count after "از" is the unfiltered
        ' table count.
        Me.lblItemCount.Text = (grdMain.CurrentRowIndex + 1) & " از " & Me.dsMain.ViwAccWarehouse.Count
    End Sub

    ''' <summary>
    ''' After a sort, clears every row's ForeColor and sets LastNumber to the number of visible
    ''' rows, capped at the last view index.
    ''' </summary>
    Private Sub grdMain_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMain.Sorted
        For Each v As AccWinData.dsReports2.ViwAccWarehouseRow In Me.dsMain.ViwAccWarehouse.Select("not ForeColor is null")
            v.SetForeColorNull()
        Next

        LastNumber = Math.Min(grdMain.DisplayedRowCount(False), Me.dsMain.ViwAccWarehouse.DefaultView.Count - 1)

        Dim USum As Int64 = 0
        Dim Rsum As Int64 = 0
        For I As Integer = 0 To LastNumber
            With CType(Me.dsMain.ViwAccWarehouse.DefaultView(I).Row, AccWinData.dsReports2.ViwAccWarehouseRow)
                Rsum += .RequestIn
                USum += .RequestOut
            End With
        Next
    End Sub

    ''' <summary>
    ''' A Nothing argument means the selection changed wholesale, so both selection sums are rebuilt
    ''' from rows whose Selected column is true. Otherwise only the one row's amounts are subtracted
    ''' when Action is True and added when it is False. A row with RequestOut &gt; 0 counts its
    ''' TotalPrice twice.
    ''' </summary>
    Private Sub grdMain_RowSelected(ByVal sender As Object, ByVal e As azDataGridViw.AccGridRowSelectedEvent) Handles grdMain.RowSelected
        If e Is Nothing Then
            Me.lblRequestSelSum.Value = 0
            Me.lblTotalSelSum.Value = 0
            For Each v As AccWinData.dsReports2.ViwAccWarehouseRow In Me.dsMain.ViwAccWarehouse.Select("Selected")
                Me.lblRequestSelSum.Value += v.RequestIn
                Me.lblTotalSelSum.Value += v.TotalPrice
                If v.RequestOut > 0 Then
                    Me.lblRequestSelSum.Value += v.RequestOut
                    Me.lblTotalSelSum.Value += v.TotalPrice
                End If
            Next
        Else
            With CType(e.Row, AccWinData.dsReports2.ViwAccWarehouseRow)
                If e.Action Then
                    Me.lblRequestSelSum.Value -= .RequestIn
                    Me.lblRequestSelSum.Value -= .RequestOut
                    Me.lblTotalSelSum.Value -= .TotalPrice
                    If .RequestOut > 0 Then Me.lblTotalSelSum.Value -= .TotalPrice
                Else
                    Me.lblRequestSelSum.Value += .RequestIn
                    Me.lblRequestSelSum.Value += .RequestOut
                    Me.lblTotalSelSum.Value += .TotalPrice
                    If .RequestOut > 0 Then Me.lblTotalSelSum.Value += .TotalPrice
                End If
            End With
        End If
        Me.lblSelCount.Value = grdMain.SelectedCount
        ' The selection panel appears only while the combined selection sums are non-zero. Hiding
        ' it also clears the row filter (see pnlSelectionSum_VisibleChanged).
        Me.pnlSelectionSum.Visible = (Me.lblRequestSelSum.Value + Me.lblTotalSelSum.Value) <> 0
    End Sub

    ''' <summary>
    ''' A double-click on the grid opens the document only when it lands on a data cell outside the
    ''' selection checkbox column. Calls from other senders go straight to btnShowDoc_Click.
    ''' </summary>
    Private Sub grdMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMain.DoubleClick
        If sender Is Me.grdMain Then
            Dim ht As DataGridView.HitTestInfo = grdMain.HitTest(grdMain.PointToClient(Control.MousePosition).X, grdMain.PointToClient(Control.MousePosition).Y)
            If ht.Type <> DataGridViewHitTestType.Cell OrElse grdMain.Columns(ht.ColumnIndex).DataPropertyName.ToLower = "selected" Then
                Exit Sub
            End If
        End If
        btnShowDoc_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Raised with the current row's key; the handler that opens the document lives outside this
    ''' form.
    ''' </summary>
    Public Event ShowDocument As LedgerShow.ShowDocHandler
    Private Sub btnShowDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowDoc.Click
        If Me.dsMain.ViwAccWarehouse.DefaultView.Count <= 0 OrElse grdMain.CurrentRowIndex < 0 Then Exit Sub
        Dim CurrentRow As AccWinData.dsReports2.ViwAccWarehouseRow = CType(Me.dsMain.ViwAccWarehouse.DefaultView(grdMain.CurrentRowIndex).Row, AccWinData.dsReports2.ViwAccWarehouseRow)
        ' Rows with a positive WarehouseID raise the event with kind 0 and that ID. All others
        ' raise kind 1 with DocItemID.
        If CurrentRow.WarehouseID > 0 Then
            RaiseEvent ShowDocument(sender, New LedgerShow.ShowDocEvent(0, CurrentRow.WarehouseID))
        Else
            RaiseEvent ShowDocument(sender, New LedgerShow.ShowDocEvent(1, CurrentRow.DocItemID))
        End If
        ' Repaints after the handler returns, which also reruns the button checks in
        ' grdMain_Paint.
        Me.Refresh()
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' Selection is toggled by sending the grid a simulated Insert key, so button, menu and
        ' keyboard go through the grid's own key handling.
        Me.grdMain.ProcessKeyDown(sender, New KeyEventArgs(Keys.Insert), True)
    End Sub

    ''' <summary>
    ''' Created once and reused, so the last search criteria stay filled in on the next search.
    ''' </summary>
    Dim frmSearch As New WarehouseSearch
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        With frmSearch
            If .ShowDialog = DialogResult.OK Then
                ' " 0=0 " is 5 characters and always true, so each criterion can be appended with
                ' " AND ". If nothing was appended, the length check below turns the filter into
                ' an empty string, which removes all filtering.
                Dim Filter As String = " 0=0 "
                ' The description is normalised through Language.StandardText and written back
                ' into the textbox before it is matched.
                .txtDescription.Text = Language.StandardText(.txtDescription.Text.Trim, True, SharedData.AppConfig.Global.ChangeDigitShapes)
                If .txtDescription.Text.Trim <> "" Then
                    ' Doubling single quotes keeps the typed text inside the string literal of the
                    ' filter; like wildcards and brackets are bracketed.
                    Dim SearchText As String = EscapeLike(.txtDescription.Text)
                    If .cbSearchFromStart.Checked Then
                        Filter &= " AND (Description like '" & SearchText & "%' or PersonTitle like '" & SearchText & "%')"
                    Else
                        Filter &= " AND (Description like '%" & SearchText & "%' or PersonTitle like '%" & SearchText & "%')"
                    End If
                End If
                If .cbByNumber.Checked Then Filter &= " AND Number >= " & .txtNumFrom.Value & " AND Number <= " & .txtNumTo.Value
                ' DataView expressions need dates in #MM/dd/yyyy# form, hence the invariant
                ' culture. The upper bound carries 23:59:59, so rows timed during the last day
                ' still match.
                If .cbByDate.Checked Then Filter &= " AND Date >=  #" & .txtDateFrom.DateValue.GeorgianValue.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "# AND Date <=  #" & .txtDateTo.DateValue.GeorgianValue.ToString("MM/dd/yyyy 23:59:59", Globalization.CultureInfo.InvariantCulture) & "#"
                ' One request range is matched against both RequestIn and RequestOut, and a row
                ' qualifies if either falls inside it.
                If .cbByRequest.Checked Then
                    Filter &= " AND ((RequestIn >= " & .txtRequestFrom.Value & " AND RequestIn <= " & .txtRequestTo.Value
                    Filter &= ") OR (RequestOut >= " & .txtRequestFrom.Value & " AND RequestOut <= " & .txtRequestTo.Value & "))"
                End If
                If Filter.Length <= 5 Then Filter = String.Empty
                ' Replaces any existing filter, including the "Selected" filter set by
                ' btnShowSelected.
                Me.dsMain.ViwAccWarehouse.DefaultView.RowFilter = Filter
            End If
        End With
    End Sub

    ''' <summary>
    ''' Configures the printer dialog for landscape only. "Print selected" is preselected while the
    ''' selection sum panel is visible.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim Formats As New PrinterOptions
        Dim FromTitle As String
        Dim ToTitle As String
        Dim CodeLable As String
        Dim CaptionLable As String
        With Formats
            .rbA4Portrait.Enabled = False
            .rbA4Landscape.IsChecked = True
            .gbPrintRegion.Enabled = True
            .SetEnablePaper(PrinterOptions.PaperType.A4Landscape, True)
            .SetEnablePaper(PrinterOptions.PaperType.A5Landscape, True)
            .cbUseAlternate.Enabled = True
            .cbMultiLine.Enabled = True
            .gbSortOn.Enabled = True
            If Me.pnlSelectionSum.Visible Then
                .rbPrintSelected.IsChecked = True
            Else
                .rbPrintAll.IsChecked = True
            End If
            If .ShowDialog = DialogResult.OK Then
                Dim Rep As New WarehouseKhoskKoniKharidPrint
                Dim Caption As String = "صورت ریز خرید"
                With _WarehouseForm
                    CaptionLable = "نـام كـالا: «همه كالاها»"
                    CodeLable = "كـد كالا:"
                    If .acAccount.SelectedRow IsNot Nothing Then
                        CaptionLable = "نـام كـالا:" & .acAccount.SelectedRow("Title")
                        CodeLable = "كـد كالا:" & .acAccount.SelectedRow("Code")
                    End If
                    If .rbByDate.Checked Then
                        FromTitle = "از تاریخ: " & .txtDateFrom.DateValue.Value(AppConfig.Company.TarikhShamsi, , AppConfig.Company.TarikhBaGharn Xor True, "/")
                        ToTitle = "تا تاریخ: " & .txtDateTo.DateValue.Value(AppConfig.Company.TarikhShamsi, , AppConfig.Company.TarikhBaGharn Xor True, "/")
                    Else
                        FromTitle = "از سند:" & .txtDocFrom.Value
                        ToTitle = "تا سند:" & .txtDocTo.Value
                    End If

                    ' The default sort is applied to the shared view itself, so the grid keeps
                    ' this order after printing.
                    If Formats.rbSortAsDefault.IsChecked Then
                        Me.dsMain.ViwAccWarehouse.DefaultView.Sort = "Date, IsInOrOut, Number, ID"
                    End If
                    ' The report gets the table together with the user's printer options and the
                    ' MDI parent.
                    Rep.ShowReport(Caption, Me.dsMain.ViwAccWarehouse, FromTitle, ToTitle, CaptionLable, CodeLable, Formats, Me.MdiParent)
                End With
            End If
        End With
    End Sub

#End Region

#Region "Menu"
    Private Sub miShowDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miShowDoc.Click
        btnShowDoc_Click(sender, e)
    End Sub

    Private Sub miSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miSelect.Click
        btnSelect_Click(sender, e)
    End Sub

    Private Sub miSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miSearch.Click
        btnSearch_Click(sender, e)
    End Sub
#End Region

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        Me.Close()
    End Sub

    Private Sub btnShowSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowSelected.Click
        ' Toggles between showing only Selected rows and showing all rows. If a search filter is
        ' active, the first click clears it rather than switching to selected rows.
        If Me.dsMain.ViwAccWarehouse.DefaultView.RowFilter = "" Then
            Me.dsMain.ViwAccWarehouse.DefaultView.RowFilter = "Selected"
            Me.btnShowSelected.Text = "همه"
        Else
            Me.dsMain.ViwAccWarehouse.DefaultView.RowFilter = ""
            ' ChrW(8204) is the zero-width non-joiner that the Persian plural spelling needs.
            Me.btnShowSelected.Text = "انتخاب شده" & ChrW(8204) & "ها"
        End If
    End Sub

    Private Sub btnSaveList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveList.Click
        ' Exports the grid contents under the window title.
        grdMain.Export(Me.Text, True, True)
    End Sub

    ''' <summary>
    ''' Enter on the grid opens the current row's document, the same as a double-click.
    ''' </summary>
    Private Sub grdMainNoAutoSize_EnterPressed(ByVal sender As Object, ByVal e As KeyEventArgs) Handles grdMain.EnterPressed
        btnShowDoc_Click(sender, e)
    End Sub

    Private Sub btnCloseSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseSum.Click
        pnlSelectionSum.Visible = False
    End Sub

    ''' <summary>
    ''' Hiding the selection panel, whether by btnCloseSum or because the sums reached zero, clears
    ''' whatever row filter is set and resets the toggle button's text.
    ''' </summary>
    Private Sub pnlSelectionSum_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlSelectionSum.VisibleChanged
        If Not pnlSelectionSum.Visible Then
            If Me.dsMain.ViwAccWarehouse.DefaultView.RowFilter <> "" Then
                Me.dsMain.ViwAccWarehouse.DefaultView.RowFilter = ""
                Me.btnShowSelected.Text = "انتخاب شده" & ChrW(8204) & "ها"
            End If
        End If
    End Sub
End Class
