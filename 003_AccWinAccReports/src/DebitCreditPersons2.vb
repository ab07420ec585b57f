' Builds a report that lists the accounts of people, each with its book balance, a current balance
' adjusted by open type-3 order values, and its matured balance up to a chosen date; from the
' report the user can open a ledger for the selected row. RefreshList loads two grouped
' sell-factor queries into dsoTemp. It then walks the shared account list, filtered by type and by
' an optional person, builds one DebitCreditPersons row per account, and calls ComputeRem for the
' balance that has come due by txtDateTo. The binding source then shows the rows sorted by
' DebitNow, and SumUpTo puts debit and credit totals into the summary labels, either over all grid
' rows or up to the current row. btnRefresh.Enabled also serves as a busy flag: RefreshList and
' txtSearch_TextChanged clear it while they change the binding, and grdMain_CurrentCellChanged
' skips its totals while it is cleared.
Imports System.Data.SqlClient
Imports AccWinData
Imports AccWin.AccTools
Imports FenletorLib

Public Class DebitCreditPersons2

    ''' <summary>
    ''' Makes the date box follow the company's date settings. IsShamsi is set before Mask, and both
    ''' are changed only when the mask differs, so a control that already matches is left as
    ''' designed.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        If Me.txtDateTo.Mask <> SharedData.AppConfig.Company.TarikhMask Then
            Me.txtDateTo.IsShamsi = SharedData.AppConfig.Company.TarikhShamsi
            Me.txtDateTo.Mask = SharedData.AppConfig.Company.TarikhMask
        End If
    End Sub

    ''' <summary>
    ''' Opens the ledger for the account in the current grid row. The book level comes from the
    ''' deepest nonzero ID: TotalID=5, ControlID=12, DetailID1=0 gives Control. With Shift held, the
    ''' panel itself is shown. Otherwise one LedgerShow child is reused, or created again if it was
    ''' disposed, and it is shown from the panel's account, type and date.
    ''' </summary>
    Private Sub btnShowLedger_Click(ByVal sender As System.Object, _
           ByVal e As System.EventArgs) Handles btnShowLedger.Click

        ' An empty view, no current row or a negative index all leave without touching the ledger
        ' forms.
        If Me.dsoTemp.DebitCreditPersons.DefaultView.Count = 0 Then Exit Sub
        If Me.grdMain.CurrentRow Is Nothing Then Exit Sub
        If Me.grdMain.CurrentRowIndex < 0 Then Exit Sub

        Dim drv As DataRowView = Me.grdMain.CurrentRow.DataBoundItem
        Dim dr As dsTemp.DebitCreditPersonsRow
        dr = drv.Row
        If dr Is Nothing Then Exit Sub

        frmLedgerPanel.acAccount.SetSelected(dr.TotalID, dr.ControlID, dr.DetailID1, dr.DetailID2)
        With dr
            If .DetailID2 > 0 Then
                frmLedgerPanel.Type = AccTools.AccTypes.BookType.Detail2
            ElseIf .DetailID1 > 0 Then
                frmLedgerPanel.Type = AccTools.AccTypes.BookType.Detail1
            ElseIf .ControlID > 0 Then
                frmLedgerPanel.Type = AccTools.AccTypes.BookType.Control
            ElseIf .TotalID > 0 Then
                frmLedgerPanel.Type = AccTools.AccTypes.BookType.Total
            End If

        End With
        frmLedgerPanel.rbByDate.Checked = True
        ' The ledger's end date follows this report's date, so both cover the same period.
        frmLedgerPanel.txtDateTo.DateValue = Me.txtDateTo.DateValue

        If My.Computer.Keyboard.ShiftKeyDown Then
            frmLedgerPanel.Show(frmLedgerPanel.Type, Nothing)
        Else
            If frmLedgerShow Is Nothing OrElse frmLedgerShow.IsDisposed Then
                frmLedgerShow = New LedgerShow
            End If
            frmLedgerShow.MdiParent = Me.MdiParent
            ' The shared AccList view filter is saved before Show and put back in Finally. The
            ' rest of the application therefore sees the original filter afterwards, even when
            ' Show throws.
            Dim OldFilter As String = SharedData.dsoAccounts.AccList.DefaultView.RowFilter
            Try
                frmLedgerShow.Show(frmLedgerPanel, False, Nothing)
            Finally
                SharedData.dsoAccounts.AccList.DefaultView.RowFilter = OldFilter
            End Try
        End If

    End Sub

    ''' <summary>
    ''' frmLedgerShow is created on demand in btnShowLedger_Click. frmLedgerPanel lives as long as
    ''' this form and carries the account, book type and date that LedgerShow is shown from.
    ''' </summary>
    Private WithEvents frmLedgerShow As LedgerShow
    Private WithEvents frmLedgerPanel As New LedgerPanel()

    Private Sub btnSelect_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles btnSelect.Click
        Me.grdMain.SelectRow()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, _
                                      ByVal e As System.EventArgs) Handles btnPrint.Click
        AzMsgBox.ShowUnderConstruction()
    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, _
                                      ByVal e As System.EventArgs) Handles btnEnd.Click


        Me.Close()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles btnRefresh.Click
        RefreshList()
    End Sub

    ''' <summary>
    ''' Sets the report date from a new PersianDate and puts focus on the person picker, so a person
    ''' can be chosen before the first refresh.
    ''' </summary>
    Private Sub DebitCreditPersons2_Load(ByVal sender As Object, _
                                   ByVal e As System.EventArgs) Handles Me.Load

        Dim georgian As New PersianDate()
        Me.txtDateTo.DateValue = georgian
        Me.acPerson.Focus()

    End Sub

    ''' <summary>
    ''' Rebuilds the whole report. The binding source is detached first, so the grid is not bound
    ''' while dsoTemp is cleared and refilled. The refresh button stays disabled until the Finally
    ''' block, which also hides the wait message on failure.
    ''' </summary>
    Private Sub RefreshList()
        Me.DebitCreditPersonsBindingSource.Sort = ""
        Me.DebitCreditPersonsBindingSource.Filter = ""
        Me.DebitCreditPersonsBindingSource.DataSource = Nothing
        Me.btnRefresh.Enabled = False
        Try
        WaitMessage.Show("در حال دریافت اطلاعات", "")
        dsoTemp.Clear()

        Dim cmd1 As New SqlClient.SqlCommand("", SharedData.MainConnection)
        ' The command's timeout is copied from the connection's timeout setting.
        cmd1.CommandTimeout = cmd1.Connection.ConnectionTimeout
        Dim da1 As New SqlDataAdapter(cmd1)
        ' The inner query totals truck weight per sell factor, split by whether the truck has a
        ' DocItemID (documented) or not (undocumented). It skips trucks with a nonzero Status and
        ' factors whose BuyerPaid is set to anything but 1; the left join keeps factors with no
        ' trucks, giving zero weights. The outer query keeps SellType 3 with ControlD 0, a buyer
        ' set and a positive SellPrice. It groups by terms, date, flags and buyer, and renames the
        ' buyer IDs to TotalID..DetailID2 so the account filter can match them.
        cmd1.CommandText = "select Count(*) as RecCount, SellType, SellTime, SellPrice, OrderDate, ControlA, ControlB, ControlC, " +
            "Sum(DocumentedTrucks) as DocumentedTrucks, Sum(UnDocumentedTrucks) as UnDocumentedTrucks, Sum(Request) as Request, BuyerTotalID as TotalID, BuyerControlID as ControlID, BuyerDetailID1 as DetailID1, BuyerDetailID2 as DetailID2 from " +
            " (SELECT Factor.ID, Factor.Number, SUM(CASE WHEN COALESCE (Trucks.DocItemID, 0) = 0 THEN COALESCE (Trucks.Weigh, 0) ELSE 0 END) AS UnDocumentedTrucks, " + vbTab +
            "SUM(CASE WHEN COALESCE (Trucks.DocItemID, 0) = 0 THEN 0 ELSE COALESCE (Trucks.Weigh, 0) END) AS DocumentedTrucks, Factor.OrderDate, " + vbTab +
            "Factor.OrderTotalID, Factor.OrderControlID, Factor.OrderDetailID1, Factor.OrderDetailID2, Factor.BuyerTotalID, Factor.BuyerControlID, Factor.BuyerDetailID1, " + vbTab +
            "Factor.BuyerDetailID2, Factor.SellerTotalID, Factor.SellerControlID, Factor.SellerDetailID1, Factor.SellerDetailID2, Factor.Request, Factor.SendDate, Factor.ControlA, " + vbTab +
            "Factor.ControlB, Factor.ControlC, Factor.ControlD, Factor.SellType, Factor.SellTime, Factor.SellPrice, Factor.BuyType, Factor.BuyTime, Factor.BuyPrice" + vbTab +
            "FROM            dbo.AccSellFactor AS Factor WITH (NOLOCK) LEFT OUTER JOIN" + vbTab +
            "dbo.AccSellFactorTrucks AS Trucks WITH (NOLOCK) ON Factor.ID = Trucks.SellFactorID" + vbTab +
            "WHERE(COALESCE(Trucks.Status, 0) = 0 AND (Factor.BuyerPaid is null or Factor.BuyerPaid=1))" + vbTab +
            "GROUP BY Factor.ID, Factor.Number, Factor.OrderDate, Factor.OrderTotalID, Factor.OrderControlID, Factor.OrderDetailID1, Factor.OrderDetailID2, Factor.BuyerTotalID, " + vbTab +
            "Factor.BuyerControlID, Factor.BuyerDetailID1, Factor.BuyerDetailID2, Factor.SellerTotalID, Factor.SellerControlID, Factor.SellerDetailID1, Factor.SellerDetailID2, " + vbTab +
            "Factor.Request, Factor.SendDate, Factor.ControlA, Factor.ControlB, Factor.ControlC, Factor.ControlD, Factor.SellType, Factor.SellTime, Factor.SellPrice, " + vbTab +
            "Factor.BuyType, Factor.BuyTime, Factor.BuyPrice) as ViwSellFactorTruckWeight where(SellType=3 AND ControlD = 0 And BuyerTotalID <> 0 And SellPrice > 0) group by SellType, SellTime, SellPrice, OrderDate, ControlA, ControlB, ControlC, BuyerTotalID, BuyerControlID, BuyerDetailID1, BuyerDetailID2"
        da1.Fill(Me.dsoTemp.SellFactorSellValues)
        ' Mirror of the query above for the seller side: BuyType, BuyTime and BuyPrice,
        ' SellerPaid, and the seller's IDs as TotalID..DetailID2.
        cmd1.CommandText = "select Count(*) as RecCount, BuyType, BuyTime, BuyPrice, OrderDate, ControlA, ControlB, ControlC, " +
            "Sum(DocumentedTrucks) as DocumentedTrucks, Sum(UnDocumentedTrucks) as UnDocumentedTrucks, Sum(Request) as Request, SellerTotalID as TotalID, SellerControlID as ControlID, SellerDetailID1 as DetailID1, SellerDetailID2 as DetailID2 from " +
            " (SELECT Factor.ID, Factor.Number, SUM(CASE WHEN COALESCE (Trucks.DocItemID, 0) = 0 THEN COALESCE (Trucks.Weigh, 0) ELSE 0 END) AS UnDocumentedTrucks, " + vbTab +
            "SUM(CASE WHEN COALESCE (Trucks.DocItemID, 0) = 0 THEN 0 ELSE COALESCE (Trucks.Weigh, 0) END) AS DocumentedTrucks, Factor.OrderDate, " + vbTab +
            "Factor.OrderTotalID, Factor.OrderControlID, Factor.OrderDetailID1, Factor.OrderDetailID2, Factor.BuyerTotalID, Factor.BuyerControlID, Factor.BuyerDetailID1, " + vbTab +
            "Factor.BuyerDetailID2, Factor.SellerTotalID, Factor.SellerControlID, Factor.SellerDetailID1, Factor.SellerDetailID2, Factor.Request, Factor.SendDate, Factor.ControlA, " + vbTab +
            "Factor.ControlB, Factor.ControlC, Factor.ControlD, Factor.SellType, Factor.SellTime, Factor.SellPrice, Factor.BuyType, Factor.BuyTime, Factor.BuyPrice" + vbTab +
            "FROM            dbo.AccSellFactor AS Factor WITH (NOLOCK) LEFT OUTER JOIN" + vbTab +
            "dbo.AccSellFactorTrucks AS Trucks WITH (NOLOCK) ON Factor.ID = Trucks.SellFactorID" + vbTab +
            "WHERE(COALESCE(Trucks.Status, 0) = 0 AND (Factor.SellerPaid is null or Factor.SellerPaid=1))" + vbTab +
            "GROUP BY Factor.ID, Factor.Number, Factor.OrderDate, Factor.OrderTotalID, Factor.OrderControlID, Factor.OrderDetailID1, Factor.OrderDetailID2, Factor.BuyerTotalID, " + vbTab +
            "Factor.BuyerControlID, Factor.BuyerDetailID1, Factor.BuyerDetailID2, Factor.SellerTotalID, Factor.SellerControlID, Factor.SellerDetailID1, Factor.SellerDetailID2, " + vbTab +
            "Factor.Request, Factor.SendDate, Factor.ControlA, Factor.ControlB, Factor.ControlC, Factor.ControlD, Factor.SellType, Factor.SellTime, Factor.SellPrice, " + vbTab +
            "Factor.BuyType, Factor.BuyTime, Factor.BuyPrice) as ViwSellFactorTruckWeight where(BuyType=3 AND ControlD = 0 And SellerTotalID <> 0 And BuyPrice > 0) group by BuyType, BuyTime, BuyPrice, OrderDate, ControlA, ControlB, ControlC, SellerTotalID, SellerControlID, SellerDetailID1, SellerDetailID2"
        da1.Fill(Me.dsoTemp.SellFactorBuyValues)

        ' Accounts of Type 2 or 3 are narrowed by each nonzero ID of the chosen person. TotalID 5
        ' and ControlID 12 give "(Type = 2 OR Type = 3) AND TotalID=5 AND ControlID=12". With no
        ' selection, every account of those types is listed.
        Dim Filter As String = "(Type = 2 OR Type = 3)"
        If Me.acPerson.SelectedRow IsNot Nothing Then
            If Me.acPerson.SelectedAcc.TotalID > 0 Then
                Filter &= " AND TotalID=" & Me.acPerson.SelectedAcc.TotalID
            End If
            If Me.acPerson.SelectedAcc.ControlID > 0 Then
                Filter &= " AND ControlID=" & Me.acPerson.SelectedAcc.ControlID
            End If
            If Me.acPerson.SelectedAcc.DetailID1 > 0 Then
                Filter &= " AND DetailID1=" & Me.acPerson.SelectedAcc.DetailID1
            End If
            If Me.acPerson.SelectedAcc.DetailID2 > 0 Then
                Filter &= " AND DetailID2=" & Me.acPerson.SelectedAcc.DetailID2
            End If
        End If

        WaitMessage.Hide()
        Dim w As New ProgressWaitMessage("در حال محاسبات...")
        w.Minimum = 1
        ' Maximum is the match count plus one. Starting at 1 and adding 1 per account therefore
        ' ends exactly on Maximum.
        w.Maximum = SharedData.dsoAccounts.AccList.Select(Filter).Length + 1
        w.Value = 1
        w.Show()
        w.Refresh()

        For Each TempAcc As dsAccounts.AccListRow In SharedData.dsoAccounts.AccList.Select(Filter)
            w.Value += 1
            ' DoEvents lets the progress window repaint during the long loop. Grid events that
            ' fire meanwhile are ignored because btnRefresh is disabled.
            Application.DoEvents()
            Dim acpersoninfo As dsAccounts.AccPersonInfoRow()
            ' Contact details are looked up by the deepest nonzero account ID, the same order used
            ' to pick the ledger type.
            If TempAcc.DetailID2 > 0 Then
                acpersoninfo = SharedData.dsoAccounts.AccPersonInfo.Select("AccID=" & TempAcc.DetailID2)
            ElseIf TempAcc.DetailID1 > 0 Then
                acpersoninfo = SharedData.dsoAccounts.AccPersonInfo.Select("AccID=" & TempAcc.DetailID1)
            ElseIf TempAcc.ControlID > 0 Then
                acpersoninfo = SharedData.dsoAccounts.AccPersonInfo.Select("AccID=" & TempAcc.ControlID)
            Else
                acpersoninfo = SharedData.dsoAccounts.AccPersonInfo.Select("AccID=" & TempAcc.TotalID)
            End If
            Dim newdr As dsTemp.DebitCreditPersonsRow = Me.dsoTemp.DebitCreditPersons.NewDebitCreditPersonsRow
            If acpersoninfo.Length > 0 Then
                newdr.Tel = ""
                ' Each non-empty number is added after a two-character line break, and
                ' Substring(2) then drops the first break. Tel1 "111" and Mobile "222" give
                ' CRLF111CRLF222, then 111CRLF222. The fax number gets its own label in front.
                If acpersoninfo(0).Tel1.Trim.Length > 0 Then newdr.Tel &= vbNewLine & acpersoninfo(0).Tel1.Trim
                If acpersoninfo(0).Tel2.Trim.Length > 0 Then newdr.Tel &= vbNewLine & acpersoninfo(0).Tel2.Trim
                If acpersoninfo(0).Fax.Trim.Length > 0 Then newdr.Tel &= Chr(13) + Chr(10) + "فكس:" & acpersoninfo(0).Fax.Trim
                If acpersoninfo(0).Mobile.Trim.Length > 0 Then newdr.Tel &= vbNewLine & acpersoninfo(0).Mobile.Trim
                If newdr.Tel.Trim.Length > 0 Then newdr.Tel = newdr.Tel.Substring(2)
            Else
                newdr.Tel = ""
            End If
            newdr.TotalID = TempAcc.TotalID
            newdr.ControlID = TempAcc.ControlID
            newdr.DetailID1 = TempAcc.DetailID1
            newdr.DetailID2 = TempAcc.DetailID2
            newdr.Flags = 0
            newdr.Code = TempAcc.Code
            newdr.Title = TempAcc.Title
            newdr.TitleNoSpace = TempAcc.TitleNoSpace
            ' Debit holds the net balance: positive for a debtor, negative for a creditor.
            newdr.Debit = TempAcc.Debit - TempAcc.Credit
            newdr.Selected = False
            Try
                'محاسبه مانده فعلی حسابداری

                Dim KeyFieldsFilter As String = "TotalID=" & newdr.TotalID
                ' The lower IDs are added only when nonzero. An account with TotalID=5 and no
                ' ControlID therefore matches every order row under total 5, whatever its lower
                ' IDs are.
                If newdr.ControlID <> 0 Then KeyFieldsFilter &= " AND ControlID=" & newdr.ControlID
                If newdr.DetailID1 <> 0 Then KeyFieldsFilter &= " AND DetailID1=" & newdr.DetailID1
                If newdr.DetailID2 <> 0 Then KeyFieldsFilter &= " AND DetailID2=" & newdr.DetailID2
                ' Every field that the DebitNow formula reads is zeroed first, because the fields
                ' are added to or read below.
                newdr.ChequeIn = 0
                newdr.ChequeOut = 0
                Dim SellFactorSellList As dsTemp.SellFactorSellValuesRow() = _
                            dsoTemp.SellFactorSellValues.Select(KeyFieldsFilter)
                Dim SellFactorBuyList As dsTemp.SellFactorBuyValuesRow() = _
                            dsoTemp.SellFactorBuyValues.Select(KeyFieldsFilter)
                With newdr
                    .DebitNow = 0
                    .OrderBuyHavaleh = 0
                    .OrderSellHavaleh = 0
                    .OrderBuyMah = 0
                    .OrderBuyNaghdi = 0
                    .OrderBuyNamoshakhas = 0
                    .OrderBuyRouz = 0
                    .OrderBuyVarizi = 0
                    .OrderBuyVaznPool = 0
                    .OrderSellHavaleh = 0
                    .OrderSellMah = 0
                    .OrderSellNaghdi = 0
                    .OrderSellNamoshakhas = 0
                    .OrderSellRouz = 0
                    .OrderSellVarizi = 0
                    .OrderSellVaznPool = 0

                    .FactorModdat = 0
                End With

                If SellFactorSellList.Length > 0 Then
                    For Each sf As dsTemp.SellFactorSellValuesRow In SellFactorSellList
                        ' Only orders dated on or before the report date count. With ControlA or
                        ' ControlB set, the value is price × (UnitMultiply × Request − documented
                        ' weight); otherwise it is price × undocumented weight. Price 1000,
                        ' UnitMultiply 1000, Request 20 and documented weight 15000 give 1000 ×
                        ' 5000 = 5,000,000.
                        If sf.SellType = 3 AndAlso sf.OrderDate <= CDate(Me.txtDateTo.DateValue.GeorgianString("/")) Then
                            If sf.ControlA OrElse sf.ControlB Then
                                newdr.OrderSellVarizi += CDbl(sf.SellPrice) * (SharedData.AppConfig.Company.SellFactor.UnitMultiply * sf.Request - sf.DocumentedTrucks)
                            Else
                                newdr.OrderSellVarizi += CDbl(sf.SellPrice) * (sf.UnDocumentedTrucks)
                            End If
                        End If
                    Next
                End If
                ' Same rule for the seller side, using BuyPrice, with the result added to
                ' OrderBuyVarizi.
                If SellFactorBuyList.Length > 0 Then
                    For Each sf As dsTemp.SellFactorBuyValuesRow In SellFactorBuyList
                        If sf.BuyType = 3 AndAlso sf.OrderDate <= CDate(Me.txtDateTo.DateValue.GeorgianString("/")) Then
                            If sf.ControlA OrElse sf.ControlB Then
                                newdr.OrderBuyVarizi += CDbl(sf.BuyPrice) * (SharedData.AppConfig.Company.SellFactor.UnitMultiply * sf.Request - sf.DocumentedTrucks)
                            Else
                                newdr.OrderBuyVarizi += CDbl(sf.BuyPrice) * (sf.UnDocumentedTrucks)
                            End If
                        End If
                    Next
                End If

                newdr.FactorModdat = 0
                With newdr
                    ' Sell-side order values raise the balance and buy-side values lower it. Here
                    ' only the Varizi terms can be nonzero, so Debit 2,000,000, OrderSellVarizi
                    ' 5,000,000 and OrderBuyVarizi 1,000,000 give DebitNow 6,000,000.
                    .DebitNow = .Debit + .ChequeIn - .ChequeOut + _
                .OrderSellHavaleh + .OrderSellMah + .OrderSellNaghdi + .OrderSellNamoshakhas + .OrderSellRouz + .OrderSellVarizi + .OrderSellVaznPool _
                - .OrderBuyHavaleh - .OrderBuyMah - .OrderBuyNaghdi - .OrderBuyNamoshakhas - .OrderBuyRouz - .OrderBuyVarizi - .OrderBuyVaznPool _
                - .FactorModdat
                End With
                ' SumFactor is the matured balance from ComputeRem, which queries the database
                ' once for each account in the loop.
                newdr.SumFactor = ComputeRem(TempAcc)
                newdr.SumPishPardakhtDebit = newdr.OrderSellVarizi
                newdr.SumPishPardakhtCredit = newdr.OrderBuyVarizi
            Catch ex As Exception
                ' A failure for one account is shown to the user, and the loop goes on with that
                ' row as far as it was filled.
                azExceptionShow.Show(ex, "", "")
            End Try

            ' Rows whose book balance and current balance are both zero are dropped instead of
            ' added to the table.
            If newdr.Debit = 0 AndAlso newdr.DebitNow = 0 Then
                newdr.Delete()
            Else
                Me.dsoTemp.DebitCreditPersons.AddDebitCreditPersonsRow(newdr)
            End If
        Next
        w.Dispose()
        WaitMessage.Show("در حال نمایش اطلاعات", "")
        w.Value = w.Maximum - 1

        ' The binding is rebuilt only after the table is complete. The DebitNow DESC sort puts the
        ' largest debtors first and creditors last. The filter hides rows whose SumFactor and both
        ' order sums are all zero, even when their Debit is nonzero.
        Me.DebitCreditPersonsBindingSource.DataSource = dsoTemp
        Me.DebitCreditPersonsBindingSource.DataMember = "DebitCreditPersons"
        Me.DebitCreditPersonsBindingSource.Sort = "DebitNow DESC"
        Me.DebitCreditPersonsBindingSource.Filter = "SumFactor<>0 or SumPishPardakhtDebit<>0 or SumPishPardakhtCredit<>0"
        Me.grdMain.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCellsExceptHeader)
        ' A full pass with Nothing also stores the debtor and creditor counts, which later serve
        ' as the "of N" totals.
        SumUpTo(Nothing)
        Finally
        WaitMessage.Hide()

        Me.btnRefresh.Enabled = True
        End Try
        Me.NotifyIcon1.Visible = False
    End Sub

    ''' <summary>
    ''' Does nothing while btnRefresh is disabled, which means a refresh or a search is changing the
    ''' binding. Otherwise it shows the current position against the row count and totals the rows
    ''' up to the current one.
    ''' </summary>
    Private Sub grdMain_CurrentCellChanged(ByVal sender As Object, _
                                                              ByVal e As System.EventArgs) Handles grdMain.CurrentCellChanged
        If Me.btnRefresh.Enabled = False Then Exit Sub
        If Me.grdMain.CurrentRow IsNot Nothing Then
            lblTotalItem.Text = Me.grdMain.CurrentRowIndex + 1 & " از " & Me.grdMain.Rows.Count
            Me.SumUpTo(Me.grdMain.CurrentRow)
        Else
            lblTotalItem.Text = Me.grdMain.Rows.Count.ToString
            Me.SumUpTo(Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Debtor and creditor counts from the last full SumUpTo pass, shown as the totals next to the
    ''' partial counts.
    ''' </summary>
    Private TotalCreditItem As Integer = 0
    Private TotalDebitItem As Integer = 0

    ''' <summary>
    ''' Walks the grid rows in display order and stops after EndRow, including it. A positive
    ''' DebitNow counts as a debtor and a negative one as a creditor; zero counts as neither. A
    ''' Debit of zero falls into the credit branch and adds nothing.
    ''' </summary>
    Private Sub SumUpTo(ByVal EndRow As DataGridViewRow)
        'جمع کل بدهکار و بستانکار تا سطر داده شده
        'اگر سطر داده شده برابر با هیچ کدام از سطرهای جدول نباشد
        'جمع کل تمام سطرها محاسبه می شود.

        Dim iCreditItem As Integer = 0
        Dim iDebitItem As Integer = 0
        Dim TotalCredit As Long = 0
        Dim TotalDebit As Long = 0
        Dim TotalDebitNow As Long = 0
        Dim TotalCreditNow As Long = 0

        For Each tmpRow As DataGridViewRow In Me.grdMain.Rows
            Dim drv As DataRowView
            Dim dr As dsTemp.DebitCreditPersonsRow
            Try
                drv = tmpRow.DataBoundItem
                ' A row whose bound item cannot be read as a DebitCreditPersons row is skipped by
                ' the Catch and adds nothing to the totals.
                dr = drv.Row
            Catch ex As Exception
                Continue For
            End Try
            If dr.DebitNow > 0 Then
                iDebitItem += 1
                TotalDebitNow += dr.DebitNow
            ElseIf dr.DebitNow < 0 Then
                iCreditItem += 1
                TotalCreditNow -= dr.DebitNow
            End If

            If dr.Debit > 0 Then
                TotalDebit += dr.Debit
            Else
                TotalCredit += -dr.Debit
            End If
            If tmpRow Is EndRow Then
                Exit For
            End If
        Next
        If EndRow Is Nothing Then
            lblCreditItem.Text = iCreditItem
            lblDebitItem.Text = iDebitItem
            TotalCreditItem = iCreditItem
            TotalDebitItem = iDebitItem
        Else
            lblCreditItem.Text = iCreditItem & " از " & TotalCreditItem
            lblDebitItem.Text = iDebitItem & " از " & TotalDebitItem
        End If

        lblCreditNowSum.Value = TotalCreditNow
        lblDebitNowSum.Value = TotalDebitNow
        ' The net remainder goes on the larger side only. Credit 300 and debit 500 give
        ' DebitNowRem 200 and CreditNowRem 0; equal totals give 0 on both sides.
        If TotalCreditNow > TotalDebitNow Then
            lblCreditNowRem.Value = TotalCreditNow - TotalDebitNow
            lblDebitNowRem.Value = 0
        Else
            lblCreditNowRem.Value = 0
            lblDebitNowRem.Value = TotalDebitNow - TotalCreditNow
        End If

        lblCreditSum.Value = TotalCredit
        lblDebitSum.Value = TotalDebit
        If TotalCredit > TotalDebit Then
            lblCreditRem.Value = TotalCredit - TotalDebit
            lblDebitRem.Value = 0
        Else
            lblCreditRem.Value = 0
            lblDebitRem.Value = TotalDebit - TotalCredit
        End If
    End Sub

    ''' <summary>
    ''' Replaces the binding filter with a text search over non-zero rows. Title is matched with two
    ''' forms of the text made by Language.StandardText, which differ in their last flag. Debit and
    ''' DebitNow are matched by prefix on their string form, and Code matches anywhere. Every piece
    ''' is passed through EscapeLike before it goes into the filter.
    ''' </summary>
    Private Sub txtSearch_TextChanged(ByVal sender As Object, _
                                                        ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        ' Clearing the busy flag keeps grdMain_CurrentCellChanged from recounting totals while the
        ' filter changes the rows.
        Me.btnRefresh.Enabled = False
        Dim Filter As String = "(DebitNow<>0 OR Debit<>0)"
        Dim SearchText As String = EscapeLike(Language.StandardText(Me.txtSearch.Text.Trim(), True, False))
        Dim SearchText2 As String = EscapeLike(Language.StandardText(Me.txtSearch.Text.Trim(), True, True))
        Dim RawText As String = EscapeLike(Me.txtSearch.Text.Trim())
        Filter &= " AND (Title like '%" & SearchText & "%'" & _
        " OR Title like '%" & SearchText2 & "%'" & _
        " OR Convert(Debit, 'System.String') like '" & RawText & "%' " & _
        " OR Convert(DebitNow, 'System.String') like '" & RawText & "%' " & _
            " OR Code like '%" & RawText & "%') "

        Me.DebitCreditPersonsBindingSource.Filter = Filter
        Me.btnRefresh.Enabled = True
    End Sub

    Private Sub DebitCreditPersons2_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub NotifyIcon1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseMove
        ' The balloon tip is shown with a 5000 ms timeout on both mouse move and click.
        Me.NotifyIcon1.ShowBalloonTip(5000)
    End Sub

    Private Sub NotifyIcon1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon1.Click
        Me.NotifyIcon1.ShowBalloonTip(5000)
    End Sub

    ''' <summary>
    ''' Adds debit minus credit over the account's document items whose due date is on or before the
    ''' report date. The due date starts at the document date. A cheque item takes the clearing date
    ''' read from its description, a sell-factor item is moved by the factor's terms, and any
    ''' matching AccSelAndBuyForm1 row adds its own time on top. With no items the result is 0.
    ''' </summary>
    Private Function ComputeRem(ByVal Acc As dsAccounts.AccListRow) As Decimal
        'مانده سررسید شده در تاریخ مورد استعلام

        Dim KeyFieldsFilter As String = " not TotalID is null "
        ' The filter starts with "not TotalID is null", so every clause added after it has an
        ' expression before its AND.
        If Acc.TotalID <> 0 Then KeyFieldsFilter &= " AND TotalID=" & Acc.TotalID
        If Acc.ControlID <> 0 Then KeyFieldsFilter &= " AND ControlID=" & Acc.ControlID
        If Acc.DetailID1 <> 0 Then KeyFieldsFilter &= " AND DetailID1=" & Acc.DetailID1
        If Acc.DetailID2 <> 0 Then KeyFieldsFilter &= " AND DetailID2=" & Acc.DetailID2

        Dim da As New SqlClient.SqlDataAdapter
        Dim DS As New AccWinData.dsReports

        Dim cmd As New SqlClient.SqlCommand
        cmd.CommandText = "SELECT * FROM AccDocumentGoodsPhase2 WITH(NOLOCK) "
        cmd.Connection = SharedData.MainConnection
        da.SelectCommand = cmd

        ' Maps the adapter's default "Table" result to AccDocumentGoods, so Fill loads the typed
        ' table column by column.
        da.TableMappings.AddRange(New System.Data.Common.DataTableMapping() _
                                  {New System.Data.Common.DataTableMapping("Table", "AccDocumentGoods", New System.Data.Common.DataColumnMapping() _
        {New System.Data.Common.DataColumnMapping("ID", "ID"),
        New System.Data.Common.DataColumnMapping("Number", "Number"),
         New System.Data.Common.DataColumnMapping("UserNumber", "UserNumber"),
         New System.Data.Common.DataColumnMapping("DocDate", "DocDate"),
          New System.Data.Common.DataColumnMapping("Flags", "Flags"),
           New System.Data.Common.DataColumnMapping("IsPermanent", "IsPermanent"),
            New System.Data.Common.DataColumnMapping("ItemID", "ItemID"),
        New System.Data.Common.DataColumnMapping("TotalID", "TotalID"),
        New System.Data.Common.DataColumnMapping("ControlID", "ControlID"),
        New System.Data.Common.DataColumnMapping("DetailID1", "DetailID1"),
        New System.Data.Common.DataColumnMapping("DetailID2", "DetailID2"),
        New System.Data.Common.DataColumnMapping("Credit", "Credit"),
        New System.Data.Common.DataColumnMapping("Debit", "Debit"),
         New System.Data.Common.DataColumnMapping("Description", "Description"),
        New System.Data.Common.DataColumnMapping("Selected", "Selected"),
        New System.Data.Common.DataColumnMapping("DocDatePer", "DocDatePer"),
        New System.Data.Common.DataColumnMapping("RelationID", "RelationID"),
        New System.Data.Common.DataColumnMapping("ShowOrder", "ShowOrder")})})

        da.SelectCommand.Connection = SharedData.MainConnection
        ' The filter is appended only for this Fill, and the base command text is put back in
        ' Finally even if Fill throws.
        Dim OldAdapterCommand As String = da.SelectCommand.CommandText
        Try
            da.SelectCommand.CommandText &= " Where " & KeyFieldsFilter
            da.Fill(DS.AccDocumentGoods)
        Finally
            da.SelectCommand.CommandText = OldAdapterCommand
        End Try

        Dim Doc As New Document()
        Dim [Rem] As Decimal
        Dim VariziDoc As New AccWinData.dsReports2()
        VariziDoc.ViwSellFactorDetail.Clear()
        ' Loads every factor detail row with SellType or BuyType 1 or 2, and every form row with
        ' TimeType >= 0. Both loads run again for each account that RefreshList processes.
        Doc.FillTableByFilter(VariziDoc, "ViwSellFactorDetail", "SellType in (1,2) OR BuyType in (1,2)")

        ' Constraints on the shared dsoDoc are turned off before the filtered load and are not
        ' turned back on here.
        SharedData.dsoDoc.EnforceConstraints = False
        SharedData.dsoDoc.AccSelAndBuyForm1.Clear()
        Doc.FillTableByFilter(SharedData.dsoDoc, "AccSelAndBuyForm1", "TimeType>=0")
        Dim ChequeClearDate As New PersianDate

        Using sf As New SellFactor
            For Each dr As AccWinData.dsReports.AccDocumentGoodsRow In DS.AccDocumentGoods

                Dim DueDate As Date = dr.DocDate
                If dr.RowState <> DataRowState.Deleted Then
                    ' Only items with a positive RelationID have their due date moved by a related
                    ' object. Warehouse items keep the document date.
                    If Not dr.IsRelationIDNull AndAlso dr.RelationID > 0 Then
                        Dim RelatedObjectID As Long
                        Dim dtType As Document.RelatedObjectType = Doc.FindRelatedObject(dr.ItemID, RelatedObjectID)
                        Dim ChequeNumber As Long
                        Select Case dtType
                            Case Document.RelatedObjectType.Warehouse
                            Case Document.RelatedObjectType.ChequeIn, _
                                    Document.RelatedObjectType.ChequeInCash, _
                                    Document.RelatedObjectType.ChequeInReturn
                                ' When the cheque number and date cannot be read from the
                                ' description, the due date stays at the document date.
                                If AccTools.Common.FindChequeInfoFromItemDescription(dr.Description, ChequeNumber, ChequeClearDate) Then
                                    DueDate = ChequeClearDate.GeorgianValue
                                End If

                            Case Document.RelatedObjectType.ChequeOut, _
                                    Document.RelatedObjectType.ChequeOutCash, _
                                    Document.RelatedObjectType.ChequeOutReturn
                                If AccTools.Common.FindChequeInfoFromItemDescription(dr.Description, ChequeNumber, ChequeClearDate) Then
                                    DueDate = ChequeClearDate.GeorgianValue
                                End If

                            Case Document.RelatedObjectType.SellFactor, Document.RelatedObjectType.SellFactorTrucks
                                ' Factor rows are matched to this item by header ID and relation
                                ' ID.
                                Dim VariziRows() As AccWinData.dsReports2.ViwSellFactorDetailRow = _
                                    VariziDoc.ViwSellFactorDetail.Select("TrucksDocHeaderID=" & dr.ID & _
                                                                         " AND TrucksDocItemRelationID=" & dr.RelationID)
                                For Each sfdr As AccWinData.dsReports2.ViwSellFactorDetailRow In VariziRows
                                    With dr
                                        ' When the item's account is the seller, the BuyType terms
                                        ' apply: types 2, 4, 6, 7 and 11 add BuyTime in days, and
                                        ' types 1 and 10 add it in months. DocDate 1 March with
                                        ' BuyType 1 and BuyTime 2 gives 1 May.
                                        If .TotalID = sfdr.SellerTotalID AndAlso .ControlID = sfdr.SellerControlID _
                                        AndAlso .DetailID1 = sfdr.SellerDetailID1 AndAlso .DetailID2 = sfdr.SellerDetailID2 Then
                                            If sfdr.BuyType = 2 OrElse sfdr.BuyType = 6 OrElse sfdr.BuyType = 7 OrElse sfdr.BuyType = 4 OrElse sfdr.BuyType = 11 Then
                                                DueDate = DueDate.AddDays(sfdr.BuyTime)
                                            ElseIf sfdr.BuyType = 1 OrElse sfdr.BuyType = 10 Then
                                                DueDate = DueDate.AddMonths(sfdr.BuyTime)
                                            End If
                                        End If
                                        ' When the item's account is the buyer, SellType and
                                        ' SellTime apply the same way. An account that is both
                                        ' seller and buyer gets both shifts added.
                                        If .TotalID = sfdr.BuyerTotalID AndAlso .ControlID = sfdr.BuyerControlID _
                                        AndAlso .DetailID1 = sfdr.BuyerDetailID1 AndAlso .DetailID2 = sfdr.BuyerDetailID2 Then
                                            If sfdr.SellType = 2 OrElse sfdr.SellType = 6 OrElse sfdr.SellType = 7 OrElse sfdr.SellType = 4 OrElse sfdr.SellType = 11 Then
                                                DueDate = DueDate.AddDays(sfdr.SellTime)
                                            ElseIf sfdr.SellType = 1 OrElse sfdr.SellType = 10 Then
                                                DueDate = DueDate.AddMonths(sfdr.SellTime)
                                            End If
                                        End If
                                    End With
                                Next
                        End Select
                    End If
                    ' Only the first form row for the item is used. A monthly TimeType adds Time
                    ' in months and a daily one adds it in days, on top of any shift made above.
                    Dim TimeRows() As dsDoc.AccSelAndBuyForm1Row = _
                        SharedData.dsoDoc.AccSelAndBuyForm1.Select("DocItemID=" & dr.ItemID)
                    If TimeRows.Length > 0 Then
                        With TimeRows(0)
                            If .TimeType = AccTools.Common.AccSelAndBuyFormTimeTypeEnum.ماهیانه Then
                                DueDate = DueDate.AddMonths(.Time)
                            ElseIf .TimeType = AccTools.Common.AccSelAndBuyFormTimeTypeEnum.روزانه Then
                                DueDate = DueDate.AddDays(.Time)
                            End If
                        End With
                    End If
                End If

                ' The report date is inclusive, so an item due exactly on that date is counted.
                If DueDate <= Me.txtDateTo.DateValue.GeorgianValue Then
                    [Rem] += dr.Debit
                    [Rem] -= dr.Credit
                End If
            Next
        End Using
        Return [Rem]
    End Function


    Private Sub acPerson_AccSelected(sender As Object, e As AccTools.AccAccountFull.AccSelectedEventClass) _
        Handles acPerson.AccSelected

    End Sub
End Class
