' Shows a summary grid of sell-factor records for a date range and a factor-number range, seen
' from either the buyer or the seller side, optionally narrowed to one good and one account. Show
' stores the caller's filters, and the Load handler copies them into the date and number inputs
' before calling FillGrid. FillGrid builds a grouped aggregate query, runs it through the shared
' sell-factor adapter and binds the result to the grid. SumUpTo keeps the running-total labels in
' step with the current row, and the RowSelected handler keeps a separate total for the rows the
' user has marked.
Imports FenletorLib
Imports AccWinData
Imports AccWin.AccTools

Public Class SellFactorStatusShow

    ''' <summary>
    ''' Holds one row per aggregate group. The grid binds to its DefaultView, so sorting and
    ''' filtering act on the view, and the table stays in place across refreshes.
    ''' </summary>
    Private dtMain As New dsReports2.AccSellFactorSummaryDataTable

    Public Sub New()
        InitializeComponent()
        ' The date boxes are only switched to the company's calendar and mask when their current
        ' mask differs from the company mask.
        If txtDateTo.Mask <> AppConfig.Company.TarikhMask Then
            txtDateTo.IsShamsi = AppConfig.Company.TarikhShamsi
            txtDateTo.Mask = AppConfig.Company.TarikhMask
            txtDateFrom.IsShamsi = AppConfig.Company.TarikhShamsi
            txtDateFrom.Mask = AppConfig.Company.TarikhMask
        End If
    End Sub

    Private Sub grdMain_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles grdMain.Paint
        ' Detail and select are only enabled when the view has rows and the grid has a current
        ' row.
        If dtMain.DefaultView.Count > 0 AndAlso grdMain.CurrentRowIndex >= 0 Then
            ' After the view shrinks, for example when only selected rows are shown, the current
            ' index can point past the end. It is clamped to the last visible row.
            If grdMain.CurrentRowIndex >= dtMain.DefaultView.Count Then grdMain.CurrentRowIndex = dtMain.DefaultView.Count - 1
            btnSelect.Enabled = True
            btnDetail.Enabled = True
        Else
            btnSelect.Enabled = False
            btnDetail.Enabled = False
        End If
    End Sub

    Private LastNumber As Long = 0

    ''' <summary>
    ''' Walks the view in display order and adds Diffrence and DiffBuyPrice up to and including
    ''' EndRow. For view rows with Diffrence 5, 3 and 2, ending on the second row shows 8. Passing
    ''' Nothing never matches a row, so every visible row is summed.
    ''' </summary>
    Private Sub SumUpTo(ByVal EndRow As dsReports2.AccSellFactorSummaryRow)
        Dim TrucksBuyPriceSum As Long = 0
        Dim DiffrenceSum As Long = 0
        Dim CurrentNumber As Long = 0
        For Each r As DataRowView In dtMain.DefaultView
            CurrentNumber += 1
            Dim row As dsReports2.AccSellFactorSummaryRow = r.Row
            DiffrenceSum += row.Diffrence
            TrucksBuyPriceSum += row.DiffBuyPrice
            ' The match is on the row object itself, not on equal values, so two groups with
            ' identical amounts still stop at the right place.
            If row Is EndRow Then
                Exit For
            End If
        Next
        If CurrentNumber > LastNumber Then LastNumber = CurrentNumber
        lblWeightSum.Value = DiffrenceSum
        lblRialSum.Value = TrucksBuyPriceSum
    End Sub

    Private Sub grdMain_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMain.CurrentCellChanged
        If dtMain.DefaultView.Count > 0 AndAlso grdMain.CurrentRowIndex >= 0 Then
            ' The grid index is resolved through DefaultView, not the table, so the current sort
            ' and filter are respected.
            Dim row As dsReports2.AccSellFactorSummaryRow = dtMain.DefaultView(grdMain.CurrentRowIndex).Row
            SumUpTo(row)
        End If
    End Sub

    Private Sub grdMain_RowSelected(ByVal sender As Object, ByVal e As azDataGridViw.AccGridRowSelectedEvent) Handles grdMain.RowSelected
        ' With no event row, the selection totals are rebuilt from scratch. The expression
        ' "Selected" picks every row whose Selected column is true.
        If e Is Nothing Then
            lblSelWeightSum.Value = 0
            lblSelRialSum.Value = 0
            For Each row As dsReports2.AccSellFactorSummaryRow In dtMain.Select("Selected")
                lblSelWeightSum.Value += row.Diffrence
                lblSelRialSum.Value += row.DiffBuyPrice
            Next
        Else
            Dim r As dsReports2.AccSellFactorSummaryRow = e.Row
            ' For a single row, the totals change by that row's amounts: they are subtracted when
            ' Action is True and added otherwise.
            If e.Action Then
                lblSelWeightSum.Value -= r.Diffrence
                lblSelRialSum.Value -= r.DiffBuyPrice
            Else
                lblSelWeightSum.Value += r.Diffrence
                lblSelRialSum.Value += r.DiffBuyPrice
            End If
        End If
        ' The summed amount is converted to Boolean, so the panel shows whenever the two totals
        ' together are non-zero.
        pnlSelectionSum.Visible = (lblSelWeightSum.Value + lblSelRialSum.Value)
    End Sub

    Private Sub grdMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMain.DoubleClick
        If sender Is grdMain Then
            Dim hti As DataGridView.HitTestInfo = grdMain.HitTest(grdMain.PointToClient(Control.MousePosition).X, grdMain.PointToClient(Control.MousePosition).Y)
            ' Double-clicks outside a cell, or on the Selected column, do nothing. Any other
            ' sender goes straight to the detail action.
            If hti.Type <> DataGridViewHitTestType.Cell OrElse grdMain.Columns(hti.ColumnIndex).DataPropertyName.ToLower = "selected" Then Return
        End If
        btnDetail_Click(sender, e)
    End Sub

#Region "Fill Grid & Load"
    Private _SumType As AccTypes.SellFactorSummaryType
    Private Filter As String
    Private _DateFrom As Date
    Private _DateTo As Date
    Private _Account, _Good As dsAccounts.AccListRow
    ''' <summary>
    ''' Stores the report's parameters for the Load handler, which reads them when MyBase.Show
    ''' raises Load. If Type is neither Seller nor Buyer, the method returns before anything is
    ''' stored or shown.
    ''' </summary>
    Public Overloads Sub Show(ByVal DateFrom As Date, ByVal DateTo As Date, ByVal Account As dsAccounts.AccListRow, ByVal Good As dsAccounts.AccListRow, ByVal Type As AccTypes.SellFactorSummaryType)
        _SumType = Type
        If _SumType <> AccTypes.SellFactorSummaryType.Seller AndAlso _SumType <> AccTypes.SellFactorSummaryType.Buyer Then Return
        ' The price and type column headers, the grouping check boxes and the account caption get
        ' a buyer or seller wording, matching the columns FillGrid chooses for the same type.
        If _SumType = AccTypes.SellFactorSummaryType.Buyer Then
            dgcBuyPrice.HeaderText = "مبلغ فروش"
            dgcBuyType.HeaderText = "نوع فروش"
            cbGroupByBuyPrice.Text = "به تفكیك فی فروش"
            cbGroupByBuyType.Text = "به تفكیك نوع فروش"
            Label17.Text = "خریدار:"
        Else
            dgcBuyPrice.HeaderText = "مبلغ خرید"
            dgcBuyType.HeaderText = "نوع خرید"
            cbGroupByBuyPrice.Text = "به تفكیك فی خرید"
            cbGroupByBuyType.Text = "به تفكیك نوع خرید"
            Label17.Text = "فروشنده:"
        End If
        _DateFrom = DateFrom
        _DateTo = DateTo
        _Account = Account
        _Good = Good
        MyBase.Show()
    End Sub

    Private Sub FillGrid()
        Me.grdMain.DataSource = Nothing
        ' The filter is a SQL WHERE fragment. Each account or good level is added only when its ID
        ' is above zero, so a zero level matches every value under the level above it.
        Filter = " OrderTotalID > 0 "
        If _Good IsNot Nothing Then
            Filter &= " AND OrderTotalID=" & _Good("TotalID")
            If _Good("ControlID") > 0 Then Filter &= " AND OrderControlID=" & _Good("ControlID")
            If _Good("DetailID1") > 0 Then Filter &= " AND OrderDetailID1=" & _Good("DetailID1")
            If _Good("DetailID2") > 0 Then Filter &= " AND OrderDetailID2=" & _Good("DetailID2")
        End If
        If _Account IsNot Nothing Then
            If _SumType = AccTypes.SellFactorSummaryType.Buyer Then
                Filter &= " AND BuyerTotalID=" & _Account("TotalID")
                If _Account("ControlID") > 0 Then Filter &= " AND BuyerControlID=" & _Account("ControlID")
                If _Account("DetailID1") > 0 Then Filter &= " AND BuyerDetailID1=" & _Account("DetailID1")
                If _Account("DetailID2") > 0 Then Filter &= " AND BuyerDetailID2=" & _Account("DetailID2")
            Else
                Filter &= " AND SellerTotalID=" & _Account("TotalID")
                If _Account("ControlID") > 0 Then Filter &= " AND SellerControlID=" & _Account("ControlID")
                If _Account("DetailID1") > 0 Then Filter &= " AND SellerDetailID1=" & _Account("DetailID1")
                If _Account("DetailID2") > 0 Then Filter &= " AND SellerDetailID2=" & _Account("DetailID2")
            End If
        End If
        ' Style 111 parses yyyy/mm/dd. The upper bound is the start of the next day so rows later
        ' on the last day are kept.
        Filter &= " AND OrderDate >=  Convert(datetime,'" & txtDateFrom.DateValue.GeorgianValue.ToString("yyyy/MM/dd", System.Globalization.CultureInfo.InvariantCulture) & "', 111) AND OrderDate < Convert(datetime,'" & txtDateTo.DateValue.GeorgianValue.Date.AddDays(1).ToString("yyyy/MM/dd", System.Globalization.CultureInfo.InvariantCulture) & "', 111)"
        ' The number bounds come from the numeric boxes and are inclusive at both ends.
        Filter &= " AND Number >= " & Me.txtDocFrom.Value & " AND Number <=" & Me.txtDocTo.Value
        Filter &= " AND ControlD=0 "
        ' ControlD=0 is always required. ControlC=0 is dropped when cbUseCompled is checked.
        If Not cbUseCompled.Checked Then Filter &= " AND ControlC=0 "
        ' The shared adapter's command text is replaced for this query. The old text is kept and
        ' restored in Finally, so the adapter's usual query comes back even if Fill throws.
        SharedData.daSellFactor.SelectCommand.Connection = SharedData.MainConnection
        Dim OldSqlQuery As String = SharedData.daSellFactor.SelectCommand.CommandText
        Try
            dtMain.Clear()
            Dim SqlQuery As String
            If _SumType = AccTypes.SellFactorSummaryType.Buyer Then
                ' Diffrence is the requested amount scaled by UnitMultiply minus the truck weight.
                ' For example, Request 10 with UnitMultiply 1000 and TrucksWeight 9500 gives 500.
                ' DiffBuyPrice prices that gap at SellPrice here, or at BuyPrice on the seller
                ' side.
                SqlQuery = "select Count(*) as Number, (Sum(Request)*" & AppConfig.Company.SellFactor.UnitMultiply & ")-sum(TrucksWeight) as Diffrence, Sum(SellPrice*Request*" & AppConfig.Company.SellFactor.UnitMultiply & ") as TotalBuyPrice, Sum(SellPrice*TrucksWeight) as TrucksBuyPrice, Sum(SellPrice*((Request*" & AppConfig.Company.SellFactor.UnitMultiply & ")-TrucksWeight)) as DiffBuyPrice " _
                & ", BuyPrice=CASE Count(*) WHEN 0 THEN 0 ELSE Sum(SellPrice)/Count(*) END"
                If cbGroupByBuyType.Checked Then
                    SqlQuery &= ", SellType as BuyType "
                Else
                    ' Without type grouping, a constant -1 fills the BuyType column, so the typed
                    ' table always gets a value for it.
                    SqlQuery &= ", -1 as BuyType "
                End If
            Else
                SqlQuery = "select Count(*) as Number, (Sum(Request)*" & AppConfig.Company.SellFactor.UnitMultiply & ")-sum(TrucksWeight) as Diffrence, Sum(BuyPrice*Request*" & AppConfig.Company.SellFactor.UnitMultiply & ") as TotalBuyPrice, Sum(BuyPrice*TrucksWeight) as TrucksBuyPrice, Sum(BuyPrice*((Request*" & AppConfig.Company.SellFactor.UnitMultiply & ")-TrucksWeight)) as DiffBuyPrice " _
                & ", BuyPrice=CASE Count(*) WHEN 0 THEN 0 ELSE Sum(BuyPrice)/Count(*) END"
                If cbGroupByBuyType.Checked Then
                    SqlQuery &= ", BuyType "
                Else
                    SqlQuery &= ", -1 as BuyType "
                End If
            End If
            SqlQuery &= " from dbo.ViwAccSellFactor WITH(NOLOCK) Where " & Filter
            ' With neither box checked, the query has no GROUP BY and returns one total row. With
            ' grouping on, BuyPrice becomes the average price within each group.
            If cbGroupByBuyPrice.Checked OrElse cbGroupByBuyType.Checked Then
                SqlQuery &= " group by "
                If cbGroupByBuyPrice.Checked Then
                    If _SumType = AccTypes.SellFactorSummaryType.Buyer Then
                        SqlQuery &= " SellPrice"
                    Else
                        SqlQuery &= " BuyPrice"
                    End If
                End If
                If cbGroupByBuyType.Checked Then
                    ' The comma is only needed when both the price column and the type column are
                    ' grouped.
                    If cbGroupByBuyPrice.Checked Then SqlQuery &= ","
                    If _SumType = AccTypes.SellFactorSummaryType.Buyer Then
                        SqlQuery &= " SellType"
                    Else
                        SqlQuery &= " BuyType"
                    End If
                End If
            End If
            SharedData.daSellFactor.SelectCommand.CommandText = SqlQuery
            SharedData.daSellFactor.Fill(dtMain)
            For Each row As dsReports2.AccSellFactorSummaryRow In dtMain
                ' An ungrouped aggregate over no matching records still returns one row, with a
                ' count of 0. Deleting such rows hides them from DefaultView, so the "no data"
                ' message below can trigger.
                If row.Number <= 0 Then
                    row.Delete()
                Else
                    ' The display name for each kept row is looked up from its BuyType code.
                    row.BuyTypeName = SellFactor.GetSellFactorType(row.BuyType)
                End If
            Next
            If dtMain.DefaultView.Count <= 0 Then AzMsgBox.Show("اطلاعاتی برای نمایش وجود ندارد", "توجه")
        Finally
            SharedData.daSellFactor.SelectCommand.CommandText = OldSqlQuery
        End Try
        ' Passing Nothing makes the total labels show the sum of the whole result right after each
        ' refill.
        SumUpTo(Nothing)
        Me.grdMain.DataSource = dtMain.DefaultView
    End Sub

    Private Sub SellFactor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Label15.Text = AppConfig.Company.PriceUnit
        Me.Label4.Text = AppConfig.Company.PriceUnit
        Me.pnlUp.BackColor = AccToolsSettings.ReportBackColor
        Me.pnlDown.BackColor = AccToolsSettings.ReportBackColor
        Me.Label1.BackColor = AccToolsSettings.ReportBackColor
        Me.Label3.BackColor = AccToolsSettings.ReportBackColor
        Me.Label7.BackColor = AccToolsSettings.ReportBackColor
        Me.Label8.BackColor = AccToolsSettings.ReportBackColor
        Me.Label14.BackColor = AccToolsSettings.ReportBackColor
        Me.Label15.BackColor = AccToolsSettings.ReportBackColor
        Me.Label16.BackColor = AccToolsSettings.ReportBackColor
        Me.Label17.BackColor = AccToolsSettings.ReportBackColor
        Me.Label18.BackColor = AccToolsSettings.ReportBackColor

        Me.lblRialSum.BackColor = AccToolsSettings.ReportBackColor
        Me.lblWeightSum.BackColor = AccToolsSettings.ReportBackColor
        Me.pnlMain.BackColor = AccToolsSettings.ReportBackColor
        Me.Label1.ForeColor = AccToolsSettings.ReportLabel
        Me.Label3.ForeColor = AccToolsSettings.ReportLabel
        Me.Label7.ForeColor = AccToolsSettings.ReportLabel
        Me.Label8.ForeColor = AccToolsSettings.ReportLabel
        Me.Label14.ForeColor = AccToolsSettings.ReportLabel
        Me.Label15.ForeColor = AccToolsSettings.ReportLabel
        Me.Label16.ForeColor = AccToolsSettings.ReportLabel
        Me.Label17.ForeColor = AccToolsSettings.ReportLabel
        Me.Label18.ForeColor = AccToolsSettings.ReportLabel


        Me.lblRialSum.ForeColor = AccToolsSettings.ReportValue
        Me.lblWeightSum.ForeColor = AccToolsSettings.ReportValue

        ' In design mode the database and the stored parameters are not used, so only the colours
        ' are applied.
        If Not Me.DesignMode Then
            Me.Cursor = Cursors.WaitCursor
            Me.txtDateFrom.DateValue = New PersianDate(_DateFrom)
            Me.txtDateTo.DateValue = New PersianDate(_DateTo)
            ' Both number boxes are capped at the last factor number, and their starting values
            ' come from the first and last numbers of the stored dates.
            Using BF As New SellFactor
                txtDocFrom.Maximum = BF.GetLastNumber()
                txtDocTo.Maximum = txtDocFrom.Maximum
                txtDocFrom.Value = BF.GetFirstNumber(_DateFrom)
                txtDocTo.Value = BF.GetLastNumber(_DateTo)
            End Using
            If _Account IsNot Nothing Then txtByer.Text = _Account.Title
            If _Good IsNot Nothing Then txtGood.Text = _Good.Title
            FillGrid()
            ' The sort is set after the first fill. Because dtMain and its view persist, later
            ' refills keep this order.
            dtMain.DefaultView.Sort = "Number DESC"
            Me.grdMain.Focus()
            Me.Cursor = Cursors.Default
        End If
    End Sub
#End Region

    Private Sub grdMainNoAutoSize_EnterPressed(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdMain.EnterPressed
        btnDetail_Click(sender, e)
    End Sub

    Private Sub ShowDetail(ByVal GroupChange As Boolean)
    End Sub

    Private Sub btnDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetail.Click
        ShowDetail(False)
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' Forwards an Insert key press to the grid's own key handling, as if the user had pressed
        ' it on the grid.
        grdMain.ProcessKeyDown(sender, New KeyEventArgs(Keys.Insert), True)
    End Sub

    Private Sub btnGroupChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ShowDetail(True)
    End Sub

    Private Sub btnShowSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowSelected.Click
        ' Toggles the view between all rows and only rows whose Selected column is true. The
        ' button text flips between two captions to match.
        If dtMain.DefaultView.RowFilter = "" Then
            dtMain.DefaultView.RowFilter = "Selected"
            btnShowSelected.Text = "همه"
        Else
            dtMain.DefaultView.RowFilter = ""
            btnShowSelected.Text = "انتخاب شده‌ها"
        End If
    End Sub

    Private Sub cbGroupByBuyType_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGroupByBuyType.CheckedChanged
        ' Created is false during construction, so the check-box state set by the designer does
        ' not start a query before Load has set the dates.
        If Me.Created Then Me.FillGrid()
    End Sub

    Private Sub cbGroupByBuyPrice_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGroupByBuyPrice.CheckedChanged
        If Me.Created Then Me.FillGrid()
    End Sub

    Private Sub miDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miDetail.Click
        btnDetail_Click(sender, e)
    End Sub

    Private Sub miSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miSelect.Click
        btnSelect_Click(sender, e)
    End Sub

    Private Sub miEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miEnd.Click
        btnEnd_Click(sender, e)
    End Sub

    Private Sub btnCopyFrom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyFrom.Click
        ' The copy buttons make both bounds equal, giving a single-day or single-number range.
        txtDateTo.DateValue = txtDateFrom.DateValue
    End Sub

    Private Sub btnCopyTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyTo.Click
        txtDateFrom.DateValue = txtDateTo.DateValue
    End Sub

    Private Sub btnNumCopyFrom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNumCopyFrom.Click
        txtDocTo.Value = txtDocFrom.Value
    End Sub

    Private Sub btnNumCopyTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNumCopyTo.Click
        txtDocFrom.Value = txtDocTo.Value
    End Sub

    Private Sub cbUseCompled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbUseCompled.CheckedChanged
        If Me.Created Then FillGrid()
    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        Me.Close()
    End Sub

    Private Sub cbRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbRefresh.Click
        If Me.Created Then FillGrid()
    End Sub

    Private Sub btnCloseSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseSum.Click
        Me.pnlSelectionSum.Visible = False
    End Sub

    Private Sub pnlSelectionSum_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlSelectionSum.VisibleChanged
        ' Hiding the selection-sum panel also leaves selected-only mode: the filter is cleared and
        ' the button caption is reset.
        If Not pnlSelectionSum.Visible AndAlso dtMain.DefaultView.RowFilter <> "" Then
            dtMain.DefaultView.RowFilter = ""
            btnShowSelected.Text = "انتخاب شده‌ها"
        End If
    End Sub
End Class
