' Builds a per-account profit report for goods: for each account-list row of type 4 at the chosen
' levels, it totals the quantity and amount sold, prices that same quantity against purchase rows,
' and lists rows that have both a buy and a sell amount. Load sets the date range and calls
' RefreshList, which fills two temporary value tables by SQL (which queries run depends on the
' ticked radio button) and then builds one result row per account from them. SumUpTo totals the
' grid rows up to the current row, and CurrentCellChanged calls it only while the refresh button
' is enabled, so RefreshList and the search filter disable that button while they work. The
' buttons and the Enter key open a ledger, a warehouse book or an invoice report for the selected
' row, reusing panel forms kept in fields.
Imports System.Data.SqlClient
Imports FenletorLib
Imports FenletorLib.AzMsgBox
Imports AccWin.AccTools
Imports AccWin.AccTools.SharedData
Imports AccWin.AccTools.PublicValues
Imports AccWin.AccTools.Common
Imports AccWin.AccTools.AccTypes
Imports AccWinData

Public Class WareTotalBenefit
    ''' <summary>
    ''' Chooses which radio button Show ticks. In RefreshList only the WareOut and Factor choices
    ''' lead to queries; Order shows the under-construction message.
    ''' </summary>
    Public Enum SellPriceType
        WareOut
        Factor
        Order
    End Enum

    ''' <summary>
    ''' The panel forms are created with this form and the report forms on first use; each button
    ''' re-creates either kind if it has been disposed.
    ''' </summary>
    Private WithEvents frmLedgerShow As LedgerShow
    Private WithEvents frmLedgerPanel As New LedgerPanel
    Private WithEvents frmWareBookShow As WarehouseShow
    Private WithEvents frmWareBookPanel As New WarehousePanel
    Private WithEvents frmFactorShow As FactorReport
    Private WithEvents frmFactorPanel As New FactorPanel

    ''' <summary>
    ''' Records the mode and ticks the matching radio button before showing the form. Only the
    ''' Factor case touches btnPrint, so in the other modes it keeps whatever state it already had.
    ''' </summary>
    Public Overloads Sub Show(SellPrice As SellPriceType)
        _SellPrice = SellPrice
        Select Case _SellPrice
            Case SellPriceType.WareOut
                rbRialByWareInOut.Checked = True
            Case SellPriceType.Order
                rbRialByOrders.Checked = True
            Case SellPriceType.Factor
                rbRialByWareInFactor.Checked = True
                ' Printing is allowed only when the 524288 bit of the user's invoice access flags
                ' is set.
                btnPrint.Enabled = (CurUser.Access.Factor And 524288L) > 0L
        End Select
        MyBase.Show()
    End Sub

    ''' <summary>
    ''' Only Show writes this field. RefreshList reads the radio buttons themselves, so a mode the
    ''' user picks later takes effect at the next refresh.
    ''' </summary>
    Private _SellPrice As SellPriceType

    ''' <summary>
    ''' Count of rows with a negative TotalBenefit from the last whole-grid sum (SumUpTo with
    ''' Nothing). It is the "of" total shown while summing up to the current row. SumUpTo declares a
    ''' local with the same name, so it reaches this field through Me.
    ''' </summary>
    Private TotalDebitItem As Integer = 0

    Public Sub New()
        InitializeComponent()
        ' Both date boxes are reset together whenever the To box's mask differs from the company
        ' mask, on the assumption that the From box has the same mask.
        If txtDateTo.Mask <> AppConfig.Company.TarikhMask Then
            txtDateTo.IsShamsi = AppConfig.Company.TarikhShamsi
            txtDateTo.Mask = AppConfig.Company.TarikhMask
            txtDateFrom.IsShamsi = AppConfig.Company.TarikhShamsi
            txtDateFrom.Mask = AppConfig.Company.TarikhMask
        End If

    End Sub

    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click
        grdMain.SelectRow()
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        ShowUnderConstruction()
    End Sub

    Private Sub btnEnd_Click(sender As Object, e As EventArgs) Handles btnEnd.Click
        Close()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        RefreshList()
    End Sub

    Private Sub WareTotalBenefit_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' One number format, built from the warehouse decimal setting, is used for every quantity
        ' and money column so that they all round alike.
        Dim NumFormat As String = NumberFormat(AppConfig.Warehouse.Decimals)

        dgcAccRem.DefaultCellStyle.Format = NumFormat
        dgcNetPrice.DefaultCellStyle.Format = NumFormat
        dgcSellNetPrice.DefaultCellStyle.Format = NumFormat
        dgcSellTotalPrice.DefaultCellStyle.Format = NumFormat
        dgcTotalBenefit.DefaultCellStyle.Format = NumFormat
        dgcTotalPrice.DefaultCellStyle.Format = NumFormat
        dgcUnitBenefit.DefaultCellStyle.Format = NumFormat

        ' The report opens on the span from the first to the last invoice date. A Year of 0 means
        ' no date came back, and that box then gets a new default PersianDate.
        Using Factor As New Factor
            txtDateFrom.DateValue = New PersianDate(Factor.GetFirstDate(""))
            txtDateTo.DateValue = New PersianDate(Factor.GetLastDate())
            If txtDateFrom.DateValue.Year = 0 Then txtDateFrom.DateValue = New PersianDate
            If txtDateTo.DateValue.Year = 0 Then txtDateTo.DateValue = New PersianDate
        End Using
        btnShowLedger.Text = "Enter: دفتر " & AppConfig.Company.PriceUnit & "ی"

        ' Running RefreshList here fills the grid as soon as the form opens, using the dates set
        ' just above.
        RefreshList()
    End Sub

    ''' <summary>
    ''' Rebuilds every report row from the database. btnRefresh is disabled for the whole run, which
    ''' also keeps CurrentCellChanged from re-summing while the grid is refilled.
    ''' </summary>
    Private Sub RefreshList()
        btnRefresh.Enabled = False
        Dim frmWait As New ProgressWaitMessage("در حال محاسبات...")
        Try
            frmWait.Minimum = 1
            frmWait.Maximum = 100
            frmWait.Value = 1
            frmWait.Refresh()

            ' Clearing the whole dataset empties the two value tables and the result table, so
            ' repeated refreshes do not pile up rows.
            dsoTemp.Clear()
            frmWait.Value = 1

            'حواله/رسیدها
            Dim comWare As New SqlCommand("", MainConnection)
            ' The command gets the same timeout as the connection, because these grouped queries
            ' over large views can run long.
            comWare.CommandTimeout = comWare.Connection.ConnectionTimeout
            Dim adpWare As New SqlDataAdapter(comWare)
            If rbRialByWareInFactor.Checked Then
                ' Purchase side in Factor mode: warehouse rows of FormType 0 or 2, grouped by unit
                ' and four-level account. NetPrice is a quantity-weighted average, for example 10
                ' at 5 and 30 at 7 give (50+210)/40 = 6.5, and it is 0 when the summed Request is
                ' 0. The range is Date >= the From day and < the day after To, so the whole To day
                ' is included. Dates are written as yyyy/MM/dd with the invariant culture to match
                ' SQL style 111.
                comWare.CommandText = "select RequestUnit,  UnitName, OrderTotalID as TotalID, OrderControlID as ControlID, OrderDetailID1 as DetailID1, OrderDetailID2 as DetailID2, " & _
                         " Sum(Request) as Request, CASE WHEN Sum(Request)<>0 THEN Sum(NetPrice*Request)/Sum(Request) ELSE 0 END NetPrice," & _
                         " Sum(TotalPrice) as TotalPrice, Sum(NetPrice*Request) as ComputedTotalPrice " & _
                         " from dbo.ViwAccWareHouse with(nolock) " & _
                         " where FormType in (0,2) and Date >= Convert(datetime,'" & txtDateFrom.DateValue.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111) AND Date < Convert(datetime,'" & txtDateTo.DateValue.GeorgianValue.AddDays(1).ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111)" & _
                         " group by RequestUnit, UnitName, OrderTotalID, OrderControlID, OrderDetailID1, OrderDetailID2 "
                adpWare.Fill(dsoTemp.WareInValues)

                ' Sell side in Factor mode comes from the invoice view. Each amount is TotalPrice
                ' plus Avarez minus Discont plus Maliat. The WHERE keeps only Type 1 and 4, so
                ' every row takes the positive branch of the CASE.
                comWare.CommandText = "select RequestUnit,  UnitName, OrderTotalID as TotalID, OrderControlID as ControlID, OrderDetailID1 as DetailID1, OrderDetailID2 as DetailID2, " & _
                        " Sum(Request) as Request, CASE WHEN Sum(Request)<>0 THEN Sum(NetPrice*Request)/Sum(Request) ELSE 0 END as NetPrice," &
                        " Sum(CASE WHEN Type in (1,4) THEN TotalPrice+Avarez-Discont+Maliat ELSE -(TotalPrice+Avarez-Discont+Maliat) END) as TotalPrice," &
                        " Sum(CASE WHEN Type in (1,4) THEN (NetPrice*Request+Avarez-Discont+Maliat) ELSE -(NetPrice*Request+Avarez-Discont+Maliat) END) as ComputedTotalPrice " &
                        " from dbo.ViwAccFactor with(nolock) " & _
                        " where Type in (1,4) AND Date >= Convert(datetime,'" & txtDateFrom.DateValue.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111) AND Date < Convert(datetime,'" & txtDateTo.DateValue.GeorgianValue.AddDays(1).ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111)"
                ' When not ticked, only invoices whose WareOutID matches an existing AccWarehouse row
                ' are counted.
                If Not cbIncludeNonOutput.Checked Then comWare.CommandText &= " AND FactorID in (select id from AccFactor with(nolock) where WareOutID in (Select ID from AccWarehouse with(nolock)))"
                ' Keeps only rows with a nonzero DocItemID that exists in AccDocItem.
                If cbIncludeDocumented.Checked Then comWare.CommandText &= " AND DocItemID<>0 and DocItemID in (Select Id from AccDocItem)"
                ' The GROUP BY must be appended last, after all optional filters, or the SQL would
                ' be invalid.
                comWare.CommandText &= " group by RequestUnit, UnitName, OrderTotalID, OrderControlID, OrderDetailID1, OrderDetailID2 "
                adpWare.Fill(dsoTemp.WareOutValues)
            ElseIf rbRialByOrders.Checked Then
                frmWait.Hide()
                ShowUnderConstruction()
                btnRefresh.Enabled = True
                Exit Sub
            ElseIf rbRialByWareInOut.Checked Then
                ' WareInOut mode: rows whose FormType is in this list count as purchases. The
                ' query at 144 uses NOT IN with the same list, so the two queries split warehouse
                ' rows between the in and out tables. Any change to the list must be made in both
                ' places.
                comWare.CommandText = "select RequestUnit,  UnitName, OrderTotalID as TotalID, OrderControlID as ControlID, OrderDetailID1 as DetailID1, OrderDetailID2 as DetailID2, " &
                      " Sum(Request) as Request, CASE WHEN Sum(Request)<>0 THEN Sum(NetPrice*Request)/Sum(Request) ELSE 0 END as NetPrice," & _
                      " Sum(TotalPrice) as TotalPrice, Sum(NetPrice*Request) as ComputedTotalPrice " & _
                      " from dbo.ViwAccWareHouse with(nolock) " & _
                      " where FormType in (0,2,13,120,4,6,7,9) and Date >= Convert(datetime,'" & txtDateFrom.DateValue.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111) AND Date < Convert(datetime,'" & txtDateTo.DateValue.GeorgianValue.AddDays(1).ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111)" &
                      " group by RequestUnit, UnitName, OrderTotalID, OrderControlID, OrderDetailID1, OrderDetailID2 "
                adpWare.Fill(dsoTemp.WareInValues)

                comWare.CommandText = "select RequestUnit,  UnitName, OrderTotalID as TotalID, OrderControlID as ControlID, OrderDetailID1 as DetailID1, OrderDetailID2 as DetailID2, " &
                      " Sum(Request) as Request, CASE WHEN Sum(Request)<>0 THEN Sum(NetPrice*Request)/Sum(Request) ELSE 0 END as NetPrice," &
                      " Sum(TotalPrice) as TotalPrice, Sum(NetPrice*Request) as ComputedTotalPrice " & _
                      " from dbo.ViwAccWareHouse with(nolock) " & _
                      " where not FormType in (0,2,13,120,4,6,7,9) and Date >= Convert(datetime,'" & txtDateFrom.DateValue.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111) AND Date < Convert(datetime,'" & txtDateTo.DateValue.GeorgianValue.AddDays(1).ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "',111) "
                ' Here the documented-only filter narrows only the sell side. The purchase query
                ' is left unfiltered, and cbIncludeNonOutput is not used in this mode.
                If cbIncludeDocumented.Checked Then comWare.CommandText &= " AND DocItemID<>0 and DocItemID in (Select Id from AccDocItem)"
                comWare.CommandText &= " group by RequestUnit, UnitName, OrderTotalID, OrderControlID, OrderDetailID1, OrderDetailID2 "
                adpWare.Fill(dsoTemp.WareOutValues)

            End If

            frmWait.Value = 30

            ' Each checkbox hides one account level. Rows with ControlID 0 need cbShowTotals. Rows
            ' with a control but no DetailID1 need cbShowControls. Rows with DetailID1 but no
            ' DetailID2 need cbShowDetails1. Rows with DetailID2 need cbShowDetails2.
            For Each ListAcc As dsAccounts.AccListRow In dsoAccounts.AccList
                If ListAcc.Type = 4 Then
                    If cbShowTotals.Checked OrElse ListAcc.ControlID <> 0 Then
                        If cbShowControls.Checked OrElse ListAcc.ControlID = 0 OrElse ListAcc.DetailID1 <> 0 Then
                            If cbShowDetails1.Checked OrElse ListAcc.DetailID1 = 0 OrElse ListAcc.DetailID2 <> 0 Then
                                If cbShowDetails2.Checked OrElse ListAcc.DetailID2 = 0 Then
                                    Dim TotalBenefitRow As dsTemp.WareTotalBenefitRow = dsoTemp.WareTotalBenefit.NewWareTotalBenefitRow()

                                    TotalBenefitRow.TotalID = ListAcc.TotalID
                                    TotalBenefitRow.ControlID = ListAcc.ControlID
                                    TotalBenefitRow.DetailID1 = ListAcc.DetailID1
                                    TotalBenefitRow.DetailID2 = ListAcc.DetailID2
                                    TotalBenefitRow.Flags = 0
                                    TotalBenefitRow.Code = ListAcc.Code
                                    TotalBenefitRow.Title = ListAcc.Title
                                    TotalBenefitRow.TitleNoSpace = ListAcc.TitleNoSpace
                                    TotalBenefitRow.Selected = False

                                    Try
                                        ' Zero IDs are left out of the filter, so a higher-level
                                        ' row gathers every value row beneath it. For example,
                                        ' TotalID 3 and ControlID 5 give "TotalID=3 AND
                                        ' ControlID=5", which matches every DetailID1/DetailID2
                                        ' under them. RequestUnit is not in the filter, so rows
                                        ' for different units of one account are added together.
                                        Dim Filter As String = "TotalID=" & TotalBenefitRow.TotalID
                                        If TotalBenefitRow.ControlID <> 0 Then
                                            Filter &= " AND ControlID=" & TotalBenefitRow.ControlID
                                        End If
                                        If TotalBenefitRow.DetailID1 <> 0 Then
                                            Filter &= " AND DetailID1=" & TotalBenefitRow.DetailID1
                                        End If
                                        If TotalBenefitRow.DetailID2 <> 0 Then
                                            Filter &= " AND DetailID2=" & TotalBenefitRow.DetailID2
                                        End If
                                        Dim OutRows As dsTemp.WareOutValuesRow() = DirectCast(dsoTemp.WareOutValues.Select(Filter), dsTemp.WareOutValuesRow())
                                        ' Sell totals: OutCount sums Request and SellTotalPrice
                                        ' sums TotalPrice; SellNetPrice is their ratio and stays 0
                                        ' when nothing was sold. For example, 4 for 400 plus 6 for
                                        ' 660 give OutCount 10, SellTotalPrice 1060 and
                                        ' SellNetPrice 106.
                                        TotalBenefitRow.OutCount = 0
                                        TotalBenefitRow.SellNetPrice = 0
                                        TotalBenefitRow.SellTotalPrice = 0
                                        If OutRows.Length > 0 Then
                                            For Each OutRow As dsTemp.WareOutValuesRow In OutRows
                                                TotalBenefitRow.OutCount += OutRow.Request
                                                TotalBenefitRow.SellTotalPrice += OutRow.TotalPrice
                                            Next
                                        End If
                                        If TotalBenefitRow.OutCount <> 0 Then
                                            TotalBenefitRow.SellNetPrice = TotalBenefitRow.SellTotalPrice / TotalBenefitRow.OutCount
                                        End If

                                        ' Buy cost covers only the sold quantity. Purchase rows
                                        ' are taken whole, in the order Select returns them, until
                                        ' the next row would pass OutCount. That row then
                                        ' contributes a proportional share and the loop stops. For
                                        ' example, with OutCount 10 and rows (6, 600) and (8,
                                        ' 960): the first row gives InCount 6 and TotalPrice 600,
                                        ' and the second adds 960/8*4 = 480, for a TotalPrice of
                                        ' 1080 and an InCount of 10.
                                        Dim ListRows As dsTemp.WareInValuesRow() = DirectCast(dsoTemp.WareInValues.Select(Filter), dsTemp.WareInValuesRow())
                                        TotalBenefitRow.InCount = 0
                                        TotalBenefitRow.NetPrice = 0
                                        TotalBenefitRow.TotalPrice = 0
                                        If ListRows.Length > 0 Then
                                            For Each ListRow As dsTemp.WareInValuesRow In ListRows
                                                ' With OutCount 0, the first row with a positive
                                                ' Request adds 0 and stops, so an account with
                                                ' nothing sold gets a TotalPrice of 0.
                                                If TotalBenefitRow.InCount + ListRow.Request > TotalBenefitRow.OutCount Then
                                                    TotalBenefitRow.TotalPrice += ListRow.TotalPrice / ListRow.Request * (TotalBenefitRow.OutCount - TotalBenefitRow.InCount)
                                                    TotalBenefitRow.InCount = TotalBenefitRow.OutCount
                                                    Exit For
                                                Else
                                                    TotalBenefitRow.InCount += ListRow.Request
                                                    TotalBenefitRow.TotalPrice += ListRow.TotalPrice
                                                End If
                                            Next
                                        End If
                                        If TotalBenefitRow.InCount <> 0 Then
                                            TotalBenefitRow.NetPrice = TotalBenefitRow.TotalPrice / TotalBenefitRow.InCount
                                        End If
                                        ' When the purchase rows run out before reaching the sold
                                        ' quantity, TotalPrice is scaled up to OutCount at the
                                        ' average buy price. For example, OutCount 10 with only 5
                                        ' bought for 500 gives 10*500/5 = 1000, while InCount
                                        ' stays at 5.
                                        If TotalBenefitRow.InCount <> TotalBenefitRow.OutCount AndAlso TotalBenefitRow.InCount > 0 Then
                                            TotalBenefitRow.TotalPrice = TotalBenefitRow.OutCount * TotalBenefitRow.TotalPrice / TotalBenefitRow.InCount
                                        End If
                                    Catch ex As Exception
                                        ' An error is shown for this account only; the loop goes
                                        ' on to the next account, and this row then goes to the
                                        ' check below.
                                        azExceptionShow.Show(ex, "", "")
                                    End Try
                                    ' A row without both a buy and a sell amount is never added to
                                    ' the table. The null checks cover rows whose computation was
                                    ' stopped by an exception before the fields were set.
                                    If TotalBenefitRow.IsTotalPriceNull OrElse TotalBenefitRow.TotalPrice = 0 OrElse TotalBenefitRow.IsSellTotalPriceNull OrElse TotalBenefitRow.SellTotalPrice = 0 Then
                                        TotalBenefitRow.Delete()
                                    Else
                                        ' AccRem is credit minus debit from FindAccValue. The
                                        ' column's visibility is set on each kept row, and it
                                        ' follows the checkbox only when at least one row is kept.
                                        If cbShowAccRem.Checked Then
                                            Dim AccDebit As Decimal
                                            Dim AccCredit As Decimal
                                            FindAccValue(TotalBenefitRow.TotalID, TotalBenefitRow.ControlID, TotalBenefitRow.DetailID1, TotalBenefitRow.DetailID2, AccDebit, AccCredit)
                                            TotalBenefitRow.AccRem = AccCredit - AccDebit
                                            dgcAccRem.Visible = True
                                        Else
                                            dgcAccRem.Visible = False
                                        End If

                                        dsoTemp.WareTotalBenefit.AddWareTotalBenefitRow(TotalBenefitRow)
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Next

            frmWait.Value = 99
            ' SumUpTo(Nothing) sums every visible row and stores the negative-benefit count in the
            ' TotalDebitItem field for later partial sums.
            grdMain.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
            SumUpTo(Nothing)

        Finally
            frmWait.Dispose()
        End Try
        btnRefresh.Enabled = True

    End Sub

    ''' <summary>
    ''' Skipped while btnRefresh is disabled, that is during RefreshList and during filter changes,
    ''' so each rebuild does not trigger a sum per row. The label shows position "n of total".
    ''' </summary>
    Private Sub grdMain_CurrentCellChanged(sender As Object, e As EventArgs) Handles grdMain.CurrentCellChanged
        If btnRefresh.Enabled Then
            If grdMain.CurrentRow IsNot Nothing Then
                lblTotalItem.Text = CStr(grdMain.CurrentRowIndex + 1) & " از " & grdMain.Rows.Count
                SumUpTo(grdMain.CurrentRow)
            Else
                lblTotalItem.Text = grdMain.Rows.Count.ToString
                SumUpTo(Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Walks the grid in display order, so only rows that pass the binding filter are counted, and
    ''' stops after EndRow; Nothing means all rows. Rows whose cast fails or whose TotalBenefit is
    ''' null are skipped.
    ''' </summary>
    Private Sub SumUpTo(EndRow As DataGridViewRow)
        Dim TotalDebitItem As Integer = 0
        Dim TotalBuy As Decimal = 0.0
        Dim TotalSell As Decimal = 0.0
        Dim TotalOutCount As Int64 = 0

        For Each DgRow As DataGridViewRow In grdMain.Rows
            Dim InvRow As dsTemp.WareTotalBenefitRow
            Try
                InvRow = DirectCast(DirectCast(DgRow.DataBoundItem, DataRowView).Row, dsTemp.WareTotalBenefitRow)
                If InvRow.IsTotalBenefitNull Then Continue For
                ' A parent level's row is left out when a row under it is listed, so nothing is summed twice.
                If dsoTemp.WareTotalBenefit.Select("Code Like '" & InvRow.Code.Trim & Common.CodeSeparator & "%'").Length > 0 Then Continue For
            Catch ex As Exception
                Continue For
            End Try
            If InvRow.TotalBenefit < 0 Then
                TotalDebitItem += 1
            End If
            TotalOutCount += InvRow.OutCount
            TotalBuy += InvRow.TotalPrice
            TotalSell += InvRow.SellTotalPrice

            If DgRow Is EndRow Then Exit For
        Next
        ' A whole-grid pass stores its count in the field. A partial pass shows "count up to here
        ' of that stored count", so the stored count is only current after a full pass.
        If EndRow Is Nothing Then
            lblDebitItem.Text = TotalDebitItem
            Me.TotalDebitItem = TotalDebitItem
        Else
            lblDebitItem.Text = TotalDebitItem & " از " & Me.TotalDebitItem
        End If

        lblCountSum.Value = TotalOutCount
        lblTotalBuySum.Value = TotalBuy
        lblTotalSellSum.Value = TotalSell
        ' The benefit shown is total sell minus total buy over the same counted rows.
        lblBenefitSum.Value = TotalSell - TotalBuy
    End Sub

    ''' <summary>
    ''' Matches the text against Title in two normalized forms and against the raw Code. btnRefresh
    ''' is toggled so that grid updates during refiltering do not re-sum.
    ''' </summary>
    Private Sub txtSearch_TextChangesd(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        btnRefresh.Enabled = False
        Dim SearchText As String = Language.StandardText(txtSearch.Text.Trim, True, False)
        Dim SearchTextEn As String = Language.StandardText(txtSearch.Text.Trim, True, True)
        Dim FilterStr As String = " Title like '%" & EscapeFilterValue(SearchText) & "%' OR Title like '%" & EscapeFilterValue(SearchTextEn) & "%' OR Code like '%" & EscapeFilterValue(txtSearch.Text.Trim) & "%' "
        WareTotalBenefitBindingSource.Filter = FilterStr
        btnRefresh.Enabled = True
    End Sub

    ''' <summary>
    ''' Single quotes are doubled so the value stays inside the filter's string literal. [, ], * and
    ''' % are wrapped in brackets so that LIKE treats them literally. For example, 50%'s becomes
    ''' 50[%]''s. Nothing gives an empty string.
    ''' </summary>
    Private Shared Function EscapeFilterValue(Value As String) As String
        If Value Is Nothing Then Return ""
        Dim Result As New System.Text.StringBuilder
        For Each Ch As Char In Value
            Select Case Ch
                Case "'"c
                    Result.Append("''")
                Case "["c, "]"c, "*"c, "%"c
                    Result.Append("[").Append(Ch).Append("]")
                Case Else
                    Result.Append(Ch)
            End Select
        Next
        Return Result.ToString
    End Function

    Private Sub WareTotalBenefit_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Opens the warehouse book for the selected row's account. The From date is the first
    ''' warehouse document date, or the report's From date when that has Year 0, and the To date is
    ''' the report's To date. Holding Shift shows the panel itself for editing; otherwise
    ''' WarehouseShow runs with the panel.
    ''' </summary>
    Private Sub btnShowWarebook_Click(sender As Object, e As EventArgs) Handles btnShowWarebook.Click
        If dsoTemp.WareTotalBenefit.DefaultView.Count > 0 Then
            If grdMain.CurrentRow IsNot Nothing Then
                If grdMain.CurrentRowIndex >= 0 Then
                    Dim List As dsTemp.WareTotalBenefitRow = CType(CType(grdMain.CurrentRow.DataBoundItem, DataRowView).Row, dsTemp.WareTotalBenefitRow)
                    If List IsNot Nothing Then
                        If frmWareBookPanel Is Nothing OrElse frmWareBookPanel.IsDisposed Then
                            frmWareBookPanel = New WarehousePanel
                        End If
                        frmWareBookPanel.acAccount.SetSelected(List.TotalID, List.ControlID, List.DetailID1, List.DetailID2)
                        frmWareBookPanel.rbByDate.Checked = True
                        Using Document As New Warehouse
                            frmWareBookPanel.txtDateFrom.DateValue = New PersianDate(Document.GetFirstDate(""))
                            If frmWareBookPanel.txtDateFrom.DateValue.Year = 0 Then frmWareBookPanel.txtDateFrom.DateValue = txtDateFrom.DateValue
                        End Using
                        frmWareBookPanel.txtDateTo.DateValue = txtDateTo.DateValue

                        If My.Computer.Keyboard.ShiftKeyDown Then
                            If frmWareBookPanel Is Nothing OrElse frmWareBookPanel.IsDisposed Then
                                frmWareBookPanel = New WarehousePanel
                            End If
                            frmWareBookPanel.MdiParent = MdiParent
                            frmWareBookPanel.Show()
                        Else
                            If frmWareBookShow Is Nothing OrElse frmWareBookShow.IsDisposed Then
                                frmWareBookShow = New WarehouseShow
                            End If
                            frmWareBookShow.MdiParent = MdiParent
                            ' The shared account list's row filter is saved and put back
                            ' afterwards, even on an exception, so whatever the opened report does
                            ' to that view is undone.
                            Dim Filter As String = dsoAccounts.AccList.DefaultView.RowFilter
                            Try
                                frmWareBookShow.Show(frmWareBookPanel)
                            Finally
                                dsoAccounts.AccList.DefaultView.RowFilter = Filter
                            End Try
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub btnShowFactorList_Click(sender As Object, e As EventArgs) Handles btnShowFactorList.Click
        If dsoTemp.WareTotalBenefit.DefaultView.Count > 0 Then
            If grdMain.CurrentRow IsNot Nothing Then
                If grdMain.CurrentRowIndex >= 0 Then
                    Dim List As dsTemp.WareTotalBenefitRow = CType(CType(grdMain.CurrentRow.DataBoundItem, DataRowView).Row, dsTemp.WareTotalBenefitRow)
                    If List IsNot Nothing Then
                        If frmFactorPanel Is Nothing OrElse frmFactorPanel.IsDisposed Then
                            frmFactorPanel = New FactorPanel
                        End If

                        ' The invoice panel gets the selected account, grouping by order, the
                        ' report's dates, and a document-number range from the minimum up to the
                        ' largest value.
                        frmFactorPanel.acOrder.SetSelected(List.TotalID, List.ControlID, List.DetailID1, List.DetailID2)
                        frmFactorPanel.GroupByOrder = True
                        frmFactorPanel.UseFactors = True
                        frmFactorPanel.txtDateFrom.DateValue = txtDateFrom.DateValue
                        frmFactorPanel.txtDateTo.DateValue = txtDateTo.DateValue
                        frmFactorPanel.txtDocFrom.Value = frmFactorPanel.txtDocTo.Minimum
                        ' Setting all three 32-bit parts to -1 fills every bit of Decimal's 96-bit
                        ' integer, giving the largest Decimal. Maximum is raised before Value is
                        ' set, so the new value lies within the range.
                        frmFactorPanel.txtDocTo.Maximum = New Decimal(-1, -1, -1, False, 0)
                        frmFactorPanel.txtDocTo.Value = frmFactorPanel.txtDocTo.Maximum

                        If My.Computer.Keyboard.ShiftKeyDown Then
                            frmFactorPanel.MdiParent = MdiParent
                            frmFactorPanel.Show()
                        Else
                            If frmFactorShow Is Nothing OrElse frmFactorShow.IsDisposed Then
                                frmFactorShow = New FactorReport
                            End If
                            frmFactorShow.MdiParent = MdiParent
                            Dim Filter As String = dsoAccounts.AccList.DefaultView.RowFilter
                            Try
                                Dim table As New AccWinData.dsFactor.ViwAccFactorFactorDetailDataTable
                                ' Without Shift, the panel fills a fresh invoice-detail table, and
                                ' FactorReport shows that table with the panel's settings.
                                frmFactorPanel.FillDataTable(table)
                                frmFactorShow.Show(table, AccTypes.FactorReportType.Factor, frmFactorPanel, False)
                            Finally
                                dsoAccounts.AccList.DefaultView.RowFilter = Filter
                            End Try
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub btnShowLedger_Click(sender As Object, e As EventArgs) Handles btnShowLedger.Click
        If dsoTemp.WareTotalBenefit.DefaultView.Count > 0 Then
            If grdMain.CurrentRow IsNot Nothing Then
                If grdMain.CurrentRowIndex >= 0 Then
                    Dim List As dsTemp.WareTotalBenefitRow = CType(CType(grdMain.CurrentRow.DataBoundItem, DataRowView).Row, dsTemp.WareTotalBenefitRow)
                    If List IsNot Nothing Then
                        If frmLedgerPanel Is Nothing OrElse frmLedgerPanel.IsDisposed Then
                            frmLedgerPanel = New LedgerPanel
                        End If
                        frmLedgerPanel.acAccount.SetSelected(List.TotalID, List.ControlID, List.DetailID1, List.DetailID2)
                        ' The book type follows the deepest nonzero ID; for example, DetailID1 7
                        ' with DetailID2 0 gives Detail1. If all four IDs are 0, the panel keeps
                        ' its previous Type.
                        With List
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
                        ' Unlike the other two buttons, the ledger gets the first-to-last document
                        ' date span rather than the report's dates. A Year of 0 falls back to a
                        ' new default PersianDate.
                        Using Document As New Document
                            frmLedgerPanel.txtDateFrom.DateValue = New PersianDate(Document.GetFirstDate())
                            frmLedgerPanel.txtDateTo.DateValue = New PersianDate(Document.GetLastDate())
                            If frmLedgerPanel.txtDateFrom.DateValue.Year = 0 Then frmLedgerPanel.txtDateFrom.DateValue = New PersianDate
                            If frmLedgerPanel.txtDateTo.DateValue.Year = 0 Then frmLedgerPanel.txtDateTo.DateValue = New PersianDate
                        End Using

                        If My.Computer.Keyboard.ShiftKeyDown Then
                            If frmLedgerPanel Is Nothing OrElse frmLedgerPanel.IsDisposed Then
                                frmLedgerPanel = New LedgerPanel
                            End If
                            frmLedgerPanel.MdiParent = MdiParent
                            frmLedgerPanel.Show(frmLedgerPanel.Type, Nothing)
                        Else
                            If frmLedgerShow Is Nothing OrElse frmLedgerShow.IsDisposed Then
                                frmLedgerShow = New LedgerShow
                            End If
                            frmLedgerShow.MdiParent = MdiParent
                            Dim Filter As String = dsoAccounts.AccList.DefaultView.RowFilter
                            Try
                                frmLedgerShow.Show(frmLedgerPanel, False, Nothing)
                            Finally
                                dsoAccounts.AccList.DefaultView.RowFilter = Filter
                            End Try
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Alt opens the warehouse book, Ctrl opens the invoice list, and a plain Enter opens the
    ''' ledger, which matches the "Enter" label set on btnShowLedger at load.
    ''' </summary>
    Private Sub grdMain_EnterPressed(sender As Object, e As KeyEventArgs) Handles grdMain.EnterPressed
        If My.Computer.Keyboard.AltKeyDown Then
            btnShowWarebook_Click(sender, e)
        ElseIf My.Computer.Keyboard.CtrlKeyDown Then
            btnShowFactorList_Click(sender, e)
        Else
            btnShowLedger_Click(sender, e)
        End If
    End Sub

    Private Sub grdMain_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdMain.CellDoubleClick
        ' A double-click takes the same route, so holding Alt or Ctrl while double-clicking makes
        ' the same choice.
        grdMain_EnterPressed(sender, Nothing)
    End Sub

    Private Sub rbRialByWareInFactor_CheckedChanged(sender As Object, e As EventArgs) Handles rbRialByWareInFactor.CheckedChanged
        ' Only the Factor-mode query reads cbIncludeNonOutput, so it is shown just in that mode.
        ' Switching modes does not refresh; the new mode applies on the next refresh.
        cbIncludeNonOutput.Visible = rbRialByWareInFactor.Checked
    End Sub
End Class
