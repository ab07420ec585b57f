' Builds a day-by-day liquidity report. For a chosen date range it computes cash and bank
' balances, incoming cheques due, sales and advances from the CRM invoice module, and outgoing
' cheques due. RefreshList fills one dsTemp.DailyCredit row per day, plus an opening row, and
' binds the grid. The date pickers and the day-count track bar are kept in step with each other.
' Double-clicking a grid cell opens a ledger or cheque panel filtered to that row's date, and
' document requests from opened ledgers are relayed through the ShowDocument event.
Imports System.ComponentModel
Imports AccWin.AccTools
Imports AccWin.AccTools.AccTypes
Imports AccWinData
Imports FenletorLib
Imports System.Data.SqlClient
Imports AccWin.CRMJoin
Imports AccWin.AccReports.LedgerShow

Public Class DailyCredit

    ''' <summary>
    ''' This panel instance is reused by the in-collection cheque drill-down. The other cheque
    ''' drill-downs replace it with a fresh panel, so the account one click sets does not carry over.
    ''' </summary>
    Dim frmChequePanel As New ChequePanel
    Public Sub New()
        MyBase.New()
        InitializeComponent()

        ' Both date boxes take the company's calendar and mask, but only the To box's mask is
        ' checked, so the From box is updated only when the To box differs.
        If txtDateTo.Mask <> SharedData.AppConfig.Company.TarikhMask Then
            txtDateTo.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
            txtDateTo.Mask = SharedData.AppConfig.Company.TarikhMask

            txtDateFrom.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
            txtDateFrom.Mask = SharedData.AppConfig.Company.TarikhMask

        End If

    End Sub
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        grdMain.SelectRow()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        AzMsgBox.ShowUnderConstruction()
    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        Close()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        RefreshList()
    End Sub

    ''' <summary>
    ''' The To date is placed tbDays.Value - 1 days after the From date, so the range spans exactly
    ''' tbDays days. Each warning below names a company total account that RefreshList or a
    ''' drill-down depends on.
    ''' </summary>
    Private Sub DailyCredit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtDateFrom.DateValue = New PersianDate
        txtDateTo.DateValue = New PersianDate
        txtDateTo.AddDay(tbDays.Value - 1)
        If SharedData.AppConfig.Company.TotalAccountBank.IsEmpty OrElse SharedData.AppConfig.Company.TotalAccountBank.TotalID = 0 Then
            AzMsgBox.Show("حساب كل بانک‌ها مشخص نشده است. لطفاً در بخش تنظیمات از منوی سیستم، آنرا مشخص كنید.")
        End If
        If SharedData.AppConfig.Company.TotalAccountCash.IsEmpty OrElse SharedData.AppConfig.Company.TotalAccountCash.TotalID = 0 Then
            AzMsgBox.Show("حساب كل نقدی‌ها مشخص نشده است. لطفاً در بخش تنظیمات از منوی سیستم، آنرا مشخص كنید.")
        End If
        If SharedData.AppConfig.Company.TotalAccountJarianVosul.IsEmpty OrElse SharedData.AppConfig.Company.TotalAccountJarianVosul.TotalID = 0 Then
            AzMsgBox.Show("حساب كل اسناد در جریان وصول مشخص نشده است. لطفاً در بخش تنظیمات از منوی سیستم، آنرا مشخص كنید.")
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the whole report. It adds one opening row (the balance up to the day before the
    ''' From date), then one row per day for tbDays days. With tbDays = 7 that makes 8 rows.
    ''' </summary>
    Private Sub RefreshList()
        ' Ranges over 100 days need a confirmation, because each day costs several database round
        ' trips.
        If tbDays.Value > 100 _
            AndAlso AzMsgBox.Show("تهیه این گزارش برای بیش از 100 روز زمان زیادی لازم دارد،" & vbCrLf & _
                                  " آیا ادامه میدهید؟", "دقت نمایید", MessageBoxButtons.YesNo) = DialogResult.No _
            Then
            Return
        End If

        ' Unbinds the grid before dsoTemp is cleared and refilled, so the grid is not refreshed
        ' for each added row. It is rebound after the loop.
        DailyCreditBindingSource.DataMember = ""
        DailyCreditBindingSource.DataSource = Nothing

        ' A disabled Refresh button also tells grdMain_CurrentCellChanged to skip its updates
        ' while the report is being built.
        btnRefresh.Enabled = False
        Dim WaitForm As New ProgressWaitMessage("در حال محاسبه ...")
        WaitForm.Minimum = 1
        WaitForm.Maximum = tbDays.Value + 1
        WaitForm.Value = 1
        WaitForm.Show()
        WaitForm.Refresh()

        Dim SQLCmd As New SqlCommand("", SharedData.MainConnection)
        ' One day's queries can be slow, so the command gets the connection's timeout rather than
        ' the default.
        SQLCmd.CommandTimeout = SQLCmd.Connection.ConnectionTimeout
        Try
            dsoTemp.Clear()

            ' Starts one day before the From date. With LastDate left as the default Date, the
            ' first GetAccountValues call covers everything up to that day, which gives the
            ' opening row.
            Dim CurDate As New PersianDate(txtDateFrom.DateValue.GeorgianValue.AddDays(-1))
            Dim LastDate As Date = Nothing
            Dim acc As dsAccounts.AccListRow = SharedData.FindAccListRow(SharedData.AppConfig.Company.TotalAccountCash, True, False)
            Dim accBank As dsAccounts.AccListRow = SharedData.FindAccListRow(SharedData.AppConfig.Company.TotalAccountBank, True, False)
            ' Debit and Credit receive the output of both GetAccountValues calls, so each call
            ' overwrites them.
            Dim Debit As Decimal = Nothing
            Dim Credit As Decimal = Nothing
            Dim DebitBank As Decimal = 0

            Dim drow As dsTemp.DailyCreditRow

            Dim sumCredit As Decimal = 0

            ' Iteration 0 is the opening row; iterations 1..tbDays.Value are single days.
            For i As Integer = 0 To tbDays.Value
                WaitForm.AddOne()
                System.Windows.Forms.Application.DoEvents()
                ' The cash total account's net balance (Credit - Debit) for the period is stored
                ' in DebitBank. If no cash account row is found, the value stays 0 because it is
                ' reset at the end of each pass.
                If acc IsNot Nothing Then
                    SharedData.GetAccountValues(acc.Code, LastDate, CurDate.GeorgianValue, 0, 0, Debit, Credit, True, True)
                    DebitBank = Credit - Debit
                End If

                Dim RemainderBank As Decimal = 0
                If accBank IsNot Nothing Then
                    SharedData.GetAccountValues(accBank.Code, LastDate, CurDate.GeorgianValue, 0, 0, Debit, Credit, True, True)
                    RemainderBank = Credit - Debit
                End If

                ' The label gets the "تا " prefix only on the opening row, where LastDate still
                ' holds the default Date. All numeric columns start at 0, so a NULL aggregate
                ' below leaves 0 in place.
                drow = dsoTemp.DailyCredit.AddDailyCreditRow(CurDate.GeorgianValue, IIf(LastDate = Nothing, "تا ", "") + CurDate.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/"), "", DebitBank, RemainderBank, 0, 0, 0, 0, 0, 0, 0, 0, False, 0, 0, 0, 0, 0)
                drow.Buys = 0

                Dim Num As Integer = 0
                Dim chequeDebit As Decimal = 0
                ' The connection is opened and closed once per day. The Finally block closes it if
                ' an exception leaves it open.
                SQLCmd.Connection.Open()
                SQLCmd.Parameters.Clear()
                ' The date is sent as invariant-culture yyyy/MM/dd text, so the server sees the
                ' same format whatever the UI culture.
                SQLCmd.Parameters.AddWithValue("@ChequeDate", CurDate.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture))
                SQLCmd.Parameters.AddWithValue("@TotalID", SharedData.AppConfig.Company.TotalAccountJarianVosul.TotalID)
                ' Counts and sums incoming cheque credits due on this day with Status 0 whose
                ' debit total is the in-collection account. Count(*) returns 0 on no match, but
                ' Sum returns NULL, which the IsDBNull checks skip.
                SQLCmd.CommandText = "select Count(*) as Num, Sum(ChequeValue) as Debit from dbo.AccChequeInCredit with(nolock) " & _
                    " where ChequeInID in" & _
                    " (select ID from dbo.AccChequeIn with(nolock) " & _
                    "         where ChequeDate = @ChequeDate and Status=0" & _
                    " AND DebitTotalID=@TotalID)"
                Dim sdr As SqlDataReader = Nothing
                sdr = SQLCmd.ExecuteReader(CommandBehavior.SingleRow)
                If sdr.Read Then
                    If Not sdr.IsDBNull(0) Then
                        Num = CType(sdr(0), Integer)
                        drow.ChequeInCount = Num
                    End If
                    If Not sdr.IsDBNull(1) Then
                        chequeDebit = CType(sdr(1), Decimal)
                        drow.ChequeIn = chequeDebit
                    End If
                End If
                sdr.Close()

                Num = 0
                chequeDebit = 0
                ' Same query with the total-account test inverted. It fills
                ' ChequeCashCount/ChequeCash with cheques due this day that were debited to any
                ' other total account.
                SQLCmd.CommandText = "select Count(*) as Num, Sum(ChequeValue) as Debit from dbo.AccChequeInCredit with(nolock) " & _
                 " where ChequeInID in" & _
                 " (select ID from dbo.AccChequeIn with(nolock) " & _
                          "         where ChequeDate = @ChequeDate and Status=0" & _
                 " AND DebitTotalID<>@TotalID)"
                sdr = SQLCmd.ExecuteReader(CommandBehavior.SingleRow)
                If sdr.Read Then
                    If Not sdr.IsDBNull(0) Then
                        Num = CType(sdr(0), Integer)
                        drow.ChequeCashCount = Num
                    End If
                    If Not sdr.IsDBNull(1) Then
                        chequeDebit = CType(sdr(1), Decimal)
                        drow.ChequeCash = chequeDebit
                    End If
                End If
                sdr.Close()


                Dim SumRem As Integer
                Dim Sales As Decimal
                Dim PishDaryaft As Decimal
                Dim PishPardakht As Decimal

                ' Asks the CRM invoice module for this single day (from and to are both CurDate).
                ' Sales and the two advance amounts come back through the output arguments.
                CRMJoin.Factor.Remainder(SQLCmd.Connection.ConnectionString, 0, 0, 0, 0, CurDate.GeorgianValue, CurDate.GeorgianValue, SumRem, Sales, PishDaryaft, PishPardakht)
                drow.Sales = Sales
                ' A negative net is moved to Buys as a positive amount. For example, Sales = -500
                ' gives Buys = 500 and Sales = 0.
                If drow.Sales < 0 Then    ' پرداختها از کل دریافتها بیشتر شده است
                    drow.Buys = -drow.Sales
                    drow.Sales = 0
                End If
                drow.PishDaryaft = PishDaryaft
                drow.PishPardakht = PishPardakht

                ' Counts and sums outgoing cheque debits whose cheque has an item dated this day.
                ' No status filter is applied here.
                SQLCmd.CommandText = "select Count(*) as Num, " & _
                            " Sum(ChequeValue) as Debit from dbo.AccChequeOutDebit with(nolock) " & _
                            " where ChequeOutID in" & _
                            " (select ChequeOutID from dbo.AccChequeOutItemInfo with(nolock) " & _
                            "           where ChequeDate = @ChequeDate)"
                sdr = SQLCmd.ExecuteReader(CommandBehavior.SingleRow)
                If sdr.Read Then
                    If Not sdr.IsDBNull(0) Then
                        Num = CType(sdr(0), Integer)
                        drow.ChequeOutCount = Num
                    End If
                    If Not sdr.IsDBNull(1) Then
                        chequeDebit = CType(sdr(1), Decimal)
                        drow.ChequeOut = chequeDebit
                    End If
                End If
                sdr.Close()
                SQLCmd.Connection.Close()

                ' RemainderSum is the running total of Remainder from the opening row onward. The
                ' third row's RemainderSum equals the sum of the Remainder values of rows one to
                ' three.
                sumCredit += drow.Remainder
                drow.RemainderSum = sumCredit

                ' After the step, LastDate and CurDate hold the same day. Every later pass
                ' therefore queries a one-day window.
                CurDate.Add("D", 1)
                LastDate = CurDate.GeorgianValue
                DebitBank = 0
                RemainderBank = 0
            Next
            WaitMessage.Hide()
        Catch ex As Exception
            azExceptionShow.Show(ex, "", "")
        Finally
            If SQLCmd.Connection.State = ConnectionState.Open _
                Then SQLCmd.Connection.Close()
            WaitForm.Dispose()
            WaitForm.Close()
        End Try
        ' Rebinding and applying the filter happen after the Try, so rows gathered before an
        ' exception are still shown.
        WaitMessage.Show("در حال نمایش اطلاعات", "")

        DailyCreditBindingSource.DataSource = dsoTemp
        DailyCreditBindingSource.DataMember = "DailyCredit"
        ' The filter is reapplied after rebinding so the empty-row setting takes effect on the new
        ' data.
        ShowHideEmptyRows()
        grdMain.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCellsExceptHeader)
        WaitMessage.Hide()

        btnRefresh.Enabled = True
    End Sub

    Private Sub grdMain_CurrentCellChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdMain.CurrentCellChanged
        ' Skipped while RefreshList is running, when the grid is unbound or still filling.
        If Not btnRefresh.Enabled Then Return
        If (grdMain.CurrentRow IsNot Nothing) Then
            lblTotalItem.Text = (grdMain.CurrentRowIndex + 1) & " از " & grdMain.Rows.Count
        Else
            lblTotalItem.Text = grdMain.Rows.Count.ToString()
        End If
    End Sub

    Private Sub DailyCredit_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Rebuilds the To date from the From date's Gregorian value and shifts it by Value - 1. From
    ''' the 1st with 7 days, To becomes the 7th.
    ''' </summary>
    Private Sub tbDays_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDays.Scroll
        lblDays.Text = tbDays.Value & " " & "روز"
        txtDateTo.DateValue = New PersianDate(txtDateFrom.DateValue.GeorgianValue)
        txtDateTo.AddDay(tbDays.Value - 1)
        txtDateTo.Refresh()
    End Sub

    ''' <summary>
    ''' Converts the typed range into a day count for the track bar. A negative difference (To
    ''' before From) leaves everything unchanged.
    ''' </summary>
    Private Sub txtDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDateTo.Validating, txtDateFrom.Validating
        Dim dif As Integer = PersianDate.Diff("D", txtDateTo.DateValue, txtDateFrom.DateValue)
        If dif < 0 Then
            Return
        End If

        If dif + 1 > tbDays.Maximum Then
            ' Grows the maximum to a multiple of 7 above the range. For dif = 45, 45 / 7 = 6.43
            ' converts to 6, so the maximum becomes 49, which holds 46 days. Because the
            ' conversion rounds to nearest, the result always stays above dif + 1.
            tbDays.Maximum = 7 * (CType(dif / 7, Integer) + 1)
        End If

        tbDays.Value = dif + 1
        lblDays.Text = tbDays.Value & " " & "روز"

    End Sub

    Private Sub btnGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGraph.Click
        AzMsgBox.ShowUnderConstruction()
    End Sub

    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        grdMain.ExportExcel("گزارش نقدینگی روزانه " & txtDateFrom.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/") & " از الی " & txtDateTo.DateValue.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn, "/"), True, True)
    End Sub

    ''' <summary>
    ''' Shrinks an oversized maximum after a large range was entered. Halving only happens while
    ''' Value * 2 &lt; Maximum, so the new maximum stays at or above Value. For example, Maximum 56
    ''' with Value 10 goes to 28, then 14, and stops because 14 is not above 20.
    ''' </summary>
    Private Sub tbDays_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDays.Validated
        While tbDays.Value * 2 < tbDays.Maximum AndAlso tbDays.Maximum > 20
            tbDays.Maximum = CType(tbDays.Maximum / 2, Integer)
        End While
    End Sub

    Private Sub cbShowEmpty_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbShowEmpty.CheckedChanged
        ShowHideEmptyRows()
    End Sub
    ''' <summary>
    ''' With the box unchecked, rows whose Incoms and Outcoms columns are both zero are hidden.
    ''' </summary>
    Private Sub ShowHideEmptyRows()
        If cbShowEmpty.Checked Then
            DailyCreditBindingSource.Filter = ""
        Else
            DailyCreditBindingSource.Filter = "Incoms <> 0 or Outcoms <> 0"
        End If
    End Sub

    Public Event ShowDocument As ShowDocHandler

    ''' <summary>
    ''' Relays a document request from an opened LedgerPanel to whoever handles this form's
    ''' ShowDocument.
    ''' </summary>
    Private Sub frmLedgerShow_ShowDocument(ByVal sender As Object, ByVal e As ShowDocEvent)
        RaiseEvent ShowDocument(sender, e)
    End Sub

    ''' <summary>
    ''' Opens a drill-down chosen by the clicked column index. Every branch filters by the row's
    ''' date.
    ''' </summary>
    Private Sub grdMain_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdMain.CellDoubleClick
        If dsoTemp Is Nothing Then Exit Sub
        If e.RowIndex < 0 Then Exit Sub

        ' The row is read through the binding source, so the index stays correct when the
        ' empty-row filter hides rows.
        Dim drow As dsTemp.DailyCreditRow = CType(DailyCreditBindingSource(e.RowIndex).Row, dsTemp.DailyCreditRow)
        If drow Is Nothing Then Exit Sub

        Dim frm As LedgerPanel
        Dim C As Integer = e.ColumnIndex
        Select Case C
            Case 2
                frm = New LedgerPanel
                AddHandler frm.ShowDocument, AddressOf frmLedgerShow_ShowDocument
                With frm
                    .Type = BookType.Total
                    .acAccount.SetSelected(SharedData.AppConfig.Company.TotalAccountCash)
                    ' Only the opening row is dated before the From date. For it, the ledger
                    ' starts at the fixed date below instead of a single day, so it covers the
                    ' whole cumulative period that row summarizes.
                    If drow.LatDate < CType(txtDateFrom.DateValue.GeorgianString("/"), Date) Then
                        .txtDateFrom.DateValue = New PersianDate(1347, 1, 4)
                    Else
                        .txtDateFrom.DateValue = New PersianDate(drow.LatDate)
                    End If
                    .txtDateTo.DateValue = New PersianDate(drow.LatDate)
                    ' Maximum and Minimum are set before Value so the large Value never falls
                    ' outside the bounds in force.
                    .txtDocFrom.Maximum = 1000000000
                    .txtDocFrom.Minimum = 0
                    .txtDocFrom.Value = 1
                    .txtDocTo.Maximum = 1000000000
                    .txtDocTo.Minimum = 0
                    .txtDocTo.Value = 1000000000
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
            Case 3
                frm = New LedgerPanel
                AddHandler frm.ShowDocument, AddressOf frmLedgerShow_ShowDocument
                With frm
                    .Type = BookType.Total
                    ' Same ledger setup as the cash column, for the bank total account.
                    .acAccount.SetSelected(SharedData.AppConfig.Company.TotalAccountBank)
                    If drow.LatDate < CType(txtDateFrom.DateValue.GeorgianString("/"), Date) Then
                        .txtDateFrom.DateValue = New PersianDate(1347, 1, 4)
                    Else
                        .txtDateFrom.DateValue = New PersianDate(drow.LatDate)
                    End If
                    .txtDateTo.DateValue = New PersianDate(drow.LatDate)
                    .txtDocFrom.Maximum = 1000000000
                    .txtDocFrom.Minimum = 0
                    .txtDocFrom.Value = 1
                    .txtDocTo.Maximum = 1000000000
                    .txtDocTo.Minimum = 0
                    .txtDocTo.Value = 1000000000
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

            ' Shows the uncashed cheques of the in-collection account for the row's date in the
            ' shared panel. PerformClick runs the query right after the panel is shown.
            Case 4, 5
                frmChequePanel.MdiParent = Owner
                frmChequePanel.txtDateFrom.DateValue = New PersianDate(drow.LatDate)
                frmChequePanel.txtDateTo.DateValue = New PersianDate(drow.LatDate)
                frmChequePanel.rbShowUnCashed.IsChecked = True
                frmChequePanel.acAccount.SetSelected(SharedData.AppConfig.Company.TotalAccountJarianVosul)
                frmChequePanel.Owner = Owner
                frmChequePanel.Show(True, False, False, False, False, False, False)
                frmChequePanel.btnShow.PerformClick()

            ' Uncashed cheques for the row's date with no account preselected, in a new panel.
            Case 6, 7
                frmChequePanel = New ChequePanel
                frmChequePanel.MdiParent = Owner
                frmChequePanel.txtDateFrom.DateValue = New PersianDate(drow.LatDate)
                frmChequePanel.txtDateTo.DateValue = New PersianDate(drow.LatDate)
                frmChequePanel.rbShowUnCashed.IsChecked = True
                frmChequePanel.Show(True, False, False, False, False, False, False)
                frmChequePanel.btnShow.PerformClick()

            ' Total ledger filtered by the end-date range instead of the document date, with
            ' account selection disabled. The opening row again starts at the fixed early date.
            Case 8, 15
                frm = New LedgerPanel
                AddHandler frm.ShowDocument, AddressOf frmLedgerShow_ShowDocument
                With frm
                    .Type = BookType.Total
                    .acAccount.Enabled = False
                    If drow.LatDate < CType(txtDateFrom.DateValue.GeorgianString("/"), Date) Then
                        .txtEndDateFrom.DateValue = New PersianDate(1347, 1, 4)
                    Else
                        .txtEndDateFrom.DateValue = New PersianDate(drow.LatDate)
                    End If
                    .txtEndDateTo.DateValue = New PersianDate(drow.LatDate)
                    .txtDocFrom.Maximum = 1000000000
                    .txtDocFrom.Minimum = 0
                    .txtDocFrom.Value = 1
                    .txtDocTo.Maximum = 1000000000
                    .txtDocTo.Minimum = 0
                    .txtDocTo.Value = 1000000000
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

            ' All cheques for the row's date, whatever their cash status, in a new panel.
            Case 13, 14
                frmChequePanel = New ChequePanel
                frmChequePanel.MdiParent = Owner
                frmChequePanel.txtDateFrom.DateValue = New PersianDate(drow.LatDate)
                frmChequePanel.txtDateTo.DateValue = New PersianDate(drow.LatDate)
                frmChequePanel.rbShowAll.IsChecked = True
                frmChequePanel.Show(True, False, False, False, False, False, False)
                frmChequePanel.btnShow.PerformClick()

        End Select
    End Sub

    ''' <summary>
    ''' Has no body, so clicking the label does nothing.
    ''' </summary>
    Private Sub lblFrom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFrom.Click

    End Sub

    Private Sub txtDateFrom_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateFrom.Load

    End Sub
End Class
