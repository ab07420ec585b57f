Imports Xunit
Imports AccWin.AccReports
Imports AccWin.AccTools
Imports AccWinData
Imports FenletorLib

''' <summary>
''' The balance jobs on the sample vouchers of 1405 (notes left out unless asked):
''' group 1 D 398,500,000 C 58,000,000; 2 D 55,000,000 C 116,000,000; 3 C 280,000,000;
''' 4 C 68,500,000; 5 D 69,000,000; cash 1-01 D 50,000,000 C 3,000,000; bank 1-02 D 215,000,000
''' C 5,000,000; the note voucher 9 adds 1,000,000 to cash and capital.
''' </summary>
Public Class BalanceTests
    Implements IClassFixture(Of SampleCompany)

    Private Shared Function Member(Of T)(ByVal Form As Object, ByVal Name As String) As T
        Return DocumentsCompany.Member(Of T)(Form, Name)
    End Function

    ''' <summary>Runs a job, closing the messages and error windows it shows; fails on an error window.</summary>
    Private Shared Sub Run(ByVal Job As Action)
        ' Texts of any error windows seen while the job runs; they are checked only after the job
        ' returns, so an error window the job survived still fails the test.
        Dim Errors As New List(Of String)
        ' A WinForms timer ticks on the UI thread's message loop, and that loop keeps running
        ' while a modal window is open. This lets the handler close windows the job is blocked on.
        ' The 200 ms interval bounds how long each message waits.
        Dim Closer As New Timer With {.Interval = 200}
        AddHandler Closer.Tick,
            Sub()
                ' OpenForms is copied with ToArray first because closing a form removes it from
                ' the collection being walked.
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
                    ' Only modal windows whose type name contains one of the two names are closed;
                    ' any other open form is left alone.
                    If f.Modal AndAlso (f.GetType.FullName.Contains("AzMsgBox") OrElse f.GetType.FullName.Contains("azExceptionShow")) Then
                        ' The error text is taken from the window's direct child controls before
                        ' it is closed, joined with spaces, so the failure message shows what the
                        ' window said.
                        If f.GetType.FullName.Contains("azExceptionShow") Then Errors.Add(String.Join(" ", f.Controls.Cast(Of Control).Select(Function(c) c.Text)))
                        f.Close()
                    End If
                Next
            End Sub
        ' The timer starts before the job, so a message shown at once is caught as well.
        Closer.Start()
        Try
            Job()
        Finally
            ' Stopping and disposing in Finally keeps the timer from closing windows in later
            ' tests when the job throws.
            Closer.Stop()
            Closer.Dispose()
        End Try
        Assert.Empty(Errors)
    End Sub

    ''' <summary>The rows of the trial balance of a level, as BalanceShow shows them; Setup sets the panel's options.</summary>
    Private Shared Function Balance(ByVal Type As AccTypes.BookType, Optional ByVal Setup As Action(Of BalancePanel) = Nothing) As dsReports.AccBalanceReportDataTable
        ' The panel is shown for the level first, and Setup runs afterwards. Its option changes
        ' are therefore what BalanceShow reads from the panel.
        Using Panel As New BalancePanel
            Panel.Show(Type)
            If Setup IsNot Nothing Then Setup(Panel)
            Using Show As New BalanceShow
                Show.Show(Panel)
                ' The report table is copied while both forms are still open, so the caller gets
                ' rows that outlive the disposed BalanceShow and its dataset.
                Return CType(Member(Of dsReports)(Show, "dsMain").AccBalanceReport.Copy, dsReports.AccBalanceReportDataTable)
            End Using
        End Using
    End Function

    Private Shared Function Row(ByVal Table As DataTable, ByVal Title As String) As DataRow
        ' Matches Title exactly and returns the first match when titles repeat; a missing title
        ' fails the test with the title named.
        Dim Rows() As DataRow = Table.Select("Title='" & Title & "'")
        Assert.True(Rows.Length > 0, "no row " & Title)
        Return Rows(0)
    End Function

    ''' <summary>
    ''' Both columns are converted to Decimal, so the expected sums compare as exact amounts of the
    ''' row's Debit and Credit.
    ''' </summary>
    Private Shared Sub AssertSums(ByVal r As DataRow, ByVal Debit As Decimal, ByVal Credit As Decimal)
        Assert.Equal(Debit, CDec(r("Debit")))
        Assert.Equal(Credit, CDec(r("Credit")))
    End Sub

    <Fact>
    Public Sub TotalBalanceGivesTheVouchersSums()
        Dim t = Balance(AccTypes.BookType.Total)
        ' The total level gives one row per group, 1 to 5, so five rows.
        Assert.Equal(5, t.Rows.Count)
        AssertSums(Row(t, "دارایی‌های جاری"), 398500000D, 58000000D)
        ' The remainder is debit less credit: 398,500,000 − 58,000,000 = 340,500,000, shown on the
        ' debit side.
        Assert.Equal(340500000D, CDec(Row(t, "دارایی‌های جاری")("RemDebit")))
        AssertSums(Row(t, "بدهی‌های جاری"), 55000000D, 116000000D)
        ' Here credit exceeds debit, so the remainder lands in RemCredit: 116,000,000 − 55,000,000
        ' = 61,000,000.
        Assert.Equal(61000000D, CDec(Row(t, "بدهی‌های جاری")("RemCredit")))
        AssertSums(Row(t, "حقوق صاحبان سهام"), 0D, 280000000D)
        AssertSums(Row(t, "درآمدها"), 0D, 68500000D)
        AssertSums(Row(t, "هزینه‌ها و خرید"), 69000000D, 0D)
        ' Every voucher balances, so both columns add to the same total. Debits are 398.5 + 55 +
        ' 69 = 522.5 million, and credits are 58 + 116 + 280 + 68.5 = 522.5 million.
        Assert.Equal(CDec(t.Compute("Sum(Debit)", "")), CDec(t.Compute("Sum(Credit)", "")))
    End Sub

    <Fact>
    Public Sub NoteVouchersCountOnlyWhenAsked()
        ' Checking cbNote brings in voucher 9, which adds 1,000,000 to cash and to capital.
        Dim t = Balance(AccTypes.BookType.Total, Sub(p) Member(Of Telerik.WinControls.UI.RadCheckBox)(p, "cbNote").Checked = True)
        ' Group 1 debit: 398,500,000 + 1,000,000 = 399,500,000. Its credit is unchanged.
        AssertSums(Row(t, "دارایی‌های جاری"), 399500000D, 58000000D)
        AssertSums(Row(t, "حقوق صاحبان سهام"), 0D, 281000000D)
    End Sub

    <Fact>
    Public Sub ControlBalanceOfATotalAccountListsItsControls()
        ' SetSelected(1, 0, 0, 0) chooses total account 1. At control level this lists only its
        ' controls, cash and bank.
        Dim t = Balance(AccTypes.BookType.Control, Sub(p) Member(Of AccAccountFull)(p, "acAccount").SetSelected(1, 0, 0, 0))
        AssertSums(Row(t, "صندوق"), 50000000D, 3000000D)
        AssertSums(Row(t, "بانک"), 215000000D, 5000000D)
        ' 215,000,000 − 5,000,000 = 210,000,000 remaining on the debit side.
        Assert.Equal(210000000D, CDec(Row(t, "بانک")("RemDebit")))
        ' Capital belongs to group 3, outside the chosen total, so it has no row.
        Assert.Equal(0, t.Select("Title='سرمایه'").Length)
    End Sub

    <Fact>
    Public Sub BalanceByDateTakesTheVouchersOfThePeriod()
        Dim t = Balance(AccTypes.BookType.Total,
                        Sub(p)
                            ' The by-date option has to be chosen for the two date boxes to bound
                            ' the vouchers taken.
                            Member(Of Telerik.WinControls.UI.RadRadioButton)(p, "rbByDate").IsChecked = True
                            Member(Of AccDateFull)(p, "txtDateFrom").DateValue = New PersianDate(1405, 3, 1)
                            Member(Of AccDateFull)(p, "txtDateTo").DateValue = New PersianDate(1405, 6, 31)
                        End Sub)
        ' vouchers 5 to 12 (9 is a note): group 1 D 15,000,000 + 46,000,000 + 20,000,000, C 3,000,000 + 15,000,000 + 20,000,000 + 5,000,000
        AssertSums(Row(t, "دارایی‌های جاری"), 81000000D, 43000000D)
        ' Group 3 has no line in the period, so no row is listed for it, not even a zero row.
        Assert.Equal(0, t.Select("Title='حقوق صاحبان سهام'").Length)
    End Sub

    <Fact>
    Public Sub VoucherAddedToTheSampleChangesTheBalanceByItsAmount()
        ' The before figures are read outside WithVoucher and the after figures inside its
        ' callback. The test compares increments, so it holds whatever else the fixture holds.
        Dim Before = Balance(AccTypes.BookType.Control, Sub(p) Member(Of AccAccountFull)(p, "acAccount").SetSelected(1, 0, 0, 0))
        ' The voucher's two lines move 7,000,000: a debit on cash (1-1) and a credit on bank
        ' (1-2).
        SampleCompany.WithVoucher(90, New Date(2026, 9, 11), {{1, 1, 1, 7000000, 0}, {1, 2, 2, 0, 7000000}},
            Sub(Header)
                Dim After = Balance(AccTypes.BookType.Control, Sub(p) Member(Of AccAccountFull)(p, "acAccount").SetSelected(1, 0, 0, 0))
                Assert.Equal(CDec(Row(Before, "صندوق")("Debit")) + 7000000D, CDec(Row(After, "صندوق")("Debit")))
                Assert.Equal(CDec(Row(Before, "بانک")("Credit")) + 7000000D, CDec(Row(After, "بانک")("Credit")))
            End Sub)
    End Sub

    <Fact>
    Public Sub CostCenterBalanceSplitsTheLinesByCenter()
        ' Each cost centre's lines are summed separately from the vouchers' account groups.
        Using Panel As New BalanceCostCenterPanel(True)
            Panel.Show()
            Using Show As New BalanceCostCenterShow
                Show.Show(True, Panel)
                Dim t = Member(Of dsReports)(Show, "dsMain").AccBalanceReport
                ' The sales centre's lines are 68,500,000 on each side, and the admin centre's are
                ' 3,000,000 on each side.
                AssertSums(Row(t, "مرکز هزینه فروش"), 68500000D, 68500000D)
                AssertSums(Row(t, "مرکز هزینه اداری"), 3000000D, 3000000D)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub CostCenterRowOpensTheBalanceOfThatCenter()
        Using Panel As New BalanceCostCenterPanel(True)
            Panel.Show()
            Using Show As New BalanceCostCenterShow
                Show.Show(True, Panel)
                ' The grid shows the table's DefaultView, so the index is searched in the view's
                ' order rather than the table's.
                Dim View = Member(Of dsReports)(Show, "dsMain").AccBalanceReport.DefaultView
                Member(Of azDataGridViw)(Show, "grdMainNoAutoSize").CurrentRowIndex = Enumerable.Range(0, View.Count).First(Function(i) CStr(View(i)("Title")) = "مرکز هزینه اداری")
                ' btnBalance opens a BalanceShow for the current row's centre. Single below fails
                ' unless exactly one is open.
                Member(Of Button)(Show, "btnBalance").PerformClick()
                Using Balance As BalanceShow = Application.OpenForms.OfType(Of BalanceShow).Single
                    ' voucher 6, the travel cost of centre 002 paid in cash: 5-02 D 3,000,000, 1-01 C 3,000,000
                    Dim t = Member(Of dsReports)(Balance, "dsMain").AccBalanceReport
                    ' Only voucher 6's two lines carry this centre, so the balance holds just the
                    ' two groups they touch.
                    Assert.Equal(2, t.Rows.Count)
                    AssertSums(Row(t, "هزینه‌ها و خرید"), 3000000D, 0D)
                    AssertSums(Row(t, "دارایی‌های جاری"), 0D, 3000000D)
                End Using
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub UpwardBalanceFooterCountsEachLineOnce()
        Using Panel As New BalanceUpPanel
            Panel.Show()
            Using Show As New BalanceUpShow
                ' Both footers must equal the 522,500,000 that the total-level balance sums to. If
                ' the header and total rows were added in as well, the footer would be larger.
                Show.Show(Panel)
                ' every control under its totals, each under its header: all the lines once (notes left out)
                Assert.Equal(522500000D, Member(Of AccRialLabel)(Show, "lblDebitSum").Value)
                Assert.Equal(522500000D, Member(Of AccRialLabel)(Show, "lblCreditSum").Value)
                Assert.Equal("", Member(Of Label)(Show, "lblAccTitle").Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub UpwardBalanceOfDetailsPrintsOnlyWithTheDetailRight()
        ' The user's report rights are a bit mask shared by every test, so the old value is kept
        ' here and put back in Finally.
        Dim Rights As Long = PublicValues.CurUser.Access.Reports
        ' the total-ledger print right (2097152) without the detail one (33554432)
        PublicValues.CurUser.Access.Reports = 2097152
        Try
            Using Panel As New BalanceUpPanel
                Panel.Show()
                ' This choice reports detail accounts, which is where the detail print right
                ' applies.
                Member(Of RadioButton)(Panel, "rbTypeDetailTotal").Checked = True
                Using Show As New BalanceUpShow
                    Show.Show(Panel)
                    ' The report must have rows, so a disabled print button comes from the rights
                    ' and not from an empty report.
                    Assert.True(Member(Of dsReports)(Show, "dsMain").AccBalanceReport.Count > 0)
                    ' The grid is redrawn before the button is read, so the check sees the state
                    ' after its rows are painted.
                    Member(Of Control)(Show, "grdMainNoAutoSize").Refresh()
                    Assert.False(Member(Of Button)(Show, "btnPrint").Enabled)
                End Using
            End Using
        Finally
            PublicValues.CurUser.Access.Reports = Rights
        End Try
    End Sub

    <Fact>
    Public Sub ProfitFooterWithTheParentLevelsCountsTheGoodsOnce()
        Using Form As New WareTotalBenefit
            Form.Show(WareTotalBenefit.SellPriceType.WareOut)
            Member(Of CheckBox)(Form, "cbIncludeDocumented").Checked = False
            Member(Of CheckBox)(Form, "cbShowControls").Checked = True
            ' The refresh takes the unchecked documented option and the checked controls option at
            ' once.
            Member(Of Button)(Form, "btnRefresh").PerformClick()
            ' 1-05 موجودی کالا is listed above the rice it holds: 1500 kg issued for 48,000,000
            Assert.Equal(48000000D, Member(Of AccRialLabel)(Form, "lblTotalSellSum").Value)
        End Using
    End Sub

    <Fact>
    Public Sub UpwardBalanceGroupsTheControlsUnderTheirTotals()
        Using Panel As New BalanceUpPanel
            Panel.Show()
            Using Show As New BalanceUpShow
                Show.Show(Panel)
                Dim t = Member(Of dsReports)(Show, "dsMain").AccBalanceReport
                AssertSums(Row(t, "صندوق"), 50000000D, 3000000D)
                AssertSums(Row(t, "سرمایه"), 0D, 280000000D)
                ' each control has a header row of its total carrying the control's sums
                Dim Cash As DataRow = Row(t, "صندوق")
                ' The header of a control is the row one level above it. The first such row is
                ' group 1, and it carries cash's 50,000,000 rather than the group's 398,500,000.
                Dim Header() As DataRow = t.Select("Level=" & (CInt(Cash("Level")) + 1))
                Assert.Equal("دارایی‌های جاری", CStr(Header(0)("Title")))
                Assert.Equal(50000000D, CDec(Header(0)("Debit")))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub SpecialBalanceAddsItsWeightedAccounts()
        ' SmallLists lives in a shared dataset, and it is filled only when no other test has
        ' filled it.
        If SharedData.dsoApp.SmallLists.Count = 0 Then SharedData.daSmallLists.Fill(SharedData.dsoApp.SmallLists)
        ' A term's remainder is debit less credit: 100% of cash and bank (notes included: cash D 51,000,000
        ' C 3,000,000, bank D 215,000,000 C 5,000,000); type 1 takes the credit (bes), 2 the debit (bed).
        Assert.Equal(258000000D, DefineComputedAccountList.ComputeValues("100(1,1,0,0,0)100(1,2,0,0,0)"))
        ' Type 1 takes cash's credit only: 50% of 3,000,000 = 1,500,000.
        Assert.Equal(1500000D, DefineComputedAccountList.ComputeValues("50(1,1,0,0,1)"))
        ' Type 2 takes bank's debit only: 50% of 215,000,000 = 107,500,000.
        Assert.Equal(107500000D, DefineComputedAccountList.ComputeValues("50(1,2,0,0,2)"))
        Using Form As New DefineComputedAccountList
            Form.Show()
            Dim t = Member(Of DataTable)(Form, "dtMain")
            ' The sample holds a single special balance, and its value equals the first formula's
            ' 258,000,000.
            Assert.Equal(1, t.Rows.Count)
            Assert.Equal(258000000D, CDec(t.Rows(0)("Value")))
        End Using
        ' a unit (type 1) of the same title, ahead of it in the shared table: the special balance's own row is the one edited
        Dim Unit = SharedData.dsoApp.SmallLists.First(Function(r) r.Type = 1)
        Unit.Title = "نقدینگی صندوق و بانک"
        Try
            Using Form As New DefineComputedAccountList
                Form.Show()
                ' Type 10 shows that the form picks its row by type as well as title, passing over
                ' the renamed unit.
                Assert.Equal(10, Member(Of dsApplication.SmallListsRow)(Form, "ActiveRow").Type)
            End Using
        Finally
            ' RejectChanges restores the unit's title in memory. The rename was never written to
            ' the database.
            Unit.RejectChanges()
        End Try
    End Sub

    <Fact>
    Public Sub NewSpecialBalanceIsWrittenToTheDatabase()
        If SharedData.dsoApp.SmallLists.Count = 0 Then SharedData.daSmallLists.Fill(SharedData.dsoApp.SmallLists)
        Using Form As New DefineComputedAccountList
            Form.Show()
            ' the formula dialog: 100% of the cash's remainder
            Dim Fill As New Timer With {.Interval = 200}
            AddHandler Fill.Tick,
                Sub()
                    For Each f As DefineComputedAccount In Application.OpenForms.OfType(Of DefineComputedAccount).Where(Function(x) x.Modal).ToArray
                        ' The timer stops before filling, so a later tick cannot fill the dialog a
                        ' second time while it is closing.
                        Fill.Stop()
                        Member(Of TextBox)(f, "txtTitle").Text = "آزمون ویژه"
                        ' SetSelected(1, 1, 0, 0) chooses the cash account for the formula's term.
                        Member(Of AccAccountFull)(f, "ac01").SetSelected(1, 1, 0, 0)
                        Member(Of Button)(f, "btnOk").PerformClick()
                    Next
                End Sub
            Fill.Start()
            Try
                Member(Of Button)(Form, "btnNew").PerformClick()
            Finally
                ' Stopping again in Finally covers a click that returns without the dialog ever
                ' appearing.
                Fill.Stop()
            End Try
        End Using
        ' Single proves the click added exactly one such row to the shared table.
        Dim Added = SharedData.dsoApp.SmallLists.Single(Function(r) r.RowState <> DataRowState.Deleted AndAlso r.Title = "آزمون ویژه")
        Using cn As New SqlClient.SqlConnection(SharedData.MainConnection.ConnectionString)
            cn.Open()
            Try
                ' The formula is read back from the database, so the test checks what was written
                ' and not just the in-memory row.
                Using cmd As New SqlClient.SqlCommand("SELECT Description FROM SmallLists WHERE [Type]=10 AND Title=N'آزمون ویژه'", cn)
                    ' cash D 51,000,000 C 3,000,000 (notes included)
                    Assert.Equal(48000000D, DefineComputedAccountList.ComputeValues(CStr(cmd.ExecuteScalar())))
                End Using
            Finally
                ' The row is removed from the database even when the check fails.
                Using cmd As New SqlClient.SqlCommand("DELETE FROM SmallLists WHERE [Type]=10 AND Title=N'آزمون ویژه'", cn)
                    cmd.ExecuteNonQuery()
                End Using
                Added.Delete()
                ' AcceptChanges after Delete drops the row from the shared table without leaving a
                ' pending deletion for another save.
                Added.AcceptChanges()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub PersonsPositionsGiveBalanceAndUndueCheques()
        Using Form As New DebitCreditPersons
            ' Run closes any messages the form shows on opening and fails on an error window.
            Run(Sub() Form.Show())
            Member(Of AccDateFull)(Form, "txtDateFrom").DateValue = New PersianDate(1405, 1, 1)
            Member(Of AccDateFull)(Form, "txtDateTo").DateValue = New PersianDate(1405, 12, 29)
            ' btnRefresh is reached as a plain Control, which has no PerformClick, so the method
            ' is found and invoked through reflection on its actual type.
            Run(Sub() Member(Of Control)(Form, "btnRefresh").GetType.GetMethod("PerformClick").Invoke(Member(Of Control)(Form, "btnRefresh"), Nothing))
            Dim t = Member(Of dsTemp)(Form, "dsoTemp").DebitCreditPersons
            Dim Karimi = CType(Row(t, "حسن کریمی"), dsTemp.DebitCreditPersonsRow)
            ' 46,000,000 sold less his cheque 654321 of 20,000,000, which is not due yet
            Assert.Equal(26000000D, Karimi.Debit)
            ' The undue cheque is kept apart in ChequeIn rather than lowering the debit again.
            Assert.Equal(20000000D, Karimi.ChequeIn)
        End Using
    End Sub

    <Fact>
    Public Sub PersonsDueBalancesListThePersons()
        Using Form As New DebitCreditPersons2
            Run(Sub() Form.Show())
            ' This form takes only an end date and lists each person's balance due up to it.
            Member(Of AccDateFull)(Form, "txtDateTo").DateValue = New PersianDate(1405, 12, 29)
            Run(Sub() Member(Of Control)(Form, "btnRefresh").GetType.GetMethod("PerformClick").Invoke(Member(Of Control)(Form, "btnRefresh"), Nothing))
            Dim t = Member(Of dsTemp)(Form, "dsoTemp").DebitCreditPersons
            Assert.Equal(26000000D, CType(Row(t, "حسن کریمی"), dsTemp.DebitCreditPersonsRow).Debit)
            Assert.Equal(7500000D, CType(Row(t, "علی رضایی"), dsTemp.DebitCreditPersonsRow).Debit)
        End Using
    End Sub

    <Fact>
    Public Sub PersonsPositionsPutHavalehOrdersInTheHavalehColumns()
        ' order 1 as havaleh on both sides: 2 t, 1000 kg of it in voucher 8, so 1000 kg still open
        FactorsTests.Scalar("UPDATE AccSellFactor SET SellType = 6, BuyType = 6 WHERE ID = 1")
        Try
            Using Form As New DebitCreditPersons
                Run(Sub() Form.Show())
                Member(Of AccDateFull)(Form, "txtDateFrom").DateValue = New PersianDate(1405, 1, 1)
                Member(Of AccDateFull)(Form, "txtDateTo").DateValue = New PersianDate(1405, 12, 29)
                Run(Sub() Member(Of Control)(Form, "btnRefresh").GetType.GetMethod("PerformClick").Invoke(Member(Of Control)(Form, "btnRefresh"), Nothing))
                Dim t = Member(Of dsTemp)(Form, "dsoTemp").DebitCreditPersons
                ' The rows are picked by account keys rather than by title: 1-3-5 on the sale side
                ' and 2-6-4 on the buy side.
                Dim Karimi = CType(t.Select("TotalID=1 AND ControlID=3 AND DetailID1=5")(0), dsTemp.DebitCreditPersonsRow)
                ' The whole 46,000,000 order is counted in the havaleh column, and none of it in
                ' the rouz column.
                Assert.Equal(46000000D, Karimi.OrderSellHavaleh)
                Assert.Equal(0D, Karimi.OrderSellRouz)
                Dim Pars = CType(t.Select("TotalID=2 AND ControlID=6 AND DetailID1=4")(0), dsTemp.DebitCreditPersonsRow)
                Assert.Equal(40000000D, Pars.OrderBuyHavaleh)
                Assert.Equal(0D, Pars.OrderBuyRouz)
            End Using
        Finally
            FactorsTests.Scalar("UPDATE AccSellFactor SET SellType = 1, BuyType = 1 WHERE ID = 1")
        End Try
    End Sub

    <Fact>
    Public Sub PersonsSearchTakesBracketsAndStarsAsText()
        ' The first element is cast to Form so the array is typed Form and holds both kinds of
        ' window.
        For Each Form As Form In {CType(New DebitCreditPersons, Form), New DebitCreditPersons2}
            Using Form
                Run(Sub() Form.Show())
                Member(Of AccDateFull)(Form, "txtDateTo").DateValue = New PersianDate(1405, 12, 29)
                Run(Sub() Member(Of Control)(Form, "btnRefresh").GetType.GetMethod("PerformClick").Invoke(Member(Of Control)(Form, "btnRefresh"), Nothing))
                ' A '[' and a '*' have special meaning in a DataView filter's LIKE pattern.
                ' Setting the text runs the search on each value.
                Member(Of Control)(Form, "txtSearch").Text = "[کریمی"
                Member(Of Control)(Form, "txtSearch").Text = "حسن*کریمی"
                ' The form must still be usable after both searches.
                Assert.True(Member(Of Control)(Form, "btnRefresh").Enabled)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub AccountWithVoucherLinesCannotBeDeleted()
        Dim Objects As String = ""
        ' A non-zero result means the account is in use, and Objects is filled with the kinds of
        ' records that hold it.
        Assert.True(Accounts.IsAccountDeleteable(1, 1, 1, 0, False, True, Objects) > 0)
        Assert.Contains("اسناد", Objects)
        Assert.True(Accounts.HasChild(1, 1, 0, 0))
        Objects = ""
        ' Account 4-12 has no lines or children, so it returns zero and CanDelete agrees.
        Assert.Equal(0L, Accounts.IsAccountDeleteable(4, 12, 0, 0, False, True, Objects))
        Assert.True(Accounts.CanDelete(4, 12, 0, 0, False, True))
        Assert.False(Accounts.HasChild(4, 12, 0, 0))
    End Sub

    <Fact>
    Public Sub MoveDataMovesTheLinesOfAnAccountToAnother()
        ' Voucher 91 holds a single line on 4-12 with a debit of 1,000.
        SampleCompany.WithVoucher(91, New Date(2026, 9, 11), {{4, 12, 0, 1000, 0}},
            Sub(Header)
                Using Acc As New Accounts
                    ' MoveData returns how many lines it moved, so at least this voucher's one
                    ' line.
                    Assert.True(Acc.MoveData(SharedData.FindAccListRow(4, 12, 0, 0, True, False), SharedData.FindAccListRow(4, 13, 0, 0, True, False), False) >= 1)
                End Using
                Using cn As New SqlClient.SqlConnection(SharedData.MainConnection.ConnectionString)
                    cn.Open()
                    Using cmd As New SqlClient.SqlCommand("SELECT ControlID FROM AccDocItem WHERE HeaderID=@H", cn)
                        cmd.Parameters.AddWithValue("@H", Header)
                        ' The voucher has one line, so ExecuteScalar reads that line's control,
                        ' which now belongs to 4-13.
                        Assert.Equal(13L, CLng(cmd.ExecuteScalar()))
                    End Using
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub BalancePrintedFromItsWindowHoldsItsRows()
        Dim File As String = SampleCompany.TempFile("accwin-balance-print.csv")
        Using Panel As New BalancePanel
            Panel.Show(AccTypes.BookType.Total)
            Using Show As New BalanceShow
                Show.Show(Panel)
                ' AcceptPrintOptions wraps the click so that the print options dialog is accepted
                ' and the print window opens.
                SampleCompany.AcceptPrintOptions(Sub() Member(Of Button)(Show, "btnPrint").PerformClick())
                Dim Print As BalancePrint = Application.OpenForms.OfType(Of BalancePrint).Single
                Try
                    Dim Report = CType(Member(Of CrystalDecisions.Windows.Forms.CrystalReportViewer)(Print, "CrystalReportViewer").ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
                    ' Exporting to CSV turns the rendered report into text, so the titles can be
                    ' searched for in the printed output.
                    Report.ExportToDisk(CrystalDecisions.Shared.ExportFormatType.CharacterSeparatedValues, File)
                    Dim Text As String = IO.File.ReadAllText(File)
                    Assert.Contains("دارایی‌های جاری", Text)
                    Assert.Contains("هزینه‌ها و خرید", Text)
                Finally
                    ' The print window is closed in Finally, so no BalancePrint stays open to
                    ' break a later Single.
                    Print.Close()
                End Try
            End Using
        End Using
    End Sub

    ''' <summary>The rows that BalanceShow's print hands to the report.</summary>
    Private Shared Function Printed(ByVal Show As BalanceShow) As DataTable
        ' Each call prints anew, so the rows reflect the panel's options at the moment of the
        ' call.
        SampleCompany.AcceptPrintOptions(Sub() Member(Of Button)(Show, "btnPrint").PerformClick())
        Dim Print As BalancePrint = Application.OpenForms.OfType(Of BalancePrint).Single
        Try
            Dim Report As Object = Member(Of CrystalDecisions.Windows.Forms.CrystalReportViewer)(Print, "CrystalReportViewer").ReportSource
            ' The first table handed to the report is copied before the print window closes.
            Return Member(Of IList(Of DataTable))(Report, "Tables")(0).Copy
        Finally
            Print.Close()
        End Try
    End Function

    <Fact>
    Public Sub BalanceToADayTakesItsVouchersOfTheEvening()
        ' voucher 93 at 21:00 of 1405/06/20: cash D 7,000,000, bank C 7,000,000
        Dim Day As New Date(2026, 9, 11)
        ' The voucher is stamped at 21:00. A range ending at the day's midnight would leave it
        ' out, so the test shows the whole day is taken.
        SampleCompany.WithVoucher(93, Day.AddHours(21), {{1, 1, 1, 7000000, 0}, {1, 2, 2, 0, 7000000}},
            Sub(Header)
                Dim t = Balance(AccTypes.BookType.Control,
                                Sub(p)
                                    Member(Of AccAccountFull)(p, "acAccount").SetSelected(1, 0, 0, 0)
                                    Member(Of Telerik.WinControls.UI.RadRadioButton)(p, "rbByDate").IsChecked = True
                                    Member(Of AccDateFull)(p, "txtDateFrom").DateValue = New PersianDate(Day)
                                    Member(Of AccDateFull)(p, "txtDateTo").DateValue = New PersianDate(Day)
                                End Sub)
                AssertSums(Row(t, "صندوق"), 7000000D, 0D)
                AssertSums(Row(t, "بانک"), 0D, 7000000D)
            End Sub)
    End Sub

    <Fact>
    Public Sub PrintedBalanceTakesThePermanentBoxAsItStandsAtEachPrint()
        Using Panel As New BalancePanel
            Panel.Show(AccTypes.BookType.Total)
            Using Show As New BalanceShow
                Show.Show(Panel)
                ' only vouchers 1 to 3 are permanent: the sale of voucher 3, C 22,500,000
                Member(Of Telerik.WinControls.UI.RadCheckBox)(Panel, "cbPermanent").Checked = True
                AssertSums(Row(Printed(Show), "درآمدها"), 0D, 22500000D)
                Member(Of Telerik.WinControls.UI.RadCheckBox)(Panel, "cbPermanent").Checked = False
                ' With the permanent box cleared, every voucher counts again, back to the
                ' 68,500,000 income credit.
                AssertSums(Row(Printed(Show), "درآمدها"), 0D, 68500000D)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub SixColumnPrintKeepsTheOpeningRemainderOfAnAccountSquareInThePeriod()
        ' voucher 94 moves 7,000,000 into the cash and out again on 1405/06/20; before that day the
        ' cash holds D 50,000,000 C 3,000,000
        Dim Day As New Date(2026, 9, 11)
        SampleCompany.WithVoucher(94, Day, {{1, 1, 1, 7000000, 0}, {1, 1, 1, 0, 7000000}},
            Sub(Header)
                Using Panel As New BalancePanel
                    Panel.Show(AccTypes.BookType.Control)
                    Member(Of AccAccountFull)(Panel, "acAccount").SetSelected(1, 0, 0, 0)
                    Member(Of Telerik.WinControls.UI.RadRadioButton)(Panel, "rbByDate").IsChecked = True
                    Member(Of AccDateFull)(Panel, "txtDateFrom").DateValue = New PersianDate(Day)
                    Member(Of AccDateFull)(Panel, "txtDateTo").DateValue = New PersianDate(Day)
                    ' The six-column print adds opening columns ahead of the period's sums.
                    Member(Of Telerik.WinControls.UI.RadCheckBox)(Panel, "cb6Col").Checked = True
                    Using Show As New BalanceShow
                        Show.Show(Panel)
                        Dim Cash As DataRow = Row(Printed(Show), "صندوق")
                        AssertSums(Cash, 7000000D, 7000000D)
                        Assert.Equal(50000000D, CDec(Cash("FirstDebit")))
                        Assert.Equal(3000000D, CDec(Cash("FirstCredit")))
                        ' The opening 50,000,000 − 3,000,000, plus the period's 7,000,000 −
                        ' 7,000,000, leaves 47,000,000 on the debit side.
                        Assert.Equal(47000000D, CDec(Cash("RemDebit")))
                    End Using
                End Using
            End Sub)
    End Sub
End Class
