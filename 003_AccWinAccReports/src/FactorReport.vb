' Shows a sales-factor detail report in a grid, working on a typed table and the FactorPanel
' filter form that are both handed to Show. Show must run first: it copies the panel's order and
' person selections, builds the title, and installs the computed-column expressions for discount,
' avarez and paid price according to configuration. It then either prints at once or fills person
' names and Persian dates, computes warehouse cost and profit for Kala reports, and binds the
' grid. Load, navigation, totals, search and opening a factor all read dtMain's DefaultView, so
' they follow its current sort and filter.
Imports AccWin.AccTools
Imports FenletorLib
Imports AccWin.AccTools.SharedData
Imports AccWinData
Public Class FactorReport
	Dim LastNumber As Int64 = 0
	Dim DataObj As New Factor
	''' <summary>
	''' Report table passed to Show; every handler reads it through DefaultView, so they depend on
	''' Show having run before the form loads or paints.
	''' </summary>
	Dim dtMain As dsFactor.ViwAccFactorFactorDetailDataTable
    Dim _Type As AccTypes.FactorReportType = AccTypes.FactorReportType.OrderPerson
	''' <summary>
	''' Filter form that produced the data; it is read again in Load and when printing, so it has to
	''' stay alive while this form is open.
	''' </summary>
	Dim PanelForm As FactorPanel
	Public Event ShowForm As FactorList.ShowFactorHandler
    ''' <summary>
    ''' When True, Show prints without displaying the form, and the print dialog locks the region
    ''' and sort choices.
    ''' </summary>
    Dim PrintOnly As Boolean = False

	''' <summary>
	''' Entry point: configures title and expressions on the given table, then prints directly when
	''' PrintAndClose is set, otherwise prepares the rows and shows the form.
	''' </summary>
	Public Sub Show(dt As dsFactor.ViwAccFactorFactorDetailDataTable, type As AccTypes.FactorReportType, Panel As FactorPanel, PrintAndClose As Boolean)
		' Warehouse columns start hidden; ShowWareInfo turns them on, and it runs only for Kala
		' reports.
		dgcWareFee.Visible = False
		dgcWareTotal.Visible = False
		dgcProfit.Visible = False
		dgcWareRem.Visible = False
		dgcWareRemTotal.Visible = False
		dgcFormType.Visible = False

		_Type = type
		PanelForm = Panel
        PrintOnly = PrintAndClose
		' Each selector is cleared before copying the panel's row, so an earlier selection does
		' not remain when the panel has none.
		acOrder.SetSelected(0, 0, 0, 0)
		If PanelForm.acOrder.SelectedRow IsNot Nothing Then
			acOrder.SetSelected(PanelForm.acOrder.SelectedRow)
		End If
		acPerson.SetSelected(0, 0, 0, 0)
		If PanelForm.acPerson.SelectedRow IsNot Nothing Then
			acPerson.SetSelected(PanelForm.acPerson.SelectedRow)
		End If
		AccRem.Visible = PanelForm.cbShowAccRem.Checked
		' Exactly one grouping option is expected; if none is checked, an exception is thrown
		' before the data is touched.
		If PanelForm.rbGroupByOrder.Checked Then
			lblTitle.Text = "گزارش فروش یک کالا"
        ElseIf PanelForm.rbGroupByPerson.Checked Then
			lblTitle.Text = "گزارش فروش یک خریدار"
        ElseIf PanelForm.rbGroupByPersonOrder.Checked Then
            lblTitle.Text = "گزارش تفصیلی فروش"
		Else
            Throw New InvalidOperationException("پارامتر اشتباه!")
        End If
		' If any of the three factor kinds is excluded, the included kind names are appended in
		' parentheses. The EndsWith("(") test puts the separator before every name except the
		' first; for example, factors and returns checked with pishes unchecked gives "(sell name
		' و return name)". The fake-factor name is considered only inside this branch.
		If PanelForm.cbUseFactors.Checked = False OrElse PanelForm.cbUsePishes.Checked = False OrElse PanelForm.cbUseReturns.Checked = False Then
			lblTitle.Text &= "("
			If PanelForm.cbUseFactors.Checked Then
				If lblTitle.Text.EndsWith("(") = False Then
					lblTitle.Text &= " و "
				End If
				lblTitle.Text &= Common.FactorFormName(AccTypes.FactorType.Sell, 1)
			End If
			If PanelForm.cbUsePishes.Checked Then
				If lblTitle.Text.EndsWith("(") = False Then
					lblTitle.Text &= " و "
				End If
				lblTitle.Text &= Common.FactorFormName(AccTypes.FactorType.Pish, 1)
			End If
			If PanelForm.cbUseReturns.Checked Then
				If lblTitle.Text.EndsWith("(") = False Then
					lblTitle.Text &= " و "
				End If
				lblTitle.Text &= Common.FactorFormName(AccTypes.FactorType.ReturnFactor, 1)
			End If
			If PanelForm.cbUseGheirRasmi.Checked Then
				If lblTitle.Text.EndsWith("(") = False Then
					lblTitle.Text &= " و "
				End If
				lblTitle.Text &= Common.FactorFormName(AccTypes.FactorType.FakeFactor, 1)
			End If
			lblTitle.Text &= ")"
		End If


		' These assignments replace the expressions of columns on the caller's table. In new-tax
		' mode, discount, avarez and tax are added as stored amounts rather than percentages.
		If SharedData.AppConfig.Factor.UseNewTax Then
			dt.AvarezRialColumn.Expression = "DetailAvarez+DetailMaliat"
			dt.PaiedPriceColumn.Expression = "TotalPrice-Discont-DetailDiscont+Haml+DetailAvarez+DetailMaliat"
			dt.DiscontRialColumn.Expression = "DetailDiscont+Discont"
		Else
			' In old mode, Discont, Avarez and Haml are each a percentage or a fixed amount
			' depending on their flags; for example, TotalPrice 1000 with a 10 percent Discont
			' gives 100.
			dt.DiscontRialColumn.Expression = "IIf(DiscontIsPercent,TotalPrice*Discont/100,Discont)"
			' With AvarezAfterDiscont, the avarez percentage applies to the discounted price:
			' TotalPrice 1000, a 10 percent discount and Avarez 9 give 900*9/100 = 81 instead of
			' 90. A Haml percentage uses the discounted base in both branches.
			If SharedData.AppConfig.Factor.AvarezAfterDiscont Then
				dt.AvarezRialColumn.Expression = "IIf(AvarezIsPercent, (TotalPrice-(IIf(DiscontIsPercent,TotalPrice*Discont/100,Discont))) * Avarez / 100, Avarez)"
				dt.PaiedPriceColumn.Expression = "TotalPrice-(IIf(DiscontIsPercent,TotalPrice*Discont/100,Discont))" &
												 "+IIf(HamlIsPercent,(TotalPrice-(IIf(DiscontIsPercent,TotalPrice*Discont/100,Discont)))*Haml/100,Haml)" &
												 "+(IIf(AvarezIsPercent,(TotalPrice-(IIf(DiscontIsPercent,TotalPrice*Discont/100,Discont)))*Avarez/100,Avarez))"
			Else
				dt.AvarezRialColumn.Expression = "IIf(AvarezIsPercent, TotalPrice * Avarez / 100, Avarez)"
				dt.PaiedPriceColumn.Expression = "TotalPrice-(IIf(DiscontIsPercent,TotalPrice*Discont/100,Discont))" &
												 "+IIf(HamlIsPercent,(TotalPrice-(IIf(DiscontIsPercent,TotalPrice*Discont/100,Discont)))*Haml/100,Haml)" &
												 "+(IIf(AvarezIsPercent,TotalPrice*Avarez/100,Avarez))"
			End If
		End If

        dtMain = dt
        ' The sort is set before printing or binding, so both the printout and the running totals
        ' follow Date, then WareOutID, then Number.
        dtMain.DefaultView.Sort = "Date, WareOutID, Number"

		' The print-only path skips AfterLoad and ShowWareInfo and never shows the form.
		If PrintOnly Then
            btnPrint_Click(Nothing, Nothing)
        Else
            ' DataMember is cleared so the grid binds directly to the view assigned below.
            grdMain.DataMember = ""
            AfterLoad()

            If type = AccTypes.FactorReportType.Kala Then
                ShowWareInfo()
            End If
            grdMain.DataSource = dtMain.DefaultView
            MyBase.Show()
        End If
    End Sub

    ''' <summary>
    ''' Fills the warehouse cost, profit and stock columns of every row in the table, in table
    ''' order, while a progress window is shown.
    ''' </summary>
    Private Sub ShowWareInfo()
        dgcWareFee.Visible = True
        dgcWareTotal.Visible = True
        dgcProfit.Visible = True
        dgcWareRem.Visible = True
        dgcWareRemTotal.Visible = True
        dgcFormType.Visible = True

        Dim FirstR As dsAccounts.AccListRow
        Dim NetP, [Rem], Fee As Decimal
        Dim msg As New ProgressWaitMessage("در حال محاسبه ...")
        msg.Minimum = 1
        ' The range runs from 1 to Count+1, so one AddOne per row moves the bar from its minimum
        ' to its maximum.
        msg.Maximum = dtMain.Count + 1
        msg.Value = 1
        msg.Show()
        msg.Refresh()
        Try
            For Each Row As dsFactor.ViwAccFactorFactorDetailRow In dtMain
                msg.AddOne()
                ' Lets the progress window repaint during the long loop.
                Application.DoEvents()
                [Rem] = 0
                Fee = 0
                ' When no account row matches the order code, Rem and Fee stay 0, so the warehouse
                ' columns show zero and profit becomes TotalPrice minus Discont.
                FirstR = FindAccListRow(Row.OrderCode, True)
                If FirstR IsNot Nothing Then
                    ' A null warehouse number is written back into the row as 0 before the call.
                    If Row.IsWarehouseNoNull Then Row.WarehouseNo = 0
                    ' Rem and Fee are read after this call; NetP is not used further.
                    Warehouse.ComputeNetPrice(FirstR, Row._Date, NetP, [Rem], Fee, AppConfig.Warehouse.MeanType, Row.WareOutID, Row.WarehouseNo, Nothing)
                End If
                Row.WareFee = Fee
                Row.WareTotal = Fee * Row.Request
                ' Worked example: TotalPrice 5000, Fee 40, Request 100 and Discont 200 give
                ' WareTotal 4000 and Profit 800.
                Row.Profit = Row.TotalPrice - Row.WareTotal - Row.Discont
                Row.WareRem = [Rem]
                Row.WareRemTotal = [Rem] * Fee
                Row.FormType = Common.FactorFormName(Row.Type, 1)
            Next
        Catch ex As Exception
            azExceptionShow.Show(ex, "خطای ذخیره", "")
            Common.ReportErrors(ex, "", True)
        Finally
            msg.Dispose()
            msg.Close()
        End Try
    End Sub

    Private Sub FactorReport_Activated(sender As Object, e As System.EventArgs) Handles MyBase.Activated
        grdMain.Focus()
    End Sub

    ''' <summary>
    ''' Sets number formats and unit-column bindings, then shows the initial totals for the current
    ''' row.
    ''' </summary>
    Private Sub Factor_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If DesignMode Then Return
        grdMain.Focus()
        Dim DecimalFormat As String = Common.NumberFormat(AppConfig.Warehouse.Decimals)
        dgcNetPrice.DefaultCellStyle.Format = DecimalFormat
        dgcTotalPrice.DefaultCellStyle.Format = DecimalFormat
        dgcValue.DefaultCellStyle.Format = DecimalFormat
        dgcValue2.DefaultCellStyle.Format = DecimalFormat
        dgcAvarezTotal.DefaultCellStyle.Format = DecimalFormat
        dgcDiscontTotal.DefaultCellStyle.Format = DecimalFormat
        dgcHaml.DefaultCellStyle.Format = DecimalFormat
        dgcPayableTotal.DefaultCellStyle.Format = DecimalFormat
        dgcWareFee.DefaultCellStyle.Format = DecimalFormat
        dgcWareTotal.DefaultCellStyle.Format = DecimalFormat
        dgcProfit.DefaultCellStyle.Format = DecimalFormat
        dgcWareRem.DefaultCellStyle.Format = DecimalFormat
        dgcWareRemTotal.DefaultCellStyle.Format = DecimalFormat
        ' The unit option swaps which quantity and unit the main and secondary columns display;
        ' the secondary pair is visible only when two units are enabled.
        If PanelForm.cbUseUnit2.Checked Then
            dgcValue.DataPropertyName = "Value2"
            dgcUnit.DataPropertyName = "Unit2Name"
            dgcValue2.DataPropertyName = "Request"
            dgcUnit2Name.DataPropertyName = "UnitName"
        Else
            dgcValue.DataPropertyName = "Request"
            dgcUnit.DataPropertyName = "UnitName"
            dgcValue2.DataPropertyName = "Value2"
            dgcUnit2Name.DataPropertyName = "Unit2Name"
		End If
		dgcValue2.Visible = SharedData.AppConfig.Factor.Use2Unit
		dgcUnit2Name.Visible = SharedData.AppConfig.Factor.Use2Unit
        lblSumValue2.Visible = SharedData.AppConfig.Factor.Use2Unit
        txtSumValue2.Visible = SharedData.AppConfig.Factor.Use2Unit

        ' With Nothing no row matches, so the whole view is summed; the call after it narrows the
        ' totals to the current row.
        SumUpto(Nothing)
        grdMain_CurrentCellChanged(Nothing, Nothing)
        MyBase.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub grdMain_EnterPressed(ByVal sender As Object, ByVal e As KeyEventArgs) Handles grdMain.EnterPressed
        btnModify_Click(sender, e)
    End Sub
    Private Sub grdMainNoAutoSize_EnterPressed(ByVal sender As Object, ByVal e As KeyEventArgs) Handles grdMain.EnterPressed
    End Sub
    Private Sub grdMain_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles grdMain.Paint
        ' When a filter has shrunk the view below the current index, the current cell is moved to
        ' the last row; Modify is enabled only when a row is current.
        If dtMain.DefaultView.Count > 0 AndAlso grdMain.CurrentRowIndex >= 0 Then
            If grdMain.CurrentRowIndex >= dtMain.DefaultView.Count Then
                grdMain.CurrentCell = grdMain.Rows(dtMain.DefaultView.Count - 1).Cells(grdMain.FirstColumn)
            End If
            btnModify.Enabled = True
        Else
            btnModify.Enabled = False
        End If
    End Sub
    Private Sub grdMain_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMain.CurrentCellChanged
        If dtMain.DefaultView.Count > 0 AndAlso grdMain.CurrentRowIndex >= 0 Then
            ' Shows the position as current of total, for example "3 از 10".
            lblTotalItem.Text = CStr(grdMain.CurrentRowIndex + 1) & " از " & CStr(dtMain.DefaultView.Count)
            SumUpto(dtMain.DefaultView(grdMain.CurrentRowIndex))
        End If
    End Sub
    ''' <summary>
    ''' Computes running totals from the first row of the view through Row inclusive, or over every
    ''' row when Row is Nothing. The mean is Total divided by Value, or 0 when Value is not
    ''' positive; for example, totals 1000 and 500 with quantities 10 and 5 give a mean of 100 at
    ''' the second row.
    ''' </summary>
    Private Sub SumUpto(ByVal Row As DataRowView)
        Dim i As Integer = 0
        Dim Total As Decimal = 0
        Dim Net As Decimal = 0
        Dim Value As Decimal = 0
        Dim Request As Decimal = 0
        For Each DRV As DataRowView In dtMain.DefaultView
            Dim dRow As dsFactor.ViwAccFactorFactorDetailRow = CType(DRV.Row, dsFactor.ViwAccFactorFactorDetailRow)
            Total += dRow.TotalPrice
            Net += dRow.NetPrice
            Value += dRow.Request
            Request += dRow.Value2
            i += 1
            If DRV Is Row Then Exit For
        Next
        lblSumTotal.Value = Total
        lblSumValue.Value = Value
        txtSumValue2.Value = Request
        If Value > 0 Then
            lblMeanNetPrice.Value = Total / Value
        Else
            lblMeanNetPrice.Value = 0
        End If
    End Sub

    Private Sub grdMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMain.DoubleClick
        If sender Is grdMain Then
            Dim hit As DataGridView.HitTestInfo = grdMain.HitTest(grdMain.PointToClient(Control.MousePosition).X, grdMain.PointToClient(Control.MousePosition).Y)
            ' Double-clicks outside a cell, or on the column bound to "selected" (compared
            ' case-insensitively), do nothing, so ticking a row does not open a factor. Callers
            ' that pass another sender skip this test.
            If hit.Type <> DataGridViewHitTestType.Cell OrElse grdMain.Columns(hit.ColumnIndex).DataPropertyName.ToLower = "selected" Then
                Exit Sub
            End If
        End If

        btnModify_Click(sender, e)
    End Sub
    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        If dtMain.DefaultView.Count > 0 AndAlso grdMain.CurrentRowIndex >= 0 Then
            Dim CurrentRow As dsFactor.ViwAccFactorFactorDetailRow = CType(dtMain.DefaultView(grdMain.CurrentRowIndex).Row, dsFactor.ViwAccFactorFactorDetailRow)
            ' Only rows with a positive ID open a factor; the event carries FactorID and Type for
            ' the handler to use.
            If CurrentRow.ID > 0 Then
                RaiseEvent ShowForm(Me, New FactorList.ShowFactorEvent(CurrentRow.FactorID, CurrentRow.Type))
            End If
        End If
    End Sub


    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        Close()
    End Sub

    Private Sub miModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miModify.Click
        btnModify_Click(sender, e)
    End Sub

    Private Sub miEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miEnd.Click
        btnEnd_Click(sender, e)
    End Sub


    Private Sub FactorReport_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles MyBase.PreviewKeyDown
        ' Forwards keys pressed at form level to the grid's own key handler.
        grdMain.azDataGridViw_KeyDown(sender, New KeyEventArgs(e.KeyData))
    End Sub
    Private Sub grdMain_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles grdMain.PreviewKeyDown
    End Sub

    ''' <summary>
    ''' Walks the view by index, converting each Georgian date to a Persian string whose century
    ''' form depends on TarikhBaGharn, and sets PersonName from the account matched by the four
    ''' person IDs. PersonName is left unchanged when no account is found or its title is null.
    ''' </summary>
    Private Sub AfterLoad()
        If dtMain Is Nothing Then Return
        Dim i As Integer = 0
        Dim pd As New PersianDate
        While i < dtMain.DefaultView.Count
            Dim DRV As DataRowView = CType(dtMain.DefaultView(i), DataRowView)
            If DRV Is Nothing Then Exit While
            Dim Row As dsFactor.ViwAccFactorFactorDetailRow = CType(DRV.Row, dsFactor.ViwAccFactorFactorDetailRow)
            pd.GeorgianValue = Row._Date
            Row.DatePer = pd.Value(True, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
            Dim AccRow As dsAccounts.AccListRow = FindAccListRow(Row.PersonTotalID, Row.PersonControlID, Row.PersonDetailID1, Row.PersonDetailID2, True, False)
            If AccRow IsNot Nothing Then
                If Not AccRow.IsTitleNull Then Row.PersonName = AccRow.Title
            End If
            i += 1
        End While
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim Opt As New PrinterOptions
        With Opt
            .rbA4Portrait.Enabled = True
			.rbA4Landscape.Enabled = True
			.rbA4Landscape.IsChecked = True
			.rbA3Portrait.Enabled = True
            .cbUseAlternate.Enabled = False
            .gbPrintRegion.Enabled = True
            ' Print-only mode forces all rows and the default sort; interactively, "print
            ' selected" is preselected when the grid has selected rows.
            If PrintOnly Then
                .rbPrintAll.IsChecked = True
                .gbPrintRegion.Enabled = False
                .rbSortAsDefault.IsChecked = True
                .gbSortOn.Enabled = False
            Else
                .gbSortOn.Enabled = True
                If grdMain.IsAnySelected Then
                    .rbPrintSelected.IsChecked = True
                Else
                    .rbPrintAll.IsChecked = True
                End If
            End If
            If .ShowDialog = DialogResult.OK Then
                Dim PP As New FactorReportPrint
                With PanelForm
                    ' The view sort is reset only for the default sort option; otherwise it stays
                    ' as it is.
                    If Opt.rbSortAsDefault.IsChecked Then
                        dtMain.DefaultView.Sort = "Date, WareOutID, Number"
                    End If
                    ' The report type comes from the panel's grouping options, not from _Type:
                    ' person-order first, then order-person, otherwise person.
                    PP.ShowReport(lblTitle.Text, dtMain, Opt, IIf(PanelForm.rbGroupByPersonOrder.Checked, AccTypes.FactorReportType.PersonOrder, IIf(PanelForm.rbGroupByOrder.Checked, AccTypes.FactorReportType.OrderPerson, AccTypes.FactorReportType.Person)), "", acOrder.Text, acPerson.Text, .cbUseUnit2.Checked)
					' Refresh runs only when the form is actually displayed.
					If PrintOnly = False Then Refresh()
				End With
            End If
        End With
    End Sub

    Private Sub miPrintList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miPrintList.Click
        btnPrint_Click(sender, e)
    End Sub

    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        grdMain.ExportExcel(lblTitle.Text, True, True)
    End Sub

    ''' <summary>
    ''' Builds a RowFilter across many columns. p and y are two normalized forms of the text, l is
    ''' the raw text escaped for LIKE, and q only has its quotes doubled, for exact matches on
    ''' Number and UserNumber. Numeric columns are converted to strings so LIKE can be applied to
    ''' them.
    ''' </summary>
    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        If txtSearch.Text.Trim <> "" Then
            Dim p As String = EscapeLike(Language.StandardText(txtSearch.Text.Trim, True, False))
            Dim y As String = EscapeLike(Language.StandardText(txtSearch.Text.Trim, True, True))
            Dim l As String = EscapeLike(txtSearch.Text.Trim)
            Dim q As String = txtSearch.Text.Trim.Replace("'", "''")
            dtMain.DefaultView.RowFilter =
                    "PersonName like '%" & p & "%' OR PersonName like '%" & y & "%' " &
                    " OR Convert(TotalPrice, 'System.String') like '%" & l & "%' " &
                    " OR Convert(NetPrice, 'System.String') like '%" & l & "%' " &
                    " OR Convert(Number, 'System.String') = '" & q & "' " &
                    " OR Convert(Request, 'System.String') like '%" & l & "%' " &
                    " OR DatePer like '%" & l & "%' " &
                    " OR VizitorName like '%" & p & "%' OR VizitorName like '%" & y & "%' " &
                    " OR Description like '%" & p & "%' OR Description like '%" & y & "%' " &
                    " OR SellTypeName like  '%" & p & "%' OR SellTypeName like '%" & y & "%' " &
                    " OR OrderCode like '%" & l & "%'" &
                    " OR OrderName like '%" & p & "%' OR OrderName like '%" & y & "%' " &
                    " OR Convert(UserNumber, 'System.String') = '" & q & "' "
        Else
            ' An empty or blank search removes the filter and shows every row again.
            dtMain.DefaultView.RowFilter = ""
        End If
    End Sub

    ''' <summary>
    ''' Escapes text for a DataView LIKE pattern: brackets, * and % are wrapped in brackets so they
    ''' match literally, and single quotes are doubled. For example, 50% becomes 50[%].
    ''' </summary>
    Private Shared Function EscapeLike(ByVal s As String) As String
        Dim sb As New System.Text.StringBuilder()
        For Each c As Char In s
            If c = "["c OrElse c = "]"c OrElse c = "*"c OrElse c = "%"c Then
                sb.Append("[").Append(c).Append("]")
            ElseIf c = "'"c Then
                sb.Append("''")
            Else
                sb.Append(c)
            End If
        Next
        Return sb.ToString()
    End Function

    Private Sub miShowDoc_Click(sender As Object, e As EventArgs) Handles miShowDoc.Click
        ' Both document columns follow the menu item's checked state.
        dgcDocNum.Visible = miShowDoc.Checked
        dgcDocDatePer.Visible = miShowDoc.Checked
    End Sub

	Private Sub miShowOrderDoc_Click(sender As Object, e As EventArgs) Handles miShowOrderDoc.Click
		dgcOrderNumber.Visible = miShowOrderDoc.Checked
		dgcOrderDocNumber.Visible = miShowOrderDoc.Checked
		dgcOrderDocDatePer.Visible = miShowOrderDoc.Checked
	End Sub

	Private Sub btnSaveTTMS_Click(sender As Object, e As EventArgs) Handles btnSaveTTMS.Click

	End Sub
End Class
