Imports Xunit
Imports AccWin.AccReports
Imports AccWin.AccTools
Imports AccWinData
Imports FenletorLib

''' <summary>
''' The ledger jobs on the sample vouchers: علی رضایی (1-03-001) D 22,500,000 on
''' 1405/02/10 and C 15,000,000 on 1405/02/20; current assets (1) D 398,500,000 C 58,000,000; the
''' journal D = C = 522,500,000.
''' </summary>
Public Class LedgerTests
    Implements IClassFixture(Of SampleCompany)

    ''' <summary>A designer control (a Friend member) of a form of 003.</summary>
    Private Shared Function Control(Of T)(ByVal Form As Object, ByVal Name As String) As T
        ' Looks up instance members whether public or not, so the forms' designer controls and
        ' private fields can be reached. It tries a property first, then a field. If neither
        ' exists, GetField returns Nothing and the GetValue call throws, which fails the test at
        ' that point.
        Dim Flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic
        Dim p = Form.GetType().GetProperty(Name, Flags)
        ' CType throws InvalidCastException when the member's value is not a T, so a wrong type
        ' argument fails loudly instead of yielding Nothing.
        If p IsNot Nothing Then Return CType(p.GetValue(Form), T)
        Return CType(Form.GetType().GetField(Name, Flags).GetValue(Form), T)
    End Function

    ''' <summary>
    ''' The ledger a book's panel shows for an account (all the vouchers, or from a date on);
    ''' Job gets the ledger form before it is closed.
    ''' </summary>
    Private Shared Sub WithLedger(ByVal Type As AccTypes.BookType, ByVal Account() As Long, ByVal DateFrom As PersianDate, ByVal Job As Action(Of LedgerShow))
        ' The panel outlives the ledger, and Job runs while both forms are still open. That is why
        ' Job can read the ledger's controls and datasets; once the Using blocks end, both forms
        ' are disposed.
        Using Panel As New LedgerPanel
            Panel.Show(Type)
            ' Account holds the four levels of the account code and must have at least four
            ' elements. Passing Nothing keeps the panel's default selection, which is how the
            ' journal test gets every account.
            If Account IsNot Nothing Then Panel.acAccount.SetSelected(Account(0), Account(1), Account(2), Account(3))
            If DateFrom IsNot Nothing Then
                ' Switches the panel from all vouchers to a range starting at DateFrom. With
                ' DateFrom Nothing, the default range stands and every voucher of the account is
                ' read.
                Control(Of RadioButton)(Panel, "rbByDate").Checked = True
                Panel.txtDateFrom.DateValue = DateFrom
            End If
            Using Ledger As New LedgerShow
                ' Show reads the panel's choices at this moment, so every setting on the panel has
                ' to be made before this call.
                Ledger.Show(Panel, False)
                Job(Ledger)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' DefaultView applies the view's current RowFilter and sort. So Count reflects the filter, and
    ''' a view held by a test changes when the ledger's filter changes.
    ''' </summary>
    Private Shared Function Lines(ByVal Ledger As Form) As DataView
        Return Control(Of dsReports)(Ledger, "dsMain").AccDocumentGoods.DefaultView
    End Function

    ''' <summary>
    ''' Reads the decimal Value of an AccRialLabel, not its text, so the assertions compare amounts
    ''' rather than formatted strings.
    ''' </summary>
    Private Shared Function Label(ByVal Form As Form, ByVal Name As String) As Decimal
        Return Control(Of AccRialLabel)(Form, Name).Value
    End Function

    <Fact>
    Public Sub DetailLedgerShowsTheAccountsLinesWithTheirRunningBalance()
        ' Account 1-3-3-0 has one debit and one credit. Remain runs: 22,500,000 after the debit,
        ' then 22,500,000 − 15,000,000 = 7,500,000 after the credit.
        WithLedger(AccTypes.BookType.Detail1, {1, 3, 3, 0}, Nothing,
                   Sub(Ledger)
                       Dim View = Lines(Ledger)
                       Assert.Equal(2, View.Count)
                       Assert.Equal(22500000D, CDec(View(0)("Debit")))
                       Assert.Equal(22500000D, CDec(View(0)("Remain")))
                       Assert.Equal(15000000D, CDec(View(1)("Credit")))
                       Assert.Equal(7500000D, CDec(View(1)("Remain")))
                       Assert.Equal(22500000D, Label(Ledger, "lblDebitSum"))
                       Assert.Equal(15000000D, Label(Ledger, "lblCreditSum"))
                   End Sub)
    End Sub

    <Fact>
    Public Sub LinesBeforeThePeriodAreCarriedOver()
        ' The period starts after both of the account's vouchers, so no line falls in it and both
        ' amounts move to the carried-over labels.
        WithLedger(AccTypes.BookType.Detail1, {1, 3, 3, 0}, New PersianDate(1405, 3, 1),
                   Sub(Ledger)
                       Assert.Equal(0, Lines(Ledger).Count)
                       Assert.Equal(22500000D, Label(Ledger, "lblSumDebitPrev"))
                       Assert.Equal(15000000D, Label(Ledger, "lblSumCreditPrev"))
                   End Sub)
    End Sub

    <Fact>
    Public Sub CombinedLedgerCarriesOverTheLinesBeforeThePeriod()
        ' The ledger read company by company (the current year's database ticked on the panel).
        AccToolsSettings.UseCombinedReports = True
        ' Counts the rows of the program's shared chart before the combined read, so the count can
        ' be checked unchanged once both ledgers have been built.
        Dim Goods As Integer = SharedData.dsoAccounts.AccDetail.Count
        ' The setting is shared by the whole test run, so the Finally block turns it off again
        ' even when an assertion fails.
        Try
            WithLedger(AccTypes.BookType.Detail1, {1, 3, 3, 0}, New PersianDate(1405, 3, 1),
                       Sub(Ledger)
                           Assert.Equal(0, Lines(Ledger).Count)
                           Assert.Equal(22500000D, Label(Ledger, "lblSumDebitPrev"))
                           Assert.Equal(15000000D, Label(Ledger, "lblSumCreditPrev"))
                       End Sub)
            ' Without a start date both lines fall in the period: nothing is carried over, and the
            ' running balance ends at 7,500,000 as in the single-company read.
            WithLedger(AccTypes.BookType.Detail1, {1, 3, 3, 0}, Nothing,
                       Sub(Ledger)
                           Assert.Equal(2, Lines(Ledger).Count)
                           Assert.Equal(0D, Label(Ledger, "lblSumDebitPrev"))
                           Assert.Equal(7500000D, CDec(Lines(Ledger)(1)("Remain")))
                       End Sub)
            ' each company's chart is read into a dataset of its own; the program's chart stays
            Assert.Equal(Goods, SharedData.dsoAccounts.AccDetail.Count)
        Finally
            AccToolsSettings.UseCombinedReports = False
        End Try
    End Sub

    <Fact>
    Public Sub GeneralLedgerSumsEveryLineUnderTheTotalAccount()
        WithLedger(AccTypes.BookType.Total, {1, 0, 0, 0}, New PersianDate(1405, 3, 1),
                   Sub(Ledger)
                       ' Before 1405/03/01: the opening 280,000,000, the sale 22,500,000 and the
                       ' cheque 15,000,000 (debit and credit).
                       Assert.Equal(317500000D, Label(Ledger, "lblSumDebitPrev"))
                       ' The only credit before the period is the cheque's credit side,
                       ' 15,000,000; the opening and the sale are debits.
                       Assert.Equal(15000000D, Label(Ledger, "lblSumCreditPrev"))
                       ' The sums of the ledger take the carried-over sums in.
                       Assert.Equal(398500000D, Label(Ledger, "lblDebitSum"))
                       ' Because the carried-over amounts are included, these match the whole-year
                       ' totals of account 1: 398,500,000 debit and 58,000,000 credit.
                       Assert.Equal(58000000D, Label(Ledger, "lblCreditSum"))
                   End Sub)
    End Sub

    ''' <summary>
    ''' The first running balance starts from the carried-over balance. For account 1: 317,500,000 −
    ''' 15,000,000 = 302,500,000 carried, minus 3,000,000 gives 299,500,000. For account 2, the
    ''' balance stays positive in its credit direction: 66,000,000 − 40,000,000 = 26,000,000.
    ''' </summary>
    <Fact>
    Public Sub RunningBalanceOfALaterPeriodContinuesTheCarriedOverOne()
        ' A debit account: 302,500,000 carried over, then the cash expense C 3,000,000 (1405/03/10).
        WithLedger(AccTypes.BookType.Total, {1, 0, 0, 0}, New PersianDate(1405, 3, 1),
                   Sub(Ledger) Assert.Equal(299500000D, CDec(Lines(Ledger)(0)("Remain"))))
        ' A credit account: 66,000,000 carried over, then the cheque paid D 40,000,000 (1405/03/05).
        WithLedger(AccTypes.BookType.Total, {2, 0, 0, 0}, New PersianDate(1405, 3, 1),
                   Sub(Ledger) Assert.Equal(26000000D, CDec(Lines(Ledger)(0)("Remain"))))
    End Sub

    <Fact>
    Public Sub UnderTheNegativeCreditSettingTheCarriedOverBalanceIsDebitMinusCredit()
        ' Saves the company setting so the Finally block can put it back for the other tests.
        Dim Setting As Boolean = SharedData.AppConfig.Company.ValueNegativeCredit
        SharedData.AppConfig.Company.ValueNegativeCredit = True
        ' The spring's books 1,000,000 short of balance: the opening cash D 51,000,000.
        FactorsTests.Scalar("UPDATE AccDocItem SET Debit=51000000 WHERE ID=1")
        ' With the setting on, a balance is debit minus credit whatever the account's side.
        ' Account 2 starts at −66,000,000, and +40,000,000 gives −26,000,000. The spring's books
        ' would otherwise balance, so the raised opening debit leaves 1,000,000 carried into
        ' summer, and 1,000,000 + 15,000,000 = 16,000,000.
        Try
            ' The credit account: 66,000,000 carried over as -66,000,000, then D 40,000,000.
            WithLedger(AccTypes.BookType.Total, {2, 0, 0, 0}, New PersianDate(1405, 3, 1),
                       Sub(Ledger) Assert.Equal(-26000000D, CDec(Lines(Ledger)(0)("Remain"))))
            ' The electronic books of summer: 1,000,000 carried over, then voucher 7's D 15,000,000.
            Using Form As New LedgerElectronic
                ' The form must be shown before its radio button is set and its reload handler is
                ' called.
                Form.Show()
                Control(Of Telerik.WinControls.UI.RadRadioButton)(Form, "rbTabestan").IsChecked = True
                ' Calls the private click handler directly, with no sender and empty arguments. If
                ' the handler is renamed, GetMethod returns Nothing and Invoke throws.
                Form.GetType().GetMethod("btnReload_Click", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Form, New Object() {Nothing, EventArgs.Empty})
                Assert.Equal(16000000D, CDec(Lines(Form)(0)("Remain")))
            End Using
        Finally
            ' Puts the voucher line's debit back to 50,000,000 and restores the saved setting.
            ' Both run even when an assertion fails, so later tests see the original books.
            FactorsTests.Scalar("UPDATE AccDocItem SET Debit=50000000 WHERE ID=1")
            SharedData.AppConfig.Company.ValueNegativeCredit = Setting
        End Try
    End Sub

    <Fact>
    Public Sub PanelLetsTheFocusLeaveTheAccountOnceItHasHadIt()
        ' The panel's timer puts the focus on the account picker until the picker has it, then lets it go.
        Using Panel As New LedgerPanel
            Panel.Show(AccTypes.BookType.Total)
            Panel.Activate()
            Control(Of RadioButton)(Panel, "rbByDate").Checked = True
            ' The order matters: the picker gets focus first, so the timer sees it has had it;
            ' only then is focus moved to the date box.
            For Each Box As Control In {Panel.acAccount, Panel.txtDateFrom}
                Box.Focus()
                ' Application.DoEvents processes queued messages, including Windows Forms timer
                ' ticks, which fire only through the message loop. One second gives the panel's
                ' timer time to run.
                Dim Until As Date = Now.AddSeconds(1)
                While Now < Until
                    Application.DoEvents()
                End While
            Next
            ' If the timer still pulled focus back to the account picker, the date box would no
            ' longer contain the focus.
            Assert.True(Panel.txtDateFrom.ContainsFocus)
        End Using
    End Sub

    <Fact>
    Public Sub CostCentreChoiceKeepsTheLinesThatHaveOne()
        ' Saves the shared document setting and restores it in the Finally block.
        Dim Shown As Boolean = SharedData.AppConfig.DefDocument.ShowCostCenter
        SharedData.AppConfig.DefDocument.ShowCostCenter = True
        Try
            Using Panel As New LedgerPanel
                Panel.Show(AccTypes.BookType.Total)
                Panel.acAccount.SetSelected(1, 0, 0, 0)
                Panel.rbCostCenterDar.Checked = True
                Using Ledger As New LedgerShow
                    Ledger.Show(Panel, False)
                    ' The sale to علی رضایی (centre 8), the travel cost paid in cash (9), the order's sale (8).
                    Dim View = Lines(Ledger)
                    ' The 68,500,000 debit comes from the two sales lines, and the 3,000,000
                    ' credit from the cash travel cost.
                    Assert.Equal(3, View.Count)
                    Assert.Equal(68500000D, Label(Ledger, "lblDebitSum"))
                    Assert.Equal(3000000D, Label(Ledger, "lblCreditSum"))
                End Using
            End Using
        Finally
            SharedData.AppConfig.DefDocument.ShowCostCenter = Shown
        End Try
    End Sub

    <Fact>
    Public Sub JournalBalances()
        ' Nothing for both account and date gives every voucher of every account. Debit and credit
        ' must then both equal the summary's 522,500,000.
        WithLedger(AccTypes.BookType.Journal, Nothing, Nothing,
                   Sub(Ledger)
                       ' The note voucher (Flags 0) is left out.
                       Assert.Equal(24, Lines(Ledger).Count)
                       Assert.Equal(522500000D, Label(Ledger, "lblDebitSum"))
                       Assert.Equal(522500000D, Label(Ledger, "lblCreditSum"))
                   End Sub)
    End Sub

    <Fact>
    Public Sub BriefLedgerSumsEachVoucher()
        Using Panel As New LedgerPanel
            Panel.Show(AccTypes.BookType.Total)
            Panel.acAccount.SetSelected(1, 0, 0, 0)
            Control(Of RadioButton)(Panel, "rbBrief").Checked = True
            Using Ledger As New LedgerShow
                Ledger.Show(Panel, False)
                ' Voucher 4 moves the cheque inside the total account: one debit and one credit line.
                Dim Voucher4 = Lines(Ledger).Table.Select("Number=4")
                ' Brief mode sums each voucher by side, so the cheque's move inside the account
                ' stays one debit and one credit row rather than netting to zero.
                Assert.Equal(2, Voucher4.Length)
                Assert.Equal(15000000D, Voucher4.Sum(Function(r) CDec(r("Debit"))))
                Assert.Equal(15000000D, Voucher4.Sum(Function(r) CDec(r("Credit"))))
                ' Summing by voucher leaves the grand totals unchanged: 398,500,000, as in the
                ' detailed ledger.
                Assert.Equal(398500000D, Label(Ledger, "lblDebitSum"))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub BriefByDateSumsThePeriodsOfTheGivenDays()
        Using Panel As New LedgerPanel
            Panel.Show(AccTypes.BookType.Total)
            Panel.acAccount.SetSelected(1, 0, 0, 0)
            Control(Of RadioButton)(Panel, "rbBriefByDate").Checked = True
            ' The period length in days; each period becomes one summed row per side.
            Panel.txtBriefByDateDays.Value = 30
            Using Ledger As New LedgerShow
                Ledger.Show(Panel, False)
                ' 30-day periods from 1405/01/01: vouchers 10 (1405/06/01) and 12 (1405/06/15) fall in
                ' the sixth, numbered by its first voucher.
                Dim Sixth = Lines(Ledger).Table.Select("Number=10")
                Assert.Equal(25000000D, Sixth.Sum(Function(r) CDec(r("Credit"))))
                Assert.Equal(20000000D, Sixth.Sum(Function(r) CDec(r("Debit"))))
                ' Voucher 12 shares voucher 10's period, so its amounts are folded into the rows
                ' numbered 10 and no row carries number 12.
                Assert.Equal(0, Lines(Ledger).Table.Select("Number=12").Length)
                Assert.Equal(398500000D, Label(Ledger, "lblDebitSum"))
                Assert.Equal(58000000D, Label(Ledger, "lblCreditSum"))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub LedgerOfSeveralAccountsTakesTheLinesOfEach()
        Using Panel As New LedgerPanel
            Panel.Show(AccTypes.BookType.Detail1)
            Panel.acAccount.SetSelected(1, 3, 3, 0)
            ' علی رضایی and حسن کریمی (1-03-003: D 46,000,000, C 20,000,000).
            Panel.AccForm.acControls(1).SetSelected(1, 3, 3, 0)
            ' acControls(1) repeats the main picker's account and acControls(2) adds a second one.
            ' The list counts two accounts, not three.
            Panel.AccForm.acControls(2).SetSelected(1, 3, 5, 0)
            Assert.Equal(2, Panel.AccForm.Count)
            Using Ledger As New LedgerShow
                Ledger.Show(Panel, False)
                ' Two lines from each account. The sums add up: 22,500,000 + 46,000,000 =
                ' 68,500,000 debit, and 15,000,000 + 20,000,000 = 35,000,000 credit.
                Assert.Equal(4, Lines(Ledger).Count)
                Assert.Equal(68500000D, Label(Ledger, "lblDebitSum"))
                Assert.Equal(35000000D, Label(Ledger, "lblCreditSum"))
                ' The account label joins the names of both selected accounts.
                Assert.Equal("علی رضایی و حسن کریمی", Control(Of Label)(Ledger, "lblAccount").Text)
            End Using
            ' Clear empties the extra accounts, leaving the panel's list at zero.
            Panel.AccForm.Clear()
            Assert.Equal(0, Panel.AccForm.Count)
        End Using
    End Sub

    <Fact>
    Public Sub PreselectedLinesAreTheOnlyOnesShown()
        Using Panel As New LedgerPanel
            Panel.Show(AccTypes.BookType.Total)
            Panel.acAccount.SetSelected(1, 0, 0, 0)
            Using Ledger As New LedgerShow
                ' The two sales lines (voucher lines 7 and 17).
                Ledger.Show(Panel, False, {7L, 17L})
                Dim View = Lines(Ledger)
                Assert.Equal(2, View.Count)
                Assert.True(View.Cast(Of DataRowView).All(Function(r) CBool(r("Selected"))))
                Assert.Equal(68500000D, View.Cast(Of DataRowView).Sum(Function(r) CDec(r("Debit"))))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub SearchLedgerShowsTheLinesOfTheVouchersFound()
        Using Panel As New DocSearchPanel
            ' The search panel finds voucher 4, and the ledger is then built from that search.
            Panel.Show(4L)
            Using Ledger As New LedgerShow
                Ledger.Show(Panel, Nothing)
                Dim View = Lines(Ledger)
                Assert.Equal(2, View.Count)
                Assert.True(View.Cast(Of DataRowView).All(Function(r) CInt(r("Number")) = 4))
                Assert.Equal(15000000D, Label(Ledger, "lblDebitSum"))
                Assert.Equal(15000000D, Label(Ledger, "lblCreditSum"))
                ' The search box takes brackets and stars as text.
                Dim Messages = DocumentsCompany.CloseMessages(Sub()
                                                                  Control(Of Control)(Ledger, "txtSearch").Text = "[چک"
                                                                  Control(Of Control)(Ledger, "txtSearch").Text = "چک*123"
                                                              End Sub)
                Assert.Empty(Messages)
                Assert.Equal(0, View.Count)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub DueSalesAreTheCreditInvoicesPastTheirTerm()
        Using Ledger As New LedgerShow
            ' Sales invoice 1 (1405/02/10, on credit for 30 days) is due; invoice 2 is cash.
            Ledger.Show("AccDocumentGoods", "ItemID in (Select DocItemID From AccFactor WITH(NOLOCK) WHERE [Type]=1 AND PayType=1 AND DATEADD(day, PayTime, [Date]) <= GETDATE())")
            Dim View = Lines(Ledger)
            Assert.Equal(1, View.Count)
            Assert.Equal(7L, CLng(View(0)("ItemID")))
            Assert.Equal(22500000D, CDec(View(0)("Debit")))
        End Using
    End Sub

    <Fact>
    Public Sub ElectronicBooksOfSummerCarryTheSpringOver()
        Using Form As New LedgerElectronic
            Form.Show()
            Control(Of Telerik.WinControls.UI.RadRadioButton)(Form, "rbTabestan").IsChecked = True
            Form.GetType().GetMethod("btnReload_Click", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Form, New Object() {Nothing, EventArgs.Empty})
            Dim View = Lines(Form)
            ' Vouchers 7, 8, 10, 11 and 12 (1405/04/15 to 1405/06/15), two lines each.
            Assert.Equal(10, View.Count)
            ' Compute sums over the whole table, regardless of the view's filter.
            Assert.Equal(96000000D, CDec(View.Table.Compute("SUM(Debit)", "")))
            ' Vouchers 1 to 6 before 1405/04/01.
            Assert.Equal(426500000D, Label(Form, "lblSumDebitPrev"))
            ' Debit equals credit carried over because vouchers 1 to 6 balance on their own.
            Assert.Equal(426500000D, Label(Form, "lblSumCreditPrev"))
        End Using
    End Sub

    <Fact>
    Public Sub UsanceBillChargesTheDaysOfEachBalance()
        WithLedger(AccTypes.BookType.Detail1, {1, 3, 3, 0}, Nothing,
                   Sub(Ledger)
                       Using Bill As New LedgerUsanceBill(False)
                           Dim Flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
                           ' Hands the bill the ledger's own table through its private field. This
                           ' lets the bill run without being opened from the ledger, and lets
                           ' inserted rows land in that same table.
                           Bill.GetType().GetField("dtLedger", Flags).SetValue(Bill, Control(Of dsReports)(Ledger, "dsMain").AccDocumentGoods)
                           Control(Of AccDateFull)(Bill, "txtDateTo").GeorgianValue = New Date(2026, 9, 6)
                           Control(Of RadioButton)(Bill, "rbRateMonth").Checked = True
                           Control(Of RadioButton)(Bill, "rbLoanSimple").Checked = True
                           Control(Of NumericUpDown)(Bill, "txtRate").Value = 3
                           Bill.GetType().GetMethod("btnCalc_Click", Flags).Invoke(Bill, New Object() {Nothing, EventArgs.Empty})
                           ' 3% a month is 0.1% a day: 10 days on -22,500,000 (-225,000), then 119
                           ' days on -7,725,000 (-919,275).
                           Assert.Equal(-1144275D, Label(Bill, "lblUsance"))
                           ' The result adds the usance to the closing balance: −7,500,000 −
                           ' 1,144,275 = −8,644,275.
                           Assert.Equal(-8644275D, Label(Bill, "lblResult"))
                           ' Inserted into the ledger each at its date: 225,000 and 919,275 debit.
                           Control(Of RadioButton)(Bill, "rbInsertDetail").Checked = True
                           Bill.GetType().GetMethod("btnInsertLendger_Click", Flags).Invoke(Bill, New Object() {Nothing, EventArgs.Empty})
                           ' Rows the bill inserts are marked with this BackColor, so selecting on
                           ' that ARGB value finds exactly the two added lines.
                           Dim Added = Control(Of dsReports)(Ledger, "dsMain").AccDocumentGoods.Select("BackColor=" & Color.BurlyWood.ToArgb)
                           Assert.Equal(2, Added.Length)
                           Assert.Equal(1144275D, Added.Sum(Function(r) CDec(r("Debit"))))
                       End Using
                   End Sub)
    End Sub

    <Fact>
    Public Sub UsanceBillByDueDateTakesTheVoucherDateOfLinesWithoutOne()
        ' The ledger read company by company leaves every due date empty.
        AccToolsSettings.UseCombinedReports = True
        Try
            Using Panel As New LedgerPanel
                Panel.Show(AccTypes.BookType.Detail1)
                Panel.acAccount.SetSelected(1, 3, 3, 0)
                Control(Of CheckBox)(Panel, "cbShowEndDate").Checked = True
                Using Ledger As New LedgerShow
                    Ledger.Show(Panel, False)
                    Using Bill As New LedgerUsanceBill(True)
                        Dim Flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
                        Bill.GetType().GetField("dtLedger", Flags).SetValue(Bill, Control(Of dsReports)(Ledger, "dsMain").AccDocumentGoods)
                        Control(Of AccDateFull)(Bill, "txtDateTo").GeorgianValue = New Date(2026, 9, 6)
                        Control(Of RadioButton)(Bill, "rbDateDue").Checked = True
                        Control(Of RadioButton)(Bill, "rbRateMonth").Checked = True
                        Control(Of RadioButton)(Bill, "rbLoanSimple").Checked = True
                        Control(Of NumericUpDown)(Bill, "txtRate").Value = 3
                        ' Falling back to the voucher dates gives the same periods as the previous
                        ' test, so the usance is again −1,144,275.
                        Bill.GetType().GetMethod("btnCalc_Click", Flags).Invoke(Bill, New Object() {Nothing, EventArgs.Empty})
                        ' The same days as by the vouchers' dates.
                        Assert.Equal(-1144275D, Label(Bill, "lblUsance"))
                    End Using
                End Using
            End Using
        Finally
            AccToolsSettings.UseCombinedReports = False
        End Try
    End Sub

    <Fact>
    Public Sub PurchaseOnCreditIsPrintedDueAfterItsTerm()
        ' Purchase invoice 1 from شرکت پارس تجارت (voucher 2, 1405/01/15) is paid in 30 days.
        Dim File As String = SampleCompany.TempFile("accwin-ledger-due.csv")
        Using Panel As New LedgerPanel
            Panel.Show(AccTypes.BookType.Detail1)
            Panel.acAccount.SetSelected(2, 6, 4, 0)
            Panel.rbByEndDate.Checked = True
            Panel.txtEndDateFrom.DateValue = New PersianDate(1405, 1, 1)
            Panel.txtEndDateTo.DateValue = New PersianDate(1405, 12, 29)
            ' AcceptPrintOptions runs the print handler; the print form it opens is then looked up
            ' by type.
            SampleCompany.AcceptPrintOptions(Sub() Panel.GetType().GetMethod("btnPrint_Click", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Panel, New Object() {Nothing, EventArgs.Empty}))
            ' Single throws unless exactly one print form is open, which also checks that the
            ' handler opened one.
            Dim Print As LedgerPrint = Application.OpenForms.OfType(Of LedgerPrint).Single
            Try
                Dim Report = CType(Control(Of CrystalDecisions.Windows.Forms.CrystalReportViewer)(Print, "CrystalReportViewer").ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
                ' Exports the report as a character-separated text file. The assertion then looks
                ' for the due date, 30 days after the purchase voucher's date.
                Report.ExportToDisk(CrystalDecisions.Shared.ExportFormatType.CharacterSeparatedValues, File)
                Assert.Contains("1405/02/14", IO.File.ReadAllText(File))
            Finally
                ' The print form is not owned by a Using block, so it is closed here even when the
                ' export or the assertion fails.
                Print.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub LoanRatesAreConvertedBetweenMonthsAndYears()
        ' 12% a year compounded monthly is 1% a month: two months on 1,000,000.
        Assert.Equal(1020100D, LedgerUsanceBill.azLoanCalculator.Calculate(1000000D, 60, 12, LedgerUsanceBill.azLoanCalculator.TermTypes.Day,
                     LedgerUsanceBill.azLoanCalculator.RateTypes.Yearly, LedgerUsanceBill.azLoanCalculator.LoanTypes.Monthly))
        ' 1% a month compounded yearly is 12% a year: one year on 1,000,000.
        Assert.Equal(1120000D, LedgerUsanceBill.azLoanCalculator.Calculate(1000000D, 360, 1, LedgerUsanceBill.azLoanCalculator.TermTypes.Day,
                     LedgerUsanceBill.azLoanCalculator.RateTypes.Monthly, LedgerUsanceBill.azLoanCalculator.LoanTypes.Yearly))
        ' A partial month is charged pro rata with Divide and not at all with Ingnore.
        Assert.Equal(1015000D, LedgerUsanceBill.azLoanCalculator.Calculate(1000000D, 15, 3, LedgerUsanceBill.azLoanCalculator.TermTypes.Day,
                     LedgerUsanceBill.azLoanCalculator.RateTypes.Monthly, LedgerUsanceBill.azLoanCalculator.LoanTypes.Monthly, LedgerUsanceBill.azLoanCalculator.PartialTypes.Divide))
        ' Worked figures for the four calls. At 12% a year, 1% is charged each month for two
        ' months: 1,000,000 × 1.01 × 1.01 = 1,020,100. At 1% a month with yearly compounding, one
        ' 360-day year gives 12%: 1,120,000. Fifteen days at 3% a month is half a month, so 1.5%
        ' gives 1,015,000 with Divide and nothing with Ingnore.
        Assert.Equal(1000000D, LedgerUsanceBill.azLoanCalculator.Calculate(1000000D, 15, 3, LedgerUsanceBill.azLoanCalculator.TermTypes.Day,
                     LedgerUsanceBill.azLoanCalculator.RateTypes.Monthly, LedgerUsanceBill.azLoanCalculator.LoanTypes.Monthly, LedgerUsanceBill.azLoanCalculator.PartialTypes.Ingnore))
    End Sub

    <Fact>
    Public Sub GoodsAccountOfAPersonListsTheGoodsIssuedToHim()
        Using Info As New AccountInfo
            ' Each array gives one level of the account code.
            Info.Fill({1L}, {3L}, {3L}, {0L}, {0L, 0L, 0L, 0L}, "")
            Dim Goods = Control(Of DataTable)(Info, "dtGoods")
            ' Issue 1 of warehouse 1: 500 kg of rice at 32,000.
            Assert.Equal(1, Goods.Rows.Count)
            Assert.Equal(500D, CDec(Goods.Rows(0)("OutCount")))
            Assert.Equal(16000000D, CDec(Goods.Rows(0)("OutValue")))
            ' With goods issued and none received, the remaining count is 0 − 500 = −500. The
            ' value is 500 × 32,000 = 16,000,000.
            Assert.Equal(-500D, CDec(Goods.Rows(0)("RemCount")))
        End Using
    End Sub

    <Fact>
    Public Sub GoodsAccountLeavesOutTheGoodsOfOtherVouchers()
        Using Info As New AccountInfo
            ' شرکت پارس تجارت: rice 2,000 kg written into voucher 2, oil 300 + 100 kg in no voucher.
            Info.Fill({2L}, {6L}, {4L}, {0L}, {0L, 0L, 0L, 0L}, "##5#")
            Dim Goods = Control(Of DataTable)(Info, "dtGoods")
            Assert.Equal(1, Goods.Rows.Count)
            Assert.Equal(400D, CDec(Goods.Rows(0)("InCount")))
            ' Fill refills the same dtGoods table: the Goods reference taken before still sees the
            ' new rows.
            Info.Fill({2L}, {6L}, {4L}, {0L}, {0L, 0L, 0L, 0L}, "##2#")
            Assert.Equal(2, Goods.Rows.Count)
        End Using
    End Sub
End Class
