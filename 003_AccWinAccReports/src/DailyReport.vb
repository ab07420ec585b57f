' Builds a daily cash-and-bank report from the accounting database and shows it in three grids
' through DailyReportBindingSource over the dsoTemp dataset. RefreshList steps day by day from the
' day before the chosen date. For each day it adds one DailyCredit row holding cash and bank
' balances, incoming and outgoing cheque counts and sums, and the factor totals. It then calls
' FillDayLists, which adds a single DailyReport row and its DailyInOut, TitleValue and Creditors
' child rows for the chosen day. The binding is detached while the tables refill and attached
' again afterwards. grdMain_CellDoubleClick opens ledger or cheque panels set to a row's date, and
' their ShowDocument events are passed on through this form's own ShowDocument event.
Imports AccWin.AccTools

Public Class DailyReport

    ''' <summary>
    ''' One panel is created with the form and reused by every cheque case of the double-click
    ''' handler. Later clicks reconfigure and reshow the same instance, so any setting a case does
    ''' not touch keeps its previous value.
    ''' </summary>
    Private frmChequePanel As New ChequePanel

    Public Sub New()
        InitializeComponent()
        ' The calendar kind and mask are copied only when the designer mask differs from the
        ' company's mask. The date box then follows the company's Shamsi or Gregorian setting.
        If txtDateFrom.Mask <> SharedData.AppConfig.Company.TarikhMask Then
            txtDateFrom.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
            txtDateFrom.Mask = SharedData.AppConfig.Company.TarikhMask
        End If
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' The button acts on whichever grid holds the keyboard focus. When neither the bank grid
        ' nor the creditors grid has it, the receive/pay grid is used by default.
        If Me.grdMojodiBank.ContainsFocus Then
            grdMojodiBank.SelectRow()
        ElseIf Me.grdTalabkaran.ContainsFocus Then
            grdTalabkaran.SelectRow()
        Else
            grdDaryaftPardakht.SelectRow()
        End If
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        FenletorLib.AzMsgBox.ShowUnderConstruction()
    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        Me.Close()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        RefreshList()
    End Sub

    Private Sub DailyReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Loading only resets the date and checks the settings. The report is filled only when
        ' Refresh is pressed.
        txtDateFrom.DateValue = New FenletorLib.PersianDate()
        ' Each check warns when a required total account is empty or has TotalID 0, but the form
        ' still opens. IsUnder never matches a TotalID of 0, so a missing cash or bank account
        ' simply leaves those columns and lists empty.
        If SharedData.AppConfig.Company.TotalAccountBank.IsEmpty OrElse SharedData.AppConfig.Company.TotalAccountBank.TotalID = 0 Then
            FenletorLib.AzMsgBox.Show("حساب كل بانک‌ها مشخص نشده است. لطفاً در بخش تنظیمات از منوی سیستم، آنرا مشخص كنید.")
        End If
        If SharedData.AppConfig.Company.TotalAccountCash.IsEmpty OrElse SharedData.AppConfig.Company.TotalAccountCash.TotalID = 0 Then
            FenletorLib.AzMsgBox.Show("حساب كل نقدی‌ها مشخص نشده است. لطفاً در بخش تنظیمات از منوی سیستم، آنرا مشخص كنید.")
        End If
        If SharedData.AppConfig.Company.TotalAccountJarianVosul.IsEmpty OrElse SharedData.AppConfig.Company.TotalAccountJarianVosul.TotalID = 0 Then
            FenletorLib.AzMsgBox.Show("حساب كل اسناد در جریان وصول مشخص نشده است. لطفاً در بخش تنظیمات از منوی سیستم، آنرا مشخص كنید.")
        End If
    End Sub

    Private Sub RefreshList()
        Dim DebitValue As Decimal, CreditValue As Decimal
        ' The trackbar value is the number of days after the first row, so the loop below makes
        ' Value + 1 rows. Above 100 the user must confirm, and answering No leaves the current
        ' report as it is.
        If tbRefreshMin.Value <= 100 OrElse FenletorLib.AzMsgBox.Show("تهیه این گزارش برای بیش از 100 روز زمان زیادی لازم دارد،" & vbCrLf & " آیا ادامه میدهید؟", "دقت نمایید", MessageBoxButtons.YesNo) = DialogResult.Yes Then
            ' The binding is detached before dsoTemp is cleared so the grids do not redraw
            ' half-filled tables. Refresh is disabled because Application.DoEvents in the loop
            ' could otherwise start a second run.
            DailyReportBindingSource.DataMember = ""
            DailyReportBindingSource.DataSource = Nothing
            btnRefresh.Enabled = False
            Dim waitMessage As New FenletorLib.ProgressWaitMessage("در حال محاسبه ...")
            waitMessage.Minimum = 1
            ' The range starts at 1 with Value + 1 as its end, which matches one AddOne call per
            ' loop pass.
            waitMessage.Maximum = tbRefreshMin.Value + 1
            waitMessage.Value = 1
            waitMessage.Show()
            waitMessage.Refresh()
            Dim command As New SqlClient.SqlCommand("", SharedData.MainConnection)
            command.CommandTimeout = command.Connection.ConnectionTimeout
            Try
                dsoTemp.Clear()
                ' The first row ends on the day before the chosen date. With DateT still MinValue,
                ' that first row is cumulative from the start of the books.
                Dim dateF As New FenletorLib.PersianDate(txtDateFrom.DateValue.GeorgianValue.AddDays(-1))
                ' MinValue marks the first pass. After each pass DateT is set to the new dateF, so
                ' every later row covers a single day. Example: chosen date the 10th and Value 2
                ' give rows for "up to the 9th", then the 10th, then the 11th.
                Dim DateT As Date = Date.MinValue
                Dim CashAccount As AccWinData.dsAccounts.AccListRow = SharedData.FindAccListRow(SharedData.AppConfig.Company.TotalAccountCash, True, False)
                Dim BankAccount As AccWinData.dsAccounts.AccListRow = SharedData.FindAccListRow(SharedData.AppConfig.Company.TotalAccountBank, True, False)
                Dim CashRemainder As Decimal = 0
                Dim TotalRemainder As Decimal = 0
                Dim OneRow As AccWinData.dsTemp.DailyCreditRow
                For dayCounter As Integer = 0 To tbRefreshMin.Value
                    waitMessage.AddOne()
                    Application.DoEvents()

                    If CashAccount IsNot Nothing Then
                        ' DebitValue and CreditValue are shared by both calls and read straight
                        ' after each call. When CashAccount is Nothing, CashRemainder stays 0
                        ' because it is reset at the end of every pass.
                        SharedData.GetAccountValues(CashAccount.Code, DateT, dateF.GeorgianValue,
                                                    0, 0, DebitValue, CreditValue,
                                                    True, True)
                        ' The balance is stored as credit minus debit. The bank list in
                        ' FillDayLists uses debit minus credit instead.
                        CashRemainder = CreditValue - DebitValue

                    End If
                    Dim BankRemainder As Decimal = 0
                    If BankAccount IsNot Nothing Then
                        SharedData.GetAccountValues(BankAccount.Code, DateT, dateF.GeorgianValue,
                                                    0, 0, DebitValue, CreditValue,
                                                    True, True)
                        BankRemainder = CreditValue - DebitValue

                    End If
                    ' The row is created with zeros in the count and sum columns. The queries
                    ' below overwrite only the values they actually return, and only the first
                    ' row's label gets the extra prefix.
                    OneRow = Me.dsoTemp.DailyCredit.AddDailyCreditRow(dateF.GeorgianValue, IIf(DateT = Date.MinValue, "تا ", "") + dateF.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/"), "", CashRemainder, BankRemainder, 0, 0, 0, 0, 0, 0, 0, 0,
                                 False, 0, 0, 0, 0, 0)
                    ' Buys is reset here so that only a day with negative factor sales shows a
                    ' buys value.
                    OneRow.Buys = 0
                    '----------------
                    command.Connection.Open()
                    command.Parameters.Clear()
                    ' The invariant culture keeps the Gregorian calendar and Latin digits whatever
                    ' the thread culture is. The date is sent as a yyyy/MM/dd string for SQL
                    ' Server to compare with ChequeDate.
                    command.Parameters.AddWithValue("@ChequeDate", dateF.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture))
                    command.Parameters.AddWithValue("@JarianVosulID", SharedData.AppConfig.Company.TotalAccountJarianVosul.TotalID)
                    ' Counts and sums the credit lines of incoming cheques dated this day that
                    ' have status 0 and whose debit total is the JarianVosul account. The next
                    ' query uses the same filter with <>, so together the two split the day's
                    ' status-0 incoming cheques.
                    command.CommandText = "select Count(*) as Num, Sum(ChequeValue) as Debit" &
                                          " from dbo.AccChequeInCredit with(nolock) " &
                                          " where ChequeInID in (select ID from dbo.AccChequeIn with(nolock)" &
                                          "          where ChequeDate = @ChequeDate" &
                                          " and Status=0 AND DebitTotalID=@JarianVosulID)"
                    Dim DR As SqlClient.SqlDataReader = Nothing
                    DR = command.ExecuteReader(CommandBehavior.SingleRow)
                    If DR.Read Then
                        ' Count(*) is never null, but Sum is null when no line matches. Skipping
                        ' nulls keeps the zeros the row was created with.
                        If Not DR.IsDBNull(0) Then
                            OneRow.ChequeInCount = DR(0)
                        End If
                        If Not DR.IsDBNull(1) Then
                            OneRow.ChequeIn = DR(1)
                        End If
                    End If
                    DR.Close()
                    '----------------
                    command.CommandText = "select Count(*) as Num, Sum(ChequeValue) as Debit" &
                                          " from dbo.AccChequeInCredit with(nolock) " &
                                          " where ChequeInID in (select ID from dbo.AccChequeIn with(nolock)" &
                                          "          where ChequeDate = @ChequeDate" &
                                          " and Status=0 AND DebitTotalID<>@JarianVosulID)"
                    DR = command.ExecuteReader(CommandBehavior.SingleRow)
                    If DR.Read Then
                        If Not DR.IsDBNull(0) Then
                            OneRow.ChequeCashCount = DR(0)
                        End If
                        If Not DR.IsDBNull(1) Then
                            OneRow.ChequeCash = DR(1)
                        End If
                    End If
                    DR.Close()
                    '----------------
                    Dim N As Integer
                    Dim SalesAbs As Decimal
                    Dim PayedVal As Decimal
                    Dim ReceivedVal As Decimal
                    ' The same date is passed as both ends of the range, so the totals are for
                    ' this day alone. The last four variables are then read as the day's results.
                    CRMJoin.Factor.Remainder(command.Connection.ConnectionString, 0, 0, 0, 0, dateF.GeorgianString("/"), dateF.GeorgianString("/"),
                                  N, SalesAbs, ReceivedVal, PayedVal)
                    OneRow.Sales = SalesAbs
                    ' A negative net sales figure is shown as purchases instead. Example: SalesAbs
                    ' of -500 gives Buys = 500 and Sales = 0.
                    If OneRow.Sales < 0 Then
                        OneRow.Buys = -OneRow.Sales
                        OneRow.Sales = 0
                    End If
                    OneRow.PishDaryaft = ReceivedVal
                    OneRow.PishPardakht = PayedVal
                    '----------------
                    command.CommandText = "select Count(*) as Num, " &
                                          " Sum(ChequeValue) as Debit" &
                                          " from dbo.AccChequeOutDebit with(nolock) " &
                                          " where ChequeOutID in (select ChequeOutID" &
                                          " from dbo.AccChequeOutItemInfo with(nolock)" &
                                          "            where ChequeDate = @ChequeDate)"
                    DR = command.ExecuteReader(CommandBehavior.SingleRow)
                    If DR.Read Then
                        If Not DR.IsDBNull(0) Then
                            OneRow.ChequeOutCount = DR(0)
                        End If
                        If Not DR.IsDBNull(1) Then
                            OneRow.ChequeOut = DR(1)
                        End If
                    End If
                    DR.Close()
                    command.Connection.Close()
                    '----------------
                    TotalRemainder += OneRow.Remainder
                    OneRow.RemainderSum = TotalRemainder

                    ' The date moves forward before DateT is set from it. This makes the next
                    ' row's range start and end on the same new day.
                    dateF.Add("D", 1)
                    DateT = dateF.GeorgianValue

                    CashRemainder = 0
                    BankRemainder = 0
                Next
                AccRialLabel1.Value = TotalRemainder
                ' The command's connection is closed at this point. SqlDataAdapter.Fill opens and
                ' closes a closed connection by itself.
                FillDayLists(command)
                FenletorLib.WaitMessage.Hide()
            Catch ex As Exception
                FenletorLib.azExceptionShow.Show(ex, "", "")
            Finally
                If command.Connection.State = ConnectionState.Open Then
                    command.Connection.Close()
                End If
                waitMessage.Dispose()
                waitMessage.Close()
            End Try
            ' This runs after the Finally block even when an error was shown. Whatever rows were
            ' filled before the failure are still bound and displayed.
            FenletorLib.WaitMessage.Show("در حال نمایش اطلاعات", "")
            Me.DailyReportBindingSource.DataSource = Me.dsoTemp
            Me.DailyReportBindingSource.DataMember = "DailyReport"
            Me.grdDaryaftPardakht.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCellsExceptHeader)
            Me.grdMojodiBank.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCellsExceptHeader)
            Me.grdTalabkaran.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCellsExceptHeader)
            FenletorLib.WaitMessage.Hide()
            btnRefresh.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The lists of the chosen day under one DailyReport row: a row a voucher that moves the cash
    ''' or the banks (received and paid, with the voucher's other accounts as from and to), each
    ''' bank's balance and each creditor person at the day's end, and their sums.
    ''' </summary>
    Private Sub FillDayLists(ByVal command As SqlClient.SqlCommand)
        Dim Company = SharedData.AppConfig.Company
        ' The day lists always use the chosen date itself, not the last day the loop reached.
        Dim DayEnd As Date = txtDateFrom.DateValue.GeorgianValue.Date
        ' A single parent row is added, and every child row below is keyed to its ID.
        Dim Report As AccWinData.dsTemp.DailyReportRow = dsoTemp.DailyReport.AddDailyReportRow(1)
        command.Parameters.Clear()
        command.Parameters.AddWithValue("@Day", DayEnd)
        ' Reads every voucher line of the documents dated on the day. Each line's title comes from
        ' its deepest non-null account level: DetailID2 first, then DetailID1, control and total.
        ' Ordering by header keeps each voucher's lines together in display order.
        command.CommandText = "select i.HeaderID, i.TotalID, i.ControlID, i.DetailID1, i.DetailID2, i.Debit, i.Credit, COALESCE(d2.Title, d1.Title, c.Title, t.Title, '') as Title" &
                              " from dbo.AccDocItem i with(nolock) inner join dbo.AccDocHeader h with(nolock) on h.ID = i.HeaderID" &
                              " left outer join dbo.AccTotal t on t.ID = i.TotalID left outer join dbo.AccControl c on c.ID = i.ControlID" &
                              " left outer join dbo.AccDetail d1 on d1.ID = i.DetailID1 left outer join dbo.AccDetail d2 on d2.ID = i.DetailID2" &
                              " where dbo.DatePart(h.DocDate) = @Day order by i.HeaderID, i.ShowOrder"
        Dim Lines As New DataTable
        Call New SqlClient.SqlDataAdapter(command).Fill(Lines)
        ' Sum converts each cell with CDec. Titles joins, with a Persian comma, the titles of the
        ' rows that are non-zero in the given column.
        Dim Sum = Function(Rows As IEnumerable(Of DataRow), Column As String) Rows.Sum(Function(r) CDec(r(Column)))
        Dim Titles = Function(Rows As IEnumerable(Of DataRow), Column As String) String.Join("، ", Rows.Where(Function(r) CDec(r(Column)) <> 0).Select(Function(r) CStr(r("Title"))))
        ' Each group is one voucher and gives at most one DailyInOut row.
        For Each Voucher In Lines.Rows.Cast(Of DataRow).GroupBy(Function(r) CLng(r("HeaderID")))
            Dim Cash = Voucher.Where(Function(r) IsUnder(Company.TotalAccountCash, r)).ToList
            Dim Banks = Voucher.Where(Function(r) IsUnder(Company.TotalAccountBank, r)).ToList
            ' Vouchers with no cash or bank line are left out of the list.
            If Cash.Count + Banks.Count = 0 Then Continue For
            ' Except compares DataRow references, so Others is every line of the voucher that is
            ' neither a cash line nor a bank line.
            Dim Others = Voucher.Except(Cash).Except(Banks)
            ' Debits on cash and banks count as received, and the other lines' credit titles show
            ' where the money came from. Credits count as paid, and the other lines' debit titles
            ' show where it went. Example: cash debit 1000 against a customer credit of 1000 gives
            ' In = 1000 with the customer's title as the source.
            dsoTemp.DailyInOut.AddDailyInOutRow(Report.ID, Sum(Cash, "Debit"), Sum(Banks, "Debit"), Titles(Others, "Credit"),
                                                Sum(Cash, "Credit"), Sum(Banks, "Credit"), Titles(Others, "Debit"))
        Next
        Dim Debit As Decimal, Credit As Decimal
        ' Each bank: an account one level below the banks' account.
        Dim Depth = Function(IDs As Long()) IDs.Count(Function(ID) ID <> 0)
        Dim Bank = Company.TotalAccountBank
        For Each Acc As AccWinData.dsAccounts.AccListRow In SharedData.dsoAccounts.AccList.Rows
            ' Chart rows are passed to IsUnder as DataRows, so their TotalID, ControlID, DetailID1
            ' and DetailID2 column names must match the voucher-line columns.
            If Not IsUnder(Bank, Acc) OrElse Depth({Acc.TotalID, Acc.ControlID, Acc.DetailID1, Acc.DetailID2}) <> Depth({Bank.TotalID, Bank.ControlID, Bank.DetailID1, Bank.DetailID2}) + 1 Then Continue For
            ' The balance runs from the start of the books to the end of the chosen day.
            SharedData.GetAccountValues(Acc.Code, Date.MinValue, DayEnd, 0, 0, Debit, Credit, True, True)
            dsoTemp.TitleValue.AddTitleValueRow(Report.ID, Acc.Title, Debit - Credit, Acc.TotalID, Acc.ControlID, Acc.DetailID1, Acc.DetailID2, Acc.Code)
        Next
        ' The persons and companies, as the persons' summary takes them; a creditor is owed more than he owes.
        For Each Acc As AccWinData.dsAccounts.AccListRow In SharedData.dsoAccounts.AccList.Select("(Type = 2 OR Type = 3)")
            SharedData.GetAccountValues(Acc.Code, Date.MinValue, DayEnd, 0, 0, Debit, Credit, True, True)
            ' Only accounts whose credit exceeds their debit are listed, and the positive
            ' difference is stored as the value.
            If Credit > Debit Then dsoTemp.Creditors.AddTitleValueRow(Report.ID, Acc.Title, Credit - Debit, Acc.TotalID, Acc.ControlID, Acc.DetailID1, Acc.DetailID2, Acc.Code)
        Next
        Dim InOut = Report.GetDailyInOutRows
        ' The totals are summed over the voucher rows just added. The balance label is received
        ' minus paid, and the count label is the number of vouchers.
        lblDaryaft.Value = InOut.Sum(Function(r) r._In + r.BankIn)
        lblPardakht.Value = InOut.Sum(Function(r) r.Out + r.BankOut)
        lblBaghi.Value = lblDaryaft.Value - lblPardakht.Value
        lblTotalItem.Text = InOut.Length.ToString
        AccRialLabel7.Value = Report.GetTitleValueRows.Sum(Function(r) r.Value)
        ' The creditors' total is read through the relation named "Creditors", which is separate
        ' from the TitleValue rows used for the banks.
        AccRialLabel4.Value = Report.GetChildRows("Creditors").Cast(Of AccWinData.dsTemp.TitleValueRow).Sum(Function(r) r.Value)
    End Sub

    ''' <summary>Whether a voucher line or chart row (TotalID .. DetailID2) is a configured account or stands under it (0 takes every account of a level).</summary>
    Private Shared Function IsUnder(ByVal Account As AccConfigurationValues.Account, ByVal Row As DataRow) As Boolean
        ' Example: a configured account of total 5, control 2 and zero details matches rows
        ' 5/2/17/4 and 5/2/0/0, but not 5/3/17/0 or any row at all when TotalID is 0.
        Return Account.TotalID <> 0 AndAlso Row("TotalID") = Account.TotalID AndAlso (Account.ControlID = 0 OrElse Row("ControlID") = Account.ControlID) AndAlso
               (Account.DetailID1 = 0 OrElse Row("DetailID1") = Account.DetailID1) AndAlso (Account.DetailID2 = 0 OrElse Row("DetailID2") = Account.DetailID2)
    End Function

    Private Sub DailyReport_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The form is maximised only once it is shown.
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub tbDays_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbRefreshMin.Scroll
        ' The same trackbar value is shown as minutes and becomes the timer interval in
        ' milliseconds. Example: 5 gives 300000.
        lblDays.Text = tbRefreshMin.Value & " دقیقه"
        TmrRefresh.Interval = tbRefreshMin.Value * 60000
    End Sub

    Private Sub btnGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGraph.Click
        FenletorLib.AzMsgBox.ShowUnderConstruction()
    End Sub

    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        ' Each grid is exported separately, titled with the chosen date formatted by the company's
        ' calendar and century settings.
        grdDaryaftPardakht.ExportExcel("گزارش روزانه دریافت و پرداخت به تاریخ" & txtDateFrom.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/"), True, True)
        grdMojodiBank.ExportExcel("گزارش روزانه موجودی آخر وقت بانک ها به تاریخ" & txtDateFrom.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/"), True, True)
        grdTalabkaran.ExportExcel("گزارش روزانه طلبکاران به تاریخ" & txtDateFrom.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/"), True, True)

    End Sub

    Private Sub tbDays_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbRefreshMin.Validated
        ' The maximum is halved while the value is below half of it and the maximum is above 20.
        ' Example: maximum 160 with value 30 becomes 80 and then 40, and stops because 60 is not
        ' below 40.
        Do While 2 * tbRefreshMin.Value < tbRefreshMin.Maximum AndAlso tbRefreshMin.Maximum > 20
            tbRefreshMin.Maximum = tbRefreshMin.Maximum / 2
        Loop
    End Sub

    Public Event ShowDocument As LedgerShow.ShowDocHandler
    ''' <summary>
    ''' Passes a ledger panel's document request on to whoever listens to this form.
    ''' </summary>
    Private Sub frmLedgerShow_ShowDocument(ByVal sender As Object, ByVal e As LedgerShow.ShowDocEvent)
        RaiseEvent ShowDocument(sender, e)
    End Sub
    Private Sub grdMain_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        ' The clicked column decides which panel opens. Header clicks, with RowIndex -1, are
        ' ignored.
        If dsoTemp IsNot Nothing AndAlso e.RowIndex >= 0 Then
            Dim Row As AccWinData.dsTemp.DailyCreditRow = Me.DailyReportBindingSource(e.RowIndex).Row
            If Row IsNot Nothing Then
                Select Case e.ColumnIndex
                    Case 2
                        Dim panel As New LedgerPanel
                        AddHandler panel.ShowDocument, AddressOf frmLedgerShow_ShowDocument
                        With panel
                            .Type = AccTools.AccTypes.BookType.Total
                            .acAccount.SetSelected(SharedData.AppConfig.Company.TotalAccountCash)
                            ' A row dated before the chosen date is the first, cumulative row. For
                            ' it the ledger starts from the fixed date in the code; every other
                            ' row shows only its own day.
                            If Row.LatDate < CType(txtDateFrom.DateValue.GeorgianString("/"), Date) Then
                                .txtDateFrom.DateValue = New FenletorLib.PersianDate(1347, 1, 4)
                            Else
                                .txtDateFrom.DateValue = New FenletorLib.PersianDate(Row.LatDate)
                            End If
                            .txtDateTo.DateValue = New FenletorLib.PersianDate(Row.LatDate)
                            ' Maximum is set before Minimum and Value so that the values fit. The
                            ' document range 1 to 1000000000 lets every document number through.
                            CType(.txtDocFrom, NumericUpDown).Maximum = 1000000000
                            CType(.txtDocFrom, NumericUpDown).Minimum = 0
                            CType(.txtDocFrom, NumericUpDown).Value = 1
                            CType(.txtDocTo, NumericUpDown).Maximum = 1000000000
                            CType(.txtDocTo, NumericUpDown).Minimum = 0
                            CType(.txtDocTo, NumericUpDown).Value = 1000000000
                            .cbInitial.Checked = True
                            .cbPermanent.Checked = False
                            .cbSumNonCashed.Checked = True
                            .cbSumOfPreviusePage.Checked = False
                            .cbTerminator.Checked = True
                            .rbBrief.Checked = False
                            .rbByDate.Checked = True
                            .rbByDocNo.Checked = False
                            .rbByAll.Checked = False
                            .rbDetailed.Checked = True
                            .rbTypeNormal.Checked = True
                            .MdiParent = Me.MdiParent
                            .ShowReport()
                        End With

                    ' Same as the cash case, but for the configured bank total account.
                    Case 3
                        Dim panel As New LedgerPanel
                        AddHandler panel.ShowDocument, AddressOf frmLedgerShow_ShowDocument
                        With panel
                            .Type = AccTools.AccTypes.BookType.Total
                            .acAccount.SetSelected(SharedData.AppConfig.Company.TotalAccountBank)
                            If Row.LatDate < CType(txtDateFrom.DateValue.GeorgianString("/"), Date) Then
                                .txtDateFrom.DateValue = New FenletorLib.PersianDate(1347, 1, 4)
                            Else
                                .txtDateFrom.DateValue = New FenletorLib.PersianDate(Row.LatDate)
                            End If
                            .txtDateTo.DateValue = New FenletorLib.PersianDate(Row.LatDate)
                            CType(.txtDocFrom, NumericUpDown).Maximum = 1000000000
                            CType(.txtDocFrom, NumericUpDown).Minimum = 0
                            CType(.txtDocFrom, NumericUpDown).Value = 1
                            CType(.txtDocTo, NumericUpDown).Maximum = 1000000000
                            CType(.txtDocTo, NumericUpDown).Minimum = 0
                            CType(.txtDocTo, NumericUpDown).Value = 1000000000
                            .cbInitial.Checked = True
                            .cbPermanent.Checked = False
                            .cbSumNonCashed.Checked = True
                            .cbSumOfPreviusePage.Checked = False
                            .cbTerminator.Checked = True
                            .rbBrief.Checked = False
                            .rbByDate.Checked = True
                            .rbByDocNo.Checked = False
                            .rbByAll.Checked = False
                            .rbDetailed.Checked = True
                            .rbTypeNormal.Checked = True
                            .MdiParent = Me.MdiParent
                            .ShowReport()
                        End With

                    Case 4, 5
                        ' Shows uncashed cheques of the row's day for the JarianVosul account and
                        ' runs the query at once with PerformClick.
                        frmChequePanel.MdiParent = Me.Owner
                        frmChequePanel.txtDateFrom.DateValue = New FenletorLib.PersianDate(Row.LatDate)
                        frmChequePanel.txtDateTo.DateValue = New FenletorLib.PersianDate(Row.LatDate)
                        frmChequePanel.rbShowUnCashed.IsChecked = True
                        frmChequePanel.acAccount.SetSelected(SharedData.AppConfig.Company.TotalAccountJarianVosul)
                        frmChequePanel.Owner = Me.Owner
                        frmChequePanel.Show(True, False, False, False, False, False, False)
                        frmChequePanel.btnShow.PerformClick()

                    ' Same as the case above, but the account is not set, so the shared panel
                    ' keeps whatever account it last had.
                    Case 6, 7
                        frmChequePanel.MdiParent = Me.Owner
                        frmChequePanel.txtDateFrom.DateValue = New FenletorLib.PersianDate(Row.LatDate)
                        frmChequePanel.txtDateTo.DateValue = New FenletorLib.PersianDate(Row.LatDate)
                        frmChequePanel.rbShowUnCashed.IsChecked = True
                        frmChequePanel.Show(True, False, False, False, False, False, False)
                        frmChequePanel.btnShow.PerformClick()

                    ' These columns filter on the end-date fields with rbByEndDate rather than the
                    ' document date. The account box is disabled, and the panel's Owner is also
                    ' set.
                    Case 18, 25
                        Dim panel As New LedgerPanel
                        AddHandler panel.ShowDocument, AddressOf frmLedgerShow_ShowDocument
                        With panel
                            .Type = AccTools.AccTypes.BookType.Total
                            .acAccount.Enabled = False
                            If Row.LatDate < CType(txtDateFrom.DateValue.GeorgianString("/"), Date) Then
                                .txtEndDateFrom.DateValue = New FenletorLib.PersianDate(1347, 1, 4)
                            Else
                                .txtEndDateFrom.DateValue = New FenletorLib.PersianDate(Row.LatDate)
                            End If
                            .txtEndDateTo.DateValue = New FenletorLib.PersianDate(Row.LatDate)
                            CType(.txtDocFrom, NumericUpDown).Maximum = 1000000000
                            CType(.txtDocFrom, NumericUpDown).Minimum = 0
                            CType(.txtDocFrom, NumericUpDown).Value = 1
                            CType(.txtDocTo, NumericUpDown).Maximum = 1000000000
                            CType(.txtDocTo, NumericUpDown).Minimum = 0
                            CType(.txtDocTo, NumericUpDown).Value = 1000000000
                            .cbInitial.Checked = True
                            .cbPermanent.Checked = False
                            .cbSumNonCashed.Checked = True
                            .cbSumOfPreviusePage.Checked = False
                            .cbTerminator.Checked = True
                            .rbBrief.Checked = False
                            .rbByEndDate.Checked = True
                            .rbByAll.Checked = False
                            .rbDetailed.Checked = True
                            .rbTypeNormal.Checked = True
                            .MdiParent = Me.MdiParent
                            .Owner = Me.Owner
                            .ShowReport()
                        End With
                    ' Shows all cheques of the row's day rather than only uncashed ones.
                    Case 13, 14
                        frmChequePanel.MdiParent = Me.Owner
                        frmChequePanel.txtDateFrom.DateValue = New FenletorLib.PersianDate(Row.LatDate)
                        frmChequePanel.txtDateTo.DateValue = New FenletorLib.PersianDate(Row.LatDate)
                        frmChequePanel.rbShowAll.IsChecked = True
                        frmChequePanel.Show(True, False, False, False, False, False, False)
                        frmChequePanel.btnShow.PerformClick()
                End Select
            End If
        End If
    End Sub
End Class
