Imports AccWin.AccReports
Imports AccWin.AccTools

Partial Public Class MainForm

    ''' <summary>
    ''' The menu items of the jobs of this area.
    ''' </summary>
    Private Sub AddJobsBalance()
        ' The four level reports share BalancePanel and differ only in the BookType they pass to
        ' ShowBalancePanel.
        AddJob(mnuAccounting, "تراز کل", Sub() ShowBalancePanel(AccTypes.BookType.Total))
        AddJob(mnuAccounting, "تراز معین", Sub() ShowBalancePanel(AccTypes.BookType.Control))
        AddJob(mnuAccounting, "تراز تفصیلی", Sub() ShowBalancePanel(AccTypes.BookType.Detail1))
        AddJob(mnuAccounting, "تراز تفصیلی در تفصیلی", Sub() ShowBalancePanel(AccTypes.BookType.Detail2))
        AddJob(mnuAccounting, "تراز به تفکیک مرکز هزینه",
               Sub()
                   ' The Boolean chooses between the two split reports: True for the cost-center
                   ' menu item, False for the project one.
                   Dim Form As New BalanceCostCenterPanel(True)
                   ' Like the other report forms here, the panel's ShowDocument is routed to
                   ' ShowLedgerDocument, and the handler is attached before ShowChild so no
                   ' request raised once the form is open goes unheard.
                   AddHandler Form.ShowDocument, AddressOf ShowLedgerDocument
                   ShowChild(Form)
               End Sub)
        AddJob(mnuAccounting, "تراز به تفکیک پروژه",
               Sub()
                   Dim Form As New BalanceCostCenterPanel(False)
                   AddHandler Form.ShowDocument, AddressOf ShowLedgerDocument
                   ShowChild(Form)
               End Sub)
        AddJob(mnuAccounting, "تراز از سطح پایین‌تر",
               Sub()
                   Dim Form As New BalanceUpPanel
                   AddHandler Form.ShowDocument, AddressOf ShowLedgerDocument
                   ShowChild(Form)
               End Sub)
        ' The computed-account list and the two persons reports are opened without a ShowDocument
        ' handler, so no voucher line is opened from them through this form.
        AddJob(mnuAccounting, "ترازهای ویژه", Sub() ShowChild(New DefineComputedAccountList))
        AddJob(mnuAccounting, "نقدینگی روزانه",
               Sub()
                   Dim Form As New DailyCredit
                   AddHandler Form.ShowDocument, AddressOf ShowLedgerDocument
                   ShowChild(Form)
               End Sub)
        AddJob(mnuAccounting, "دریافت و پرداخت روزانه",
               Sub()
                   Dim Form As New DailyCreditDebit
                   AddHandler Form.ShowDocument, AddressOf ShowLedgerDocument
                   ShowChild(Form)
               End Sub)
        AddJob(mnuAccounting, "گزارش روزانه",
               Sub()
                   Dim Form As New DailyReport
                   AddHandler Form.ShowDocument, AddressOf ShowLedgerDocument
                   ShowChild(Form)
               End Sub)
        AddJob(mnuAccounting, "خلاصه وضعیت اشخاص", Sub() ShowChild(New DebitCreditPersons))
        AddJob(mnuAccounting, "مانده سررسید اشخاص", Sub() ShowChild(New DebitCreditPersons2))
    End Sub

    ''' <summary>The trial balance panel of a level; the lines its ledgers open are shown here.</summary>
    Private Sub ShowBalancePanel(ByVal Type As AccTypes.BookType)
        ' Unlike the jobs above, this panel is not passed to ShowChild; it is parented to the main
        ' form directly and opened through its own Show overload that takes the level.
        Dim Panel As New BalancePanel
        Panel.MdiParent = Me
        AddHandler Panel.ShowDocument, AddressOf ShowLedgerDocument
        Panel.Show(Type)
    End Sub
End Class
