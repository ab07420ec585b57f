' Collects the options for a warehouse turnover and balance report, then either opens a
' WarehouseBalanceShow form or prints through WarehouseBalancePrint. On load, the panel sets its
' date, number and document ranges from the Warehouse and Document objects, and applies the
' current user's warehouse and price access. PrepareData reads the panel's controls directly and
' fills the AccWarehouseBalance table of a dsReports2 from a stored procedure. It then prices each
' row and, when requested, folds paired sell and buy document lines into the balances. Last, it
' sets the table's default view filter and sort. The check-box handlers keep the options
' consistent with one another, so PrepareData can assume combinations such as order point only
' with count-only.
Imports AccWin.AccTools
Imports AccWinData
Imports FenletorLib
Imports System.Data.SqlClient

Public Class WarehouseBalancePanel
    ''' <summary>
    ''' Both date boxes get the company's calendar flag and mask. Only the To box is compared,
    ''' because the two boxes are set together and so always carry the same mask.
    ''' </summary>
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If txtDateTo.Mask <> AccWin.AccTools.SharedData.AppConfig.Company.TarikhMask Then
            txtDateTo.IsShamsi = AccWin.AccTools.SharedData.AppConfig.Company.TarikhShamsi
            txtDateTo.Mask = AccWin.AccTools.SharedData.AppConfig.Company.TarikhMask
            txtDateFrom.IsShamsi = AccWin.AccTools.SharedData.AppConfig.Company.TarikhShamsi
            txtDateFrom.Mask = AccWin.AccTools.SharedData.AppConfig.Company.TarikhMask
        End If
    End Sub

    ''' <summary>
    ''' The early exit keeps the designer from running the configuration and database lookups below.
    ''' </summary>
    Private Sub Warehouse_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If DesignMode = True Then Exit Sub
        ' The caption of the count-only box and the price label both include the company's price
        ' unit.
        cbCountOnly.Text = "تعدادی(موجودی " & SharedData.AppConfig.Company.PriceUnit & " محاسبه نشود)"
        Label5.Text = SharedData.AppConfig.Company.PriceUnit & "ی:"

        ' The combo index is used as the warehouse number: the selection handler copies
        ' SelectedIndex into txtWarehouse, and PrepareData sends that value as @WarehouseNo.
        Warehouse.FillWarehouseList(cbWarehouse, True, False, "")
        txtWarehouse.Maximum = SharedData.AppConfig.Warehouse.MaxWarehouseCount
        ' Choosing index 0 raises SelectedIndexChanged. Through its access check, this brings
        ' txtWarehouse to 0, which also enables grouping by warehouse.
        cbWarehouse.SelectedIndex = 0
        btnPrint.Enabled = True
        btnShow.Enabled = True
        miPrint.Enabled = btnPrint.Enabled
        miShow.Enabled = btnShow.Enabled
        If SharedData.HasSystemAccess(SharedData.SystemAccessType.AccWarehouseMean) = True Then
            pnlMeanType.Visible = True
        Else
            pnlMeanType.Visible = False
        End If
        txtWarehouse.Maximum = SharedData.AppConfig.Warehouse.MaxWarehouseCount

        ' The Warehouse object is disposed at the end of the block, and the wait cursor covers the
        ' range queries inside it.
        Using FinDoc As New Warehouse

            Cursor = Cursors.WaitCursor

            ' The default date range runs from the first to the last warehouse date that the
            ' Warehouse object reports.
            txtDateTo.DateValue = New PersianDate(FinDoc.GetLastDate(""))

            txtDateFrom.DateValue = New PersianDate(FinDoc.GetFirstDate(""))
            ' A year of 0 means no date came back, so a fresh PersianDate is used instead.
            If txtDateFrom.DateValue.Year = 0 Then
                txtDateFrom.DateValue = New PersianDate
            End If
            If txtDateTo.DateValue.Year = 0 Then
                txtDateTo.DateValue = New PersianDate
            End If


            ' The number range runs from 0 to the last warehouse number, and both boxes share
            ' these limits. From starts at the minimum and To at the maximum, so the default
            ' covers every number; for example, a last number of 120 gives 0 to 120.
            txtNumFrom.Minimum = 0
            txtNumFrom.Maximum = FinDoc.GetLastNumber()
            txtNumTo.Minimum = txtNumFrom.Minimum
            txtNumTo.Maximum = txtNumFrom.Maximum
            txtNumFrom.Value = txtNumFrom.Minimum
            txtNumTo.Value = txtNumFrom.Maximum

            ' The accounting document range is set up the same way, from 0 to
            ' Document.GetLastNumber.
            Using Doc As New Document

                txtDocFrom.Minimum = 0
                txtDocFrom.Maximum = Doc.GetLastNumber()
                txtDocTo.Minimum = txtDocFrom.Minimum
                txtDocTo.Maximum = txtDocFrom.Maximum
                txtDocFrom.Value = txtDocFrom.Minimum
                txtDocTo.Value = txtDocFrom.Maximum

            End Using

            Cursor = Cursors.Default

        End Using

        ' Price access is a bit test on the user's warehouse access flags. Without it, the price
        ' options are hidden and count-only is forced, so PrepareData zeroes every price column.
        Dim HasPriceAccess As Boolean = (PublicValues.CurUser.Access.Warehouse And FinancialAccess.Price) > 0
        cbCountOnly.Visible = HasPriceAccess
        pnlMeanType.Visible = HasPriceAccess
        ' Checking the box raises cbCountOnly_CheckedChanged, which disables the mean panel and
        ' enables the order-point options.
        If Not HasPriceAccess Then cbCountOnly.Checked = True

        cbWarehouse.Searchable = SharedData.AppConfig.Warehouse.SearchWareNames
    End Sub

    ''' <summary>
    ''' The combo and txtWarehouse are kept in step. The guard stops the handler from acting again
    ''' when the revert below re-raises the event with equal values.
    ''' </summary>
    Private Sub cbWarehouse_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbWarehouse.SelectedIndexChanged
        If txtWarehouse.Value <> cbWarehouse.SelectedIndex Then
            ' A warehouse the user may not access is refused with a message listing the allowed
            ' warehouses, and the combo goes back to the previous number held in txtWarehouse.
            If Not Common.HasWarehouseAccess(cbWarehouse.SelectedIndex) Then
                AzMsgBox.Show("شما فقط به انبارهای «" & PublicValues.CurUser.Access.Warehouses.Trim() & "» دسترسی دارید", "دسترسی")
                cbWarehouse.SelectedIndex = txtWarehouse.Value
                Exit Sub
            End If
            txtWarehouse.Value = cbWarehouse.SelectedIndex
        End If
    End Sub
    ''' <summary>
    ''' One handler serves all three range radio buttons and enables only the panel that matches the
    ''' checked mode.
    ''' </summary>
    Private Sub rbByDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbByNum.CheckedChanged, rbByDate.CheckedChanged, rbByDoc.CheckedChanged

        pnlByDate.Enabled = rbByDate.Checked
        pnlByNum.Enabled = rbByNum.Checked
        pnlByDoc.Enabled = rbByDoc.Checked
    End Sub

    ''' <summary>
    ''' btnShow_Click stops when this returns False. As written, it returns True for every state of
    ''' the panel.
    ''' </summary>
    Private Function ValidateOk() As Boolean

        Return True

    End Function

    ''' <summary>
    ''' Document requests from the show forms this panel opens are raised again through this event,
    ''' so the panel's host can handle them.
    ''' </summary>
    Public Event ShowDocument As LedgerShow.ShowDocHandler

    Private Sub frmWarehouseBalancePanel_ShowDocument(ByVal sender As Object, ByVal e As LedgerShow.ShowDocEvent)
        RaiseEvent ShowDocument(sender, e)
    End Sub

    ''' <summary>
    ''' Each click opens a new, non-modal WarehouseBalanceShow as an MDI child of this panel's
    ''' parent, owned by the panel. Its ShowDocument event is wired first, so document requests
    ''' bubble up through this panel.
    ''' </summary>
    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click

        If ValidateOk() = False Then Exit Sub
        Dim CurWareBalanceShow As New WarehouseBalanceShow
        AddHandler CurWareBalanceShow.ShowDocument, AddressOf frmWarehouseBalancePanel_ShowDocument
        CurWareBalanceShow.MdiParent = MdiParent
        CurWareBalanceShow.Show(Me)

    End Sub

    ''' <summary>
    ''' The method is public and reads its sender's form. It must be given a Button, because the
    ''' sender is cast to Button and FindForm picks the print-region defaults and the selected rows
    ''' to copy.
    ''' </summary>
    Public Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Dim PrintOpt As New AccTools.PrinterOptions
        ' Both letter paper layouts are enabled, and A4 landscape is preselected.
        PrintOpt.SetEnablePaper(AccTools.PrinterOptions.PaperType.LetterLandscape, True)
        PrintOpt.SetEnablePaper(AccTools.PrinterOptions.PaperType.LetterPotrait, True)
        PrintOpt.rbA4Landscape.IsChecked = True
        PrintOpt.cbUseAlternate.Enabled = True
        PrintOpt.cbMultiLine.Enabled = True
        PrintOpt.gbPrintRegion.Enabled = True
        ' When called from a BalanceShow form, "print selected" is preselected while that form
        ' shows its selection-sum panel; otherwise "print all" is preselected.
        If CType(sender, Button).FindForm.GetType() Is GetType(BalanceShow) Then
            PrintOpt.gbPrintRegion.Enabled = True
            If CType(CType(sender, Button).FindForm, BalanceShow).pnlSelectionSum.Visible = True Then
                PrintOpt.rbPrintSelected.IsChecked = True
            Else
                PrintOpt.rbPrintAll.IsChecked = True
            End If

        End If

        ' The data is prepared only after the dialog returns OK, so cancelling runs no queries.
        If PrintOpt.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Dim Rp As New WarehouseBalancePrint
            Dim ReportTitle, FromDate, ToDate, CriteriaTitle1, CriteriaTitle2, SumText, MeanTitle As String
            ' A new dataset is filled from this panel's current options, not from the data already
            ' shown in the calling form.
            Dim ds As New dsReports2
            PrepareData(ds)
            ReportTitle = "گردش و موجودی انبار"
            ' The criteria captions name the selected goods account, or all goods when no account
            ' is selected.
            If acAccount.SelectedRow IsNot Nothing Then
                Dim RowTemp As dsAccounts.AccListRow = acAccount.SelectedRow
                CriteriaTitle1 = "نـام كـالا:" & RowTemp.Title
                CriteriaTitle2 = "كـد كالا:" & RowTemp.Code
                RowTemp = Nothing

            Else
                CriteriaTitle1 = "نـام كـالا: همه"
                CriteriaTitle2 = "كـد كالا:"
            End If
            ' The range captions follow the active mode. Dates are formatted with the company's
            ' calendar and century settings and a slash separator.
            If rbByDate.Checked Then
                FromDate = "از تاریخ: " & txtDateFrom.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
                ToDate = "تا تاریخ: " & txtDateTo.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
            ElseIf rbByNum.Checked Then
                FromDate = "از شماره:" & txtNumFrom.Value
                ToDate = "تا شماره:" & txtNumTo.Value
            Else
                FromDate = "از سند:" & txtDocFrom.Value
                ToDate = "تا سند:" & txtDocTo.Value
            End If
            ' With order points shown, the sum and mean captions describe the order point.
            ' Otherwise they name the price basis chosen in the mean panel, with the default mean
            ' as the fallback.
            If cbShowOrderPoint.Checked Then
                SumText = "نقطه سفارش"
                MeanTitle = "مانده به نقطه سفارش"
            Else
                If rbRialByOutput.Checked Then
                    SumText = SharedData.AppConfig.Company.PriceUnit & "ی صادره‌ها"
                    MeanTitle = "میانگین صادره‌ها"
                ElseIf rbRialByOutputMean.Checked Then
                    SumText = SharedData.AppConfig.Company.PriceUnit & "ی مانده بر اساس صادره‌ها"
                    MeanTitle = "میانگین صادره‌ها"
                ElseIf rbRialByWarePrice.Checked Then
                    SumText = SharedData.AppConfig.Company.PriceUnit & "ی انبار"
                    MeanTitle = "فی انبار"
                ElseIf rbRialBySellPrice.Checked Then
                    SumText = SharedData.AppConfig.Company.PriceUnit & "ی فروش"
                    MeanTitle = "فی فروش"
                Else
                    SumText = "موجودی " & SharedData.AppConfig.Company.PriceUnit & "ی"
                    MeanTitle = "میانگین"
                End If
            End If
            ' The jumps to label 1 skip copying the selection unless the caller is a
            ' WarehouseBalanceShow with at least one selected grid row.
            If Not CType(sender, Button).FindForm.GetType Is GetType(WarehouseBalanceShow) Then GoTo 1
            If Not CType(CType(sender, Button).FindForm, WarehouseBalanceShow).grdMain.IsAnySelected Then GoTo 1
            ' Each selected row of the show form's data is matched in the new dataset by AccCode
            ' and WarehouseNo, and the match is marked Selected. Exactly one match is expected.
            ' Zero or several matches show an error message, and the loop goes on with the next
            ' row.
            For Each OrgRow As dsReports2.AccWarehouseBalanceRow In CType(CType(sender, Button).FindForm, WarehouseBalanceShow).dsMain.AccWarehouseBalance.Select("Selected")
                Dim RepRows() As dsReports2.AccWarehouseBalanceRow = CType(ds.AccWarehouseBalance.Select("AccCode='" & OrgRow.AccCode & "' AND WarehouseNo=" & OrgRow.WarehouseNo), dsReports2.AccWarehouseBalanceRow())
                If RepRows.Length = 1 Then
                    RepRows(0).Selected = True
                Else
                    AzMsgBox.Show("اطلاعات، آنگونه كه پیش بینی شده است، نیستند." & vbCrLf & vbCrLf & "لطفاً این اشكال را گزارش نمایید.", "خطا در گزارش")
                End If
            Next
1:          Rp.ShowReport(ReportTitle, ds.AccWarehouseBalance, FromDate, ToDate, CriteriaTitle1, CriteriaTitle2, PrintOpt, MdiParent, SumText, MeanTitle, cbCountOnly.Checked)

        End If

    End Sub

    ''' <summary>
    ''' btnShow_Click does not use its sender, so the menu item's own sender is passed on.
    ''' </summary>
    Private Sub miShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miShow.Click
        btnShow_Click(sender, e)
    End Sub

    ''' <summary>
    ''' btnPrint is passed as the sender because btnPrint_Click casts its sender to Button and calls
    ''' FindForm on it.
    ''' </summary>
    Private Sub miPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miPrint.Click
        btnPrint_Click(btnPrint, e)
    End Sub

    ''' <summary>
    ''' Focus goes to the account title box when account selection is enabled, and to the start date
    ''' otherwise.
    ''' </summary>
    Private Sub Warehouse_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If acAccount.Enabled = True Then
            acAccount.txtTitle.Focus()
        Else
            txtDateFrom.Focus()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Uses the application's main connection.
    ''' </summary>
    Public Sub PrepareData(ByRef ds As dsReports2)
        PrepareData(ds, SharedData.MainConnection)

    End Sub

    ''' <summary>
    ''' The account code passed on is the selected account's Code, or an empty string when no
    ''' account is selected.
    ''' </summary>
    Public Sub PrepareData(ByRef ds As dsReports2, ByVal Conn As Data.SqlClient.SqlConnection)
        Dim AccCode As String
        If acAccount.SelectedRow Is Nothing Then
            AccCode = ""
        Else
            AccCode = CType(acAccount.SelectedRow, dsAccounts.AccListRow).Code
        End If
        PrepareData(ds, Conn, AccCode)

    End Sub


    ''' <summary>
    ''' Runs in order: configure and fill the balance table, build a filter for the document view,
    ''' price the rows, optionally merge paired sell and buy lines, then set order points, means,
    ''' the view filter and the sort. Each step reads the results of the one before.
    ''' </summary>
    Public Sub PrepareData(ByRef ds As dsReports2, ByVal Conn As Data.SqlClient.SqlConnection, ByVal AccCode As String)

        ' The same command object serves both stored procedures, so its named parameter collection
        ' must fit both. Indexing a name that is missing from the collection throws.
        If cbGroupByWarehouse.Checked = True Then
            daAccWarehouseBalance.SelectCommand.CommandText = "dbo.AccWarehouseBalanceWareNo"
        Else
            daAccWarehouseBalance.SelectCommand.CommandText = "dbo.AccWarehouseBalance"
        End If

        daAccWarehouseBalance.SelectCommand.Connection = Conn
        ' The command timeout is taken from the connection's timeout.
        daAccWarehouseBalance.SelectCommand.CommandTimeout = Conn.ConnectionTimeout
        ' @ByDate is 1 in date mode, 0 in number mode, and DBNull in document mode.
        If rbByDate.Checked Then daAccWarehouseBalance.SelectCommand.Parameters("@ByDate").Value = 1 Else If rbByNum.Checked Then daAccWarehouseBalance.SelectCommand.Parameters("@ByDate").Value = 0 Else daAccWarehouseBalance.SelectCommand.Parameters("@ByDate").Value = DBNull.Value
        ' Both date parameters are sent in every mode.
        daAccWarehouseBalance.SelectCommand.Parameters("@StartDate").Value = txtDateFrom.DateValue.GeorgianValue.Date
        ' The end bound is moved 86399.9 seconds, that is 23 h 59 min 59.9 s, past midnight of the
        ' last day.
        daAccWarehouseBalance.SelectCommand.Parameters("@EndDate").Value = txtDateTo.DateValue.GeorgianValue.Date.AddSeconds(86399.9)
        ' Number mode sends the warehouse number range. Date and document modes both send the
        ' document range.
        If rbByNum.Checked Then
            daAccWarehouseBalance.SelectCommand.Parameters("@StartNum").Value = txtNumFrom.Value
            daAccWarehouseBalance.SelectCommand.Parameters("@EndNum").Value = txtNumTo.Value
        Else
            daAccWarehouseBalance.SelectCommand.Parameters("@StartNum").Value = txtDocFrom.Value
            daAccWarehouseBalance.SelectCommand.Parameters("@EndNum").Value = txtDocTo.Value
        End If
        ' Multilevel sends -1 as @TotalID. Otherwise @TotalID starts at 0 and is replaced by the
        ' selected account's IDs and code when an account is chosen.
        If cbMultilevel.Checked Then

            daAccWarehouseBalance.SelectCommand.Parameters("@TotalID").Value = -1
        Else
            daAccWarehouseBalance.SelectCommand.Parameters("@TotalID").Value = 0
            If acAccount.SelectedRow IsNot Nothing Then
                Dim acRow As dsAccounts.AccListRow = CType(acAccount.SelectedRow, dsAccounts.AccListRow)
                daAccWarehouseBalance.SelectCommand.Parameters("@TotalID").Value = acRow.TotalID
                daAccWarehouseBalance.SelectCommand.Parameters("@ControlID").Value = acRow.ControlID
                daAccWarehouseBalance.SelectCommand.Parameters("@DetailID").Value = acRow.DetailID1
                daAccWarehouseBalance.SelectCommand.Parameters("@ParentCode").Value = AccCode

                acRow = Nothing

            End If
        End If

        ' The three check states map to three @Flags values, matching the captions set in
        ' cbShowNote_CheckStateChanged: -8 when unchecked, the Note flag when checked, and 0 when
        ' indeterminate.
        If cbShowNote.CheckState = CheckState.Unchecked Then
            daAccWarehouseBalance.SelectCommand.Parameters("@Flags").Value = -8L
        ElseIf cbShowNote.CheckState = CheckState.Checked Then
            daAccWarehouseBalance.SelectCommand.Parameters("@Flags").Value = Warehouse.WareFlag.Note
        Else
            daAccWarehouseBalance.SelectCommand.Parameters("@Flags").Value = 0
        End If

        daAccWarehouseBalance.SelectCommand.Parameters("@WarehouseNo").Value = txtWarehouse.Value
        ' The user's allowed warehouses are sent as a comma list, made by replacing the separator
        ' letter; for example, 1و3 becomes 1,3.
        daAccWarehouseBalance.SelectCommand.Parameters("@WarehouseNums").Value = PublicValues.CurUser.Access.Warehouses.Replace("و", ",")

        ' Constraints are relaxed so that the fill and the rows added later are not rejected.
        ' Clearing first keeps repeated calls from piling rows onto an earlier result.
        ds.EnforceConstraints = False
        ds.AccWarehouseBalance.Clear()
        daAccWarehouseBalance.Fill(ds.AccWarehouseBalance)
        ' When the user has a not-view filter, each row's title is replaced with the title of the
        ' account list row found from its Order IDs. A row whose account is not found keeps its
        ' fetched title.
        If PublicValues.CurUser.Access.AccountNotViewFilter.Trim.Length > 0 Then
            For Each NewRow As dsReports2.AccWarehouseBalanceRow In ds.AccWarehouseBalance
                Try
                    Dim dsAccListRow As dsAccounts.AccListRow = SharedData.FindAccListRow(CLng(NewRow("OrderTotalID")), CLng(NewRow("OrderControlID")), CLng(NewRow("OrderDetailID1")), CLng(NewRow("OrderDetailID2")), False, True)
                    If dsAccListRow IsNot Nothing Then
                        If NewRow.Title <> dsAccListRow.Title Then
                            NewRow.Title = dsAccListRow.Title
                        End If
                    End If
                Catch ex As Exception

                End Try
            Next
        End If
        ' The filter for the sell and buy view is a half-open date range. A To date of day D gives
        ' an upper bound of midnight of D+1, and style 111 reads the yyyy/MM/dd text. Outside date
        ' mode, the filter uses the warehouse number range, in document mode too.
        Dim StrWhere As String = String.Empty
        If rbByDate.Checked Then
            StrWhere = " DocDate >=  Convert(datetime,'" & txtDateFrom.DateValue.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111) AND DocDate < Convert(datetime,'" & txtDateTo.DateValue.GeorgianValue.AddDays(1).ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111)"
        Else
            StrWhere = " Number >= " & txtNumFrom.Value & " AND Number <=" & txtNumTo.Value
        End If
        ' The selected account narrows the view by TotalID, plus each lower level whose ID is
        ' above zero.
        If acAccount.SelectedRow IsNot Nothing Then

            Dim acRow As dsAccounts.AccListRow = CType(acAccount.SelectedRow, dsAccounts.AccListRow)
            StrWhere &= " AND TotalID=" & acRow.TotalID
            If acRow.ControlID > 0 Then StrWhere &= " AND ControlID=" & acRow.ControlID
            If acRow.DetailID1 > 0 Then StrWhere &= " AND DetailID1=" & acRow.DetailID1
            If acRow.DetailID2 > 0 Then StrWhere &= " AND DetailID2=" & acRow.DetailID2

            acRow = Nothing

        End If

        ' Count-only zeroes the unit price and value of every fetched row.
        If cbCountOnly.Checked Then
            For Each NewRow As dsReports2.AccWarehouseBalanceRow In ds.AccWarehouseBalance
                NewRow.Mean = 0
                NewRow.RialRemRequest = 0
            Next
        Else
            For Each NewRow As dsReports2.AccWarehouseBalanceRow In ds.AccWarehouseBalance
                Dim RialRemRequest, Mean, Request As Decimal
                ' Rows are priced from the account list row found by AccCode. The results are read
                ' back from RialRemRequest, Mean and Request.
                Dim AccRow As dsAccounts.AccListRow = SharedData.FindAccListRow(NewRow.AccCode, True)
                If AccRow IsNot Nothing Then
                    If rbRialByOutput.Checked Then
                        Warehouse.ComputeNetPrice(AccRow, txtDateTo.DateValue.GeorgianValue, RialRemRequest, Mean, Request, AccConfigurationValues.WarehouseMeanTypes.ByOutput, 0, txtWarehouse.Value, Nothing)
                    ElseIf rbRialByOutputMean.Checked Then
                        Warehouse.ComputeNetPrice(AccRow, txtDateTo.DateValue.GeorgianValue, RialRemRequest, Mean, Request, AccConfigurationValues.WarehouseMeanTypes.ByOutputMean, 0, txtWarehouse.Value, Nothing)
                    ElseIf rbRialByWarePrice.Checked Then
                        ' For ware and sell prices, Mean is set to 1 so that the guard below keeps
                        ' Request, which holds the unit price.
                        Mean = 1
                        Request = Warehouse.GetWareInfoWarePrice(AccRow, "", 0, 0, 0, "", 0)
                    ElseIf rbRialBySellPrice.Checked Then
                        Mean = 1
                        Request = Warehouse.GetWareInfoSellPrice(AccRow, "", 0, 0, 0, "", 0)
                    Else
                        ' The default choice prices the row with the company's configured mean
                        ' type.
                        Warehouse.ComputeNetPrice(AccRow, txtDateTo.DateValue.GeorgianValue, RialRemRequest, Mean, Request, SharedData.AppConfig.Warehouse.MeanType, 0, txtWarehouse.Value, Nothing)
                    End If
                    ' A mean of zero or below zeroes the unit price and so, in the
                    ' price-times-quantity modes, the row value too.
                    If Mean <= 0 Then Request = 0
                    ' For the default mean and the two price modes, the value is unit price times
                    ' remaining quantity; for example, 2.5 × 40 gives 100. The two output modes
                    ' take the total computed by ComputeNetPrice.
                    If rbRialByMean.Checked OrElse rbRialByWarePrice.Checked OrElse rbRialBySellPrice.Checked Then
                        NewRow.RialRemRequest = Request * NewRow.RemRequest
                    Else
                        NewRow.RialRemRequest = RialRemRequest
                    End If
                    ' The Mean column holds the unit price, rounded to the warehouse decimal
                    ' count.
                    NewRow.Mean = Math.Round(Request, SharedData.AppConfig.Warehouse.Decimals)
                Else
                    ' A row whose account is not in the account list gets zero prices, red text
                    ' and an error message.
                    NewRow.Mean = 0
                    NewRow.RialRemRequest = 0
                    NewRow.ForeColor = AccToolsSettings.ListSelectionColorRed.ToArgb
                    NewRow.ErrorText = "حساب یافت نشد."
                End If
                NewRow.RialRemRequest = Math.Round(NewRow.RialRemRequest, SharedData.AppConfig.Warehouse.Decimals)
            Next

        End If

        ' The WHERE and ORDER BY clauses are appended to the designer's command text for this fill
        ' only. The Finally block restores the text, so a later call appends to the original text
        ' and not to the extended one.
        If cbIncludeSellAndBuy.Checked = True Then
            daViwSellAndBuyForm1Document.SelectCommand.Connection = Conn
            daViwSellAndBuyForm1Document.SelectCommand.CommandTimeout = Conn.ConnectionTimeout
            Dim SelectCommandText As String = daViwSellAndBuyForm1Document.SelectCommand.CommandText
            Try
                With daViwSellAndBuyForm1Document.SelectCommand
                    ' The ordering keeps the two lines of one entry next to each other, which the
                    ' pairing loop below depends on when it compares row i with row i+1.
                    .CommandText &= " Where " & StrWhere & " Order By Number, ShowOrder, DocItemID"
                    ds.EnforceConstraints = False
                    ds.ViwSellAndBuyForm1Document.Clear()
                    daViwSellAndBuyForm1Document.Fill(ds.ViwSellAndBuyForm1Document)
                End With
            Finally
                daViwSellAndBuyForm1Document.SelectCommand.CommandText = SelectCommandText
            End Try
            ' These variables live outside the loop, so a value a branch does not set carries over
            ' from the previous iteration. ReuseRow carries one step's result into the next.
            Dim DocDate As New PersianDate
            Dim Debit2, Credit2, AdvancedDebit2, AdvancedCredit2, RialRemRequest As Decimal
            Dim NextAccListRow, OrgAccListRow As dsAccounts.AccListRow
            Dim ReuseRow As Boolean = False
            Dim i As Integer
            Do While i < ds.ViwSellAndBuyForm1Document.Count
                Dim OrgRow As dsReports2.ViwSellAndBuyForm1DocumentRow = ds.ViwSellAndBuyForm1Document(i)
                Dim NextOrgRow As dsReports2.ViwSellAndBuyForm1DocumentRow
                If i < ds.ViwSellAndBuyForm1Document.Count - 1 Then
                    NextOrgRow = ds.ViwSellAndBuyForm1Document(i + 1)
                Else
                    NextOrgRow = Nothing
                End If
                Dim ErrorInNote As Boolean = False
                ' Two neighbouring rows form a pair when they share the entry number and all four
                ' account IDs and their debit and credit amounts are swapped. A pair consumes two
                ' rows.
                If Not NextOrgRow Is Nothing AndAlso OrgRow.Credit = NextOrgRow.Debit AndAlso OrgRow.Debit = NextOrgRow.Credit AndAlso OrgRow.Number = NextOrgRow.Number AndAlso OrgRow.TotalID = NextOrgRow.TotalID AndAlso OrgRow.ControlID = NextOrgRow.ControlID AndAlso OrgRow.DetailID1 = NextOrgRow.DetailID1 AndAlso OrgRow.DetailID2 = NextOrgRow.DetailID2 Then
                    i += 2
                    ' When the first row's account equals its document account, the goods
                    ' quantities are taken from that row. A zero debit books the quantity as
                    ' outgoing, otherwise as incoming. With F9ValuesInDocs set, the incoming value
                    ' is the debit amount; otherwise it is quantity times price, for example 10 ×
                    ' 3 gives 30.
                    If OrgRow.TotalID = OrgRow.DocTotalID AndAlso OrgRow.ControlID = OrgRow.DocControlID AndAlso OrgRow.DetailID1 = OrgRow.DocDetailID1 AndAlso OrgRow.DetailID2 = OrgRow.DocDetailID2 Then
                        NextAccListRow = SharedData.FindAccListRow(NextOrgRow.DocTotalID, NextOrgRow.DocControlID, NextOrgRow.DocDetailID1, NextOrgRow.DocDetailID2, False, True)
                        OrgAccListRow = SharedData.FindAccListRow(OrgRow.DocTotalID, OrgRow.DocControlID, OrgRow.DocDetailID1, OrgRow.DocDetailID2, False, True)
                        If OrgRow.IsNull("Value2") Then OrgRow.Value2 = 0
                        If OrgRow.Debit = 0 Then
                            Debit2 = 0
                            AdvancedDebit2 = 0
                            Credit2 = OrgRow.Value
                            AdvancedCredit2 = OrgRow.Value2
                            If SharedData.AppConfig.Warehouse.F9ValuesInDocs Then
                                RialRemRequest = 0
                            Else
                                RialRemRequest = 0
                            End If
                        Else
                            Debit2 = OrgRow.Value
                            AdvancedDebit2 = OrgRow.Value2
                            Credit2 = 0
                            AdvancedCredit2 = 0
                            If SharedData.AppConfig.Warehouse.F9ValuesInDocs Then
                                RialRemRequest = OrgRow.Debit
                            Else
                                RialRemRequest = OrgRow.Value * OrgRow.Price
                            End If
                        End If

                    ElseIf NextOrgRow.TotalID = NextOrgRow.DocTotalID AndAlso NextOrgRow.ControlID = NextOrgRow.DocControlID AndAlso NextOrgRow.DetailID1 = NextOrgRow.DocDetailID1 AndAlso NextOrgRow.DetailID2 = NextOrgRow.DocDetailID2 Then
                        NextAccListRow = SharedData.FindAccListRow(OrgRow.DocTotalID, OrgRow.DocControlID, OrgRow.DocDetailID1, OrgRow.DocDetailID2, False, True)
                        OrgAccListRow = SharedData.FindAccListRow(NextOrgRow.DocTotalID, NextOrgRow.DocControlID, NextOrgRow.DocDetailID1, NextOrgRow.DocDetailID2, False, True)
                        If NextOrgRow.IsNull("Value2") Then NextOrgRow.Value2 = 0
                        If NextOrgRow.Debit = 0 Then
                            Debit2 = 0
                            AdvancedDebit2 = 0
                            Credit2 = NextOrgRow.Value
                            AdvancedCredit2 = NextOrgRow.Value2
                            If SharedData.AppConfig.Warehouse.F9ValuesInDocs Then
                                RialRemRequest = 0
                            Else
                                RialRemRequest = 0
                            End If
                        Else
                            Debit2 = NextOrgRow.Value
                            AdvancedDebit2 = NextOrgRow.Value2
                            Credit2 = 0
                            AdvancedCredit2 = 0
                            If SharedData.AppConfig.Warehouse.F9ValuesInDocs Then
                                RialRemRequest = NextOrgRow.Debit
                            Else
                                RialRemRequest = NextOrgRow.Value * NextOrgRow.Price
                            End If
                        End If
                    Else '-----------Other Cases -------
                        ' In other cases, both document accounts must be found before any
                        ' quantities are set.
                        If OrgRow.IsNull("Value2") Then OrgRow.Value2 = 0
                        If NextOrgRow.IsNull("Value2") Then NextOrgRow.Value2 = 0
                        NextAccListRow = SharedData.FindAccListRow(NextOrgRow.DocTotalID, NextOrgRow.DocControlID, NextOrgRow.DocDetailID1, NextOrgRow.DocDetailID2, False, True)
                        OrgAccListRow = SharedData.FindAccListRow(OrgRow.DocTotalID, OrgRow.DocControlID, OrgRow.DocDetailID1, OrgRow.DocDetailID2, False, True)
                        If Not OrgAccListRow Is Nothing AndAlso Not NextAccListRow Is Nothing Then
                            ' For a Line-type first account, the quantities come from the first
                            ' row in the usual way.
                            If OrgAccListRow.Type = AccTypes.DocumentReturn.Line Then
                                If OrgRow.Debit = 0 Then
                                    Debit2 = 0
                                    AdvancedDebit2 = 0
                                    Credit2 = OrgRow.Value
                                    AdvancedCredit2 = OrgRow.Value2
                                    If SharedData.AppConfig.Warehouse.F9ValuesInDocs Then
                                        RialRemRequest = 0
                                    Else
                                        RialRemRequest = 0
                                    End If
                                Else
                                    Debit2 = OrgRow.Value
                                    AdvancedDebit2 = OrgRow.Value2
                                    Credit2 = 0
                                    AdvancedCredit2 = 0
                                    If SharedData.AppConfig.Warehouse.F9ValuesInDocs Then
                                        RialRemRequest = OrgRow.Debit
                                    Else
                                        RialRemRequest = OrgRow.Value * OrgRow.Price
                                    End If
                                End If
                            ElseIf OrgAccListRow.Type = AccTypes.DocumentReturn.Service AndAlso NextAccListRow.Type = AccTypes.DocumentReturn.Service Then
                                ' When both accounts are Service type, i is stepped back by one,
                                ' so with the earlier +2 the loop moves on by just one row; for
                                ' example, i goes from 4 to 5 rather than 6. The next row is then
                                ' examined again as a start, and ReuseRow keeps it from being
                                ' flagged as an error.
                                ReuseRow = True
                                i -= 1
                                NextAccListRow = OrgAccListRow
                                OrgAccListRow = SharedData.FindAccListRow(OrgRow.TotalID, OrgRow.ControlID, OrgRow.DetailID1, OrgRow.DetailID2, False, True)
                                If OrgRow.Debit = 0 Then
                                    Debit2 = 0
                                    AdvancedDebit2 = 0
                                    Credit2 = OrgRow.Value
                                    AdvancedCredit2 = OrgRow.Value2
                                    If SharedData.AppConfig.Warehouse.F9ValuesInDocs Then
                                        RialRemRequest = 0
                                    Else
                                        RialRemRequest = 0
                                    End If
                                Else
                                    Debit2 = OrgRow.Value
                                    AdvancedDebit2 = OrgRow.Value2
                                    Credit2 = 0
                                    AdvancedCredit2 = 0
                                    If SharedData.AppConfig.Warehouse.F9ValuesInDocs Then
                                        RialRemRequest = OrgRow.Debit
                                    Else
                                        RialRemRequest = OrgRow.Value * OrgRow.Price
                                    End If
                                End If
                            Else
                                ' Otherwise the two accounts are swapped, and the quantities come
                                ' from the first row.
                                Dim tempAccountListRow As dsAccounts.AccListRow = OrgAccListRow
                                OrgAccListRow = NextAccListRow
                                NextAccListRow = tempAccountListRow
                                If OrgRow.Debit = 0 Then
                                    Debit2 = 0
                                    AdvancedDebit2 = 0
                                    Credit2 = OrgRow.Value
                                    AdvancedCredit2 = OrgRow.Value2
                                    If SharedData.AppConfig.Warehouse.F9ValuesInDocs Then
                                        RialRemRequest = 0
                                    Else
                                        RialRemRequest = 0
                                    End If
                                Else
                                    Debit2 = OrgRow.Value
                                    AdvancedDebit2 = OrgRow.Value2
                                    Credit2 = 0
                                    AdvancedCredit2 = 0
                                    If SharedData.AppConfig.Warehouse.F9ValuesInDocs Then
                                        RialRemRequest = OrgRow.Debit
                                    Else
                                        RialRemRequest = OrgRow.Value * OrgRow.Price
                                    End If
                                End If
                            End If
                        End If
                    End If
                Else
                    ' An unpaired row advances the index by one. It is flagged as an entry error
                    ' unless the step before set ReuseRow.
                    i += 1
                    If ReuseRow = True Then
                        ReuseRow = False
                    Else
                        ErrorInNote = True
                    End If
                    NextAccListRow = SharedData.FindAccListRow(OrgRow.DocTotalID, OrgRow.DocControlID, OrgRow.DocDetailID1, OrgRow.DocDetailID2, False, True)
                    OrgAccListRow = SharedData.FindAccListRow(OrgRow.DocTotalID, OrgRow.DocControlID, OrgRow.DocDetailID1, OrgRow.DocDetailID2, False, True)
                    If Not OrgAccListRow Is Nothing AndAlso Not NextAccListRow Is Nothing Then
                        If OrgRow.IsNull("Value2") Then OrgRow.Value2 = 0
                        ' For a single row the direction is taken from the credit side: a zero
                        ' credit books the quantity as incoming. With F9ValuesInDocs set, a
                        ' nonzero credit uses the credit amount as the value.
                        If OrgRow.Credit = 0 Then
                            Debit2 = OrgRow.Value
                            AdvancedDebit2 = OrgRow.Value2
                            Credit2 = 0
                            AdvancedCredit2 = 0
                            If SharedData.AppConfig.Warehouse.F9ValuesInDocs Then
                                RialRemRequest = 0
                            Else
                                RialRemRequest = 0
                            End If
                        Else
                            Debit2 = 0
                            AdvancedDebit2 = 0
                            Credit2 = OrgRow.Value
                            AdvancedCredit2 = OrgRow.Value2
                            If SharedData.AppConfig.Warehouse.F9ValuesInDocs Then
                                RialRemRequest = OrgRow.Credit
                            Else
                                RialRemRequest = OrgRow.Value * OrgRow.Price
                            End If
                        End If
                    End If
                End If
                Dim NextTotalID, NextControlID, NextDetailID1, NextDetailID2 As Long
                Dim NextTitle As String
                If Not NextAccListRow Is Nothing Then
                    NextTotalID = NextAccListRow.TotalID
                    NextControlID = NextAccListRow.ControlID
                    NextDetailID1 = NextAccListRow.DetailID1
                    NextDetailID2 = NextAccListRow.DetailID2
                    NextTitle = NextAccListRow.Title
                End If
                Dim TempTitle As String
                Dim NewAccWarehouseBalanceRow As dsReports2.AccWarehouseBalanceRow
                Dim TempAccListRow As dsAccounts.AccListRow
                ' Only rows whose account was resolved are merged. Null columns are defaulted
                ' first, because typed row properties throw on DBNull.
                If Not OrgAccListRow Is Nothing Then '-----------------Valid AccRow--------------
                    TempTitle = OrgAccListRow.Title
                    DocDate.GeorgianValue = OrgRow.DocDate
                    If OrgRow.IsUpdaterNull Then OrgRow.Updater = 0
                    If OrgRow.IsNull("Value2") Then OrgRow.Value2 = 0
                    If OrgRow.IsNull("Unit2") Then OrgRow.Unit2 = 0
                    If OrgRow.IsNull("UnitName") Then OrgRow.UnitName = ""
                    If OrgRow.IsNull("UnitName2") Then OrgRow.UnitName2 = ""

                    ' The balance account is chosen at a depth that depends on the options. With
                    ' no selection and no multilevel, it is the TotalID level; with multilevel,
                    ' the full four levels. With a selected account, it is one level below that
                    ' account; for example, a total-level selection groups by TotalID and
                    ' ControlID.
                    If Not cbMultilevel.Checked AndAlso acAccount.SelectedRow Is Nothing Then
                        NextAccListRow = SharedData.FindAccListRow(OrgRow.TotalID, 0, 0, 0, False, True)
                    ElseIf cbMultilevel.Checked Then
                        NextAccListRow = SharedData.FindAccListRow(OrgRow.TotalID, OrgRow.ControlID, OrgRow.DetailID1, OrgRow.DetailID2, False, True)
                    Else
                        TempAccListRow = acAccount.SelectedRow
                        If TempAccListRow.DetailID1 > 0 Then
                            NextAccListRow = SharedData.FindAccListRow(OrgRow.TotalID, OrgRow.ControlID, OrgRow.DetailID1, OrgRow.DetailID2, False, True)
                        Else
                            If TempAccListRow.ControlID > 0 Then
                                NextAccListRow = SharedData.FindAccListRow(OrgRow.TotalID, OrgRow.ControlID, OrgRow.DetailID1, 0, False, True)
                            Else
                                If TempAccListRow.TotalID > 0 Then NextAccListRow = SharedData.FindAccListRow(OrgRow.TotalID, OrgRow.ControlID, 0, 0, False, True)
                            End If
                        End If
                        TempAccListRow = Nothing
                    End If
                    ' If no account exists at that depth, the same depth rule is tried with the
                    ' row's document account IDs.
                    If NextAccListRow Is Nothing Then
                        If acAccount.SelectedRow Is Nothing Then
                            NextAccListRow = SharedData.FindAccListRow(OrgRow.DocTotalID, 0, 0, 0, False, True)
                        Else
                            TempAccListRow = acAccount.SelectedRow
                            If TempAccListRow.DetailID1 > 0 Then
                                NextAccListRow = SharedData.FindAccListRow(OrgRow.DocTotalID, OrgRow.DocControlID, OrgRow.DocDetailID1, OrgRow.DocDetailID2, False, True)
                            Else
                                If TempAccListRow.ControlID > 0 Then
                                    NextAccListRow = SharedData.FindAccListRow(OrgRow.DocTotalID, OrgRow.DocControlID, OrgRow.DocDetailID1, 0, False, True)
                                Else
                                    If TempAccListRow.TotalID > 0 Then NextAccListRow = SharedData.FindAccListRow(OrgRow.DocTotalID, OrgRow.DocControlID, 0, 0, False, True)
                                End If
                            End If
                            TempAccListRow = Nothing
                        End If
                    End If
                    ' Amounts go to the first balance row with the same account code, whichever
                    ' warehouse it carries. Remaining quantity is recomputed each time; for
                    ' example, in 50 and out 20, plus 5 in, gives 35.
                    Dim SumWarehouseBalances() As dsReports2.AccWarehouseBalanceRow = CType(ds.AccWarehouseBalance.Select("AccCode='" & NextAccListRow.Code & "'"), dsReports2.AccWarehouseBalanceRow())

                    If SumWarehouseBalances.Length > 0 Then
                        NewAccWarehouseBalanceRow = SumWarehouseBalances(0)
                        Dim WarehouseBalance As dsReports2.AccWarehouseBalanceRow = SumWarehouseBalances(0)
                        With WarehouseBalance
                            .RequestIn += Debit2
                            .RequestOut += Credit2
                            .RequestIn2 += AdvancedDebit2
                            .RequestOut2 += AdvancedCredit2
                            .RemRequest = .RequestIn - .RequestOut
                            .RemRequest2 = .RequestIn2 - .RequestOut2
                            If .IsRialRemRequestNull Then .RialRemRequest = 0
                            .RialRemRequest += RialRemRequest
                        End With
                    Else
                        ' A new row takes the amounts directly. Its fifth argument is the
                        ' parent-level ID: DetailID1 when DetailID2 is set, ControlID when
                        ' DetailID1 is set, and TotalID otherwise.
                        NewAccWarehouseBalanceRow = ds.AccWarehouseBalance.AddAccWarehouseBalanceRow( _
                               False, Debit2, Credit2, Debit2 - Credit2, _
                               IIf(OrgRow.DetailID2 > 0, OrgRow.DetailID1, IIf(OrgRow.DetailID1 > 0, OrgRow.ControlID, OrgRow.TotalID)), _
                               NextAccListRow.Code, NextAccListRow.Title, RialRemRequest, _
                               0, 0, 0, _
                               AdvancedDebit2, AdvancedDebit2 - AdvancedCredit2, AdvancedCredit2, "", 0, 0, 0, "", "")

                        ' The error text and colour columns are set to null so the grid shows
                        ' default styling.
                        NewAccWarehouseBalanceRow.SetErrorTextNull()
                        NewAccWarehouseBalanceRow.SetForeColorNull()
                        NewAccWarehouseBalanceRow.SetBackColorNull()
                    End If
                    '---------------Computing Mean------------------
                    If NewAccWarehouseBalanceRow.RemRequest <> 0 Then
                        ' The mean is value divided by remaining quantity, for example 300 / 12
                        ' gives 25. It is skipped at zero, since Decimal division by zero throws.
                        NewAccWarehouseBalanceRow.Mean = NewAccWarehouseBalanceRow.RialRemRequest / NewAccWarehouseBalanceRow.RemRequest
                    End If
                    If ErrorInNote = True Then
                        NewAccWarehouseBalanceRow.ForeColor = AccToolsSettings.ListSelectionColorRed.ToArgb
                        NewAccWarehouseBalanceRow.ErrorText = "اشتباه در سند زدن با استفاده از F9"
                    End If
                End If
            Loop

        End If
        ' In count-only mode, the price columns are zeroed again, covering rows merged from sell
        ' and buy lines. With order points shown, each row gets its order point from the warehouse
        ' info, and rows whose RemOrderPoint is zero or below are highlighted.
        If cbCountOnly.Checked Then
            For Each NewRow As dsReports2.AccWarehouseBalanceRow In ds.AccWarehouseBalance
                NewRow.Mean = 0
                NewRow.RialRemRequest = 0
                If cbShowOrderPoint.Checked Then
                    NewRow.AccID = 0
                    Dim wareInfo As dsAccounts.AccWarehouseInfoRow = Common.GetWarehouseInfo(SharedData.FindAccListRow(NewRow.AccCode, True))
                    If wareInfo IsNot Nothing Then
                        If wareInfo.IsOrderPointNull Then
                            NewRow.SetOrderPointNull()
                        Else
                            NewRow.OrderPoint = wareInfo.OrderPoint
                            If NewRow.RemOrderPoint <= 0 Then
                                NewRow.ForeColor = AccToolsSettings.ListSelectionColor1.ToArgb
                            End If
                        End If
                    End If
                End If
            Next
        Else
            ' Rows whose Mean is still null get value divided by remaining quantity, rounded, and
            ' the value is then recomputed from the rounded mean so the two agree. For example,
            ' 100 / 3 to two decimals gives 33.33 and a value of 99.99.
            For Each NewRow As dsReports2.AccWarehouseBalanceRow In ds.AccWarehouseBalance
                NewRow.OrderPoint = 0
                If NewRow.IsMeanNull Then
                    Dim CurMean As Decimal = 0
                    If NewRow.RemRequest <> 0 Then
                        CurMean = NewRow.RialRemRequest / NewRow.RemRequest
                    End If
                    NewRow.Mean = Math.Round(CurMean, SharedData.AppConfig.Warehouse.Decimals)
                    NewRow.RialRemRequest = NewRow.Mean * NewRow.RemRequest
                End If
            Next
        End If

        ' The order-point-only filter applies only in count-only mode with order points shown. The
        ' zero-remaining filter is joined with AND when a filter already exists.
        If cbCountOnly.Checked AndAlso cbShowOrderPoint.Checked AndAlso cbOrderPointOnly.Checked Then ds.AccWarehouseBalance.DefaultView.RowFilter = "RemOrderPoint<=0"
        If cbShowZeroRem.Checked = False Then
            If ds.AccWarehouseBalance.DefaultView.RowFilter.Trim.Length > 1 Then
                ds.AccWarehouseBalance.DefaultView.RowFilter &= " AND RemRequest<>0"
            Else
                ds.AccWarehouseBalance.DefaultView.RowFilter = " RemRequest<>0"
            End If
        End If
        ' Both tables' default views are sorted by AccCode.
        ds.ViwAccWarehouseSumAccount.DefaultView.Sort = "AccCode"
        ds.AccWarehouseBalance.DefaultView.Sort = ds.ViwAccWarehouseSumAccount.DefaultView.Sort
    End Sub

    ''' <summary>
    ''' Count-only disables the mean panel and is the only state in which order points can be shown.
    ''' Unchecking a disabled order-point box raises its own handler, which then disables the
    ''' order-point-only box.
    ''' </summary>
    Private Sub cbCountOnly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCountOnly.CheckedChanged
        pnlMeanType.Enabled = Not cbCountOnly.Checked
        cbShowOrderPoint.Enabled = cbCountOnly.Checked
        cbOrderPointOnly.Enabled = cbShowOrderPoint.Checked AndAlso cbShowOrderPoint.Enabled
        If Not cbShowOrderPoint.Enabled AndAlso cbShowOrderPoint.Checked Then cbShowOrderPoint.Checked = False
    End Sub
    ''' <summary>
    ''' Multilevel disables account selection and is the only state in which the ware and sell price
    ''' bases can be chosen.
    ''' </summary>
    Private Sub cbMultilevel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMultilevel.CheckedChanged
        acAccount.Enabled = Not cbMultilevel.Checked
        rbRialByWarePrice.Enabled = cbMultilevel.Checked
        rbRialBySellPrice.Enabled = cbMultilevel.Checked
    End Sub
    ''' <summary>
    ''' Choosing a specific warehouse number turns grouping by warehouse off and locks it, while
    ''' number 0 allows grouping.
    ''' </summary>
    Private Sub numWarehouse_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWarehouse.ValueChanged
        If txtWarehouse.Value > 0 Then
            cbGroupByWarehouse.Checked = False
            cbGroupByWarehouse.Enabled = False
        Else
            cbGroupByWarehouse.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' The order-point-only option needs order points to be both checked and enabled.
    ''' </summary>
    Private Sub cbShowOrderPoint_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbShowOrderPoint.CheckedChanged
        cbOrderPointOnly.Enabled = cbShowOrderPoint.Checked AndAlso cbShowOrderPoint.Enabled
    End Sub
    Private Sub cbShowNote_CheckStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbShowNote.CheckStateChanged
        If cbShowNote.CheckState = CheckState.Unchecked Then
            cbShowNote.Text = "بدون تیک یاددا&شت"
        ElseIf cbShowNote.CheckState = CheckState.Checked Then
            cbShowNote.Text = "فقط با تیک یاددا&شت"
        Else
            cbShowNote.Text = "همه (با/بدون تیک یاددا&شت)"
        End If
    End Sub

End Class
