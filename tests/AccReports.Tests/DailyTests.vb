Imports Xunit
Imports AccWin.AccReports
Imports AccWin.AccTools
Imports AccWinData
Imports FenletorLib

''' <summary>
''' The daily reports on a voucher of 1405/08/10 (2026/11/01) that the tests add: حسن کریمی
''' pays 10,000,000 in cash (cash 1-01-001 D, 1-03-003 C), with more lines where a test needs them; and
''' whether a detail account is used.
''' </summary>
Public Class DailyTests
    Implements IClassFixture(Of DocumentsCompany)

    Private Shared ReadOnly Day As New Date(2026, 11, 1)

    Private Shared Function Member(Of T)(ByVal Form As Object, ByVal Name As String) As T
        Return DocumentsCompany.Member(Of T)(Form, Name)
    End Function

    ''' <summary>Karimi's cash payment of the day: cash 1-01-001 D 10,000,000, 1-03-003 C 10,000,000.</summary>
    Private Shared ReadOnly CashIn(,) As Long = {{1, 1, 1, 10000000, 0}, {1, 3, 5, 0, 10000000}}

    <Fact>
    Public Sub DailyLiquiditySumsTheDaysIncomesAndRemainders()
        SampleCompany.WithVoucher(92, Day, CashIn,
            Sub(Header)
                Using Form As New DailyCredit
                    Assert.Empty(DocumentsCompany.CloseMessages(Sub() Form.Show()))
                    Member(Of AccDateFull)(Form, "txtDateFrom").DateValue = New PersianDate(Day)
                    Member(Of TrackBar)(Form, "tbDays").Value = 1
                    Assert.Empty(DocumentsCompany.CloseMessages(Sub() Member(Of Button)(Form, "btnRefresh").PerformClick()))
                    Dim t = Member(Of dsTemp)(Form, "dsoTemp").DailyCredit
                    Assert.Equal(2, t.Count)
                    Dim r = t(1)
                    Assert.Equal(Day, r.LatDate)
                    ' the cash column is the cash account's credit less its debit, as the form computes it
                    Assert.Equal(-10000000D, r.Cash)
                    Assert.Equal(r.Cash + r.Bank + r.ChequeIn + r.ChequeCash + r.Sales + r.PishDaryaft, r.Incoms)
                    Assert.Equal(r.ChequeOut + r.Buys + r.PishPardakht, r.Outcoms)
                    Assert.Equal(r.Incoms - r.Outcoms, r.Remainder)
                    Assert.Equal(t(0).Remainder + r.Remainder, r.RemainderSum)
                    ' the default filter (a day with incomes or payments) shows both rows
                    Assert.Equal(2, Member(Of BindingSource)(Form, "DailyCreditBindingSource").Count)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub DailyReceiptsAndPaymentsSplitCashFromChequesAndSumThem()
        ' with Karimi's cash, his cheque of 8,000,000 into the cheques' own total: 6-04-003 D, 1-03-003 C
        SampleCompany.WithVoucher(92, Day, {{1, 1, 1, 10000000, 0}, {1, 3, 5, 0, 10000000}, {6, 4, 5, 8000000, 0}, {1, 3, 5, 0, 8000000}},
            Sub(Header)
                Using Form As New DailyCreditDebit
                    Assert.Empty(DocumentsCompany.CloseMessages(Sub() Form.Show()))
                    Member(Of AccDateFull)(Form, "txtDateFrom").DateValue = New PersianDate(Day)
                    Member(Of AccDateFull)(Form, "txtDateTo").DateValue = New PersianDate(Day)
                    Assert.Empty(DocumentsCompany.CloseMessages(Sub() Member(Of Button)(Form, "btnRefresh").PerformClick()))
                    Dim Creditors = Member(Of dsTemp)(Form, "dsoCashCredit").DailyCreditDebit
                    Assert.Equal(1, Creditors.Count)
                    Assert.Equal("حسن کریمی", Creditors(0).Title1)
                    Assert.Equal(18000000D, Creditors(0).Value)
                    Dim Debtors = Member(Of dsTemp)(Form, "dsoCashDebit").DailyCreditDebit
                    Assert.Equal(1, Debtors.Count)
                    Assert.Equal("صندوق مرکزی", Debtors(0).Title1)
                    Assert.Empty(Member(Of dsTemp)(Form, "dsoChequeCredit").DailyCreditDebit)
                    Dim Cheques = Member(Of dsTemp)(Form, "dsoChequeDebit").DailyCreditDebit
                    Assert.Equal(1, Cheques.Count)
                    Assert.Equal(8000000D, Cheques(0).Debit)
                    Dim Rials As Func(Of String, Decimal, String) = Function(Title, Value) Title & ": " & Value.ToString("#,0") & " ریال"
                    Assert.Equal(Rials("جمع", 18000000D), Member(Of Label)(Form, "Label9").Text)
                    Assert.Equal(Rials("جمع", 10000000D), Member(Of Label)(Form, "Label8").Text)
                    Assert.Equal(Rials("ما به التفاوت", 8000000D), Member(Of Label)(Form, "Label12").Text)
                    Assert.Equal(Rials("جمع", 8000000D), Member(Of Label)(Form, "Label10").Text)
                    Assert.Equal(Rials("ما به التفاوت", -8000000D), Member(Of Label)(Form, "Label13").Text)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub DailyReportListsTheDaysMoneyTheBanksAndTheCreditors()
        ' Karimi pays 10,000,000 in cash and 5,000,000 into the bank; 2,000,000 of the cash goes to Pars Tejarat (2-01-002)
        SampleCompany.WithVoucher(92, Day, {{1, 1, 1, 10000000, 0}, {1, 2, 2, 5000000, 0}, {1, 3, 5, 0, 15000000}, {2, 6, 4, 2000000, 0}, {1, 1, 1, 0, 2000000}},
            Sub(Header)
                Using Form As New DailyReport
                    Assert.Empty(DocumentsCompany.CloseMessages(Sub() Form.Show()))
                    Member(Of AccDateFull)(Form, "txtDateFrom").DateValue = New PersianDate(Day)
                    Member(Of TrackBar)(Form, "tbRefreshMin").Value = 1
                    Assert.Empty(DocumentsCompany.CloseMessages(Sub() Member(Of Button)(Form, "btnRefresh").PerformClick()))
                    ' the rows each grid shows
                    Dim Shown = Function(Grid As String) Member(Of DataGridView)(Form, Grid).Rows.Cast(Of DataGridViewRow).Select(Function(r) CType(r.DataBoundItem, DataRowView).Row).ToList
                    Dim InOut = Shown("grdDaryaftPardakht")
                    Assert.Equal(1, InOut.Count)
                    Assert.Equal({10000000D, 5000000D, "حسن کریمی", 2000000D, 0D, "شرکت پارس تجارت"}, {"In", "BankIn", "From", "Out", "BankOut", "To"}.Select(Function(c) InOut(0)(c)))
                    Assert.Equal(13000000D, Member(Of AccRialLabel)(Form, "lblBaghi").Value)
                    ' the bank 1-02-001: 210,000,000 of the sample and the 5,000,000 of the day
                    Dim Banks = Shown("grdMojodiBank")
                    Assert.Equal(1, Banks.Count)
                    Assert.Equal({"بانک ملت جاری", 215000000D}, {Banks(0)("Title"), Banks(0)("Value")})
                    ' Pars Tejarat's 11,000,000 less the 2,000,000 paid; Karimi owes, so he is no creditor
                    Dim Creditors = Shown("grdTalabkaran").Select(Function(r) r("Title") & " " & CDec(r("Value")).ToString("#,0")).ToList
                    Assert.Contains("شرکت پارس تجارت 9,000,000", Creditors)
                    Assert.DoesNotContain(Creditors, Function(c) c.StartsWith("حسن کریمی"))
                    Dim Days = Member(Of dsTemp)(Form, "dsoTemp").DailyCredit
                    Assert.Equal(Days(1).RemainderSum, Member(Of AccRialLabel)(Form, "AccRialLabel1").Value)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub DetailIDUsedCountsTheLinesOfAUsedDetailOnly()
        Dim Doc, Rel, Ware, Factor, Order, Cheque, Chicken, SelAndBuy, POS As Integer
        ' حسن کریمی (detail 5): voucher lines 17, 21 and 22
        Assert.True(Accounts.DetailIDUsed(5, Doc, Rel, Ware, Factor, Order, Cheque, Chicken, SelAndBuy, POS) > 0)
        Assert.Equal(3, Doc)
        ' the project 003 (detail 10) stands on voucher lines only as a project, never as a detail
        Assert.Equal(0, Accounts.DetailIDUsed(10, Doc, Rel, Ware, Factor, Order, Cheque, Chicken, SelAndBuy, POS))
    End Sub
End Class
