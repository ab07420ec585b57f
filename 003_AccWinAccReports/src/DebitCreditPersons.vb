' Builds a per-account debit/credit summary grid. For each account in the shared account list that
' matches the chosen person and the level checkboxes, it computes the ledger balance for the date
' range. It then adds outstanding incoming cheques, subtracts outgoing ones, and adds open sell
' orders and subtracts open buy orders, grouped by order type. RefreshList does the heavy work: it
' fills scratch tables from the database, builds and filters one DebitCreditPersons row per
' account, then binds the table to the grid sorted by DebitNow. SumUpTo turns the grid rows into
' counts and sums on the labels, and the grid's current-cell handler re-totals up to the selected
' row. TotalCreditItem and TotalDebitItem are set only by a full SumUpTo(Nothing) pass, so
' RefreshList must run that pass before any partial totals are shown.
Imports AccWin.AccTools
Imports AccWin.AccTools.AccTypes
Imports System.Data.SqlClient
Imports FenletorLib
Imports AccWinData

''' <summary>
''' Form state lives in the designer-created dsoTemp dataset: scratch tables for cheques and orders
''' plus the DebitCreditPersons result table that the grid shows through
''' DebitCreditPersonsBindingSource.
''' </summary>
Public Class DebitCreditPersons
    ''' <summary>
    ''' The ledger window is kept between clicks and reused, and it is only recreated after the user
    ''' has closed (disposed) it.
    ''' </summary>
    Private WithEvents frmLedgerShow As LedgerShow
    ''' <summary>
    ''' Created once with the form and used as a parameter carrier: account, book type and dates are
    ''' written into its controls before it is shown or handed to the ledger window.
    ''' </summary>
    Private WithEvents frmLedgerPanel As New LedgerPanel
    ''' <summary>
    ''' Debtor and creditor counts from the last full SumUpTo(Nothing) pass; partial passes show
    ''' their own counts as "n of" these totals.
    ''' </summary>
    Dim TotalCreditItem As Integer = 0, TotalDebitItem As Integer = 0

    ''' <summary>
    ''' The date boxes are switched to the company's calendar and mask only when the designer mask
    ''' differs, so both boxes always share the same format.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If txtDateTo.Mask <> SharedData.AppConfig.Company.TarikhMask Then
            txtDateTo.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
            txtDateTo.Mask = SharedData.AppConfig.Company.TarikhMask
            txtDateFrom.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
            txtDateFrom.Mask = SharedData.AppConfig.Company.TarikhMask
        End If
    End Sub


    ''' <summary>
    ''' Needs a non-empty view and a current grid row. The book type is taken from the deepest
    ''' non-zero account level, e.g. DetailID1=5 with DetailID2=0 gives Detail1. If all four IDs are
    ''' zero the panel keeps whatever Type it already had.
    ''' </summary>
    Private Sub btnShowLedger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowLedger.Click

        If dsoTemp.DebitCreditPersons.DefaultView.Count > 0 AndAlso grdMain.CurrentRow IsNot Nothing AndAlso grdMain.CurrentRowIndex >= 0 Then
            Dim curRow = CType(CType(grdMain.CurrentRow.DataBoundItem, DataRowView).Row, dsTemp.DebitCreditPersonsRow)
            If curRow IsNot Nothing Then
                frmLedgerPanel.acAccount.SetSelected(curRow.TotalID, curRow.ControlID, curRow.DetailID1, curRow.DetailID2)
                With curRow
                    If .DetailID2 > 0 Then
                        frmLedgerPanel.Type = BookType.Detail2
                    ElseIf .DetailID1 > 0 Then
                        frmLedgerPanel.Type = BookType.Detail1
                    ElseIf .ControlID > 0 Then
                        frmLedgerPanel.Type = BookType.Control
                    ElseIf .TotalID > 0 Then
                        frmLedgerPanel.Type = BookType.Total
                    End If
                End With

                frmLedgerPanel.rbByDate.Checked = True
                frmLedgerPanel.txtDateFrom.DateValue = txtDateFrom.DateValue
                frmLedgerPanel.txtDateTo.DateValue = txtDateTo.DateValue

                ' Holding Shift opens the ledger panel itself so the user can adjust the preset
                ' options; otherwise the ledger window opens directly with the panel's settings.
                If My.Computer.Keyboard.ShiftKeyDown Then
                    frmLedgerPanel.Show(frmLedgerPanel.Type, Nothing)
                Else
                    If frmLedgerShow Is Nothing OrElse frmLedgerShow.IsDisposed Then
                        frmLedgerShow = New LedgerShow
                    End If
                    frmLedgerShow.MdiParent = Me.MdiParent

                    ' Showing the ledger can change the row filter of the shared account list
                    ' view, so the filter is saved here and restored in Finally even if Show
                    ' throws.
                    Dim RowFilter = SharedData.dsoAccounts.AccList.DefaultView.RowFilter
                    Try
                        frmLedgerShow.Show(frmLedgerPanel, False, Nothing)
                    Finally
                        SharedData.dsoAccounts.AccList.DefaultView.RowFilter = RowFilter
                    End Try
                End If
            End If
        End If
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        grdMain.SelectRow()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        AzMsgBox.ShowUnderConstruction()
    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        Me.Close()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        RefreshList()
    End Sub

    Private Sub DebitCreditPersons_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The To date is today; the From date is moved back by Month-1 months and Day-1 days to
        ' the first day of the current month, e.g. month 7 day 15 becomes month 1 day 1 after the
        ' month step and then day 1.
        Dim PDate As New PersianDate
        txtDateTo.DateValue = PDate

        PDate = New PersianDate
        PDate.Add("m", -PDate.Month + 1)
        PDate.Add("d", -PDate.Day + 1)
        txtDateFrom.DateValue = PDate
    End Sub

    ''' <summary>
    ''' The grid is detached and its sort and filter cleared first, so clearing dsoTemp and adding
    ''' many rows below are not pushed to the grid one at a time.
    ''' </summary>
    Private Sub RefreshList()
        DebitCreditPersonsBindingSource.Sort = ""
        DebitCreditPersonsBindingSource.Filter = ""
        DebitCreditPersonsBindingSource.DataSource = Nothing

        ' While the button is disabled, grdMain_CurrentCellChanged returns at once, so no partial
        ' totals run against the half-built table; Finally turns it back on.
        btnRefresh.Enabled = False

        Try

        WaitMessage.Show("در حال دریافت اطلاعات", "")
        ' Clears every scratch table. The sell and buy tables are filled only when their
        ' checkboxes are ticked, so with a box unticked they stay empty and those order columns
        ' come out as zero.
        dsoTemp.Clear()

        ' One command and adapter are reused for every fill, with only CommandText changed; the
        ' command timeout is set to the connection's timeout value.
        Dim cmdTemp As New SqlCommand("", SharedData.MainConnection)
        cmdTemp.CommandTimeout = cmdTemp.Connection.ConnectionTimeout
        Dim daTemp As New SqlDataAdapter(cmdTemp)

        'Fetch Cheque In
        cmdTemp.CommandText = "select Sum(ChequeValue) as Debit," & _
                "TotalID, ControlID, DetailID1, DetailID2 " & _
                "from dbo.AccChequeInCredit with(nolock) " & _
                " where ChequeInID in (select ID from dbo.AccChequeIn with(nolock)" & _
                "                       where ChequeDate > Convert(datetime, '" & txtDateTo.DateValue.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111) or Status=0)" & _
                " group by TotalID, ControlID, DetailID1, DetailID2 "

        ' Sums ChequeValue per four-level account for incoming cheques dated after the To date, or
        ' whose cheque has Status=0, and exposes the total as Debit. The To date is formatted
        ' yyyy/MM/dd with the invariant culture so that SQL Server style 111 parses it the same
        ' way on every machine.
        daTemp.Fill(dsoTemp.ChequeInValues)

        'Fetch Cheque Out
        cmdTemp.CommandText = "select Sum(ChequeValue) as Debit," & _
               "TotalID, ControlID, DetailID1, DetailID2 " & _
               "from dbo.AccChequeOutDebit with(nolock) " & _
               " where ChequeOutID in (select ChequeOutID from dbo.AccChequeOutItemInfo with(nolock)" & _
               "                       where ChequeDate > Convert(datetime, '" & txtDateTo.DateValue.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111))" & _
               " group by TotalID, ControlID, DetailID1, DetailID2 "

        ' Same grouping for outgoing cheques dated after the To date, also aliased Debit, into
        ' ChequeOutValues.
        daTemp.Fill(dsoTemp.ChequeOutValues)

        ' Sell orders are grouped by type, term, price, date and flags, and the buyer IDs are
        ' aliased to TotalID..DetailID2 so the same account filter string can later be used on
        ' this table. Only rows with ControlD=0, a buyer and a positive SellPrice are kept.
        If cbOrderSell.Checked Then
            '        Fetch Sell Factors 
            cmdTemp.CommandText = "select Count(*) as RecCount, SellType, SellTime, SellPrice, OrderDate, " & _
                "ControlA, ControlB, ControlC, " & _
                "Sum(DocumentedTrucks) as DocumentedTrucks, " & _
                "Sum(UnDocumentedTrucks) as UnDocumentedTrucks, " & _
                "Sum(Request) as Request, " & _
                "BuyerTotalID as TotalID, BuyerControlID as ControlID, BuyerDetailID1 as DetailID1, BuyerDetailID2 as DetailID2 " & _
                "from dbo.ViwSellFactorTruckWeight with(nolock) " & _
                "where(ControlD = 0 And BuyerTotalID <> 0 And SellPrice > 0) group by SellType, SellTime, " & _
                "SellPrice, OrderDate, ControlA, ControlB, ControlC, BuyerTotalID, BuyerControlID, BuyerDetailID1, BuyerDetailID2"

            daTemp.Fill(dsoTemp.SellFactorSellValues)
        End If

        ' Mirror of the sell query for buy orders, using the seller's IDs as the account and
        ' BuyPrice/BuyType/BuyTime.
        If cbOrderBuy.Checked Then
            '        Fetch Buy Factors 
            cmdTemp.CommandText = "select Count(*) as RecCount, BuyType, BuyTime, BuyPrice, OrderDate, " & _
                "ControlA, ControlB, ControlC, " & _
                "Sum(DocumentedTrucks) as DocumentedTrucks, Sum(UnDocumentedTrucks) as UnDocumentedTrucks, " & _
                "Sum(Request) as Request, " & _
                "SellerTotalID as TotalID, SellerControlID as ControlID, SellerDetailID1 as DetailID1, SellerDetailID2 as DetailID2 " & _
                "from dbo.ViwSellFactorTruckWeight with(nolock) " & _
                "where(ControlD = 0 And SellerTotalID <> 0 And BuyPrice > 0) " & _
                "group by BuyType, BuyTime, BuyPrice, OrderDate, ControlA, ControlB, ControlC, " & _
                "SellerTotalID, SellerControlID, SellerDetailID1, SellerDetailID2"

            daTemp.Fill(dsoTemp.SellFactorBuyValues)
        End If

        ' Filter on the account list. When a person is chosen, each non-zero level narrows it,
        ' e.g. TotalID 3 and ControlID 12 give "(Type = 2 OR Type = 3) AND TotalID=3 AND
        ' ControlID=12", which also takes in every detail account under that control.
        Dim selStr = "(Type = 2 OR Type = 3)"
        If acPerson.SelectedRow IsNot Nothing Then
            If acPerson.SelectedAcc.TotalID > 0 Then selStr &= " AND TotalID=" & acPerson.SelectedAcc.TotalID
            If acPerson.SelectedAcc.ControlID > 0 Then selStr &= " AND ControlID=" & acPerson.SelectedAcc.ControlID
            If acPerson.SelectedAcc.DetailID1 > 0 Then selStr &= " AND DetailID1=" & acPerson.SelectedAcc.DetailID1
            If acPerson.SelectedAcc.DetailID2 > 0 Then selStr &= " AND DetailID2=" & acPerson.SelectedAcc.DetailID2
        Else
            ' With no account chosen the whole filtered list is processed, so a tray balloon warns
            ' that the run may take long; the icon is hidden again in Finally.
            NotifyIcon1.Visible = True
            NotifyIcon1.ShowBalloonTip(5000, "خلاصه وضعیت اشخاص", "با توجه به اینكه حساب مشخص نكرده اید، ممكن است زمان نسبتاً قابل توجهی منتظر باشید.", ToolTipIcon.Warning)
        End If


        WaitMessage.Hide()
        ' The range runs from 1 to count+1 and the loop adds 1 per account, so the bar reaches
        ' Maximum exactly on the last account.
        Dim ProgressMsg As New ProgressWaitMessage("در حال محاسبات...")
        ProgressMsg.Minimum = 1
        ProgressMsg.Maximum = SharedData.dsoAccounts.AccList.Select(selStr).Length + 1
        ProgressMsg.Value = 1
        ProgressMsg.Show()
        ProgressMsg.Refresh()
        For Each curAcc As dsAccounts.AccListRow In SharedData.dsoAccounts.AccList.Select(selStr)
            ProgressMsg.Value += 1
            ' Repainting only on every 111th value keeps the bar from slowing a long loop.
            If ProgressMsg.Value Mod 111 = 0 Then ProgressMsg.Refresh()
            ' These four tests drop whole account levels whose checkbox is off. A total-level
            ' account has ControlID 0, a control-level one has ControlID set and DetailID1 0, and
            ' so on. For example (5,12,0,0) is skipped only when cbShowControls is unticked.
            If Not (cbShowTotals.Checked OrElse curAcc.ControlID <> 0) Then Continue For
            If Not (cbShowControls.Checked OrElse curAcc.ControlID = 0 OrElse curAcc.DetailID1 <> 0) Then Continue For
            If Not (cbShowDetails1.Checked OrElse curAcc.DetailID1 = 0 OrElse curAcc.DetailID2 <> 0) Then Continue For
            If Not (cbShowDetails2.Checked OrElse curAcc.DetailID2 = 0) Then Continue For

            ' The row is created detached; it is added to the table only if it passes the filters
            ' at the end of the loop, otherwise Delete discards it.
            Dim NewRow As dsTemp.DebitCreditPersonsRow = dsoTemp.DebitCreditPersons.NewDebitCreditPersonsRow()
            With curAcc
                NewRow.TotalID = .TotalID
                NewRow.ControlID = .ControlID
                NewRow.DetailID1 = .DetailID1
                NewRow.DetailID2 = .DetailID2
                NewRow.Flags = 0
                NewRow.Code = .Code
                NewRow.Title = .Title
                NewRow.TitleNoSpace = .TitleNoSpace
            End With

            Dim CurCredit As Decimal = 0, CurDebit As Decimal = 0
            ' CurDebit and CurCredit are filled by reference with the account's turnover between
            ' the From and To dates.
            SharedData.GetAccountValues(curAcc.Code, txtDateFrom.DateValue.GeorgianValue, txtDateTo.DateValue.GeorgianValue, _
                            0, 0, CurDebit, CurCredit, True, True)

            ' Debit holds the net balance: positive is a debit balance and negative a credit
            ' balance, e.g. debit 500 and credit 800 give -300.
            NewRow.Debit = CurDebit - CurCredit

            NewRow.Selected = False
            Try
                ' Only the account's non-zero levels are added, so a control-level account
                ' (5,12,0,0) gives "TotalID=5 AND ControlID=12" and collects cheques and orders
                ' booked under any of its detail accounts as well.
                Dim selectStr As String = "TotalID=" & NewRow.TotalID
                If NewRow.ControlID <> 0 Then selectStr &= " AND ControlID=" & NewRow.ControlID
                If NewRow.DetailID1 <> 0 Then selectStr &= " AND DetailID1=" & NewRow.DetailID1
                If NewRow.DetailID2 <> 0 Then selectStr &= " AND DetailID2=" & NewRow.DetailID2

                'Add Cheque In
                Dim foundRows() As dsTemp.ChequeInValuesRow = dsoTemp.ChequeInValues.Select(selectStr)
                ' Sum of every matching cheque row; it stays 0 when none match.
                NewRow.ChequeIn = 0
                If foundRows.Length > 0 Then
                    For Each curFound In foundRows
                        NewRow.ChequeIn += curFound.Debit
                    Next
                End If

                'cheque Out
                Dim foundRowsOut() As dsTemp.ChequeOutValuesRow = dsoTemp.ChequeOutValues.Select(selectStr)
                NewRow.ChequeOut = 0
                If foundRowsOut.Length > 0 Then
                    For Each curFound In foundRowsOut
                        NewRow.ChequeOut += curFound.Debit
                    Next
                End If

                'Find Sell Factors Sell
                Dim foundFactors() As dsTemp.SellFactorSellValuesRow = dsoTemp.SellFactorSellValues.Select(selectStr)
                ' All seven sell columns get a value before any is added to, because DebitNow and
                ' the filters below read every one of them whatever the order types found.
                NewRow.OrderSellHavaleh = 0
                NewRow.OrderSellNaghdi = 0
                NewRow.OrderSellNamoshakhas = 0
                NewRow.OrderSellVarizi = 0
                NewRow.OrderSellVaznPool = 0
                NewRow.OrderSellMah = 0
                NewRow.OrderSellRouz = 0

                If foundFactors.Length > 0 Then
                    For Each curFound In foundFactors
                        ' SellType picks the bucket, and each bucket counts only when its checkbox
                        ' is ticked and the order date is on or after the From date. Types 1, 2, 6
                        ' and 9 first shift that date by SellTime months or days. With ControlA or
                        ' ControlB set the value is
                        ' SellPrice*(UnitMultiply*Request-DocumentedTrucks), e.g.
                        ' 100*(25*4-60)=4000; otherwise it is SellPrice*UnDocumentedTrucks.
                        Select Case curFound.SellType
                            Case 0
                                If cbOrderNaghdi.Checked Then
                                    If curFound.OrderDate >= txtDateFrom.DateValue.GeorgianValue Then
                                        If curFound.ControlA OrElse curFound.ControlB Then
                                            NewRow.OrderSellNaghdi += curFound.SellPrice * (SharedData.AppConfig.Company.SellFactor.UnitMultiply * curFound.Request - curFound.DocumentedTrucks)
                                        Else
                                            NewRow.OrderSellNaghdi += curFound.SellPrice * curFound.UnDocumentedTrucks
                                        End If
                                    End If
                                End If

                            Case 1
                                If cbOrderMah.Checked Then
                                    ' The term is counted in months: an order dated 1 Jan with
                                    ' SellTime 2 is compared as 1 Mar, so it still counts for a
                                    ' From date up to 1 Mar.
                                    If curFound.OrderDate.AddMonths(curFound.SellTime) >= txtDateFrom.DateValue.GeorgianValue Then
                                        If curFound.ControlA OrElse curFound.ControlB Then
                                            NewRow.OrderSellMah += curFound.SellPrice * (SharedData.AppConfig.Company.SellFactor.UnitMultiply * curFound.Request - curFound.DocumentedTrucks)
                                        Else
                                            NewRow.OrderSellMah += curFound.SellPrice * curFound.UnDocumentedTrucks
                                        End If
                                    End If
                                End If


                            Case 2
                                If cbOrderRouz.Checked Then
                                    ' The term is counted in days: OrderDate plus SellTime days
                                    ' must reach the From date.
                                    If curFound.OrderDate.AddDays(curFound.SellTime) >= txtDateFrom.DateValue.GeorgianValue Then
                                        If curFound.ControlA OrElse curFound.ControlB Then
                                            NewRow.OrderSellRouz += curFound.SellPrice * (SharedData.AppConfig.Company.SellFactor.UnitMultiply * curFound.Request - curFound.DocumentedTrucks)
                                        Else
                                            NewRow.OrderSellRouz += curFound.SellPrice * curFound.UnDocumentedTrucks
                                        End If
                                    End If
                                End If

                            Case 3
                                If cbOrderVariz.Checked Then
                                    If curFound.OrderDate >= txtDateFrom.DateValue.GeorgianValue Then
                                        If curFound.ControlA OrElse curFound.ControlB Then
                                            NewRow.OrderSellVarizi += curFound.SellPrice * (SharedData.AppConfig.Company.SellFactor.UnitMultiply * curFound.Request - curFound.DocumentedTrucks)
                                        Else
                                            NewRow.OrderSellVarizi += curFound.SellPrice * curFound.UnDocumentedTrucks
                                        End If
                                    End If
                                End If

                            Case 4
                                If cbOrderVaznPool.Checked Then
                                    If curFound.OrderDate >= txtDateFrom.DateValue.GeorgianValue Then
                                        If curFound.ControlA OrElse curFound.ControlB Then
                                            NewRow.OrderSellVaznPool += curFound.SellPrice * (SharedData.AppConfig.Company.SellFactor.UnitMultiply * curFound.Request - curFound.DocumentedTrucks)
                                        Else
                                            NewRow.OrderSellVaznPool += curFound.SellPrice * curFound.UnDocumentedTrucks
                                        End If
                                    End If
                                End If

                            Case 5
                                If cbOrderNamoshakhas.Checked Then
                                    If curFound.OrderDate >= txtDateFrom.DateValue.GeorgianValue Then
                                        If curFound.ControlA OrElse curFound.ControlB Then
                                            NewRow.OrderSellNamoshakhas += curFound.SellPrice * (SharedData.AppConfig.Company.SellFactor.UnitMultiply * curFound.Request - curFound.DocumentedTrucks)
                                        Else
                                            NewRow.OrderSellNamoshakhas += curFound.SellPrice * curFound.UnDocumentedTrucks
                                        End If
                                    End If
                                End If

                            Case 6
                                If cbOrderHavaleh.Checked Then
                                    ' Same day-based term test as type 2, but the value goes to
                                    ' the Havaleh bucket.
                                    If curFound.OrderDate.AddDays(curFound.SellTime) >= txtDateFrom.DateValue.GeorgianValue Then
                                        If curFound.ControlA OrElse curFound.ControlB Then
                                            NewRow.OrderSellHavaleh += curFound.SellPrice * (SharedData.AppConfig.Company.SellFactor.UnitMultiply * curFound.Request - curFound.DocumentedTrucks)
                                        Else
                                            NewRow.OrderSellHavaleh += curFound.SellPrice * curFound.UnDocumentedTrucks
                                        End If
                                    End If
                                End If

                            ' Type 9 uses the same Havaleh bucket, checkbox and day-based test as
                            ' type 6.
                            Case 9
                                If cbOrderHavaleh.Checked Then
                                    If curFound.OrderDate.AddDays(curFound.SellTime) >= txtDateFrom.DateValue.GeorgianValue Then
                                        If curFound.ControlA OrElse curFound.ControlB Then
                                            NewRow.OrderSellHavaleh += curFound.SellPrice * (SharedData.AppConfig.Company.SellFactor.UnitMultiply * curFound.Request - curFound.DocumentedTrucks)
                                        Else
                                            NewRow.OrderSellHavaleh += curFound.SellPrice * curFound.UnDocumentedTrucks
                                        End If
                                    End If
                                End If

                            ' Any other sell type is counted as Namoshakhas under that checkbox,
                            ' with no term shift.
                            Case Else
                                If cbOrderNamoshakhas.Checked Then
                                    If curFound.OrderDate >= txtDateFrom.DateValue.GeorgianValue Then
                                        If curFound.ControlA OrElse curFound.ControlB Then
                                            NewRow.OrderSellNamoshakhas += curFound.SellPrice * (SharedData.AppConfig.Company.SellFactor.UnitMultiply * curFound.Request - curFound.DocumentedTrucks)
                                        Else
                                            NewRow.OrderSellNamoshakhas += curFound.SellPrice * curFound.UnDocumentedTrucks
                                        End If
                                    End If
                                End If
                        End Select
                    Next
                End If

                'Find Sell Factors Buy
                Dim foundBuys() As dsTemp.SellFactorBuyValuesRow = dsoTemp.SellFactorBuyValues.Select(selectStr)
                ' All seven buy columns get a value for the same reason as the sell columns.
                NewRow.OrderBuyHavaleh = 0
                NewRow.OrderBuyNaghdi = 0
                NewRow.OrderBuyNamoshakhas = 0
                NewRow.OrderBuyVarizi = 0
                NewRow.OrderBuyVaznPool = 0
                NewRow.OrderBuyMah = 0
                NewRow.OrderBuyRouz = 0

                If foundBuys.Length > 0 Then
                    For Each curFound In foundBuys
                        ' Same buckets and formulas as the sell side, using BuyPrice and BuyTime.
                        ' There is no Case 9 here, so buy type 9 falls to Case Else and is counted
                        ' as Namoshakhas.
                        Select Case curFound.BuyType
                            Case 0
                                If cbOrderNaghdi.Checked Then
                                    If curFound.OrderDate >= txtDateFrom.DateValue.GeorgianValue Then
                                        If curFound.ControlA OrElse curFound.ControlB Then
                                            NewRow.OrderBuyNaghdi += curFound.BuyPrice * (SharedData.AppConfig.Company.SellFactor.UnitMultiply * curFound.Request - curFound.DocumentedTrucks)
                                        Else
                                            NewRow.OrderBuyNaghdi += curFound.BuyPrice * curFound.UnDocumentedTrucks
                                        End If
                                    End If
                                End If

                            Case 1
                                If cbOrderMah.Checked Then
                                    If curFound.OrderDate.AddMonths(curFound.BuyTime) >= txtDateFrom.DateValue.GeorgianValue Then
                                        If curFound.ControlA OrElse curFound.ControlB Then
                                            NewRow.OrderBuyMah += curFound.BuyPrice * (SharedData.AppConfig.Company.SellFactor.UnitMultiply * curFound.Request - curFound.DocumentedTrucks)
                                        Else
                                            NewRow.OrderBuyMah += curFound.BuyPrice * curFound.UnDocumentedTrucks
                                        End If
                                    End If
                                End If


                            Case 2
                                If cbOrderRouz.Checked Then
                                    If curFound.OrderDate.AddDays(curFound.BuyTime) >= txtDateFrom.DateValue.GeorgianValue Then
                                        If curFound.ControlA OrElse curFound.ControlB Then
                                            NewRow.OrderBuyRouz += curFound.BuyPrice * (SharedData.AppConfig.Company.SellFactor.UnitMultiply * curFound.Request - curFound.DocumentedTrucks)
                                        Else
                                            NewRow.OrderBuyRouz += curFound.BuyPrice * curFound.UnDocumentedTrucks
                                        End If
                                    End If
                                End If

                            Case 3
                                If cbOrderVariz.Checked Then
                                    If curFound.OrderDate >= txtDateFrom.DateValue.GeorgianValue Then
                                        If curFound.ControlA OrElse curFound.ControlB Then
                                            NewRow.OrderBuyVarizi += curFound.BuyPrice * (SharedData.AppConfig.Company.SellFactor.UnitMultiply * curFound.Request - curFound.DocumentedTrucks)
                                        Else
                                            NewRow.OrderBuyVarizi += curFound.BuyPrice * curFound.UnDocumentedTrucks
                                        End If
                                    End If
                                End If

                            Case 4
                                If cbOrderVaznPool.Checked Then
                                    If curFound.OrderDate >= txtDateFrom.DateValue.GeorgianValue Then
                                        If curFound.ControlA OrElse curFound.ControlB Then
                                            NewRow.OrderBuyVaznPool += curFound.BuyPrice * (SharedData.AppConfig.Company.SellFactor.UnitMultiply * curFound.Request - curFound.DocumentedTrucks)
                                        Else
                                            NewRow.OrderBuyVaznPool += curFound.BuyPrice * curFound.UnDocumentedTrucks
                                        End If
                                    End If
                                End If

                            Case 5
                                If cbOrderNamoshakhas.Checked Then
                                    If curFound.OrderDate >= txtDateFrom.DateValue.GeorgianValue Then
                                        If curFound.ControlA OrElse curFound.ControlB Then
                                            NewRow.OrderBuyNamoshakhas += curFound.BuyPrice * (SharedData.AppConfig.Company.SellFactor.UnitMultiply * curFound.Request - curFound.DocumentedTrucks)
                                        Else
                                            NewRow.OrderBuyNamoshakhas += curFound.BuyPrice * curFound.UnDocumentedTrucks
                                        End If
                                    End If
                                End If

                            Case 6
                                If cbOrderHavaleh.Checked Then
                                    If curFound.OrderDate.AddDays(curFound.BuyTime) >= txtDateFrom.DateValue.GeorgianValue Then
                                        If curFound.ControlA OrElse curFound.ControlB Then
                                            NewRow.OrderBuyHavaleh += curFound.BuyPrice * (SharedData.AppConfig.Company.SellFactor.UnitMultiply * curFound.Request - curFound.DocumentedTrucks)
                                        Else
                                            NewRow.OrderBuyHavaleh += curFound.BuyPrice * curFound.UnDocumentedTrucks
                                        End If
                                    End If
                                End If

                            Case Else
                                If cbOrderNamoshakhas.Checked Then
                                    If curFound.OrderDate >= txtDateFrom.DateValue.GeorgianValue Then
                                        If curFound.ControlA OrElse curFound.ControlB Then
                                            NewRow.OrderBuyNamoshakhas += curFound.BuyPrice * (SharedData.AppConfig.Company.SellFactor.UnitMultiply * curFound.Request - curFound.DocumentedTrucks)
                                        Else
                                            NewRow.OrderBuyNamoshakhas += curFound.BuyPrice * curFound.UnDocumentedTrucks
                                        End If
                                    End If
                                End If
                        End Select
                    Next
                End If

                ' FactorModdat is set to 0 here but still takes part in the DebitNow formula and
                ' in the column logic.
                NewRow.FactorModdat = 0

                ' DebitNow = Debit + ChequeIn - ChequeOut + all sell buckets - all buy buckets -
                ' FactorModdat. For example Debit -300, ChequeIn 1000, ChequeOut 200, sells 4000
                ' and buys 1500 give 3000.
                NewRow.DebitNow = NewRow.Debit + NewRow.ChequeIn - NewRow.ChequeOut + NewRow.OrderSellHavaleh + NewRow.OrderSellMah + NewRow.OrderSellNaghdi + NewRow.OrderSellNamoshakhas + NewRow.OrderSellRouz + _
                NewRow.OrderSellVarizi + NewRow.OrderSellVaznPool - NewRow.OrderBuyHavaleh - NewRow.OrderBuyMah - NewRow.OrderBuyNaghdi - NewRow.OrderBuyNamoshakhas - NewRow.OrderBuyRouz - _
                NewRow.OrderBuyVarizi - NewRow.OrderBuyVaznPool - NewRow.FactorModdat
            Catch ex As Exception
                ' The error is shown and the loop carries on: this row still goes through the
                ' keep/delete tests below with the values set so far.
                azExceptionShow.Show(ex, "", "")
            End Try

            ' The first matching test discards the row. The four tests drop rows with no orders,
            ' with no cheques, with both balances at or below zero, and with a non-negative Debit
            ' and positive DebitNow, each only when its checkbox is off. Example: Debit 200 and
            ' DebitNow -50 fits neither balance test and is kept.
            If Not cbShowNonOrders.Checked AndAlso NewRow.OrderSellHavaleh + NewRow.OrderSellMah + NewRow.OrderSellNaghdi + NewRow.OrderSellNamoshakhas + NewRow.OrderSellRouz + _
                    NewRow.OrderSellVarizi + NewRow.OrderSellVaznPool + NewRow.OrderBuyHavaleh + NewRow.OrderBuyMah + NewRow.OrderBuyNaghdi + NewRow.OrderBuyNamoshakhas + NewRow.OrderBuyRouz + _
                    NewRow.OrderBuyVarizi + NewRow.OrderBuyVaznPool = 0 Then
                'Not Add
                NewRow.Delete()
            ElseIf Not cbShowNonCheques.Checked AndAlso NewRow.ChequeIn = 0 AndAlso NewRow.ChequeOut = 0 Then
                'Not Add
                NewRow.Delete()
            ElseIf Not cbShowCredit.Checked AndAlso NewRow.Debit <= 0 AndAlso NewRow.DebitNow <= 0 Then
                'Not Add
                NewRow.Delete()
            ElseIf Not cbShowDebit.Checked AndAlso NewRow.Debit >= 0 AndAlso NewRow.DebitNow > 0 Then
                'Not Add
                NewRow.Delete()
            Else
                'Add
                dsoTemp.DebitCreditPersons.AddDebitCreditPersonsRow(NewRow)
            End If

        Next
        ' The bar is closed before the rebinding step, which shows a plain wait message instead.
        ProgressMsg.Dispose()
        WaitMessage.Show("در حال نمایش اطلاعات", "")

        ProgressMsg.Value = ProgressMsg.Maximum - 1

        ' Rebinding shows the largest DebitNow first and hides rows where both balances are zero;
        ' the search box keeps this same base condition.
        DebitCreditPersonsBindingSource.DataSource = dsoTemp
        DebitCreditPersonsBindingSource.DataMember = "DebitCreditPersons"
        DebitCreditPersonsBindingSource.Sort = "DebitNow DESC"
        DebitCreditPersonsBindingSource.Filter = "DebitNow<>0 or Debit<>0"
        ' Called directly with Nothing arguments to reapply brief or full columns for the new
        ' data; in full mode HideZeroColumns hides the columns that are zero throughout.
        cbShowBrief_CheckedChanged(Nothing, Nothing)

        grdMain.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCellsExceptHeader)
        ' The full pass stores TotalCreditItem and TotalDebitItem, which later partial passes from
        ' the grid show as totals.
        SumUpTo(Nothing)
        Finally
        WaitMessage.Hide()
        ' If an error stopped the run before rebinding, the grid is still bound back to dsoTemp,
        ' with whatever rows were built, so it is not left without a source.
        If DebitCreditPersonsBindingSource.DataSource Is Nothing Then
            DebitCreditPersonsBindingSource.DataSource = dsoTemp
            DebitCreditPersonsBindingSource.DataMember = "DebitCreditPersons"
        End If
        ' Turning the button back on also re-enables the current-cell handler's totals.
        btnRefresh.Enabled = True
        NotifyIcon1.Visible = False
        End Try
    End Sub

    ''' <summary>
    ''' Scans every row of the result table, not just the filtered view, and hides each detail
    ''' column whose value is zero in all of them. With an empty table or no current row it returns
    ''' without touching the columns.
    ''' </summary>
    Private Sub HideZeroColumns()
        If dsoTemp.DebitCreditPersons.Count = 0 OrElse grdMain.CurrentRow Is Nothing OrElse grdMain.CurrentRowIndex < 0 Then Return

        Dim ChequeInIsZero As Boolean = True
        Dim ChequeOutIsZero As Boolean = True
        Dim NewFactorIsZero As Boolean = True

        Dim OrderBuyHavalehIsZero As Boolean = True
        Dim OrderBuyMahIsZero As Boolean = True
        Dim OrderBuyNaghdiIsZero As Boolean = True
        Dim OrderBuyNamoshakhasIsZero As Boolean = True
        Dim OrderBuyRouzIsZero As Boolean = True
        Dim OrderBuyVariziIsZero As Boolean = True
        Dim OrderBuyVaznPoolIsZero As Boolean = True

        Dim OrderSellHavalehIsZero As Boolean = True
        Dim OrderSellMahIsZero As Boolean = True
        Dim OrderSellNaghdiIsZero As Boolean = True
        Dim OrderSellNamoshakhasIsZero As Boolean = True
        Dim OrderSellRouzIsZero As Boolean = True
        Dim OrderSellVariziIsZero As Boolean = True
        Dim OrderSellVaznPoolIsZero As Boolean = True

        ' One pass over the rows; a flag only ever flips from True to False, so one non-zero row
        ' is enough to keep its column.
        For Each curRow In dsoTemp.DebitCreditPersons
            If curRow.ChequeIn <> 0 Then ChequeInIsZero = False
            If curRow.ChequeOut <> 0 Then ChequeOutIsZero = False
            If curRow.FactorModdat <> 0 Then NewFactorIsZero = False

            If curRow.OrderBuyHavaleh <> 0 Then OrderBuyHavalehIsZero = False
            If curRow.OrderBuyMah <> 0 Then OrderBuyMahIsZero = False
            If curRow.OrderBuyNaghdi <> 0 Then OrderBuyNaghdiIsZero = False
            If curRow.OrderBuyNamoshakhas <> 0 Then OrderBuyNamoshakhasIsZero = False
            If curRow.OrderBuyRouz <> 0 Then OrderBuyRouzIsZero = False
            If curRow.OrderBuyVarizi <> 0 Then OrderBuyVariziIsZero = False
            If curRow.OrderBuyVaznPool <> 0 Then OrderBuyVaznPoolIsZero = False

            If curRow.OrderSellHavaleh <> 0 Then OrderSellHavalehIsZero = False
            If curRow.OrderSellMah <> 0 Then OrderSellMahIsZero = False
            If curRow.OrderSellNaghdi <> 0 Then OrderSellNaghdiIsZero = False
            If curRow.OrderSellNamoshakhas <> 0 Then OrderSellNamoshakhasIsZero = False
            If curRow.OrderSellRouz <> 0 Then OrderSellRouzIsZero = False
            If curRow.OrderSellVarizi <> 0 Then OrderSellVariziIsZero = False
            If curRow.OrderSellVaznPool <> 0 Then OrderSellVaznPoolIsZero = False
        Next

        ChequeInDataGridViewTextBoxColumn.Visible = Not ChequeInIsZero
        ChequeOutDataGridViewTextBoxColumn.Visible = Not ChequeOutIsZero
        FactorModdatDataGridViewTextBoxColumn.Visible = Not NewFactorIsZero
        OrderBuyHavaleh.Visible = Not OrderBuyHavalehIsZero
        OrderBuyMah.Visible = Not OrderBuyMahIsZero
        OrderBuyNaghdi.Visible = Not OrderBuyNaghdiIsZero
        OrderBuyNamoshakhas.Visible = Not OrderBuyNamoshakhasIsZero
        OrderBuyRouz.Visible = Not OrderBuyRouzIsZero
        OrderBuyVarizi.Visible = Not OrderBuyVariziIsZero
        OrderBuyVaznPool.Visible = Not OrderBuyVaznPoolIsZero

        OrderSellHavaleh.Visible = Not OrderSellHavalehIsZero
        OrderSellMah.Visible = Not OrderSellMahIsZero
        OrderSellNaghdi.Visible = Not OrderSellNaghdiIsZero
        OrderSellNamoshakhas.Visible = Not OrderSellNamoshakhasIsZero
        OrderSellRouz.Visible = Not OrderSellRouzIsZero
        OrderSellVarizi.Visible = Not OrderSellVariziIsZero
        OrderSellVaznPool.Visible = Not OrderSellVaznPoolIsZero
    End Sub

    Private Sub grdMain_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMain.CurrentCellChanged
        ' Skipped while a refresh or a search filter is in progress, since both disable the button
        ' while the grid's rows change.
        If Not btnRefresh.Enabled Then Return
        If grdMain.CurrentRow IsNot Nothing Then
            ' Shows "position of count" and totals only up to the current row, so the labels give
            ' running sums down the sorted list.
            lblTotalItem.Text = grdMain.CurrentRowIndex + 1 & " از " & grdMain.Rows.Count
            SumUpTo(grdMain.CurrentRow)
        Else
            lblTotalItem.Text = grdMain.Rows.Count.ToString
            SumUpTo(Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Walks the grid rows in display order, after sort and filter, and stops after EndRow, that
    ''' row included; Nothing means all rows. Debtor and creditor counts and the "Now" sums follow
    ''' the sign of DebitNow, and the plain sums follow the sign of Debit.
    ''' </summary>
    Private Sub SumUpTo(ByVal EndRow As DataGridViewRow)
        Dim CreditItem As Integer = 0, DebitItem As Integer = 0
        Dim SumCreditItemNow As Int64 = 0, SumDebitItemNow As Int64 = 0
        Dim SumCreditItem As Int64 = 0, SumDebitItem As Int64 = 0

        For Each ParseRow As DataGridViewRow In grdMain.Rows
            Dim CurrentRow As dsTemp.DebitCreditPersonsRow
            Try
                ' Rows with no DebitCreditPersonsRow behind them, such as a grid placeholder row,
                ' throw on the casts and are skipped.
                CurrentRow = CType(CType(ParseRow.DataBoundItem, DataRowView).Row, dsTemp.DebitCreditPersonsRow)
            Catch ex As Exception
                Continue For
            End Try

            If CurrentRow.DebitNow > 0 Then
                DebitItem += 1
                SumDebitItemNow += CurrentRow.DebitNow

            ElseIf CurrentRow.DebitNow < 0 Then
                CreditItem += 1
                ' Subtracting a negative balance adds its size, e.g. DebitNow -250 adds 250 to
                ' SumCreditItemNow.
                SumCreditItemNow -= CurrentRow.DebitNow
            End If
            If CurrentRow.Debit > 0 Then
                SumDebitItem += CurrentRow.Debit
            Else
                ' A Debit of exactly 0 lands here and adds nothing.
                SumCreditItem -= CurrentRow.Debit
            End If

            If ParseRow Is EndRow Then
                Exit For
            End If
        Next
        ' Only a full pass updates the stored totals; a partial pass shows its counts against the
        ' last full-pass totals.
        If EndRow Is Nothing Then
            lblCreditItem.Text = CreditItem
            lblDebitItem.Text = DebitItem

            TotalCreditItem = CreditItem
            TotalDebitItem = DebitItem
        Else
            lblCreditItem.Text = CreditItem & " از " & TotalCreditItem
            lblDebitItem.Text = DebitItem & " از " & TotalDebitItem
        End If

        lblCreditNowSum.Value = SumCreditItemNow
        lblDebitNowSum.Value = SumDebitItemNow

        ' Only the larger side shows the difference, e.g. credit 700 and debit 1000 give debit
        ' remainder 300 and credit remainder 0; equal sums leave both at 0.
        If SumCreditItemNow > SumDebitItemNow Then
            lblCreditNowRem.Value = SumCreditItemNow - SumDebitItemNow
            lblDebitNowRem.Value = 0
        Else
            lblCreditNowRem.Value = 0
            lblDebitNowRem.Value = SumDebitItemNow - SumCreditItemNow
        End If

        lblCreditSum.Value = SumCreditItem
        lblDebitSum.Value = SumDebitItem

        ' Same remainder rule applied to the sums of Debit.
        If SumCreditItem > SumDebitItem Then
            lblCreditRem.Value = SumCreditItem - SumDebitItem
            lblDebitRem.Value = 0
        Else
            lblCreditRem.Value = 0
            lblDebitRem.Value = SumDebitItem - SumCreditItem
        End If
    End Sub


    ''' <summary>
    ''' Titles are matched anywhere in two normalised forms of the text. Balances match by the start
    ''' of their text form, and Code matches anywhere. Single quotes are doubled and the wildcards
    ''' and brackets are bracketed for the DataView filter syntax.
    ''' </summary>
    Private Sub txtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        ' Disabling refresh stops the current-cell handler from re-totalling while the new filter
        ' moves the grid's rows.
        btnRefresh.Enabled = False
        Dim selStr = "(DebitNow<>0 OR Debit<>0)"

        ' Two forms of the search text from Language.StandardText, differing only in its last
        ' flag, are tried against Title so that either spelling can match.
        Dim varStr As String = EscapeLike(Language.StandardText(txtSearch.Text.Trim, True, False))
        Dim varStr2 As String = EscapeLike(Language.StandardText(txtSearch.Text.Trim, True, True))
        Dim searchText As String = EscapeLike(txtSearch.Text.Trim)
        ' An empty search box gives patterns made only of %, which match every row the base
        ' condition already keeps.
        selStr &= " AND (Title like '%" & varStr & "%' OR Title like '%" & varStr2 & "%' OR Convert(Debit, 'System.String') like '" & searchText & "%' " & _
                        " OR Convert(DebitNow, 'System.String') like '" & searchText & "%' " & _
                        " OR Code like '%" & searchText & "%') "

        DebitCreditPersonsBindingSource.Filter = selStr
        btnRefresh.Enabled = True
    End Sub

    Private Sub DebitCreditPersons_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The form is maximised once it is first shown, not at load time.
        Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Wired to Click and also called directly by RefreshList with Nothing arguments. Brief mode
    ''' hides every detail column, including Debit. Full mode first shows them all and then lets
    ''' HideZeroColumns hide empty ones, so if that method returns early everything stays visible.
    ''' The Debit column is never hidden by HideZeroColumns.
    ''' </summary>
    Private Sub cbShowBrief_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbShowBrief.Click
        If cbShowBrief.Checked Then
            DebitDataGridViewTextBoxColumn.Visible = False
            ChequeInDataGridViewTextBoxColumn.Visible = False
            ChequeOutDataGridViewTextBoxColumn.Visible = False

            OrderSellMah.Visible = False
            OrderSellRouz.Visible = False
            OrderSellNaghdi.Visible = False
            OrderSellVarizi.Visible = False
            OrderSellVaznPool.Visible = False
            OrderSellHavaleh.Visible = False
            OrderSellNamoshakhas.Visible = False

            OrderBuyMah.Visible = False
            OrderBuyRouz.Visible = False
            OrderBuyNaghdi.Visible = False
            OrderBuyVarizi.Visible = False
            OrderBuyVaznPool.Visible = False
            OrderBuyNamoshakhas.Visible = False
            OrderBuyHavaleh.Visible = False

            FactorModdatDataGridViewTextBoxColumn.Visible = False
        Else
            DebitDataGridViewTextBoxColumn.Visible = True
            ChequeInDataGridViewTextBoxColumn.Visible = True
            ChequeOutDataGridViewTextBoxColumn.Visible = True

            OrderSellMah.Visible = True
            OrderSellRouz.Visible = True
            OrderSellNaghdi.Visible = True
            OrderSellVarizi.Visible = True
            OrderSellVaznPool.Visible = True
            OrderSellHavaleh.Visible = True
            OrderSellNamoshakhas.Visible = True

            OrderBuyMah.Visible = True
            OrderBuyRouz.Visible = True
            OrderBuyNaghdi.Visible = True
            OrderBuyVarizi.Visible = True
            OrderBuyVaznPool.Visible = True
            OrderBuyNamoshakhas.Visible = True
            OrderBuyHavaleh.Visible = True

            FactorModdatDataGridViewTextBoxColumn.Visible = True

            HideZeroColumns()
        End If
    End Sub

    Private Sub NotifyIcon1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseMove
        ' The tray icon is visible only during a refresh with no account chosen, and hovering
        ' shows the last warning again for five seconds.
        NotifyIcon1.ShowBalloonTip(5000)
    End Sub

    Private Sub NotifyIcon1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon1.Click
        ' A click on the tray icon shows the same warning balloon again.
        NotifyIcon1.ShowBalloonTip(5000)

    End Sub

End Class
